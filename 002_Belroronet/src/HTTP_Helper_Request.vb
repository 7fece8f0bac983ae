Imports System.Web
Imports System.Net

Public Class HTTP_Helper_Request

    ''' <summary>
    ''' Sends p_json as a single form field named "data" in a POST to url, then returns the response
    ''' body decoded as UTF-8.
    ''' </summary>
    Public Function get_Response(url As String, p_json As String) As String
        Dim result As String = String.Empty
        Using mySWB As WebClient = New WebClient()

#Disable Warning BC42016 ' تبدیل ضمنی 'Object' به 'String'.
        ' WebClient also appends its QueryString to the request address, so the value goes in the
        ' URL as well as in the posted form.
        mySWB.QueryString.Add("data", p_json)
#Enable Warning BC42016 ' تبدیل ضمنی 'Object' به 'String'.
        Dim rex As Object = mySWB.UploadValues(url, "POST", mySWB.QueryString)
        result = System.Text.Encoding.UTF8.GetString(rex)
        End Using
        Return result
    End Function

End Class
