' A bank row in a document that keeps a reference number and a POS flag alongside the base row's
' account and amounts. Loading by row code reads those two values back through a stored procedure.
' After the base row is created or edited, the handlers write them to the bank detail table
' through the caller's command. Before a create, an earlier row with the same number and incoming
' amount is looked up, and the user decides whether to continue.
Option Compare Text
Option Strict On
Imports PelvaVel
Imports PelvaVel.MySqlServer
Imports PelvaVel.MyObjects
Public Class BankDocRow
    Inherits DocRowCls
    Public Number As String
    Public ISPos As Boolean
    Public Pos As POS
    ''' <summary>
    ''' The fields are reset before GetInfo runs, so the stored Number and ISPos are the values that
    ''' remain.
    ''' </summary>
    Public Sub New(ByVal DocRowCode As Integer)
        MyBase.New(DocRowCode)
        Number = ""
        ISPos = False
        Pos = Nothing
        GetInfo()
    End Sub
    Public Sub New(ByVal BankAcc As BankAccount)
        MyBase.New(BankAcc)
        Number = ""
        ISPos = False
        Pos = Nothing
    End Sub
    Public Sub New()
        ' The parameterless form starts on the fixed bank account code; NewRow relies on it and
        ' then replaces the account.
        MyBase.New(New AccountCls(AccountCls.CSTAcountCode0.Bank, ""))
        Number = ""
        ISPos = False
        Pos = Nothing
    End Sub
    Private Function IsDuplicate(ByVal CurCmd As CustomCommand) As Boolean
        ' The lookup only runs for incoming rows that have a real number. For example, an outgoing
        ' row with AmountIn 0, or Number "0", returns False without querying.
        If AmountIn = 0 Or Number = "" Or Number = "0" Then Return False
        Dim stSql1 As String = "SELECT     DocDetailTbl.AmmountIN, BankDetailTbl.Number FROM         BankDetailTbl INNER JOIN DocDetailTbl ON BankDetailTbl.Fk_DocDetailsyscode = DocDetailTbl.Syscode where number=@Number and  AmmountIN =@AmountIn"
        Dim CmdDuplicate As New CustomCommand(stSql1, Nothing, , CurCmd)
        CmdDuplicate.Parameters("@Number", Number, "@AmountIn", AmountIn)
        Dim myTable As DataTable = CmdDuplicate.Fill
        CmdDuplicate.Dispose()
        If myTable.Rows.Count > 0 Then
            Dim result As MsgBoxResult
            result = MyMsgBox(My.Resources.DuplicateBankRowMsg, MsgBoxStyle.YesNo Or MsgBoxStyle.Question Or MsgBoxStyle.DefaultButton2)
            ' Answering Yes accepts the duplicate, so the function returns False and the create
            ' goes on. No, which is the default button, returns True.
            If result = MsgBoxResult.Yes Then Return False
            Return True
        End If
        Return False
    End Function
    Protected Overrides Sub GetInfo()
        Dim Cmd1 As New CustomCommand("[STPGetBankDetail]", , CommandType.StoredProcedure)
        Cmd1.Parameters(
                                                 "DetailCode", DetailCode
                                                 )
        ' If no bank detail exists for this DetailCode, the command is disposed before the
        ' exception is raised.
        If Cmd1.Read = False Then
            Cmd1.Dispose()
            Throw New CustomException(My.Resources.BankRowNotFound)
        End If
        With Cmd1
            Me.Number = CStr(.Field("Number"))
            ISPos = CBool(.Field("IsPos"))
        End With
        Cmd1.Dispose()
    End Sub

    Private Sub Me_AfterCreate(ByVal CurrentCMD As CustomCommand) Handles Me.AfterCreate
        ' Throwing here stops the create when the user declines the duplicate.
        If IsDuplicate(CurrentCMD) = True Then
            Throw New NullException
        End If
        Dim CmdDetail As New CustomCommand("STPCreateBankDetail", , CommandType.StoredProcedure, CurrentCMD)

        '---------------------------------------------------------
        CmdDetail.Parameters("DocDetailCode", DetailCode, "Number", Me.Number, "IsPos", ISPos)
        CmdDetail.Execute(Refresh_Table:=True)
        CmdDetail.Dispose()
    End Sub

    Private Sub Me_AfterEdit(ByVal CurrentCMD As CustomCommand) Handles Me.AfterEdit
        Dim CmdDetail As New CustomCommand("STPEditBankDetail", , CommandType.StoredProcedure, CurrentCMD)
        CmdDetail.Parameters("DocDetailCode", DetailCode, "Number", Me.Number, "IsPos", ISPos)
        CmdDetail.Execute(Refresh_Table:=True)
        CmdDetail.Dispose()
    End Sub

    Private Sub Me_BeforeDelete(ByVal CurrentCMD As CustomCommand) Handles Me.BeforeDelete

    End Sub


    ''' <summary>
    ''' Only the account is carried over unconditionally. This class adds no Copy override, so
    ''' Number and ISPos start empty in the new row.
    ''' </summary>
    Public Overrides Function NewRow(ByVal MakeCopy As Boolean) As DocRowCls
        Dim R As New BankDocRow
        R.Account = Account
        If MakeCopy Then
            Copy(R)
        End If
        Return R
    End Function

    Public Overrides Function ToString() As String
        ' The text is built from the reference number and the title of the row's account.
        Return String.Format(My.Resources.BankRowTostringFormat, Number, Account.Title)
    End Function
    Public Overrides Function AutoComment() As String
        Return ToString()
    End Function
End Class
