' Wraps calls to the shop's REST API for product groups, invoices and users. Each method builds
' its own HttpClient on the shared baseUrl, with a bearer token read from TokenModel.token at call
' time, sends one request and parses the JSON body with Newtonsoft. Exceptions are logged through
' LogService.CreatLog and become False or an empty result instead of propagating. The invoice list
' asks for IsDownload=false, the same flag that ChangeInvoiceStatus posts. Option Compare Text
' makes the statusTitle checks case-insensitive.
Option Compare Text
Imports System.Net.Http
Imports System.Net.Http.Formatting
Imports Newtonsoft.Json

Partial Public Class EShopApi
    Implements IEShopApi

    Public Async Function AddGoodGroup3(goodGroup As GoodGroupViewModel) As Task(Of Boolean) Implements IEShopApi.AddGoodGroup3
        Try
            Using httpClient = New HttpClient()
                httpClient.BaseAddress = New Uri(baseUrl)
                httpClient.DefaultRequestHeaders.Add("Authorization", "Bearer " & TokenModel.token)
                Dim response = httpClient.PostAsJsonAsync("ProductGroup3", goodGroup).Result
                Dim result = New ResultViewModel()
                result = JsonConvert.DeserializeObject(Of ResultViewModel)(Await response.Content.ReadAsStringAsync())
                ' Success needs both code 200 and this exact title. Any other reply counts as
                ' failure.
                If result IsNot Nothing And
                           result.statusCode = 200 And
                            result.statusTitle = "PRODUCT_GROUP3_ADD_DONE" Then
                    Return True
                Else
                    ' Logs the API's own code, title and description with the serialized group, so
                    ' rejected groups can be traced.
                    LogService.CreatLog(siteName, False, "EShopApi", "AddGoodGroup3", "", "", result.statusCode, result.statusTitle, result.description, "", JsonConvert.SerializeObject(goodGroup), "")
                    Return False
                End If
            End Using
        Catch ex As Exception
            ' Transport or parsing errors log code 0 with the exception message in the description
            ' slot.
            LogService.CreatLog(siteName, False, "EShopApi", "AddGoodGroup3", "", "", 0, "", ex.Message, "", JsonConvert.SerializeObject(goodGroup), "")
            Return False
        End Try
    End Function

    Public Async Function GetNotSaveInvoiceList(count As Integer) As Task(Of List(Of InvoiceListViewModel)) Implements IEShopApi.GetNotSaveInvoiceList
        ' Starts as an empty list, so a failed call returns an empty list rather than Nothing.
        Dim result = New List(Of InvoiceListViewModel)
        Try
            Using client = New HttpClient()
                client.BaseAddress = New Uri(baseUrl)
                client.DefaultRequestHeaders.Add("Authorization", "Bearer " & TokenModel.token)
                ' Only page 1 is requested, so count caps the batch. For example, count 50 yields
                ' "...&Page=1&Count=50". GetStringAsync throws on a non-success status, which
                ' sends control to the Catch.
                Dim strInvoices =
                    Await client.GetStringAsync(String.Format("Invoice/GetByDownloadStatus?IsDownload=false&Page=1&Count={0}",
                                                              count))
                result = JsonConvert.DeserializeObject(Of List(Of InvoiceListViewModel))(strInvoices)
                Return result
            End Using
        Catch ex As Exception
            LogService.CreatLog(siteName, False, "EShopApi", "GetNotSaveInvoiceList", "", "", 0, "", ex.Message, "", "", "")
            Return result
        End Try
    End Function
    Public Async Function ChangeInvoiceStatus(invoiceId As String, status As Boolean) As Task(Of Boolean) Implements IEShopApi.ChangeInvoiceStatus
        Try
            Using client = New HttpClient()
                client.BaseAddress = New Uri(baseUrl)
                client.DefaultRequestHeaders.Add("Authorization", "Bearer " & TokenModel.token)
                ' Passing status False posts IsDownload=false for this id.
                Dim model = New InvoiceSetDownloadStatusViewModel With {
                    .Id = invoiceId,
                    .IsDownload = status
                }
                Dim result = New ResultViewModel
                Dim response = Await client.PostAsJsonAsync("Invoice/SetDownloadStatus", model)
                result = JsonConvert.DeserializeObject(Of ResultViewModel)(Await response.Content.ReadAsStringAsync())
                ' Unlike AddGoodGroup3, a rejected update returns False without writing a log
                ' entry.
                If result IsNot Nothing And
                           result.statusCode = 200 And
                            result.statusTitle = "INVOICE_DOWNLOADSTATUS_UPDATE_DONE" Then
                    Return True
                Else
                    Return False
                End If
            End Using
        Catch ex As Exception
            LogService.CreatLog(siteName, False, "EShopApi", "ChangeInvoiceStatus", "", "", 0, "", ex.Message, "", "", "")
            Return False
        End Try
    End Function
    Public Async Function GetInvoiceById(invoiceId As String) As Task(Of InvoiceInfoViewModel) Implements IEShopApi.GetInvoiceById
        ' Pre-built so that the Catch returns an empty model rather than Nothing.
        Dim result = New InvoiceInfoViewModel
        Try
            Using client = New HttpClient()
                client.BaseAddress = New Uri(baseUrl)
                client.DefaultRequestHeaders.Add("Authorization", "Bearer " & TokenModel.token)
                ' GetAsync does not throw on error statuses, so an error body is still parsed into
                ' the invoice model.
                Dim response As HttpResponseMessage = Await client.GetAsync(String.Format("Invoice/GetByInvoiceId?InvoiceId={0}",
                                                              invoiceId))
                result = JsonConvert.DeserializeObject(Of InvoiceInfoViewModel)(Await response.Content.ReadAsStringAsync())
            End Using
            Return result
        Catch ex As Exception
            ' The invoice id goes in the request-data slot of the log entry.
            LogService.CreatLog(siteName, False, "EShopApi", "GetInvoiceById", "", "", 0, "", ex.Message, "", invoiceId, "")
            Return result
        End Try
    End Function
    Public Async Function GetNewUserList() As Task(Of List(Of UserViewModel)) Implements IEShopApi.GetNewUserList
        Dim result = New List(Of UserViewModel)
        Try
            Using client = New HttpClient()
                client.BaseAddress = New Uri(baseUrl)
                client.DefaultRequestHeaders.Add("Authorization", "Bearer " & TokenModel.token)
                ' Takes no paging or filter parameters and returns whatever list the endpoint
                ' sends.
                Dim strUsers =
                    Await client.GetStringAsync("Account/OnCloud")
                result = JsonConvert.DeserializeObject(Of List(Of UserViewModel))(strUsers)
                Return result
            End Using
        Catch ex As Exception
            LogService.CreatLog(siteName, False, "EShopApi", "GetNewUserList", "", "", 0, "", ex.Message, "", "", "")
            Return result
        End Try
    End Function
End Class
