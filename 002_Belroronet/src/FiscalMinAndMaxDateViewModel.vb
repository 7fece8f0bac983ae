''' <summary>
''' Holds a minimum and a maximum date, both kept as plain strings rather than Date values.
''' </summary>
Public Class FiscalMinAndMaxDateViewModel
    Public Property minDate As String
    Public Property maxDate As String
End Class
