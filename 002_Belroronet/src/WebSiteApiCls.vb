''' <summary>
''' The vendor website's API (AppVar.WebSiteUrl, from WebSiteUrl.inf).
''' </summary>
Public Class WebSiteApiCls
    ''' <summary>
    ''' Posts the report as JSON to the website's bug report address.
    ''' </summary>
    Public Sub SendBugReport(Report As BugReportViewModel)
        Using client As New System.Net.WebClient
            client.Headers(System.Net.HttpRequestHeader.ContentType) = "application/json"
            client.UploadString(AppVar.WebSiteUrl & "api/BugReport", Newtonsoft.Json.JsonConvert.SerializeObject(Report))
        End Using
    End Sub
End Class
