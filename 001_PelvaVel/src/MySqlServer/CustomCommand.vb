Imports System.Data.SqlClient
Imports System.Text.RegularExpressions

Namespace MySqlServer
    ''' <summary>
    ''' One SQL command of the program: a procedure name or SQL text on a MyConnection (the default
    ''' one when none is given). A command given as CurrentCMD is joined: this command runs on its
    ''' open connection and transaction. Read buffers the rows, so other commands can run on the same
    ''' connection between two Read calls.
    ''' </summary>
    Public Class CustomCommand
        Implements IDisposable

        Public Shared R_DefaultConnection As MyConnection
        Public Shared R_QueryTimeOut As Integer = 30
        ''' <summary>
        ''' Raised by SmartFill so the program can ask the user for the procedure's parameters;
        ''' Cancel = True stops the fill.
        ''' </summary>
        Public Shared Event R_GetParameters(ByVal Cmd As CustomCommand, ByRef Cancel As Boolean)
        ''' <summary>
        ''' Raised by SmartFill for each output parameter, named without "@".
        ''' </summary>
        Public Event OutputParameterChanged(ByVal ParamName As String, ByVal Value As Object)

        Public Property DontShowValuedParamInGetParamValues As Boolean

        Private ReadOnly _Command As SqlCommand
        Private ReadOnly _CommandText As String
        Private ReadOnly _Connection As MyConnection
        Private ReadOnly _Parent As CustomCommand
        Private ReadOnly _ClearPool As Boolean
        Private ReadOnly _TimeOut As Integer
        Private _SqlConnection As SqlConnection
        Private _Transaction As SqlTransaction
        Private _Rows As DataTable
        Private _RowIndex As Integer = -1

        ''' <summary>
        ''' SilentMode is taken for the callers' sake and changes nothing: errors always reach the
        ''' caller as they are. CommandType left out: a bare name (e.g. "[dbo].[STPGetBank]", "STPDocumentHeader-SomeEdit")
        ''' is a stored procedure, anything else is SQL text.
        ''' </summary>
        Public Sub New(Optional ByVal CommandText As String = "", Optional ByVal Connection As MyConnection = Nothing,
                       Optional ByVal CommandType As CommandType = 0, Optional ByVal CurrentCMD As CustomCommand = Nothing,
                       Optional ByVal SilentMode As Boolean = False, Optional ByVal ClearPool As Boolean = False,
                       Optional ByVal TimeOut As Integer = 0)
            _CommandText = If(CommandText, "")
            _Parent = CurrentCMD
            _Connection = Connection
            _ClearPool = ClearPool
            _TimeOut = TimeOut
            If CommandType = 0 Then CommandType = InferCommandType(_CommandText)
            _Command = New SqlCommand(_CommandText)
            _Command.CommandType = CommandType
        End Sub

        ''' <summary>
        ''' The child form: the command runs inside CurrentCMD's connection and transaction.
        ''' </summary>
        Public Sub New(ByVal CommandText As String, ByVal CurrentCMD As CustomCommand)
            Me.New(CommandText, Nothing, 0, CurrentCMD)
        End Sub

        Private Shared ReadOnly ProcedureName As New Regex("^\s*(\[[^\]]+\]|[\w\-#]+)(\.(\[[^\]]+\]|[\w\-#]+))*\s*$")
        Public Shared Function InferCommandType(ByVal CommandText As String) As CommandType
            Return If(ProcedureName.IsMatch(CommandText), CommandType.StoredProcedure, CommandType.Text)
        End Function

#Region "Properties"
        Public ReadOnly Property Commandtext() As String
            Get
                Return _CommandText
            End Get
        End Property
        Public ReadOnly Property Command() As SqlCommand
            Get
                Return _Command
            End Get
        End Property
        Public ReadOnly Property CmdParameters() As SqlParameterCollection
            Get
                Return _Command.Parameters
            End Get
        End Property
        ''' <summary>
        ''' The connection this command runs on: its own, its parent's, or the default.
        ''' </summary>
        Public ReadOnly Property Connection() As MyConnection
            Get
                If _Connection IsNot Nothing Then Return _Connection
                If _Parent IsNot Nothing Then Return _Parent.Connection
                Return R_DefaultConnection
            End Get
        End Property
#End Region

#Region "Parameters"
        Private Shared Function ParamName(ByVal Name As String) As String
            Name = Name.Trim
            Return If(Name.StartsWith("@"), Name, "@" & Name)
        End Function

        ''' <summary>
        ''' Finds or adds the parameter; a name given twice keeps one parameter with the last value.
        ''' </summary>
        Private Function GetParam(ByVal Name As String) As SqlParameter
            Name = ParamName(Name)
            Dim I As Integer = _Command.Parameters.IndexOf(Name)
            If I >= 0 Then Return _Command.Parameters(I)
            Return _Command.Parameters.Add(New SqlParameter With {.ParameterName = Name})
        End Function

        Private Shared Sub SetValue(ByVal P As SqlParameter, ByVal Value As Object)
            If Value Is Nothing Then Value = DBNull.Value
            If TypeOf Value Is DataTable Then P.SqlDbType = SqlDbType.Structured
            P.Value = Value
        End Sub

        ''' <summary>
        ''' Name, value, name, value … (or one Object() of such pairs).
        ''' </summary>
        Public Sub Parameters(ByVal ParamArray NameValues() As Object)
            If NameValues Is Nothing Then Exit Sub
            If NameValues.Length Mod 2 <> 0 Then Throw New ArgumentException("Parameters takes pairs of name and value.")
            For I As Integer = 0 To NameValues.Length - 1 Step 2
                SetValue(GetParam(CStr(NameValues(I))), NameValues(I + 1))
            Next
        End Sub

        Public Sub ChangeParameters(ByVal Name As String, ByVal Value As Object)
            SetValue(_Command.Parameters(ParamName(Name)), Value)
        End Sub

        ''' <summary>
        ''' The value of a parameter, e.g. an output or return value after Execute.
        ''' </summary>
        Public Function Parameter(ByVal Name As String) As Object
            Return _Command.Parameters(ParamName(Name)).Value
        End Function

        Public Sub Parameter(ByVal Name As String, ByVal Value As Object)
            SetValue(GetParam(Name), Value)
        End Sub

        Public Sub Parameter(ByVal Name As String, ByVal Value As Object, ByVal Direction As ParameterDirection)
            Dim P As SqlParameter = GetParam(Name)
            SetValue(P, Value)
            P.Direction = Direction
        End Sub

        Public Sub Parameter(ByVal Name As String, ByVal Value As Object, ByVal Size As Integer, ByVal Direction As ParameterDirection)
            Dim P As SqlParameter = GetParam(Name)
            SetValue(P, Value)
            P.Size = Size
            P.Direction = Direction
        End Sub

        Public Sub Parameter(ByVal Name As String, ByVal Value As Object, ByVal Type As SqlDbType)
            Dim P As SqlParameter = GetParam(Name)
            P.SqlDbType = Type
            SetValue(P, Value)
        End Sub
#End Region

#Region "Connection and transaction"
        ''' <summary>
        ''' The command that owns the open connection and transaction this one joins.
        ''' </summary>
        Private Function Root() As CustomCommand
            If _Parent Is Nothing Then Return Me
            Dim R As CustomCommand = _Parent.Root()
            If R._SqlConnection Is Nothing Then Return Me
            Return R
        End Function

        ''' <summary>
        ''' Returns True when this call opened a connection that must be closed after the work.
        ''' </summary>
        Private Function Prepare() As Boolean
            Dim R As CustomCommand = Root()
            Dim Opened As Boolean = False
            If R._SqlConnection Is Nothing Then
                Dim Cnn As MyConnection = Connection
                If Cnn Is Nothing Then Throw New InvalidOperationException("No connection: CustomCommand.R_DefaultConnection is not set.")
                R._SqlConnection = Cnn.NewSqlConnection()
                If _ClearPool Then SqlConnection.ClearPool(R._SqlConnection)
                R._SqlConnection.Open()
                Opened = True
            End If
            _Command.Connection = R._SqlConnection
            _Command.Transaction = R._Transaction
            Dim T As Integer = _TimeOut
            If T = 0 AndAlso Connection IsNot Nothing Then T = Connection.CommandTimeOut
            If T = 0 Then T = R_QueryTimeOut
            _Command.CommandTimeout = T
            Return Opened
        End Function

        Private Sub Release(ByVal Opened As Boolean)
            If Opened AndAlso _Transaction Is Nothing Then CloseConnection()
        End Sub

        Private Sub CloseConnection()
            If _SqlConnection IsNot Nothing Then
                _SqlConnection.Dispose()
                _SqlConnection = Nothing
            End If
        End Sub

        ''' <summary>
        ''' Opens the connection and its transaction; commands made with this one as CurrentCMD run
        ''' inside it. A command that already runs inside its parent's transaction keeps that one.
        ''' </summary>
        Public Sub BeginTrans()
            If Root() IsNot Me OrElse _Transaction IsNot Nothing Then Exit Sub
            Dim Opened As Boolean = Prepare()
            Try
                _Transaction = _SqlConnection.BeginTransaction()
                _Command.Transaction = _Transaction
            Catch
                Release(Opened)
                Throw
            End Try
        End Sub

        Public Sub Commit()
            If _Transaction Is Nothing Then Exit Sub
            Try
                _Transaction.Commit()
            Finally
                _Transaction = Nothing
                CloseConnection()
            End Try
        End Sub

        ''' <summary>
        ''' Rolls back this command's own transaction; nothing happens when there is none (already
        ''' committed, or joined to a parent that rolls back itself).
        ''' </summary>
        Public Sub RollBack(Optional ByVal Reason As String = "")
            If _Transaction Is Nothing Then Exit Sub
            Try
                If _Transaction.Connection IsNot Nothing Then _Transaction.Rollback()
            Finally
                _Transaction = Nothing
                CloseConnection()
            End Try
        End Sub

        Public Shared Sub ClearAllPools()
            SqlConnection.ClearAllPools()
        End Sub
#End Region

#Region "Run"
        ''' <summary>
        ''' Runs the command; Refresh_Table drops the rows a former Read buffered, so the next Read
        ''' runs it again.
        ''' </summary>
        Public Function Execute(Optional ByVal Refresh_Table As Boolean = False) As Integer
            Dim Opened As Boolean = Prepare()
            Try
                If Refresh_Table Then _Rows = Nothing : _RowIndex = -1
                Return _Command.ExecuteNonQuery()
            Finally
                Release(Opened)
            End Try
        End Function

        Public Function ExecuteScalar() As Object
            Dim Opened As Boolean = Prepare()
            Try
                Return _Command.ExecuteScalar()
            Finally
                Release(Opened)
            End Try
        End Function

        Public Function Fill() As DataTable
            Dim DT As New DataTable
            FillTable(DT)
            Return DT
        End Function

        Private Sub FillTable(ByVal DT As DataTable)
            Dim Opened As Boolean = Prepare()
            Try
                Using A As New SqlDataAdapter(_Command)
                    A.Fill(DT)
                End Using
            Finally
                Release(Opened)
            End Try
        End Sub

        ''' <summary>
        ''' Moves to the next row; the first call runs the command. False when no row is left.
        ''' </summary>
        Public Function Read() As Boolean
            If _Rows Is Nothing Then
                _Rows = Fill()
                _RowIndex = -1
            End If
            If _RowIndex < _Rows.Rows.Count Then _RowIndex += 1
            Return _RowIndex < _Rows.Rows.Count
        End Function

        ''' <summary>
        ''' A column of the row Read stands on; DBNull (or no row) gives DefaultValue.
        ''' </summary>
        Public Function Field(ByVal Name As String, Optional ByVal DefaultValue As Object = Nothing) As Object
            If _Rows Is Nothing OrElse _RowIndex < 0 OrElse _RowIndex >= _Rows.Rows.Count Then Return DefaultValue
            Dim V As Object = _Rows.Rows(_RowIndex)(Name)
            If V Is Nothing OrElse V Is DBNull.Value Then Return DefaultValue
            Return V
        End Function

        ''' <summary>
        ''' Fill after the handlers of R_GetParameters have given the missing parameters; Nothing
        ''' when they cancel. Output parameters are then reported through OutputParameterChanged.
        ''' </summary>
        Public Function SmartFill(Optional ByVal Table As DataTable = Nothing) As DataTable
            Dim Cancel As Boolean = False
            RaiseEvent R_GetParameters(Me, Cancel)
            If Cancel Then Return Nothing
            If Table Is Nothing Then Table = New DataTable
            FillTable(Table)
            For Each P As SqlParameter In _Command.Parameters
                If P.Direction = ParameterDirection.Output OrElse P.Direction = ParameterDirection.InputOutput Then
                    RaiseEvent OutputParameterChanged(P.ParameterName.TrimStart("@"c), P.Value)
                End If
            Next
            Return Table
        End Function
#End Region

        ''' <summary>
        ''' Rolls back an open transaction of its own and closes its connection; the SqlCommand and
        ''' its parameters stay readable. Disposing twice does nothing more.
        ''' </summary>
        Public Sub Dispose() Implements IDisposable.Dispose
            If _Transaction IsNot Nothing Then RollBack()
            CloseConnection()
            _Rows = Nothing
        End Sub
    End Class
End Namespace
