' Builds an opening buy invoice for every good whose stock remain is above zero and links it to
' the opening document's stock line. Execute filters the items, creates an InvoiceCls and fills
' its body row by row. It then looks up the document detail row for the stock account and asks the
' invoice to save itself. The resulting serial is copied back onto the shared fiscal year object.
' Option Compare Text makes the string comparisons in CreateInvoiceBody case-insensitive.
Option Compare Text
Imports PelvaVel

Public Class CreateInvoiceFiscalYear
    Inherits FiscalYearHandler

    Public GoodList As List(Of GoodDetailRemain)
    Public invoice As InvoiceCls
    ''' <summary>
    ''' Copied from fiscalYearObj in Execute and used by GetDocDetailSysCode, so it must be set
    ''' before that query runs.
    ''' </summary>
    Public docCode As Integer
    Public Sub New()
    End Sub

    Public Overrides Sub Execute(fiscalYearObj As FiscalYearCls, CMD As PelvaVel.MySqlServer.CustomCommand)
        ' Items with a zero or negative remain are dropped. If none are left, no invoice is
        ' created and the step only forwards.
        GoodList = fiscalYearObj.GoodDetailRemainList.Where(Function(x) x.remain > 0).ToList
        docCode = fiscalYearObj.docCode
        If GoodList.Any() Then
            invoice = New InvoiceCls(fiscalYearObj.projetId, fiscalYearObj.projectName, True, CMD)
            invoice.Type = InvoiceCls.InvoiveTypeCST.Buy
            invoice.InvoiceDate = fiscalYearObj.newYearInfo.StartDateShamsi
            ' In DeleteDoc mode the invoice goes into year 1, the only year CreateNewFiscalYear
            ' keeps in that mode; otherwise it goes into the new year's Id.
            If fiscalYearObj.CloseKind = FiscalYearCls.CloseKindEnum.DeleteDoc Then
                invoice.yearId = 1
            Else
                invoice.yearId = fiscalYearObj.newYearInfo.Id
            End If
            ' The body must be filled and FK_DocsysCode looked up before
            ' CreateCloseFiscalOpeningRemain saves the invoice.
            CreateInvoiceBody()
            invoice.FK_DocsysCode = GetDocDetailSysCode(CMD)
            invoice.CreateCloseFiscalOpeningRemain(False, CMD)
            fiscalYearObj.InvoiceSerial = invoice.InvoiceSerial
        End If
        If successor IsNot Nothing Then
            successor.Execute(fiscalYearObj, CMD)
        End If
    End Sub

    Public Sub CreateInvoiceBody()
        ' Clearing the body first means it holds only rows built from GoodList, and RowNo numbers
        ' them from 1.
        invoice.InvoiceBody.Clear()
        Dim rowNo As Integer = 1
        For Each item As GoodDetailRemain In GoodList
            Dim newRow As DataRow = invoice.InvoiceBody.NewRow
            newRow("Unit") = ""
            newRow("UnitRate") = 1
            ' Quantity is the remaining stock, and both Fee and BuyLastFee take the item's fee.
            ' Every computed amount column starts at 0.
            newRow("Quantity") = item.remain
            newRow("DiscountPercent") = 0
            newRow("WeightCar") = 0
            newRow("WeighCarwithBar") = 0
            newRow("DiscountPercent2") = 0
            newRow("DiscountFee") = 0
            newRow("VisitorFee") = 0
            newRow("VisitorPer") = 0
            newRow("Cost") = 0
            newRow("Title") = ""
            newRow("BuyLastFee") = item.fee
            newRow("IsCardDiscount") = False
            newRow("UserPrice") = 0
            newRow("Fee") = item.fee
            ' Empty serial or expiry strings become DBNull rather than empty text, and so do
            ' non-positive color, size or warehouse values. Under Option Compare Text the
            ' empty-string tests are textual.
            newRow("SerialNo") = IIf(item.serialNo <> "", item.serialNo, DBNull.Value)
            newRow("DateExpire") = IIf(item.dateExpire <> "", item.dateExpire, DBNull.Value)
            newRow("Code") = ""
            newRow("BarCode") = ""
            newRow("Term") = ""
            newRow("Weight") = 0
            newRow("GoodSysCode") = item.goodSysCode
            newRow("GoodCode") = item.goodSysCode
            newRow("Color") = IIf(item.color > 0, item.color, DBNull.Value)
            newRow("Size") = IIf(item.size > 0, item.size, DBNull.Value)
            newRow("WareHouse") = IIf(item.wareHouse > Decimal.Zero, item.wareHouse, DBNull.Value)
            newRow("MaliatArzeshAfzoodeh") = 0
            newRow("Avarez") = 0
            newRow("SysCode") = 0
            newRow("PromotionGoodSysCode") = 0
            newRow("RowNo") = rowNo
            newRow("BenefitCost") = 0
            newRow("UnitFee") = 0
            newRow("SubTotalFee") = 0
            newRow("DiscountAmount") = 0
            newRow("DiscountAmount2") = 0
            newRow("MaliatAmount") = 0
            newRow("AvarezAmount") = 0
            newRow("TotalFee") = 0
            newRow("Profit") = 0
            newRow("VisitorAmount") = 0
            newRow("NetFee") = 0
            rowNo += 1
            invoice.InvoiceBody.Rows.Add(newRow)
        Next
        ' AcceptChanges sets every row's state to Unchanged, so the table no longer reports the
        ' new rows as Added.
        invoice.InvoiceBody.AcceptChanges()
    End Sub

    Function GetDocDetailSysCode(currentCmd As MySqlServer.CustomCommand) As Integer
        ' Returns the Syscode of the first detail row of docCode posted to
        ' AppVar.RemainStockMoeinCode75, or 0 when the document has no such row.
        Dim CMD As New MySqlServer.CustomCommand("select Syscode from DocDetailTbl where Fk_docSysCode=@docCode and (Fk_AccountId=@AccountId) ", , CommandType.Text, currentCmd)
        Try
            CMD.Parameters("docCode", docCode, "AccountId", AppVar.RemainStockMoeinCode75)
            If CMD.Read Then
                Return CInt(CMD.Field("Syscode"))
            Else
                Return 0
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Function
End Class
