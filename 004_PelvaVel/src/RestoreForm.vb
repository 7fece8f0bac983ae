' Lets the user pick a backup file from a folder and restore it through a BelroroRestore object,
' whose RestoringDatabase and UnzippingFile events update a status label during the restore. The
' folder is loaded from the "RestorePath" setting on Load and saved back on closing. Leaving the
' path box refills the file combo. CustomShow either opens the form modally or opens it with a
' preset file name, clicks Restore at once and closes afterwards. Option Compare Text makes the
' string equality tests here, such as the zipped-extension check, case-insensitive.
Option Compare Text
Imports PelvaVel.LocalSets

Public Class RestoreForm
    Dim AppCurrentDir As String = myTools.IOTools.AppCurrentDir()
    ''' <summary>
    ''' Declared WithEvents so the two status handlers below attach when CustomShow assigns the
    ''' object; RestoreBtn_Click relies on that assignment having happened.
    ''' </summary>
    Private WithEvents RestoreObject As BelroroRestore
    ''' <summary>
    ''' When True, the Finally block of RestoreBtn_Click closes the form whatever the outcome,
    ''' including a declined confirmation or a missing file.
    ''' </summary>
    Friend CloseAfterAction As Boolean


    ''' <summary>
    ''' Refresh forces a repaint now, because Restore is called synchronously on this thread and the
    ''' form would otherwise not redraw until it returns.
    ''' </summary>
    Private Sub OperationStart()
        MouseCursor.MouseWait(Nothing)
        ProgressLay.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Always : OperationStatus.Text = ""
        Refresh()
    End Sub
    Private Sub OperationEnded()
        MouseCursor.MouseUnWait(Nothing)
        ProgressLay.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
    End Sub

    Private Sub FileTextBox_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles PathBox.ButtonClick
        Try
            Try
                ' The inner Try lets the dialog still open when the typed path cannot be used as a
                ' preset.
                If sender.Text <> "" Then FolderBrowserDialog1.SelectedPath = sender.Text
            Catch ex As Exception
            End Try
            FolderBrowserDialog1.ShowDialog()
            sender.Text = FolderBrowserDialog1.SelectedPath
        Catch ex As Exception
            MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod(), ""))
        End Try
    End Sub

    Private Sub FillFilesList(Path As String)
        Try

            ' Cleared first so that a missing or empty folder leaves the combo with no stale list.
            FileNamesCmb.Properties.DataSource = Nothing

            Dim FileNames As New DataTable("BackupFiles")
            If IO.Directory.Exists(Path) Then
                FileNames.Columns.Add("Creation", System.Type.GetType("System.DateTime"))
                FileNames.Columns.Add("Ziped", System.Type.GetType("System.Boolean"))
                FileNames.Columns.Add("FileTime", System.Type.GetType("System.String"))
                FileNames.Columns.Add("FileDate", System.Type.GetType("System.String"))
                FileNames.Columns.Add("FileName", System.Type.GetType("System.String"))
                Dim DateAndTime As Date
                Dim Ziped As Boolean
                ' Only the top folder is searched, for names ending in the public backup
                ' extension.
                For Each File As String In IO.Directory.GetFiles(Path, "*" & My.Settings.BackupFileExtentionPublic, IO.SearchOption.TopDirectoryOnly)
                    ' The last write time, not the creation time, fills the "Creation" column used
                    ' for sorting.
                    DateAndTime = IO.File.GetLastWriteTime(File)
                    File = IO.Path.GetFileName(File)
                    ' Both extensions are taken to be eight characters long: the last eight are
                    ' compared with the zipped extension and then cut off, so "name" plus an
                    ' eight-character extension is listed as "name", and GetFileName later appends
                    ' the matching extension again.
                    Ziped = File.Substring(File.Length - 8, 8) = My.Settings.BackupFileExtentionZiped
                    File = File.Remove(File.Length - 8, 8)
                    Dim tmpRow As DataRow
                    tmpRow = FileNames.NewRow
                    tmpRow("FileName") = File
                    tmpRow("FileDate") = MYDate.DateString(DateAndTime, MYDate.DateStringType.ShortDate)
                    tmpRow("FileTime") = DateAndTime.ToShortTimeString
                    tmpRow("Creation") = DateAndTime
                    tmpRow("Ziped") = Ziped
                    FileNames.Rows.Add(tmpRow)
                Next
            End If
            If FileNames.Rows.Count > 0 Then
                FileNamesCmb.Properties.ImmediatePopup = True
                FileNamesCmb.Properties.PopupSizeable = True
                FileNamesCmb.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
                FileNamesCmb.Properties.DisplayMember = "FileName"
                FileNamesCmb.Properties.DataSource = FileNames
                FileNamesCmb.Properties.PopulateColumns()
                FileNamesCmb.Properties.Columns.Item("FileName").Caption = My.Resources.BackupNameTitle
                FileNamesCmb.Properties.Columns.Item("FileName").Alignment = DevExpress.Utils.HorzAlignment.Center
                FileNamesCmb.Properties.Columns.Item("FileDate").Caption = My.Resources.BackupDateTitle
                FileNamesCmb.Properties.Columns.Item("FileDate").Alignment = DevExpress.Utils.HorzAlignment.Far
                FileNamesCmb.Properties.Columns.Item("FileTime").Caption = My.Resources.BackupTimeTitle
                FileNamesCmb.Properties.Columns.Item("FileTime").Alignment = DevExpress.Utils.HorzAlignment.Center
                FileNamesCmb.Properties.Columns.Item("Creation").Visible = False
                ' The hidden Creation column still sorts the popup so the newest backup appears
                ' first.
                FileNamesCmb.Properties.Columns.Item("Creation").SortOrder = DevExpress.Data.ColumnSortOrder.Descending
                ' Hidden but still read by GetFileName through GetColumnValue for the selected
                ' row.
                FileNamesCmb.Properties.Columns.Item("Ziped").Visible = False
                FileNamesCmb.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far

            End If
        Catch ex As Exception
            MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod(), ""))
        End Try
    End Sub
    Private Sub ReturnBtn_Click(sender As Object, e As EventArgs) Handles ReturnBtn.Click
        Me.Close()
    End Sub
    Private Sub PathBox_GotFocus(sender As Object, e As EventArgs) Handles PathBox.GotFocus
        sender.SelectAll()
    End Sub
    Private Sub PathBox_LostFocus(sender As Object, e As EventArgs) Handles PathBox.LostFocus
        ' A trailing backslash is added when absent; IIf evaluates both branches, which is
        ' harmless here since both are plain strings.
        FillFilesList(IIf(PathBox.Text.EndsWith("\"), PathBox.Text, PathBox.Text & "\"))
    End Sub
    Private Sub Form_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Try
            ' Errors while saving the path are swallowed so they never block closing.
            RegSaveSetting("RestorePath", PathBox.Text, MySetting.SettingType.Normal)
        Catch ex As Exception
        End Try
    End Sub
    Public Shared Sub CustomShow(ByVal DefaultCnn As MySqlServer.MyConnection)
        Try
            Dim RestoreFrm As New RestoreForm
            RestoreFrm.TopMost = True
            ' Created before ShowDialog so the event handlers are attached before the user can
            ' click Restore.
            RestoreFrm.RestoreObject = New BelroroRestore(DefaultCnn)
            RestoreFrm.ShowDialog()
        Catch ex As Exception
            MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod(), ""))
        End Try
    End Sub
    Public Shared Sub CustomShow(ByVal DefaultCnn As MySqlServer.MyConnection, ByVal FileName As String)
        Try
            Dim RestoreFrm As New RestoreForm
            RestoreFrm.TopMost = True
            RestoreFrm.RestoreObject = New BelroroRestore(DefaultCnn)
            ' The name is set before Show, so the Load handler fills PathBox from the saved
            ' setting and the file is then looked up under that folder.
            RestoreFrm.FileNamesCmb.Text = FileName
            RestoreFrm.CloseAfterAction = True
            RestoreFrm.Show()
            ' Raises RestoreBtn's Click, running RestoreBtn_Click at once, which asks for
            ' confirmation and then closes the form because CloseAfterAction is True.
            RestoreFrm.InvokeOnClick(RestoreFrm.RestoreBtn, New EventArgs)
        Catch ex As Exception
            MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod(), ""))
        End Try
    End Sub

    Private Sub Form_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            ' Falls back to "c:\" when no path has been saved.
            PathBox.Text = RegGetSetting("RestorePath", "c:\", MySetting.SettingType.Normal, Nothing)
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Builds folder plus selected name plus the extension chosen by the row's Ziped flag,
    ''' reporting that flag through the ByRef argument; returns "" after a message when the file
    ''' does not exist, and the caller treats "" as a stop.
    ''' </summary>
    Private Function GetFileName(ByRef Ziped As Boolean) As String
        Dim FileExtention As String
        If FileNamesCmb.GetColumnValue("Ziped") Then
            FileExtention = My.Settings.BackupFileExtentionZiped
            Ziped = True
        Else
            FileExtention = My.Settings.BackupFileExtentionUnZiped
            Ziped = False
        End If
        If IO.File.Exists(IIf(PathBox.Text.EndsWith("\"), PathBox.Text, PathBox.Text & "\") + FileNamesCmb.Text + FileExtention) = False Then
            MyMsgBox(My.Resources.FileNotFound, MsgBoxStyle.OkOnly, "", Nothing, "") : Return ""
        End If
        Return IIf(PathBox.Text.EndsWith("\"), PathBox.Text, PathBox.Text & "\") + FileNamesCmb.Text + FileExtention
    End Function
    ''' <summary>
    ''' Status handlers refresh immediately so the text shows while the synchronous restore is still
    ''' running.
    ''' </summary>
    Private Sub RestoreObject_RestoringDatabase() Handles RestoreObject.RestoringDatabase
        OperationStatus.Text = My.Resources.RestoreStarted
        Refresh()
    End Sub

    Private Sub RestoreObject_UnzippingFile() Handles RestoreObject.UnzippingFile
        OperationStatus.Text = My.Resources.UnzipStarted
        Refresh()
    End Sub

    Private Sub RestoreBtn_Click(sender As Object, e As EventArgs) Handles RestoreBtn.Click
        Dim Ziped As Boolean
        Try
            Dim FileName As String = GetFileName(Ziped)
            If FileName = "" Then Exit Sub
            ' DefaultButton2 makes No the default answer.
            If MyMsgBox(My.Resources.RestoreAsk, MsgBoxStyle.YesNo Or MsgBoxStyle.Critical Or MsgBoxStyle.DefaultButton2, "", Nothing, "") <> MsgBoxResult.Yes Then Exit Sub
            MouseCursor.MouseWait(Nothing)
            OperationStart()
            ' Only a True result shows the success message; a False result shows nothing here.
            If RestoreObject.Restore(FileName, Ziped) Then MyMsgBox(My.Resources.RestoreDoneSuccess, MsgBoxStyle.OkOnly, "", Nothing, "")
        Catch ex As Exception
            MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod(), ""))
        Finally
            ' Finally runs on success, on exceptions and on the early Exit Sub paths, so the
            ' progress layout is hidden and the cursor restored in every case.
            OperationEnded()
            MouseCursor.MouseUnWait(Nothing)
            If CloseAfterAction Then Me.Close()
        End Try
    End Sub
End Class
