' Reacts to edits in the invoice goods grid. Entering a good's system code, product code or
' barcode looks the good up, fills the row and appends a new empty row, while edits to fee,
' quantity, cost and weights recompute related columns. CurrentGooodCode holds the good of the row
' being worked on; it is refreshed when focus moves and when an edit resolves a good.
' NotFocusNextCol is set whenever focus should stay put after an edit. Small helpers read a row's
' good code and serial number, returning 0 when the column is unavailable.
Option Compare Text
Imports System.Reflection
Imports DevExpress.XtraEditors.DXErrorProvider
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports PelvaVel
Imports PelvaVel.myTools
Partial Public Class GoodsListDocOB
    Inherits DevExpress.XtraEditors.XtraUserControl

#Disable Warning IDE1006 ' Naming Styles
#Enable Warning IDE1006 ' Naming Styles


    ''' <summary>
    ''' پر کردن مقادیر مشترک ردیفها دارای سریال
    ''' </summary>
    ''' <param name="dR"></param>
    ''' <param name="OrginalRow"></param>
    Private Sub FillAllSameGoodWithSerial(ByRef dR As DataRow, OrginalRow As DataRow)
        ' Copies everything except SerialNo from the source row, so each serial-tracked line has
        ' the same good, pricing, discounts, warehouse, taxes and weights and differs only by its
        ' serial.
        dR!Unit = OrginalRow!Unit
        dR!UnitRate = OrginalRow!UnitRate
        dR!DiscountPercent = OrginalRow!DiscountPercent
        dR!DiscountPercent2 = OrginalRow!DiscountPercent2
        dR!DiscountFee = OrginalRow!DiscountFee
        dR!VisitorFee = OrginalRow!VisitorFee
        dR!VisitorPer = OrginalRow!VisitorPer
        dR!Cost = OrginalRow!Cost
        dR!WeightCar = OrginalRow!WeightCar
        dR!WeighCarwithBar = OrginalRow!WeighCarwithBar
        dR!UserPrice = OrginalRow!UserPrice
        dR!Fee = OrginalRow!Fee
        dR!DateExpire = OrginalRow!DateExpire
        dR!Code = OrginalRow!Code
        dR!BarCode = OrginalRow!BarCode
        dR!Term = OrginalRow!Term
        dR!Weight = OrginalRow!Weight
        dR!GoodCode = OrginalRow!GoodCode
        dR!Color = OrginalRow!Color
        dR!ColorName = OrginalRow!ColorName
        dR!Size = OrginalRow!Size
        dR!SizeName = OrginalRow!SizeName
        dR!Visitor = OrginalRow!Visitor
        dR!VisitorName = OrginalRow!VisitorName
        dR!WareHouse = OrginalRow!WareHouse
        dR!WareHouseName = OrginalRow!WareHouseName
        dR!MaliatArzeshAfzoodeh = OrginalRow!MaliatArzeshAfzoodeh
        dR!Avarez = OrginalRow!Avarez

        ' Each serial-tracked line stands for one unit. A null or empty SerialNo is flagged
        ' through AddError and cleared again once a serial is present.
        dR!Quantity = 1
        If DataTools.NullFilter(dR!SerialNo, "") = "" Then
            AddError(My.Resources.SerialNoNotEntered, 0, dR)
        Else
            RemoveError(My.Resources.SerialNoNotEntered, 0, dR)
        End If
    End Sub

    ''' <summary>
    ''' کنترل خطاهای سطرها در زمان لود
    ''' </summary>
    Private Sub CheckAllRowsForError()
        ' Focusing each row first also raises FocusedRowChanged, which sets CurrentGooodCode to
        ' that row's good before its validation runs.
        For n As Integer = 0 To MainGridView.RowCount - 1
            MainGridView.FocusedRowHandle = n
            MainGridView_ValidateRow(MainGridView, New ValidateRowEventArgs(n, MainGridView.GetRow(n)))
        Next
    End Sub

    ''' <summary>
    ''' Dispatches on the edited column's lowercase field name, then keeps or reverts the row. The
    ''' row is accepted if a good is current or the row already holds one, and otherwise rolled
    ''' back. A lookup that finds no good is reported only when something was typed. Any other error
    ''' is reported and keeps the cursor on the edited column.
    ''' </summary>
    Private Sub MainGridView_CellValueChanged(sender As Object, e As CellValueChangedEventArgs) Handles MainGridView.CellValueChanged
        Dim isNextRow As Boolean = False
        ' Negative handles are not data rows, so there is nothing to edit.
        If e.RowHandle < 0 Then Exit Sub
        Dim rw As DataRowView = Nothing
        Try
            rw = CType(MainGridView.GetRow(e.RowHandle), DataRowView)
            If rw Is Nothing Then Exit Sub
            Select Case LCase(e.Column.FieldName)
                Case "goodsyscode", "goodcode"
                    Try
                        ' A non-numeric or unknown code throws, so the row is reverted and reported.
                        CurrentGooodCode = CInt(e.Value)
                        If CurrentGooodCode > 0 Then
                            FillRow()
                            MakeNewRow(True)
                        End If
                    Catch ex As Exception
                        rw.Row.RejectChanges()
                        CurrentGooodCode = RowGoodCode(rw)
                        Throw
                    End Try
                Case "fee"
                    ' A negative fee while a good is current is read as a total amount. It is
                    ' divided by the unit rate, made positive and rounded via FormatCurrency:
                    ' -1200 with UnitRate 12 gives 100.
                    If e.Value < 0 And CurrentGooodCode Then
                        rw.Item("fee") = CDec(FormatCurrency(-e.Value / CurrentGood.UnitRate, -1))
                    End If
                Case "quantity"
                    ' For serial-tracked goods a quantity above 1 is expanded into that many
                    ' serial lines by FillSerialNos. The edited row itself is always reset to
                    ' quantity 1.
                    If CurrentGooodCode > 0 Then
                        If CurrentGood.SerialNo Then
                            If e.Value > 1 Then
                                FillSerialNos(CInt(e.Value), rw.Row)
                            End If
                            rw.Item(e.Column.FieldName) = 1
                        End If
                    End If

                Case "cost"
                    If e.Value > 0 Then
                        ' The cost is added onto the current Fee, so Fee 100 with cost 5 becomes
                        ' 105. Each positive cost edit adds again.
                        rw.Item("Fee") += e.Value
                    End If

                Case "weighcarwithbar", "weightcar"
                    ' Net quantity is the loaded weight minus the empty weight, so 12000 and 4000
                    ' give 8000.
                    rw.Item("quantity") = rw.Item("WeighCarwithBar") - rw.Item("WeightCar")

                Case "code"
                    ' Looks the good up by its product code. The row is filled and a new row added
                    ' only if a good code is current afterwards.
                    If DataTools.NullFilter(e.Value, Nothing) IsNot Nothing Then
                        CurrentGood = New GoodCls(CStr(e.Value), "")
                        If CurrentGooodCode > 0 Then
                            FillRow()
                            MakeNewRow(True)
                        End If
                    End If
                Case "barcode"
                    If DataTools.NullFilter(e.Value, Nothing) IsNot Nothing Then
                        Dim BarcodeType As ProgramSetting.Invoice.BacodeDetection = ProgramSetting.Invoice.BarcodeMode
                        Dim BarcodeText As String = e.Value.ToString
                        ' In Auto mode a 13-character text starting with "20" is treated as a
                        ' scale barcode and anything else as a product barcode.
                        If BarcodeType = ProgramSetting.Invoice.BacodeDetection.Auto Then
                            If BarcodeText.StartsWith("20") And BarcodeText.Length = 13 Then
                                BarcodeType = ProgramSetting.Invoice.BacodeDetection.Tarazoo
                            Else
                                BarcodeType = ProgramSetting.Invoice.BacodeDetection.Kala
                            End If
                        End If

                        Select Case BarcodeType
                            Case ProgramSetting.Invoice.BacodeDetection.Kala
                                ' With BarcodeNextRow, a "+n" entry on an empty row is not a
                                ' barcode. It sets the quantity of row RowCount-2 (the line just
                                ' above the empty row) to n, e.g. "+3" gives 3, then clears and
                                ' accepts the scanned row.
                                If (ProgramSetting.Invoice.BarcodeNextRow) AndAlso CStr(e.Value).StartsWith("+") AndAlso RowGoodCode(MainGridView.GetRow(e.RowHandle)) = 0 Then
                                    isNextRow = True

                                    MainGridView.SetRowCellValue(MainGridView.RowCount - 2, "Quantity", CType(e.Value, Single))
                                    rw!BarCode = ""
                                    rw.Row.AcceptChanges()
                                    NotFocusNextCol = True
                                Else
                                    ' Looks the good up by barcode.
                                    CurrentGood = New GoodCls("", CStr(e.Value))
                                    If CurrentGooodCode > 0 Then
                                        isNextRow = ProgramSetting.Invoice.BarcodeNextRow
                                        Dim FirstRowFilled As Integer = -1
                                        If ProgramSetting.Invoice.BarcodeNextRow Then
                                            ' With BarcodeNextRow, FindGoodInTable returns the row
                                            ' already holding this good, or a negative value if
                                            ' none does. A repeat scan on an empty row then adds 1
                                            ' to that row's quantity instead of creating a
                                            ' duplicate line.
                                            FirstRowFilled = FindGoodInTable(CurrentGooodCode)
                                        End If
                                        If FirstRowFilled >= 0 AndAlso RowGoodCode(MainGridView.GetRow(e.RowHandle)) = 0 Then
                                            MainGridView.SetRowCellValue(FirstRowFilled, "Quantity", MainGridView.GetRowCellValue(FirstRowFilled, "Quantity") + 1)
                                            rw!BarCode = ""
                                            rw.Row.AcceptChanges()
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
                                ' Scale layout: "2012345012345" gives code "12345" from characters
                                ' 3–7 and quantity 01 + 234/1000 = 1.234. The last character is
                                ' not read.
                                Dim Code As String = BarcodeText.Substring(2, 5)
                                Dim Quantity As Double = CDbl(BarcodeText.Substring(7, 2)) + CDbl(BarcodeText.Substring(9, 3)) / 1000

                                ' Depending on the setting, the embedded code is read either as an
                                ' integer system code or as a barcode.
                                If ProgramSetting.Invoice.TarazooBarcodeCodeType = ProgramSetting.Invoice.TarazooCodeType.CodeSystem Then
                                    CurrentGood = New GoodCls(CInt(Code))
                                ElseIf ProgramSetting.Invoice.TarazooBarcodeCodeType = ProgramSetting.Invoice.TarazooCodeType.Barcode Then
                                    CurrentGood = New GoodCls("", Code)
                                End If
                                ' The scale quantity is written to the row before checking whether
                                ' a good was resolved.
                                MainGridView.SetRowCellValue(e.RowHandle, "Quantity", Quantity)
                                If CurrentGooodCode > 0 Then
                                    isNextRow = True
                                    FillRow()
                                    MakeNewRow(True)
                                    NotFocusNextCol = True
                                End If
                        End Select


                    End If
            End Select
            ' Keeps the edit if this edit resolved a good or the row already had one. A scan that
            ' moves to the next row then activates the new row's good cell. Otherwise the row
            ' returns to its last accepted values.
            If CurrentGooodCode > 0 OrElse RowGoodCode(rw) > 0 Then
                rw.Row.AcceptChanges()
                If isNextRow Then
                    ActiveNewrowGood()
                Else

                End If

            Else
                rw.Row.RejectChanges()
            End If
        Catch ex As GoodCls.EXCGoodNotFound
            ' An empty value that finds no good is reverted silently.
            If CStr(DataTools.NullFilter(e.Value, "")) <> "" Then
                MyMsg.MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, MethodInfo.GetCurrentMethod, ""))
            End If
            rw.Row.RejectChanges()
            NotFocusNextCol = True
        Catch ex As Exception
            ' The row is reverted first, then the error is shown and focus returns to the edited
            ' column.
            rw.Row.RejectChanges()
            MyMsg.MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, MethodInfo.GetCurrentMethod, ""))
            MainGridView.FocusedColumn = e.Column 'Focus On Editing Column
            NotFocusNextCol = True
        End Try
    End Sub
    ''' <summary>
    ''' Barcode entry counts as enabled when the barcode column is available.
    ''' </summary>
    Private Function BarcodeMode() As Boolean
        Return IsColAvailable(BarCodeFiled, True)
    End Function

    ''' <summary>
    ''' Accepts either a row view or a row, with the view taking precedence. A row counts as filled
    ''' when its good code is above 0.
    ''' </summary>
    Private Function IsRowFilled(Optional RW As DataRowView = Nothing, Optional DR As DataRow = Nothing) As Boolean
        If RW IsNot Nothing Then DR = RW.Row

        Return RowGoodCode(RW, DR) > 0
    End Function
    ''' <summary>
    ''' Returns the row's system-code value, or 0 when it is null or the column is unavailable.
    ''' </summary>
    Private Function RowGoodCode(Optional RW As DataRowView = Nothing, Optional DR As DataRow = Nothing) As Integer
