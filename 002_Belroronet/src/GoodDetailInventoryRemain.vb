''' <summary>
''' Holds a Decimal remain for one good per wareHouse, size, color, serialNo and dateExpire, where
''' dateExpire is a String rather than a Date.
''' </summary>
Public Class GoodDetailInventoryRemain
    Public Property goodSysCode As Integer
    Public Property remain As Decimal
    Public Property wareHouse As Integer
    Public Property size As Integer
    Public Property color As Integer
    Public Property serialNo As String
    Public Property dateExpire As String
End Class
