Imports DevExpress.XtraEditors

''' <summary>
''' Makes and changes the stored dashboards: a new one or one chosen from the stored list, its
''' layout taken from a dashboard file, its title and whether it reads the current database;
''' Save stores it (DashboardDesignerCLS, under the ManagerDashboard_Design policies).
''' </summary>
Public Class DashboardDesigner
    Inherits XtraForm

    ''' <summary>
    ''' DSH is the stored dashboard being edited. New replaces it with an empty one and Open with
    ''' the chosen one, while Save writes the viewer's dashboard, title and database choice into
    ''' whichever one is held.
    ''' </summary>
    Private DSH As New DashboardDesignerCLS
    Friend WithEvents NewBtn As New SimpleButton With {.Text = "New"}
    Friend WithEvents OpenBtn As New SimpleButton With {.Text = "Open"}
    Friend WithEvents LoadFileBtn As New SimpleButton With {.Text = "From file"}
    Friend WithEvents SaveBtn As New SimpleButton With {.Text = "Save"}
    Friend TitleBox As New TextEdit With {.Width = 240}
    Friend UseCurrentDBCHK As New CheckEdit With {.Text = "Current database", .Width = 160, .Checked = True}
    Friend WithEvents Viewer As New DevExpress.DashboardWin.DashboardViewer With {.Dock = DockStyle.Fill}

    Public Sub New()
        Dim Bar As New FlowLayoutPanel With {.Dock = DockStyle.Top, .Height = 36}
        Bar.Controls.AddRange(New Control() {NewBtn, OpenBtn, LoadFileBtn, SaveBtn, TitleBox, UseCurrentDBCHK})
        Controls.Add(Viewer)
        Controls.Add(Bar)
        Text = "Dashboard designer"
        Size = New Size(800, 560)
    End Sub

    Public Shared Sub CustomShow()
        Try
            ' CheckPolicy runs inside the Try, so if it throws, the error box is shown and the
            ' designer is never made.
            CheckPolicy(UsermanagerCls.PolicyEnum.ManagerDashboard_Design_Create, False)
            Dim Child As New DashboardDesigner
            Child.MdiParent = MainMIDIForm
            Child.Show()
        Catch ex As Exception
            PelvaVel.MyMsg.MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod, ""))
        End Try
    End Sub

    Private Sub NewBtn_Click(sender As Object, e As EventArgs) Handles NewBtn.Click
        DSH = New DashboardDesignerCLS
        TitleBox.Text = ""
        UseCurrentDBCHK.Checked = True
        ' The viewer is reset by loading a bare dashboard document from memory.
        Viewer.LoadDashboard(New IO.MemoryStream(System.Text.Encoding.UTF8.GetBytes("<Dashboard />")))
    End Sub

    Private Sub OpenBtn_Click(sender As Object, e As EventArgs) Handles OpenBtn.Click
        Using Frm As New DashboardLayoutManagerForm
            ' Cancel, or an OK with no dashboard chosen, leaves the current DSH and the form's
            ' boxes untouched.
            If Frm.ShowDialog() <> DialogResult.OK OrElse Frm.DSH Is Nothing Then Exit Sub
            DSH = Frm.DSH
        End Using
        ' The boxes are filled from DSH after the dialog is disposed; only the reference taken
        ' from it is kept.
        TitleBox.Text = DSH.Title
        UseCurrentDBCHK.Checked = DSH.UseCurrentDatabase
        Viewer.LoadDashboard(DSH.StreamFile)
    End Sub

    Private Sub LoadFileBtn_Click(sender As Object, e As EventArgs) Handles LoadFileBtn.Click
        Using Dlg As New OpenFileDialog With {.Filter = "Dashboard (*.xml)|*.xml|All files (*.*)|*.*"}
            If Dlg.ShowDialog() <> DialogResult.OK Then Exit Sub
            Viewer.LoadDashboard(Dlg.FileName)
            ' A title already typed is kept; only an empty box takes the loaded file's dashboard
            ' title.
            If TitleBox.Text = "" Then TitleBox.Text = Viewer.Dashboard.Title.Text
        End Using
    End Sub

    Private Sub SaveBtn_Click(sender As Object, e As EventArgs) Handles SaveBtn.Click
        Try
            ' With nothing loaded in the viewer there is nothing to store, so Save returns without
            ' touching DSH.
            If Viewer.Dashboard Is Nothing Then Exit Sub
            ' The viewer's current dashboard and both boxes are copied into DSH right before
            ' DSH.Save, so what is on screen is what gets stored.
            DSH.Dashboard = Viewer.Dashboard
            DSH.Title = TitleBox.Text
            DSH.UseCurrentDatabase = UseCurrentDBCHK.Checked
            DSH.Save()
        Catch ex As Exception
            PelvaVel.MyMsg.MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod, ""))
        End Try
    End Sub
End Class
