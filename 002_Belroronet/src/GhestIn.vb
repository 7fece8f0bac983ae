''' <summary>
''' Carries one incoming record with no logic of its own: amount, serial number, comments, account
''' codes, three currency amounts, a benefit value and an smsSent flag; ghestDate and passDate are
''' strings, while passDateMiladi and miladiDate are Date values.
''' </summary>
Public Class GhestIn
    Public Property amountIn As Decimal
    Public Property serialNo As Long
    Public Property ghestComment As String
    Public Property ghestDate As String
    Public Property docComment As String
    Public Property belongTo As Integer
    Public Property accountSysCode As Integer
    Public Property cur1Amount As Decimal
    Public Property cur2Amount As Decimal
    Public Property cur3Amount As Decimal
    Public Property AccountId As Integer
    Public Property sysCode As Integer
    Public Property smsSent As Boolean
    Public Property passDate As String
    Public Property passDateMiladi As Date
    Public Property benefit As Decimal
    Public Property miladiDate As Date
End Class
