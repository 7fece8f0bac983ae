''' <summary>
''' Plain data holder pairing a row number and title with incoming and outgoing amounts.
''' </summary>
Public Class BenefitModel
    Public Property rowNo As Integer
    Public Property title As String
    Public Property amountIn As Decimal
    Public Property amountOut As Decimal
End Class
