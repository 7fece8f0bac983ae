' Reads the pending change records for one site from the AutoSync table and turns the rows they
' point at into view models for synchronization. The constructor loads that queue into dataList.
' The category, image and group methods filter dataList by EntityName themselves, while the stock,
' person and invoice methods work on a list the caller passes in. Each method joins the EntityId
' values into a comma list with ConvertIntArrayToString and places it in an IN clause. It then
' fills a DataTable through CustomCommand and disposes the command in Finally. DeleteSyncedItems
' removes processed queue rows by their Id. Option Compare Text makes the EntityName comparisons
' in the lambdas case-insensitive, so "goodscategory" also matches.
Option Compare Text

Imports PelvaVel.MySqlServer
Imports PelvaVel.myTools

Public Class AutoSyncDataService
    ''' <summary>
    ''' Set once by the constructor and used only to pick which AutoSync rows belong to this
    ''' instance.
    ''' </summary>
    Public ReadOnly _siteName As String
    ''' <summary>
    ''' Replaced as a whole, not appended to, each time GetListOfDataForSync runs. The filter
    ''' methods read it as a snapshot taken at that moment.
    ''' </summary>
    Public Property dataList As List(Of AutoSyncViewModel)

    Sub New(siteName As String)
        _siteName = siteName
        ' The queue loads during construction, so the filter methods can be called right away. A
        ' database error surfaces from New itself.
        GetListOfDataForSync()
    End Sub

    Sub GetListOfDataForSync()
        ' A fresh list on every call means calling it again discards the earlier snapshot instead
        ' of duplicating entries.
        dataList = New List(Of AutoSyncViewModel)
        ' A Nothing site name becomes an empty string, and each single quote is doubled so the
        ' name stays inside the SQL literal. For example, A'B is sent as 'A''B'.
        Dim cmd = New CustomCommand($"SELECT Id,EntityId,EntityName,ActionTitle,ModifiedDate,SiteName
                    FROM AutoSync where SiteName='{If(_siteName, "").Replace("'", "''")}'")
        Try
            Dim dt As DataTable = cmd.Fill()
            ' With zero rows dataList stays an empty list rather than Nothing, so the later Where
            ' filters still work.
            If dt.Rows.Count > 0 Then
                For Each row As DataRow In dt.Rows
                    Dim ol As New AutoSyncViewModel With {
                        .Id = row!Id,
                        .EntityId = row!EntityId,
                        .EntityName = row!EntityName,
                        .ActionTitle = row!ActionTitle,
                        .ModifiedDate = row!ModifiedDate,
                        .SiteName = row!SiteName
                    }
                    dataList.Add(ol)
                Next
            End If
        Catch ex As Exception
            Throw ex
        Finally
            ' Runs whether the fill succeeded or threw, so the command is released on both paths.
            cmd.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Each entry's EntityId is treated as a GoodSyscode. The LEFT join keeps goods that have no
    ''' row in VWGoodSimpleRemain, and ISNULL turns their missing remain into 0.
    ''' </summary>
    Function GetStockListForSync(list As List(Of AutoSyncViewModel)) As List(Of GoodViewModel)

        Dim RsltList As New List(Of GoodViewModel)
        Dim StrSerials As String = ""
        ' ConvertIntArrayToString needs at least one entry, so the serial string is built only for
        ' a non-empty list.
        If list.Count > 0 Then
            StrSerials = ConvertIntArrayToString(list)
        End If
        Dim cmd = New CustomCommand($"SELECT 
                                        ISNULL(VWGoodSimpleRemain.Remain,0) as Remain,
                                        StockTbl.GoodSyscode,
                                        StockTbl.Title,
                                        StockTbl.Comment,
                                        StockTbl.Code,
                                        StockTbl.BarCode, 
                                        StockTbl.FstUnit, 
                                        StockTbl.SecUnit, 
                                        StockTbl.UnitRate,
                                        StockTbl.SalePrice1,
                                        StockTbl.SalePrice2,
                                        StockTbl.SalePrice3, 
                                        StockTbl.SalePrice4,
                                        StockTbl.SalePrice5,
                                        StockTbl.DiscontPer,
                                        StockTbl.GroupID1,
                                        StockTbl.GroupID2,
                                        StockTbl.Weight,
                                        StockTbl.MaliatArzeshAfzoodeh,
                                        StockTbl.Avarez,
                                        StockTbl.GroupID3,
                                        StockTbl.CategoryID,
                                        StockTbl.IdTaxGov, 
                                        StockTbl.Fk_TaxUnitId,
                                        StockTbl.Field3
                                        FROM     StockTbl LEFT OUTER JOIN
                                        VWGoodSimpleRemain ON StockTbl.GoodSyscode = VWGoodSimpleRemain.GoodSyscode
                                        where StockTbl.GoodSyscode in ({StrSerials})")
        Try
            Dim dt As DataTable = cmd.Fill()
            If dt.Rows.Count > 0 Then
                For Each rw As DataRow In dt.Rows
                    ' Goods whose CategoryID is null or 0 are skipped and never sent. NullFilter
                    ' maps DBNull to "0", so both cases compare equal. For example, DBNull gives
                    ' "0" and the row is skipped, while 12 gives "12" and the row is kept.
                    If DataTools.NullFilter(rw!CategoryID, "0").ToString = "0" Then Continue For
                    Dim ol As New GoodViewModel
                    ol.product = New ProductViewModel
                    ol.detail = New DetailViewModel
                    ol.prices = New List(Of PriceViewModel)
                    ol.salesOptions = New List(Of OptionViewModel)
                    ol.properties = New List(Of OptionViewModel)
                    ol.product.AccountingId = rw!GoodSyscode
                    ol.product.title = rw!Title
                    ol.product.description = rw!Comment
                    ' Category and group ids travel as strings, with "0" standing for none,
                    ' matching the skip test above.
                    ol.product.categoryId = DataTools.NullFilter(rw!CategoryID, "0").ToString
                    ol.product.group1Id = DataTools.NullFilter(rw!GroupID1, "0").ToString
                    ol.product.group2Id = DataTools.NullFilter(rw!GroupID2, "0").ToString
                    ol.product.group3Id = DataTools.NullFilter(rw!GroupID3, "0").ToString
                    ' Barcode and technical code fall back to an empty string when null.
                    ol.detail.barCode = DataTools.NullFilter(rw!BarCode, "")
                    ol.detail.technicalCode = DataTools.NullFilter(rw!Code, "")
                    ol.detail.firstUnit = rw!FstUnit
                    ol.detail.secondUnit = rw!SecUnit
                    ol.detail.unitRate = rw!UnitRate
                    ol.detail.discountRate = rw!DiscontPer
                    ol.detail.Tax1Amount = rw!MaliatArzeshAfzoodeh
                    ol.detail.Tax2Amount = rw!Avarez
                    ol.detail.weight = rw!Weight
                    ol.detail.remain = rw!Remain
                    ol.detail.governmentalCode = DataTools.NullFilter(rw!IdTaxGov, "").ToString
                    ' A null tax unit becomes 0.
                    ol.detail.taxUnitId = DataTools.NullFilter(rw!Fk_TaxUnitId, 0)
                    ' This inner Try keeps one bad Field3 value from aborting the whole batch. Any
                    ' value that cannot be assigned to limitSaleCount becomes 0 instead.
                    Try
                        ol.detail.limitSaleCount = DataTools.NullFilter(rw!Field3, 0)
                    Catch ex As Exception
                        ol.detail.limitSaleCount = 0
                    End Try

                    ' Five price entries are always added, rows 1 to 5 in the order SalePrice1 to
                    ' SalePrice5. ProductId is left empty. salesOptions and properties stay empty
                    ' lists.
                    ol.prices.Add(New PriceViewModel With {.ProductId = "", .row = 1, .value = rw!SalePrice1})
                    ol.prices.Add(New PriceViewModel With {.ProductId = "", .row = 2, .value = rw!SalePrice2})
                    ol.prices.Add(New PriceViewModel With {.ProductId = "", .row = 3, .value = rw!SalePrice3})
                    ol.prices.Add(New PriceViewModel With {.ProductId = "", .row = 4, .value = rw!SalePrice4})
                    ol.prices.Add(New PriceViewModel With {.ProductId = "", .row = 5, .value = rw!SalePrice5})
                    RsltList.Add(ol)
                Next
            End If
            Return RsltList
        Catch ex As Exception
            Throw ex
        Finally
            cmd.Dispose()
        End Try
    End Function


    Public Function GetGoodsCategoryList() As List(Of CategoryViewModel)
        Dim result As New List(Of CategoryViewModel)
        ' Only queue entries tagged GoodsCategory are used. Their EntityId is the GoodsCategoryTBL
        ' ID.
        Dim list As List(Of AutoSyncViewModel) = Me.dataList.Where(Function(x) x.EntityName = "GoodsCategory").ToList
        Dim StrSerials As String = ""
        If list.Count > 0 Then
            StrSerials = ConvertIntArrayToString(list)
        End If
        ' The command is built even for an empty list, but Fill runs only inside the Count check
        ' below. An empty queue therefore returns an empty list without querying, and the command
        ' is still disposed.
        Dim cmd = New CustomCommand($"SELECT ID,Title,PID FROM GoodsCategoryTBL where ID in ({StrSerials})")


        Try
            If list.Count > 0 Then
                Dim dt As DataTable = cmd.Fill()
                If dt.Rows.Count > 0 Then
                    For Each row As DataRow In dt.Rows
                        Dim ol As New CategoryViewModel
                        ' Ids are stored as text. A null PID reads as DBNull, whose ToString is an
                        ' empty string, so a root category gets ParentId "".
                        ol.AccountingId = row("ID").ToString
                        ol.Title = row!Title
                        ol.ParentId = row("PID").ToString
                        result.Add(ol)
                    Next
                End If
            End If
            Return result
        Catch ex As Exception
            Throw ex
        Finally
            cmd.Dispose()
        End Try

    End Function


    Public Function GetGoodsCategoryImageList() As List(Of CategoryImageViewModel)
        Dim result As New List(Of CategoryImageViewModel)
        ' Uses the same GoodsCategory entries as GetGoodsCategoryList, so any category change also
        ' sends that category's image.
        Dim list As List(Of AutoSyncViewModel) = Me.dataList.Where(Function(x) x.EntityName = "GoodsCategory").ToList
        Dim StrSerials As String = ""
        If list.Count > 0 Then
            StrSerials = ConvertIntArrayToString(list)
        End If
        ' The WHERE clause drops categories without an image, so fewer items can come back than
        ' were queued.
        Dim cmd = New CustomCommand($"SELECT ID,Title,CatImage FROM GoodsCategoryTBL where CatImage is not null and ID in ({StrSerials})")

        Try
            If list.Count > 0 Then
                Dim dt As DataTable = cmd.Fill()
                If dt.Rows.Count > 0 Then
                    For Each row As DataRow In dt.Rows
                        Dim ol As New CategoryImageViewModel
                        ol.AccountingId = row("ID").ToString
                        ' The category title doubles as the image's alt text.
                        ol.ImageAlt = row!Title
                        ' A DataRow returns DBNull.Value, not Nothing, for SQL nulls, so this test
                        ' passes for every row. The "CatImage is not null" filter is what ensures
                        ' the cast gets bytes.
                        If row("CatImage") IsNot Nothing Then
                            ' Base64 turns every 3 bytes into 4 characters. For example, a
                            ' 3000-byte image becomes a 4000-character string.
                            ol.ImageBase64 = Convert.ToBase64String(CType(row("CatImage"), Byte()))
                        End If
                        result.Add(ol)
                    Next
                End If
            End If
            Return result
        Catch ex As Exception
            Throw ex
        Finally
            cmd.Dispose()
        End Try
    End Function


    Public Function GetGoodsImageList() As List(Of GoodsImageViewModel)
        Dim result As New List(Of GoodsImageViewModel)
        ' For GoodsImage entries, EntityId is the GoodsImagesTBL row ID, not the good's code.
        Dim list As List(Of AutoSyncViewModel) = Me.dataList.Where(Function(x) x.EntityName = "GoodsImage").ToList
        Dim StrSerials As String = ""
        If list.Count > 0 Then
            StrSerials = ConvertIntArrayToString(list)
        End If
        Dim cmd = New CustomCommand($"SELECT ID,Images,FK_GoodSysCode FROM GoodsImagesTBL where Images is not null and ID in ({StrSerials})")

        Try
            If list.Count > 0 Then
                Dim dt As DataTable = cmd.Fill()
                If dt.Rows.Count > 0 Then
                    For Each row As DataRow In dt.Rows
                        Dim ol As New GoodsImageViewModel
                        ' AccountingId is the owning good and ImageAlt is the image row's own ID
                        ' as text. Several images of one good therefore share an AccountingId but
                        ' differ in ImageAlt.
                        ol.AccountingId = row("FK_GoodSysCode").ToString
                        ol.ImageAlt = row("ID").ToString

                        ' As with the category images, only the "Images is not null" filter keeps
                        ' DBNull away from the Byte() cast.
                        If row("Images") IsNot Nothing Then
                            ol.ImageBase64 = Convert.ToBase64String(CType(row("Images"), Byte()))
                        End If
                        result.Add(ol)
                    Next
                End If
            End If
            Return result
        Catch ex As Exception
            Throw ex
        Finally
            cmd.Dispose()
        End Try
    End Function

    Public Function GetStockGroup1List() As List(Of GoodGroupViewModel)
        Dim result As New List(Of GoodGroupViewModel)
        ' The three group methods differ only in the EntityName tag and the table. StockGroup1
        ' entries are looked up in stockGroup1Tbl by GroupId.
        Dim list As List(Of AutoSyncViewModel) = Me.dataList.Where(Function(x) x.EntityName = "StockGroup1").ToList
        Dim StrSerials As String = ""
        If list.Count > 0 Then
            StrSerials = ConvertIntArrayToString(list)
        End If
        Dim cmd = New CustomCommand($"SELECT GroupId,GroupName FROM stockGroup1Tbl where GroupId in ({StrSerials})")

        Try
            If list.Count > 0 Then
                Dim dt As DataTable = cmd.Fill()
                If dt.Rows.Count > 0 Then
                    For Each row As DataRow In dt.Rows
                        Dim ol As New GoodGroupViewModel
                        ' GroupId is assigned as read rather than through ToString as the category
                        ' ids are, so the conversion depends on AccountingId's declared type.
                        ol.AccountingId = row!GroupId
                        ol.title = row!GroupName
                        result.Add(ol)
                    Next
                End If
            End If
            Return result
        Catch ex As Exception
            Throw ex
        Finally
            cmd.Dispose()
        End Try

    End Function

    Public Function GetStockGroup2List() As List(Of GoodGroupViewModel)
        Dim result As New List(Of GoodGroupViewModel)
        ' StockGroup2 entries map to stockGroup2Tbl, with the same empty-queue short cut as the
        ' other group lists.
        Dim list As List(Of AutoSyncViewModel) = Me.dataList.Where(Function(x) x.EntityName = "StockGroup2").ToList
        Dim StrSerials As String = ""
        If list.Count > 0 Then
            StrSerials = ConvertIntArrayToString(list)
        End If
        Dim cmd = New CustomCommand($"SELECT GroupId,GroupName FROM stockGroup2Tbl where GroupId in ({StrSerials})")

        Try
            If list.Count > 0 Then
                Dim dt As DataTable = cmd.Fill()
                If dt.Rows.Count > 0 Then
                    For Each row As DataRow In dt.Rows
                        Dim ol As New GoodGroupViewModel
                        ol.AccountingId = row!GroupId
                        ol.title = row!GroupName

                        result.Add(ol)
                    Next
                End If
            End If
            Return result
        Catch ex As Exception
            Throw ex
        Finally
            cmd.Dispose()
        End Try
    End Function

    Public Function GetStockGroup3List() As List(Of GoodGroupViewModel)
        Dim result As New List(Of GoodGroupViewModel)
        ' StockGroup3 entries map to stockGroup3Tbl. Like the other two, it returns an empty list
        ' without querying when nothing is queued.
        Dim list As List(Of AutoSyncViewModel) = Me.dataList.Where(Function(x) x.EntityName = "StockGroup3").ToList
        Dim StrSerials As String = ""
        If list.Count > 0 Then
            StrSerials = ConvertIntArrayToString(list)
        End If
        Dim cmd = New CustomCommand($"SELECT GroupId,GroupName FROM stockGroup3Tbl where GroupId in ({StrSerials})")
        Try
            If list.Count > 0 Then
                Dim dt As DataTable = cmd.Fill()
                If dt.Rows.Count > 0 Then
                    For Each row As DataRow In dt.Rows
                        Dim ol As New GoodGroupViewModel
                        ol.AccountingId = row!GroupId
                        ol.title = row!GroupName
                        result.Add(ol)
                    Next
                End If
            End If
            Return result
        Catch ex As Exception
            Throw ex
        Finally
            cmd.Dispose()
        End Try

    End Function

    ''' <summary>
    ''' EntityId is treated as the person's FK_AccountSysCode. Only persons with a non-empty eShopId
    ''' are returned, so accounts never linked to the shop drop out silently.
    ''' </summary>
    Public Function GetPersonListForSync(list As List(Of AutoSyncViewModel)) As List(Of UserModifyViewModel)
        Dim UsersList As New List(Of UserModifyViewModel)
        Dim strCodes As String = ""
        If list.Count > 0 Then
            strCodes = ConvertIntArrayToString(list)
        End If

        Dim cmd As New CustomCommand($"SELECT PersonTbl.eShopId,
	          PersonTbl.Fk_TaxPersonKindId,
	          VW_Account_Remain.Remain,
	          PersonTbl.SalePriceNo,
	          PersonTbl.FK_AccountSysCode
              FROM     PersonTbl LEFT OUTER JOIN
              VW_Account_Remain ON PersonTbl.FK_AccountSysCode = VW_Account_Remain.Account
              where ISNULL(PersonTbl.eShopId,'')<>'' and PersonTbl.FK_AccountSysCode in ({strCodes})")
        Try
            Dim dt As DataTable = cmd.Fill()
            If dt.Rows.Count > 0 Then
                For Each rw As DataRow In dt.Rows
                    Dim newUser As New UserModifyViewModel
                    ' eShopId becomes the shop-side Id, and the accounting side is identified by
                    ' the account code.
                    newUser.Id = DataTools.NullFilter(rw!eShopId, "")
                    newUser.AccountingId = rw!FK_AccountSysCode
                    ' The LEFT join leaves Remain null for accounts with no balance row, and
                    ' NullFilter turns that into 0.
                    newUser.Remain = DataTools.NullFilter(rw!Remain, 0)
                    ' A person with no tax kind defaults to account type 1.
                    newUser.AccountType = DataTools.NullFilter(rw!Fk_TaxPersonKindId, 1)
                    newUser.PriceLevel = rw!SalePriceNo
                    ' TaxCode is always sent empty.
                    newUser.TaxCode = ""

                    UsersList.Add(newUser)
                Next
            End If

            Return UsersList
        Catch ex As Exception
            Throw ex
        Finally
            cmd.Dispose()
        End Try

    End Function

    ''' <summary>
    ''' The INNER join means an invoice with no detail rows yields nothing. The ShopToken filter
    ''' keeps only invoices that came from the shop.
    ''' </summary>
    Public Function GetInvoiceDetailListForSync(list As List(Of AutoSyncViewModel)) As List(Of InvoiceModifyViewModel)
        Dim result As New List(Of InvoiceModifyViewModel)
        Dim strSerials As String = ""
        If list.Count > 0 Then
            strSerials = ConvertIntArrayToString(list)
        End If
        Dim cmd As New CustomCommand($"SELECT InvoiceTbl.InvoiceSerialNo,
                                        InvoiceTbl.ShopToken, 
                                        invoiceDetailTbl.GoodSysCode,
                                        invoiceDetailTbl.Quantity,
                                        invoiceDetailTbl.Fee,
                                        invoiceDetailTbl.Unit,
                                        invoiceDetailTbl.UnitRate,
                                        invoiceDetailTbl.DiscountPercent, 
                                        invoiceDetailTbl.MaliatArzeshAfzoodeh,
	                        			invoiceDetailTbl.Avarez,
                                        invoiceDetailTbl.SerialNo
                                        FROM     InvoiceTbl INNER JOIN
                                        invoiceDetailTbl ON InvoiceTbl.InvoiceSerialNo = invoiceDetailTbl.FK_InvoiceSysCode
                                        where ISNULL( ShopToken,'')<>'' and InvoiceSerialNo in ({strSerials})")

        Try
            Dim dt As DataTable = cmd.Fill()

            If dt.Rows.Count > 0 Then
                'Grouping di
                Dim Alist As New Dictionary(Of Integer, String)
                Dim currentValue As String = ""
                Dim curentKey = 0

                ' For example, the rows (10,"A",good1), (10,"A",good2) and (11,"B",good3) produce
                ' {10:"A", 11:"B"}. That gives two invoices, with two details and one detail.
                For Each row As DataRow In dt.Rows
                    currentValue = row!ShopToken
                    curentKey = row!InvoiceSerialNo
                    If Not Alist.ContainsKey(curentKey) Then
                        Alist.Add(curentKey, currentValue)
                    End If
                Next

                For Each kvp In Alist
                    ' Details are gathered by matching ShopToken within the already filled table,
                    ' not by serial. Grouping therefore relies on each token belonging to a single
                    ' invoice in the result.
                    Dim mydetails As DataRow() = dt.[Select]($"ShopToken ='{kvp.Value}'")
                    Dim newRow As New InvoiceModifyViewModel
                    ' InvoiceId carries the shop token, while the accounting serial goes in
                    ' InvoiceSerialNo.
                    newRow.InvoiceId = kvp.Value
                    newRow.InvoiceSerialNo = kvp.Key
                    newRow.Details = New List(Of InvoiceDetailModifyViewModel)
                    For Each det As DataRow In mydetails
                        Dim mInvoice As New InvoiceDetailModifyViewModel
                        mInvoice.ProductAccountingId = det("GoodSysCode")
                        mInvoice.Quantity = det("Quantity")
                        mInvoice.Fee = det("Fee")
                        mInvoice.Unit = det("Unit")
                        mInvoice.UnitRate = det("UnitRate")
                        mInvoice.DiscountRate = det("DiscountPercent")
                        mInvoice.Tax1Amount = det("MaliatArzeshAfzoodeh")
                        mInvoice.Tax2Amount = det("Avarez")
                        ' Only SerialNo is null-guarded. The other detail columns are assigned as
                        ' read.
                        mInvoice.SerialNo = DataTools.NullFilter(det("SerialNo"), "")
                        newRow.Details.Add(mInvoice)
                    Next
                    result.Add(newRow)
                Next
            End If
            Return result
        Catch ex As Exception
            Throw ex
        Finally
            cmd.Dispose()
        End Try

    End Function


    Public Function GetInvoiceStatusListForSync(list As List(Of AutoSyncViewModel)) As List(Of InvoiceStatusModifyViewModel)
        Dim result As New List(Of InvoiceStatusModifyViewModel)
        Dim strSerials As String = ""
        If list.Count > 0 Then
            strSerials = ConvertIntArrayToString(list)
        End If
        ' Returns one row per invoice, with no detail join, so invoices without detail lines are
        ' included here.
        Dim cmd As New CustomCommand($"SELECT InvoiceTbl.InvoiceSerialNo,
                                        InvoiceTbl.ShopToken, 
                                        InvoiceTbl.StatusID
                                        From InvoiceTbl
                                        where ISNULL( ShopToken,'')<>'' and InvoiceSerialNo in ({strSerials})")

        Try
            Dim dt As DataTable = cmd.Fill()

            If dt.Rows.Count > 0 Then
                For Each row As DataRow In dt.Rows
                    Dim curentRow As New InvoiceStatusModifyViewModel
                    curentRow.Id = row!ShopToken
                    curentRow.InvoiceSerial = row!InvoiceSerialNo
                    ' A null status is reported as 0.
                    curentRow.StatusId = DataTools.NullFilter(row!StatusID, 0)
                    result.Add(curentRow)
                Next

            End If
            Return result
        Catch ex As Exception
            Throw ex
        Finally
            cmd.Dispose()
        End Try

    End Function


    ''' <summary>
    ''' Builds the body of an SQL IN list from the EntityId values. For example, EntityIds 5 and 9
    ''' give "5,9," and the last character is removed, leaving "5,9". The list must be non-empty,
    ''' because an empty string would make Remove start at -1, which throws.
    ''' </summary>
    Function ConvertIntArrayToString(ByVal list As List(Of AutoSyncViewModel)) As String
        Dim str As String = ""
        For Each tmp In list
            str &= tmp.EntityId.ToString + ","
        Next
        Return str.Remove(str.Length - 1)
    End Function
    ''' <summary>
    ''' Same joining for plain integers, used by DeleteSyncedItems with AutoSync Id values. It has
    ''' the same non-empty requirement.
    ''' </summary>
    Function ConvertIntArrayToString(ByVal list As List(Of Integer)) As String
        Dim str As String = ""
        For Each tmp In list
            str &= tmp.ToString + ","
        Next
        Return str.Remove(str.Length - 1)
    End Function
    ''' <summary>
    ''' Expects AutoSync.Id values rather than EntityIds, so only the processed queue rows are
    ''' removed. An error raised by Execute is caught, and the caller sees only False.
    ''' </summary>
    Function DeleteSyncedItems(list As List(Of Integer)) As Boolean
        Dim cmd = New CustomCommand($"Delete AutoSync where Id in ({ConvertIntArrayToString(list)})")

        Try
            cmd.Execute(False)
            Return True
        Catch ex As Exception
            Return False

        Finally
            ' Disposes the command after both the True and the False return.
            cmd.Dispose()
        End Try
    End Function
End Class
