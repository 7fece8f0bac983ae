' Sends invoice-cost records and product-category and product images to the remote shop API as
' JSON POSTs, and each method reports success as a Boolean. Every method builds its own HttpClient
' from the shared baseUrl and tokenModel.token, so a token must be set before any call. Success
' needs both statusCode 200 and an endpoint-specific statusTitle in the JSON reply, and Option
' Compare Text makes that title match case-insensitive. Failures are logged through LogService
' with the serialized request; the invoice-cost methods rethrow exceptions, while the category and
' image methods return False.
Option Compare Text

Imports System.Net.Http
Imports System.Net.Http.Formatting

Partial Public Class EShopApi
    Implements IEShopApi

    Public Async Function AddInvoiceCost(data As InvoiceCostViewModel) As Task(Of Boolean) Implements IEShopApi.AddInvoiceCost

        Try
            Using client = New HttpClient()

                client.BaseAddress = New Uri(baseUrl)
                ' A new client is built for each call, so the Authorization header is read from
                ' tokenModel at call time and a replaced token is used on the next request.
                client.DefaultRequestHeaders.Add("Authorization", "Bearer " & tokenModel.token)
                ' The POST is waited on synchronously through .Result, so the calling thread
                ' blocks until the response arrives; only the body read below is awaited.
                Dim postTaskResult = client.PostAsJsonAsync(Of InvoiceCostViewModel)("InvoiceCost", data).Result

                ' A non-2xx status becomes an exception carrying the reason phrase, which the
                ' Catch below logs and rethrows, so callers see an exception rather than False for
                ' HTTP errors.
                If Not postTaskResult.IsSuccessStatusCode Then
                    Throw New Exception(String.Format("{0}", postTaskResult.ReasonPhrase))
                End If
                Dim result As New ResultViewModel
                Dim readStr = Await postTaskResult.Content.ReadAsStringAsync()
                result = Newtonsoft.Json.JsonConvert.DeserializeObject(Of ResultViewModel)(readStr)
                ' An empty or literal null body deserializes to Nothing. Swapping in an empty
                ' model lets the log call read its fields and makes the success test fail.
                If result Is Nothing Then result = New ResultViewModel
                ' Both a 200 code and the exact title are required; a 200 reply with any other
                ' title counts as failure and is logged with the server's description.
                If result IsNot Nothing And result.statusCode = 200 And result.statusTitle = "INVOICE_COST_ADD_DONE" Then

                    Return True
                Else
                    LogService.CreatLog(siteName, False, "EShopApi", "AddInvoiceCost", "", "", result.statusCode, result.statusTitle, result.description, "", Newtonsoft.Json.JsonConvert.SerializeObject(data), "")
                    Return False
                End If

            End Using
        Catch ex As Exception
            ' Logged with status 0 and the exception message, which covers transport errors,
            ' unparsable bodies and the reason-phrase exception raised above.
            LogService.CreatLog(siteName, False, "EShopApi", "AddInvoiceCost", "", "", 0, "", ex.Message, "", Newtonsoft.Json.JsonConvert.SerializeObject(data), "")
            Throw ex
        End Try


    End Function

    Public Async Function UpdateInvoiceCost(data As InvoiceCostViewModel) As Task(Of Boolean) Implements IEShopApi.UpdateInvoiceCost

        Try
            Using client = New HttpClient()

                client.BaseAddress = New Uri(baseUrl)
                client.DefaultRequestHeaders.Add("Authorization", "Bearer " & tokenModel.token)

                ' Updates post to the Modify sub-route rather than using a PUT, and success needs
                ' the INVOICE_COST_MODIFY_DONE title instead of the add title.
                Dim postTaskResult = client.PostAsJsonAsync(Of InvoiceCostViewModel)("InvoiceCost/Modify", data).Result

                If Not postTaskResult.IsSuccessStatusCode Then
                    Throw New Exception(String.Format("{0}", postTaskResult.ReasonPhrase))
                End If
                Dim result As New ResultViewModel
                Dim readStr = Await postTaskResult.Content.ReadAsStringAsync()
                result = Newtonsoft.Json.JsonConvert.DeserializeObject(Of ResultViewModel)(readStr)
                If result Is Nothing Then result = New ResultViewModel
                If result IsNot Nothing And result.statusCode = 200 And result.statusTitle = "INVOICE_COST_MODIFY_DONE" Then

                    Return True
                Else
                    LogService.CreatLog(siteName, False, "EShopApi", "UpdateInvoiceCost", "", "", result.statusCode, result.statusTitle, result.description, "", Newtonsoft.Json.JsonConvert.SerializeObject(data), "")
                    Return False
                End If

            End Using
        Catch ex As Exception
            LogService.CreatLog(siteName, False, "EShopApi", "UpdateInvoiceCost", "", "", 0, "", ex.Message, "", Newtonsoft.Json.JsonConvert.SerializeObject(data), "")
            Throw ex
        End Try


    End Function

    Public Async Function AddCategory(model As CategoryViewModel) As Task(Of Boolean) Implements IEShopApi.AddCategory

        Try
            Using client = New HttpClient()

                client.BaseAddress = New Uri(Me.baseUrl)
                client.DefaultRequestHeaders.Add("Authorization", "Bearer " & Me.tokenModel.token)
                ' Held as Object, so Content and ReadAsStringAsync below are resolved by late
                ' binding at run time. Unlike the invoice-cost methods, this method never checks
                ' the HTTP status: the body is parsed whatever the status, and a non-2xx reply
                ' reaches the logged False branch only through its content.
                Dim postTaskResult As Object = client.PostAsJsonAsync(Of CategoryViewModel)("ProductCategory", model).Result

                Dim result As New ResultViewModel
                Dim readStr = Await postTaskResult.Content.ReadAsStringAsync()
                result = Newtonsoft.Json.JsonConvert.DeserializeObject(Of ResultViewModel)(readStr)
                If result Is Nothing Then result = New ResultViewModel
                If result IsNot Nothing And result.statusCode = 200 And result.statusTitle = "PRODUCT_CATEGORY_ADD_DONE" Then

                    Return True
                Else
                    LogService.CreatLog(siteName, False, "EShopApi", "AddCategory", "", "", result.statusCode, result.statusTitle, result.description, "", Newtonsoft.Json.JsonConvert.SerializeObject(model), "")
                    Return False
                End If

            End Using
        Catch ex As Exception
            ' Exceptions, including a body that is not valid JSON, are logged and reported as
            ' False instead of propagating to the caller.
            LogService.CreatLog(siteName, False, "EShopApi", "AddCategory", "", "", 0, "", ex.Message, "", Newtonsoft.Json.JsonConvert.SerializeObject(model), "")
            Return False
        End Try


    End Function

    Public Async Function AddCategoryImage(model As CategoryImageViewModel) As Task(Of Boolean) Implements IEShopApi.AddCategoryImage

        Try
            Using client = New HttpClient()

                client.BaseAddress = New Uri(Me.baseUrl)
                client.DefaultRequestHeaders.Add("Authorization", "Bearer " & Me.tokenModel.token)
                ' Category images post to their own sub-route. The flow otherwise matches
                ' AddCategory, with PRODUCT_CATEGORY_IMAGE_DONE as the required title.
                Dim postTaskResult As Object = client.PostAsJsonAsync(Of CategoryImageViewModel)("ProductCategory/Image", model).Result

                Dim result As New ResultViewModel
                Dim readStr = Await postTaskResult.Content.ReadAsStringAsync()
                result = Newtonsoft.Json.JsonConvert.DeserializeObject(Of ResultViewModel)(readStr)
                If result Is Nothing Then result = New ResultViewModel
                If result IsNot Nothing And result.statusCode = 200 And result.statusTitle = "PRODUCT_CATEGORY_IMAGE_DONE" Then

                    Return True
                Else
                    LogService.CreatLog(siteName, False, "EShopApi", "AddCategoryImage", "", "", result.statusCode, result.statusTitle, result.description, "", Newtonsoft.Json.JsonConvert.SerializeObject(model), "")
                    Return False
                End If

            End Using
        Catch ex As Exception
            LogService.CreatLog(siteName, False, "EShopApi", "AddCategoryImage", "", "", 0, "", ex.Message, "", Newtonsoft.Json.JsonConvert.SerializeObject(model), "")
            Return False
        End Try

    End Function

    Public Async Function AddGoodImage(model As GoodsImageViewModel) As Task(Of Boolean) Implements IEShopApi.AddGoodImage
        Try
            Using client = New HttpClient()

                client.BaseAddress = New Uri(Me.baseUrl)
                client.DefaultRequestHeaders.Add("Authorization", "Bearer " & Me.tokenModel.token)
                ' Product images use the Product/Image route and need the PRODUCT_IMAGE_DONE
                ' title. Every failure, whether an exception or a mismatched reply, comes back as
                ' False after logging.
                Dim postTaskResult As Object = client.PostAsJsonAsync(Of GoodsImageViewModel)("Product/Image", model).Result

                Dim result As New ResultViewModel
                Dim readStr = Await postTaskResult.Content.ReadAsStringAsync()
                result = Newtonsoft.Json.JsonConvert.DeserializeObject(Of ResultViewModel)(readStr)
                If result Is Nothing Then result = New ResultViewModel
                If result IsNot Nothing And result.statusCode = 200 And result.statusTitle = "PRODUCT_IMAGE_DONE" Then

                    Return True
                Else
                    LogService.CreatLog(siteName, False, "EShopApi", "AddGoodImage", "", "", result.statusCode, result.statusTitle, result.description, "", Newtonsoft.Json.JsonConvert.SerializeObject(model), "")
                    Return False
                End If

            End Using
        Catch ex As Exception
            LogService.CreatLog(siteName, False, "EShopApi", "AddGoodImage", "", "", 0, "", ex.Message, "", Newtonsoft.Json.JsonConvert.SerializeObject(model), "")
            Return False
        End Try


    End Function

End Class
