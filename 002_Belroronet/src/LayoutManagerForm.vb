Imports PelvaVel
Imports PelvaVel.MyMsg
Imports PelvaVel.MyObjects
Imports PelvaVel.MySqlServer

''' <summary>
''' The saved layouts of one grid: load one, save the grid's present layout as a new one or over
''' the chosen one, delete one, make one the default, and write layouts to files.
''' </summary>
Public Class LayoutManagerForm
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' GL is assigned by CustomShow before FillList runs, and every button works through it.
    ''' </summary>
    Private GL As GridLayoutController
    Friend WithEvents Lists As New DevExpress.XtraEditors.ListBoxControl With {.Dock = DockStyle.Fill}
    Friend WithEvents LoadBtn As New DevExpress.XtraEditors.SimpleButton With {.Text = "Load"}
    Friend WithEvents SaveNewBtn As New DevExpress.XtraEditors.SimpleButton With {.Text = "Save as new"}
    Friend WithEvents SaveOverBtn As New DevExpress.XtraEditors.SimpleButton With {.Text = "Save over"}
    Friend WithEvents DeleteBtn As New DevExpress.XtraEditors.SimpleButton With {.Text = "Delete"}
    Friend WithEvents DefaultBtn As New DevExpress.XtraEditors.SimpleButton With {.Text = "Default"}
    Friend WithEvents ExportBtn As New DevExpress.XtraEditors.SimpleButton With {.Text = "Export"}

    Public Sub New()
        Dim Buttons As New FlowLayoutPanel With {.Dock = DockStyle.Right, .Width = 110, .FlowDirection = FlowDirection.TopDown}
        Buttons.Controls.AddRange(New Control() {LoadBtn, SaveNewBtn, SaveOverBtn, DeleteBtn, DefaultBtn, ExportBtn})
        Controls.Add(Lists)
        ' Buttons is added last, so it docks right first and the list fills the remaining space.
        Controls.Add(Buttons)
        Size = New Size(420, 300)
        StartPosition = FormStartPosition.CenterScreen
    End Sub

    Public Shared Sub CustomShow(GL As GridLayoutController, GV As DevExpress.XtraGrid.Views.Grid.GridView)
        Using Frm As New LayoutManagerForm
            Frm.GL = GL
            ' FillList must run after GL is set, because it reads GL.GridLayouts. Using disposes
            ' the form once the modal dialog closes.
            Frm.FillList()
            Frm.ShowDialog()
        End Using
    End Sub

    Private Sub FillList()
        Lists.Items.Clear()
        For Each Layout As GridLayoutController.GridLayoutCls In GL.GridLayouts
            ' Each item carries its layout object, and the default layout's caption gets a
            ' trailing " *". For example, a default layout titled Sales shows as "Sales *".
            Lists.Items.Add(New ComboItem(Layout, Layout.Title & If(Layout.DefaultLayout, " *", "")))
        Next
    End Sub

    Private Function Selected() As GridLayoutController.GridLayoutCls
        If Lists.SelectedItem Is Nothing Then Return Nothing
        ' Returns Nothing when no row is selected, so callers test for Nothing before using the
        ' result.
        Return CType(Lists.SelectedItem, ComboItem).Value
    End Function

    ''' <summary>
    ''' A double-click on the list loads the layout too.
    ''' </summary>
    Private Sub LoadBtn_Click(sender As Object, e As EventArgs) Handles LoadBtn.Click, Lists.DoubleClick
        Try
            If Selected() IsNot Nothing Then GL.LoadLayout(Selected())
        Catch ex As Exception
            MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod(), ""))
        End Try
    End Sub

    Private Sub SaveNewBtn_Click(sender As Object, e As EventArgs) Handles SaveNewBtn.Click
        ' No ID is passed here, and the list is refilled afterwards so a newly saved layout
        ' appears.
        GL.ShowSaveLayoutForm()
        FillList()
    End Sub

    Private Sub SaveOverBtn_Click(sender As Object, e As EventArgs) Handles SaveOverBtn.Click
        If Selected() Is Nothing Then Exit Sub
        ' The chosen layout's ID is passed so the save targets that layout.
        GL.ShowSaveLayoutForm(Selected().ID)
        FillList()
    End Sub

    Private Sub DeleteBtn_Click(sender As Object, e As EventArgs) Handles DeleteBtn.Click
        If Selected() Is Nothing Then Exit Sub
        ' The No button is the default, and any answer but Yes cancels.
        If MyMsgBox(My.Resources.DeleteMSG, MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "", Nothing, "") <> MsgBoxResult.Yes Then Exit Sub
        ' The arguments are parameter name and value pairs: the grid's RefID and the chosen
        ' layout's ID.
        RunLayoutCommand("[STPDeleteGridLayout]", "@FKID", GL.RefID, "@LayoutID", Selected().ID)
    End Sub

    Private Sub DefaultBtn_Click(sender As Object, e As EventArgs) Handles DefaultBtn.Click
        If Selected() Is Nothing Then Exit Sub
        RunLayoutCommand("[STPSetDefaultGridLayout]", "@FKID", GL.RefID, "@LayoutID", Selected().ID)
    End Sub

    Private Sub ExportBtn_Click(sender As Object, e As EventArgs) Handles ExportBtn.Click
        If Selected() Is Nothing Then Exit Sub
        ' The suggested file name is the title, a dot and RefID padded to three digits. For
        ' example, title Main with RefID 7 gives "Main.007".
        Using Dlg As New SaveFileDialog With {.FileName = Selected().Title & "." & Format(GL.RefID, "000")}
            If Dlg.ShowDialog() = DialogResult.OK Then ExportLayoutToFile(Selected().ID, Dlg.FileName, GL.RefID)
        End Using
    End Sub

    Private Sub RunLayoutCommand(Procedure As String, ParamArray Params() As Object)
        Dim Cmd As New CustomCommand(Procedure, Nothing, CommandType.StoredProcedure)
        Try
            ' Params is a flat list of alternating names and values.
            Cmd.Parameters(Params)
            Cmd.Execute(False)
            ' The cache is cleared before FillList re-reads GL.GridLayouts after the stored
            ' procedure has run.
            GL.ClearCache()
            FillList()
        Catch ex As Exception
            ' A failure is shown to the user and not rethrown, and the list is then not refilled.
            MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod(), ""))
        Finally
            ' The command is disposed whether or not the procedure failed.
            Cmd.Dispose()
        End Try
    End Sub

    ''' <summary>Writes grid layout LayoutId of grid RefID to the file Path (the form that PackageUpdatesform reads back).</summary>
    Public Shared Sub ExportLayoutToFile(LayoutId As Integer, Path As String, RefID As Integer)
        ' Only the layout ID matters in the GridLayoutCls built here: title empty, flags False.
        ' WriteAllBytes replaces any existing file at Path.
        IO.File.WriteAllBytes(Path, GridLayoutController.GetLayoutStream(New GridLayoutController.GridLayoutCls("", LayoutId, False, False, False), RefID))
    End Sub

    ''' <summary>Gives user ToUID the default grid layouts that user FromUID chose.</summary>
    Public Shared Sub CopyDefaultGridLayout(FromUID As Integer, ToUID As Integer)
        Using Cmd As New CustomCommand("[STPCopyDefaultGridLayout]", Nothing, CommandType.StoredProcedure)
            ' There is no catch here, so any failure reaches the caller.
            Cmd.Parameters("@FromUID", FromUID, "@ToUID", ToUID)
            Cmd.Execute(False)
        End Using
    End Sub
End Class
