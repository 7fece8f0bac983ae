' Requires, for issue id 2, a stored invoice with the same serial number, status 4 and issue id 1.
' If none exists it returns one message, reusing the cancellation rule's resource text.
Option Compare Text
Public Class CorreciveRule
    Implements ITaxInvoiceRule

    Public Function CheckInvoice(dr As DataRow, issueId As Integer, newInvoiceList As List(Of TaxInvoiceModel), oldInvoiceList As List(Of TaxInvoiceModel)) As List(Of String) Implements ITaxInvoiceRule.CheckInvoice
        Dim errorList As New List(Of String)
        ' Any other issue id yields an empty list.
        If issueId = 2 Then
            If Not oldInvoiceList.Any(Function(x) x.InvoiceSerialNo = dr("InvoiceSerialNo") And x.InvoiceStatus = 4 And x.InvoiceIssueId = 1) Then
                errorList.Add(My.Resources.Tax_InvoiceCancelationMustHasAtleastOneRowConfirmed)
            End If
        End If
        Return errorList
    End Function
End Class
