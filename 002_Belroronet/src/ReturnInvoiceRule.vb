''' <summary>
''' Adds a single warning message for issue id 4, whatever the invoice lists hold. Any other issue
''' id returns an empty list.
''' </summary>
Public Class ReturnInvoiceRule
    Implements ITaxInvoiceRule

    Public Function CheckInvoice(dr As DataRow, issueId As Integer, newInvoiceList As List(Of TaxInvoiceModel), oldInvoiceList As List(Of TaxInvoiceModel)) As List(Of String) Implements ITaxInvoiceRule.CheckInvoice
        Dim errorList As New List(Of String)
        If issueId = 4 Then
            errorList.Add(My.Resources.Tax_ReturnInvoiceAlarm)
        End If
        Return errorList
    End Function
End Class
