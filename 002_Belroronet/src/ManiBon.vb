Imports Belroro.net.Converter
Imports System.Data.SqlClient
Imports System.Net.Http
Imports System.Net.Http.Headers
Imports Newtonsoft.Json
Imports PelvaVel
Imports PelvaVel.MySqlServer

Public Class ManiBon

    ' The service's address: the appSetting ManiBon.Url of the program's config, else the service's own.
    Private BaseAdress As String = If(Configuration.ConfigurationManager.AppSettings("ManiBon.Url"), "http://betaapi.manibon.ir/api/client/")
    Public SaveTransaction As Boolean = False
    ''' <summary>
    ''' Scale between local amounts and the service's units: outgoing prices are divided by it, and
    ''' returned balances and credits are multiplied by it.
    ''' </summary>
    Private _Ratio As Decimal
    ''' <summary>
    ''' Read from the server settings at each construction; it is sent unchanged as the whole
    ''' Authorization header value.
    ''' </summary>
    Private _AuthoriztionCode As String = MySetting.SqlGetSetting("Program.CRMAutorizeCode", "", MySetting.SettingType.Server, Nothing)
    Private _CostCode As Integer = MySetting.SqlGetSetting("Program.CostFactor", "0", MySetting.SettingType.Server, Nothing)
    Public UseCredit As Boolean
    Public Property CostCode As Integer
        Get
            Return _CostCode
        End Get
        Set(value As Integer)
            _CostCode = value
        End Set
    End Property

    Public Property AuthoriztionCode As String
        Get
            Return _AuthoriztionCode
        End Get
        Set(value As String)
            _AuthoriztionCode = value
        End Set
    End Property
    Public Property Ratio As Decimal
        Get
            Return _Ratio
        End Get
        Set(value As Decimal)
            _Ratio = value
        End Set
    End Property
    ''' <summary>
    ''' Its length picks the query parameter in AddTransaction: 11 characters send Cellphone, 16
    ''' send serialnumber.
    ''' </summary>
    Public ID As String 'CardNo
    Public IsMobile As Boolean = False
    Public Sub New()
        ' The setting text becomes the Decimal ratio; the default "1" leaves amounts unscaled.
        _Ratio = MySetting.SqlGetSetting("Program.RatioCRM", "1", MySetting.SettingType.Server, Nothing)
    End Sub
    ''' <summary>
    ''' Writes one addtransaction outcome through the stored procedure. Any exception is swallowed,
    ''' so a failed log never changes what AddTransaction returns.
    ''' </summary>
    Public Sub SaveTransactionLog(Invoice As InvoiceCls, Transaction As ManiBonResponse, Res As HttpResponseMessage)
        Using Cmd As New CustomCommand("StpCreateDiscountTransaction", Nothing, CommandType.StoredProcedure, Nothing, False, False, 0)
            Try
                Cmd.Parameters("@TransactionId", Transaction.transactionId,
                               "@TransactionDedicatedCredit", Transaction.transactionDedicatedCredit,
                               "@TotalDedicatedCredit", Transaction.totalDedicatedCredit,
                               "@FK_SerialInvoiceNo", Invoice.InvoiceSerial,
                               "@Err", Transaction.ResMessage, "@CardNo", ID,
                               "@SysDate", AppVar.TodayMiladiDate, "@SysShamsiDate", AppVar.TodayDate, "@InvoiceAmount", Transaction.InvoiceAmount, "@UseCredit", Transaction.UseCredit)

                Cmd.Execute(True)
            Catch ex As Exception

            End Try

        End Using
    End Sub

    ''' <summary>
    ''' Uses Converter.Settings, which is imported shared, so dates in the reply parse as UTC ISO
    ''' values.
    ''' </summary>
    Public Shared Function FromJson(json As String) As ManiBonResponse
        Return Newtonsoft.Json.JsonConvert.DeserializeObject(Of ManiBonResponse)(json, Settings)
    End Function


    ''' <summary>
    ''' Serial length picks the endpoint: 16 for serial number, 11 for cellphone. Any other length
    ''' returns -1 with no request. Failures show a message and also return -1.
    ''' </summary>
    Public Async Function GetBalance(Serial As String) As Task(Of Decimal)
        Dim ErrorMsg As Exception
        ' Declared As Object, so every member call on the client is late-bound.
        Dim Client As Object = New HttpClient
        Dim Res As HttpResponseMessage = New HttpResponseMessage
        Try

            Client.BaseAddress = New Uri(BaseAdress)

            Client.DefaultRequestHeaders.Accept.Clear()
            Client.DefaultRequestHeaders.Accept.Add(New MediaTypeWithQualityHeaderValue("application/json"))
            Dim ops As Object
            ops = Client.DefaultRequestHeaders.Add("Authorization", _AuthoriztionCode)
            If Len(Serial) = 16 Then
                ' An absolute URL is passed, so BaseAddress plays no part in resolving it.
                Res = Await Client.GetAsync($"{BaseAdress}GetbalanceWithSerialnumber?serialnumber={Serial}")

            ElseIf Len(Serial) = 11 Then
                Res = Await Client.GetAsync($"{BaseAdress}Getbalance?Cellphone={Serial}")

            Else
                Return -1

            End If
            Dim QueryCredit As String = Await Res.Content.ReadAsStringAsync

            If Res.IsSuccessStatusCode Then
                ' The body is a bare number scaled into local units, e.g. "10000" with ratio 10
                ' gives 100000.
                Return CType((Convert.ToDecimal(QueryCredit)) * _Ratio, Decimal)
            Else
                ' On a non-success status the raw response body is shown to the user.
                MyMsg.MyErrorMsgBox(QueryCredit, Nothing, "")
                Return -1
            End If

        Catch ex As Exception
            ErrorMsg = ex
            ' The exception is kept only in a local variable; the user sees the generic error
            ' resource and execution falls through to -1.
            MyMsg.MyErrorMsgBox(My.Resources.ErrTilte, Nothing, "")
        End Try

        Return -1

    End Function

    ''' <summary>
    ''' Returns 1 when the service accepts the transaction and 0 when it rejects it; both outcomes
    ''' are logged. Needs ID and UseCredit set beforehand.
    ''' </summary>
    Public Async Function AddTransaction(Invoice As InvoiceCls) As Task(Of Decimal)
        Dim Client As Object = New HttpClient
        Dim Res As HttpResponseMessage = New HttpResponseMessage
        Try


            Client.BaseAddress = New Uri(BaseAdress)
            Client.DefaultRequestHeaders.Accept.Clear()
            Client.DefaultRequestHeaders.Accept.Add(New MediaTypeWithQualityHeaderValue("application/json"))
            Dim ops As Object
            ops = Client.DefaultRequestHeaders.Add("Authorization", _AuthoriztionCode)
            If Len(ID) = 11 Then
                ' Price excludes the part of the invoice not covered by the card, in service
                ' units: 120000 total minus 20000 gives 100000, and /10 gives 10000. UseCredit is
                ' sent as "true" or "false".
                Res = Await Client.GetAsync($"{BaseAdress}addtransaction?Cellphone={ID}&Price={(Invoice.TotalAmount - Invoice.InvoiceAmountNoDiscountCard) / _Ratio}&usecredit={UseCredit.ToString.ToLower}") '100000/10=10000
            ElseIf Len(ID) = 16 Then
                Res = Await Client.GetAsync($"{BaseAdress}addtransaction?serialnumber={ID}&Price={(Invoice.TotalAmount - Invoice.InvoiceAmountNoDiscountCard) / _Ratio}&usecredit={UseCredit.ToString.ToLower}") '100000/10=10000
            End If


            Dim Read As String = Await Res.Content.ReadAsStringAsync
            ' A rejected call still gets an empty response object, so the log row can carry the
            ' service's body as its message.
            Dim Msg As ManiBonResponse = If(Res.IsSuccessStatusCode, FromJson(Read), New ManiBonResponse)
            Msg.UseCredit = UseCredit
            Msg.InvoiceAmount = (Invoice.TotalAmount - Invoice.InvoiceAmountNoDiscountCard) / _Ratio

            If Res.IsSuccessStatusCode Then
                ' Reverses the division applied to Price, bringing the credits back into local
                ' units before logging.
                Msg.totalDedicatedCredit = Msg.totalDedicatedCredit * _Ratio
                Msg.transactionDedicatedCredit = Msg.transactionDedicatedCredit * _Ratio
                Msg.ResMessage = My.Resources.TransactionSaveSuccessfully
                SaveTransactionLog(Invoice, Msg, Res)
                Return 1
            Else

                Msg.ResMessage = Read
                SaveTransactionLog(Invoice, Msg, Res)
                Return 0
            End If
        Catch ex As Exception
            ' False converts to 0, so an exception looks like a rejection to the caller but writes
            ' no log row.
            Return False
        End Try

    End Function

End Class