#Disable Warning BC42016
        If RW IsNot Nothing Then DR = RW.Row

        Dim Title As String = DataTools.NullFilter(DR!Title, ""), GoodCode As Integer

        If IsColAvailable(Me.GoodSysCodeField, False) Then
            GoodCode = DataTools.NullFilter(DR(Me.GoodSysCodeField), 0)
        End If
        Return GoodCode
#Enable Warning BC42016
    End Function

    ''' <summary>
    ''' Returns the row's serial number as an integer, or 0 when it is null or the column is
    ''' unavailable.
    ''' </summary>
    Private Function RowGoodSerial(Optional RW As DataRowView = Nothing, Optional DR As DataRow = Nothing) As Integer
#Disable Warning BC42016
        If RW IsNot Nothing Then DR = RW.Row

        Dim SerialNo As Integer

        If IsColAvailable(Me.SerialNoField, False) Then
            SerialNo = DataTools.NullFilter(DR(Me.SerialNoField), 0)
        End If
        Return SerialNo
#Enable Warning BC42016
    End Function
    ''' <summary>
    ''' Sorting changes the display order, so row numbers are reassigned.
    ''' </summary>
    Private Sub MainGridView_EndSorting(sender As Object, e As EventArgs) Handles MainGridView.EndSorting
        SetRowNo()
    End Sub

    ''' <summary>
    ''' Keeps CurrentGooodCode in step with the focused row. If reading the row fails, focus goes
    ''' back to the previously focused row.
    ''' </summary>
    Private Sub MainGridView_FocusedRowChanged(sender As Object, e As FocusedRowChangedEventArgs) Handles MainGridView.FocusedRowChanged
        Try
            Dim Rw As DataRowView = CType(MainGridView.GetRow(e.FocusedRowHandle), DataRowView)
            If Rw Is Nothing Then Exit Sub

            CurrentGooodCode = RowGoodCode(Rw)
        Catch ex As Exception
            MainGridView.FocusedRowHandle = e.PrevFocusedRowHandle
        End Try
    End Sub

    ''' <summary>
    ''' Builds the grid info for the invoice's type and hands it to the layout manager. It also
    ''' creates the print object for the invoice.
    ''' </summary>
    Private Sub Initialize()
        Dim Gir = PrintFactorSystem.InvoiceGim(Me.Invoice.Type, False, False)
        Print = New PrintFastFactorSystem(Invoice, PrintFastFactorSystem.InvoiceGim(), False, False, 0)
        GridLayoutManagerCTRL2.GridInfoObject = Gir
    End Sub
End Class
