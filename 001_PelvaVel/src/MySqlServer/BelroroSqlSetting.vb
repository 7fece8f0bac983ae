Imports System.Data.SqlClient
Imports PelvaVel.MySqlServer

''' <summary>
''' The program's connection settings: the default connection (the cnnstring00 line of
''' LocalSetting.inf), the program's SQL login (the mehruser and mehruserpass lines of the same
''' file) and the server-level work on databases (login, attach, detach).
''' </summary>
Partial Public Module BelroroSqlSetting
    Private Const DefaultCnnKey As String = "cnnstring00"
    Private Const UserNameKey As String = "mehruser"
    Private Const UserPassKey As String = "mehruserpass"

    ''' <summary>
    ''' The login name of the program on SQL Server.
    ''' </summary>
    Public Function mehrusername() As String
        Return MySetting.FileGetSetting(UserNameKey, "", MySetting.SettingType.ConnectionString)
    End Function

    ''' <summary>
    ''' The password of the program's login.
    ''' </summary>
    Public Function mehruserpass() As String
        Return MySetting.FileGetSetting(UserPassKey, "", MySetting.SettingType.ConnectionString)
    End Function

#Region "Default connection"
    ''' <summary>
    ''' The saved CnnStringDisplay of the default connection, Nothing when none is saved.
    ''' </summary>
    Public Function GetDefaultCnnString() As String
        Return MySetting.FileGetSetting(DefaultCnnKey, Nothing, MySetting.SettingType.ConnectionString)
    End Function

    Public Sub SaveAsDefaultCnnString(ByVal CnnStringDisplay As String)
        MySetting.FileSaveSetting(DefaultCnnKey, CnnStringDisplay, MySetting.SettingType.ConnectionString)
    End Sub

    ''' <summary>
    ''' Set by the connection dialog's part: lets the user choose another connection.
    ''' </summary>
    Partial Private Sub AskForConnection(ByRef Cnn As MyConnection)
    End Sub

    ''' <summary>
    ''' The saved default connection. With TestConnection, a connection that is missing or does not
    ''' connect is offered to the user to change (ServerSelectForm); Nothing when there is none.
    ''' </summary>
    Public Function GetDefaultConnection(ByVal TestConnection As Boolean) As MyConnection
        Dim S As String = GetDefaultCnnString()
        Dim Cnn As MyConnection = Nothing
        If Not String.IsNullOrWhiteSpace(S) Then Cnn = New MyConnection(S, False, False, False, 0, 0)
        If TestConnection AndAlso (Cnn Is Nothing OrElse Cnn.TestConectivity <> MyConnection.ConectionConectivityEnum.Ok) Then
            AskForConnection(Cnn)
        End If
        Return Cnn
    End Function
#End Region

#Region "Server work"
    Private Function MasterConnection(ByVal ServerName As String) As MyConnection
        Return New MyConnection(".", ServerName, "master", 0, True, True, False, 1000, 0)
    End Function

    ''' <summary>
    ''' Makes (or sets the password of) the program's login on the server of Cnn, as the login Cnn
    ''' uses; ServerAdmin makes it a sysadmin so it reaches every database of the server. Errors are
    ''' thrown only with ThrowErrors; otherwise False is returned.
    ''' </summary>
    Public Function MakeDatabaseUser(ByVal Cnn As MyConnection, ByVal ThrowErrors As Boolean, ByVal ServerAdmin As Boolean) As Boolean
        Try
            Dim Cmd As New CustomCommand("sp_addlogin", Cnn, CommandType.StoredProcedure)
            Try
                Cmd.Parameters("@loginame", mehrusername(), "@passwd", mehruserpass())
                Cmd.Execute()
            Catch ex As SqlException When ex.Number = 15025
                ' The login exists: only its password is set.
                Cmd.Dispose()
                Cmd = New CustomCommand("sp_password", Cnn, CommandType.StoredProcedure)
                Cmd.Parameters("@old", Nothing, "@new", mehruserpass(), "@loginame", mehrusername())
                Cmd.Execute()
            Finally
                Cmd.Dispose()
            End Try
            If ServerAdmin Then
                Cmd = New CustomCommand("sp_addsrvrolemember", Cnn, CommandType.StoredProcedure)
                Try
                    Cmd.Parameters("@loginame", mehrusername(), "@rolename", "sysadmin")
                    Cmd.Execute()
                Finally
                    Cmd.Dispose()
                End Try
            End If
            Return True
        Catch ex As Exception
            If ThrowErrors Then Throw
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Attaches a data file (and its "name_log.ldf" beside it, when there is one) as DatabaseName
    ''' on the instance ServerName of this computer.
    ''' </summary>
    Public Sub AttachDB(ByVal ServerName As String, ByVal DatabaseName As String, ByVal MdfPath As String)
        Dim LdfPath As String = IO.Path.Combine(IO.Path.GetDirectoryName(MdfPath), IO.Path.GetFileNameWithoutExtension(MdfPath) & "_log.ldf")
        Dim Cmd As New CustomCommand("sp_attach_db", MasterConnection(ServerName), CommandType.StoredProcedure)
        Try
            Cmd.Parameters("@dbname", DatabaseName, "@filename1", MdfPath)
            If IO.File.Exists(LdfPath) Then Cmd.Parameters("@filename2", LdfPath)
            Cmd.Execute()
        Finally
            Cmd.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' AttachDB for the user: an error is shown and gives False.
    ''' </summary>
    Public Function AttachDataBastToBelroro(ByVal ServerName As String, ByVal DatabaseName As String, ByVal MdfPath As String) As Boolean
        Try
            AttachDB(ServerName, DatabaseName, MdfPath)
            Return True
        Catch ex As Exception
            MyMsg.MyErrorMsgBox(ex, "", False, "")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Detaches the database; the pooled connections to it are closed first.
    ''' </summary>
    Public Sub DetachDB(ByVal ServerName As String, ByVal DatabaseName As String)
        CustomCommand.ClearAllPools()
        Dim Cmd As New CustomCommand("sp_detach_db", MasterConnection(ServerName), CommandType.StoredProcedure)
        Try
            Cmd.Parameters("@dbname", DatabaseName)
            Cmd.Execute()
        Finally
            Cmd.Dispose()
        End Try
    End Sub
#End Region
End Module
