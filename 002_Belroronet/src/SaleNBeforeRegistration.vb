' Defines two exceptions that carry localized resource messages, and AccountUpCls, which creates,
' edits, deletes and loads account rows through stored procedures and lists accounts from the
' database. Each write method opens a CustomCommand, starts a transaction, binds the public fields
' as parameters, executes and commits, rolling back on failure before rethrowing. The two list
' functions drop rows whose AccountSysCode0 exceeds 100 when the lock lacks the DefineSarfasl
' feature. Option Compare Text makes string comparisons in this file case-insensitive.
Option Compare Text

Imports PelvaVel.MyObjects
Imports PelvaVel.MySqlServer

Public Class EXPPeriodDateException
    Inherits CustomException
    Sub New()
        MyBase.New(My.Resources.Setting_DateNotBetweenPeriodDate)
    End Sub
End Class
Public Class EXPNotActiveFiscalYearException
    Inherits CustomException
    Sub New()
        MyBase.New(My.Resources.FinancialYear_IsNotActiveError)
    End Sub
End Class

Public Class AccountUpCls


    Public AccountCode As Integer = 0
    Public Title As String = ""

    Public Kind As AccountKind
    Public Enum AccountKind
        Da_em = 1
        Movaghat = 2
        Entezami = 3
    End Enum

    Public IsPrivate As Boolean
    Public Sub Create()
        Dim Cmd As New CustomCommand("STPCreateupAccount", Nothing, CommandType.StoredProcedure, Nothing, False, False, 0)
        ' The transaction begins before the Try, so a failure here is not rolled back by the Catch
        ' below.
        Cmd.BeginTrans()
        Try
            Cmd.Parameters("Title", Title, "Kind", Kind, "AccountCode  ", AccountCode, "IsPrivate", IsPrivate)
            Cmd.Execute(True)
            Cmd.Commit()

        Catch ex As Exception
            Cmd.RollBack("")
            Cmd.Dispose()
            Throw ex
        Finally
            Cmd.Dispose()
        End Try
    End Sub


    Public Sub Edit()
        Dim Cmd As New CustomCommand("STPEditupAccount", Nothing, CommandType.StoredProcedure, Nothing, False, False, 0)
        Cmd.BeginTrans()
        Try
            Cmd.Parameters("Title", Title, "Kind", Kind, "AccountCode  ", AccountCode, "IsPrivate", IsPrivate)
            Cmd.Execute(True)
            Cmd.Commit()

        Catch ex As Exception
            Cmd.RollBack("")
            Cmd.Dispose()
            Throw ex
        Finally
            Cmd.Dispose()
        End Try


    End Sub

    Public Sub Delete()
        Dim cmd As New CustomCommand("STPDeleteUpAccount", Nothing, CommandType.StoredProcedure, Nothing, False, False, 0)
        cmd.BeginTrans()
        Try
            cmd.Parameters("AccountCode", AccountCode)
            cmd.Execute(True)
            cmd.Commit()
        Catch ex As Exception
            cmd.RollBack("")
            cmd.Dispose()

            ' Unlike Create and Edit, Delete rethrows a new CustomException holding only the
            ' original message.
            Throw New CustomException(ex.Message)
        Finally
            cmd.Dispose()
        End Try


    End Sub

    Public Overrides Function ToString() As String
        Return Title
    End Function

    ''' <summary>
    ''' Looks up the row for the current AccountCode and overwrites Title, Kind and IsPrivate; an
    ''' empty result raises the not-found exception with that code.
    ''' </summary>
    Protected Overridable Sub GetInfo()
        Dim Cmd As New CustomCommand("STPGetUpAccount", Nothing, CommandType.StoredProcedure, Nothing, False, False, 0)
        Cmd.Parameters("AccountCode", AccountCode)
        If Not Cmd.Read Then
            Cmd.Dispose()
            Throw New AccountCls.EXPAccountNotFoundException(AccountCode)
        End If
        Title = CStr(Cmd.Field("title", Nothing))
        ' The stored integer is cast straight to AccountKind, so a value outside 1 to 3 gives an
        ' enum value with no named member.
        Kind = CType(CInt(Cmd.Field("Kind", Nothing)), AccountKind)
        IsPrivate = CBool(Cmd.Field("Private", False))
        Cmd.Dispose()
    End Sub

    Public Shared Function DocableAccounts() As DataTable
        Dim Cmd As New CustomCommand("stplistupaccountfordocument", Nothing, CommandType.StoredProcedure, Nothing, False, False, 0)
        Dim dt As DataTable = Cmd.Fill
        Cmd.Dispose()
        ' Rows from Fill are Unchanged, so Delete only marks them and the loop indices stay valid;
        ' a row with 101 is removed, one with 100 is kept.
        If AppVar.LockInfo.CheckFeature(LockCls.Feature.DefineSarfasl) = False Then
            For i As Integer = 0 To dt.Rows.Count - 1
                Dim dr As DataRow = dt.Rows(i)
                If dr("AccountSysCode0") > 100 Then
                    dr.Delete()
                End If
            Next
            ' AcceptChanges physically removes the rows marked as deleted, so callers never see
            ' them.
            dt.AcceptChanges()
        End If
        Return dt
    End Function

    Public Shared Function TafsilGroupList() As DataTable
        ' Returns only rows flagged as tafsil groups, filtered by the same rule as
        ' DocableAccounts.
        Dim Cmd As New CustomCommand("select AccountSysCode0,Title From CodeMNGUPTbl Where IsTafsilGroup=1", Nothing, CommandType.Text, Nothing, False, False, 0)
        Dim dt As DataTable = Cmd.Fill
        Cmd.Dispose()
        If AppVar.LockInfo.CheckFeature(LockCls.Feature.DefineSarfasl) = False Then
            For i As Integer = 0 To dt.Rows.Count - 1
                Dim dr As DataRow = dt.Rows(i)
                If dr("AccountSysCode0") > 100 Then
                    dr.Delete()
                End If
            Next
            dt.AcceptChanges()
        End If
        Return dt
    End Function

    Public Sub New()
    End Sub
End Class
