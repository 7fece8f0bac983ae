' Shows a modal dialog where the amount received is entered against a total, keeps the remainder
' as their difference, and sends both figures to the customer display.
Imports DevExpress.Utils
Imports PelvaVel
Imports System.Reflection
Public Class AutoGetMoneyFrm

    Public Shared Function CustomShow(Total As Decimal) As Boolean
        Using cFrm As New AutoGetMoneyFrm
            Try
                cFrm.TotalAmount.EditValue = Total
                cFrm.CenterToScreen()
                cFrm.ShowDialog()
                ' True only when the dialog closes with OK; an exception is reported and falls
                ' through to False.
                Return cFrm.DialogResult = DialogResult.OK
            Catch ex As Exception
                MyMsg.MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, MethodBase.GetCurrentMethod, ""))
            End Try
        End Using
        Return False
    End Function

    Private Sub GetInAmount_EditValueChanged(sender As Object, e As EventArgs) Handles GetInAmount.EditValueChanged, TotalAmount.EditValueChanged
        ' Example: 50 received against a 42.5 total gives 7.5; the result is negative while
        ' underpaid.
        RemainAmount.EditValue = GetInAmount.EditValue - TotalAmount.EditValue
    End Sub

    Private Sub RemainAmount_EditValueChanged(sender As Object, e As EventArgs) Handles RemainAmount.EditValueChanged
        ' Runs after each recomputation above, so the display follows any change to either amount.
        Dim GetInMoney = AdditionalSaleDevice.InvoiceAmountGetStringFormat(CDec(GetInAmount.EditValue))
        Dim RemainMoney = AdditionalSaleDevice.InvoiceAmountRemainStringFormat(CDec(RemainAmount.EditValue))
        Call AdditionalSaleDevice.ShowInCustomerDisplay({GetInMoney, RemainMoney})
    End Sub
End Class
