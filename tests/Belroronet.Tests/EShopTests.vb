Imports System.Net
Imports System.Net.Sockets
Imports System.Threading
Imports Belroro.net
Imports PelvaVel
Imports PelvaVel.MySqlServer

''' <summary>
''' The online shop's client (EShopApi) against a small HTTP endpoint the test serves on this
''' machine; the shop's address and keys come from the program settings in the test database.
''' </summary>
Public Class EShopTests
    Implements IDisposable

    Private ReadOnly Listener As New HttpListener
    Private ReadOnly Replies As New Dictionary(Of String, Func(Of HttpListenerRequest, String))
    Private ReadOnly OldUrl, OldKey, OldSecret As String

    Public Sub New()
        CustomCommand.R_DefaultConnection = BelroroSqlSetting.GetDefaultConnection(False)
        Dim probe As New TcpListener(IPAddress.Loopback, 0)
        probe.Start()
        Dim port = CType(probe.LocalEndpoint, IPEndPoint).Port
        probe.Stop()
        Listener.Prefixes.Add($"http://localhost:{port}/api/")
        Listener.Start()
        Dim worker As New Thread(AddressOf Serve) With {.IsBackground = True}
        worker.Start()
        OldUrl = MySetting.SqlGetSetting("eShop.ApiUrl", "", MySetting.SettingType.Global, Nothing)
        OldKey = MySetting.SqlGetSetting("eShop.ApiKey", "", MySetting.SettingType.Global, Nothing)
        OldSecret = MySetting.SqlGetSetting("eShop.SecretKey", "", MySetting.SettingType.Global, Nothing)
        MySetting.SqlSaveSetting("eShop.ApiUrl", $"http://localhost:{port}/api/", MySetting.SettingType.Global)
        MySetting.SqlSaveSetting("eShop.ApiKey", "key1", MySetting.SettingType.Global)
        MySetting.SqlSaveSetting("eShop.SecretKey", "secret1", MySetting.SettingType.Global)
    End Sub

    Private Sub Serve()
        While Listener.IsListening
            Dim ctx As HttpListenerContext
            Try
                ctx = Listener.GetContext()
            Catch
                Exit Sub
            End Try
            Dim path = ctx.Request.Url.AbsolutePath.Substring("/api/".Length)
            Dim body = If(Replies.ContainsKey(path), Replies(path)(ctx.Request), Nothing)
            ctx.Response.StatusCode = If(body Is Nothing, 404, 200)
            Dim bytes = Text.Encoding.UTF8.GetBytes(If(body, ""))
            ctx.Response.ContentType = "application/json"
            ctx.Response.OutputStream.Write(bytes, 0, bytes.Length)
            ctx.Response.Close()
        End While
    End Sub

    Private Shared Function ReadBody(r As HttpListenerRequest) As String
        Using sr As New IO.StreamReader(r.InputStream)
            Return sr.ReadToEnd()
        End Using
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        Listener.Stop()
        MySetting.SqlSaveSetting("eShop.ApiUrl", OldUrl, MySetting.SettingType.Global)
        MySetting.SqlSaveSetting("eShop.ApiKey", OldKey, MySetting.SettingType.Global)
        MySetting.SqlSaveSetting("eShop.SecretKey", OldSecret, MySetting.SettingType.Global)
    End Sub

    <Fact>
    Public Sub SignsInWithTheSettingKeysAndListsTheShopCategoriesWithTheToken()
        Replies("auth") = Function(r) If(ReadBody(r).Contains("""key1"""), "{""token"":""t-42"",""isValid"":true}", Nothing)
        Replies("ProductCategory") = Function(r) If(r.Headers("Authorization") = "Bearer t-42", "[{""AccountingId"":""7"",""Title"":""Tea"",""OrderNo"":2}]", Nothing)
        Dim categories = New EShopApi().CategoryList()
        Assert.Single(categories)
        Assert.Equal("7", categories(0).AccountingId)
        Assert.Equal("Tea", categories(0).Title)
    End Sub

    <Fact>
    Public Sub ARefusedSignInEndsInTheTokenException()
        Replies("auth") = Function(r) "{""token"":"""",""isValid"":false}"
        Assert.Throws(Of eShopNotGetTokenExecption)(Function() New EShopApi())
    End Sub

    <Fact>
    Public Sub ACouponIsAddedOnlyWhenTheShopAnswersWithTheAddDoneTitle()
        Replies("auth") = Function(r) "{""token"":""t-1"",""isValid"":true}"
        Replies("DiscountCoupen") = Function(r) "{""statusCode"":200,""statusTitle"":""DISCOUNT_COUPEN_ADD_DONE""}"
        Dim api As New EShopApi
        Assert.True(api.AddDiscountCoupen(New DiscountCoupenViewModel With {.Code = "OFF10"}).Result)
        Replies("DiscountCoupen") = Function(r) "{""statusCode"":200,""statusTitle"":""DISCOUNT_COUPEN_DUPLICATE""}"
        Assert.False(api.AddDiscountCoupen(New DiscountCoupenViewModel With {.Code = "OFF10"}).Result)
    End Sub
End Class
