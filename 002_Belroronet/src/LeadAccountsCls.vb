' Reads, saves, deletes and lists the rows of an account tree in the database, using stored
' procedures and SQL text run through PelvaVel.MySqlServer.CustomCommand. The constructor that
' takes an id loads one row into the public fields through GetAccount. Save then calls Create when
' AccountID is zero and Edit otherwise; for Type 3 accounts it may first create or update a linked
' AccountCls through CreateTafsilAccount. Setting AccountSysCode or AccountSysCode0 to a nonzero
' value builds the TafsilAccount or TafsilGroup object, so loading a row also loads those objects.
' The shared functions return tables or single values, and most of them return Nothing or a
' default on error, while MoeinList and GetMoeinCodeByAccountSysCode rethrow.
Option Compare Text
Public Class LeadAccountsCls
    Public AccountID, ParentID As Integer
    Public Title As String
    ''' <summary>
    ''' New objects start at Type 3, which is the value Save, IsAccountUsed and MoeinList each treat
    ''' as a separate case.
    ''' </summary>
    Public Type As Integer = 3
    Public Code As String
    Public IsActive As Boolean
    Public Lock As Boolean
    Public Balance As Decimal
    Public SecureLevel As Integer
    Public SecureTitle As String

    Dim _AccountSysCode, _AccountSysCode0 As Integer
    Property AccountSysCode As Integer
        Get
            ' The backing field is passed through NullFilter with a fallback of 0 before it is
            ' returned.
            Return PelvaVel.myTools.NullFilter(_AccountSysCode, 0)
        End Get
        Set(value As Integer)
            ' "If value" treats any nonzero code as True, so each nonzero assignment reads a new
            ' AccountCls from the database. Assigning zero leaves the previous TafsilAccount
            ' object in place.
            If value Then TafsilAccount = New AccountCls(value, 0, False)
            _AccountSysCode = value
        End Set
    End Property
    Property AccountSysCode0 As Integer
        Get
            Return PelvaVel.myTools.NullFilter(_AccountSysCode0, 0)
        End Get
        Set(value As Integer)
            ' This follows the same rule as AccountSysCode: a nonzero code builds a new
            ' AccountUpCls, and zero keeps the old TafsilGroup.
            If value Then TafsilGroup = New AccountUpCls(value)
            _AccountSysCode0 = value
        End Set
    End Property
    ''' <summary>
    ''' This is stored as the Has_MNGDWN column. When it is False, Save creates or updates a linked
    ''' AccountCls for Type 3 accounts.
    ''' </summary>
    Public HasTafsilAccount As Boolean
    Public IsTemp As Boolean
    Public TypeTitle As String
    Public TafsilAccount As AccountCls
    Public TafsilGroup As AccountUpCls
    ''' <summary>
    ''' An unsaved account is marked by AccountID = 0, which makes Save call Create. Type keeps its
    ''' initializer value of 3, and IsTemp stays False.
    ''' </summary>
    Public Sub New()
        AccountID = 0
        Balance = 0
        Lock = False
        IsActive = True
        SecureLevel = 0
        HasTafsilAccount = False
    End Sub
    ''' <summary>
    ''' The row is loaded immediately. If no row matches, AccountID keeps the requested id while the
    ''' other fields keep their type defaults (IsActive False, Type 3), so a later Save would call
    ''' Edit.
    ''' </summary>
    Sub New(accountID As Integer)
        Me.AccountID = accountID
        GetAccount()
    End Sub

    Private Sub GetAccount()
        Using dbM As New PelvaVel.MySqlServer.CustomCommand("StpGetLeadAccount", Nothing, CommandType.StoredProcedure, Nothing, False, False, 0)
            Try
                dbM.Parameters("AccountId", AccountID)
                ' With no row, the method returns before any field is assigned.
                If dbM.Read = False Then
                    Exit Sub
                End If
                ' Each column passes through NullFilter with its own fallback; for example, a null
                ' Type becomes 3 and a null Code becomes "01". The column names, including
                ' SecurLevel and Fk_AccoutnSysCode, must match what StpGetLeadAccount returns
                ' exactly.
                ParentID = PelvaVel.myTools.NullFilter(dbM.Field("ParentAccountRef", Nothing), 0)
                Type = PelvaVel.myTools.NullFilter(dbM.Field("Type", Nothing), 3)
                Title = PelvaVel.myTools.NullFilter(dbM.Field("Title", Nothing), "")
                Code = PelvaVel.myTools.NullFilter(dbM.Field("Code", Nothing), "01")
                IsActive = PelvaVel.myTools.NullFilter(dbM.Field("IsActive", Nothing), True)
                Lock = PelvaVel.myTools.NullFilter(dbM.Field("Lock", Nothing), False)
                Balance = PelvaVel.myTools.NullFilter(dbM.Field("Balance", Nothing), 0)
                SecureLevel = PelvaVel.myTools.NullFilter(dbM.Field("SecurLevel", Nothing), 0)
                SecureTitle = PelvaVel.myTools.NullFilter(dbM.Field("SecurLevelTitle", Nothing), "")
                ' These two assignments go through the properties rather than the backing fields,
                ' so each nonzero code here triggers one more database read to build TafsilAccount
                ' or TafsilGroup.
                AccountSysCode = PelvaVel.myTools.NullFilter(dbM.Field("Fk_AccoutnSysCode", Nothing), 0)
                AccountSysCode0 = PelvaVel.myTools.NullFilter(dbM.Field("Fk_AccoutnSysCode0", Nothing), 0)
                HasTafsilAccount = PelvaVel.myTools.NullFilter(dbM.Field("Has_MNGDWN", Nothing), False)
                TypeTitle = PelvaVel.myTools.NullFilter(dbM.Field("TypeTitle", Nothing), "")
                IsTemp = PelvaVel.myTools.NullFilter(dbM.Field("IsTemp", Nothing), True)
            Catch ex As Exception
                Throw
            End Try
        End Using
    End Sub

    ''' <summary>
    ''' All fields are sent to STPCreateLeadAccount, and the procedure's return value becomes
    ''' AccountID, so a second Save on the same object goes to Edit. The method either returns True
    ''' or throws.
    ''' </summary>
    Private Function Create() As Boolean
        Using dbM As New PelvaVel.MySqlServer.CustomCommand("[STPCreateLeadAccount]", Nothing, CommandType.StoredProcedure, Nothing, False, False, 0)
            Try
                dbM.Parameters("AccountId", AccountID,
                               "ParentAccountRef", ParentID,
                               "Type", Type,
                               "Code", Code,
                               "Title", Title,
                               "IsActive", IsActive,
                               "Lock", Lock,
                               "Balance", Balance,
                               "SecurLevel", SecureLevel,
                               "Has_MNGDWN", HasTafsilAccount,
                               "Fk_AccoutnSysCode", AccountSysCode,
                               "Fk_AccoutnSysCode0", AccountSysCode0,
                               "IsTemp", IsTemp
                               )
                ' The return-value parameter must be registered under the name "Resault" before
                ' Execute, because the same name is read back afterwards.
                dbM.Parameter("Resault", 0, ParameterDirection.ReturnValue)
                dbM.Execute(True)
                AccountID = dbM.Parameter("Resault")
                Return True
            Catch ex As Exception
                Throw
            End Try
        End Using
    End Function
    ''' <summary>
    ''' The same thirteen parameters as Create are sent to STPEditLeadAccount, keyed by AccountID.
    ''' Both lists have to change together whenever a column is added.
    ''' </summary>
    Private Function Edit() As Boolean
        Using dbM As New PelvaVel.MySqlServer.CustomCommand("[STPEditLeadAccount]", Nothing, CommandType.StoredProcedure, Nothing, False, False, 0)
            Try
                dbM.Parameters("AccountId", AccountID,
                          "ParentAccountRef", ParentID,
                          "Type", Type,
                          "Code", Code,
                          "Title", Title,
                          "IsActive", IsActive,
                          "Lock", Lock,
                          "Balance", Balance,
                          "SecurLevel", SecureLevel,
                          "Has_MNGDWN", HasTafsilAccount,
                          "Fk_AccoutnSysCode", AccountSysCode,
                          "Fk_AccoutnSysCode0", AccountSysCode0,
                          "IsTemp", IsTemp
                          )
                dbM.Execute(True)
                Return True
            Catch ex As Exception
                Throw
            End Try
        End Using
    End Function
    ''' <summary>
    ''' Example: a new active Type 3 account with HasTafsilAccount False first runs
    ''' CreateTafsilAccount, which fills AccountSysCode, and then Create stores that code as
    ''' Fk_AccoutnSysCode. The linked account must be created first so that its code goes into the
    ''' same insert.
    ''' </summary>
    Sub Save()
        If AccountID = 0 Then
            'For Add
            If HasTafsilAccount = False And Type = 3 And IsActive = True Then CreateTafsilAccount()
            Create()
        Else
            'For Edit
            If HasTafsilAccount = False And Type = 3 And IsActive = True And AccountSysCode = 0 Then
                CreateTafsilAccount()
            ElseIf HasTafsilAccount = False And Type = 3 And AccountSysCode <> 0 Then
                Dim ta As New AccountCls(AccountSysCode, 0, False)
                ta.SecureLevel = SecureLevel
                ta.Title = Title
                ta.Edit()
            End If
            Edit()
        End If
    End Sub
    ''' <summary>
    ''' The group code is taken from the parent account. Group 3 produces a CostAccount; any other
    ''' group is cast to AccountCls.CSTAcountCode0 and passed to the AccountCls constructor together
    ''' with Title. After ta.Create, its AccountCode is copied into AccountSysCode, and that setter
    ''' reloads TafsilAccount.
    ''' </summary>
    Sub CreateTafsilAccount()
        Dim groupCode As Integer = GetDefaultTafsilGroupCode()
        Dim ta As AccountCls
        If groupCode = 3 Then
            ta = New CostAccount
            ta.Title = Title
        Else
            ta = New AccountCls(CType(groupCode, AccountCls.CSTAcountCode0), Title, False)
        End If
        ta.SecureLevel = SecureLevel
        ta.Create()
        AccountSysCode = ta.AccountCode
    End Sub
    ''' <summary>
    ''' A full LeadAccountsCls is loaded for ParentID, including its own linked objects, and its
    ''' AccountSysCode0 is used. Example: a parent with Fk_AccoutnSysCode0 = 7 gives 7, while a
    ''' parent with 0, or no matching row, gives AppVar.OtherTafsilGroupCode.
    ''' </summary>
    Function GetDefaultTafsilGroupCode() As Integer
        Dim t As New LeadAccountsCls(ParentID)
        Return PelvaVel.myTools.NullFilter(IIf(t.AccountSysCode0 = 0,
                                              AppVar.OtherTafsilGroupCode,
                                              t.AccountSysCode0), AppVar.OtherTafsilGroupCode)
    End Function
    ''' <summary>
    ''' The checks run in order: first usage, then Lock. Each failed check shows a resource message
    ''' and returns False before anything is deleted. Errors during the delete are shown, passed to
    ''' EmailErrMsg, and reported as False.
    ''' </summary>
    Function Delete() As Boolean
        If IsAccountUsed() = True Then
            PelvaVel.MyMsg.MyErrorMsgBox(My.Resources.AccountHasChildCantBeDeleted, Nothing, "")
            Return False
        End If
        If Lock Then
            PelvaVel.MyMsg.MyErrorMsgBox(My.Resources.AccountSysCanNotDeleteErr, Nothing, "")
            Return False
        End If
        Using dbM As New PelvaVel.MySqlServer.CustomCommand($"delete Accounts where AccountID={AccountID}", Nothing, CommandType.Text, Nothing, False, False, 0)
            Try
                dbM.Execute(False)
                ' TafsilAccount was built by the AccountSysCode setter whenever a nonzero code was
                ' assigned, and that is the object deleted here.
                If AccountSysCode > 0 Then
                    TafsilAccount.Delete()
                End If
                Return True
            Catch ex As Exception
                PelvaVel.MyMsg.MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, Reflection.MethodBase.GetCurrentMethod(), ""))
                Return False
            End Try
        End Using
    End Function

    Public Overrides Function ToString() As String
        ' The resource format string receives Title, TypeTitle and Code as arguments 0, 1 and 2.
        Return String.Format(My.Resources.LeadAccountToString, Title, TypeTitle, Code)
    End Function
    ''' <summary>
    ''' For Type 3, the check counts DocDetailTbl rows that point at this account; for any other
    ''' type, it counts child rows in Accounts. Any error shows a message and returns True, so
    ''' Delete refuses when the check cannot be completed.
    ''' </summary>
    Function IsAccountUsed() As Boolean
        Dim res As Boolean = False
        Try
            If Type = 3 Then
                Using dbM As New PelvaVel.MySqlServer.CustomCommand($"select count(*) as QTY from DocDetailTbl where Fk_AccountId={AccountID}", Nothing, CommandType.Text, Nothing, False, False, 0)
                    If dbM.Read = True Then
                        Dim q As Integer = Convert.ToInt32(dbM.Field("QTY", Nothing))
                        If q > 0 Then
                            res = True
                        End If
                    Else
                        ' A count query returns one row, so a missing row is treated as a failure
                        ' and reaches the Catch, which yields True.
                        Throw New Exception
                    End If
                End Using
            Else
                Using dbM As New PelvaVel.MySqlServer.CustomCommand($"select count(*) as QTY from Accounts where ParentAccountRef={AccountID}", Nothing, CommandType.Text, Nothing, False, False, 0)
                    If dbM.Read = True Then
                        Dim q As Integer = Convert.ToInt32(dbM.Field("QTY", Nothing))
                        If q > 0 Then
                            res = True
                        End If
                    Else
                        Throw New Exception
                    End If
                End Using
            End If
            Return res
        Catch ex As Exception
            PelvaVel.MyMsg.MyErrorMsgBox(ex.Message, Nothing, "")
            Return True
        End Try
    End Function

    ''' <summary>
    ''' The command is not in a Using block, so Finally disposes it on both the success path and the
    ''' error path. Rows are limited by the current user's SecureLevel, and the level is fixed at 1.
    ''' </summary>
    Shared Function GetAllAccounts() As DataTable
        Dim q As New PelvaVel.MySqlServer.CustomCommand("STPGetLeadAccountTreeList", Nothing, CommandType.StoredProcedure, Nothing, False, False, 0)
        Dim t As New DataTable
        Try
            q.Parameters("@Level", 1,
                        "@UserSecurityLevel", AppVar.CurrentUser.SecureLevel)
            t = q.Fill
            Return t
        Catch ex As Exception
            Return Nothing
        Finally
            q.Dispose()
        End Try
    End Function
    ''' <summary>
    ''' This filters only by the current user's SecureLevel and returns Nothing on any error.
    ''' </summary>
    Shared Function MoeinAccountsList() As DataTable
        Dim q As New PelvaVel.MySqlServer.CustomCommand("STPListMoeinAccounts", Nothing, CommandType.StoredProcedure, Nothing, False, False, 0)
        Dim t As New DataTable
        Try
            q.Parameters("@UserSecurityLevel", AppVar.CurrentUser.SecureLevel)
            t = q.Fill
            Return t
        Catch ex As Exception
            Return Nothing
        Finally
            q.Dispose()
        End Try
    End Function
    ''' <summary>
    ''' This filters by Level0ID alone, with no security level applied.
    ''' </summary>
    Shared Function MoeinAccountsListByLevel0(ByVal Level0ID As Integer) As DataTable
        Dim q As New PelvaVel.MySqlServer.CustomCommand("STPListMoeinAccountsByIdLevel0", Nothing, CommandType.StoredProcedure, Nothing, False, False, 0)
        Dim t As New DataTable
        Try
            q.Parameters("@Level0ID", Level0ID)
            t = q.Fill
            Return t
        Catch ex As Exception
            Return Nothing
        Finally
            q.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' This is the same lookup as MoeinAccountsListByLevel0, but it calls the _NotLock procedure.
    ''' </summary>
    Shared Function MoeinAccountsListByLevel0NotLock(ByVal Level0ID As Integer) As DataTable
        Dim q As New PelvaVel.MySqlServer.CustomCommand("STPListMoeinAccountsByIdLevel0_NotLock", Nothing, CommandType.StoredProcedure, Nothing, False, False, 0)
        Dim t As New DataTable
        Try
            q.Parameters("@Level0ID", Level0ID)
            t = q.Fill
            Return t
        Catch ex As Exception
            Return Nothing
        Finally
            q.Dispose()
        End Try
    End Function
    ''' <summary>
    ''' Example: ListOfType(1, 3) builds ",1,3", Remove(0, 1) drops the leading comma, and the query
    ''' uses IN (1,3). With no arguments, Remove fails outside the Try, so the exception reaches the
    ''' caller instead of Nothing.
    ''' </summary>
    Shared Function ListOfType(ParamArray ID As Integer()) As DataTable
        Dim txtIDs As String = ""
        For Each typeId As Integer In ID
            txtIDs &= "," & typeId.ToString
        Next
        Dim q As New PelvaVel.MySqlServer.CustomCommand($"SELECT ID,Title FROM AccountType Where ID in ({txtIDs.Remove(0, 1)})", Nothing, CommandType.Text, Nothing, False, False, 0)
        Dim t As New DataTable
        Try
            t = q.Fill
            Return t
        Catch ex As Exception
            Return Nothing
        Finally
            q.Dispose()
        End Try
    End Function
    Shared Function GetOneLevelAccountList(ByVal level As Integer) As DataTable
        ' The level argument is matched against the Type column.
        Dim q As New PelvaVel.MySqlServer.CustomCommand($"SELECT AccountId As ID,Title,Code FROM Accounts Where Type in ({level.ToString})", Nothing, CommandType.Text, Nothing, False, False, 0)
        Dim t As New DataTable
        Try
            t = q.Fill
            Return t
        Catch ex As Exception
            Return Nothing
        Finally
            q.Dispose()
        End Try
    End Function
    ''' <summary>
    ''' This returns Code from VW_LeadAccountsTreeList for one AccountId: "" when no row matches and
    ''' Nothing on error.
    ''' </summary>
    Shared Function GetCompeleteCode(ByVal ID As Integer) As String
        Using dbM As New PelvaVel.MySqlServer.CustomCommand($"SELECT Code from VW_LeadAccountsTreeList Where AccountId in ({ID.ToString})", Nothing, CommandType.Text, Nothing, False, False, 0)
            Try
                If dbM.Read Then
                    Return dbM.Field("Code", "")
                Else
                    Return ""
                End If
            Catch ex As Exception
                Return Nothing
            End Try
        End Using
    End Function
    ''' <summary>
    ''' The largest child Code under the parent is converted to a number, incremented and formatted
    ''' with at least two digits. For example, "04" gives "05", and "99" gives "100". A non-numeric
    ''' code ends in the Catch and returns Nothing.
    ''' </summary>
    Shared Function GetLastCode(ByVal ID As Integer) As String
        Using dbM As New PelvaVel.MySqlServer.CustomCommand($"SELECT max(Code) As Code FROM Accounts Where ParentAccountRef in ({ID.ToString})", Nothing, CommandType.Text, Nothing, False, False, 0)
            Try
                If dbM.Read Then
                    Dim c As Integer = Convert.ToInt32(dbM.Field("Code", "0"))
                    c = c + 1
                    Return c.ToString("00")
                Else
                    Return "00"
                End If
            Catch ex As Exception
                Return Nothing
            End Try
        End Using
    End Function
    ''' <summary>
    ''' The result is 0 both when no row exists and on error, so callers cannot tell these cases
    ''' from a root-level parent.
    ''' </summary>
    Shared Function GetParentID(ByVal ID As Integer) As Integer
        Using dbM As New PelvaVel.MySqlServer.CustomCommand($"SELECT ParentAccountRef FROM Accounts Where AccountId in ({ID.ToString})", Nothing, CommandType.Text, Nothing, False, False, 0)
            Try
                If dbM.Read Then
                    Return dbM.Field("ParentAccountRef", 0)
                Else
                    Return 0
                End If
            Catch ex As Exception
                Return 0
            End Try
        End Using
    End Function
    ''' <summary>
    ''' Apostrophes in Code are doubled before the value is embedded in the SQL. ID 0 checks every
    ''' row, while a nonzero ID excludes the account's own row. For example, if code "05" belongs to
    ''' id 12, then (12, "05") gives False and (0, "05") gives True.
    ''' </summary>
    Shared Function IsCodeExists(ByVal ID As Integer, ByVal Code As String) As Boolean
        Dim strSql As String = ""
        Dim res As Boolean = True
        Dim safeCode As String = If(Code, "").Replace("'", "''")

        If ID = 0 Then
            strSql = $"select count(code) as QTY from VW_LeadAccountsTreeList where code='{safeCode}'"
        Else
            strSql = $"select count(code) as QTY from VW_LeadAccountsTreeList where code='{safeCode}' and AccountId<>{ID.ToString}"
        End If

        Using dbM As New PelvaVel.MySqlServer.CustomCommand(strSql, Nothing, CommandType.Text, Nothing, False, False, 0)

            Try
                If dbM.Read = True Then
                    If dbM.Field("QTY", 0) = 0 Then
                        Return False
                    Else
                        Return True
                    End If
                Else
                    Return False
                End If
            Catch ex As Exception
                ' After an error is shown, the code is reported as taken.
                PelvaVel.MyMsg.MyErrorMsgBox(ex.Message, Nothing, "")
                Return True
            End Try
        End Using

        Return False
    End Function

    Public Shared Function MoeinList() As DataTable
        ' This returns AccountId and Fk_AccoutnSysCode for every Type 3 account, the same two
        ' columns GetMoeinCodeByAccountSysCode filters and reads, and it rethrows errors.
        Using dbM As New PelvaVel.MySqlServer.CustomCommand("Select AccountId,Fk_AccoutnSysCode From Accounts where Type=3 ", Nothing, CommandType.Text, Nothing, False, False, 0)
            Try
                Return dbM.Fill
            Catch ex As Exception
                Throw
            End Try
        End Using
    End Function

    Public Shared Function GetMoeinCodeByAccountSysCode(moeinDT As DataTable, accountSysCode As Integer) As Integer
        Try
            ' The filter runs in memory on the given table. When several rows match, the first one
            ' in table order wins, and when none match the result is 0.
            Dim rs() As DataRow = moeinDT.Select($"Fk_AccoutnSysCode={accountSysCode}")
            If rs.Count > 0 Then
                Return PelvaVel.myTools.NullFilter(rs(0)("AccountId"), 0)
            Else
                Return 0
            End If
        Catch ex As Exception
            Throw
        End Try
    End Function
End Class
