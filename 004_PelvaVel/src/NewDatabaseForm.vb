' Creates a new database on the current connection's server from an empty template file, restores
' a chosen backup into it, runs update scripts, and records its connection string in local
' settings. CustomShow builds a separate form from an existing connection and reports whether that
' form closed with OK. OkBtn_Click drives the steps in order: check inputs, AttachNewDataBase,
' restore, RunScripts, MakeDefCnn. CurrentCnn is replaced by the new connection before the last
' two steps, so they work against the new database. The steps report failure by throwing
' NullException or UserCanceledException, and the click handler's catch shows the error.
Option Compare Text

Imports PelvaVel.MySqlServer
Imports PelvaVel.MyLibrary
Imports PelvaVel.MyObjects
Imports PelvaVel.My.Resources

Public Class NewDatabaseForm
    Private CurrentCnn As MyConnection
    Private CurrentDataPath As String
    ''' <summary>
    ''' Works on a new instance F rather than on Me. It returns True only when F ends with
    ''' DialogResult OK. On an error it shows the message and returns False, and F is disposed
    ''' either way.
    ''' </summary>
    Public Function CustomShow(ByVal Cnn As MyConnection, ByVal OwnerForm As System.Windows.Forms.Form) As Boolean
        Dim F As NewDatabaseForm = New NewDatabaseForm
        Try
            F.CurrentCnn = Cnn
            F.CurrentDataPath = IO.Path.GetDirectoryName(Cnn.PhyisicalName)
            ' GetDirectoryName drops the trailing separator, so one is added back for the later
            ' concatenations, e.g. "D:\Data\x.mdf" gives "D:\Data\".
            If F.CurrentDataPath.EndsWith("\") = False Then F.CurrentDataPath = F.CurrentDataPath & "\"
            F.OldDatabaseNameBox.EditValue = Cnn.DatabaseName
            F.ServerNameBox.EditValue = Cnn.ServerName
            F.BackupPath.EditValue = MySetting.RegGetSetting("BackUpPath", "c:\", MySetting.SettingType.SharedReg, Nothing)

            F.ShowDialog(OwnerForm)
            Return F.DialogResult = Windows.Forms.DialogResult.OK
        Catch ex As Exception
            MyMsg.MyErrorMsgBox(ex, "", False, PublicFunctions.EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod, ""))
            F.Close()
            Return False
        Finally
            F.Dispose()
        End Try
    End Function


    ''' <summary>
    ''' Update scripts are read from the DataTransfer folder beside the data files. While that
    ''' folder is missing the user is asked for one, and cancelling throws UserCanceledException.
    ''' </summary>
    Private Sub RunScripts()
        Dim Path As String = CurrentDataPath & "DataTransfer\"
        Do Until IO.Directory.Exists(Path)
            FolderBrowserDialog1.Description = Me.Text
            If FolderBrowserDialog1.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                Path = FolderBrowserDialog1.SelectedPath
            Else
                Throw New UserCanceledException
            End If
        Loop

        If New SQLDataBaseUpdate(CurrentCnn, Path).Update = False Then Throw New NullException
    End Sub

    Private Sub AttachNewDataBase()
        Dim MDF As String = CurrentDataPath & "emptydata.mdf"
        Dim LDF As String = CurrentDataPath & "emptydata_log.ldf"
        ' Uses And rather than AndAlso, so both files are checked. The loop repeats until both the
        ' .mdf file and its log file exist.
        Do Until System.IO.File.Exists(MDF) And System.IO.File.Exists(LDF)
            MyMsg.MyMsgBox(EXCEmptyFileNotFound, MsgBoxStyle.OkOnly, "", Nothing, "")
            OpenFileDialog1.Filter = "Sql database file (*.mdf)|*.mdf"
            OpenFileDialog1.DefaultExt = "mdf"

            OpenFileDialog1.CheckFileExists = True
            OpenFileDialog1.Title = Me.Text
            OpenFileDialog1.FileName = Nothing

            If OpenFileDialog1.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                MDF = OpenFileDialog1.FileName
                ' The log file name comes from the chosen .mdf name: the last four characters are
                ' dropped and "_log.ldf" is added, e.g. "C:\t\empty.mdf" gives
                ' "C:\t\empty_log.ldf".
                LDF = MDF.Remove(MDF.Length - 4, 4) & "_log.ldf"
            Else
                Throw New UserCanceledException
            End If
        Loop

        ' Stops if either target file already exists, so an existing database's files are never
        ' copied over.
        If System.IO.File.Exists(CurrentDataPath & "mehrdata_" & DatabaseNameBox.EditValue & ".mdf") Or System.IO.File.Exists(CurrentDataPath & "mehrdata_" & DatabaseNameBox.EditValue & "_log.ldf") Then
            MyMsg.MyErrorMsgBox(EXCFileWithThisDatabaseNameExist, Nothing, "")
            DatabaseNameBox.Focus()
            Throw New NullException
        End If

        System.IO.File.Copy(MDF, CurrentDataPath & "mehrdata_" & DatabaseNameBox.EditValue & ".mdf")
        System.IO.File.Copy(LDF, CurrentDataPath & "mehrdata_" & DatabaseNameBox.EditValue & "_log.ldf")

        ' Attaches the copied files, not the template, under the name typed by the user.
        BelroroSqlSetting.AttachDB(CurrentCnn.ServerName, DatabaseNameBox.EditValue, CurrentDataPath & "mehrdata_" & DatabaseNameBox.EditValue & ".mdf")
    End Sub

    Public Sub MakeDefCnn()
        Dim CurrentCnnString As String
        Dim NewCnn As MyConnection, AllOldCnnStrings As String(), MyLogCol As Collection, NewAllOldCnn As String(), BaseOldIndex As Integer = 0
        Dim LastIndex As Integer = 0
        Try
            NewCnn = New MyConnection(CurrentCnn.ComputerName, CurrentCnn.ServerName, DatabaseNameBox.EditValue, CurrentCnn.ConnectionTimeOut, False, False, False, 30, 0)

            ' Throws without touching settings, but the database stays attached and restored.
            If NewCnn.TestConectivity <> MyConnection.ConectionConectivityEnum.Conected Then
                MyMsg.MyErrorMsgBox(EXCNewConnectionHasProblem, Nothing, "")
                Throw New NullException
            End If
            CurrentCnnString = NewCnn.CnnStringDisplay
            AllOldCnnStrings = MySetting.GetAllLocalSettingLines
            MyLogCol = New Collection()
            MyLogCol.Add(CurrentCnnString, Nothing, Nothing, Nothing)
            For Each CnnStr As String In AllOldCnnStrings
                ' Only the loop copy is lowercased, but the old connection strings collected here
                ' are saved back in lower case.
                CnnStr = CnnStr.ToLower
                If CnnStr.StartsWith("0*/cnnstring") Then
                    MyLogCol.Add(CnnStr.Remove(0, "0*/cnnstring00/*".Length), Nothing, Nothing, Nothing)
                End If
            Next
            ReDim NewAllOldCnn(AllOldCnnStrings.Length - 1)
            For i As Integer = 0 To AllOldCnnStrings.Length - 1
                ' Compacts the non-connection lines to the front. BaseOldIndex counts the skipped
                ' lines, so 5 lines with 2 connections leave 3 after the trim below.
                If AllOldCnnStrings(i).ToLower.StartsWith("0*/cnnstring") = False Then
                    NewAllOldCnn(i - BaseOldIndex) = AllOldCnnStrings(i)
                Else
                    BaseOldIndex += 1
                End If
            Next
            ReDim Preserve NewAllOldCnn(NewAllOldCnn.Length - BaseOldIndex - 1)
            LastIndex = NewAllOldCnn.Length
            ReDim Preserve NewAllOldCnn(NewAllOldCnn.Length + MyLogCol.Count - 1)
            For j As Integer = 0 To MyLogCol.Count - 1
                ' Collection is 1-based, hence j + 1. Format gives "00", "01" and so on. A
                ' connection string that already existed is not removed, so it can appear twice.
                NewAllOldCnn(LastIndex) = "0*/cnnstring" & Format(j, "00") & "/*" & MyLogCol(j + 1)
                LastIndex += 1
            Next
            MySetting.SaveAllLocalSettingLines(NewAllOldCnn)

        Catch ex As NullException
            ' A NullException means a message was already shown, so it is rethrown unchanged.
            ' Other errors are shown first and then converted.
            Throw
        Catch ex As Exception
            MyMsg.MyErrorMsgBox(ex, "", False, PublicFunctions.EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod, ""))
            Throw New NullException
        End Try

    End Sub

    Private Sub BackupPath_ButtonClick(sender As System.Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles BackupPath.ButtonClick
        Try
            If BackupPath.Text <> "" Then OpenFileDialog1.InitialDirectory = BackupPath.Text
            OpenFileDialog1.Filter = "Bakup file (mbk.bak,hbk.bak)|*.mbk.bak;*.hbk.bak"
            OpenFileDialog1.DefaultExt = "mbk.bak"

            OpenFileDialog1.CheckFileExists = True
            OpenFileDialog1.Title = Me.Text

            If OpenFileDialog1.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                BackupPath.Text = OpenFileDialog1.FileName
            End If
        Catch ex As Exception
            MyMsg.MyErrorMsgBox(ex, "", False, PublicFunctions.EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod, ""))
        End Try
    End Sub

    Private Sub OkBtn_Click_1(sender As System.Object, e As EventArgs) Handles OkBtn.Click
        Dim Temp As MouseCursor = New MouseCursor(Nothing, Nothing)
        Try
            ' Missing inputs just move focus to the field and leave the dialog open.
            If IO.File.Exists(BackupPath.EditValue) = False Then
                BackupPath.Focus()
                Exit Sub
            End If
            If DatabaseNameBox.EditValue Is Nothing OrElse DatabaseNameBox.EditValue.ToString.Trim = "" Then
                DatabaseNameBox.Focus()
                Exit Sub
            End If
            DatabaseNameBox.EditValue = DatabaseNameBox.EditValue.ToString.Trim

            AttachNewDataBase()

            Dim NewCnn As New MyConnection(CurrentCnn.ComputerName, CurrentCnn.ServerName, DatabaseNameBox.EditValue, 60, True, True, True, 1000, 0)

            Dim Helper As New BelroroRestore(NewCnn)
            Dim Path As String = BackupPath.EditValue
            ' Compares the last eight characters with the setting. Option Compare Text makes this
            ' comparison case-insensitive.
            Dim IsModifyBackup As Boolean = Path.Substring(Path.Length - 8, 8) = My.Settings.BackupFileExtentionZiped
            ' A failed restore exits without setting OK. The attached database is left in place.
            If Helper.Restore(Path, IsModifyBackup) = False Then Exit Sub
            ' Swapped so that RunScripts and MakeDefCnn target the new database.
            CurrentCnn = NewCnn

            RunScripts()
            MakeDefCnn()

            MyMsg.MyMsgBox(SuccecfulAction, MsgBoxStyle.OkOnly, "", Nothing, "")
            ' Setting OK is what makes CustomShow return True.
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
            Me.Close()
        Catch ex As Exception
            MyMsg.MyErrorMsgBox(ex, "", False, PublicFunctions.EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod, ""))
        Finally
            ' The cursor object is released on every path, including the early Exit Sub returns.
            Temp.Release()
        End Try
    End Sub

    Private Sub CancelBtn_Click(sender As System.Object, e As EventArgs) Handles CancelBtn.Click
        Me.Close()
    End Sub

End Class
