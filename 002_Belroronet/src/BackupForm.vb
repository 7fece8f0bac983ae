''' <summary>
''' The backup the ribbon's BackUpBBI and the save menu open: the user picks the file, the
''' database of the given connection is backed up into it through BelroroBackup, and the attempt
''' is logged with the user's id and name.
''' </summary>
Public Class BackupForm
    Inherits DevExpress.XtraEditors.XtraForm

    Public Shared Sub CustomShow(ByVal Cnn As MySqlServer.MyConnection, ByVal Owner As Form, Optional ByVal UserID As Integer = 0, Optional ByVal UserName As String = "")
        Using dlg As New SaveFileDialog
            dlg.Title = My.Resources.CapBackupForm
            dlg.Filter = "Backup (*.Bak)|*.Bak"
            dlg.FileName = DateTime.Now.ToString("yyyy-MM-dd_HH-mm-ss") & ".MBK.Bak"
            If dlg.ShowDialog(Owner) <> DialogResult.OK Then Exit Sub
            Dim Backup As New PelvaVel.BelroroBackup(Cnn)
            Backup.Log_Path = dlg.FileName
            Backup.Log_UserID = UserID
            Backup.Log_UserName = UserName
            Try
                Backup.Log_IsSuccess = Backup.AutoBackup(dlg.FileName)
                MyMsgBox(My.Resources.SuccecfulAction)
            Catch ex As Exception
                Backup.Log_Message = ex.Message
                MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod(), ""))
            Finally
                Backup.CreateLog()
            End Try
        End Using
    End Sub
End Class
