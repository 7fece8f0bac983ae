Option Compare Text
Imports Belroro.net.PublicTools
Imports Belroro.net.UsermanagerCls
Imports PelvaVel
Imports PelvaVel.myTools
Imports PelvaVel.MyObjects
Imports PelvaVel.MyMsg
Imports PelvaVel.MySqlServer
Imports PelvaVel.MySetting

''' <summary>
''' Holds one good as public fields. The constructors load it through STPGetGood, while Create, Edit
''' and Delete write it back through stored procedures inside a transaction. The other members read
''' lists and stock figures for this good or for all goods. Because of Option Compare Text, every
''' string comparison in this class ignores case.
''' </summary>
Public Class GoodCls
    ''' <summary>
    ''' GetInfo throws this when STPGetGood returns no row. A constructor that loads by SysCode or
    ''' by Code and BarCode therefore fails instead of handing back an empty object. The message
    ''' comes from the GoodNotFoundException resource.
    ''' </summary>
    Public Class EXCGoodNotFound
        Inherits CustomException
        Sub New()
            MyBase.New(My.Resources.GoodNotFoundException)
        End Sub
    End Class
    ''' <summary>
    ''' This is the database key of the good. It is 0 in an instance made with New() until Create
    ''' sets it from the procedure's return value, and every per-good query below uses it as the
    ''' key.
    ''' </summary>
    Public SysCode As Integer
    ''' <summary>
    ''' Only GetAnbarRemain reads this, sending it together with SysCode. Set it before reading
    ''' AnbarRemain.
    ''' </summary>
    Public WareHouse As Integer
    Public Title As String = ""
    Public Code As String = ""
    Public BarCode As String = ""
    ''' <summary>
    ''' This is stored as an integer in the "Type" column. GetInfo falls back to 0, which is
    ''' ForSale, when the column is null.
    ''' </summary>
    Public Type As GoodUsageCST = GoodUsageCST.ForSale
    ''' <summary>
    ''' The members have the values 0 to 4 in declaration order, and those numbers are what gets
    ''' stored. Reordering or inserting members changes the meaning of rows already saved.
    ''' </summary>
    Public Enum GoodUsageCST
        ForSale
        ForProduce
        Product
        UnUsable
        Service
    End Enum
    Public FstUnit As String = ""
    Public SecUnit As String = ""
    ''' <summary>
    ''' The detail-table queries below treat rows with UnitRate=1 as lines entered in the first
    ''' unit, and rows with any other rate as lines in the second unit.
    ''' </summary>
    Public UnitRate As Double = 1
    Public OrderPoint As Single
    ''' <summary>
    ''' These are five sale price tiers. MaxSalePrice returns the largest tier the current user is
    ''' allowed to see.
    ''' </summary>
    Public SalePrice1 As Decimal
    Public SalePrice2 As Decimal
    Public SalePrice3 As Decimal
    Public SalePrice4 As Decimal
    Public SalePrice5 As Decimal
    ''' <summary>
    ''' VisitorRowFee and VisitorRowPer are filled only by GetPerAndFeeVisitorRow. GetInfo does not
    ''' load them, and Create and Edit do not send them.
    ''' </summary>
    Public VisitorRowFee As Decimal
    Public VisitorRowPer As Double
    Public VisitorPer As Double 'been baraye hazeye marjoo'e be forooshande
    Public Visitor2Per As Double 'been baraye hazeye marjoo'e be bakhshe foroosh
    Public Comment As String = ""
    Public Field1 As String = ""
    Public Field2 As String = ""
    Public Field3 As String = ""
    Public DiscountPer As Double
    Public UserPrice As Decimal
    Public GroupId1 As Integer
    Public GroupName1 As String = ""
    Public Groupid2 As Integer
    Public GroupName2 As String = ""
    Public Groupid3 As Integer
    Public GroupName3 As String = ""
    Public CategoryID As Integer
    Public CategoryName As String = ""
    ''' <summary>
    ''' GetInfo loads this from the "GroupVisitPer" column. Create and Edit do not send it.
    ''' </summary>
    Public Group2VisitorPer As Single
    Public SerialNo As Boolean
    Public NotReturn As Boolean
    Public DateExpire As Boolean
    ''' <summary>
    ''' The default is True, and GetInfo also falls back to True when the column is null. A good
    ''' counts as flagged for sending unless the database says otherwise.
    ''' </summary>
    Public SendToServer As Boolean = True
    Public Alarm As Integer
    Public Weight As Single
    Public Term As String = "" 'شرایط نگهداری
    Public MaliatArzeshAfzoodeh As Double
    Public Avarez As Double
    ''' <summary>
    ''' GetInfo loads this from the "BuyLastFee" column. PropertyTable and PropertyTotalTable later
    ''' overwrite it with "NetLastFee", so its meaning depends on which method ran last.
    ''' </summary>
    Public _LastFee As Decimal
    Public _LastFeeNoCost As Decimal
    Public _AvgFee As Decimal
    Public _LastDate As String = ""
    Public _LastSeller As String = ""
    ''' <summary>
    ''' Only PropertyTable and PropertyTotalTable set this. It stays 0 until one of them has run on
    ''' this instance.
    ''' </summary>
    Public _Remain As Double
    Public _InventoryDetailRemain As Double
    Public _AnbarRemain As Double
    ''' <summary>
    ''' This makes FillRemain run STPGetGoodSummary at most once per instance. It is set before the
    ''' query, so a read that returns no row is not retried.
    ''' </summary>
    Private RemainLoaded As Boolean = False
    ''' <summary>
    ''' When True, Create and Edit skip the IsGoodExist check and its confirmation prompt.
    ''' </summary>
    Public IgnorIfDuplicate As Boolean = False
    Public MaxQTY As Single
    Public TechnicalTXT As String
    Public ritTolft As Boolean
    Public UnderSalePrice As Boolean
    Public IsCardDiscount As Boolean
    Public HasPromotion As Boolean


    ''' <summary>
    ''' Builds the log text from SysCode, Title and UnitRate, each paired with a resource label by
    ''' LogCls.ValuesToString.
    ''' </summary>
    Public ReadOnly Property LogComment As String
        Get
            Return LogCls.ValuesToString(My.Resources.DataLog_GoodCode, SysCode, _
            My.Resources.DataLog_GoodName, Title,
            My.Resources.DataLog_GoodUnitRate, UnitRate)
        End Get
    End Property

    Public ReadOnly Property LogSource As String
        Get
            Return My.Resources.DataLogSource_Good
        End Get
    End Property

    'check if unit has been changed
    Public OldFstUnit As String = ""
    ''' <summary>
    ''' OldFstUnit, this field and OldUnitRate keep the unit values GetInfo loaded. Edit and
    ''' CheckGoodUnits compare the current values against them to see whether existing detail rows
    ''' are affected. In an instance made with New() they keep "" and 1. Edit does not refresh them,
    ''' so a second Edit on the same instance still compares against the values first loaded.
    ''' </summary>
    Public OldSecUnit As String = ""
    Public OldUnitRate As Double = 1

    Public Field4 As String = ""
    Public Field5 As String = ""
    Public Located As String = ""
    Public IdTaxGov As Decimal = 0.0

    Public SellerId As Integer = 0
    Public TaxUnitId As Integer = 0
    ''' <summary>
    ''' GetInfo loads this field. ChangeCheck writes the column directly and leaves the field
    ''' unchanged.
    ''' </summary>
    Public CheckList As Boolean = False
    ''' <summary>
    ''' Makes an empty instance with nothing loaded, ready to be filled in and passed to Create.
    ''' </summary>
    Public Sub New()
    End Sub
    ''' <summary>
    ''' Loads every stored field for this key through GetInfo. Throws EXCGoodNotFound when no row
    ''' matches.
    ''' </summary>
    Public Sub New(ByVal GoodSysCode As Integer)
        SysCode = GoodSysCode
        GetInfo()
    End Sub
    ''' <summary>
    ''' Loads by code and barcode. SysCode is still 0 here and is sent along as the third key. Which
    ''' key STPGetGood matches on is decided inside the procedure. After loading, SysCode holds the
    ''' real key.
    ''' </summary>
    Public Sub New(ByVal XCode As String, ByVal XBarcode As String)
        Code = XCode
        BarCode = XBarcode
        GetInfo()
    End Sub
    ''' <summary>
    ''' Returns the table cached under "ListGoodsInStock" when there is one. Otherwise it fills the
    ''' table from STPListGoodsInStock and caches it, so later calls get that same table until the
    ''' cache entry is replaced. Fill errors go to the caller.
    ''' </summary>
    Public Shared Function StockList() As DataTable
        Dim Tbl As DataTable = Cache.GetDataTable("ListGoodsInStock")
        If Tbl IsNot Nothing Then Return Tbl

        Dim Cmd As CustomCommand = New CustomCommand("[STPListGoodsInStock]",,,,,, 0)
        Try
            Dim TblList As DataTable = Cmd.Fill()
            Cache.SetDataTable("ListGoodsInStock", TblList)
            Return TblList
        Catch ex As Exception
            Throw
        Finally
            Cmd.Dispose()
        End Try
    End Function
    ''' <summary>
    ''' Reads AvgFee, LastDate, LastFee and LastSeller once per instance; this is the only method
    ''' that sets _AvgFee. When the procedure returns no row, the fields keep their earlier values
    ''' and RemainLoaded stays True.
    ''' </summary>
    Private Sub FillRemain()
        If RemainLoaded Then Exit Sub
        RemainLoaded = True
        Dim Cmd As New CustomCommand("[STPGetGoodSummary]")
        Cmd.Parameters("GoodSysCode", SysCode)
        If Not Cmd.Read Then Cmd.Dispose() : Exit Sub

        _AvgFee = Cmd.Field("AvgFee", 0)
        _LastDate = Cmd.Field("LastDate", "")
        _LastFee = Cmd.Field("LastFee", 0)
        _LastSeller = Cmd.Field("LastSeller", "")
        Cmd.Dispose()
    End Sub
    ''' <summary>
    ''' Reads "Remain" from STPGetRemainAnbar for this good and WareHouse into _AnbarRemain, with 0
    ''' as the fallback. The AnbarRemain property calls it on every read.
    ''' </summary>
    Private Sub GetAnbarRemain()
        Dim Cmd As New CustomCommand("[STPGetRemainAnbar]")
        Cmd.Parameters("GoodSysCode", SysCode, "WareHouse", WareHouse)
        _AnbarRemain = Cmd.Field("Remain", 0)
        Cmd.Dispose()
    End Sub
    ''' <summary>
    ''' Loads the visitor fee and percent for this good, for the given visitor and invoice type.
    ''' When no row comes back, both fields keep their previous values (0 in a fresh instance).
    ''' </summary>
    Public Sub GetPerAndFeeVisitorRow(ByVal InvoiceType As Integer, ByVal VisitorSysCode As Integer)
        Dim Cmd As New CustomCommand("[STPGetPerAndFeeVisitorRow]")
        Cmd.Parameters("GoodSysCode", SysCode, "VisitorSysCode", VisitorSysCode, "InvoiceType", InvoiceType)
        If Not Cmd.Read Then Cmd.Dispose() : Exit Sub

        VisitorRowFee = Cmd.Field("VisitorRowFee", 0)
        VisitorRowPer = Cmd.Field("VisitorRowPer", 0)
        Cmd.Dispose()
    End Sub
    Public ReadOnly Property Lastfee As Decimal
        Get
            Return _LastFee
        End Get
    End Property
    Public ReadOnly Property LastfeeNoCost As Decimal
        Get
            Return _LastFeeNoCost
        End Get
    End Property
    Public ReadOnly Property Remain As Double
        Get
            Return _Remain
        End Get
    End Property
    ''' <summary>
    ''' Each read runs one database query. Callers that need the value repeatedly in a loop should
    ''' read it once into a local variable.
    ''' </summary>
    Public ReadOnly Property AnbarRemain As Double
        Get
            GetAnbarRemain() 'INCASE REMAIN HAS BEEN CHANGED BY MULTIUSER
            Return _AnbarRemain
        End Get
    End Property

    ''' <summary>
    ''' Collects only the price tiers whose Anbar_Access_SalePriceN policy check passes and returns
    ''' the largest of them, or 0 when none pass. For example, with prices 100, 120, 90, 0, 0 and
    ''' access to tiers 1 and 3 only, the list is {100, 90} and the result is 100.
    ''' </summary>
    Public ReadOnly Property MaxSalePrice As Decimal
        Get
            Dim List As New List(Of Decimal)
            If CheckPolicy(PolicyEnum.Anbar_Access_SalePrice1, True) Then List.Add(SalePrice1)
            If CheckPolicy(PolicyEnum.Anbar_Access_SalePrice2, True) Then List.Add(SalePrice2)
            If CheckPolicy(PolicyEnum.Anbar_Access_SalePrice3, True) Then List.Add(SalePrice3)
            If CheckPolicy(PolicyEnum.Anbar_Access_SalePrice4, True) Then List.Add(SalePrice4)
            If CheckPolicy(PolicyEnum.Anbar_Access_SalePrice5, True) Then List.Add(SalePrice5)
            Return If(List.Count = 0, 0D, List.Max())
        End Get
    End Property
    Public ReadOnly Property LastSeller As String
        Get
            Return _LastSeller
        End Get
    End Property
    Public ReadOnly Property AvgFee As Decimal
        Get
            Return _AvgFee
        End Get
    End Property
    Public ReadOnly Property LastDate As String
        Get
            Return _LastDate
        End Get
    End Property
    ''' <summary>
    ''' Returns the serial-number rows for this good from STPListGoodSerialNo. Nothing is cached.
    ''' </summary>
    Public Function SerialNoList() As DataTable
        Dim Cmd As New CustomCommand("[STPListGoodSerialNo]")
        Cmd.Parameters("GoodSysCode", SysCode)
        Dim Tbl As DataTable
        Tbl = Cmd.Fill()
        Cmd.Dispose()
        Return Tbl
    End Function
    ''' <summary>
    ''' Returns the expiry-date rows for this good from STPListDateExpire. Nothing is cached.
    ''' </summary>
    Public Function DateExpireList() As DataTable
        Dim Cmd As New CustomCommand("[STPListDateExpire]")
        Cmd.Parameters("GoodSysCode", SysCode)
        Dim Tbl As DataTable
        Tbl = Cmd.Fill()
        Cmd.Dispose()
        Return Tbl
    End Function
    ''' <summary>
    ''' Reads every column of infogoodtypetbl as plain SQL text. It is not cached and takes no
    ''' parameters.
    ''' </summary>
    Public Shared Function TypeList() As DataTable
        Dim Cmd As New CustomCommand("select * from infogoodtypetbl", , CommandType.Text)
        Dim Tbl As DataTable
        Tbl = Cmd.Fill()
        Cmd.Dispose()
        Return Tbl
    End Function
    ''' <summary>
    ''' The optional filter parameters are never sent to the procedure, so the same full list is
    ''' returned and cached for every argument combination. The cache is used only when forceload is
    ''' False and the per-user goods-changed flag is False. On a failure an error message is shown
    ''' and Nothing is returned, so callers must allow for Nothing.
    ''' </summary>
    Public Shared Function ListForSellInvoice(Optional ByVal GroupId1 As Integer = 0,
                                              Optional ByVal GroupId2 As Integer = 0,
                                              Optional ByVal OnlyExist As Boolean = False,
                                              Optional ByVal WareHouse As Integer = 0, Optional forceload As Boolean = False) As DataTable
        ' Example: with forceload False and the flag False, the cached table is returned if
        ' present. With the flag True, or with no cache entry, the list is read again. `And`
        ' evaluates both sides, so the setting is read even when forceload is True.
        If forceload = False And Not CheckGoodsChanged() Then
            Dim Tbl_ As DataTable = Cache.GetDataTable("STPListGoodForSellInvoice")
            If Tbl_ IsNot Nothing Then Return Tbl_
        End If
        Dim Cmd As New CustomCommand("[STPListGoodForSellInvoice]")
        Dim Tbl As DataTable
        Try
            Tbl = Cmd.Fill()
            Cache.SetDataTable("STPListGoodForSellInvoice", Tbl)
            ' The flag is cleared only after the new table is cached. Later calls then use the
            ' cache until something stores True in "Program.goodsChanged" again.
            SavedRefreshGoodList()
            Return Tbl
        Catch ex As Exception
            MyErrorMsgBox(ex,, False, EmailErrMsg(ex, System.Reflection.MethodInfo.GetCurrentMethod, ""))
            Return Nothing
        Finally
            Cmd.Dispose()
        End Try
    End Function
    ''' <summary>
    ''' Not cached, and the filter parameters are not sent to the procedure. A failure shows an
    ''' error message and returns Nothing.
    ''' </summary>
    Public Shared Function ListForBuyInvoice(Optional ByVal GroupId1 As Integer = 0, Optional ByVal GroupId2 As Integer = 0, Optional ByVal OnlyExist As Boolean = False, Optional ByVal WareHouse As Integer = 0) As DataTable
        Dim Cmd As New CustomCommand("[STPListGoodForbuyInvoice]")
        Dim Tbl As DataTable
        Try
            Tbl = Cmd.Fill()
            Return Tbl
        Catch ex As Exception
            MyErrorMsgBox(ex,, False, EmailErrMsg(ex, System.Reflection.MethodInfo.GetCurrentMethod, ""))
            Return Nothing
        Finally
            Cmd.Dispose()
        End Try
    End Function
    ''' <summary>
    ''' Reads the per-user setting with True as the default. A user with no stored setting therefore
    ''' causes ListForSellInvoice to reload on the first call.
    ''' </summary>
    Public Shared Function CheckGoodsChanged() As Boolean
        Dim goodsChanged As Boolean = MySetting.SqlGetSetting("Program.goodsChanged", True, SettingType.User)
        Return goodsChanged
    End Function
    ''' <summary>
    ''' Stores False so that ListForSellInvoice serves its cached table on later calls.
    ''' </summary>
    Public Shared Sub SavedRefreshGoodList()
        MySetting.SqlSaveSetting("Program.goodsChanged", False, SettingType.User)
    End Sub
    ''' <summary>
    ''' Returns the quantity left for this good, narrowed by warehouse, serial number, expiry date,
    ''' size and color. InvoiceSerial and TransferSerial are passed on to GetGoodRemain. The local
    ''' _Remain hides the field of the same name, so the field is not changed. The result is 0 when
    ''' there is no row or any error occurs.
    ''' </summary>
    Public Function GetRemainDetail(ByVal WareHouse As Integer, ByVal SerialNo As String, ByVal DateExpire As String, ByVal Size As Integer, ByVal Color As Integer, Optional ByVal InvoiceSerial As Integer = 0, Optional ByVal TransferSerial As Integer = 0) As Double
        Dim Cmd = New CustomCommand("[GetGoodRemain]")
        Dim _Remain As Double = 0
        Try
            Cmd.Parameters("@goodsyscode", SysCode, "@warehouse", WareHouse, "@size", Size,
                           "@color", Color, "@Serial", SerialNo, "@DateExpire", DateExpire,
                           "@InvoiceSerial", InvoiceSerial,
                           "@TransferSerial", TransferSerial)
            If Cmd.Read Then _Remain = Cmd.Field("Remain", Nothing)
            Return _Remain
        Catch ex As Exception
            Return _Remain
        Finally
            Cmd.Dispose()
        End Try
    End Function
    ''' <summary>
    ''' Shared version that takes a table of good codes as one parameter and returns
    ''' GetGoodRemain-style results for all of them in a single call. CurrentCMD is handed to the
    ''' new command's constructor. Errors are rethrown to the caller after the command is disposed.
    ''' </summary>
    Public Shared Function GetRemainDetail_Range(ByVal CurrentCMD As CustomCommand, ByVal goodSysCodeList As DataTable, Optional ByVal InvoiceSerial As Integer = 0, Optional ByVal TransferSerial As Integer = 0, Optional ByVal warehouseCountingId As Integer = 0) As DataTable
        Dim Cmd = New CustomCommand("[STPGetGoodRemain_Range]",, System.Data.CommandType.StoredProcedure, CurrentCMD)

        Try
            Cmd.Parameters("@GoodSysCodeArr", goodSysCodeList, "@InvoiceSerial", InvoiceSerial, "@TransferSerial",
                           TransferSerial, "@WarehouseCountingId", warehouseCountingId)

            Dim rsTbl = Cmd.Fill()
            Return rsTbl
        Catch ex As Exception
            Throw
        Finally
            Cmd.Dispose()
        End Try
    End Function
    ''' <summary>
    ''' Runs STPGetGood with all three keys. When there is no row, it disposes the command and
    ''' throws EXCGoodNotFound. Otherwise it overwrites every loaded field, including SysCode, Code
    ''' and BarCode, from that row. Fields read without a fallback, such as Title and the sale
    ''' prices, rely on Field's own handling of null.
    ''' </summary>
    Private Sub GetInfo()
        Dim Cmd As New CustomCommand("STPGetGood")
        Cmd.Parameters("SysCode", SysCode, "Code", Code, "BarCode", BarCode)
        If Not Cmd.Read Then
            Cmd.Dispose()
            Throw New EXCGoodNotFound
        End If
        SysCode = Cmd.Field("GoodSysCode")
        Title = Cmd.Field("Title")
        Code = Cmd.Field("Code", "")
        BarCode = Cmd.Field("BarCode", "")
        ' A null Type becomes 0, which is ForSale.
        Type = Cmd.Field("Type", 0)
        FstUnit = Cmd.Field("FstUnit", "")
        SecUnit = Cmd.Field("SecUnit", "")
        ' A null UnitRate becomes 0, not the field's default of 1. OldUnitRate gets the same
        ' value, so Edit sees no rate change unless the caller sets a different value.
        UnitRate = Cmd.Field("UnitRate", 0)
        'if unit has been changed
        OldFstUnit = Cmd.Field("FstUnit", "")
        ' The old copies are read from the same columns as the current values, so right after
        ' loading they are equal. Any difference Edit or CheckGoodUnits later finds comes from
        ' changes the caller made.
        OldSecUnit = Cmd.Field("SecUnit", "")
        OldUnitRate = Cmd.Field("UnitRate", 0)
        OrderPoint = Cmd.Field("OrderPoint")
        SalePrice1 = Cmd.Field("SalePrice1")
        SalePrice2 = Cmd.Field("SalePrice2")
        SalePrice3 = Cmd.Field("SalePrice3")
        SalePrice4 = Cmd.Field("SalePrice4")
        SalePrice5 = Cmd.Field("SalePrice5")
        VisitorPer = Cmd.Field("VisitorPer")
        Comment = Cmd.Field("Comment")
        Field1 = Cmd.Field("Field1")
        Field2 = Cmd.Field("Field2")
        Field3 = Cmd.Field("Field3")
        ' The column is spelled "DiscontPer", while Create and Edit send the value as
        ' "DiscountPer".
        DiscountPer = Cmd.Field("DiscontPer")
        UserPrice = Cmd.Field("UserPrice")
        GroupId1 = Cmd.Field("GroupId1", 0)
        Groupid2 = Cmd.Field("Groupid2", 0)
        SerialNo = Cmd.Field("SerialNo")
        NotReturn = Cmd.Field("NotReturn")
        Weight = Cmd.Field("Weight")
        Group2VisitorPer = Cmd.Field("GroupVisitPer", 0)
        MaliatArzeshAfzoodeh = Cmd.Field("MaliatArzeshAfzoodeh", 0)
        DateExpire = Cmd.Field("DateExpire")
        Avarez = Cmd.Field("Avarez", 0)
        Alarm = Cmd.Field("Alarm")
        MaxQTY = Cmd.Field("MaxQTY")
        ' TechnicalTXT maps to the "TechnicalBox" column and ritTolft to "rtlTOlft". Create and
        ' Edit use the same names, so both sides must be kept in step when renaming.
        TechnicalTXT = Cmd.Field("TechnicalBox")
        ritTolft = Cmd.Field("rtlTOlft")
        UnderSalePrice = Cmd.Field("UnderSalePrice")
        IsCardDiscount = Cmd.Field("IsCardDiscount")
        HasPromotion = Cmd.Field("HasPromotion")
        Groupid3 = Cmd.Field("GroupID3", 0)
        CategoryID = Cmd.Field("CategoryID", 0)
        SendToServer = Cmd.Field("SendToServer", True)
        _LastFee = Cmd.Field("BuyLastFee", 0)
        _LastFeeNoCost = Cmd.Field("LastFeeNoCost", 0)
        Term = Cmd.Field("Term")
        Field4 = Cmd.Field("Field4", "")
        Field5 = Cmd.Field("Field5", "")
        Located = Cmd.Field("Located", "")
        IdTaxGov = Cmd.Field("IdTaxGov", 0)

        SellerId = Cmd.Field("SellerId", 0)
        TaxUnitId = Cmd.Field("Fk_TaxUnitId", 0)
        CheckList = Cmd.Field("CheckList", False)
        Cmd.Dispose()
    End Sub
    ''' <summary>
    ''' Formats SysCode and Title with the GoodFormat resource. The duplicate prompts in Create and
    ''' Edit show this text; in Create, SysCode is still 0 at that point.
    ''' </summary>
    Public Overrides Function ToString() As String
        Return String.Format(My.Resources.GoodFormat, SysCode, Title)
    End Function
    ''' <summary>
    ''' Checks the add policy first. It then runs the duplicate check, where the user answering
    ''' anything but Yes throws NullException to abort before any write. Finally it inserts the good
    ''' in a transaction and takes SysCode from the procedure's return value.
    ''' </summary>
    Public Sub Create()
        CheckPolicy(PolicyEnum.Anbar_Good_Add, False)
        ' The duplicate check is skipped when either the application-wide
        ' AppVar.IgnorGoodDuplicate or this instance's IgnorIfDuplicate is True.
        If Not AppVar.IgnorGoodDuplicate And Not IgnorIfDuplicate Then
            If IsGoodExist() = True Then
                If MyMsgBox(My.Resources.GoodIsAlreadyExist & vbCrLf & ToString, MsgBoxStyle.YesNo Or MsgBoxStyle.Question Or MsgBoxStyle.DefaultButton2) <> MsgBoxResult.Yes Then Throw New NullException
            End If
        End If
        Dim Cmd As New CustomCommand("STPCreateGood")
        Cmd.BeginTrans()
        Try
            Cmd.Parameters("Title", Title, "Type", Type, "FstUnit", FstUnit, "SecUnit", SecUnit, "UnitRate", UnitRate,
                "OrderPoint", OrderPoint, "SalePrice1", SalePrice1, "SalePrice2", SalePrice2, "SalePrice3", SalePrice3,
                "SalePrice4", SalePrice4, "SalePrice5", SalePrice5, "VisitorPer", VisitorPer, "Comment", Comment,
                "DiscountPer", DiscountPer, "UserPrice", UserPrice, "GroupId1", GroupId1, "Groupid2", Groupid2,
                "SerialNo", SerialNo, "Weight", Weight, "Code", Code, "BarCode", BarCode, "Term", Term,
                "MaliatArzeshAfzoodeh", MaliatArzeshAfzoodeh, "DateExpire", DateExpire, "Avarez", Avarez,
                "Alarm", Alarm, "TechnicalBox", TechnicalTXT, "MaxQTY", MaxQTY, "rtlTOlft", ritTolft,
                "UnderSalePrice", UnderSalePrice, "IsCardDiscount", IsCardDiscount, "NotReturn", NotReturn,
                "Field1", Field1, "Field2", Field2, "Field3", Field3, "HasPromotion", HasPromotion,
                "GroupID3", Groupid3, "CategoryID", CategoryID, "SendToServer", SendToServer,
                "Field4", Field4, "Field5", Field5, "Located", Located, "IdTaxGov", IdTaxGov,
                "SellerId", SellerId, "TaxUnitId", TaxUnitId)
            Cmd.Parameter("SysCode", 0, ParameterDirection.ReturnValue)
            Cmd.Execute(True)
            SysCode = Cmd.Parameter("SysCode")
            Cmd.Commit()
        Catch ex As Exception
            ' Rolls back and rethrows. The Finally block then disposes the command, whether or not
            ' the insert succeeded.
            Cmd.RollBack()
            Throw ex
        Finally
            Cmd.Dispose()
        End Try
    End Sub
    ''' <summary>
    ''' Works like Create, except that only IgnorIfDuplicate can skip the duplicate check. A changed
    ''' UnitRate is refused, with a message and NullException, before any write when
    ''' UnitRateCanBeChange returns False. For example, if OldUnitRate is 12, UnitRate is 10 and
    ''' invoice rows with UnitRate≠1 exist, Edit aborts.
    ''' </summary>
    Public Sub Edit()
        CheckPolicy(PolicyEnum.Anbar_Good_Edit, False)
        If Not IgnorIfDuplicate Then
            If IsGoodExist() = True Then
                If MyMsgBox(My.Resources.GoodIsAlreadyExist & vbCrLf & ToString, MsgBoxStyle.YesNo Or MsgBoxStyle.Question Or MsgBoxStyle.DefaultButton2) <> MsgBoxResult.Yes Then Throw New NullException
            End If
        End If
        If UnitRate <> OldUnitRate Then
            If Not UnitRateCanBeChange() Then
                MyErrorMsgBox(My.Resources.UnitRateChangeErr)
                Throw New NullException
            End If
        End If
        Dim Cmd As New CustomCommand("STPEditGood")
        Cmd.BeginTrans()
        Try
            Cmd.Parameters("SysCode", SysCode, "Title", Title, "Type", Type, "FstUnit", FstUnit, "SecUnit", SecUnit,
                "UnitRate", UnitRate, "OrderPoint", OrderPoint, "SalePrice1", SalePrice1, "SalePrice2", SalePrice2,
                "SalePrice3", SalePrice3, "SalePrice4", SalePrice4, "SalePrice5", SalePrice5, "VisitorPer", VisitorPer,
                "Comment", Comment, "DiscountPer", DiscountPer, "UserPrice", UserPrice, "GroupId1", GroupId1,
                "Groupid2", Groupid2, "SerialNo", SerialNo, "Weight", Weight, "Code", Code, "BarCode", BarCode, "Term",
                Term, "MaliatArzeshAfzoodeh", MaliatArzeshAfzoodeh, "DateExpire", DateExpire, "Avarez", Avarez,
                "Alarm", Alarm, "TechnicalBox", TechnicalTXT, "MaxQTY", MaxQTY, "rtlTOlft", ritTolft,
                "UnderSalePrice", UnderSalePrice, "IsCardDiscount", IsCardDiscount, "NotReturn", NotReturn,
                "Field1", Field1, "Field2", Field2, "Field3", Field3, "HasPromotion", HasPromotion, "GroupID3",
                Groupid3, "CategoryID", CategoryID, "SendToServer", SendToServer,
                "Field4", Field4, "Field5", Field5, "Located", Located, "IdTaxGov", IdTaxGov,
                "SellerId", SellerId, "TaxUnitId", TaxUnitId)
            Cmd.Execute(True)
            Cmd.Commit()
            ' This runs after Commit, so any unit renames it makes are not part of the edit's
            ' transaction. It catches its own exceptions, so nothing it does reaches the Catch
            ' below.
            CheckGoodUnits() 'if unit has been changed
        Catch ex As Exception
            Cmd.RollBack()
            Throw ex
        Finally
            Cmd.Dispose()
        End Try
    End Sub
    ''' <summary>
    ''' Counts this good's invoice detail rows and transfer detail rows with UnitRate≠1. It returns
    ''' True only when the count is zero, and False on any error. For example, 3 invoice rows and 0
    ''' transfer rows give 3, so the result is False.
    ''' </summary>
    Public Function UnitRateCanBeChange() As Boolean
        Dim _Result As Integer = 0
        Dim Cmd As New CustomCommand("select count(GoodSysCode) as RC from invoiceDetailTbl where GoodSysCode=" & SysCode & " and UnitRate<>1", , CommandType.Text)
        Try
            If Not Cmd.Read Then
                _Result = 0 : Cmd.Dispose()
            Else
                With Cmd
                    _Result = .Field("RC", 0)
                End With
            End If
        Catch ex As Exception
            Cmd.Dispose()
            Return False
        End Try

        ' The second query counts the same kind of rows in TransferWareHoseDetailTbl and adds them
        ' to the invoice count.
        Cmd.Dispose()
        Cmd = New CustomCommand("select count(GoodSysCode) as RC from TransferWareHoseDetailTbl where GoodSysCode=" & SysCode & " and UnitRate<>1", , CommandType.Text)
        Try
            If Not Cmd.Read Then
                _Result = 0 : Cmd.Dispose()
            Else
                With Cmd
                    _Result += .Field("RC", 0)
                End With
            End If
            UnitRateCanBeChange = IIf(_Result = 0, True, False)
        Catch ex As Exception
            UnitRateCanBeChange = False
        Finally
            Cmd.Dispose()
        End Try
    End Function
    ''' <summary>
    ''' Checks invoice detail rows only, not transfers, for lines in the first unit (UnitRate=1).
    ''' Returns True when at least one exists and False on any error.
    ''' </summary>
    Public Function IsFstUnitUsed() As Boolean
        Dim _Result As Integer = 0
        Dim Cmd As New CustomCommand("select count(GoodSysCode) as RC from invoiceDetailTbl where GoodSysCode=" & SysCode & " and UnitRate=1", , CommandType.Text)
        Try
            If Not Cmd.Read Then
                _Result = 0 : Cmd.Dispose()
            Else
                With Cmd
                    _Result = .Field("RC", 0)
                End With
            End If
            IsFstUnitUsed = IIf(_Result = 0, False, True)
        Catch ex As Exception
            IsFstUnitUsed = False
        Finally
            Cmd.Dispose()
        End Try
    End Function
    ''' <summary>
    ''' Runs the same count as the first half of UnitRateCanBeChange, looking at rows with
    ''' UnitRate≠1. Returns True when at least one exists and False on any error.
    ''' </summary>
    Public Function IsSndUnitUsed() As Boolean
        Dim _Result As Integer = 0
        Dim Cmd As New CustomCommand("select count(GoodSysCode) as RC from invoiceDetailTbl where GoodSysCode=" & SysCode & " and UnitRate<>1", , CommandType.Text)
        Try
            If Not Cmd.Read Then
                _Result = 0 : Cmd.Dispose()
            Else
                With Cmd
                    _Result = .Field("RC", 0)
                End With
            End If
            IsSndUnitUsed = IIf(_Result = 0, False, True)
        Catch ex As Exception
            IsSndUnitUsed = False
        Finally
            Cmd.Dispose()
        End Try
    End Function
    Public Sub UpdateFirstUnitOldInvoice()
        Dim Cmd As New CustomCommand("update  invoiceDetailTbl set unit=@Unit where GoodSysCode=" & SysCode & " and UnitRate=1", , CommandType.Text)
        Try
            Cmd.Parameters("Unit", FstUnit)
            Cmd.Execute(False)
        Catch ex As Exception
            MyErrorMsgBox(ex,, False, EmailErrMsg(ex, System.Reflection.MethodInfo.GetCurrentMethod, ""))
        Finally
            Cmd.Dispose()
        End Try
    End Sub
    ''' <summary>
    ''' Writes the current FstUnit into the unit column of this good's first-unit transfer rows.
    ''' Errors are reported, not rethrown.
    ''' </summary>
    Public Sub UpdateFirstUnitOldTransfer()
        Dim Cmd As New CustomCommand("update  TransferWareHoseDetailTbl set unit=@Unit where GoodSysCode=" & SysCode & " and UnitRate=1", , CommandType.Text)
        Try
            Cmd.Parameters("Unit", FstUnit)
            Cmd.Execute(False)
        Catch ex As Exception
            MyErrorMsgBox(ex,, False, EmailErrMsg(ex, System.Reflection.MethodInfo.GetCurrentMethod, ""))
        Finally
            Cmd.Dispose()
        End Try
    End Sub
    ''' <summary>
    ''' Writes the current SecUnit into the unit column of this good's second-unit invoice rows
    ''' (UnitRate≠1). Errors are reported, not rethrown.
    ''' </summary>
    Public Sub UpdateSecondUnitOldInvoice()
        Dim Cmd As New CustomCommand("update  invoiceDetailTbl set unit=@Unit where GoodSysCode=" & SysCode & " and UnitRate<>1", , CommandType.Text)
        Try
            Cmd.Parameters("Unit", SecUnit)
            Cmd.Execute(False)
        Catch ex As Exception
            MyErrorMsgBox(ex,, False, EmailErrMsg(ex, System.Reflection.MethodInfo.GetCurrentMethod, ""))
        Finally
            Cmd.Dispose()
        End Try
    End Sub
    ''' <summary>
    ''' Writes the current SecUnit into the unit column of this good's second-unit transfer rows.
    ''' Errors are reported, not rethrown.
    ''' </summary>
    Public Sub UpdateSecondUnitOldTransfer()
        Dim Cmd As New CustomCommand("update  TransferWareHoseDetailTbl set unit=@Unit where GoodSysCode=" & SysCode & " and UnitRate<>1", , CommandType.Text)
        Try
            Cmd.Parameters("Unit", SecUnit)
            Cmd.Execute(False)
        Catch ex As Exception
            MyErrorMsgBox(ex,, False, EmailErrMsg(ex, System.Reflection.MethodInfo.GetCurrentMethod, ""))
        Finally
            Cmd.Dispose()
        End Try
    End Sub
    ''' <summary>
    ''' Handles each unit whose name differs from the loaded one and is already used on invoice
    ''' rows. It asks the user, with No as the default, and on Yes renames that unit in both invoice
    ''' and transfer rows. Example: FstUnit changed from "Box" to "Carton" with 5 first-unit invoice
    ''' rows prompts "Box ===&gt;&gt; Carton". A change of letter case alone is not seen as a
    ''' change. The usage check covers invoices only, and any exception is ignored.
    ''' </summary>
    Public Sub CheckGoodUnits()
        Try
            If FstUnit <> OldFstUnit Then
                If IsFstUnitUsed() Then 'unit has been changed and has already been used!
                    If MyMsgBox(My.Resources.GoodFirstUnitChangeMsg & vbCrLf & OldFstUnit & " ===>> " & FstUnit, MsgBoxStyle.YesNo Or MsgBoxStyle.Question Or MsgBoxStyle.DefaultButton2) = MsgBoxResult.Yes Then
                        UpdateFirstUnitOldInvoice()
                        UpdateFirstUnitOldTransfer()
                    End If
                End If
            End If
            If SecUnit <> OldSecUnit Then
                If IsSndUnitUsed() Then 'unit has been changed and has already been used!
                    If MyMsgBox(My.Resources.GoodSecondUnitChangeMsg & vbCrLf & OldSecUnit & " ===>> " & SecUnit, MsgBoxStyle.YesNo Or MsgBoxStyle.Question Or MsgBoxStyle.DefaultButton2) = MsgBoxResult.Yes Then
                        UpdateSecondUnitOldInvoice()
                        UpdateSecondUnitOldTransfer()
                    End If
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Declared without a return type, so callers receive an Object holding the filled DataTable.
    ''' Errors propagate to the caller, and the command is left undisposed in that case.
    ''' </summary>
    Public Shared Function CodeList()
        Dim Cmd As New CustomCommand("[STPGoodPartNoList]")
        CodeList = Cmd.Fill()
        Cmd.Dispose()
    End Function
    Public Shared Function GroupList1()
        Dim Cmd As New CustomCommand("[STPListGoodGroup1]")
        GroupList1 = Cmd.Fill()
        Cmd.Dispose()
    End Function
    Public Shared Function GroupList2()
        Dim Cmd As New CustomCommand("[STPListGoodGroup2]")
        GroupList2 = Cmd.Fill()
        Cmd.Dispose()
    End Function
    ''' <summary>
    ''' Unlike GroupList1 and GroupList2, this one returns Nothing on any error instead of
    ''' propagating it.
    ''' </summary>
    Public Shared Function GroupList3()
        Dim Cmd As New CustomCommand("[STPListStockGroup3]")
        Try
            GroupList3 = Cmd.Fill()
        Catch
            GroupList3 = Nothing
        Finally
            Cmd.Dispose()
        End Try
    End Function
    ''' <summary>
    ''' Returns the Id and Unit columns of TaxUnit, or Nothing on any error. TaxUnitId refers to
    ''' this Id.
    ''' </summary>
    Public Shared Function TaxUnitList()
        Dim Cmd As New CustomCommand("select Id,Unit from TaxUnit", , CommandType.Text)
        Try
            TaxUnitList = Cmd.Fill()
        Catch
            TaxUnitList = Nothing
        Finally
            Cmd.Dispose()
        End Try
    End Function
    ''' <summary>
    ''' Deletes this good in a transaction. Any error is rethrown as a CustomException carrying only
    ''' the original message.
    ''' </summary>
    Public Sub Delete()
        Dim Cmd As CustomCommand = Nothing
        Try
            Cmd = New CustomCommand("STPDeleteGood")
            Cmd.BeginTrans()
            Cmd.Parameters("sysCode", SysCode)
            Cmd.Execute(True)
            Cmd.Commit()
        Catch ex As Exception
            ' Cmd stays Nothing if the constructor itself failed, so rollback and dispose run only
            ' on a command that exists.
            If Cmd IsNot Nothing Then Cmd.RollBack()
            Throw New CustomException(ex.Message)
        Finally
            If Cmd IsNot Nothing Then Cmd.Dispose()
        End Try
    End Sub
    ''' <summary>
    ''' Returns the color rows defined for this good. Nothing is cached.
    ''' </summary>
    Public Function ColorList() As DataTable
        Dim Cmd As New CustomCommand("[STPListGoodColor]")
        Cmd.Parameters("GoodSysCode", SysCode)
        Dim Tbl As DataTable
        Tbl = Cmd.Fill()
        Cmd.Dispose()
        Return Tbl
    End Function
    ''' <summary>
    ''' Returns the size rows defined for this good. Nothing is cached.
    ''' </summary>
    Public Function SizeList() As DataTable
        Dim Cmd As New CustomCommand("[STPListGoodSize]")
        Cmd.Parameters("GoodSysCode", SysCode)
        Dim Tbl As DataTable
        Tbl = Cmd.Fill()
        Cmd.Dispose()
        Return Tbl
    End Function
    ''' <summary>
    ''' Returns the visitor rows for this good from STPListVisitorRow.
    ''' </summary>
    Public Function VisitorRowList() As DataTable
        Dim Cmd As New CustomCommand("[STPListVisitorRow]")
        Cmd.Parameters("GoodSysCode", SysCode)
        Dim Tbl As DataTable
        Tbl = Cmd.Fill()
        Cmd.Dispose()
        Return Tbl
    End Function
    Public Shared Function WareHouseList(Optional ByVal SysCode As Integer = 0, Optional forceLoad As Boolean = False) As DataTable
        ' Only the list of all warehouses is cached (the warehouse list reloads it after edits); a
        ' good's list is read each time.
        Dim Tbl As DataTable = If(SysCode = 0, Cache.GetDataTable("WareHouseList"), Nothing)
        ' forceLoad True always reloads. A non-zero SysCode never reads from or writes to the
        ' cache.
        If Tbl IsNot Nothing And forceLoad = False Then Return Tbl
        Dim Cmd As New CustomCommand("[STPListWareHouse]")
        Cmd.Parameters("GoodSysCode", SysCode)
        Try
            Tbl = Cmd.Fill
            If SysCode = 0 Then Cache.SetDataTable("WareHouseList", Tbl)
            ' Each row is checked against the policy value PolicyEnum.WareHouses plus that
            ' warehouse's syscode; for example, warehouse 3 checks WareHouses + 3. Rows that fail
            ' are marked deleted, and AcceptChanges then removes them from the table.
            For i As Integer = 0 To Tbl.Rows.Count - 1
                If CheckPolicy(PolicyEnum.WareHouses + Tbl.Rows(i).Item("syscode"), True) = False Then Tbl.Rows(i).Delete()
            Next
            Tbl.AcceptChanges()
            WareHouseList = Tbl
        Catch ex As Exception
            Throw ex
        Finally
            Cmd.Dispose()
        End Try
    End Function
    ''' <summary>
    ''' Sends Title and SysCode (as "GoodCode") to stpisgoodexist. Returns True only when the return
    ''' value is 1. For a good not yet created, SysCode is 0.
    ''' </summary>
    Public Function IsGoodExist() As Boolean
        Dim Cmd As New CustomCommand("stpisgoodexist", , , , , , Nothing)
        Cmd.Parameters("goodtitle", Title, "GoodCode", SysCode)
        Cmd.Parameter("Resault", 0, ParameterDirection.ReturnValue)
        Cmd.Execute(False)
        IsGoodExist = Cmd.Parameter("Resault") = 1
        Cmd.Dispose()
    End Function
    ''' <summary>
    ''' ShowBuyPrice is taken from the buy-price policy check. Remain, LastDate, NetLastFee,
    ''' LastSeller and LastFeeNoCost are copied from each returned row into the fields, so with
    ''' several rows the last one wins. With no rows the fields keep their old values. A Nothing
    ''' table sets only _Remain to 0.
    ''' </summary>
    Public Function PropertyTable(ByVal Expire As String, ByVal Anbar As Integer, ByVal size As Integer, ByVal color As Integer, ByVal SerialNo As String) As DataTable
        Dim perm As Boolean = CheckPolicy(PolicyEnum.Anbar_Good_BuyPrice, True)
        Dim Cmd As New CustomCommand("[STPGoodProperty]")
        Cmd.Parameters("syscode", SysCode, "DateExpire", Expire, "WareHouse", Anbar, "Size", size, "Color", color,
                       "SerialNo", SerialNo, "ShowBuyPrice", perm)
        Dim Tbl As DataTable = Cmd.Fill()
        If Tbl IsNot Nothing Then
            For Each Row As DataRow In Tbl.Rows
                _Remain = Row("Remain")
                _LastDate = Row("LastDate")
                _LastFee = Row("NetLastFee")
                _LastSeller = Row("LastSeller")
                _LastFeeNoCost = Row("LastFeeNoCost")
            Next
        Else
            _Remain = 0
        End If
        Cmd.Dispose()
        Return Tbl
    End Function


    ''' <summary>
    ''' Works like PropertyTable but for the whole good without filters, overwriting the same fields
    ''' with the same last-row-wins rule.
    ''' </summary>
    Public Function PropertyTotalTable() As DataTable
        Dim perm As Boolean = CheckPolicy(PolicyEnum.Anbar_Good_BuyPrice, True)
        Dim Cmd As New CustomCommand("[STPGoodTotalProperty]")
        Cmd.Parameters("syscode", SysCode, "ShowBuyPrice", perm)
        Dim Tbl As DataTable = Cmd.Fill()
        If Tbl IsNot Nothing Then
            For Each Row As DataRow In Tbl.Rows
                _Remain = Row("Remain")
                _LastDate = Row("LastDate")
                _LastFee = Row("NetLastFee")
                _LastSeller = Row("LastSeller")
                _LastFeeNoCost = Row("LastFeeNoCost")
            Next
        Else
            _Remain = 0
        End If
        Cmd.Dispose()
        Return Tbl
    End Function


    ''' <summary>
    ''' Returns the "Remain" of the last row and stores it in _InventoryDetailRemain. With no rows
    ''' it returns the field's previous value; with a Nothing table it returns 0.
    ''' </summary>
    Public Function GetInventoryDetailRemain(ByVal Expire As String, ByVal Anbar As Integer, ByVal size As Integer, ByVal color As Integer, ByVal SerialNo As String) As Double
        Dim Cmd As CustomCommand = New CustomCommand("[STPGetGoodInventoryDetailRemain]")
        Cmd.Parameters("syscode", SysCode, "DateExpire", Expire, "WareHouse", Anbar, "Size", size, "Color", color,
                       "SerialNo", SerialNo)
        Dim Tbl As DataTable = Cmd.Fill()
        If Tbl IsNot Nothing Then
            For Each Row As DataRow In Tbl.Rows
                _InventoryDetailRemain = Row("Remain")
            Next
        Else
            _InventoryDetailRemain = 0
        End If
        Cmd.Dispose()
        Return _InventoryDetailRemain
    End Function


    ''' <summary>
    ''' Looks up a visitor by Groupid2 through an output parameter. The value goes through
    ''' NullFilter with 0 as the fallback, so 0 stands for no visitor.
    ''' </summary>
    Public Function FindFirstVisitorHasGoodGroup() As Integer
        Dim CMD As New CustomCommand("STPGetVisitorByVisitGoodGroup")
        CMD.Parameters("@GoodGroupCode", Groupid2)
        CMD.Parameter("@VisitorSysCode", 0, ParameterDirection.Output)
        CMD.Execute(False)
        FindFirstVisitorHasGoodGroup = NullFilter(CMD.Parameter("@VisitorSysCode"), 0)
        CMD.Dispose()
    End Function

    ''' <summary>
    ''' Updates StockTbl.CheckList for this good with a parameterized statement. It runs no policy
    ''' check and no transaction, and does not change the CheckList field.
    ''' </summary>
    Public Sub ChangeCheck(ByVal check As Boolean)
        Dim cmd As New CustomCommand("Update StockTbl Set CheckList = @Check where GoodSysCode = @GoodSysCode", , CommandType.Text)
        Try
            cmd.Parameters("Check", check, "GoodSysCode", SysCode)
            cmd.Execute(False)
        Catch ex As Exception
            Throw ex
        Finally
            cmd.Dispose()
        End Try
    End Sub
End Class
