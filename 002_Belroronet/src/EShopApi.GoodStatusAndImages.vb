' Wraps the shop service's product and image endpoints: removing a product or switching its active
' flag by accounting id, adding or modifying an image, and fetching the image list. Each call
' opens its own HttpClient on the shared baseUrl with a bearer header from tokenModel, so the
' token must be loaded before any of these methods run. The write calls post JSON, read the reply
' as a ResultViewModel and return True only when status 200 comes with that endpoint's expected
' title. Otherwise they log the code, title, description and payload, and return False. Exceptions
' are logged with status 0 and rethrown, except in the list fetch, which logs and returns.
Option Compare Text

Imports System.Net.Http
Imports System.Net.Http.Formatting
Imports Newtonsoft.Json

Partial Public Class EShopApi
    Implements IEShopApi


    Async Function RemoveGood(goodSysCode As Integer) As Task(Of Boolean) Implements IEShopApi.RemoveGood
        ' Built before the Try so the Catch block can still serialize it into the log when the
        ' request fails.
        Dim RemoveGoodViemModel = New RemoveGoodViemModel
        Try
            Using client = New HttpClient
                client.BaseAddress = New Uri(baseUrl)
                ' The token is read again on every call, so a token replaced in tokenModel is used
                ' by the next request.
                client.DefaultRequestHeaders.Add("Authorization", "Bearer " + tokenModel.token)
                RemoveGoodViemModel.AccountingId = goodSysCode
                ' Result blocks until the post completes. Because response is typed Object, the
                ' later Content access is resolved at run time.
                Dim response As Object = client.PostAsJsonAsync("Product/RemoveByAccountingId", RemoveGoodViemModel).Result
                Dim result = New ResultViewModel
                result = JsonConvert.DeserializeObject(Of ResultViewModel)(Await response.Content.ReadAsStringAsync())
                ' A null body is taken as an empty reply and lands in Else. Under Option Compare
                ' Text the title match ignores case.
                If result Is Nothing Then result = New ResultViewModel
                If result IsNot Nothing And result.statusCode = 200 And result.statusTitle = "PRODUCT_REMOVE_BY_ACCOUNTINGID_DONE" Then
                    Return True
                Else
                    ' Any mismatch lands here, for example status 200 with a different title. The
                    ' server's code, title and description are logged with the payload that was
                    ' sent.
                    LogService.CreatLog(siteName, False, "EShopApi", "RemoveGood", "", "", result.statusCode, result.statusTitle, result.description, "", JsonConvert.SerializeObject(RemoveGoodViemModel), "")
                    Return False
                End If
            End Using
        Catch ex As Exception
            ' Status 0 marks a failure with no parsed server reply. The exception is then
            ' rethrown, so callers see it rather than a False.
            LogService.CreatLog(siteName, False, "EShopApi", "RemoveGood", "", "", 0, "", ex.Message, "", JsonConvert.SerializeObject(RemoveGoodViemModel), "")
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Posts the accounting id together with the wanted flag, and returns True only for the
    ''' change-status title with status 200.
    ''' </summary>
    Async Function GoodChangeActiveStatus(goodSysCode As Integer, status As Boolean) As Task(Of Boolean) Implements IEShopApi.GoodChangeActiveStatus
        Dim GoodChangeActiveStatusViemModel = New GoodChangeActiveStatusViemModel With {
            .AccountingId = goodSysCode,
            .IsActitve = status
        }
        Try
            Using client = New HttpClient
                client.BaseAddress = New Uri(baseUrl)
                client.DefaultRequestHeaders.Add("Authorization", "Bearer " + tokenModel.token)
                GoodChangeActiveStatusViemModel.AccountingId = goodSysCode
                Dim response As Object = client.PostAsJsonAsync("Product/ChangeActiveStatusByAccountingId", GoodChangeActiveStatusViemModel).Result
                Dim result = New ResultViewModel
                result = JsonConvert.DeserializeObject(Of ResultViewModel)(Await response.Content.ReadAsStringAsync())
                ' VB's And evaluates every operand. Without this replacement, result.statusCode on
                ' the next line would throw for a null body, and the IsNot Nothing test there
                ' cannot prevent that.
                If result Is Nothing Then result = New ResultViewModel
                If result IsNot Nothing And result.statusCode = 200 And result.statusTitle = "PRODUCT_CHANGE_ACTIVE_STATUS_BY_ACCOUNTING_ID_DONE" Then
                    Return True
                Else
                    ' The log records the serialized request, so it shows both the id and the flag
                    ' that were sent.
                    LogService.CreatLog(siteName, False, "EShopApi", "GoodChangeActiveStatus", "", "", result.statusCode, result.statusTitle, result.description, "", JsonConvert.SerializeObject(GoodChangeActiveStatusViemModel), "")
                    Return False
                End If
            End Using
        Catch ex As Exception
            ' A failure is logged with status 0 and the serialized request, then rethrown to the
            ' caller.
            LogService.CreatLog(siteName, False, "EShopApi", "GoodChangeActiveStatus", "", "", 0, "", ex.Message, "", JsonConvert.SerializeObject(GoodChangeActiveStatusViemModel), "")
            Throw ex
        End Try
    End Function

    Async Function AddImage(image As AddImageViewModel) As Task(Of Boolean) Implements IEShopApi.AddImage
        Try
            Using client = New HttpClient
                client.BaseAddress = New Uri(baseUrl)
                client.DefaultRequestHeaders.Add("Authorization", "Bearer " + tokenModel.token)
                Dim response As Object = client.PostAsJsonAsync("Image", image).Result
                Dim result = New ResultViewModel
                result = JsonConvert.DeserializeObject(Of ResultViewModel)(Await response.Content.ReadAsStringAsync())
                If result Is Nothing Then result = New ResultViewModel
                ' Status 200 with title IMAGE_ADD_DONE, in any case, returns True. Status 200 with
                ' any other title is logged and returns False.
                If result IsNot Nothing And result.statusCode = 200 And result.statusTitle = "IMAGE_ADD_DONE" Then
                    Return True
                Else
                    LogService.CreatLog(siteName, False, "EShopApi", "AddImage", "", "", result.statusCode, result.statusTitle, result.description, "", JsonConvert.SerializeObject(image), "")
                    Return False
                End If
            End Using
        Catch ex As Exception
            ' The whole image model is serialized into the log entry before the exception is
            ' rethrown.
            LogService.CreatLog(siteName, False, "EShopApi", "AddImage", "", "", 0, "", ex.Message, "", JsonConvert.SerializeObject(image), "")
            Throw ex
        End Try
    End Function

    Async Function ModifyImage(image As ModifyImageViewModel) As Task(Of Boolean) Implements IEShopApi.ModifyImage
        Try
            Using client = New HttpClient
                client.BaseAddress = New Uri(baseUrl)
                client.DefaultRequestHeaders.Add("Authorization", "Bearer " + tokenModel.token)
                ' Posts to Image/Modify. The reply is handled the same way as in AddImage, against
                ' the title tested below.
                Dim response As Object = client.PostAsJsonAsync("Image/Modify", image).Result
                Dim result = New ResultViewModel
                result = JsonConvert.DeserializeObject(Of ResultViewModel)(Await response.Content.ReadAsStringAsync())
                If result Is Nothing Then result = New ResultViewModel
                If result IsNot Nothing And result.statusCode = 200 And result.statusTitle = "IMAGE_ADD_DONE" Then
                    Return True
                Else
                    LogService.CreatLog(siteName, False, "EShopApi", "ModifyImage", "", "", result.statusCode, result.statusTitle, result.description, "", JsonConvert.SerializeObject(image), "")
                    Return False
                End If
            End Using
        Catch ex As Exception
            LogService.CreatLog(siteName, False, "EShopApi", "ModifyImage", "", "", 0, "", ex.Message, "", JsonConvert.SerializeObject(image), "")
            Throw ex
        End Try
    End Function

    Async Function GetImageList() As Task(Of List(Of ImageListViewModel)) Implements IEShopApi.GetImageList
        Dim result = New List(Of ImageListViewModel)
        Try
            Using client = New HttpClient
                client.BaseAddress = New Uri(baseUrl)
                client.DefaultRequestHeaders.Add("Authorization", "Bearer " + tokenModel.token)
                ' Unlike the write calls, this checks no status code. Any body that parses as a
                ' JSON array of images becomes the result, and a body that fails to parse goes to
                ' the Catch.
                Dim response = Await client.GetAsync("Image/GetAll")
                Dim myReceiveResponse = Await response.Content.ReadAsStringAsync()
                ' A body of literal null deserializes to Nothing, which replaces the empty list
                ' and is returned as it is.
                result = JsonConvert.DeserializeObject(Of List(Of ImageListViewModel))(myReceiveResponse)
            End Using
            Return result
        Catch ex As Exception
            LogService.CreatLog(siteName, False, "EShopApi", "GetImageList", "", "", 0, "", ex.Message, "", "", "")
            ' Nothing is rethrown here. When the request or parsing fails, the caller receives the
            ' empty list built on entry.
            Return result
        End Try
    End Function

End Class
