Imports System.IO.Compression
Imports PelvaVel.MySqlServer

''' <summary>
''' Restores the database of a connection from a backup file, unzipping a zipped backup first.
''' </summary>
Public Class BelroroRestore
    Private ReadOnly Cnn As MyConnection

    Public Event UnzippingFile()
    Public Event RestoringDatabase()

    Public Sub New(ByVal Cnn As MyConnection)
        Me.Cnn = Cnn
    End Sub

    ''' <summary>
    ''' Replaces the database with the backup in FilePath (a zip holding one backup file when
    ''' Ziped). The restore runs through master, after the pooled connections are closed.
    ''' </summary>
    Public Function Restore(ByVal FilePath As String, ByVal Ziped As Boolean) As Boolean
        Dim BackupFile As String = FilePath
        Dim TempFolder As String = Nothing
        Try
            If Ziped Then
                RaiseEvent UnzippingFile()
                TempFolder = IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName())
                ZipFile.ExtractToDirectory(FilePath, TempFolder)
                BackupFile = IO.Directory.GetFiles(TempFolder, "*", IO.SearchOption.AllDirectories)(0)
            End If
            RaiseEvent RestoringDatabase()
            CustomCommand.ClearAllPools()
            Dim Master As New MyConnection(Cnn.ComputerName, Cnn.ServerName, "master", Cnn.ConnectionTimeOut, True, Cnn.SilentConnection, False, Cnn.CommandTimeOut, 0)
            Dim Cmd As New CustomCommand("RESTORE DATABASE @Database FROM DISK = @Path WITH REPLACE", Master, CommandType.Text, Nothing, True, False, 1000)
            Try
                Cmd.Parameters("@Database", Cnn.DatabaseName, "@Path", BackupFile)
                Cmd.Execute()
            Finally
                Cmd.Dispose()
            End Try
            Return True
        Finally
            If TempFolder IsNot Nothing AndAlso IO.Directory.Exists(TempFolder) Then IO.Directory.Delete(TempFolder, True)
        End Try
    End Function
End Class
