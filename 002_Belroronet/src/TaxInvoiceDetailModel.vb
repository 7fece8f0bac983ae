''' <summary>
''' Plain public fields with no logic or validation, holding one tax invoice line: identifiers,
''' title, unit, fee, quantity, discount, amounts before and after discount, and a total.
''' </summary>
Public Class TaxInvoiceDetailModel
    Public GoodSysCode As Integer
    Public InvoiceSerialNo As Integer
    Public Title_Sstt As String
    Public TaxUnitId_Mu As String
    Public TaxId_Sstid As Long
    Public TaxUnit As String
    Public Fee As Decimal
    Public Quantity_Am As Double
    Public MaliatAvarezPer_Vra As Decimal
    Public DiscountAmount_Dis As Decimal
    Public AmountBeforeDis_Prdis As Decimal
    Public AmountAfterDis_Adis As Decimal
    Public MaliatAvarezAmount_Vam As Decimal
    Public TotalAmount_Tsstam As Decimal

End Class
