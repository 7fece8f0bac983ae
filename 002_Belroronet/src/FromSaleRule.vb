''' <summary>
''' Checks one invoice row's Type against the issue id and returns a list that is either empty or
''' holds a single mismatch message from the resources.
''' </summary>
Public Class FromSaleRule
    Implements ITaxInvoiceRule

    Public Function CheckInvoice(dr As DataRow, issueId As Integer, newInvoiceList As List(Of TaxInvoiceModel), oldInvoiceList As List(Of TaxInvoiceModel)) As List(Of String) Implements ITaxInvoiceRule.CheckInvoice
        Dim invoiceFromSale As Integer = dr("Type")
        Dim errorList As New List(Of String)
        ' A row with Type 3 is flagged unless its issue id is 4.
        If Not issueId = 4 And invoiceFromSale = 3 Then
            errorList.Add(My.Resources.Tax_InvoiceFromSaleNotMatchIssue)
        End If
        ' An empty list means the row passes this rule.
        Return errorList
    End Function
End Class
