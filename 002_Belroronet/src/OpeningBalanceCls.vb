' Reads partner rows from the database and summarises opening-balance rows into totals.
' GetPartners returns each partner's title, account code and stock percentage. ConfigDataTable
' walks a caller-supplied table, gives fixed titles to four special accounts, and adds up amounts
' into three ByRef totals chosen by each row's Level0ID. The two shared functions keep no state
' between them and can be called in any order.
Imports System.Data.SqlClient
Imports System.Windows.Forms
Imports PelvaVel.MySqlServer
Imports PelvaVel.MyMsg
Imports QuaneRel

Public Class OpeningBalanceCls

    Private Document As DocumentCls
    Private PartnerDT As DataTable

    Public Sub New(dt As DataTable, projectId As Integer)

    End Sub

    Enum TypeDoc
        Bank
        Cash
        Tankhah
        Debtor
        GoodsRemain
        CheckIn
        CheckInBank
    End Enum

    Shared Function GetPartners() As DataTable
        ' The right outer join keeps every PartnersTBL row, and Title is DBNull where no
        ' CodeMNGDWNTbl row has the same AccountSysCode.
        Dim Q As New CustomCommand("SELECT CodeMNGDWNTbl.Title, PartnersTBL.AccountSysCode, PartnersTBL.StockPer 
                                     FROM     CodeMNGDWNTbl RIGHT OUTER JOIN
                                      PartnersTBL ON CodeMNGDWNTbl.AccountSysCode = PartnersTBL.AccountSysCode", Nothing, CommandType.Text, Nothing, False, False, 0)
        Dim dt As New DataTable
        Try
            dt = Q.Fill
            Return dt
        Catch ex As Exception
            MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, Reflection.MethodBase.GetCurrentMethod, ""))
            ' On failure the error is shown and Nothing is returned, so callers must check for
            ' Nothing before using the table.
            Return Nothing
        Finally
            Q.Dispose()
        End Try
    End Function

    Shared Function ConfigDataTable(dt As DataTable, ByRef wealth As Decimal, ByRef debts As Decimal,
                                    ByRef partners As Decimal) As DataTable
        Try
            Dim accid As Integer = 0
            Dim lvl0 As Integer = 0
            ' Assigning Nothing to a Decimal sets it to zero, so all three totals restart at 0 on
            ' every call, whatever the caller passed in.
            wealth = Nothing
            debts = Nothing
            partners = Nothing
            If dt.Rows.Count > 0 Then
                For Each row As DataRow In dt.Rows
                    accid = CInt(row.Item("AccountID"))
                    lvl0 = CInt(row.Item("Level0ID"))
                    ' Only account IDs -100, -200, 68 and 90 are retitled, and other rows keep
                    ' their Title.
                    Select Case accid
                        Case -100
                            row.Item("Title") = My.Resources.Resources.OtherWealthTxt

                        Case -200
                            row.Item("Title") = My.Resources.Resources.OtherDebtsTxt

                        Case 68
                            row.Item("Title") = My.Resources.Resources.BedehkaranTxt

                        Case 90
                            row.Item("Title") = My.Resources.Resources.BestankaranTxt
                        Case Else
                    End Select
                    ' Level 1 adds AmountIn minus AmountOut, while levels 2 and 3 add AmountOut
                    ' minus AmountIn. For example, a level-2 row with In 100 and Out 250 adds 150
                    ' to debts. Other levels are ignored.
                    Select Case lvl0
                        Case 1
                            wealth += row.Item("AmountIn")
                            wealth -= row.Item("AmountOut")
                        Case 2
                            debts += row.Item("AmountOut")
                            debts -= row.Item("AmountIn")
                        Case 3
                            partners += row.Item("AmountOut")
                            partners -= row.Item("AmountIn")
                        Case Else
                    End Select
                Next
            End If
            ' The caller's table is changed in place, and that same object is returned.
            Return dt
        Catch ex As Exception
            MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, Reflection.MethodBase.GetCurrentMethod, ""))
            ' The exception is rethrown after the message is shown, so callers see the failure
            ' instead of getting Nothing.
            Throw
        End Try
    End Function
End Class
