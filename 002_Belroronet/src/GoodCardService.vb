' Builds a goods card for one item. The constructor loads the item's invoice lines and warehouse
' count lines from database views. It then reduces them in memory to amount and quantity totals
' per line category. When the licence enables inventory, it also loads warehouse inventory
' movements and derives inventory totals from them. The Get...List methods package those totals
' into single-row lists or DataTables for grids and charts, while a few other methods query remain
' and transfer views directly and hand back the raw DataTable.
Imports PelvaVel
Imports PelvaVel.myTools

''' <summary>
''' Totals are plain public fields, so they reflect the lists only as of the last call to
''' SetInvoiceField or SetInventoryField; reloading a list does not refresh them.
''' </summary>
Public Class GoodCardService
    ''' <summary>
    ''' Interpolated into the WHERE clause of every query here and passed as the GoodSysCode
    ''' parameter of the stored procedure.
    ''' </summary>
    Public goodSysCode As Integer
    Public startDate As String
    Public endDate As String
    ''' <summary>
    ''' Posted totals set by SetInvoiceField. Amounts sum TotalFeeNoMaliat and quantities sum
    ''' NetQuantity, over lines whose Sign is nonzero and whose FK_DocsysCode is greater than zero.
    ''' </summary>
    Public sellAmount As Decimal
    Public sellQty As Double
    Public buyAmount As Decimal
    Public buyQty As Double
    Public FromSellAmount As Decimal
    Public FromSellQty As Double
    Public FromBuyAmount As Decimal
    Public FromBuyQty As Double
    Public TransferInAmount As Decimal
    Public TransferInQty As Double
    Public TransferOutAmount As Decimal
    Public TransferOutQty As Double
    ''' <summary>
    ''' Temp totals cover lines with Sign 0 and FK_DocsysCode 0. Their quantities sum Quantity,
    ''' which the invoice query returns already multiplied by UnitRate, rather than NetQuantity.
    ''' </summary>
    Public buyTempAmount As Decimal
    Public buyTempQty As Double
    Public sellTempAmount As Decimal
    Public sellTempQty As Double

    ''' <summary>
    ''' AccountingRemain and AmaniRemain come from the invoice list; the Inventory* fields stay 0
    ''' unless the inventory feature is enabled.
    ''' </summary>
    Public AccountingRemain As Double
    Public InventoryRemain As Double
    Public InventoryInQty As Double
    Public InventoryOutQty As Double
    Public AccountingInAmount As Double
    Public AccountingInQty As Double
    Public AccountingOutAmount As Double
    Public AccountingOutQty As Double
    Public AmaniRemain As Double
    Public WarehouseCountingQty As Double
    Public WarehouseCountingInvQty As Double

    ''' <summary>
    ''' Filled by the Create...Model methods, each of which replaces the list wholesale.
    ''' InventoryDetailList and InvoiceNoInventoryList stay Nothing when the inventory feature is
    ''' off.
    ''' </summary>
    Public InvoiceDetailList As List(Of GoodCardInvoiceDetailModel)
    Public InventoryDetailList As List(Of GoodCardInventoryModel)
    Public InvoiceNoInventoryList As List(Of GoodCardInvoiceDetailModel)
    Public SellTempList As List(Of GoodCardInvoiceDetailModel)
    Public BuyTempList As List(Of GoodCardInvoiceDetailModel)
    Public WarehouseCountingDetailList As List(Of WarehouseCountingDetailModel)
    Public good As GoodCls

    ''' <summary>
    ''' Order matters: SetInvoiceField reads both InvoiceDetailList and WarehouseCountingDetailList,
    ''' so both loaders must finish first. The temp lists are filtered from the invoice list, so
    ''' they come after its load.
    ''' </summary>
    Public Sub New(goodSysCode As Integer)
        Dim s As Stopwatch = Stopwatch.StartNew()
        Me.goodSysCode = goodSysCode
        good = New GoodCls(goodSysCode)
        GetInvoiceDetail()
        GetWarehouseCountingDetail()

        SetInvoiceField()
        GetSellTempList()
        GetBuyTempList()
        ' Inventory loading and the derived inventory totals run only when the licence lock
        ' reports the Inventory feature. GetInventoryDetail must precede the two calls after it
        ' because both read InventoryDetailList.
        If AppVar.LockInfo.CheckFeature(LockCls.Feature.Inventory) Then
            GetInventoryDetail()
            GetInvoiceNoInventoryList()
            SetInventoryField()
        End If
        s.[Stop]()
        Dim f As Long = s.ElapsedMilliseconds
    End Sub

    Public Sub New(goodSysCode As Integer, startDate As String, endDate As String)

    End Sub
    Public Sub SetInvoiceField()
        ' Each category total filters the same list by Type plus the posted test. A line with Sign
        ' 1 and FK_DocsysCode 0 fails both this test and the temp test below, so it reaches
        ' neither posted nor temp totals, although it still counts in AccountingRemain.
        sellAmount = InvoiceDetailList.Where(Function(x) x.Type = InvoiceDetailType.Sell And x.Sign <> 0 And x.FK_DocsysCode > 0).Sum(Function(x) x.TotalFeeNoMaliat)
        sellQty = InvoiceDetailList.Where(Function(x) x.Type = InvoiceDetailType.Sell And x.Sign <> 0 And x.FK_DocsysCode > 0).Sum(Function(x) x.NetQuantity)
        FromSellAmount = InvoiceDetailList.Where(Function(x) x.Type = InvoiceDetailType.FromSell And x.Sign <> 0 And x.FK_DocsysCode > 0).Sum(Function(x) x.TotalFeeNoMaliat)
        FromSellQty = InvoiceDetailList.Where(Function(x) x.Type = InvoiceDetailType.FromSell And x.Sign <> 0 And x.FK_DocsysCode > 0).Sum(Function(x) x.NetQuantity)
        buyAmount = InvoiceDetailList.Where(Function(x) x.Type = InvoiceDetailType.Buy And x.Sign <> 0 And x.FK_DocsysCode > 0).Sum(Function(x) x.TotalFeeNoMaliat)
        buyQty = InvoiceDetailList.Where(Function(x) x.Type = InvoiceDetailType.Buy And x.Sign <> 0 And x.FK_DocsysCode > 0).Sum(Function(x) x.NetQuantity)
        FromBuyAmount = InvoiceDetailList.Where(Function(x) x.Type = InvoiceDetailType.FromBuy And x.Sign <> 0 And x.FK_DocsysCode > 0).Sum(Function(x) x.TotalFeeNoMaliat)
        FromBuyQty = InvoiceDetailList.Where(Function(x) x.Type = InvoiceDetailType.FromBuy And x.Sign <> 0 And x.FK_DocsysCode > 0).Sum(Function(x) x.NetQuantity)
        TransferInAmount = InvoiceDetailList.Where(Function(x) x.Type = InvoiceDetailType.TransferIn And x.Sign <> 0 And x.FK_DocsysCode > 0).Sum(Function(x) x.TotalFeeNoMaliat)
        TransferInQty = InvoiceDetailList.Where(Function(x) x.Type = InvoiceDetailType.TransferIn And x.Sign <> 0 And x.FK_DocsysCode > 0).Sum(Function(x) x.NetQuantity)
        TransferOutAmount = InvoiceDetailList.Where(Function(x) x.Type = InvoiceDetailType.TransferOut And x.Sign <> 0 And x.FK_DocsysCode > 0).Sum(Function(x) x.TotalFeeNoMaliat)
        TransferOutQty = InvoiceDetailList.Where(Function(x) x.Type = InvoiceDetailType.TransferOut And x.Sign <> 0 And x.FK_DocsysCode > 0).Sum(Function(x) x.NetQuantity)

        ' Temp lines require both Sign = 0 and FK_DocsysCode = 0. For example, two unposted Buy
        ' lines with Quantity 4 and 6 give buyTempQty 10.
        buyTempAmount = InvoiceDetailList.Where(Function(x) x.Type = InvoiceDetailType.Buy And x.Sign = 0 And x.FK_DocsysCode = 0).Sum(Function(x) x.TotalFeeNoMaliat)
        buyTempQty = InvoiceDetailList.Where(Function(x) x.Type = InvoiceDetailType.Buy And x.Sign = 0 And x.FK_DocsysCode = 0).Sum(Function(x) x.Quantity)
        sellTempAmount = InvoiceDetailList.Where(Function(x) x.Type = InvoiceDetailType.Sell And x.Sign = 0 And x.FK_DocsysCode = 0).Sum(Function(x) x.TotalFeeNoMaliat)
        sellTempQty = InvoiceDetailList.Where(Function(x) x.Type = InvoiceDetailType.Sell And x.Sign = 0 And x.FK_DocsysCode = 0).Sum(Function(x) x.Quantity)

        ' Counting totals sum every loaded count line; the loader already excludes IsTemp rows.
        WarehouseCountingQty = WarehouseCountingDetailList.Sum(Function(x) x.Quantity)
        WarehouseCountingInvQty = WarehouseCountingDetailList.Sum(Function(x) x.InvQuantity)
        ' AmaniRemain and AccountingRemain ignore Type, Sign and document link, summing
        ' NetQuantity over all matching lines, temp ones included.
        AmaniRemain = InvoiceDetailList.Where(Function(x) x.Amani = True).Sum(Function(x) x.NetQuantity)
        AccountingRemain = InvoiceDetailList.Sum(Function(x) x.NetQuantity)
        ' In and out totals combine posted categories: buy 10, FromSell 2 and TransferIn 3 give
        ' AccountingInQty 15; sell, FromBuy and TransferOut make up the out side the same way.
        AccountingInQty = buyQty + FromSellQty + TransferInQty
        AccountingOutQty = sellQty + FromBuyQty + TransferOutQty
        AccountingInAmount = buyAmount + FromSellAmount + TransferInAmount
        AccountingOutAmount = sellAmount + FromBuyAmount + TransferOutAmount

    End Sub
    Public Sub SetInventoryField()
        ' Splits non-temp movements by IO type. The IsTemp filter repeats the query's own
        ' condition, so a list built from other data is still restricted.
        InventoryInQty = InventoryDetailList.Where(Function(x) x.IsTemp = 0 And x.Type = InvoiceDetailIOType.Input).Sum(Function(x) x.NetQuantity)
        InventoryOutQty = InventoryDetailList.Where(Function(x) x.IsTemp = 0 And x.Type = InvoiceDetailIOType.OutPut).Sum(Function(x) x.NetQuantity)
        ' Remain sums NetQuantity across both directions of non-temp movements, so its value
        ' depends on how the view signs output rows.
        InventoryRemain = InventoryDetailList.Where(Function(x) x.IsTemp = 0).Sum(Function(x) x.NetQuantity)
    End Sub

    Public Sub GetInvoiceNoInventoryList()
        ' Collects the invoice serials that some inventory movement points to; 0 means no link and
        ' is excluded.
        Dim hasInvoiceIdList = (InventoryDetailList.Where(Function(x) x.Fk_InvoiceSerial > 0).Select(Function(x) x.Fk_InvoiceSerial)).ToArray()
        ' Keeps invoice lines whose serial has no movement. With movements linked to serials 5 and
        ' 9, lines from invoices 5 and 9 drop out and a line from invoice 7 stays. Contains on the
        ' array is a linear scan per line.
        InvoiceNoInventoryList = InvoiceDetailList.Where(Function(x) Not hasInvoiceIdList.Contains(x.InvoiceSerialNo)).ToList()
    End Sub
    Public Sub GetSellTempList()
        ' Uses the same condition as sellTempAmount, so this list's lines are exactly the ones
        ' those temp totals sum.
        SellTempList = InvoiceDetailList.Where(Function(x) x.Type = InvoiceDetailType.Sell And x.FK_DocsysCode = 0 And x.Sign = 0).ToList()
    End Sub
    Public Sub GetBuyTempList()
        BuyTempList = InvoiceDetailList.Where(Function(x) x.Type = InvoiceDetailType.Buy And x.FK_DocsysCode = 0 And x.Sign = 0).ToList()
    End Sub
    Public Sub GetInvoiceDetail()
        ' Quantity is returned as Quantity * UnitRate, so temp quantities are in the same unit
        ' scale the view applies.
        Dim cmd = New MySqlServer.CustomCommand($"SELECT GoodSysCode
      ,NetQuantity
      ,Fee
      ,Amani
      ,Type
      ,FK_DocsysCode
      ,InvoiceDate
      ,InvoiceSerialNo
      ,FK_AccountSysCode
      ,FeeNoCost
      ,GoodType
      ,TotalFeeNoMaliat
      ,Sign
      ,InvoiceMiladiDate
      ,CustomerName
      ,Quantity * UnitRate As Quantity
      FROM VWInvoiceDetailComplete where GoodSysCode={goodSysCode}", Nothing, CommandType.Text, Nothing, False, False, 0)
        ' Finally disposes the command whether Fill succeeds or throws; the exception propagates
        ' to the caller, which here is the constructor.
        Try
            Me.CreateInvoiceDetailModel(cmd.Fill())
        Catch ex As Exception
            Throw ex
        Finally
            cmd.Dispose()
        End Try
    End Sub

    Public Sub GetInventoryDetail()
        ' Only non-temp movements are loaded. Nullable link, title and attribute columns are
        ' filtered to 0 or empty string in CreateInventoryDetailModel.
        Dim cmd = New MySqlServer.CustomCommand($"SELECT InventorySerial
      ,Type
      ,ShamsiDate
      ,Date
      ,IsTemp
      ,Fk_InvoiceSerial
      ,Fk_TransferSerial
      ,NetQuantity
      ,TypeTitle
      ,WarehouseName
      ,ColorName
      ,SizeName
      ,DateExpire
      ,SerialNo
      FROM VW_CompleteInventory where GoodSysCode={goodSysCode} and IsTemp=0", Nothing, CommandType.Text, Nothing, False, False, 0)
        Try
            Me.CreateInventoryDetailModel(cmd.Fill())
        Catch ex As Exception
            Throw ex
        Finally
            cmd.Dispose()
        End Try
    End Sub

    Public Function GetTransferNoInventory() As DataTable
        ' Runs the stored procedure with the good's code and returns its table unchanged; nothing
        ' is cached in fields.
        Dim cmd = New MySqlServer.CustomCommand("STPTransferListNohasInventory", Nothing, CommandType.StoredProcedure, Nothing, False, False, 0)
        Try
            cmd.Parameters("GoodSysCode", goodSysCode)
            Return cmd.Fill()
        Catch ex As Exception
            Throw ex
        Finally
            cmd.Dispose()
        End Try
    End Function

    Public Sub GetWarehouseTransferDetail()
        Dim cmd = New MySqlServer.CustomCommand(
          $"SELECT InvoiceDate
      ,InvoiceSerialNo
      ,NetQuantity
       FROM VW_WareHouseTransferComplete
       where GoodSysCode={goodSysCode} and Sign=1", Nothing, CommandType.Text, Nothing, False, False, 0)
        Try
            Me.CreateInventoryDetailModel(cmd.Fill())
        Catch ex As Exception
            Throw ex
        Finally
            cmd.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Returns remain rows from the transfer-inclusive remain view, one per combination of
    ''' warehouse, colour, size, expiry and serial that the view yields, without touching the card's
    ''' totals.
    ''' </summary>
    Public Function GetInvoiceDetailRemain() As DataTable
        Dim cmd = New MySqlServer.CustomCommand(
        $"SELECT Remain,
        WareHouseName,
        ColorName,
        SizeName,
        DateExpire,
        SerialNo,
        GoodSysCode
        FROM VW_CompleteRemain_Anbar_Transfer_ByTitle 
        where GoodSysCode={goodSysCode} ", Nothing, CommandType.Text, Nothing, False, False, 0)
        Try
            Return cmd.Fill()
        Catch ex As Exception
            Throw ex
        Finally
            cmd.Dispose()
        End Try
    End Function
    ''' <summary>
    ''' Same shape as GetInvoiceDetailRemain but read from the inventory remain view, so the two
    ''' tables can be compared column for column.
    ''' </summary>
    Public Function GetInventoryDetailRemain() As DataTable
        Dim cmd = New MySqlServer.CustomCommand(
        $"SELECT Remain,
        WareHouseName,
        ColorName,
        SizeName,
        DateExpire,
        SerialNo,
        GoodSysCode
        FROM VW_InventoryGoodDetailRemain_ByTitle 
        where GoodSysCode={goodSysCode} ", Nothing, CommandType.Text, Nothing, False, False, 0)
        Try
            Return cmd.Fill()
        Catch ex As Exception
            Throw ex
        Finally
            cmd.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Produces one chart row per linked Sell or FromSell line, dated by InvoiceMiladiDate. Unlike
    ''' SetInvoiceField, it checks only FK_DocsysCode &gt; 0 and not Sign.
    ''' </summary>
    Public Function GetChartList() As DataTable
        Dim ItemsList As New List(Of SellChartModel)
        Dim SellAmount As Decimal = 0
        Dim SellCount As Integer = 0
        For Each item In InvoiceDetailList
            ' A sale fills SellAmount with 0 return, and a FromSell line fills ReturnAmount with 0
            ' sale, so summing either column by date gives separate series.
            If item.Type = InvoiceDetailType.Sell And item.FK_DocsysCode > 0 Then
                SellAmount += item.TotalFeeNoMaliat
                SellCount += 1
                ItemsList.Add(New SellChartModel With {.dt = item.InvoiceMiladiDate, .SellAmount = item.TotalFeeNoMaliat, .ReturnAmount = 0})
            ElseIf item.Type = InvoiceDetailType.FromSell And item.FK_DocsysCode > 0 Then
                ItemsList.Add(New SellChartModel With {.dt = item.InvoiceMiladiDate, .SellAmount = 0, .ReturnAmount = item.TotalFeeNoMaliat})
            End If
        Next
        ' Turns the list of chart models into a DataTable.
        Return ConvertListToDataTable(ItemsList)
    End Function
    Public Sub GetWarehouseCountingDetail()
        ' Loads non-temp counting lines; Quantity and InvQuantity feed WarehouseCountingQty and
        ' WarehouseCountingInvQty.
        Dim cmd = New MySqlServer.CustomCommand(
        $"SELECT Id
      ,ShamsiDate
      ,MiladiDate
      ,Comment
      ,Quantity
      ,RemainQty
      ,RealQty
      ,RemainInvQty
      ,InvQuantity
      ,SerialNo
      ,DateExpire
	  ,Unit
	  ,UnitRate
      ,Fee
      ,WareHouseName
      ,SizeName
      ,ColorName
	  ,TotalFee
      FROM VW_WarehouseCountingDetail
      where GoodSysCode={goodSysCode} and IsTemp=0", Nothing, CommandType.Text, Nothing, False, False, 0)
        Try
            Me.CreateWarehouseCountingModel(cmd.Fill())
        Catch ex As Exception
            Throw ex
        Finally
            cmd.Dispose()
        End Try
    End Sub
    ''' <summary>
    ''' Maps each row by column name with implicit conversion. Columns not wrapped in
    ''' DataTools.NullFilter must be non-null for the assignment to succeed.
    ''' </summary>
    Public Sub CreateInvoiceDetailModel(dt As DataTable)
        InvoiceDetailList = New List(Of GoodCardInvoiceDetailModel)
        For Each row As DataRow In dt.Rows
            Dim item = New GoodCardInvoiceDetailModel
            item.GoodSysCode = row("GoodSysCode")
            item.NetQuantity = row("NetQuantity")
            item.Fee = row("Fee")
            item.Amani = row("Amani")
            item.Type = row("Type")
            ' A missing document link becomes 0, which the posted test (> 0) and the temp test (=
            ' 0) rely on.
            item.FK_DocsysCode = DataTools.NullFilter(row("FK_DocsysCode"), 0)
            item.InvoiceDate = row("InvoiceDate")
            item.InvoiceSerialNo = row("InvoiceSerialNo")
            item.FK_AccountSysCode = DataTools.NullFilter(row("FK_AccountSysCode"), 0)
            item.FeeNoCost = row("FeeNoCost")
            item.GoodType = row("GoodType")
            item.TotalFeeNoMaliat = row("TotalFeeNoMaliat")
            item.Sign = row("Sign")
            item.InvoiceMiladiDate = row("InvoiceMiladiDate")
            item.CustomerName = DataTools.NullFilter(row("CustomerName"), "")
            item.Quantity = row("Quantity")
            InvoiceDetailList.Add(item)
        Next
    End Sub
    ''' <summary>
    ''' Replaces InventoryDetailList. Link serials default to 0, which GetInvoiceNoInventoryList
    ''' treats as no invoice.
    ''' </summary>
    Public Sub CreateInventoryDetailModel(dt As DataTable)
        InventoryDetailList = New List(Of GoodCardInventoryModel)
        For Each row As DataRow In dt.Rows
            Dim item = New GoodCardInventoryModel
            item.InventorySerial = row("InventorySerial")
            item.Type = row("Type")
            item.ShamsiDate = row("ShamsiDate")
            item.MiladiDate = row("Date")
            item.IsTemp = DataTools.NullFilter(row("IsTemp"), 0)
            item.Fk_InvoiceSerial = DataTools.NullFilter(row("Fk_InvoiceSerial"), 0)
            item.Fk_TransferSerial = DataTools.NullFilter(row("Fk_TransferSerial"), 0)
            item.NetQuantity = row("NetQuantity")
            item.TypeTitle = DataTools.NullFilter(row("TypeTitle"), "")
            item.WarehouseName = DataTools.NullFilter(row("WarehouseName"), "")
            item.ColorName = DataTools.NullFilter(row("ColorName"), "")
            item.SizeName = DataTools.NullFilter(row("SizeName"), "")
            item.DateExpire = DataTools.NullFilter(row("DateExpire"), "")
            item.SerialNo = DataTools.NullFilter(row("SerialNo"), "")
            InventoryDetailList.Add(item)
        Next
    End Sub
    ''' <summary>
    ''' Also replaces InventoryDetailList, but maps only movement columns, so title, warehouse and
    ''' attribute fields keep their model defaults.
    ''' </summary>
    Public Sub CreateWareHouseTransferModel(dt As DataTable)
        InventoryDetailList = New List(Of GoodCardInventoryModel)
        For Each row As DataRow In dt.Rows
            Dim item = New GoodCardInventoryModel
            item.InventorySerial = row("InventorySerial")
            item.Type = row("Type")
            item.ShamsiDate = row("ShamsiDate")
            item.MiladiDate = row("Date")
            item.IsTemp = DataTools.NullFilter(row("IsTemp"), 0)
            item.Fk_InvoiceSerial = DataTools.NullFilter(row("Fk_InvoiceSerial"), 0)
            item.Fk_TransferSerial = DataTools.NullFilter(row("Fk_TransferSerial"), 0)
            item.NetQuantity = row("NetQuantity")
            InventoryDetailList.Add(item)
        Next
    End Sub

    ''' <summary>
    ''' Replaces the counting list. Comment, quantities, Unit, UnitRate, Fee and TotalFee are read
    ''' directly and must not be null.
    ''' </summary>
    Public Sub CreateWarehouseCountingModel(dt As DataTable)
        WarehouseCountingDetailList = New List(Of WarehouseCountingDetailModel)
        For Each row As DataRow In dt.Rows
            Dim item = New WarehouseCountingDetailModel
            item.Id = row("Id")
            item.ShamsiDate = row("ShamsiDate")
            item.MiladiDate = row("MiladiDate")
            item.Comment = row("Comment")
            item.Quantity = row("Quantity")
            item.RemainQty = row("RemainQty")
            item.RealQty = row("RealQty")
            item.RemainInvQty = row("RemainInvQty")
            item.InvQuantity = row("InvQuantity")
            item.SerialNo = DataTools.NullFilter(row("SerialNo"), "")
            item.DateExpire = DataTools.NullFilter(row("DateExpire"), "")
            item.Unit = row("Unit")
            item.UnitRate = row("UnitRate")
            item.Fee = row("Fee")
            item.WareHouseName = DataTools.NullFilter(row("WareHouseName"), "")
            item.SizeName = DataTools.NullFilter(row("SizeName"), "")
            item.ColorName = DataTools.NullFilter(row("ColorName"), "")
            item.TotalFee = row("TotalFee")
            WarehouseCountingDetailList.Add(item)
        Next
    End Sub

    ''' <summary>
    ''' Outflow categories are negated for display. With sellQty 5 and buyQty 8, the row shows Sell
    ''' -5 and Buy 8; temp quantities keep their sign.
    ''' </summary>
    Public Function GetInvoiceQtyList() As List(Of VgridDataModel)
        Dim list = New List(Of VgridDataModel)
        list.Add(New VgridDataModel With {
                                       .Sell = -sellQty,
                                       .Buy = buyQty,
                                       .FromSell = FromSellQty,
                                       .FromBuy = -FromBuyQty,
                                       .TransferIn = TransferInQty,
                                       .TransferOut = -TransferOutQty,
                                       .BuyTemp = buyTempQty,
                                       .SellTemp = sellTempQty
                                       })
        Return list
    End Function
    ''' <summary>
    ''' Amounts are copied with their stored signs, unlike the quantity row.
    ''' </summary>
    Public Function GetInvoiceAmountList() As List(Of VgridDataModel)
        Dim list = New List(Of VgridDataModel)
        list.Add(New VgridDataModel With {
                                       .Sell = sellAmount,
                                       .Buy = buyAmount,
                                       .FromSell = FromSellAmount,
                                       .FromBuy = FromBuyAmount,
                                       .TransferIn = TransferInAmount,
                                       .TransferOut = TransferOutAmount,
                                       .BuyTemp = buyTempAmount,
                                       .SellTemp = sellTempAmount
                                       })
        Return list
    End Function

    ''' <summary>
    ''' Counted quantities are added onto the remains: AccountingRemain 40 with WarehouseCountingQty
    ''' 3 gives 43. Out quantities are negated for display.
    ''' </summary>
    Public Function GetTotalList() As List(Of GoodCardTotalRemain)
        Dim totalList = New List(Of GoodCardTotalRemain)
        totalList.Add(New GoodCardTotalRemain With {
                                       .AccountingRemain = AccountingRemain + WarehouseCountingQty,
                                       .InventoryRemain = InventoryRemain + WarehouseCountingInvQty,
                                       .InventoryInQty = InventoryInQty,
                                       .InventoryOutQty = -InventoryOutQty,
                                       .AccountingInQty = AccountingInQty,
                                       .AccountingOutQty = -AccountingOutQty,
                                      .WarehouseCountingQty = WarehouseCountingQty,
                                      .WarehouseCountingInvQty = WarehouseCountingInvQty
                                       })
        Return totalList
    End Function

    ''' <summary>
    ''' Maps sellAmount, buyAmount and FromSellAmount into the first three fields and the negated
    ''' FromBuyAmount into UserPrice; the remaining fields are fixed literals, not read from the
    ''' lists.
    ''' </summary>
    Public Function GetGoodinfo() As List(Of GoodInfoModel)
        Dim totalList = New List(Of GoodInfoModel)
        totalList.Add(New GoodInfoModel With {
                      .LastFee = sellAmount,
                      .NetLastFee = buyAmount,
                      .LastFeeNoCost = FromSellAmount,
                      .UserPrice = -FromBuyAmount,
                      .Remain = 100,
                      .Weight = 20,
                      .Comment = "",
                      .GroupName1 = "",
                      .GroupName2 = "",
                      .LastDate = "1400",
                      .LastSeller = "harki",
                      .Term = ""
                  })
        Return totalList
    End Function

End Class
