''' <summary>
''' Four property-only classes hold product data: listing text and classification ids; stock, unit,
''' tax, code and size details; numbered price entries; and key-value options. They have no methods
''' or validation, and no class references another. ProductId, a String, is the one property all
''' four declare. Each property has a default, so a new instance holds no Nothing values: strings
''' start empty and numbers at zero, except typeId and unitRate, which start at 1.
''' </summary>
Public Class ProductViewModel
    Public Property ProductId As String = ""
    Public Property AccountingId As Integer = 0
    Public Property title As String = ""
    Public Property description As String = ""
    Public Property typeId As Integer = 1
    Public Property brandId As String = ""
    Public Property categoryId As String = ""
    Public Property group1Id As String = ""
    Public Property group2Id As String = ""
    Public Property group3Id As String = ""
    Public Property image As String = ""
    Public Property imageAlt As String = ""
    Public Property metaDescription As String = ""
    ''' <summary>
    ''' Id and Slug are separate from ProductId. Nothing here derives one from another or keeps them
    ''' in step.
    ''' </summary>
    Public Property Id As String = ""
    Public Property Slug As String = ""
End Class
Public Class DetailViewModel
    Public Property ProductId As String = ""
    Public Property remain As Decimal = 0D
    Public Property firstUnit As String = ""
    Public Property secondUnit As String = ""
    ''' <summary>
    ''' unitRate defaults to 1, unlike the other Decimal fields here, which all start at 0.
    ''' </summary>
    Public Property unitRate As Decimal = 1D
    Public Property discountRate As Decimal = 0D
    Public Property Tax1Amount As Decimal = 0D
    Public Property Tax2Amount As Decimal = 0D
    Public Property barCode As String = ""
    Public Property governmentalCode As String = ""
    Public Property technicalCode As String = ""
    Public Property warehouseStatus As Integer = 0
    Public Property isSingleSale As Boolean = False
    Public Property weight As Decimal = 0D
    Public Property length As Decimal = 0D
    Public Property width As Decimal = 0D
    Public Property height As Decimal = 0D
    Public Property transportationId As Integer = 0
    Public Property taxUnitId As Integer = 0
    Public Property limitSaleCount As Integer = 0
End Class
Public Class PriceViewModel
    Public Property ProductId As String = ""
    ''' <summary>
    ''' row is a plain Integer starting at 0. Nothing here keeps rows unique or ordered within one
    ''' ProductId.
    ''' </summary>
    Public Property row As Integer = 0
    Public Property value As Decimal = 0D
End Class
Public Class OptionViewModel
    Public Property ProductId As String = ""
    ''' <summary>
    ''' key and value are free strings. Duplicate keys for the same ProductId are not prevented
    ''' here.
    ''' </summary>
    Public Property key As String = ""
    Public Property value As String = ""
End Class
