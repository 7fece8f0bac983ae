' Wraps a shared tax-service client. Each constructor initialises the singleton TaxApiService with
' the settings' memory id, private key, a seller client type and the base URL, then keeps its
' TaxApis for the other methods to call. The integer constructor loads the settings itself and
' requests a token at once. The settings-object constructor does not, so callers should call
' GetToken before inquiring or sending.
Imports Movadian.Dto
Imports Movadian.Enums
Imports Movadian.Interfaces
Imports Movadian.Services
Public Class TaxApi


    Private ReadOnly _api As ITaxApis
    Private ReadOnly _taxSetting As TaxSettingCls
    Sub New(taxSettingId As Integer)
        _taxSetting = New TaxSettingCls(taxSettingId, "")

        TaxApiService.Instance.Init(_taxSetting.Memory_Id,
                                    New SignatoryConfig(_taxSetting.Private_Key, Nothing),
                                    New NormalProperties(ClientType.SELLER, ""),
                                    _taxSetting.BaseUrl, Nothing, Nothing)

        _api = TaxApiService.Instance.TaxApis

        ' The Boolean result is not checked here.
        GetToken()
    End Sub

    Private uid, referenceNumber As String
    ''' <summary>
    ''' Takes ready-made settings and, unlike the id constructor, requests no token.
    ''' </summary>
    Sub New(taxSetting As TaxSettingCls)
        _taxSetting = taxSetting
        TaxApiService.Instance.Init(_taxSetting.Memory_Id,
                                    New SignatoryConfig(_taxSetting.Private_Key, Nothing),
                                    New NormalProperties(ClientType.SELLER, ""),
                                    _taxSetting.BaseUrl, Nothing, Nothing)

        _api = TaxApiService.Instance.TaxApis
    End Sub
    ''' <summary>
    ''' Runs a sample sequence in order: server information, then a token, then an inquiry for one
    ''' fixed reference id.
    ''' </summary>
    Sub RunAsync()
        '========== در صورتی که از دیتابیس شما به صورت خودکار در حال خواندن و یا نوشتن کلاینت آیدی هست
        _api.GetServerInformation()

        '========== درخواست توکن
        GetToken()

        '========== دریافت اطلاعات بر اساس رفرنس آیدی
        InquiryByReferenceId("662c8758-1ac2-4c74-842a-7153bdedf880")
    End Sub


    Public Sub GetServerInformation()
        Dim information = _api.GetServerInformation()
        Console.Write($"success load server information: {information.ToString()}")

    End Sub
    Public Function GetToken() As Boolean
        ' Server information is fetched before every token request, and its result is discarded.
        _api.GetServerInformation()
        Dim signInResponse = _api.RequestToken()
        ' Returns True only when a response arrives with a non-empty token; a Nothing response
        ' gives False.
        If signInResponse IsNot Nothing AndAlso signInResponse.Token.Length > 0 Then
            Return True
        Else
            Return False
        End If

    End Function
    Public Function InquiryByUid(uidMemoryList As List(Of UidAndFiscalId)) As List(Of InquiryResultModel)

        Return _api.InquiryByUidAndFiscalId(uidMemoryList)
    End Function

    Private Sub InquiryByReferenceId(refNumber As String)
        ' The single reference number is wrapped in a one-item list because the service call takes
        ' a batch.
        Dim InquiryByReferenceIdStr = _api.InquiryByReferenceId(New List(Of String)() From {refNumber})

        Console.WriteLine($"inquiry By Reference Id result: {String.Join(", ", InquiryByReferenceIdStr)}")
    End Sub

    Private Sub GetEconomicCodeInformation()

        Dim economicCodeInformation = _api.GetEconomicCodeInformation("23008675830001")

        Console.WriteLine("Economic Code Information: " + economicCodeInformation.NameTrade)
    End Sub
    Public Async Function SendInvoicesAsync(invoices As List(Of InvoiceDto), uid As List(Of InvoiceUidSerialModel)) As Task(Of HttpResponse(Of AsyncResponseModel))
        ' ConfigureAwait(False) keeps the continuation off the caller's context, and the service's
        ' response is returned unchanged.
        Dim InvoiceResponse = Await _api.SendInvoicesAsync(invoices, uid, Nothing).ConfigureAwait(False)


        Return InvoiceResponse
    End Function
End Class
