''' <summary>
''' Describes one fiscal year by Id, Title and Active flag, and stores its start and end twice each,
''' as a Shamsi String and a Miladi DateTime.
''' </summary>
Public Class FiscalYearInfoViewModel

    Public Property Id As Integer
    Public Property Title As String
    Public Property StartDateShamsi As String
    Public Property StartDateMiladi As DateTime
    Public Property EndDateShamsi As String
    Public Property EndDateMiladi As DateTime
    Public Property RegisterDate As DateTime
    Public Property Active As Boolean
End Class
