' Wraps calls to a remote shop web service for switching a slider item's active status and for
' listing, reading, adding and removing products in front-page sections. Each method opens its own
' HttpClient on baseUrl, adds a bearer header from tokenModel.token, sends one request and
' deserializes the JSON reply with Newtonsoft. The write methods return True only when the reply
' carries status code 200 and the expected status title; otherwise they log through LogService and
' return False, and on an exception they log and rethrow. The read methods return the deserialized
' list, or an empty list if an exception occurs. Option Compare Text makes the status-title
' comparisons case-insensitive.
Option Compare Text

Imports System.Data.SqlClient
Imports System.Net.Http.Headers
Imports System.Net.Http
Imports Newtonsoft.Json
Imports PersianDateTime
Imports System.Threading.Tasks

Partial Public Class EShopApi
	Implements IEShopApi

#Region "Slider"

	Public Async Function SliderChangeActiveStatus(statusModel As ChangeActiveStatusSliderViewModel) As Task(Of Boolean) Implements IEShopApi.SliderChangeActiveStatus
		Try
			Using client = New HttpClient()
				client.BaseAddress = New Uri(baseUrl)
				client.DefaultRequestHeaders.Add("Authorization", "Bearer " & tokenModel.token)
				' The JSON body is the view model serialized as is, and the reply body is read
				' whatever its HTTP status, since success is judged only by the fields inside the
				' body.
				Dim response = client.PostAsJsonAsync("ContentValues/ChangeActiveStatus", statusModel).Result
				Dim result = New ResultViewModel()
				Dim responseText = Await response.Content.ReadAsStringAsync
				result = JsonConvert.DeserializeObject(Of ResultViewModel)(responseText)
				' AndAlso stops at the Nothing check, so a body that deserializes to Nothing goes
				' to the logging branch without touching its members.
				If Not result Is Nothing AndAlso result.statusCode = 200 AndAlso result.statusTitle = "CONTENT_CHANGE_ACTIVE_STATUS_DONE" Then
					Return True
				Else
					' The If guards log code 0 and empty texts when no result model could be
					' built, and the request model is logged as JSON for tracing.
					LogService.CreatLog(siteName, False, "EShopApi", "SliderChangeActiveStatus",, "", If(result Is Nothing, 0, result.statusCode), If(result Is Nothing, "", result.statusTitle), If(result Is Nothing, "", result.description), "", JsonConvert.SerializeObject(statusModel), "")
					Return False
				End If
			End Using
		Catch ex As Exception
			LogService.CreatLog(siteName, False, "EShopApi", "SliderChangeActiveStatus",, "", 0, "", ex.Message, "", JsonConvert.SerializeObject(statusModel), "")
			Throw ex
		End Try
	End Function
#End Region

