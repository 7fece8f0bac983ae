' Wraps the shop API's image and temporary-group endpoints: each method builds a new HttpClient on
' baseUrl with a bearer header from tokenModel.token, sends JSON or a query, and reads the reply
' body as JSON. Write calls deserialize a ResultViewModel and succeed only when statusCode is 200
' and statusTitle equals an expected title, a match that ignores case under Option Compare Text.
' Caught exceptions go to LogService.CreatLog with the site name, method name and input, then
' every method except the list fetch rethrows, while the list fetch returns its list instead.
Option Compare Text

Imports System.Net
Imports System.Net.Http
Imports System.Net.Http.Formatting
Imports System.ServiceModel
Imports Newtonsoft.Json

Partial Public Class EShopApi
    Implements IEShopApi


#Region "شعبه انبار ها و دپارتمان ها و پرینترو لعیت دستگاه ها "



    ''' <summary>
    ''' Returns True only for a 200 reply titled IMAGE_REMOVE_DONE; any other or null reply is
    ''' logged, with status 0 when the body deserialized to Nothing, and gives False rather than an
    ''' exception.
    ''' </summary>
    Async Function RemoveImage(id As Integer) As Task(Of Boolean) Implements IEShopApi.RemoveImage
        Try
            Using client As HttpClient = New HttpClient()
                client.BaseAddress = New Uri(baseUrl)
                client.DefaultRequestHeaders.Add("Authorization", "Bearer " & tokenModel.token)

                ' Waits on .Result for the post; because response is typed Object, its Content
                ' member below is bound late at run time.
                Dim response As Object = client.PostAsJsonAsync(Of RemoveSliderViewModel)("Image/Remove", New RemoveSliderViewModel With {.Id = id}).Result

                Dim resultJsonString As String
                Dim result As ResultViewModel = New ResultViewModel()

                resultJsonString = Await response.Content.ReadAsStringAsync()
                result = JsonConvert.DeserializeObject(Of ResultViewModel)(resultJsonString)
                If Not result Is Nothing AndAlso result.statusCode = 200 AndAlso result.statusTitle = "IMAGE_REMOVE_DONE" Then
                    Return True
                End If
                LogService.CreatLog(siteName, , "EShopApi", "RemoveImage", , , If(result?.statusCode, 0), result?.statusTitle, result?.description, , JsonConvert.SerializeObject(id))
                Return False
            End Using
        Catch ex As Exception
            LogService.CreatLog(siteName, , "EShopApi", "RemoveImage", , , 0, , ex.Message, , JsonConvert.SerializeObject(id))
            Throw ex
        End Try

    End Function
   
    ''' <summary>
    ''' Unlike RemoveImage, an unexpected reply throws with the server's description instead of
    ''' returning False.
    ''' </summary>
    Async Function ImageChangeActiveStatus(statusModel As ChangeActiveStatusSliderViewModel) As Task(Of Boolean) Implements IEShopApi.ImageChangeActiveStatus
        Try
            Using client As HttpClient = New HttpClient()
                client.BaseAddress = New Uri(baseUrl)
                client.DefaultRequestHeaders.Add("Authorization", "Bearer " & tokenModel.token)

                Dim response As Object = client.PostAsJsonAsync(Of ChangeActiveStatusSliderViewModel)("Image/ChangeActiveStatus", statusModel).Result

                Dim resultJsonString As String
                Dim result As ResultViewModel = New ResultViewModel()

                resultJsonString = Await response.Content.ReadAsStringAsync()
                result = JsonConvert.DeserializeObject(Of ResultViewModel)(resultJsonString)
                If result Is Nothing Then result = New ResultViewModel
                If Not result Is Nothing And result.statusCode = 200 And result.statusTitle = "IMAGE_CHANGE_ACTIVE_STATUS_DONE" Then
                    Return True
                End If
                LogService.CreatLog(siteName, , "EShopApi", "ImageChangeActiveStatus", , , result.statusCode, result.statusTitle, result.description, , JsonConvert.SerializeObject(statusModel))
                ' This throw is caught by the method's own Catch, so the failure is logged a
                ' second time, with status 0 and the message, before it propagates.
                Throw New Exception(result.description)
            End Using
        Catch ex As Exception
            LogService.CreatLog(siteName, , "EShopApi", "ImageChangeActiveStatus", , , 0, , ex.Message, , JsonConvert.SerializeObject(statusModel))
            Throw ex
        End Try
    End Function


    Async Function GetImage(id As Integer) As Task(Of ImageListViewModel) Implements IEShopApi.GetImage
        Dim result As New ImageListViewModel
        Try
            Using client As HttpClient = New HttpClient()
                Dim resultJsonString As String
                client.BaseAddress = New Uri(baseUrl)
                client.DefaultRequestHeaders.Add("Authorization", "Bearer " & tokenModel.token)
                ' The HTTP status is not inspected; whatever body returns is deserialized, so an
                ' empty body makes the method return Nothing.
                Dim response = Await client.GetAsync($"Image?id={id}")
                resultJsonString = Await response.Content.ReadAsStringAsync()
                result = JsonConvert.DeserializeObject(Of ImageListViewModel)(resultJsonString)
            End Using
            Return result
        Catch ex As Exception
            LogService.CreatLog(siteName, , "EShopApi", "GetImage", , , 0, , ex.Message, , id)
            Throw ex
        End Try
    End Function

    Async Function AddTemporaryGroup(tempGroup As TemporaryGroupViewModel) As Task(Of Boolean) Implements IEShopApi.AddTemporaryGroup

        Try
            Using client As HttpClient = New HttpClient()
                client.BaseAddress = New Uri(baseUrl)
                client.DefaultRequestHeaders.Add("Authorization", "Bearer " & tokenModel.token)
                Dim response = client.PostAsJsonAsync(Of TemporaryGroupViewModel)("TemporaryGroup", tempGroup).Result
                ' A non-success HTTP status throws with its reason phrase, which the Catch logs
                ' and rethrows; only a success status reaches the title check.
                If Not response.IsSuccessStatusCode Then
                    Throw New Exception($"{response.ReasonPhrase}")
                End If
                Dim resultJsonString As String
                Dim result As ResultViewModel = New ResultViewModel()

                resultJsonString = Await response.Content.ReadAsStringAsync()
                result = JsonConvert.DeserializeObject(Of ResultViewModel)(resultJsonString)
                If result Is Nothing Then result = New ResultViewModel
                If Not result Is Nothing And result.statusCode = 200 And result.statusTitle = "TEMPORARY_GROUP_ADD_DONE" Then
                    Return True
                End If
                LogService.CreatLog(siteName, , "EShopApi", "AddTemporaryGroup", , , result.statusCode, result.statusTitle, result.description, , JsonConvert.SerializeObject(tempGroup))
                ' A success status with a wrong title or an empty body is logged and reported as
                ' False.
                Return False
            End Using
        Catch ex As Exception
            LogService.CreatLog(siteName, , "EShopApi", "AddTemporaryGroup", , , 0, , ex.Message, , JsonConvert.SerializeObject(tempGroup))
            Throw ex
        End Try

    End Function

    Async Function GetTemporaryGroupList() As Task(Of List(Of TemporaryGroupViewModel)) Implements IEShopApi.GetTemporaryGroupList
        Dim result As New List(Of TemporaryGroupViewModel)
        Try
            Using client As HttpClient = New HttpClient()
                Dim resultJsonString As String
                client.BaseAddress = New Uri(baseUrl)
                client.DefaultRequestHeaders.Add("Authorization", "Bearer " & tokenModel.token)
                Dim response = Await client.GetAsync($"TemporaryGroup/GetAll?onlyactive=false")
                resultJsonString = Await response.Content.ReadAsStringAsync()
                ' An empty or null body sets result to Nothing, which is returned as is.
                result = JsonConvert.DeserializeObject(Of List(Of TemporaryGroupViewModel))(resultJsonString)
            End Using
            Return result
        Catch ex As Exception
            ' The exception is not rethrown: the caller gets result as last assigned, the empty
            ' list from its declaration when the request or deserialization failed.
            LogService.CreatLog(siteName, , "EShopApi", "GetTemporaryGroupList", , , 0, , ex.Message, , "", "")
            Return result
        End Try
    End Function
#End Region


End Class
