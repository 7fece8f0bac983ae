''' <summary>
''' Flags a row whose serial number already exists among stored invoices with the same issue id as
''' its matching new invoice. Issue id 2 is exempt.
''' </summary>
Public Class DuplicateRule
    Implements ITaxInvoiceRule

    Public Function CheckInvoice(dr As DataRow, issueId As Integer, newInvoiceList As List(Of TaxInvoiceModel), oldInvoiceList As List(Of TaxInvoiceModel)) As List(Of String) Implements ITaxInvoiceRule.CheckInvoice
        Dim dresult As List(Of String)
        Dim invoiceSerialNo As Integer = dr("InvoiceSerialNo")
        dresult = New List(Of String)
        If issueId = 2 Then
            Return dresult
        End If
        ' SingleOrDefault throws if several new invoices share the serial. The next line reads
        ' thisInvoice for each stored invoice, so a match must exist whenever the stored list is
        ' not empty.
        Dim thisInvoice = newInvoiceList.Where(Function(x) x.InvoiceSerialNo = invoiceSerialNo).SingleOrDefault
        ' Compares against the new invoice's issue id, not the issueId argument.
        Dim iv = oldInvoiceList.Where(Function(x) x.InvoiceSerialNo = invoiceSerialNo And x.InvoiceIssueId = thisInvoice.InvoiceIssueId).ToList
        If iv.Count > 0 Then
            dresult.Add(My.Resources.Tax_Invoice_DuplicateSamePatternError)
        End If
        Return dresult
    End Function
End Class
