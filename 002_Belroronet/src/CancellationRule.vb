' Validates a row with issue id 3 against stored invoices that share its serial number. Option
' Compare Text makes string comparisons case-insensitive. An empty result means the row passed.
Option Compare Text
Public Class CancellationRule
    Implements ITaxInvoiceRule

    Public Function CheckInvoice(dr As DataRow, issueId As Integer, newInvoiceList As List(Of TaxInvoiceModel), oldInvoiceList As List(Of TaxInvoiceModel)) As List(Of String) Implements ITaxInvoiceRule.CheckInvoice
        Dim errorList As New List(Of String)
        If issueId = 3 Then
            ' Both checks run independently, so a serial whose stored rows all have a status other
            ' than 4 gets both messages.
            If oldInvoiceList.Any(Function(x) x.InvoiceSerialNo = dr("InvoiceSerialNo") And x.InvoiceStatus <> 4) Then
                errorList.Add(My.Resources.Tax_InvoiceCancelationMustBeConfirmedPerviousType)
            End If
            If Not oldInvoiceList.Any(Function(x) x.InvoiceSerialNo = dr("InvoiceSerialNo") And x.InvoiceStatus = 4) Then
                errorList.Add(My.Resources.Tax_InvoiceCancelationMustHasAtleastOneRowConfirmed)
            End If
        End If
        Return errorList
    End Function
End Class
