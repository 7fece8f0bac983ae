Imports System.Data.SqlClient

Namespace MySqlServer
    ''' <summary>
    ''' One SQL Server database: computer, instance and database, with the SQL login shared by every
    ''' connection of the program. CnnStringDisplay is the saved form (no password), the one
    ''' LocalSetting.inf keeps in its cnnstringNN lines.
    ''' </summary>
    Public Class MyConnection
        ''' <summary>
        ''' Conected, Ok and Success are the same value; callers compare with each of them.
        ''' </summary>
        Public Enum ConectionConectivityEnum
            Conected = 0
            Ok = 0
            Success = 0
            ServerNotFound = 1
            LoginFailed = 2
            DatabaseNotFound = 3
        End Enum

        Private Shared _UserName As String
        Private Shared _UserPass As String
        ''' <summary>
        ''' The user id that travels with each connection (as its Application Name) unless
        ''' SuspendUser is set; the database reads it back through dbo.FunUserId().
        ''' </summary>
        Public Shared R_CurrentUserID As Integer

        ''' <summary>
        ''' The SQL login of the program, read from the settings until someone sets it.
        ''' </summary>
        Public Shared Property R_ConnectionUserName() As String
            Get
                If _UserName Is Nothing Then _UserName = BelroroSqlSetting.mehrusername()
                Return _UserName
            End Get
            Set(ByVal value As String)
                _UserName = value
            End Set
        End Property

        Public Shared Property R_ConnectionUserPass() As String
            Get
                If _UserPass Is Nothing Then _UserPass = BelroroSqlSetting.mehruserpass()
                Return _UserPass
            End Get
            Set(ByVal value As String)
                _UserPass = value
            End Set
        End Property

        Private _ComputerName As String = ""
        Private _ServerName As String = ""
        Private _DatabaseName As String = ""
        Public Property ConnectionTimeOut As Integer = 15
        ''' <summary>
        ''' Command timeout of the commands on this connection; 0 leaves CustomCommand.R_QueryTimeOut.
        ''' </summary>
        Public Property CommandTimeOut As Integer
        ''' <summary>
        ''' The user id sent with the connection; 0 sends R_CurrentUserID.
        ''' </summary>
        Public Property UserID As Integer
        ''' <summary>
        ''' True: the connection carries no user id (maintenance work).
        ''' </summary>
        Public Property SuspendUser As Boolean
        Public Property SilentConnection As Boolean
        ''' <summary>
        ''' True: the pool of this connection is emptied before each opening.
        ''' </summary>
        Public Property ClearPoolEachConnection As Boolean

#Region "Constructor"
        Public Sub New(ByVal ComputerName As String, ByVal ServerName As String, ByVal DatabaseName As String)
            _ComputerName = If(ComputerName, "").Trim
            _ServerName = If(ServerName, "").Trim
            _DatabaseName = If(DatabaseName, "").Trim
        End Sub

        Public Sub New(ByVal ComputerName As String, ByVal ServerName As String, ByVal DatabaseName As String, ByVal ConnectionTimeOut As Integer,
                       ByVal SuspendUser As Boolean, ByVal SilentConnection As Boolean, ByVal ClearPoolEachConnection As Boolean,
                       ByVal CommandTimeOut As Integer, ByVal UserID As Integer)
            Me.New(ComputerName, ServerName, DatabaseName)
            If ConnectionTimeOut > 0 Then Me.ConnectionTimeOut = ConnectionTimeOut
            Me.SuspendUser = SuspendUser
            Me.SilentConnection = SilentConnection
            Me.ClearPoolEachConnection = ClearPoolEachConnection
            Me.CommandTimeOut = CommandTimeOut
            Me.UserID = UserID
        End Sub

        ''' <summary>
        ''' Reads a CnnStringDisplay text, e.g. "Data Source=PC\SQL;Initial Catalog=Belroro;Connect Timeout=15".
        ''' </summary>
        Public Sub New(ByVal CnnStringDisplay As String, ByVal SuspendUser As Boolean, ByVal SilentConnection As Boolean,
                       ByVal ClearPoolEachConnection As Boolean, ByVal CommandTimeOut As Integer, ByVal UserID As Integer)
            Dim B As New SqlConnectionStringBuilder(CnnStringDisplay)
            Dim Source As String = B.DataSource
            If Source.Contains("\") Then
                _ComputerName = Source.Substring(0, Source.IndexOf("\"c)).Trim
                _ServerName = Source.Substring(Source.IndexOf("\"c) + 1).Trim
            Else
                _ComputerName = Source.Trim
            End If
            _DatabaseName = B.InitialCatalog
            ConnectionTimeOut = B.ConnectTimeout
            Me.SuspendUser = SuspendUser
            Me.SilentConnection = SilentConnection
            Me.ClearPoolEachConnection = ClearPoolEachConnection
            Me.CommandTimeOut = CommandTimeOut
            Me.UserID = UserID
        End Sub

        ''' <summary>
        ''' A plug-in names its connection by CnnStringDisplay; an empty text gives Nothing, that is
        ''' the default connection.
        ''' </summary>
        Public Shared Function GetConnectionFromCnnStr(ByVal CnnStr As String) As MyConnection
            If String.IsNullOrWhiteSpace(CnnStr) Then Return Nothing
            Return New MyConnection(CnnStr, False, False, False, 0, 0)
        End Function
#End Region

        ''' <summary>
        ''' An empty computer name is this computer (".").
        ''' </summary>
        Public ReadOnly Property ComputerName() As String
            Get
                Return If(_ComputerName = "", ".", _ComputerName)
            End Get
        End Property
        Public ReadOnly Property ServerName() As String
            Get
                Return _ServerName
            End Get
        End Property
        Public ReadOnly Property DatabaseName() As String
            Get
                Return _DatabaseName
            End Get
        End Property

        ''' <summary>
        ''' "PC\INSTANCE", or the computer alone for the default instance.
        ''' </summary>
        Public Function ComputerServer() As String
            If _ServerName = "" OrElse _ServerName.ToUpper = "MSSQLSERVER" Then Return ComputerName
            Return ComputerName & "\" & _ServerName
        End Function

        Public ReadOnly Property CnnStringDisplay() As String
            Get
                Dim B As New SqlConnectionStringBuilder
                B.DataSource = ComputerName & If(_ServerName = "", "", "\" & _ServerName)
                B.InitialCatalog = _DatabaseName
                B.ConnectTimeout = ConnectionTimeOut
                Return B.ConnectionString
            End Get
        End Property

        Public Function ConnectionString() As String
            Dim B As New SqlConnectionStringBuilder
            B.DataSource = ComputerServer()
            If _DatabaseName <> "" Then B.InitialCatalog = _DatabaseName
            B.UserID = R_ConnectionUserName
            B.Password = R_ConnectionUserPass
            B.ConnectTimeout = ConnectionTimeOut
            If Not SuspendUser Then B.ApplicationName = CStr(If(UserID = 0, R_CurrentUserID, UserID))
            Return B.ConnectionString
        End Function

        Friend Function NewSqlConnection() As SqlConnection
            Dim C As New SqlConnection(ConnectionString())
            If ClearPoolEachConnection Then SqlConnection.ClearPool(C)
            Return C
        End Function

        ''' <summary>
        ''' Opens and closes one connection and tells why it failed.
        ''' </summary>
        Public Function TestConectivity() As ConectionConectivityEnum
            Try
                Using C As SqlConnection = NewSqlConnection()
                    C.Open()
                End Using
                Return ConectionConectivityEnum.Conected
            Catch ex As SqlException
                Select Case ex.Number
                    Case 4060 : Return ConectionConectivityEnum.DatabaseNotFound
                    Case 18456 : Return ConectionConectivityEnum.LoginFailed
                    Case Else : Return ConectionConectivityEnum.ServerNotFound
                End Select
            Catch ex As Exception
                Return ConectionConectivityEnum.ServerNotFound
            End Try
        End Function

        ''' <summary>
        ''' The path of the database's data (.mdf) file on the server.
        ''' </summary>
        Public ReadOnly Property PhyisicalName() As String
            Get
                Dim Cmd As New CustomCommand("SELECT TOP (1) physical_name FROM sys.database_files WHERE type = 0", Me, CommandType.Text)
                Try
                    Return CStr(Cmd.ExecuteScalar())
                Finally
                    Cmd.Dispose()
                End Try
            End Get
        End Property
    End Class
End Namespace
