' Sends category-gallery image changes to a remote shop API over HTTP and reports each outcome as
' a Boolean. Each method builds its own HttpClient from the shared baseUrl and tokenModel.token,
' posts a JSON body and reads a ResultViewModel from the reply. Success needs status 200 plus a
' specific statusTitle. Other outcomes are logged through LogService with the serialized request
' and return False, while exceptions are logged and rethrown. Option Compare Text makes the
' statusTitle comparisons case-insensitive.
Option Compare Text

Imports System.Net.Http
Imports Newtonsoft.Json

Partial Public Class EShopApi
    Implements IEShopApi


    Public Async Function UpdateImageToCategoryGallery(data As UpdateCategoryGalleryViewModel) As Task(Of Boolean) Implements IEShopApi.UpdateImageToCategoryGallery
        Try
            Using client = New HttpClient()
                client.BaseAddress = New Uri(baseUrl)
                ' The header is added to each new client, so tokenModel must already hold a token
                ' before either call.
                client.DefaultRequestHeaders.Add("Authorization", "Bearer " & tokenModel.token)
                Dim response = client.PostAsJsonAsync("ProductCategoryGallery/Modify", data).Result
                ' A non-success HTTP status becomes an exception carrying the reason phrase, which
                ' the Catch below logs and rethrows.
                If Not response.IsSuccessStatusCode Then Throw New Exception(String.Format("{0}", response.ReasonPhrase))
                Dim result As New Belroro.net.ResultViewModel
                result = JsonConvert.DeserializeObject(Of ResultViewModel)(Await response.Content.ReadAsStringAsync)
                ' An empty or null body yields a fresh model, so the check below fails and the
                ' Else branch logs that model's default values.
                If result Is Nothing Then result = New ResultViewModel
                If result IsNot Nothing And result.statusCode = 200 And result.statusTitle = "PRODUCT_CATEGORY_IMAGE_MODIFY_DONE" Then
                    Return True
                Else
                    LogService.CreatLog(siteName, False, "EShopApi", "UpdateImageToCategoryGallery", "", "", result.statusCode,
                            result.statusTitle, result.description, "", JsonConvert.SerializeObject(data), "")
                    Return False
                End If
            End Using
        Catch ex As Exception
            LogService.CreatLog(siteName, False, "EShopApi", "UpdateImageToCategoryGallery", "", "", 0,
                           "", ex.Message, "", JsonConvert.SerializeObject(data), "")
            Throw ex
        End Try

    End Function
    Public Async Function DeleteCategoryGallery(id As Integer) As Task(Of Boolean) Implements IEShopApi.DeleteCategoryGallery
        Try
            Using client = New HttpClient()
                client.BaseAddress = New Uri(baseUrl)
                client.DefaultRequestHeaders.Add("Authorization", "Bearer " & tokenModel.token)
                ' The HTTP status is not checked on this path; the outcome is judged only from the
                ' response body.
                Dim response As Object = client.PostAsJsonAsync("ProductCategoryGallery/Remove", New RemoveCategoryGalerryViewModel With {.Id = id}).Result
                Dim result As New Belroro.net.ResultViewModel
                result = JsonConvert.DeserializeObject(Of ResultViewModel)(Await response.Content.ReadAsStringAsync)
                ' With no model to read, the log entry records status 0 and an empty title.
                If result Is Nothing Then
                    LogService.CreatLog(siteName, False, "EShopApi", "DeleteCategoryGallery", "", "", 0,
                            "", "", "", JsonConvert.SerializeObject(id), "")
                    Return False
                ElseIf result.statusCode = 200 And result.statusTitle = "PRODUCT_CATEGORY_IMAGE_REMOVE_DONE" Then
                    Return True
                ElseIf result.statusCode = 200 And result.statusTitle = "PRODUCT_CATEGORY_REMOVE_FAILED" Then
                    Return True
                Else
                    LogService.CreatLog(siteName, False, "EShopApi", "DeleteCategoryGallery", "", "", result.statusCode,
                            result.statusTitle, result.description, "", JsonConvert.SerializeObject(id), "")
                    Return False
                End If
            End Using
        Catch ex As Exception
            ' Only exceptions reach this point; the False returns above write their own log
            ' entries.
            LogService.CreatLog(siteName, False, "EShopApi", "DeleteCategoryGallery", "", "", 0,
                           "", ex.Message, "", JsonConvert.SerializeObject(id), "")
            Throw ex
        End Try

    End Function
End Class
