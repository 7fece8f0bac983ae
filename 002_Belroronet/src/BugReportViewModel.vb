''' <summary>
''' An error report PublicTools.SendBugReport sends to the vendor's website.
''' </summary>
Public Class BugReportViewModel
    Public Property Os_Version As String
    Public Property UserName_Id As String
    Public Property App_Version As String
    Public Property DB_Version As String
    Public Property Exe_Path As String
    ''' <summary>
    ''' Is_Client is text, not a Boolean.
    ''' </summary>
    Public Property Is_Client As String
    Public Property Server_Name As String
    Public Property ConnectionString As String
    ''' <summary>
    ''' UserShamsiDate holds text while UserMiladiDate holds a Date, so only the latter can be
    ''' compared or formatted as a date.
    ''' </summary>
    Public Property UserShamsiDate As String
    Public Property UserMiladiDate As Date
    Public Property HID As String
    Public Property Method_Name As String
    Public Property ErrorMessage As String
    Public Property InnerException As String
End Class
