Imports PelvaVel.MySqlServer

''' <summary>
''' Log of the calls made to the online shop: each call's outcome is a row of table Logs, which the
''' shop's error list (LogsReportForm) shows and clears.
''' </summary>
Public Class LogService

    ''' <summary>
    ''' Only siteName is required. Every other field defaults to False, 0 or an empty string, so a
    ''' caller passes just the values it has.
    ''' </summary>
    Public Shared Sub CreatLog(siteName As String, Optional isSuccessful As Boolean = False, Optional source As String = "", Optional action As String = "",
                               Optional requestId As String = "", Optional responseId As String = "", Optional statusCode As Integer = 0,
                               Optional statusTitle As String = "", Optional description As String = "", Optional innerMessage As String = "",
                               Optional requestData As String = "", Optional responseData As String = "")
        ' The empty Catch swallows any failure, including a failed connection or insert. A failed
        ' log therefore never reaches the caller and leaves no row and no message.
        Try
            Using Cmd As New CustomCommand("insert into Logs (SiteName, IsSuccessful, Source, Action, RequestId, ResponseId, StatusCode, StatusTitle, Description, InnerMessage, RequestData, ResponseData) " &
                                           "values (@SiteName, @IsSuccessful, @Source, @Action, @RequestId, @ResponseId, @StatusCode, @StatusTitle, @Description, @InnerMessage, @RequestData, @ResponseData)",
                                           Nothing, CommandType.Text)
                ' The values are given as name and value pairs, and each name matches one
                ' placeholder in the insert text above.
                Cmd.Parameters("@SiteName", siteName, "@IsSuccessful", isSuccessful, "@Source", source, "@Action", action, "@RequestId", requestId,
                               "@ResponseId", responseId, "@StatusCode", statusCode, "@StatusTitle", statusTitle, "@Description", description,
                               "@InnerMessage", innerMessage, "@RequestData", requestData, "@ResponseData", responseData)
                ' Each call inserts exactly one row.
                Cmd.Execute()
            End Using
        Catch
        End Try
    End Sub
End Class
