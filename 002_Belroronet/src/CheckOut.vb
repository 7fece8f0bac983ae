''' <summary>
''' Carries one outgoing record with no logic of its own: an amount, serial number, comments,
''' string-typed date, integer account and system codes, and three separate amounts cur1Amount
''' through cur3Amount.
''' </summary>
Public Class CheckOut

    Public Property amountOut As Decimal
    Public Property serialNo As Long
    Public Property checkComment As String
    Public Property checkDate As String
    Public Property docComment As String
    Public Property belongTo As Integer
    Public Property bankAccount As Integer
    Public Property accountSysCode As Integer
    Public Property cur1Amount As Decimal
    Public Property cur2Amount As Decimal
    Public Property cur3Amount As Decimal
    Public Property AccountId As Integer
    Public Property sysCode As Integer


End Class
