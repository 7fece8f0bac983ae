' Handles edits in the invoice body grid. Each changed cell is routed by column name to one of
' several actions: refill the row from a good, restore a cleared default, derive quantity or fee,
' or parse a scanned barcode in one of three layouts. Afterwards the row is either committed, with
' the totals refreshed, or rolled back. The handler and PromotionCheck share CurrentGooodCode,
' CurrentGood, NotFocusNextCol and Invoice.InvoiceBody; PromotionCheck rebuilds the promotion rows
' tied to a good and restores CurrentGooodCode afterwards. Option Compare Text makes VB string
' comparisons here, Select Case labels included, case-insensitive.
Option Compare Text

Imports System.ComponentModel
Imports DevExpress.Data.Filtering
Imports DevExpress.Utils
Imports DevExpress.XtraSplashScreen
Imports Belroro.net.ProgramSetting
Imports System.Reflection
Imports PelvaVel
Imports PelvaVel.myTools.DataTools

Partial Public Class FactorForm
    Inherits DevExpress.XtraBars.Ribbon.RibbonForm

#Region "Controls"

#End Region

#Region "globalVariable"

#End Region

#Region "Events"

    ''' <summary>
    ''' Negative handles in an XtraGrid view belong to group rows or the new-item row, which carry
    ''' no data row to edit, so they are ignored.
    ''' </summary>
    Private Sub MainGridView_CellValueChanged(sender As Object, e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs) Handles MainGridView.CellValueChanged
        If e.RowHandle < 0 Then Exit Sub
        Dim CurrenRow As DataRowView = Nothing
        ' Set only by barcode paths that fill a row; it makes the handler move focus to the new
        ' row's good cell once the row is committed.
        Dim AutoNewRow As Boolean = False
        Try
            CurrenRow = CType(MainGridView.GetRow(e.RowHandle), DataRowView)
            If CurrenRow Is Nothing Then Exit Sub
            ' Because of Option Compare Text, the mixed-case label "dateExpire" below still
            ' matches the lowercased field name.
            Select Case LCase(e.Column.FieldName)
                Case "goodsyscode", "goodcode"
                    ' If the entered value is not convertible to Integer, the exception is
                    ' swallowed and CurrentGooodCode keeps its previous value, so no refill
                    ' happens.
                    Try
                        CurrentGooodCode = CType(e.Value, Integer)
                        If CurrentGooodCode > 0 Then
                            FillRow()
                            MakeNewRow(True)
                        End If
                    Catch ex As Exception
                    End Try
                Case "fee"
                    ' A negative fee is read as a total for the whole unit and turned into a
                    ' per-unit price, e.g. -1200 with UnitRate 12 gives 100. The Integer
                    ' CurrentGooodCode acts as a Boolean here, so any nonzero code passes.
                    ' FormatCurrency with -1 digits uses the regional default before CDec parses
                    ' the text back.
                    If e.Value < 0 And CurrentGooodCode Then
                        CurrenRow("fee") = CDec(FormatCurrency(-e.Value / CurrentGood.UnitRate, -1))
                    End If
                Case "quantity"
                    ' Clearing the quantity restores the configured default instead of leaving it
                    ' empty.
                    If NullFilter(e.Value, Nothing) Is Nothing Then
                        CurrenRow("Quantity") = ProgramSetting.Invoice.DefaultQuantity
                    End If

                    If CurrentGooodCode > 0 Then
                        ' For serial-numbered goods, an entered count above 1 is handed to
                        ' FillSerialNos with the data row, and this row's own quantity is then
                        ' forced to 1.
                        If CurrentGood.SerialNo Then
                            If e.Value > 1 Then
                                FillSerialNos(e.Value, CurrenRow.Row)
                            End If
                            CurrenRow(e.Column.FieldName) = 1
                        End If

                    End If
                    ' Promotions are recomputed on the quantity in base units, e.g. Quantity 3
                    ' with UnitRate 12 passes 36. This runs only for the two sell invoice types
                    ' when auto-insert is enabled.
                    If CurrentGood.HasPromotion And ProgramSetting.Invoice.PromotionGoodsAutoInsert And (Invoice.Type = InvoiceCls.InvoiveTypeCST.Sell2 Or Invoice.Type = InvoiceCls.InvoiveTypeCST.FromSell) Then
                        PromotionCheck(CType(CurrenRow("GoodSysCode"), Integer), CurrenRow("Quantity") * CurrenRow("UnitRate"), CType(CurrenRow("RowNo"), Integer))
                    End If
                Case "discountpercent"
                    ' The following cases restore a cleared value from the current good or to
                    ' zero, so these numeric columns are never left null.
                    If NullFilter(e.Value, Nothing) Is Nothing Then
                        CurrenRow("DiscountPercent") = CurrentGood.DiscountPer
                    End If
                Case "discountpercent2"
                    If NullFilter(e.Value, Nothing) Is Nothing Then
                        CurrenRow("DiscountPercent2") = 0
                    End If
                Case "maliatarzeshafzoodeh"
                    If NullFilter(e.Value, Nothing) Is Nothing Then
                        CurrenRow("MaliatArzeshAfzoodeh") = CurrentGood.MaliatArzeshAfzoodeh
                    End If
                Case "avarez"
                    If NullFilter(e.Value, Nothing) Is Nothing Then
                        CurrenRow("avarez") = CurrentGood.Avarez
                    End If
                Case "unit"
                    ' Changing the unit changes UnitRate, so the promotion quantity is recomputed
                    ' exactly as for a quantity change.
                    If CurrentGood.HasPromotion And ProgramSetting.Invoice.PromotionGoodsAutoInsert And (Invoice.Type = InvoiceCls.InvoiveTypeCST.Sell2 Or Invoice.Type = InvoiceCls.InvoiveTypeCST.FromSell) Then
                        PromotionCheck(CType(CurrenRow("GoodSysCode"), Integer), CurrenRow("Quantity") * CurrenRow("UnitRate"), CType(CurrenRow("RowNo"), Integer))
                    End If
                Case "cost"
                    ' With CurID 0, a positive cost is added to the current Fee as is. Otherwise
                    ' it is converted first, e.g. cost 50 with BaseRateBox 2 and MainRateBox 4
                    ' adds 100. Each change adds to whatever Fee already holds.
                    If CurID = 0 Then
                        If e.Value > 0 Then
                            CurrenRow("Fee") = CurrenRow("Fee") + e.Value
                        End If
                    Else
                        If e.Value > 0 Then
                            CurrenRow("Fee") = CurrenRow("Fee") + ((e.Value / BaseRateBox.EditValue) * MainRateBox.EditValue)
                        End If

                    End If
                Case "weighcarwithbar"
                    ' Net quantity is the gross weight minus the vehicle weight, e.g. 1500 - 1200
                    ' = 300; the same formula runs whichever of the two weights was edited.
                    CurrenRow("quantity") = CurrenRow("WeighCarwithBar") - CurrenRow("WeightCar")
                Case "weightcar"
                    CurrenRow("quantity") = CurrenRow("WeighCarwithBar") - CurrenRow("WeightCar")
                Case "code"
                    If NullFilter(e.Value, Nothing) IsNot Nothing Then
                        ' The good is looked up from the Code text in the first constructor
                        ' argument; the barcode lookups below use the second argument instead.
                        CurrentGood = New GoodCls(CStr(e.Value), "")

                        If CurrentGooodCode > 0 Then
                            FillRow()
                            MakeNewRow(True)
                        End If
                    End If
                Case "dateExpire", "warehouse", "size", "color", "serialno", "warehousename", "sizename", "colorname"
                    ' Any property column edit re-sends all five property values of the row, with
                    ' empty text or 0 for nulls, and then notifies listeners through GoodChanged.
                    FillAsingProperty(NullFilter(CurrenRow("DateExpire"), ""), NullFilter(CurrenRow("WareHouse"), 0), NullFilter(CurrenRow("Size"), 0), NullFilter(CurrenRow("color"), 0),
                                      NullFilter(CurrenRow("SerialNo"), ""))

                    RaiseEvent GoodChanged()
                Case "barcode"
                    If NullFilter(e.Value, Nothing) IsNot Nothing Then
                        ' This local variable hides the BarcodeMode function inside this method.
                        Dim BarcodeMode As ProgramSetting.Invoice.BacodeDetection = ProgramSetting.Invoice.BarcodeMode
                        Dim BARCodeValue As String = e.Value.ToString
                        ' Auto mode picks a layout from the text. A trailing "C" means color/size.
                        ' Thirteen characters starting with "20" means a scale barcode. Anything
                        ' else is a plain good barcode.
                        If BarcodeMode = ProgramSetting.Invoice.BacodeDetection.Auto Then
                            If BARCodeValue.EndsWith("C") Then
                                BarcodeMode = ProgramSetting.Invoice.BacodeDetection.ColorSize
                            ElseIf BARCodeValue.StartsWith("20") And BARCodeValue.Length = 13 Then
                                BarcodeMode = ProgramSetting.Invoice.BacodeDetection.Tarazoo
                            Else
                                BarcodeMode = ProgramSetting.Invoice.BacodeDetection.Kala
                            End If
                        End If
                        Select Case BarcodeMode
                            Case ProgramSetting.Invoice.BacodeDetection.ColorSize
                                ' Layout is barcode + 2-char color + 2-char size + "C". For
                                ' example, "123456RD42C" gives color "RD", size "42" and barcode
                                ' "123456". Text shorter than 5 characters makes Substring throw,
                                ' which the general handler reports.
                                Dim ColorStr As String = BARCodeValue.Substring(BARCodeValue.Length - 5, 2)
                                Dim SizeStr As String = BARCodeValue.Substring(BARCodeValue.Length - 3, 2)
                                Dim BarcodeStr As String = BARCodeValue.Substring(0, BARCodeValue.Length - 5)
                                CurrentGood = New GoodCls("", BarcodeStr)
                                If CurrentGooodCode > 0 Then
                                    AutoNewRow = True
                                    FillRow()
                                    ' The color and size codes are mapped to grid keys via the
                                    ' editors, uppercased first, while the raw codes go into the
                                    ' name columns.
                                    MainGridView.SetRowCellValue(e.RowHandle, "Color", ColorCmbEditor.GetKeyValue(ColorStr.ToUpper))
                                    MainGridView.SetRowCellValue(e.RowHandle, "Size", SizeCmbEditor.GetKeyValue(SizeStr.ToUpper))
                                    MainGridView.SetRowCellValue(e.RowHandle, "ColorName", ColorStr)
                                    MainGridView.SetRowCellValue(e.RowHandle, "SizeName", SizeStr)
                                    MakeNewRow(True)
                                    NotFocusNextCol = True

                                End If
                            Case ProgramSetting.Invoice.BacodeDetection.Kala
                                ' A value starting with "+" typed into an empty row sets the
                                ' quantity of the row at handle RowCount - 2 to that number, e.g.
                                ' "+5" gives 5. The barcode cell is then cleared and accepted so
                                ' the empty row stays free.
                                If ProgramSetting.Invoice.BarcodeNextRow AndAlso CStr(e.Value).StartsWith("+") AndAlso RowGoodCode(MainGridView.GetRow(e.RowHandle), Nothing) = 0 Then
                                    AutoNewRow = True

                                    MainGridView.SetRowCellValue(MainGridView.RowCount - 2, "Quantity", CType(e.Value, Single))
                                    CurrenRow("BarCode") = ""
                                    CurrenRow.Row.AcceptChanges()
                                    NotFocusNextCol = True
                                Else
                                    CurrentGood = New GoodCls("", CStr(e.Value))
                                    If CurrentGooodCode > 0 Then

                                        AutoNewRow = ProgramSetting.Invoice.BarcodeNextRow
                                        Dim FindGoodRowIndex As Integer = -1
                                        If ProgramSetting.Invoice.BarcodeNextRow Then
                                            ' With BarcodeNextRow on, a good already in the table
                                            ' is looked up so a repeated scan can add to its
                                            ' quantity instead of creating a new row.
                                            FindGoodRowIndex = FindGoodInTable(CurrentGooodCode)
                                        End If

                                        ' The existing row is incremented by one only when the
                                        ' scan landed in an empty row; otherwise the scanned row
                                        ' is filled normally.
                                        If FindGoodRowIndex >= 0 AndAlso RowGoodCode(MainGridView.GetRow(e.RowHandle), Nothing) = 0 Then
                                            MainGridView.SetRowCellValue(FindGoodRowIndex, "Quantity", MainGridView.GetRowCellValue(FindGoodRowIndex, "Quantity") + 1)
                                            CurrenRow("BarCode") = ""
                                            CurrenRow.Row.AcceptChanges()
                                            NotFocusNextCol = True
                                        Else

                                            FillRow()
                                            MakeNewRow(True)
                                            If ProgramSetting.Invoice.BarcodeNextRow Then
                                                NotFocusNextCol = True
                                            End If
                                        End If

                                    End If
                                End If

                            Case ProgramSetting.Invoice.BacodeDetection.Tarazoo
                                ' Scale layout: "20", 5-character code, 2-digit whole part,
                                ' 3-digit thousandths, then a final character that is not read.
                                ' For example, "2012345012503" gives code "12345" and quantity 1 +
                                ' 250/1000 = 1.25.
                                Dim CodeStr As String = BARCodeValue.Substring(2, 5)
                                Dim ScaleQuantity As Double = CDbl(BARCodeValue.Substring(7, 2)) + CDbl(BARCodeValue.Substring(9, 3)) / 1000
                                ' The code part is read as a system code or as a barcode,
                                ' depending on the setting; with neither setting CurrentGood is
                                ' left as it was.
                                If ProgramSetting.Invoice.TarazooBarcodeCodeType = ProgramSetting.Invoice.TarazooCodeType.CodeSystem Then
                                    CurrentGood = New GoodCls(CType(CodeStr, Integer))
                                ElseIf ProgramSetting.Invoice.TarazooBarcodeCodeType = ProgramSetting.Invoice.TarazooCodeType.Barcode Then
                                    CurrentGood = New GoodCls("", CodeStr)
                                End If
                                MainGridView.SetRowCellValue(e.RowHandle, "Quantity", ScaleQuantity)
                                If CurrentGooodCode > 0 Then
                                    AutoNewRow = True
                                    FillRow()
                                    MakeNewRow(True)

                                    NotFocusNextCol = True

                                End If
                        End Select
                    End If

            End Select
            ' The row is committed if either the current good code or the row's own code is
            ' positive; an edit that leaves no good in the row is rolled back.
            If CurrentGooodCode > 0 OrElse RowGoodCode(CurrenRow, Nothing) > 0 Then
                CurrenRow.Row.AcceptChanges()
                FillTotalBox()
                FillMaliatAmountBox()
                If AutoNewRow Then
                    ActiveNewrowGood()
                End If
            Else
                CurrenRow.Row.RejectChanges()
            End If
        Catch ex As GoodCls.EXCGoodNotFound
            ' An empty lookup value is rolled back silently; only a non-empty value that matched
            ' no good is reported.
            If Not e.Value Is Nothing AndAlso e.Value <> "" Then
                MyMsg.MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, MethodBase.GetCurrentMethod(), ""))
            End If

            CurrenRow.Row.RejectChanges()
            NotFocusNextCol = True
        Catch ex As Exception
            ' Any other failure rolls the row back and keeps focus on the column that was being
            ' edited, so the user can correct it.
            CurrenRow.Row.RejectChanges()
            MyMsg.MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, MethodBase.GetCurrentMethod(), String.Format("column Name : {0}", e.Column.FieldName)))
            MainGridView.FocusedColumn = e.Column
            NotFocusNextCol = True

        End Try
    End Sub

    ''' <summary>
    ''' Deletes every row previously generated as a promotion of GoodSysCode, then inserts one row
    ''' per promotion returned for the given quantity, numbered after RowNO.
    ''' </summary>
    Public Sub PromotionCheck(GoodSysCode As Integer, QTY As Double, RowNO As Integer)
        ' The loop below overwrites CurrentGooodCode for each promotion good; the Finally block
        ' restores this saved value on every exit path.
        Dim SavedGoodCode As Integer = CurrentGooodCode
        Try
            For i As Integer = 0 To MainGridView.RowCount - 1
                Dim PromotionCode As Object = NullFilter(MainGridView.GetRowCellValue(i, "PromotionGoodSysCode"), 0)
                If PromotionCode = GoodSysCode Then
                    MainGridView.DeleteRow(i)
                    ' After a delete the following rows shift up, so the index is stepped back to
                    ' recheck the same position.
                    i -= 1
                End If
            Next
            Invoice.InvoiceBody.AcceptChanges()
            Invoice.RemoveNullValues()
            Dim CCmd As New MySqlServer.CustomCommand("StpGetPromotionOfGood", Nothing, CommandType.StoredProcedure, Nothing, False, False, 0)
            CCmd.Parameters(New Object() {"GoodSysCode", GoodSysCode, "Quantity", QTY})
            ' With no promotion result the method still calls MakeNewRow before returning, the
            ' same as after a successful insert.
            If CCmd.Read = False Then
                CCmd.Dispose()
                MakeNewRow(True)
                Exit Sub
            End If
            Dim DT As DataTable = CCmd.Fill
            CCmd.Dispose()
            ' Promotion rows take the row numbers directly after the row that triggered them.
            Dim NextRowNo As Integer = RowNO + 1
            If DT IsNot Nothing Then

                For Each DR As DataRow In DT.Rows

                    Dim NewRow As DataRow = Invoice.InvoiceBody.NewRow

                    ' The _CurrentGood fields read below are taken after CurrentGooodCode is set
                    ' to this promotion's good.
                    CurrentGooodCode = DR("GoodSysCode")
                    NewRow.BeginEdit()
                    NewRow("PromotionGoodSysCode") = GoodSysCode
                    NewRow("Unit") = _CurrentGood.FstUnit
                    NewRow("UnitRate") = 1
                    ' In loop mode one promotion unit set is granted per full BuyQuantity. For
                    ' example, QTY 36, BuyQuantity 10 and PromotionQuantity 2 give Fix(3.6) = 3
                    ' sets, so 6. Otherwise the fixed PromotionQuantity is used.
                    If DR("IsLoop") Then
                        Dim LoopCount As Integer = Fix(QTY / DR("BuyQuantity"))
                        NewRow("Quantity") = LoopCount * DR("PromotionQuantity")
                    Else
                        NewRow("Quantity") = DR("PromotionQuantity")
                    End If
                    NewRow("DiscountPercent") = 1
                    NewRow("WeightCar") = 0
                    NewRow("WeighCarwithBar") = 0
                    NewRow("DiscountPercent2") = 0
                    NewRow("DiscountFee") = 0
                    NewRow("VisitorFee") = 0
                    NewRow("VisitorPer") = 0
                    NewRow("BuyLastFee") = _CurrentGood.Lastfee
                    NewRow("Cost") = 0
                    NewRow("IsCardDiscount") = _CurrentGood.IsCardDiscount
                    NewRow("UserPrice") = _CurrentGood.UserPrice
                    NewRow("Fee") = NullFilter(PriceCmbEditor.DefaultValue.EditValue, 0)
                    NewRow("SerialNo") = SerialCmbEditor.DefaultValue.EditValue
                    NewRow("DateExpire") = DateExpireEditor.DefaultValue.EditValue
                    NewRow("Code") = _CurrentGood.Code
                    NewRow("BarCode") = _CurrentGood.BarCode
                    NewRow("Term") = _CurrentGood.Term
                    NewRow("Weight") = _CurrentGood.Weight
                    NewRow("GoodSysCode") = _CurrentGood.SysCode
                    NewRow("GoodCode") = _CurrentGood.SysCode
                    NewRow("Color") = ColorCmbEditor.DefaultValue.GridValue
                    NewRow("ColorName") = ColorCmbEditor.DefaultValue.EditValue
                    NewRow("Size") = SizeCmbEditor.DefaultValue.GridValue
                    NewRow("SizeName") = SizeCmbEditor.DefaultValue.EditValue
                    NewRow("Visitor") = VisitorRowCmbEditor.DefaultValue.GridValue
                    NewRow("VisitorName") = VisitorRowCmbEditor.DefaultValue.EditValue
                    If Not NullFilter(DefaultWareHouseCMB.EditValue, Nothing) Is Nothing Then
                        ' A new row's WareHouse is DBNull, so the default warehouse and its
                        ' display text are filled in; with no default both stay null.
                        If NewRow("WareHouse") Is DBNull.Value Then
                            NewRow("WareHouse") = DefaultWareHouseCMB.EditValue
                            NewRow("WareHouseName") = DefaultWareHouseCMB.Properties.GetDisplayText(DefaultWareHouseCMB.EditValue)
                        End If
                    Else
                        NewRow("WareHouse") = DBNull.Value
                        NewRow("WareHouseName") = DBNull.Value
                    End If
                    NewRow("MaliatArzeshAfzoodeh") = 0
                    NewRow("Avarez") = 0
                    NewRow("RowNo") = NextRowNo
                    If Not NewRow("Visitor") Is DBNull.Value Then
                        VisitorRowCmbEditor_EditValueChanged()
                    End If

                    ' The row is added, ended and accepted immediately, so promotion rows enter
                    ' the table unchanged and are not treated as pending edits.
                    Invoice.InvoiceBody.Rows.Add(NewRow)
                    NewRow.EndEdit()
                    NewRow.AcceptChanges()
                    NextRowNo += 1
                Next
            End If
            ' MakeNewRow runs after all promotion rows are in place, so the blank entry row
            ' follows them.
            Invoice.InvoiceBody.AcceptChanges()
            MakeNewRow(True)

        Catch ex As Exception
            MyMsg.MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, MethodBase.GetCurrentMethod(), String.Format("GoodSysCode : {0}", GoodSysCode)))
        Finally
            CurrentGooodCode = SavedGoodCode
        End Try
    End Sub

    Private Function BarcodeMode() As Boolean
        ' Reports whether the barcode column is available, through IsColAvailable with True as its
        ' second argument.
        Return IsColAvailable(BarCodeFiled, True)
    End Function


    ''' <summary>
    ''' If a DataRowView is passed, its row replaces any DataRow argument; a row counts as filled
    ''' when its good code is positive.
    ''' </summary>
    Private Function IsRowFilled(Optional ByVal RW As DataRowView = Nothing, Optional ByVal DR As DataRow = Nothing) As Boolean

        If Not RW Is Nothing Then
            DR = RW.Row
        End If
        Return RowGoodCode(RW, DR) > 0
    End Function

    ''' <summary>
    ''' Besides returning the row's good code, this pushes the row's date, warehouse, size, color
    ''' and serial to FillAsingProperty on every call, including from focus changes and the commit
    ''' check.
    ''' </summary>
    Private Function RowGoodCode(Optional ByVal RW As DataRowView = Nothing, Optional ByVal DR As DataRow = Nothing) As Integer

        If Not RW Is Nothing Then
            DR = RW.Row
        End If
        Dim GoodTitle As String = NullFilter(DR("Title"), "")
        FillAsingProperty(NullFilter(DR("DateExpire"), ""), NullFilter(DR("WareHouse"), 0), NullFilter(DR("Size"), 0), NullFilter(DR("Color"), 0), NullFilter(DR("SerialNo"), ""))

        ' When the good code column is not available the function ends without Return and yields
        ' 0, the Integer default.
        If IsColAvailable(GoodSysCodeField, False) Then
            Return NullFilter(DR(GoodSysCodeField), 0)
        End If

    End Function

    ''' <summary>
    ''' Returns the row's SerialNo as an Integer, with null as 0. Like RowGoodCode, it yields 0 when
    ''' the serial column is not available.
    ''' </summary>
    Private Function RowGoodSerial(Optional ByVal RW As DataRowView = Nothing, Optional ByVal DR As DataRow = Nothing) As Integer

        If Not RW Is Nothing Then
            DR = RW.Row
        End If
        If IsColAvailable(SerialNoField, False) Then
            Return NullFilter(DR(SerialNoField), 0)
        End If
    End Function


    Private Sub MainGridView_EndSorting(sender As Object, e As EventArgs) Handles MainGridView.EndSorting
        ' Sorting reorders the visible rows, so row numbers are recomputed to follow the new
        ' order.
        SetRowNo()
    End Sub

    Private Sub MainGridView_FocusedRowChanged(sender As Object, e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles MainGridView.FocusedRowChanged
        Try
            Dim CurrenRow As DataRowView
            CurrenRow = MainGridView.GetRow(e.FocusedRowHandle)
            If CurrenRow Is Nothing Then
                Exit Sub
            End If
            ' Keeps CurrentGooodCode in step with the focused row, so later cell edits act on that
            ' row's good.
            CurrentGooodCode = RowGoodCode(CurrenRow, Nothing)
        Catch ex As Exception
            ' If reading the new row fails, focus is moved back to the previous row.
            MainGridView.FocusedRowHandle = e.PrevFocusedRowHandle
        End Try

    End Sub

#End Region

End Class
