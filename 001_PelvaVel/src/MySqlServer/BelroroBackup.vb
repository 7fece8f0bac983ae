Imports PelvaVel.MySqlServer

''' <summary>
''' Backs up the database of a connection to a file (on the server's side) and keeps a log line of
''' each backup in BackupLog.txt of the program folder.
''' </summary>
Public Class BelroroBackup
    Private Const LogFile As String = "BackupLog.txt"
    Private Shared ReadOnly LogLock As New Object
    Private ReadOnly Cnn As MyConnection

    Public Property Log_Path As String
    Public Property Log_UserID As Integer
    Public Property Log_UserName As String
    Public Property Log_IsSuccess As Boolean
    Public Property Log_Message As String

    Public Sub New(ByVal Cnn As MyConnection)
        Me.Cnn = Cnn
    End Sub

    ''' <summary>
    ''' Writes a full backup of the database to FilePath, replacing the file's former content.
    ''' </summary>
    Public Function AutoBackup(ByVal FilePath As String) As Boolean
        Dim Cmd As New CustomCommand("BACKUP DATABASE @Database TO DISK = @Path WITH INIT", Cnn, CommandType.Text, Nothing, True, False, 1000)
        Try
            Cmd.Parameters("@Database", Cnn.DatabaseName, "@Path", FilePath)
            Cmd.Execute()
            Return True
        Finally
            Cmd.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Adds one line: time, user id, user name, success, file and message, separated by tabs.
    ''' </summary>
    Public Sub CreateLog()
        Dim Line As String = String.Join(vbTab, Now.ToString("yyyy-MM-dd HH:mm:ss"), Log_UserID, Log_UserName, Log_IsSuccess, Log_Path,
                                         If(Log_Message, "").Replace(vbCr, " ").Replace(vbLf, " "))
        SyncLock LogLock
            IO.File.AppendAllText(myTools.IOTools.AppCurrentDir & LogFile, Line & vbCrLf)
        End SyncLock
    End Sub
End Class
