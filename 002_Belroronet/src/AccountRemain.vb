''' <summary>
''' Holds a Decimal remain for the account identified by accountSysCode and accountId, plus three
''' numbered Cur amounts, accountSysCodeUp, the IsMoeinAccountTemp flag and a String lastDate, with
''' no logic of its own.
''' </summary>
Public Class AccountRemain
    Public Property accountSysCode As Integer
    Public Property remain As Decimal
    Public Property accountId As Integer
    Public Property Cur1Amount As Decimal
    Public Property Cur2Amount As Decimal
    Public Property Cur3Amount As Decimal
    Public Property accountSysCodeUp As Integer
    Public Property IsMoeinAccountTemp As Boolean
    Public Property lastDate As String
End Class
