''' <summary>
''' Holds one tax invoice record as plain public fields with no behavior: type, pattern, issue,
''' settlement, status and user are kept as text, each date as both a Date and a string, plus seller
''' fields. The constructor only sets Id to 0.
''' </summary>
Public Class TaxInvoiceInfoModel
    Public Id As Integer
    Public InvoiceSerialNo As Integer
    Public TaxId As String
    Public TypeTitle As String
    Public InNo As String
    Public IrTaxId As String
    Public PatternTitle As String
    Public IssueTitle As String
    Public SettlementTitle As String
    Public InvoiceUid As String
    Public RefrenceId As String
    Public SettingId As Integer
    Public Status As String
    Public UserName As String
    Public CreateDate As Date
    Public UpdateDate As Date
    Public CreateDateShamsi As String
    Public UpdateDateShamsi As String

    Public Title_FilaName As String
    Public Seller_MeliCode As String
    Public Seller_EconomicCode As String
    Public Memory_Id As String
    Public Seller_ZipCode As String


    Public Sub New()
        Id = 0
    End Sub
End Class
