' Builds the inventory opening entries for the new fiscal year from the per-good remains of the
' old year. Goods with a positive remain go into one TransferIn inventory and goods with a
' negative remain go into one TransferOut inventory. Each inventory gets its date and year id, and
' its body is filled by CreateInvoiceBody. It is then saved through the same command and invoice
' serial. Both parts are optional and independent, and the chain continues with the successor
' afterwards.
Option Compare Text

Imports PelvaVel.MySqlServer

Public Class CreateInventoryFiscalYear
    Inherits FiscalYearHandler
    Public GoodListIn As List(Of GoodDetailInventoryRemain)
    Public GoodListOut As List(Of GoodDetailInventoryRemain)
    Public inventoryIn As InventoryCls
    Public inventoryOut As InventoryCls
    Public Overrides Sub Execute(ByVal fiscalYearObj As FiscalYearCls, ByVal CMD As CustomCommand)
        ' Goods whose remain is exactly zero fall into neither list and produce no row.
        GoodListIn = (From x In fiscalYearObj.GoodDetailInventoryRemainList
                      Where x.remain > 0).ToList
        GoodListOut = (From x In fiscalYearObj.GoodDetailInventoryRemainList
                       Where x.remain < 0).ToList
        Dim temp As Object = fiscalYearObj.docCode
        If GoodListIn.Any Then
            inventoryIn = New InventoryCls(InventoryCls.InventoryTypeCST.TransferIn, CMD)
            inventoryIn.InventoryDate = fiscalYearObj.newYearInfo.StartDateShamsi
            ' Under the DeleteDoc close kind the entries are stored under year id 1 rather than
            ' the new year's id; the same rule is repeated for the outgoing inventory below.
            If fiscalYearObj.CloseKind = FiscalYearCls.CloseKindEnum.DeleteDoc Then
                inventoryIn.YearId = 1
            Else
                inventoryIn.YearId = fiscalYearObj.newYearInfo.Id
            End If
            CreateInvoiceBody(inventoryIn, GoodListIn)

            inventoryIn.SaveAsOpeningFiscalRemain(fiscalYearObj.InvoiceSerial, CMD)
        End If

        If GoodListOut.Any Then
            inventoryOut = New InventoryCls(InventoryCls.InventoryTypeCST.TransferOut, CMD)
            inventoryOut.InventoryDate = fiscalYearObj.newYearInfo.StartDateShamsi
            If fiscalYearObj.CloseKind = FiscalYearCls.CloseKindEnum.DeleteDoc Then
                inventoryOut.YearId = 1
            Else
                inventoryOut.YearId = fiscalYearObj.newYearInfo.Id
            End If
            CreateInvoiceBody(inventoryOut, GoodListOut)

            inventoryOut.SaveAsOpeningFiscalRemain(fiscalYearObj.InvoiceSerial, CMD)
        End If
        ' The successor runs whether or not either inventory was saved.
        If successor IsNot Nothing Then
            successor.Execute(fiscalYearObj, CMD)
        End If
    End Sub

    ''' <summary>
    ''' Refills the inventory's body table with one row per good, converting the remain into a
    ''' positive quantity for the inventory's direction.
    ''' </summary>
    Sub CreateInvoiceBody(inventory As InventoryCls, GoodList As List(Of GoodDetailInventoryRemain))
        ' Clearing first keeps rows from any earlier fill out of the saved body.
        inventory.InventoryBody.Clear()
        Dim k As Integer = 1
        For Each g In GoodList
            Dim myrow = inventory.InventoryBody.NewRow
            myrow("GoodSysCode") = g.goodSysCode
            myrow("Comment") = ""
            If inventory.Type = InventoryCls.InventoryTypeCST.TransferIn Then
                myrow("Quantity") = g.remain
            Else
                ' Outgoing remains are negative, so they are flipped; a remain of -5 becomes a
                ' quantity of 5.
                myrow("Quantity") = g.remain * -1
            End If

            myrow("Unit") = ""
            myrow("UnitRate") = 1
            ' Empty text is stored as DBNull rather than an empty string, and the same applies to
            ' the expiry date below.
            myrow("SerialNo") = IIf(g.serialNo <> "", g.serialNo, DBNull.Value)
            myrow("DateExpire") = IIf(g.dateExpire <> "", g.dateExpire, DBNull.Value)
            ' Size, color and warehouse values of zero or less are treated as absent and stored as
            ' DBNull.
            myrow("Size") = IIf(g.size > 0, g.size, DBNull.Value)
            myrow("Color") = IIf(g.color > 0, g.color, DBNull.Value)
            myrow("WareHouse") = IIf(g.wareHouse > 0, g.wareHouse, DBNull.Value)
            myrow("Field1") = ""
            myrow("Field2") = ""
            ' Row numbers are 1-based in list order, so three goods get 1, 2 and 3.
            myrow("RowNo") = k
            k = k + 1
            inventory.InventoryBody.Rows.Add(myrow)
        Next
        ' Marks the new rows as unchanged in the DataTable's change tracking before the body is
        ' saved.
        inventory.InventoryBody.AcceptChanges()
    End Sub


End Class
