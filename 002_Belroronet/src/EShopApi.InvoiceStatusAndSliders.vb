' Sends invoice-status, accounting-server and slider requests to the shop's web API over HTTP.
' Each call builds a fresh HttpClient whose base address comes from baseUrl and whose bearer
' header comes from tokenModel.token, so both must be set before any call. Write calls post a JSON
' body and read the reply as a ResultViewModel. They count it a success only when statusCode is
' 200 and statusTitle equals a call-specific title, and under Option Compare Text those title
' checks ignore case. Failures go through LogService.CreatLog with the serialized request; the
' invoice and server-info calls then return False, while the slider add and remove calls rethrow
' exceptions.
Option Compare Text

Imports System.Uri
Imports System.Net.Http
Imports System.Net
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq
Imports System.Web
Imports System.Threading.Tasks

Partial Public Class EShopApi
    Implements IEShopApi
    Public Async Function SetInvoiceStatus(invoice As InvoiceStatusModifyViewModel) As Task(Of Boolean) Implements IEShopApi.SetInvoiceStatus
        Try
            Using client As New HttpClient()
                client.BaseAddress = New Uri(baseUrl)
                client.DefaultRequestHeaders.Add("Authorization", "Bearer " & tokenModel.token)

                ' Result blocks the calling thread until the POST completes; only the body read
                ' below is awaited.
                Dim response As Object = client.PostAsJsonAsync("Invoice/SetInvoiceStatus", invoice).Result
                Dim resultModel = New ResultViewModel()
                Dim result As Object = Await response.Content.ReadAsStringAsync()
                resultModel = JsonConvert.DeserializeObject(Of ResultViewModel)(result)
                ' A body that deserializes to Nothing, such as the text null, is swapped for an
                ' empty model so the checks and the log call below can read its fields without
                ' throwing.
                If resultModel Is Nothing Then resultModel = New ResultViewModel
                ' The HTTP status line is not consulted; only the body decides, e.g. statusCode
                ' 200 with title INVOICE_STATUS_UPDATE_DONE returns True, while 200 with any other
                ' title falls through to the log.
                If (resultModel IsNot Nothing And resultModel.statusCode = 200 And resultModel.statusTitle = "INVOICE_STATUS_UPDATE_DONE") Then Return True

                ' Records the server's code, title and description beside the serialized invoice,
                ' so the log holds the rejected request.
                LogService.CreatLog(siteName, False, "EShopApi", "SetInvoiceStatus", "", "", resultModel.statusCode, resultModel.statusTitle, resultModel.description, "", JsonConvert.SerializeObject(invoice), "")
                Return False
            End Using
        Catch ex As Exception
            ' Network, URI and JSON errors land here; code 0 and the exception message set them
            ' apart from rejections reported by the server.
            LogService.CreatLog(siteName, False, "EShopApi", "SetInvoiceStatus", "", "", 0, "", ex.Message, "", JsonConvert.SerializeObject(invoice), "")
            Return False
        End Try
    End Function
    Public Async Function SetInsideServerInfo(info As InsideServerInfoViewModel) As Task(Of Boolean) Implements IEShopApi.SetInsideServerInfo
        Try
            Using client As New HttpClient()
                client.BaseAddress = New Uri(baseUrl)
                client.DefaultRequestHeaders.Add("Authorization", "Bearer " & tokenModel.token)

                Dim response As Object = client.PostAsJsonAsync("ThirdParty/BelroroAccountingSoftware", info).Result
                Dim resultModel = New ResultViewModel()
                Dim result As Object = Await response.Content.ReadAsStringAsync()
                resultModel = JsonConvert.DeserializeObject(Of ResultViewModel)(result)
                If resultModel Is Nothing Then resultModel = New ResultViewModel
                ' Same success rule as SetInvoiceStatus, with this endpoint's own expected title.
                If (resultModel IsNot Nothing And resultModel.statusCode = 200 And resultModel.statusTitle = "THIRDPARTY_MEHRACCOUNTING_MODIFY_DONE") Then Return True

                LogService.CreatLog(siteName, False, "EShopApi", "SetInsideServerInfo", "", "", resultModel.statusCode, resultModel.statusTitle, resultModel.description, "", JsonConvert.SerializeObject(info), "")
                Return False
            End Using
        Catch ex As Exception
            LogService.CreatLog(siteName, False, "EShopApi", "SetInsideServerInfo", "", "", 0, "", ex.Message, "", JsonConvert.SerializeObject(info), "")
            Return False
        End Try
    End Function
    Public Async Function GetSliderList() As Task(Of List(Of SliderViewModel)) Implements IEShopApi.GetSliderList
        ' Created up front so an exception anywhere below still returns an empty list.
        Dim list As New List(Of SliderViewModel)
        Try
            Using client As New HttpClient()
                client.BaseAddress = New Uri(baseUrl)
                client.DefaultRequestHeaders.Add("Authorization", "Bearer " & tokenModel.token)
                ' Unlike the write calls, this GET is awaited and its status code is not checked;
                ' an error body that is not a JSON array makes deserialization throw and ends in
                ' the Catch.
                Dim response = Await client.GetAsync("ContentValues/SliderGetAll")
                Dim result = Await response.Content.ReadAsStringAsync()
                ' A body of null replaces the list with Nothing, which is then returned as is.
                list = JsonConvert.DeserializeObject(Of List(Of SliderViewModel))(result)
            End Using
            Return list
        Catch ex As Exception
            LogService.CreatLog(siteName, False, "EShopApi", "GetSliderList", "", "", 0, "", ex.Message, "", "", "")
            Return list
        End Try
    End Function
    Public Async Function RemoveSlider(id As Integer) As Task(Of Boolean) Implements IEShopApi.RemoveSlider
        Try
            Using client As New HttpClient()
                client.BaseAddress = New Uri(baseUrl)
                client.DefaultRequestHeaders.Add("Authorization", "Bearer " & tokenModel.token)

                ' The id travels wrapped in an object, so the request body is a JSON object with
                ' an Id property rather than a bare number.
                Dim vm As New RemoveSliderViewModel With {.Id = id}
                Dim response As Object = client.PostAsJsonAsync("ContentValues/RemoveSlider", vm).Result
                Dim resultModel = New ResultViewModel()
                Dim result As Object = Await response.Content.ReadAsStringAsync()
                resultModel = JsonConvert.DeserializeObject(Of ResultViewModel)(result)
                If resultModel Is Nothing Then resultModel = New ResultViewModel
                If (resultModel IsNot Nothing And resultModel.statusCode = 200 And resultModel.statusTitle = "SILDER_REMOVE_DONE") Then Return True

                ' Only the bare id is serialized for the log, not the wrapper object.
                LogService.CreatLog(siteName, False, "EShopApi", "RemoveSlider", "", "", resultModel.statusCode, resultModel.statusTitle, resultModel.description, "", JsonConvert.SerializeObject(id), "")
                Return False
            End Using
        Catch ex As Exception
            LogService.CreatLog(siteName, False, "EShopApi", "RemoveSlider", "", "", 0, "", ex.Message, "", JsonConvert.SerializeObject(id), "")
            ' After logging, the exception is rethrown, so callers must handle failure both as a
            ' False result and as an exception.
            Throw ex
        End Try
    End Function
    Public Async Function AddSlider(slider As AddSliderViewModel) As Task(Of Boolean) Implements IEShopApi.AddSlider
        Try
            Using client As New HttpClient()
                client.BaseAddress = New Uri(baseUrl)
                client.DefaultRequestHeaders.Add("Authorization", "Bearer " & tokenModel.token)
                Dim response As Object = client.PostAsJsonAsync("ContentValues/AddSlider", slider).Result
                Dim resultModel = New ResultViewModel()
                Dim result As Object = Await response.Content.ReadAsStringAsync()
                resultModel = JsonConvert.DeserializeObject(Of ResultViewModel)(result)

                If resultModel Is Nothing Then resultModel = New ResultViewModel
                If (resultModel IsNot Nothing And resultModel.statusCode = 200 And resultModel.statusTitle = "SILDER_ADD_DONE") Then Return True

                LogService.CreatLog(siteName, False, "EShopApi", "AddSlider", "", "", resultModel.statusCode, resultModel.statusTitle, resultModel.description, "", JsonConvert.SerializeObject(slider), "")
                Return False
            End Using
        Catch ex As Exception
            LogService.CreatLog(siteName, False, "EShopApi", "AddSlider", "", "", 0, "", ex.Message, "", JsonConvert.SerializeObject(slider), "")
            ' As in RemoveSlider, an exception is logged and then passed on to the caller instead
            ' of becoming False.
            Throw ex
        End Try
    End Function
End Class
