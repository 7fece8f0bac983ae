' Wraps remote shop endpoints for temporary product groups, product categories and product
' galleries. Each method builds its own HttpClient from the shared baseUrl and the bearer token in
' tokenModel, so both must be set before any call. The mutating calls post JSON and read back a
' ResultViewModel. A call counts as successful only when statusCode is 200 and statusTitle matches
' an expected title; other replies are logged through LogService and yield False. Text comparison
' mode makes the statusTitle checks case-insensitive.
Option Compare Text
Imports System.Runtime.Caching
Imports System.Web.Services.Description
Imports System.Net.Http
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq

Partial Public Class EShopApi : Implements IEShopApi

    ''' <summary>
    ''' Posts data to TemporaryGroupProduct/RemoveProduct, blocking on .Result for the post and
    ''' awaiting only the body read. A non-success HTTP status becomes an exception whose message is
    ''' the reason phrase. That exception reaches the catch block, where it is logged and rethrown,
    ''' so the caller gets an exception rather than False.
    ''' </summary>
    Public Async Function RemoveGoodFromTemporaryGroup(data As RemoveGoodFromTempGroupViewModel) As Task(Of Boolean) Implements IEShopApi.RemoveGoodFromTemporaryGroup
        Try
            Using client As New HttpClient()
                client.BaseAddress = New Uri(baseUrl)
                client.DefaultRequestHeaders.Add("Authorization", "Bearer " & tokenModel.token)
                Dim response As HttpResponseMessage = client.PostAsJsonAsync("TemporaryGroupProduct/RemoveProduct", data).Result
                If (response.IsSuccessStatusCode) Then
                    Dim result As New ResultViewModel
                    Dim responsString As String = Await response.Content.ReadAsStringAsync
                    result = JsonConvert.DeserializeObject(Of ResultViewModel)(responsString)
                    ' An empty body deserializes to Nothing. Replacing it with a blank model lets
                    ' the status check below fail into the logging branch instead of raising on a
                    ' null member access.
                    If result Is Nothing Then result = New ResultViewModel
                    ' And evaluates every operand, which is harmless here because result was made
                    ' non-null just above. Example: statusCode 200 with title
                    ' "temporary_group_product_remove_done" still returns True under text
                    ' comparison. statusCode 200 with any other title is logged and returns False.
                    If result IsNot Nothing And result.statusCode = 200 And result.statusTitle = "TEMPORARY_GROUP_PRODUCT_REMOVE_DONE" Then
                        Return True
                    Else
                        LogService.CreatLog(siteName, False, "EShopApi", "RemoveGoodFromTemporaryGroup", "", "", result.statusCode, result.statusTitle, result.description, "", JsonConvert.SerializeObject(data), "")
                        Return False
                    End If
                Else
                    Throw New Exception(String.Format("{0}", response.ReasonPhrase))
                End If
            End Using
        Catch ex As Exception
            ' Logs status 0 with the exception message and the serialized request, then rethrows.
            LogService.CreatLog(siteName, False, "EShopApi", "RemoveGoodFromTemporaryGroup", "", "", 0, "", ex.Message, "", JsonConvert.SerializeObject(data), "")
            Throw ex
        End Try
    End Function
    ''' <summary>
    ''' Follows the same flow as RemoveGoodFromTemporaryGroup, but posts to
    ''' TemporaryGroupProduct/AddByAccountingId and expects the add-done title.
    ''' </summary>
    Public Async Function AddGoodToTemporaryGroup(data As AddGoodToTempGroupViewModel) As Task(Of Boolean) Implements IEShopApi.AddGoodToTemporaryGroup
        Try
            Using client As New HttpClient()
                client.BaseAddress = New Uri(baseUrl)
                client.DefaultRequestHeaders.Add("Authorization", "Bearer " & tokenModel.token)
                Dim response As HttpResponseMessage = client.PostAsJsonAsync("TemporaryGroupProduct/AddByAccountingId", data).Result
                If (response.IsSuccessStatusCode) Then
                    Dim result As New ResultViewModel
                    Dim responsString As String = Await response.Content.ReadAsStringAsync
                    result = JsonConvert.DeserializeObject(Of ResultViewModel)(responsString)
                    If result Is Nothing Then result = New ResultViewModel
                    If result IsNot Nothing And result.statusCode = 200 And result.statusTitle = "TEMPORARY_GROUP_PRODUCT_ADD_DONE" Then
                        Return True
                    Else
                        LogService.CreatLog(siteName, False, "EShopApi", "AddGoodToTemporaryGroup", "", "", result.statusCode, result.statusTitle, result.description, "", JsonConvert.SerializeObject(data), "")
                        Return False
                    End If
                Else
                    Throw New Exception(String.Format("{0}", response.ReasonPhrase))
                End If
            End Using
        Catch ex As Exception
            LogService.CreatLog(siteName, False, "EShopApi", "AddGoodToTemporaryGroup", "", "", 0, "", ex.Message, "", JsonConvert.SerializeObject(data), "")
            Throw ex
        End Try
    End Function
    ''' <summary>
    ''' Builds the request from id and status before entering Try, so the catch block can still
    ''' serialize it. Unlike the group methods, this one does not check the HTTP status: the body is
    ''' parsed whatever the status, and a reply without the expected title is logged and returns
    ''' False rather than throwing.
    ''' </summary>
    Async Function CategoryChangeActiveStatus(id As Integer, status As Boolean) As Task(Of Boolean) Implements IEShopApi.CategoryChangeActiveStatus
        Dim data As New CategoryChangeStatusViewModel
        data.AccountingId = id
        data.IsActive = status
        Try
            Using client As New HttpClient()
                client.BaseAddress = New Uri(baseUrl)
                client.DefaultRequestHeaders.Add("Authorization", "Bearer " & tokenModel.token)
                ' Declared as Object, so the member access on the next line is resolved by late
                ' binding.
                Dim response As Object = client.PostAsJsonAsync("ProductCategory/ChangeActiveStatus", data).Result
                Dim result As New ResultViewModel
                Dim responsString As Object = Await response.Content.ReadAsStringAsync
                result = JsonConvert.DeserializeObject(Of ResultViewModel)(responsString)
                If result Is Nothing Then result = New ResultViewModel
                If result IsNot Nothing And result.statusCode = 200 And result.statusTitle = "PRODUCT_CATEGORY_CHNAGE_ACTIVE_DONE" Then

                    Return True
                Else
                    LogService.CreatLog(siteName, False, "EShopApi", "CategoryChangeActiveStatus", "", "", result.statusCode, result.statusTitle, result.description, "", JsonConvert.SerializeObject(data), "")
                    Return False
                End If
            End Using
        Catch ex As Exception
            LogService.CreatLog(siteName, False, "EShopApi", "CategoryChangeActiveStatus", "", "", 0, "", ex.Message, "", JsonConvert.SerializeObject(data), "")
            Throw ex
        End Try
    End Function
    ''' <summary>
    ''' حذف فروه
    ''' </summary>
    ''' <param name="id">شماره حساب فروه مورد نظر</param>
    Async Function RemoveCategory(id As Integer) As Task(Of Boolean) Implements IEShopApi.RemoveCategory
        ' Posts the accounting id to ProductCategory/Remove without checking the HTTP status. The
        ' log entries serialize only the id, not the request model.
        Try
            Using client As New HttpClient()
                client.BaseAddress = New Uri(baseUrl)
                client.DefaultRequestHeaders.Add("Authorization", "Bearer " & tokenModel.token)
                Dim data As New CategoryRemoveViewModel
                data.AccountingId = id
                Dim response As Object = client.PostAsJsonAsync("ProductCategory/Remove", data).Result
                Dim result As New ResultViewModel
                Dim responsString As Object = Await response.Content.ReadAsStringAsync
                result = JsonConvert.DeserializeObject(Of ResultViewModel)(responsString)
                If result Is Nothing Then result = New ResultViewModel
                ' Either of two titles with statusCode 200 returns True; any other combination is
                ' logged and returns False.
                If result IsNot Nothing And result.statusCode = 200 And result.statusTitle = "TEMPORARY_GROUP_REMOVE_DONE" Then
                    Return True
                ElseIf result IsNot Nothing And result.statusCode = 200 And result.statusTitle = "PRODUCT_CATEGORY_REMOVE_FAILED" Then
                    Return True
                Else
                    LogService.CreatLog(siteName, False, "EShopApi", "RemoveCategory", "", "", result.statusCode, result.statusTitle, result.description, "", JsonConvert.SerializeObject(id), "")
                    Return False
                End If
            End Using
        Catch ex As Exception
            LogService.CreatLog(siteName, False, "EShopApi", "RemoveCategory", "", "", 0, "", ex.Message, "", JsonConvert.SerializeObject(id), "")
            Throw ex
        End Try
    End Function
    ''' <summary>
    '''  دریافت تصاوبر یک کالای خاص
    ''' </summary>
    Async Function GetGoodGalleryById(goodSysCode As Integer) As Task(Of List(Of ImageGalleryViewModel)) Implements IEShopApi.GetGoodGalleryById
        ' Fetches gallery entries by product accounting id with a GET, checking neither the HTTP
        ' status nor a status title. The deserialized list replaces the empty one, so a body of
        ' null returns Nothing rather than an empty list.
        Try
            Dim result As New List(Of ImageGalleryViewModel)
            Using client As New HttpClient()
                client.BaseAddress = New Uri(baseUrl)
                client.DefaultRequestHeaders.Add("Authorization", "Bearer " & tokenModel.token)
                Dim response As HttpResponseMessage = Await client.GetAsync(String.Format("ProductGallery/GetByProductAccountingId?id={0}", goodSysCode))
                Dim responsString As String = Await response.Content.ReadAsStringAsync
                result = JsonConvert.DeserializeObject(Of List(Of ImageGalleryViewModel))(responsString)
            End Using
            Return result
        Catch ex As Exception
            ' The log entry carries no request data, so the product id is not recorded.
            LogService.CreatLog(siteName, False, "EShopApi", "GetGoodGalleryById", "", "", 0, "", ex.Message, "", "", "")
            Throw ex
        End Try
    End Function


End Class
