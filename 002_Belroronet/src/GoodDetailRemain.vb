''' <summary>
''' Has the same fields as GoodDetailInventoryRemain plus a Decimal fee, so each remain row for a
''' good, wareHouse, size, color, serialNo and dateExpire also carries a fee.
''' </summary>
Public Class GoodDetailRemain
    Public Property goodSysCode As Integer
    Public Property remain As Decimal
    Public Property wareHouse As Integer
    Public Property size As Integer
    Public Property color As Integer
    Public Property serialNo As String
    Public Property dateExpire As String
    Public Property fee As Decimal
End Class
