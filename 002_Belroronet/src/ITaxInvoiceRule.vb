''' <summary>
''' Contract for one validation, which returns a row's error messages and is empty when the row
''' passes.
''' </summary>
Public Interface ITaxInvoiceRule
    Function CheckInvoice(dr As DataRow, issueId As Integer, newInvoiceList As List(Of TaxInvoiceModel), oldInvoiceList As List(Of TaxInvoiceModel)) As List(Of String)
End Interface
