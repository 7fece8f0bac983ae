' Declares field-only classes that carry remains, quantities, fees and dates between the code that
' fills them and the code that reads them. None has methods or constructors, so each field keeps
' its type's default (0, Nothing, False or the zero Date) until it is assigned. Quantities are
' Double while fees are Decimal, so code that mixes the two must convert between them.
Imports Belroro.net.PelvaVel.myTools

''' <summary>
''' Accounting and inventory figures sit side by side as separate fields, and nothing here derives
''' one from another.
''' </summary>
Public Class GoodCardTotalRemain
    Public AccountingRemain As Double
    Public InventoryRemain As Double
    Public InventoryInQty As Double
    Public InventoryOutQty As Double
    Public AccountingInQty As Double
    Public AccountingOutQty As Double
    Public WarehouseCountingQty As Double
    Public WarehouseCountingInvQty As Double

End Class
''' <summary>
''' Multiplying Quantity by Fee gives a Double, so storing the product in the Decimal TotalFee needs
''' an explicit conversion under Option Strict.
''' </summary>
Public Class WarehouseCountingDetailModel
    Public Id As Int32
    Public ShamsiDate As String
    Public MiladiDate As Date
    Public Comment As String
    Public Quantity As Double
    Public RemainQty As Double
    Public RealQty As Double
    Public RemainInvQty As Double
    Public InvQuantity As Double
    Public SerialNo As String
    Public DateExpire As String
    Public Unit As String
    Public UnitRate As Double
    Public Fee As Decimal
    Public WareHouseName As String
    Public SizeName As String
    Public ColorName As String
    Public TotalFee As Decimal
End Class
Public Class GoodCardInventoryModel
    Public InventorySerial As Integer
    Public [Type] As Int32
    Public ShamsiDate As String
    Public MiladiDate As Date
    Public IsTemp As Boolean
    Public Fk_InvoiceSerial As Int32
    Public Fk_TransferSerial As Int32
    Public NetQuantity As Double
    Public TypeTitle As String
    Public WarehouseName As String
    Public ColorName As String
    Public SizeName As String
    Public DateExpire As String
    Public SerialNo As String
End Class


Public Class GoodCardInvoiceDetailModel
    Public GoodSysCode As Integer
    Public NetQuantity As Double
    Public Fee As Decimal
    Public Amani As Boolean
    Public [Type] As Integer
    Public FK_DocsysCode As Integer
    Public InvoiceDate As String
    Public InvoiceSerialNo As Integer
    Public FK_AccountSysCode As Integer
    Public FeeNoCost As Decimal
    Public GoodType As Integer

    Public TotalFeeNoMaliat As Decimal
    Public Sign As Integer
    Public InvoiceMiladiDate As Date
    Public CustomerName As String

    Public Quantity As Double

End Class
