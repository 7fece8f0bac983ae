' Lists the stored dashboard layouts and lets the user delete, import, export, rename, toggle the
' current-database flag, or pick one. Each action loads a DashboardDesignerCLS by the selected
' item's Name, which holds the row ID, and calls one persistence method on it. Deletes, imports
' and renames then call FillList to reload the list. Double-clicking a layout that loads with a
' nonzero ID stores it in the public DSH field and closes the form with DialogResult.OK, so a
' caller reads DSH after ShowDialog. Most handlers catch exceptions and show them through MyMsg.
Imports DevExpress.XtraReports.UI
Imports System.IO
Imports PelvaVel
Friend Class DashboardLayoutManagerForm
    ''' <summary>
    ''' Within this form it is assigned only by the double-click handler; other handlers use a local
    ''' DSH that shadows it.
    ''' </summary>
    Public DSH As DashboardDesignerCLS
    Public RP As ReportPrint

    Public Event BeforReportDesignerShow(ByVal Rep As CustomReport)


    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
    End Sub

    ''' <summary>
    ''' Rebuilds the items from scratch. Every item goes into the first group, the row ID becomes
    ''' the item Name that other handlers use to load the layout, and the DataRow is kept in Tag so
    ''' the checkbox can be filled without another query.
    ''' </summary>
    Private Sub FillList()
        Dim DT = DashboardDesignerCLS.List()

        LayoutList.Items.Clear()

        For Each DR As DataRow In DT.Rows
            Dim li As New ListViewItem()
            li.Name = DR("ID")
            li.Group = LayoutList.Groups(0)
            li.Text = DR("Title")
            li.ImageIndex = 0
            li.Tag = DR
            LayoutList.Items.Add(li)
        Next
    End Sub

    Private Sub DeleteBtn_Click(sender As Object, e As EventArgs) Handles DeleteBtn.Click
        Try
            If LayoutList.SelectedItems.Count = 0 Then Exit Sub
            ' Only the first selected item is used; the question defaults to No, and any answer
            ' other than Yes aborts.
            If MyMsg.MyMsgBox(String.Format(My.Resources.AskRemoveDashboardLayout, LayoutList.SelectedItems(0).Text), MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "", Nothing, "") <> MsgBoxResult.Yes Then Exit Sub

            Dim DSH As New DashboardDesignerCLS(LayoutList.SelectedItems(0).Name)
            DSH.Delete()
            FillList()

        Catch ex As Exception
            MyMsg.MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod(), ""))
        End Try
        ' Returning focus to the list gives GotFocus a chance to select the first item again.
        LayoutList.Focus()
    End Sub


    Private Sub PrintLayoutImport(sender As Object, e As EventArgs) Handles ImportBtn.Click
        Try
            ' The dialog supplies both the file path and the title for the new layout.
            Using ofd As New LayoutBackupRestoreForm(LayoutBackupRestoreForm.LayoutKind.Dashboard, 0)
            If ofd.ShowDialog = DialogResult.OK Then

                Dim FS As Stream = Nothing
                FS = New MemoryStream(File.ReadAllBytes(ofd.PathBox.Text))

                Dim DSH As New DashboardDesignerCLS

                FS.Seek(0, SeekOrigin.Begin)
                ' VB array bounds give the upper index, so Length - 1 sizes the array exactly; a
                ' 2,048-byte file gives indices 0 to 2047.
                Dim ByteFile = New Byte(FS.Length - 1) {}
                FS.Read(ByteFile, 0, FS.Length)

                DSH.Title = ofd.NameBox.Text
                DSH.ByteFile = ByteFile
                ' Stores the bytes as a new layout under the typed title, then the list is
                ' reloaded to show it.
                DSH.Create()
                FillList()
            End If
            End Using

        Catch ex As Exception
            MyMsg.MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod(), ""))
        End Try
    End Sub

    Private Sub LayoutExport(sender As Object, e As EventArgs) Handles ExportBtn.Click
        Try
            If LayoutList.SelectedItems.Count > 0 Then
                SaveFileDialog1.DefaultExt = "XML"
                SaveFileDialog1.FileName = LayoutList.SelectedItems(0).Text
                SaveFileDialog1.Filter = "XML file (*.xml)|*.xml|All files (*.*)|*.*"
                SaveFileDialog1.Title = Text
                If SaveFileDialog1.ShowDialog(Me) = DialogResult.OK Then
                    Dim DSH As New DashboardDesignerCLS(LayoutList.SelectedItems(0).Name)
                    ' Writes the stored bytes unchanged; .xml is only the default extension.
                    File.WriteAllBytes(SaveFileDialog1.FileName, DSH.ByteFile)
                End If
            End If

        Catch ex As Exception
            MyMsg.MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod(), ""))
        End Try
        LayoutList.Focus()
    End Sub

    Private Sub LayoutList_DoubleClick(sender As Object, e As EventArgs) Handles LayoutList.DoubleClick
        Try
            Dim DSH As New DashboardDesignerCLS(LayoutList.SelectedItems(0).Name)
            ' An ID of zero is treated as no layout loaded, and the form stays open.
            If DSH.ID <> 0 Then
                Me.DSH = DSH
                DialogResult = DialogResult.OK
                Close()
            End If
        Catch ex As Exception
            MyMsg.MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod(), ""))
        End Try
    End Sub

    Private Sub LayoutList_GotFocus(sender As Object, e As EventArgs) Handles LayoutList.GotFocus
        ' Selecting the first item gives the buttons a target when the list receives focus.
        If LayoutList.Items.Count > 0 Then LayoutList.Items(0).Selected = True
    End Sub

    Private Sub PrintLayoutManagerForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        FillList()
        ExportBtn.Enabled = True
        EditBtn.Enabled = True
        ' Only members of the admin group may change the current-database flag or rename layouts;
        ' Export and Edit are enabled for everyone.
        UseCurrentDBCHK.Enabled = AppVar.CurrentUser.UserGroupId = UserLoginManager.AdminGroupID
        RenameBtn.Enabled = AppVar.CurrentUser.UserGroupId = UserLoginManager.AdminGroupID
    End Sub

    Private Sub LayoutList_SelectedIndexChanged(sender As Object, e As EventArgs) Handles LayoutList.SelectedIndexChanged
        If LayoutList.SelectedItems.Count > 0 Then
            ' Changing Checked here raises CheckedChanged, which writes the same value back to
            ' storage for the newly selected layout.
            UseCurrentDBCHK.Checked = CBool(DirectCast(LayoutList.SelectedItems(0).Tag, DataRow)("UseCurrentDatabase"))
        End If
    End Sub

    Private Sub RenameBtn_Click(sender As Object, e As EventArgs) Handles RenameBtn.Click
        Try
            If LayoutList.SelectedItems.Count > 0 Then
                Dim N As String = CStr(MyInput.MyInputBox(My.Resources.EditedLayoutNameMsg, LayoutList.SelectedItems(0).Text, Nothing, Nothing, Nothing))
                ' A Nothing result ends the rename without saving anything.
                If N Is Nothing Then Exit Sub
                Dim DSH As New DashboardDesignerCLS(LayoutList.SelectedItems(0).Name)
                DSH.Title = N
                DSH.EditTitle()
                FillList()
            End If
        Catch ex As Exception
            MyMsg.MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod(), ""))
        End Try
    End Sub

    Private Sub UseCurrentDBCHK_CheckedChanged(sender As Object, e As EventArgs) Handles UseCurrentDBCHK.CheckedChanged
        Try
            If LayoutList.SelectedItems.Count > 0 Then
                Dim DSH As New DashboardDesignerCLS(LayoutList.SelectedItems(0).Name)
                DSH.UseCurrentDatabase = UseCurrentDBCHK.Checked
                DSH.EditUseCurrentDB()
                ' Updates the cached row so that reselecting this item shows the saved flag
                ' without reloading the list.
                DirectCast(LayoutList.SelectedItems(0).Tag, DataRow)("UseCurrentDatabase") = UseCurrentDBCHK.Checked
            End If
        Catch ex As Exception
            MyMsg.MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod(), ""))
        End Try
    End Sub
End Class
