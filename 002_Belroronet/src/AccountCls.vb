Option Compare Text
Imports PelvaVel
Imports PelvaVel.MySqlServer
Imports PelvaVel.MyObjects

''' <summary>
''' A detail (tafsil) account: a row of CodeMNGDWNTbl under one account group (CodeMNGUPTbl), with
''' the moein account it is used under. BankAccount, CostAccount and PersonAccount add their own
''' records through AfterCreate, AfterEdit and BeforeDelete.
''' </summary>
Partial Public Class AccountCls

    ''' <summary>
    ''' Account groups; the values are the AccountSysCode0 keys of CodeMNGUPTbl.
    ''' </summary>
    Public Enum CSTAcountCode0
        Person = 1
        Stock = 2
        Cost = 3
        Bank = 4
        Cash = 5
        ChekIn = 6
        CheckOut = 7
        GhestIn = 8
        InvoiceSell = 9
        InvoiceBuy = 10
        FromSell = 11
        Frombuy = 12
        JariShoraka = 13
        Daramad = 14
    End Enum

    Public Class EXPAccountNotFoundException
        Inherits CustomException
        Public Sub New(ByVal Account As Object)
            MyBase.New(My.Resources.AccOuntNotFoundException & " : " & CStr(Account))
        End Sub
    End Class

    ''' <summary>
    ''' Called after an account is created, edited or deleted and committed
    ''' (AccountCls.ModifiedEvent.vb raises AccountModified from them).
    ''' </summary>
    Partial Private Sub Created()
    End Sub
    Partial Private Sub Edited()
    End Sub
    Partial Private Sub Deleted()
    End Sub
    Public Event AfterCreate(CurrentCMD As CustomCommand)
    Public Event AfterEdit(CurrentCMD As CustomCommand)
    Public Event BeforeDelete(CurrentCMD As CustomCommand)

    Public AccountCode As Integer = 0
    Public Title As String = ""
    Public Title0 As String = ""
    Public SecureLevel As Integer = 0
    Public CreditLimit As Decimal = 0
    ''' <summary>
    ''' The moein account (Accounts.AccountId) this account is used under; 0 when not given.
    ''' </summary>
    Public MoeinCode As Integer = 0
    Protected DontCheckPolicy As Boolean = False
    Private _Code0 As Integer = 0

    Public Property Code0 As Integer
        Get
            Return _Code0
        End Get
        Set(value As Integer)
            _Code0 = value
        End Set
    End Property

    ''' <summary>
    ''' A new, unsaved account of the group Code0.
    ''' </summary>
    Public Sub New(ByVal Code0 As CSTAcountCode0, Optional ByVal Title As String = "", Optional ByVal DontCheckPolicy As Boolean = False)
        Me.DontCheckPolicy = DontCheckPolicy
        _Code0 = Code0
        Me.Title = Title
        If _Code0 <> 0 Then Title0 = GroupTitle(_Code0)
    End Sub

    ''' <summary>
    ''' Loads an account: Account is its code (AccountSysCode) or its row of List. With code 0 the
    ''' first account of the group MoeinCode is loaded instead; an account that is not found throws
    ''' EXPAccountNotFoundException.
    ''' </summary>
    Public Sub New(ByVal Account As Object, Optional ByVal MoeinCode As Integer = 0, Optional ByVal DontCheckPolicy As Boolean = False, Optional ByVal FastLoad As Boolean = False)
        Me.DontCheckPolicy = DontCheckPolicy
        Me.MoeinCode = MoeinCode
        If TypeOf Account Is DataRow Then
            FillFromRow(CType(Account, DataRow))
            Return
        End If
        If Account Is Nothing OrElse IsDBNull(Account) Then Throw New EXPAccountNotFoundException(0)
        AccountCode = CInt(Account)
        If AccountCode = 0 And MoeinCode <> 0 Then
            LoadFirstOfGroup(MoeinCode)
        Else
            LoadAccount()
        End If
    End Sub

    Private Const SelectAccount As String = "SELECT d.AccountSysCode, d.FK_AccountSysCode0 AS AccountSysCode0, d.Title, u.Title AS Title0, d.SecurLevel, d.CreditLimit FROM CodeMNGDWNTbl d INNER JOIN CodeMNGUPTbl u ON u.AccountSysCode0 = d.FK_AccountSysCode0"

    Private Sub FillFromRow(ByVal R As DataRow)
        AccountCode = CInt(R("AccountSysCode"))
        _Code0 = CInt(myTools.NullFilter(R("AccountSysCode0"), 0))
        Title = CStr(myTools.NullFilter(R("Title"), ""))
        Title0 = CStr(myTools.NullFilter(R("Title0"), ""))
        SecureLevel = CInt(myTools.NullFilter(R("SecurLevel"), 0))
        CreditLimit = CDec(myTools.NullFilter(R("CreditLimit"), 0))
    End Sub

    Private Sub LoadFirstOfGroup(ByVal Code0 As Integer)
        Dim Cmd As New CustomCommand(SelectAccount & " WHERE d.FK_AccountSysCode0 = @Code0 ORDER BY d.AccountSysCode", Nothing, CommandType.Text)
        Cmd.Parameters("@Code0", Code0)
        Dim tb As DataTable = Cmd.Fill
        Cmd.Dispose()
        If tb.Rows.Count = 0 Then Throw New EXPAccountNotFoundException(Code0)
        FillFromRow(tb.Rows(0))
    End Sub

    ''' <summary>
    ''' Reloads the account AccountCode; throws EXPAccountNotFoundException when it does not exist.
    ''' The derived accounts load their own records here as well.
    ''' </summary>
    Protected Overridable Sub GetInfo()
        LoadAccount()
    End Sub

    Private Sub LoadAccount()
        Dim Cmd As New CustomCommand(SelectAccount & " WHERE d.AccountSysCode = @AccountCode", Nothing, CommandType.Text)
        Cmd.Parameters("@AccountCode", AccountCode)
        Dim tb As DataTable = Cmd.Fill
        Cmd.Dispose()
        If tb.Rows.Count = 0 Then Throw New EXPAccountNotFoundException(AccountCode)
        FillFromRow(tb.Rows(0))
    End Sub

    Private Shared Function GroupTitle(ByVal Code0 As Integer) As String
        Dim Cmd As New CustomCommand("SELECT Title FROM CodeMNGUPTbl WHERE AccountSysCode0 = @Code0", Nothing, CommandType.Text)
        Cmd.Parameters("@Code0", Code0)
        Dim ret As String = ""
        If Cmd.Read Then ret = CStr(myTools.NullFilter(Cmd.Field("Title"), ""))
        Cmd.Dispose()
        Return ret
    End Function

    ''' <summary>
    ''' Saves a new account of group Code0 and its own record (AfterCreate) in one transaction;
    ''' AccountCode is the new key afterwards.
    ''' </summary>
    Public Sub Create()
        Dim Cmd As New CustomCommand("INSERT INTO CodeMNGDWNTbl (FK_AccountSysCode0, Title, CreditLimit, SecurLevel) VALUES (@Code0, @Title, @CreditLimit, @SecurLevel)", Nothing, CommandType.Text)
        Cmd.BeginTrans()
        Try
            Cmd.Parameters("@Code0", _Code0, "@Title", Title, "@CreditLimit", CreditLimit, "@SecurLevel", SecureLevel)
            Cmd.Execute(True)
            Dim CmdKey As New CustomCommand("SELECT max(AccountSysCode) FROM CodeMNGDWNTbl WHERE FK_AccountSysCode0 = @Code0", Cmd)
            CmdKey.Parameters("@Code0", _Code0)
            AccountCode = CInt(CmdKey.ExecuteScalar)
            CmdKey.Dispose()
            RaiseEvent AfterCreate(Cmd)
            Cmd.Commit()
        Catch ex As Exception
            Cmd.RollBack()
            Cmd.Dispose()
            AccountCode = 0
            Throw
        End Try
        Cmd.Dispose()
        Created()
    End Sub

    Public Sub Edit()
        Dim Cmd As New CustomCommand("UPDATE CodeMNGDWNTbl SET Title = @Title, CreditLimit = @CreditLimit, SecurLevel = @SecurLevel, IsUpdate = @IsUpdate WHERE AccountSysCode = @AccountCode", Nothing, CommandType.Text)
        Cmd.BeginTrans()
        Try
            Cmd.Parameters("@Title", Title, "@CreditLimit", CreditLimit, "@SecurLevel", SecureLevel, "@IsUpdate", True, "@AccountCode", AccountCode)
            Cmd.Execute(True)
            RaiseEvent AfterEdit(Cmd)
            Cmd.Commit()
        Catch ex As Exception
            Cmd.RollBack()
            Cmd.Dispose()
            Throw
        End Try
        Cmd.Dispose()
        Edited()
    End Sub

    ''' <summary>
    ''' An account used in a document row cannot be deleted.
    ''' </summary>
    Public Sub Delete()
        Dim Cmd As New CustomCommand("SELECT count(*) FROM DocDetailTbl WHERE Fk_AccountSyscode = @AccountCode", Nothing, CommandType.Text)
        Cmd.Parameters("@AccountCode", AccountCode)
        Dim Used As Integer = CInt(myTools.NullFilter(Cmd.ExecuteScalar, 0))
        Cmd.Dispose()
        If Used > 0 Then Throw New CustomException(My.Resources.RowIsUsedAndCantDelete)
        Cmd = New CustomCommand("DELETE FROM CodeMNGDWNTbl WHERE AccountSysCode = @AccountCode", Nothing, CommandType.Text)
        Cmd.BeginTrans()
        Try
            RaiseEvent BeforeDelete(Cmd)
            Cmd.Parameters("@AccountCode", AccountCode)
            Cmd.Execute(True)
            Cmd.Commit()
        Catch ex As Exception
            Cmd.RollBack()
            Cmd.Dispose()
            Throw
        End Try
        Cmd.Dispose()
        Deleted()
    End Sub

    ''' <summary>
    ''' Balance of the account: debits (AmountIn) minus credits (AmountOut) of its document rows.
    ''' </summary>
    Public Function Remain() As Decimal
        Dim Cmd As New CustomCommand("SELECT sum(AmmountIN - AmmountOUT) FROM DocDetailTbl WHERE Fk_AccountSyscode = @AccountCode", Nothing, CommandType.Text)
        Cmd.Parameters("@AccountCode", AccountCode)
        Dim ret As Decimal = CDec(myTools.NullFilter(Cmd.ExecuteScalar, 0))
        Cmd.Dispose()
        Return ret
    End Function

    Public Overrides Function ToString() As String
        Return Title
    End Function

    ''' <summary>
    ''' Accounts of the group Code0 (all groups for 0) that the security level SecureLevel may see
    ''' (no limit for 0): AccountSysCode, AccountSysCode0, Title, Title0, SecurLevel, CreditLimit.
    ''' </summary>
    Public Shared Function AccountsList(ByVal Code0 As Integer, Optional ByVal SecureLevel As Integer = 0) As DataTable
        Dim Cmd As New CustomCommand(SelectAccount & " WHERE (@Code0 = 0 OR d.FK_AccountSysCode0 = @Code0) AND (@SecureLevel = 0 OR d.SecurLevel <= @SecureLevel) ORDER BY d.Title", Nothing, CommandType.Text)
        Cmd.Parameters("@Code0", Code0, "@SecureLevel", SecureLevel)
        Dim tb As DataTable = Cmd.Fill
        Cmd.Dispose()
        Return tb
    End Function

    Public Shared Function List() As DataTable
        Return AccountsList(0, 0)
    End Function

    Public Shared Function AllAccountList() As DataTable
        Return AccountsList(0, 0)
    End Function

    ''' <summary>
    ''' The row of AccountTable (a table of AccountsList) whose AccountSysCode is AccountCode, or
    ''' Nothing.
    ''' </summary>
    Public Shared Function GetRowOfAccount(ByVal AccountTable As DataTable, ByVal AccountCode As Integer) As DataRow
        Dim rs() As DataRow = AccountTable.Select("AccountSysCode=" & AccountCode.ToString)
        If rs.Length = 0 Then Return Nothing
        Return rs(0)
    End Function

    ''' <summary>
    ''' The security levels an account can be given (Value, Caption).
    ''' </summary>
    Public Shared Function SecurityLevelList() As DataTable
        Dim tb As New DataTable
        tb.Columns.Add("Value", GetType(Integer))
        tb.Columns.Add("Caption", GetType(String))
        For i As Integer = 0 To 9
            tb.Rows.Add(i, i.ToString)
        Next
        Return tb
    End Function
End Class
