' Wraps the remote shop API's product-gallery and category-gallery endpoints: adding, modifying
' and removing product images, listing a category's images and adding a category image. Every
' method builds a fresh HttpClient from the shared baseUrl and tokenModel.token, sends or fetches
' JSON, and reads a ResultViewModel whose statusCode and statusTitle decide success. Failures are
' written through LogService.CreatLog, tagged with siteName and a method name. Transport errors
' and non-success HTTP codes are logged and rethrown, while an unexpected status title is logged
' and turned into False. Option Compare Text makes the statusTitle comparisons case-insensitive.
Option Compare Text
Imports System.Net.Http
Imports System.Net.Http.Formatting
Imports System.Runtime.Caching
Imports Movadian
Imports MSP.ErrorException.Tools
Imports Newtonsoft.Json
Imports NLog

Partial Public Class EShopApi : Implements IEShopApi

    ''' <summary>
    ''' Returns True only when the body has statusCode 200 and title PRODUCT_IMAGE_ADD_DONE. Any
    ''' other parsed result is logged and gives False, and a transport or HTTP failure is logged and
    ''' rethrown to the caller.
    ''' </summary>
    Public Async Function AddImageToGallery(data As AddImageGalleryViewModel) As Task(Of Boolean) Implements IEShopApi.AddImageToGallery
        Try
            Using httpClient As New HttpClient
                httpClient.BaseAddress = New Uri(baseUrl)
                ' The token is read from tokenModel at call time, so it must already be set before
                ' any gallery call. A client per call means the header is added to that client
                ' once.
                httpClient.DefaultRequestHeaders.Add("Authorization", "Bearer " & tokenModel.token)

                ' .Result blocks until the post finishes, while the content read below is awaited.
                Dim result = httpClient.PostAsJsonAsync("ProductGallery/AddByAccountingId", data).Result
                If Not result.IsSuccessStatusCode Then
                    ' A non-2xx reply, for example 401 with reason Unauthorized, becomes an
                    ' exception whose message is the reason phrase. The Catch below logs it with
                    ' status 0 and rethrows it.
                    Throw New Exception($"{result.ReasonPhrase}")
                End If
                Dim resultViewModel = New ResultViewModel()
                Dim resultText = Await result.Content.ReadAsStringAsync()
                resultViewModel = JsonConvert.DeserializeObject(Of ResultViewModel)(resultText)
                ' An empty or "null" body deserializes to Nothing. Substituting an empty model
                ' lets the field reads and the log call below run without a null reference, and
                ' such a reply ends up as False.
                If resultViewModel Is Nothing Then resultViewModel = New ResultViewModel
                If resultViewModel IsNot Nothing And resultViewModel.statusCode = 200 And resultViewModel.statusTitle = "PRODUCT_IMAGE_ADD_DONE" Then
                    Return True
                End If
                ' Logs the server's own status code, title and description together with the
                ' serialized request, so the rejected payload can be inspected.
                LogService.CreatLog(siteName, False, "EShopApi", "AddImageToGallery", "", "", resultViewModel.statusCode, resultViewModel.statusTitle, resultViewModel.description, "", JsonConvert.SerializeObject(data), "")
                Return False
            End Using
        Catch ex As Exception
            ' Exceptions carry no server status, so 0 and an empty title are logged with the
            ' message.
            LogService.CreatLog(siteName, False, "EShopApi", "AddImageToGallery", "", "", 0, "", ex.Message, "", JsonConvert.SerializeObject(data), "")
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Same flow as AddImageToGallery against ProductGallery/Modify, where success requires title
    ''' PRODUCT_IMAGE_MODIFY_DONE.
    ''' </summary>
    Public Async Function UpdateImageGallery(data As UpdateImageGalleryViewModel) As Task(Of Boolean) Implements IEShopApi.UpdateImageGallery
        Try
            Using httpClient As New HttpClient
                httpClient.BaseAddress = New Uri(baseUrl)
                httpClient.DefaultRequestHeaders.Add("Authorization", "Bearer " & tokenModel.token)

                Dim result = httpClient.PostAsJsonAsync("ProductGallery/Modify", data).Result
                If Not result.IsSuccessStatusCode Then
                    Throw New Exception($"{result.ReasonPhrase}")
                End If
                Dim resultViewModel = New ResultViewModel()
                Dim resultText = Await result.Content.ReadAsStringAsync()
                resultViewModel = JsonConvert.DeserializeObject(Of ResultViewModel)(resultText)
                If resultViewModel Is Nothing Then resultViewModel = New ResultViewModel
                If resultViewModel IsNot Nothing And resultViewModel.statusCode = 200 And resultViewModel.statusTitle = "PRODUCT_IMAGE_MODIFY_DONE" Then
                    Return True
                End If
                LogService.CreatLog(siteName, False, "EShopApi", "UpdateImageGallery", "", "", resultViewModel.statusCode, resultViewModel.statusTitle, resultViewModel.description, "", JsonConvert.SerializeObject(data), "")
                Return False
            End Using
        Catch ex As Exception
            LogService.CreatLog(siteName, False, "EShopApi", "UpdateImageGallery", "", "", 0, "", ex.Message, "", JsonConvert.SerializeObject(data), "")
            Throw ex
        End Try
    End Function
    ''' <summary>
    ''' Unlike the add and modify calls, the HTTP status is not checked, so an error reply is judged
    ''' only by its body. Status 200 with either PRODUCT_IMAGE_REMOVE_DONE or
    ''' PRODUCT_CATEGORY_REMOVE_FAILED counts as success.
    ''' </summary>
    Public Async Function DeleteImageGallery(id As Integer) As Task(Of Boolean) Implements IEShopApi.DeleteImageGallery
        Try
            Using httpClient As New HttpClient
                httpClient.BaseAddress = New Uri(baseUrl)
                httpClient.DefaultRequestHeaders.Add("Authorization", "Bearer " & tokenModel.token)
                ' result is typed Object, so the Content access below is late-bound and resolved
                ' at run time.
                Dim result As Object = httpClient.PostAsJsonAsync("ProductGallery/Remove", New RemoveImageGalerryViewModel With {.Id = id}).Result
                Dim resultViewModel = New ResultViewModel()
                resultViewModel = JsonConvert.DeserializeObject(Of ResultViewModel)(Await result.Content.ReadAsStringAsync())
                If resultViewModel Is Nothing Then resultViewModel = New ResultViewModel()
                If resultViewModel IsNot Nothing And resultViewModel.statusCode = 200 And resultViewModel.statusTitle = "PRODUCT_IMAGE_REMOVE_DONE" Then
                    Return True
                ElseIf resultViewModel IsNot Nothing And resultViewModel.statusCode = 200 And resultViewModel.statusTitle = "PRODUCT_CATEGORY_REMOVE_FAILED" Then
                    Return True
                Else
                    ' The log records the serialized id, for example 42, as the request payload.
                    LogService.CreatLog(siteName, False, "EShopApi", "DeleteImageGallery", "", "", resultViewModel.statusCode, resultViewModel.statusTitle, resultViewModel.description, "", JsonConvert.SerializeObject(id), "")
                    Return False
                End If
            End Using
        Catch ex As Exception
            LogService.CreatLog(siteName, False, "EShopApi", "DeleteImageGallery", "", "", 0, "", ex.Message, "", JsonConvert.SerializeObject(id), "")
            Throw ex
        End Try
    End Function
    ''' <summary>
    ''' Returns whatever list the body deserializes to, without checking the HTTP status, so an
    ''' empty or "null" body yields Nothing rather than an empty list. The category id is sent in
    ''' the query string of the accounting-id lookup.
    ''' </summary>
    Public Async Function GetCategoryGalleryById(categoryId As Integer) As Task(Of List(Of CategoryGalleryViewModel)) Implements IEShopApi.GetCategoryGalleryById
        Dim data As New List(Of CategoryGalleryViewModel)
        Try
            Using httpClient As New HttpClient()
                httpClient.BaseAddress = New Uri(baseUrl)
                httpClient.DefaultRequestHeaders.Add("Authorization", "Bearer " & tokenModel.token)
                Dim result = Await httpClient.GetAsync($"ProductCategoryGallery/GetByProductCategoryAccountingId?id={categoryId}")
                Dim resultText = Await result.Content.ReadAsStringAsync()
                data = JsonConvert.
                        DeserializeObject(Of List(Of CategoryGalleryViewModel))(resultText)
            End Using
        Catch ex As Exception
            ' Failures here are logged under the method name GetGoodGalleryById, and no request
            ' data is recorded.
            LogService.CreatLog(siteName, False, "EShopApi", "GetGoodGalleryById", "", "", 0, "", ex.Message, "", "", "")
            Throw ex
        End Try
        Return data
    End Function
    ''' <summary>
    ''' Same flow as AddImageToGallery, posting to ProductCategoryGallery/AddByAccountingId and
    ''' requiring title PRODUCT_CATEGORY_IMAGE_ADD_BY_ACCOUNTING_ID_DONE.
    ''' </summary>
    Public Async Function AddImageToCategoryGallery(data As AddCategoryGalleryViewModel) As Task(Of Boolean) Implements IEShopApi.AddImageToCategoryGallery
        Try
            Using httpClient As New HttpClient
                httpClient.BaseAddress = New Uri(baseUrl)
                httpClient.DefaultRequestHeaders.Add("Authorization", "Bearer " & tokenModel.token)

                Dim result = httpClient.PostAsJsonAsync("ProductCategoryGallery/AddByAccountingId", data).Result
                If Not result.IsSuccessStatusCode Then
                    Throw New Exception($"{result.ReasonPhrase}")
                End If
                Dim resultViewModel = New ResultViewModel()
                Dim resultText = Await result.Content.ReadAsStringAsync()
                resultViewModel = JsonConvert.DeserializeObject(Of ResultViewModel)(resultText)
                If resultViewModel Is Nothing Then resultViewModel = New ResultViewModel
                If resultViewModel IsNot Nothing And resultViewModel.statusCode = 200 And resultViewModel.statusTitle = "PRODUCT_CATEGORY_IMAGE_ADD_BY_ACCOUNTING_ID_DONE" Then
                    Return True
                End If
                LogService.CreatLog(siteName, False, "EShopApi", "AddImageToCategoryGallery", "", "", resultViewModel.statusCode, resultViewModel.statusTitle, resultViewModel.description, "", JsonConvert.SerializeObject(data), "")
                Return False
            End Using
        Catch ex As Exception
            LogService.CreatLog(siteName, False, "EShopApi", "AddImageToCategoryGallery", "", "", 0, "", ex.Message, "", JsonConvert.SerializeObject(data), "")
            Throw ex
        End Try
    End Function

End Class
