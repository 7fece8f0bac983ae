' Wraps a remote shop web service: it reads the API key, secret key and base URL from global
' settings, exchanges the two keys for a bearer token, and sends that token on every later
' request. The constructor must fetch the token before any other call, so a failed login stops
' construction and no instance exists without a token. Each method opens its own HttpClient, calls
' one endpoint and deserializes the JSON reply with Newtonsoft. The coupon and invoice-cost
' methods log failures through LogService under siteName and then rethrow. Option Compare Text
' makes the statusTitle comparisons ignore case.
Option Compare Text

Imports System.Net.Http
Imports System.Net.Http.Formatting
Imports Newtonsoft.Json
Imports PelvaVel

Partial Public Class EShopApi
    Implements IEShopApi
    ''' <summary>
    ''' The three settings below are read once in the constructor, with an empty string as the
    ''' fallback when a setting is absent.
    ''' </summary>
    Private ReadOnly apiKey As String
    Private ReadOnly secretKey As String
    Private ReadOnly baseUrl As String
    ''' <summary>
    ''' Set only by GetToken; its token value is the bearer credential every endpoint method sends.
    ''' </summary>
    Private tokenModel As TokenResultViewModel
    Private ReadOnly siteName As String

    Public Sub New()
        apiKey = CStr(MySetting.SqlGetSetting("eShop.ApiKey", "", MySetting.SettingType.Global, Nothing))
        secretKey = CStr(MySetting.SqlGetSetting("eShop.SecretKey", "", MySetting.SettingType.Global, Nothing))
        baseUrl = CStr(MySetting.SqlGetSetting("eShop.ApiUrl", "", MySetting.SettingType.Global, Nothing))
        ' GetToken runs before siteName is assigned; it does not log, so the unset siteName does
        ' not matter here.
        GetToken()
        siteName = "demoshop"
    End Sub

    ''' <summary>
    ''' Posts the keys to "auth" and blocks on the reply. Any failure is wrapped in
    ''' eShopNotGetTokenExecption, including the eShopNotValidApiExecption thrown when isValid is
    ''' False, because that throw happens inside the Try.
    ''' </summary>
    Private Sub GetToken()
        Try
            Using httpClient = New HttpClient()
                httpClient.BaseAddress = New Uri(baseUrl)
                Dim tokenRequest As TokenRequestViewModel = New TokenRequestViewModel() With {
                    .UserApiKey = apiKey,
                    .SecretKey = secretKey
                }
                ' Reading .Result waits synchronously for the POST to finish, since a constructor
                ' cannot await.
                Dim response = httpClient.PostAsJsonAsync(Of TokenRequestViewModel)("auth", tokenRequest).Result
                Dim task = response.Content.ReadAsStringAsync()
                task.Wait()
                tokenModel = JsonConvert.DeserializeObject(Of TokenResultViewModel)(task.Result)
                If tokenModel.isValid = False Then Throw New eShopNotValidApiExecption()
            End Using
        Catch ex As Exception
            Throw New eShopNotGetTokenExecption(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Blocks on a GET of "ProductCategory" and deserializes the body into the category list. The
    ''' empty list created first is replaced by the deserialized one.
    ''' </summary>
    Public Function CategoryList() As List(Of CategoryViewModel) Implements IEShopApi.CategoryList
        Try
            Using httpClient = New HttpClient()
                httpClient.BaseAddress = New Uri(baseUrl)
                httpClient.DefaultRequestHeaders.Add("Authorization", "Bearer " & tokenModel.token)
                Dim task = httpClient.GetStringAsync("ProductCategory").Result

                Dim result As New List(Of CategoryViewModel)
                result = JsonConvert.DeserializeObject(Of List(Of CategoryViewModel))(task)
                Return result
            End Using
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Succeeds only when the HTTP status is a success and the body reports statusCode 200 with
    ''' title "DISCOUNT_COUPEN_ADD_DONE". A non-success HTTP status throws, which the Catch logs
    ''' with code 0 and rethrows. A well-formed but unexpected body is logged and returns False.
    ''' </summary>
    Public Async Function AddDiscountCoupen(data As DiscountCoupenViewModel) As Task(Of Boolean) Implements IEShopApi.AddDiscountCoupen
        Try
            Using httpClient = New HttpClient()
                httpClient.BaseAddress = New Uri(baseUrl)
                httpClient.DefaultRequestHeaders.Add("Authorization", "Bearer " & tokenModel.token)
                Dim response = httpClient.PostAsJsonAsync("DiscountCoupen", data).Result
                If Not response.IsSuccessStatusCode Then Throw New Exception($"{response.ReasonPhrase}")
                Dim statusResult = New ResultViewModel()
                Dim task = Await response.Content.ReadAsStringAsync()
                statusResult = JsonConvert.DeserializeObject(Of ResultViewModel)(task)

                If (statusResult IsNot Nothing) AndAlso (statusResult.statusCode = 200) AndAlso (statusResult.statusTitle = "DISCOUNT_COUPEN_ADD_DONE") Then
                    Return True
                Else
                    ' When the body deserializes to Nothing, the log gets status code 0 and null
                    ' title and description through the ?. operators.
                    LogService.CreatLog(siteName, False, "EShopApi", "AddDiscountCoupen", "", "", If(statusResult Is Nothing, 0, statusResult.statusCode), statusResult?.statusTitle, statusResult?.description, "", JsonConvert.SerializeObject(data), "")
                    Return False
                End If

            End Using
        Catch ex As Exception
            LogService.CreatLog(siteName, False, "EShopApi", "AddDiscountCoupen", "", "", 0, "", ex.Message, "", JsonConvert.SerializeObject(data), "")
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Works like AddDiscountCoupen but posts to "DiscountCoupen/Modify" and expects
    ''' "DISCOUNT_COUPEN_MODIFY_DONE".
    ''' </summary>
    Public Async Function UpdateDiscountCoupen(data As DiscountCoupenViewModel) As Task(Of Boolean) Implements IEShopApi.UpdateDiscountCoupen
        Try
            Using httpClient = New HttpClient()
                httpClient.BaseAddress = New Uri(baseUrl)
                httpClient.DefaultRequestHeaders.Add("Authorization", "Bearer " & tokenModel.token)
                Dim response = httpClient.PostAsJsonAsync("DiscountCoupen/Modify", data).Result
                If Not response.IsSuccessStatusCode Then Throw New Exception($"{response.ReasonPhrase}")
                Dim statusResult = New ResultViewModel()
                Dim task = Await response.Content.ReadAsStringAsync()
                statusResult = JsonConvert.DeserializeObject(Of ResultViewModel)(task)

                ' Replacing a null result with an empty model keeps the non-short-circuit And
                ' below, and the log call, from dereferencing Nothing.
                If statusResult Is Nothing Then statusResult = New ResultViewModel
                If (statusResult IsNot Nothing) And (statusResult.statusCode = 200) And (statusResult.statusTitle = "DISCOUNT_COUPEN_MODIFY_DONE") Then
                    Return True
                Else
                    LogService.CreatLog(siteName, False, "EShopApi", "UpdateDiscountCoupen", "", "", statusResult.statusCode, statusResult.statusTitle, statusResult.description, "", JsonConvert.SerializeObject(data), "")
                    Return False
                End If
            End Using
        Catch ex As Exception
            LogService.CreatLog(siteName, False, "EShopApi", "UpdateDiscountCoupen", "", "", 0, "", ex.Message, "", JsonConvert.SerializeObject(data), "")
            Throw ex
        End Try
    End Function


    ''' <summary>
    ''' Returns whatever "DiscountCoupen/GetAll" deserializes to. The HTTP status is not checked, so
    ''' an error body reaches the deserializer and any parse failure is logged and rethrown. A JSON
    ''' body of null leaves result as Nothing rather than the empty list.
    ''' </summary>
    Public Async Function GetAllDiscountCoupen() As Task(Of List(Of DiscountCoupenViewModel)) Implements IEShopApi.GetAllDiscountCoupen
        Dim result = New List(Of DiscountCoupenViewModel)
        Try
            Using httpClient = New HttpClient()
                httpClient.BaseAddress = New Uri(baseUrl)
                httpClient.DefaultRequestHeaders.Add("Authorization", "Bearer " & tokenModel.token)
                Dim response = Await httpClient.GetAsync("DiscountCoupen/GetAll")
                Dim task = Await response.Content.ReadAsStringAsync()
                result = JsonConvert.DeserializeObject(Of List(Of DiscountCoupenViewModel))(task)
            End Using
            Return result
        Catch ex As Exception
            LogService.CreatLog(siteName, False, "EShopApi", "GetAllDiscountCoupen", "", "", 0, "", ex.Message, "", "", "")
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Follows the same pattern as GetAllDiscountCoupen against "InvoiceCost/GetAll", with the same
    ''' unchecked status and null handling.
    ''' </summary>
    Public Async Function GetInvoiceCostList() As Task(Of List(Of InvoiceCostViewModel)) Implements IEShopApi.GetInvoiceCostList
        Dim result = New List(Of InvoiceCostViewModel)
        Try
            Using httpClient = New HttpClient()
                httpClient.BaseAddress = New Uri(baseUrl)
                httpClient.DefaultRequestHeaders.Add("Authorization", "Bearer " & tokenModel.token)
                Dim response = Await httpClient.GetAsync("InvoiceCost/GetAll")
                Dim task = Await response.Content.ReadAsStringAsync()
                result = JsonConvert.DeserializeObject(Of List(Of InvoiceCostViewModel))(task)
            End Using
            Return result
        Catch ex As Exception
            LogService.CreatLog(siteName, False, "EShopApi", "GetInvoiceCostList", "", "", 0, "", ex.Message, "", "", "")
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Fetches one cost entry by putting costKey into the CostKey query parameter. The status code
    ''' is not checked, and a null JSON body returns Nothing.
    ''' </summary>
    Public Async Function GetInvoiceCostByCostKey(costKey As String) As Task(Of InvoiceCostViewModel) Implements IEShopApi.GetInvoiceCostByCostKey
        Dim result As InvoiceCostViewModel
        Try
            Using httpClient = New HttpClient()
                httpClient.BaseAddress = New Uri(baseUrl)
                httpClient.DefaultRequestHeaders.Add("Authorization", "Bearer " & tokenModel.token)
                Dim response = Await httpClient.GetAsync($"InvoiceCost/GetByCostKey?CostKey={costKey}")
                Dim task = Await response.Content.ReadAsStringAsync()
                result = JsonConvert.DeserializeObject(Of InvoiceCostViewModel)(task)
            End Using
            Return result
        Catch ex As Exception
            LogService.CreatLog(siteName, False, "EShopApi", "GetInvoiceCostByCostKey", "", "", 0, "", ex.Message, "", "", "")
            Throw ex
        End Try
    End Function
End Class