#Region "ProductSection"
	''' <summary>
	''' دریافت لیست تمامی بخش های مربوط به فروشگاه
	''' </summary>
	''' <returns></returns>
	Public Async Function GetProductSection() As Task(Of List(Of ProductSectionViewModel)) Implements IEShopApi.GetProductSection
		' Starting with an empty list lets the catch block return an empty list instead of
		' Nothing, but a reply body of null still makes the success path return Nothing.
		Dim res As List(Of ProductSectionViewModel) = New List(Of ProductSectionViewModel)
		Try
			Using client = New HttpClient
				client.BaseAddress = New Uri(baseUrl)
				client.DefaultRequestHeaders.Add("Authorization", "Bearer " & tokenModel.token)
				Dim response As HttpResponseMessage = Await client.GetAsync("FrontSection")
				Dim responseText = Await response.Content.ReadAsStringAsync
				' The reply is not checked for an HTTP status, so an error body that is not a JSON
				' array throws here and ends in the catch block.
				res = JsonConvert.DeserializeObject(Of List(Of ProductSectionViewModel))(responseText)
			End Using
			Return res
		Catch ex As Exception
			LogService.CreatLog(siteName, False, "EShopApi", "GetProductSection",, "", 0, "", ex.Message, "")
			Return res
		End Try
	End Function


	''' <summary>
	''' یافتن محصولات مربوط به یک بخش
	''' </summary>
	Public Async Function GetProductOfSection(ByVal sectionKey As String, Optional ByVal page As Integer = 1, Optional ByVal count As Integer = 20) As Task(Of List(Of ProductsOfSectionViewModel)) Implements IEShopApi.GetProductOfSection
		Dim res As List(Of ProductsOfSectionViewModel) = New List(Of ProductsOfSectionViewModel)
		Try
			Using client = New HttpClient
				client.BaseAddress = New Uri(baseUrl)
				client.DefaultRequestHeaders.Add("Authorization", "Bearer " & tokenModel.token)
				' With the default arguments and a key of X, the request path becomes
				' FrontSection/GetProduct?SectionKey=X&Page=1&Count=20.
				Dim response As HttpResponseMessage = Await client.GetAsync($"FrontSection/GetProduct?SectionKey={sectionKey}&Page={page}&Count={count}")
				Dim responseText = Await response.Content.ReadAsStringAsync
				res = JsonConvert.DeserializeObject(Of List(Of ProductsOfSectionViewModel))(responseText)
			End Using
			Return res
		Catch ex As Exception
			LogService.CreatLog(siteName, False, "EShopApi", "GetProductOfSection",, "", 0, "", ex.Message, "")
			Return res
		End Try
	End Function

	''' <summary>
	''' افزودن محصول به یک گروه بندی
	''' </summary>
	''' <param name="model"></param>
	''' <returns></returns>
	Public Async Function AddProductToSection(model As AddProductsToSectionViewModel) As Task(Of Boolean) Implements IEShopApi.AddProductToSection
		Try
			Using client = New HttpClient()
				client.BaseAddress = New Uri(baseUrl)
				client.DefaultRequestHeaders.Add("Authorization", "Bearer " & tokenModel.token)
				Dim response = client.PostAsJsonAsync("FrontSection/AddProductByAccountingId", model).Result
				Dim result = New ResultViewModel()
				Dim responseText = Await response.Content.ReadAsStringAsync()
				result = JsonConvert.DeserializeObject(Of ResultViewModel)(responseText)
				' Putting an empty ResultViewModel in place of Nothing lets the next line evaluate
				' every operand of its non-short-circuit And without a null reference. The empty
				' model then fails the check and is logged with its default values.
				If result Is Nothing Then result = New ResultViewModel
				If Not result Is Nothing And result.statusCode = 200 And result.statusTitle = "PRODUCT_ADD_TO_SECTION_DONE" Then
					Return True
				Else
					' This branch covers both a rejected request and an unreadable reply, so
					' callers see False in either case.
					LogService.CreatLog(siteName, False, "EShopApi", "AddProductToSection",, "", result.statusCode, result.statusTitle, result.description, "", JsonConvert.SerializeObject(model), "")
					Return False
				End If
			End Using
		Catch ex As Exception
			' The failure is logged with the request model before being rethrown, so callers must
			' handle the exception themselves.
			LogService.CreatLog(siteName, False, "EShopApi", "AddProductToSection",, "", 0, "", ex.Message, "", JsonConvert.SerializeObject(model), "")
			Throw ex
		End Try
	End Function

	''' <summary>
	''' حذف کردن محصول از یک گروه
	''' </summary>
	''' <param name="model"></param>
	''' <returns></returns>
	Public Async Function RemoveProductFromSection(model As RemoveProductsFromSectionViewModel) As Task(Of Boolean) Implements IEShopApi.RemoveProductFromSection
		Try
			Using client = New HttpClient()
				client.BaseAddress = New Uri(baseUrl)
				client.DefaultRequestHeaders.Add("Authorization", "Bearer " & tokenModel.token)
				Dim response = client.PostAsJsonAsync("FrontSection/RemoveProduct", model).Result
				Dim result = New ResultViewModel()
				Dim responseText = Await response.Content.ReadAsStringAsync
				result = JsonConvert.DeserializeObject(Of ResultViewModel)(responseText)
				' This has the same reason as in AddProductToSection: the following And evaluates
				' all of its operands, so result must not be Nothing.
				If result Is Nothing Then result = New ResultViewModel
				' The expected title is checked against the reply text, compared
				' case-insensitively under Option Compare Text.
				If Not result Is Nothing And result.statusCode = 200 And result.statusTitle = "PRODUCT_REMOVE_BY_ACCOUNTINGID_DONE" Then
					Return True
				Else
					LogService.CreatLog(siteName, False, "EShopApi", "RemoveProductFromSection",, "", result.statusCode, result.statusTitle, result.description, "", JsonConvert.SerializeObject(model), "")
					Return False
				End If
			End Using
		Catch ex As Exception
			LogService.CreatLog(siteName, False, "EShopApi", "RemoveProductFromSection",, "", 0, "", ex.Message, "", JsonConvert.SerializeObject(model), "")
			Throw ex
		End Try
	End Function
#End Region
End Class
