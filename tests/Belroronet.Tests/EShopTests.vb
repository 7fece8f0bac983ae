Imports System.Net
Imports System.Net.Sockets
Imports System.Threading
Imports Belroro.net
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Grid
Imports PelvaVel
Imports PelvaVel.MySqlServer

''' <summary>
''' The online shop's client (EShopApi) against a small HTTP endpoint the test serves on this
''' machine; the shop's address and keys come from the program settings in the test database.
''' </summary>
Public Class EShopTests
    Implements IDisposable

    Private ReadOnly Listener As New HttpListener
    ''' <summary>
    ''' Maps the request path after "/api/" to a function that builds the reply body from the
    ''' request. A missing entry, or a function that returns Nothing, becomes a 404. Tests fill it
    ''' before the client calls.
    ''' </summary>
    Private ReadOnly Replies As New Dictionary(Of String, Func(Of HttpListenerRequest, String))
    ''' <summary>
    ''' Read before the constructor overwrites the three eShop settings, and written back in Dispose
    ''' so the test database keeps its own values.
    ''' </summary>
    Private ReadOnly OldUrl, OldKey, OldSecret As String

    Public Sub New()
        ' Set before any other call, because the user, settings and grid reads below all go
        ' through this connection.
        CustomCommand.R_DefaultConnection = BelroroSqlSetting.GetDefaultConnection(False)
        ' Saving an order as an invoice is the Admin user's job, as after a login.
        UserLoginManager.CreateDefaultUsersAndGroups()
        ' CreateDefaultUsersAndGroups runs first so the Admin id looked up here exists.
        AppVar.CurrentUser = UsermanagerCls.GetUser(UserLoginManager._AdminUserId(), Nothing)
        UserLoginManager.ReadDefaultUsersAndGroups()
        PublicTools.SetCalture()
        ' Binding to port 0 lets the system pick a free port. It is read and the probe stopped so
        ' the HttpListener can take the same port.
        Dim probe As New TcpListener(IPAddress.Loopback, 0)
        probe.Start()
        Dim port = CType(probe.LocalEndpoint, IPEndPoint).Port
        probe.Stop()
        ' The same address is saved as eShop.ApiUrl below, so every client request lands here.
        ' Under it, "/api/auth" is the sign-in path.
        Listener.Prefixes.Add($"http://localhost:{port}/api/")
        Listener.Start()
        ' A background thread does not keep the test process alive if Dispose is never reached.
        Dim worker As New Thread(AddressOf Serve) With {.IsBackground = True}
        worker.Start()
        ' An absent setting reads as "", and Dispose saves that back.
        OldUrl = MySetting.SqlGetSetting("eShop.ApiUrl", "", MySetting.SettingType.Global, Nothing)
        OldKey = MySetting.SqlGetSetting("eShop.ApiKey", "", MySetting.SettingType.Global, Nothing)
        OldSecret = MySetting.SqlGetSetting("eShop.SecretKey", "", MySetting.SettingType.Global, Nothing)
        MySetting.SqlSaveSetting("eShop.ApiUrl", $"http://localhost:{port}/api/", MySetting.SettingType.Global)
        ' The first test's auth reply answers only when the request body holds "key1", which
        ' proves this setting is what the client sends.
        MySetting.SqlSaveSetting("eShop.ApiKey", "key1", MySetting.SettingType.Global)
        MySetting.SqlSaveSetting("eShop.SecretKey", "secret1", MySetting.SettingType.Global)
    End Sub

    ''' <summary>
    ''' Handles one request at a time until the listener stops. GetContext blocks, and it throws
    ''' once Stop is called, so the loop ends through the Catch rather than the While test.
    ''' </summary>
    Private Sub Serve()
        While Listener.IsListening
            Dim ctx As HttpListenerContext
            Try
                ctx = Listener.GetContext()
            Catch
                Exit Sub
            End Try
            ' For example, "/api/Invoice/GetByInvoiceId?InvoiceId=x" gives
            ' "Invoice/GetByInvoiceId", because AbsolutePath leaves out the query string.
            Dim path = ctx.Request.Url.AbsolutePath.Substring("/api/".Length)
            ' A handler may answer the text "null", as GetByInvoiceId does for another id. That is
            ' still a 200 with a JSON null, unlike Nothing, which gives a 404.
            Dim body = If(Replies.ContainsKey(path), Replies(path)(ctx.Request), Nothing)
            ctx.Response.StatusCode = If(body Is Nothing, 404, 200)
            ' A 404 goes out with an empty body.
            Dim bytes = Text.Encoding.UTF8.GetBytes(If(body, ""))
            ctx.Response.ContentType = "application/json"
            ctx.Response.OutputStream.Write(bytes, 0, bytes.Length)
            ctx.Response.Close()
        End While
    End Sub

    ''' <summary>
    ''' Request bodies can be read once, so each handler calls this at most once per request.
    ''' </summary>
    Private Shared Function ReadBody(r As HttpListenerRequest) As String
        Using sr As New IO.StreamReader(r.InputStream)
            Return sr.ReadToEnd()
        End Using
    End Function

    ''' <summary>
    ''' xUnit makes a new instance per test and disposes it afterwards, so each test gets its own
    ''' listener and port and leaves the settings restored.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        Listener.Stop()
        MySetting.SqlSaveSetting("eShop.ApiUrl", OldUrl, MySetting.SettingType.Global)
        MySetting.SqlSaveSetting("eShop.ApiKey", OldKey, MySetting.SettingType.Global)
        MySetting.SqlSaveSetting("eShop.SecretKey", OldSecret, MySetting.SettingType.Global)
    End Sub

    ''' <summary>
    ''' The token comes only when the quoted key was sent, and the categories come only with that
    ''' token as a Bearer header. A list therefore proves both the sign-in and the token's use. Any
    ''' mismatch gives a 404.
    ''' </summary>
    <Fact>
    Public Sub SignsInWithTheSettingKeysAndListsTheShopCategoriesWithTheToken()
        Replies("auth") = Function(r) If(ReadBody(r).Contains("""key1"""), "{""token"":""t-42"",""isValid"":true}", Nothing)
        Replies("ProductCategory") = Function(r) If(r.Headers("Authorization") = "Bearer t-42", "[{""AccountingId"":""7"",""Title"":""Tea"",""OrderNo"":2}]", Nothing)
        ' Creating EShopApi signs in, as the next test shows by the constructor itself throwing.
        Dim categories = New EShopApi().CategoryList()
        Assert.Single(categories)
        Assert.Equal("7", categories(0).AccountingId)
        Assert.Equal("Tea", categories(0).Title)
    End Sub

    <Fact>
    Public Sub ARefusedSignInEndsInTheTokenException()
        ' A reply with isValid false and an empty token is a refusal.
        Replies("auth") = Function(r) "{""token"":"""",""isValid"":false}"
        Assert.Throws(Of eShopNotGetTokenExecption)(Function() New EShopApi())
    End Sub

    <Fact>
    Public Sub ACouponIsAddedOnlyWhenTheShopAnswersWithTheAddDoneTitle()
        Replies("auth") = Function(r) "{""token"":""t-1"",""isValid"":true}"
        ' Both answers carry statusCode 200, so only statusTitle decides the result.
        ' DISCOUNT_COUPEN_ADD_DONE gives True and DISCOUNT_COUPEN_DUPLICATE gives False.
        Replies("DiscountCoupen") = Function(r) "{""statusCode"":200,""statusTitle"":""DISCOUNT_COUPEN_ADD_DONE""}"
        Dim api As New EShopApi
        Assert.True(api.AddDiscountCoupen(New DiscountCoupenViewModel With {.Code = "OFF10"}).Result)
        ' The reply is swapped on the same api object, so no second sign-in takes place.
        Replies("DiscountCoupen") = Function(r) "{""statusCode"":200,""statusTitle"":""DISCOUNT_COUPEN_DUPLICATE""}"
        Assert.False(api.AddDiscountCoupen(New DiscountCoupenViewModel With {.Code = "OFF10"}).Result)
    End Sub

    Private Shared Function Sql(ByVal Text As String, ByVal ParamArray Pairs As Object()) As Object
        Using Cmd As New CustomCommand(Text, Nothing, CommandType.Text)
            If Pairs.Length > 0 Then Cmd.Parameters(Pairs)
            Return Cmd.ExecuteScalar()
        End Using
    End Function

    ''' <summary>The rows of a list of the shop's menu, through its grid info as the list forms run it.</summary>
    Private Shared Function GridRows(ByVal RefName As String) As DataTable
        ' The grid info of RefName names a stored procedure. Fill returns its whole table, which
        ' the tests filter with DataTable.Select.
        Using Cmd As New CustomCommand(New GridInfosManager(RefName, Nothing).DefaultGridInfo().STPName, Nothing, CommandType.StoredProcedure)
            Return Cmd.Fill()
        End Using
    End Function

    ''' <summary>
    ''' For tests that do not check the sign-in itself. It must run before an EShopApi or a service
    ''' that signs in is made.
    ''' </summary>
    Private Sub SignIn()
        Replies("auth") = Function(r) "{""token"":""t-1"",""isValid"":true}"
    End Sub

    ''' <summary>A person with a mobile number in the phone book; returns its account code.</summary>
    Private Shared Function NewPerson(ByVal Title As String, ByVal Mobile As String) As Integer
        ' Four inserts in order: an account, a phone book contact, the contact's number, and the
        ' person joining account and contact. The number is what the suggestion-by-mobile test
        ' finds.
        Dim Account = CInt(Sql("insert into CodeMNGDWNTbl (FK_AccountSysCode0, Title) values (1, @T) returning AccountSysCode", "@T", Title))
        Dim Contact = CInt(Sql("insert into TelBook (Name) values (@T) returning ID", "@T", Title))
        Sql("insert into TelBookNumberTbl (FK_TelBookID, TelNo, TelNoType) values (@C, @M, 2)", "@C", Contact, "@M", Mobile)
        Sql("insert into PersonTbl (FK_AccountSysCode, ContactId) values (@A, @C)", "@A", Account, "@C", Contact)
        Return Account
    End Function

    ''' <summary>
    ''' Sync (the settings form's start button and the main window's timer, through GalnenoAutoSync):
    ''' a goods group added in the program is queued, listed as not sent, sent to the shop, and then
    ''' leaves the queue for the list of sent data.
    ''' </summary>
    <Fact>
    Public Sub SyncSendsAQueuedGroupAndMovesItToTheSentList()
        ' A GUID in "N" form is only hex digits, so the title is unique in the shared database and
        ' needs no quote escaping in the Select filter.
        Dim Title = "group " & Guid.NewGuid().ToString("N")
        Dim Group = CInt(Sql("insert into stockGroup3Tbl (GroupName) values (@T) returning GroupId", "@T", Title))
        ' No queue call is made, so the insert alone must put the group in the not-sent list.
        Assert.Single(GridRows("eShopNotSendDat").Select($"EntityName = 'StockGroup3' AND EntityId = {Group} AND EntityTitle = '{Title}'"))
        ' The handler runs on the listener thread while the assertions run on this one.
        Dim sent As New Concurrent.ConcurrentBag(Of String)
        SignIn()
        Replies("ProductGroup3") = Function(r)
                                       sent.Add(ReadBody(r))
                                       Return "{""statusCode"":200,""statusTitle"":""PRODUCT_GROUP3_ADD_DONE""}"
                                   End Function
        ' Only the StockGroup3 engine runs, so no other queued entity is sent.
        Dim sync As New GalnenoAutoSync(New List(Of ISyncEngine) From {New Sync_StockGroup3})
        Assert.True(sync.Sync().Result)
        ' AccountingId is matched as a bare number, for example "AccountingId":57, not as a quoted
        ' string.
        Assert.Contains(sent, Function(b) b.Contains(Title) AndAlso b.Contains($"""AccountingId"":{Group}"))
        ' The queue row is gone and the sent list has one row for the group, so a row is moved,
        ' not copied.
        Assert.Equal(0, CInt(Sql("select count(*) from AutoSync where EntityName = 'StockGroup3' and EntityId = @G", "@G", Group)))
        Assert.Single(GridRows("eShopSentData").Select($"EntityName = 'StockGroup3' AND EntityId = {Group}"))
    End Sub

    <Fact>
    Public Sub AChangeTheShopRefusesStaysQueued()
        Dim Group = CInt(Sql("insert into stockGroup3Tbl (GroupName) values (@T) returning GroupId", "@T", "group " & Guid.NewGuid().ToString("N")))
        SignIn()
        Replies("ProductGroup3") = Function(r) "{""statusCode"":400,""statusTitle"":""PRODUCT_GROUP3_INVALID""}"
        ' Sync still reports True when the shop refuses an item. The refusal shows only in the
        ' queue row staying and the sent list lacking it.
        Assert.True(New GalnenoAutoSync(New List(Of ISyncEngine) From {New Sync_StockGroup3}).Sync().Result)
        Assert.Equal(1, CInt(Sql("select count(*) from AutoSync where EntityName = 'StockGroup3' and EntityId = @G", "@G", Group)))
        Assert.Empty(GridRows("eShopSentData").Select($"EntityName = 'StockGroup3' AND EntityId = {Group}"))
    End Sub

    ''' <summary>A good changed twice waits once in the queue; deleting it leaves only the delete to send.</summary>
    <Fact>
    Public Sub AChangedGoodIsQueuedOnceAndItsDeleteReplacesTheUpdate()
        Dim Good = CInt(Sql("insert into StockTbl (Title, FstUnit) values (@T, 'pc') returning GoodSysCode", "@T", "good " & Guid.NewGuid().ToString("N")))
        Sql("update StockTbl set SalePrice1 = 10 where GoodSysCode = @G", "@G", Good)
        Sql("update StockTbl set SalePrice1 = 20 where GoodSysCode = @G", "@G", Good)
        ' Counts queue rows of this good for one action title.
        Dim Queued = Function(Action As String) CInt(Sql("select count(*) from AutoSync where EntityName = 'Stock' and EntityId = @G and ActionTitle = @A", "@G", Good, "@A", Action))
        Assert.Equal(1, Queued("update"))
        ' Two updates left one "update" row, and the delete removes it and leaves a single
        ' "delete" row.
        Sql("delete from StockTbl where GoodSysCode = @G", "@G", Good)
        Assert.Equal(0, Queued("update"))
        Assert.Equal(1, Queued("delete"))
    End Sub

    ''' <summary>The list of not downloaded orders with one row selected, as eShopInviceListForm shows it.</summary>
    Private Shared Function SelectedOrder(ByVal InvoiceId As String) As GridView
        ' The view is set as MainView before DataSource, so it binds the one-row list, and
        ' SelectRow(0) marks the order the service reads.
        Dim Grid As New GridControl
        Dim View As New GridView(Grid)
        Grid.MainView = View
        Grid.DataSource = New List(Of InvoiceAccountingListViewModel) From {New InvoiceAccountingListViewModel With {.invoiceId = InvoiceId}}
        View.SelectRow(0)
        Return View
    End Function

    ''' <summary>
    ''' Orders download (eShopInviceListForm's save): the selected order is read from the shop, saved as
    ''' a temporary sale of its customer with its rows, and marked downloaded in the shop.
    ''' </summary>
    <Fact>
    Public Sub AnOrderIsSavedAsASaleAndMarkedDownloaded()
        ' Tag serves as the order id, the saved sale's ShopToken, and part of names and the
        ' mobile.
        Dim Tag = Guid.NewGuid().ToString("N")
        ' "0912" plus seven hex characters makes an 11-character mobile.
        Dim Account = NewPerson("buyer " & Tag, "0912" & Tag.Substring(0, 7))
        Dim Good = CInt(Sql("insert into StockTbl (Title, FstUnit) values (@T, 'pc') returning GoodSysCode", "@T", "good " & Tag))
        Dim marked As New Concurrent.ConcurrentBag(Of String)
        SignIn()
        ' For another id the reply is JSON null. The order names Account as customer, "Sara" and
        ' "K" as the delivery name, and one product row of Good with quantity 2 at fee 500.
        Replies("Invoice/GetByInvoiceId") = Function(r) If(r.QueryString("InvoiceId") <> Tag, "null",
            "{""invoice"":{""invoiceId"":""" & Tag & """,""invoiceDate"":""2026-03-21T10:00:00"",""accountAccountingId"":" & Account & ",""comment"":""web"",""detailCount"":1," &
            """address"":{""firstname"":""Sara"",""lastname"":""K"",""phone"":""09120000000"",""provinceTitle"":""P"",""cityTitle"":""C"",""postalAddress"":""Street 1"",""postalCode"":""123"",""plateNo"":""4"",""unitNo"":""5""}}," &
            """products"":[{""accountingId"":" & Good & ",""product"":{""title"":""x""},""quantity"":2,""fee"":500,""unit"":""pc"",""unitRate"":1,""discountPercent"":0,""taX1Percent"":0.09,""taX2Percent"":0.01}]}")
        ' The marking body must hold the order id and "IsDownload":true.
        Replies("Invoice/SetDownloadStatus") = Function(r)
                                                   marked.Add(ReadBody(r))
                                                   Return "{""statusCode"":200,""statusTitle"":""INVOICE_DOWNLOADSTATUS_UPDATE_DONE""}"
                                               End Function
        Dim Service As New eShopInvoiceService(SelectedOrder(Tag))
        ' Off the test thread, which the grid gave a Windows Forms context that nothing pumps.
        Assert.True(Task.Run(Function() Service.SaveInvoice()).Result)
        ' ShopToken carries the shop's order id, which ties the saved sale to the order.
        Dim Serial = CInt(Sql("select InvoiceSerialNo from InvoiceTbl where ShopToken = @T", "@T", Tag))
        Dim Sale As New InvoiceCls(Serial, 0)
        Assert.Equal(InvoiceCls.InvoiveTypeCST.Sell2, Sale.Type)
        Assert.Equal(Account, Sale.FK_AccountSysCode)
        ' firstname and lastname joined with one space give "Sara K".
        Assert.Equal("Sara K", Sale.DeliverName)
        Assert.Single(Sale.InvoiceBody.Rows)
        Assert.Equal(Good, CInt(Sale.InvoiceBody.Rows(0)("GoodSysCode")))
        Assert.Contains(marked, Function(b) b.Contains(Tag) AndAlso b.Contains("""IsDownload"":true"))
    End Sub

    <Fact>
    Public Sub AnOrderSavedBeforeIsOnlyMarkedDownloaded()
        Dim Tag = Guid.NewGuid().ToString("N")
        ' A sale with this ShopToken already exists, and no GetByInvoiceId reply is set. The order
        ' is not read again, the row count stays 1, and only the marking call goes out.
        Sql("insert into InvoiceTbl (Type, InvoiceDate, ShopToken) values (1, '1405/01/01', @T)", "@T", Tag)
        Dim marked As New Concurrent.ConcurrentBag(Of String)
        SignIn()
        Replies("Invoice/SetDownloadStatus") = Function(r)
                                                   marked.Add(ReadBody(r))
                                                   Return "{""statusCode"":200,""statusTitle"":""INVOICE_DOWNLOADSTATUS_UPDATE_DONE""}"
                                               End Function
        Dim Service As New eShopInvoiceService(SelectedOrder(Tag))
        Assert.True(Task.Run(Function() Service.SaveInvoice()).Result)
        Assert.Equal(1, CInt(Sql("select count(*) from InvoiceTbl where ShopToken = @T", "@T", Tag)))
        Assert.Contains(marked, Function(b) b.Contains(Tag))
    End Sub

    <Fact>
    Public Sub AnOrderTheShopDoesNotMarkDownloadedIsNotReportedSaved()
        Dim Tag = Guid.NewGuid().ToString("N")
        Sql("insert into InvoiceTbl (Type, InvoiceDate, ShopToken) values (1, '1405/01/01', @T)", "@T", Tag)
        SignIn()
        ' The sale exists locally, but the shop's 404 to the marking call makes SaveInvoice report
        ' False.
        Replies("Invoice/SetDownloadStatus") = Function(r) "{""statusCode"":404,""statusTitle"":""INVOICE_NOT_FOUND""}"
        Dim Service As New eShopInvoiceService(SelectedOrder(Tag))
        Assert.False(Task.Run(Function() Service.SaveInvoice()).Result)
    End Sub

    ''' <summary>
    ''' eShop customers (eShopPersonListForm's register button): a person of the list is added to the
    ''' shop with its mobile, and keeps the account id the shop gave it.
    ''' </summary>
    <Fact>
    Public Sub APersonIsRegisteredInTheShopAndKeepsItsShopId()
        Dim Tag = Guid.NewGuid().ToString("N")
        Dim Mobile = "0935" & Tag.Substring(0, 7)
        Dim Account = NewPerson("person " & Tag, Mobile)
        ' The row comes from the same list the register button works from, found by the new
        ' account.
        Dim Row = GridRows("eShopUsersList").Select("FK_AccountSysCode = " & Account).Single()
        SignIn()
        ' The reply is given only when the body carries this person's mobile, and its responseId
        ' is what must land in PersonTbl.eShopId.
        Replies("Account/AddOne") = Function(r) If(ReadBody(r).Contains(Mobile), "{""statusCode"":200,""statusTitle"":""ACCOUNT_ADD_DONE"",""responseId"":""u-" & Tag & """}", Nothing)
        Dim Service As New eShopUserService(Account)
        ' A person with no shop link reads as "" here, while the column itself is DBNull.
        Assert.Equal("", Service.shopId)
        Assert.True(Service.AddUser(Row).Result)
        Assert.Equal("u-" & Tag, CStr(Sql("select eShopId from PersonTbl where FK_AccountSysCode = @A", "@A", Account)))
    End Sub

    <Fact>
    Public Sub ARegistrationTheShopRefusesThrowsAndLeavesThePersonUnlinked()
        Dim Tag = Guid.NewGuid().ToString("N")
        Dim Account = NewPerson("person " & Tag, "0936" & Tag.Substring(0, 7))
        Dim Row = GridRows("eShopUsersList").Select("FK_AccountSysCode = " & Account).Single()
        SignIn()
        Replies("Account/AddOne") = Function(r) "{""statusCode"":409,""statusTitle"":""ACCOUNT_PHONE_DUPLICATE"",""description"":""taken""}"
        Dim Service As New eShopUserService(Account)
        ' The Task faults, and Wait wraps the exception in an AggregateException, so the service's
        ' own exception is its InnerException.
        Dim ex = Assert.ThrowsAny(Of Exception)(Sub() Service.AddUser(Row).Wait())
        Assert.IsType(Of eShopAddUserExecption)(ex.InnerException)
        ' On refusal nothing is written, so eShopId stays DBNull.
        Assert.True(IsDBNull(Sql("select eShopId from PersonTbl where FK_AccountSysCode = @A", "@A", Account)))
    End Sub

    ''' <summary>
    ''' New shop users (eShopNewUserListForm): the person suggested by the user's mobile is linked to
    ''' the shop account once the shop takes the accounting data.
    ''' </summary>
    <Fact>
    Public Sub ANewShopUserIsLinkedToThePersonOfItsMobile()
        Dim Tag = Guid.NewGuid().ToString("N")
        Dim Mobile = "0937" & Tag.Substring(0, 7)
        Dim Account = NewPerson("person " & Tag, Mobile)
        ' The person is found through the mobile that NewPerson stored in the phone book.
        Dim Suggested = eShopUserService.GetSuggestionAccountSysCodeByMobile(Mobile)
        Assert.Equal(Account, Suggested)
        SignIn()
        ' The reply is given only when the body carries this account as a bare-number
        ' AccountingId.
        Replies("AccountModify/AccountingData") = Function(r) If(ReadBody(r).Contains($"""AccountingId"":{Account}"), "{""statusCode"":200,""statusTitle"":""ACCOUNT_MODIFY_DONE""}", Nothing)
        Dim Service As New eShopUserService(Suggested)
        ' The shop user's id becomes the person's eShopId once the shop takes the data.
        Service.user = New UserViewModel With {.id = "n-" & Tag, .phone = Mobile}
        Assert.True(Service.SetUserAccountSysCode().Result)
        Assert.Equal("n-" & Tag, CStr(Sql("select eShopId from PersonTbl where FK_AccountSysCode = @A", "@A", Account)))
    End Sub

    ''' <summary>
    ''' Goods to the shop (Sync_StockRange through EShopApi.AddGoodRange): a queued good with a
    ''' category goes in the list request, and the ids the shop answers take its queue row out.
    ''' </summary>
    <Fact>
    Public Sub QueuedGoodsGoToTheShopAndLeaveTheQueue()
        Dim Category = CInt(Sql("insert into GoodsCategoryTBL (Title) values (@T) returning ID", "@T", "category " & Guid.NewGuid().ToString("N")))
        Dim Title = "good " & Guid.NewGuid().ToString("N")
        ' The good is given a category, which the summary ties to its going in the list request.
        Dim Good = CInt(Sql("insert into StockTbl (Title, FstUnit, CategoryID) values (@T, 'pc', @C) returning GoodSysCode", "@T", Title, "@C", Category))
        Dim sent As New Concurrent.ConcurrentBag(Of String)
        SignIn()
        Replies("Product/AddListByAccountingIds") = Function(r)
                                                         sent.Add(ReadBody(r))
                                                         ' requestId carries the good's id as a string. The
                                                         ' ids in this answer decide which queue rows are
                                                         ' removed.
                                                         Return $"[{{""statusCode"":200,""statusTitle"":""PRODUCT_ADD_LIST_ACCOUNTINGID_DONE"",""requestId"":""{Good}""}}]"
                                                     End Function
        Assert.True(New GalnenoAutoSync(New List(Of ISyncEngine) From {New Sync_StockRange}).Sync().Result)
        Assert.Contains(sent, Function(b) b.Contains(Title))
        Assert.Equal(0, CInt(Sql("select count(*) from AutoSync where EntityName = 'Stock' and EntityId = @G", "@G", Good)))
    End Sub

    ''' <summary>
    ''' A call the shop refuses (activating a good it does not have) is listed in the shop's error
    ''' list (LogsReportForm's grid); that list's delete leaves the user log's log-ins.
    ''' </summary>
    <Fact>
    Public Sub ARefusedCallIsInTheShopsErrorListWhoseDeleteLeavesTheLogIns()
        SignIn()
        Replies("Product/ChangeActiveStatusByAccountingId") = Function(r) "{""statusCode"":404,""statusTitle"":""PRODUCT_NOT_FOUND""}"
        ' A random id in 100000–899999 stands for a good the shop does not have.
        Dim Good = New Random().Next(100000, 900000)
        Assert.False(New EShopApi().GoodChangeActiveStatus(Good, True).Result)
        ' ":{Good}," matches the id as a JSON value followed by another field in the logged
        ' request.
        Assert.Single(GridRows("LogsReport").Select($"Action = 'GoodChangeActiveStatus' AND StatusTitle = 'PRODUCT_NOT_FOUND' AND RequestData LIKE '%:{Good},%'"))
        ' Makes sure at least one log-in is counted before the delete.
        LogCls.AddUserLogin()
        Dim LogIns = CInt(Sql("select count(*) from UserLogs where Action = @A", "@A", LogCls.CSTLogAction.UserLogin))
        Using Cmd As New CustomCommand("Delete logs", Nothing, CommandType.Text)
            Cmd.Execute()
        End Using
        ' The error list is empty after the delete, while the log-in count is unchanged.
        Assert.Empty(GridRows("LogsReport").Rows)
        Assert.Equal(LogIns, CInt(Sql("select count(*) from UserLogs where Action = @A", "@A", LogCls.CSTLogAction.UserLogin)))
    End Sub
End Class
