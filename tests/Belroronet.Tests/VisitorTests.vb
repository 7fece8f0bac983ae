Imports Belroro.net
Imports PelvaVel
Imports PelvaVel.MySqlServer

''' <summary>
''' The visitor Android sync (DataProvider and the service client VisitorAppSetting.MS, as
''' VisitorAppSetting joins them), the visits and the map, against the SQL Server stand-in and the
''' visitor service stand-in that the program's setting names (127.0.0.1:8091).
''' </summary>
Public Class VisitorTests

    Public Sub New()
        CustomCommand.R_DefaultConnection = BelroroSqlSetting.GetDefaultConnection(False)
        AppVar.CurrentUser = UsermanagerCls.Users.SystemStartUpUser
    End Sub

    ''' <summary>The program's service client (late bound: the test project has no reference to
    ''' System.Web.Services, which its base class lives in).</summary>
    Private Shared ReadOnly Property Service As Object
        Get
            Return GetType(VisitorAppSetting).GetField("MS").GetValue(Nothing)
        End Get
    End Property

    Private Shared Function Scalar(Sql As String, ParamArray Args() As Object) As Object
        Using Cmd As New CustomCommand(Sql, Nothing, CommandType.Text)
            If Args.Length > 0 Then Cmd.Parameters(Args)
            Return Cmd.ExecuteScalar()
        End Using
    End Function

    Private Shared Function NewGood() As Integer
        Return CInt(Scalar("insert into StockTbl (Title) values (@Title) returning GoodSysCode", "Title", "visitor good " & Guid.NewGuid().ToString("N")))
    End Function

    Private Shared Function NewPerson(Kind As Integer) As Integer
        Dim Group = CInt(Scalar("select min(AccountSysCode0) from CodeMNGUPTbl"))
        Dim Code = CInt(Scalar("insert into CodeMNGDWNTbl (FK_AccountSysCode0, Title) values (@G, @Title) returning AccountSysCode", "G", Group, "Title", "visitor person " & Guid.NewGuid().ToString("N")))
        Scalar("insert into PersonTbl (FK_AccountSysCode, PersonKind) values (@Code, @Kind)", "Code", Code, "Kind", Kind)
        Return Code
    End Function

    Private Shared Function Codes(DT As DataTable, Column As String) As List(Of Integer)
        Return DT.Rows.Cast(Of DataRow).Select(Function(R) CInt(R(Column))).ToList()
    End Function

    Private Const Flags = Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic

    ''' <summary>
    ''' Points the program's service client at a local endpoint that answers every call with "ok"
    ''' (the calls named in Refused with "0") and keeps what it was sent, and closes the message
    ''' boxes the window shows; Dispose puts the client back.
    ''' </summary>
    Private Class OkService
        Implements IDisposable
        Public ReadOnly Requests As New List(Of String)
        Private ReadOnly Listener As New Net.HttpListener
        Private ReadOnly OldUrl As String = Service.Url
        Private ReadOnly OldCheck As String = Configuration.ConfigurationManager.AppSettings("InternetCheck.Url")
        Private ReadOnly CloseBoxes As New Threading.Timer(Sub()
                                                               For Each Box In Windows.Forms.Application.OpenForms.Cast(Of Windows.Forms.Form).Where(Function(F) F.GetType().Name.Contains("MessageBox")).ToList()
                                                                   Box.BeginInvoke(New Action(AddressOf Box.Close))
                                                               Next
                                                           End Sub, Nothing, 2000, 1000)

        Private ReadOnly Refused As String()

        Public Sub New(ParamArray Refused As String())
            Me.Refused = Refused
            Dim Probe As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
            Probe.Start()
            Dim Port = CType(Probe.LocalEndpoint, Net.IPEndPoint).Port
            Probe.Stop()
            Listener.Prefixes.Add($"http://127.0.0.1:{Port}/")
            Listener.Start()
            Dim Worker As New Threading.Thread(AddressOf Serve) With {.IsBackground = True}
            Worker.Start()
            Service.Url = $"http://127.0.0.1:{Port}/BelroroService.svc"
            ' The internet check reads its address from the settings, which the test host does not
            ' load: this endpoint answers it too.
            GetType(Specialized.NameObjectCollectionBase).GetProperty("IsReadOnly", Flags).SetValue(Configuration.ConfigurationManager.AppSettings, False)
            Configuration.ConfigurationManager.AppSettings("InternetCheck.Url") = Service.Url
        End Sub

        Private Sub Serve()
            While Listener.IsListening
                Try
                    Dim Ctx = Listener.GetContext()
                    Dim Op = If(Ctx.Request.Headers("SOAPAction"), "").Trim(""""c).Split("/"c).Last()
                    Using Reader As New IO.StreamReader(Ctx.Request.InputStream)
                        SyncLock Requests
                            Requests.Add(Reader.ReadToEnd())
                        End SyncLock
                    End Using
                    Dim Bytes = Text.Encoding.UTF8.GetBytes($"<s:Envelope xmlns:s=""http://schemas.xmlsoap.org/soap/envelope/""><s:Body><{Op}Response xmlns=""http://tempuri.org/""><{Op}Result>{If(Refused.Contains(Op), "0", "ok")}</{Op}Result></{Op}Response></s:Body></s:Envelope>")
                    Ctx.Response.ContentType = "text/xml; charset=utf-8"
                    Ctx.Response.OutputStream.Write(Bytes, 0, Bytes.Length)
                    Ctx.Response.Close()
                Catch
                    Exit While
                End Try
            End While
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            CloseBoxes.Dispose()
            Service.Url = OldUrl
            Configuration.ConfigurationManager.AppSettings("InternetCheck.Url") = OldCheck
            Listener.Close()
        End Sub
    End Class

    ''' <summary>
    ''' Goods to the service: a new good is listed as changed, the service takes the block ("1"),
    ''' the confirmation clears it, and an edit lists it again.
    ''' </summary>
    <Fact>
    Public Sub ChangedGoodsGoToTheServiceOnceUntilEditedAgain()
        Dim Good = NewGood()
        Try
            Dim DT = DataProvider.Stock_GetAll()
            Assert.Contains(Good, Codes(DT, "GoodSysCode"))
            DT = DataProvider.Stock_OneRow(Good)
            DT.TableName = "Stock"
            Assert.Equal("1", Service.Stock_Update_WithoutDeleteV3(DT, VisitorAppSetting.DongleCode, DT.Rows.Count, True))
            DataProvider.Stock_UpdateConfirm(DT)
            Assert.DoesNotContain(Good, Codes(DataProvider.Stock_GetAll(), "GoodSysCode"))
            Scalar("update StockTbl set Comment = 'edited' where GoodSysCode = @G", "G", Good)
            Assert.Contains(Good, Codes(DataProvider.Stock_GetAll(), "GoodSysCode"))
        Finally
            Scalar("delete from StockTbl where GoodSysCode = @G", "G", Good)
        End Try
    End Sub

    ''' <summary>
    ''' A deleted good waits to be deleted on the service until the delete is confirmed.
    ''' </summary>
    <Fact>
    Public Sub DeletedGoodWaitsUntilTheServiceDeletesIt()
        Dim Good = NewGood()
        Scalar("delete from StockTbl where GoodSysCode = @G", "G", Good)
        Dim DT = DataProvider.Stock_Deleted()
        Assert.Contains(Good, Codes(DT, "GoodSysCode"))
        DT.TableName = "StockDelete"
        Assert.Equal("ok", Service.Stock_Delete(DT, VisitorAppSetting.DongleCode))
        DataProvider.Stock_DeletedConfirm(DT)
        Assert.DoesNotContain(Good, Codes(DataProvider.Stock_Deleted(), "GoodSysCode"))
    End Sub

    ''' <summary>
    ''' Persons to the service: a changed person is sent, "ok" confirms it, and it stays listed
    ''' one by one (for a customer a visitor made) with its account title.
    ''' </summary>
    <Fact>
    Public Sub ChangedPersonsGoToTheServiceAndAreConfirmed()
        Dim Person = NewPerson(5)
        Try
            Dim DT = DataProvider.Person_OnePerson(Person)
            Assert.Equal(1, DT.Rows.Count)
            Assert.Contains(Person, Codes(DataProvider.Person_GetAll(), "FK_AccountSysCode"))
            DT.TableName = "Person"
            Assert.Equal("ok", Service.Person_Update_WithoutDeleteV2(DT, VisitorAppSetting.DongleCode))
            DataProvider.Person_UpdateConfirm(DT)
            Assert.DoesNotContain(Person, Codes(DataProvider.Person_GetAll(), "FK_AccountSysCode"))
            Assert.Equal(1, DataProvider.Person_OnePerson(Person).Rows.Count)
        Finally
            Scalar("delete from CodeMNGDWNTbl where AccountSysCode = @P", "P", Person)
        End Try
        ' The deleted account waits to be deleted on the service.
        Assert.Contains(Person, Codes(DataProvider.CodeMNGDWN_Deleted(), "AccountSysCode"))
    End Sub

    ''' <summary>
    ''' A person batch the service refuses, on the first send and on the retry, stays waiting to be
    ''' sent and is listed among the errors.
    ''' </summary>
    <Fact>
    Public Sub APersonBatchTheServiceRefusesStaysWaiting()
        Dim Person = NewPerson(5)
        Try
            Using Ok As New OkService("Person_Update_WithoutDeleteV2"), Form As New VisitorAppSetting
                Dim Errors As New List(Of String)
                Form.UpdatePerson(False, Errors)
                Assert.NotEmpty(Errors)
                Assert.Contains(Person, Codes(DataProvider.Person_GetAll(), "FK_AccountSysCode"))
            End Using
        Finally
            Scalar("delete from CodeMNGDWNTbl where AccountSysCode = @P", "P", Person)
        End Try
    End Sub

    ''' <summary>
    ''' A person's voucher rows to the service: a new row is listed, "ok" confirms it; a deleted
    ''' row waits for the delete of the person's rows on the service, then is confirmed.
    ''' </summary>
    <Fact>
    Public Sub PersonVoucherRowsGoToTheServiceAndDeletesFollow()
        Dim Person = NewPerson(5)
        Dim Doc = CInt(Scalar("insert into DocTbl (DocDate) values ('1405/09/23') returning SysCode"))
        Try
            Dim Row = CInt(Scalar("insert into DocDetailTbl (FK_DocSysCode, FK_AccountSysCode, AmmountIn) values (@D, @P, 5000) returning SysCode", "D", Doc, "P", Person))
            Dim DT = DataProvider.PersonSaleHistory_GetAll()
            Dim Mine = DT.Clone()
            For Each R As DataRow In DT.Select("Fk_AccountSyscode = " & Person)
                Mine.ImportRow(R)
            Next
            Assert.Equal(Row, CInt(Mine.Rows(0)("SysCode")))
            Mine.TableName = "LastDocDetail"
            Assert.Equal("ok", Service.PersonDocDetail_Update(Mine, VisitorAppSetting.DongleCode))
            DataProvider.PersonHistory_UpdateConfirm(Mine)
            Assert.DoesNotContain(Person, Codes(DataProvider.PersonSaleHistory_GetAll(), "Fk_AccountSyscode"))

            Scalar("delete from DocDetailTbl where SysCode = @R", "R", Row)
            DT = DataProvider.PersonSaleHistory_Delete()
            Assert.Contains(Person, Codes(DT, "Fk_AccountSyscode"))
            DataProvider.PersonSaleHistory_DeleteConfirm(DT)
            Assert.DoesNotContain(Person, Codes(DataProvider.PersonSaleHistory_Delete(), "Fk_AccountSyscode"))
        Finally
            Scalar("delete from DocTbl where SysCode = @D", "D", Doc)
            Scalar("delete from CodeMNGDWNTbl where AccountSysCode = @P", "P", Person)
        End Try
    End Sub

    ''' <summary>
    ''' A person's voucher row deleted here goes to the service's delete with its own code when the
    ''' window sends the sale history.
    ''' </summary>
    <Fact>
    Public Sub ADeletedVoucherRowIsSentToTheServiceWithItsCode()
        Dim Person = NewPerson(5)
        Dim Doc = CInt(Scalar("insert into DocTbl (DocDate) values ('1405/09/23') returning SysCode"))
        Try
            Dim Row = CInt(Scalar("insert into DocDetailTbl (FK_DocSysCode, FK_AccountSysCode, AmmountIn) values (@D, @P, 5000) returning SysCode", "D", Doc, "P", Person))
            Scalar("delete from DocDetailTbl where SysCode = @R", "R", Row)
            Using Ok As New OkService, Form As New VisitorAppSetting
                For Each P In GetType(VisitorAppSetting).GetProperties(Flags).Where(Function(X) X.PropertyType Is GetType(DevExpress.XtraEditors.CheckEdit))
                    CType(P.GetValue(Form), DevExpress.XtraEditors.CheckEdit).Checked = (P.Name = "chkSaleHistory")
                Next
                GetType(VisitorAppSetting).GetMethod("UpdateServerBTN_Click", Flags).Invoke(Form, {Nothing, EventArgs.Empty})
                Dim Sent = Ok.Requests.Single(Function(R) R.Contains("<PersonDocDetail_Delete"))
                Assert.Contains($"<SysCode>{Row}</SysCode><Fk_AccountSyscode>{Person}</Fk_AccountSyscode>", Sent)
            End Using
        Finally
            Scalar("delete from DocTbl where SysCode = @D", "D", Doc)
            Scalar("delete from CodeMNGDWNTbl where AccountSysCode = @P", "P", Person)
        End Try
    End Sub

    ''' <summary>
    ''' The automatic invoice download stops its timer while it runs and starts it again after a
    ''' run that ends without an error escaping.
    ''' </summary>
    <Fact>
    Public Sub TheAutomaticInvoiceDownloadRunsAgainAfterARun()
        Using Ok As New OkService, Form As New VisitorAppSetting
            Dim Timer = CType(GetType(VisitorAppSetting).GetProperty("InvoiceTimer", Flags).GetValue(Form), System.Timers.Timer)
            Timer.Interval = 3600000
            CType(GetType(VisitorAppSetting).GetProperty("AutoDownloadInvoiceAndPersonCHK", Flags).GetValue(Form), DevExpress.XtraEditors.CheckEdit).Checked = True
            Assert.True(Timer.Enabled)
            GetType(VisitorAppSetting).GetMethod("GetInvoiceAndPerson", Flags).Invoke(Form, Nothing)
            Assert.True(Timer.Enabled)
        End Using
    End Sub

    ''' <summary>
    ''' Sale invoices to the service: a changed invoice goes with its rows and "ok" confirms it; a
    ''' deleted invoice waits to be deleted on the service until that is confirmed.
    ''' </summary>
    <Fact>
    Public Sub SaleInvoicesGoToTheServiceAndDeletesFollow()
        Dim Person = NewPerson(5)
        Dim Good = NewGood()
        Dim Invoice = CInt(Scalar("insert into InvoiceTbl (Type, InvoiceDate, FK_AccountSysCode) values (1, '1405/09/23', @P) returning InvoiceSerialNo", "P", Person))
        Try
            Scalar("insert into InvoiceDetailTbl (FK_InvoiceSysCode, GoodSysCode, Quantity, Fee) values (@I, @G, 2, 150)", "I", Invoice, "G", Good)
            Dim DT = DataProvider.Invoice_GetAll()
            Dim Mine = DT.Clone()
            For Each R As DataRow In DT.Select("InvoiceSerialNo = " & Invoice)
                Mine.ImportRow(R)
            Next
            Assert.Equal(1, Mine.Rows.Count)
            Assert.Equal(300D, CDec(Mine.Rows(0)("RowAmount")))
            Mine.TableName = "LastInvoice"
            Assert.Equal("ok", Service.InvoiceHistoryUpdate(Mine, VisitorAppSetting.DongleCode))
            DataProvider.InvoiceHistory_UpdateConfirm(Mine)
            Assert.DoesNotContain(Invoice, Codes(DataProvider.Invoice_GetAll(), "InvoiceSerialNo"))

            Scalar("delete from InvoiceTbl where InvoiceSerialNo = @I", "I", Invoice)
            DT = DataProvider.InvoiceHistory_Deleted()
            Assert.Contains(Invoice, Codes(DT, "InvoiceSerialNo"))
            DataProvider.InvoiceHistory_DeleteConfirm(DT)
            Assert.DoesNotContain(Invoice, Codes(DataProvider.InvoiceHistory_Deleted(), "InvoiceSerialNo"))
        Finally
            Scalar("delete from InvoiceTbl where InvoiceSerialNo = @I", "I", Invoice)
            Scalar("delete from StockTbl where GoodSysCode = @G", "G", Good)
            Scalar("delete from CodeMNGDWNTbl where AccountSysCode = @P", "P", Person)
        End Try
    End Sub

    ''' <summary>
    ''' A visit without an invoice that a visitor recorded (AndroidVisitCLS, as the download saves
    ''' it) shows on the map as a not-successful visit of that visitor's day.
    ''' </summary>
    <Fact>
    Public Sub DownloadedVisitShowsOnTheVisitorsDay()
        Dim Visitor = NewPerson(2)
        Dim Customer = NewPerson(5)
        Try
            Dim V As New VisitorAndroidService.Visits With {
                .AccountSysCode = Customer, .VisitorAccountSysCode = Visitor, .Visits_DateTime = "1405/09/23 10:30",
                .MiladiDate = New Date(2026, 12, 14, 10, 30, 0), .Visits_Comment = "closed", .Visits_Status = 0,
                .Visits_Lat = "29.61", .Visits_Long = "52.53", .CategoryId = 0}
            Dim Visit As New AndroidVisitCLS(V)
            Visit.Save()
            Assert.True(Visit.ID > 0)
            Using Cmd As New CustomCommand("STPGetVisitSuccessAndNotSuccessLocation", Nothing, CommandType.StoredProcedure, Nothing, False, False, 0)
                Cmd.Parameters("@VisitorSysCode", Visitor, "@ShamsiDate", "1405/09/23", "@MiladiDate", New Date(2026, 12, 14), "@DateType", "shamsi")
                Dim DT = Cmd.Fill()
                Assert.Equal(1, DT.Rows.Count)
                Assert.Equal(0, CInt(DT.Rows(0)("StatusID")))
                Assert.Equal("closed", DT.Rows(0)("Comment"))
                Assert.Equal(29.61D, CDec(DT.Rows(0)("Lat")))
            End Using
        Finally
            Scalar("delete from VisitsTbl where Fk_VisitorSysCode = @V", "V", Visitor)
            Scalar("delete from CodeMNGDWNTbl where AccountSysCode in (@V, @C)", "V", Visitor, "C", Customer)
        End Try
    End Sub

    ''' <summary>
    ''' A visitor's GPS points make the day's route: points at one place in a row become one stop
    ''' with the minutes stayed; the map lists the visitor (person kind 2).
    ''' </summary>
    <Fact>
    Public Sub GpsPointsMakeTheVisitorsRouteWithStops()
        Dim Visitor = NewPerson(2)
        Try
            For Each P In {(9, 0, "29.1"), (9, 10, "29.1"), (9, 25, "29.1"), (9, 40, "29.2")}
                Using Cmd As New CustomCommand("[STPCreateGPSTracking]", Nothing, CommandType.StoredProcedure, Nothing, False, False, 0)
                    Cmd.Parameters("AccountCode", Visitor, "TrackingDate", "1405/09/23", "TrackingHour", P.Item1, "TrackingMinute", P.Item2, "Lat", P.Item3, "Long", "52.5")
                    Cmd.Execute(False)
                End Using
            Next
            Using Cmd As New CustomCommand("STPGetVisitorLocation", Nothing, CommandType.StoredProcedure, Nothing, False, False, 0)
                Cmd.Parameters("@AccountSysCode", Visitor, "Date", "1405/09/23")
                Dim DT = Cmd.Fill()
                Assert.Equal(2, DT.Rows.Count)
                Assert.Equal(25, CInt(DT.Rows(0)("StayMin")))
                Assert.Equal(New TimeSpan(9, 0, 0), Convert.ToDateTime(DT.Rows(0)("MinDT")).TimeOfDay)
                Assert.Equal(0, CInt(DT.Rows(1)("StayMin")))
            End Using
            Assert.Contains(Visitor, Codes(MapForm.VisitorsList(), "AccountSysCode"))
        Finally
            Scalar("delete from GPSTrackingTbl where AccountSysCode = @V", "V", Visitor)
            Scalar("delete from CodeMNGDWNTbl where AccountSysCode = @V", "V", Visitor)
        End Try
    End Sub

    ''' <summary>
    ''' A zone's polygon, saved as the map saves it, is read back by the map.
    ''' </summary>
    <Fact>
    Public Sub ZonePolygonIsSavedAndReadBack()
        Dim Zone = CInt(Scalar("insert into ZoneTBL (Zone) values (@Z) returning ID", "Z", "zone " & Guid.NewGuid().ToString("N")))
        Try
            Using Cmd As New CustomCommand("StpSetPolygonForZone", Nothing, CommandType.StoredProcedure, Nothing, False, False, 0)
                Cmd.Parameters("ID", Zone, "PolygonStr", "29.1,52.1,29.2,52.2", "Polygon", "29.1,52.1,29.2,52.2,29.1,52.1")
                Cmd.Execute(False)
            End Using
            Using Cmd As New CustomCommand("[StpGetPolygonOfZone]", Nothing, CommandType.StoredProcedure, Nothing, False, False, 0)
                Cmd.Parameters("ID", Zone)
                Assert.True(Cmd.Read)
                Assert.Equal("29.1,52.1,29.2,52.2", Cmd.Field("PolygonStr", ""))
            End Using
        Finally
            Scalar("delete from ZoneTBL where ID = @Z", "Z", Zone)
        End Try
    End Sub

    ''' <summary>
    ''' Choosing another zone on the map after saving one shows the chosen zone's points alone.
    ''' </summary>
    <Fact>
    Public Sub AnotherZoneShowsWithoutTheSavedOne()
        Dim Zones = {"29.1 52.1,29.2 52.2,29.3 52.1", "30.1 53.1,30.2 53.2,30.3 53.1"}.Select(Function(P) CInt(Scalar("insert into ZoneTBL (Zone, PolygonStr) values (@Z, @P) returning ID", "Z", "zone " & Guid.NewGuid().ToString("N"), "P", P))).ToList()
        Try
            Using Map As New MapForm
                GetType(MapForm).GetMethod("FillZone", Flags).Invoke(Map, Nothing)
                Dim Combo = GetType(MapForm).GetProperty("ZoneCMB", Flags).GetValue(Map)
                Combo.EditValue = Zones(0)
                GetType(MapForm).GetMethod("SaveZoneBTN_Click", Flags).Invoke(Map, {Nothing, EventArgs.Empty})
                Combo.EditValue = Zones(1)
                Assert.Equal(3, Map.ZoneOverlay.Markers.Count)
                Assert.Empty(Map.ZoneOverlay.Polygons)
            End Using
        Finally
            For Each Zone In Zones
                Scalar("delete from ZoneTBL where ID = @Z", "Z", Zone)
            Next
        End Try
    End Sub
End Class
