''' <summary>
''' Plain field holders for a good's summary, sales chart and grid figures. Prices and amounts are
''' Decimal, while weight and remain are Double. LastDate is a String, so sorting or comparing it
''' works on text rather than on date values.
''' </summary>
Public Class GoodInfoModel
    Public Comment As String
    Public LastDate As String
    Public LastSeller As String
    Public LastFee As Decimal
    Public UserPrice As Decimal
    Public GroupName1 As String
    Public GroupName2 As String
    Public Weight As Double
    Public Term As String
    Public Remain As Double
    Public LastFeeNoCost As Decimal
    Public NetLastFee As Decimal
End Class

Public Class SellChartModel
    Public dt As DateTime
    Public SellAmount As Decimal
    Public ReturnAmount As Decimal
End Class

Public Class VgridDataModel
    Public Sell As Decimal
    Public FromSell As Decimal
    Public Buy As Decimal
    Public FromBuy As Decimal
    Public TransferOut As Decimal
    Public TransferIn As Decimal
    Public BuyTemp As Decimal
    Public SellTemp As Decimal
End Class
