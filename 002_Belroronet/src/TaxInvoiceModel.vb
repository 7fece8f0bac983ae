''' <summary>
''' Holds a tax invoice record as public fields, with type, pattern, issue, settlement, status and
''' user stored as Integer ids, plus Decimal cash and person amounts; the constructor sets Id to 0.
''' </summary>
Public Class TaxInvoiceModel
    Public Id As Integer
    Public InvoiceSerialNo As Integer
    Public TaxId As String
    Public InvoiceTypeId As Integer
    Public InNo As String
    Public IrTaxId As String
    Public InvoicePatternId As Integer
    Public InvoiceIssueId As Integer
    Public InvoiceSettlementId As Integer
    Public InvoiceUid As String
    Public RefrenceId As String
    Public SettingId As Integer
    Public InvoiceStatus As Integer
    Public UserId As Integer


    Public CashAmount As Decimal
    Public PersonAmount As Decimal


    Public Sub New()
        Id = 0
    End Sub

End Class
