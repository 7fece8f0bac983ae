' Checks, collects and edits an inventory document entered in a grid, resolving each line's good
' from a system code, a code or a scanned barcode. A cell edit flows from
' MainGridView_CellValueChanged into CurrentGood or CurrentGooodCode, then into FillRow and
' MakeNewRow; the row is then committed or rolled back and the totals refreshed. A good with
' serial numbers is split into one row per serial, each with quantity 1, sharing the original
' row's unit, warehouse, colour, size and codes. IsValidate gates saving, and FillInventoryItems
' copies the header controls into Inventory. Option Compare Text makes the "=" and "<>" string
' tests in this file ignore case.
Option Compare Text

Imports DevExpress.Utils
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports PelvaVel.BankTypeCls
Imports PelvaVel.myTools
Imports PelvaVel.myTools.DataTools
Imports PelvaVel.MyMsg
Imports PelvaVel.LocalSets
Imports PelvaVel.HtmlTag
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors.Repository
Imports System.Drawing.Printing


Partial Public Class InventoryForm
    Inherits DevExpress.XtraBars.Ribbon.RibbonForm
    Implements IMDIChildWithDefaultRibbonPageWhenMerged

    ''' <summary>
    ''' Checks run in a fixed order: nulls are stripped first, then the date, the non-empty body,
    ''' the fiscal year and the period, and only then Inventory's own rules. The first failing check
    ''' shows its message and returns False, so later checks never run.
    ''' </summary>
    Private Function IsValidate() As Boolean
        Try
            Inventory.RemoveNullValues()

            If MYDate.IsitShamsiDate(DateBox.ShamsiDate, True) = False Then Return False


            If Inventory.InventoryBody.Rows.Count = 0 Then MyMsgBox(My.Resources.NotAllowedEmptyInventory, MsgBoxStyle.OkOnly, "", Nothing, "") : Return False

            ' The exception is caught below, so an inactive fiscal year is reported through the
            ' general error box and the function returns False instead of propagating.
            If IsAvtiveFiscalYear = False Then Throw New EXPNotActiveFiscalYearException

            If IsDateBetweenPeriodDate(DateBox.ShamsiDate) = False Then
                MyErrorMsgBox(My.Resources.Setting_DateNotBetweenPeriodDate, Nothing, "")
                Return False
            End If

            Return Inventory.IsInventoryValidate(False)
        Catch ex As Exception
            MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, System.Reflection.MethodInfo.GetCurrentMethod, ""))
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Copies header controls into Inventory; text fields that are null become "", so Inventory
    ''' never receives Nothing for them.
    ''' </summary>
    Private Sub FillInventoryItems()
        Inventory.InventoryDate = DateBox.ShamsiDate
        Inventory.InventoryMiladiDate = DateBox.MiladiDate
        Inventory.InventoryNo = NumberBox.EditValue
        Inventory.Comment = CommentBox.Text

        Inventory.DriversSysCode = DriverAccountCode
        Inventory.DistributorSysCode = DistributorAccountCode
        Inventory.FK_AccountSysCode = AccountCode
        Inventory.CustomerName = NullFilter(CustomerNameBox.EditValue, "")

        Inventory.Field1 = NullFilter(Field1Box.EditValue, "")
        Inventory.Field2 = NullFilter(Field2Box.EditValue, "")
        Inventory.Field3 = NullFilter(Field3Box.EditValue, "")
        Inventory.Field4 = NullFilter(Field4Box.EditValue, "")
        Inventory.Field5 = NullFilter(Field5Box.EditValue, "")

        ' An empty box is turned into Nothing and then into 0, so "" stores 0 and "125" is stored
        ' as entered; the same applies to the transfer serial below.
        Inventory.FK_InvoiceSerial = NullFilter(IIf(InvoiceSerialBox.EditValue = "", Nothing, InvoiceSerialBox.EditValue), 0)
        Inventory.Fk_TransferSerial = NullFilter(IIf(TransferSerialBox.EditValue = "", Nothing, TransferSerialBox.EditValue), 0)
    End Sub

    ''' <summary>
    ''' Linear scan over the grid's visible rows that returns the handle of the first row holding
    ''' GoodCode. It returns -1 when there is no match or when any row read throws. Each RowGoodCode
    ''' call also refreshes FillAsingProperty from that row.
    ''' </summary>
    Private Function FindGoodInTable(ByVal GoodCode As Integer) As Integer
        Dim I As Integer = -1

        Try
            For a As Integer = 0 To MainGridView.RowCount - 1
                If RowGoodCode(, MainGridView.GetDataRow(a)) = GoodCode Then I = a : Exit For
            Next
        Catch ex As Exception

        End Try

        Return I
    End Function

    ''' <summary>
    ''' Asks SerialNoForm for No serials, seeded with the focused row's current serial. The first
    ''' serial goes into the focused row and each further serial gets its own row. Example: with 3
    ''' body rows, no reusable empty row and 3 serials returned, the focused row gets serial 1 and
    ''' new rows numbered 4 and 5 get the others.
    ''' </summary>
    Private Sub FillSerialNos(ByVal No As Integer, ByVal Row As DataRow)
        If IsColAvailable(SerialNoField, False) = False Then Return
        Dim T As DataTable = SerialNoForm.CustomShow(No, NullFilter(MainGridView.GetFocusedRowCellValue(SerialNoField), ""))
        ' Nothing from the dialog leaves the grid unchanged.
        If T Is Nothing Then Return

        Dim FocusedRow As DataRow = MainGridView.GetDataRow(MainGridView.FocusedRowHandle)

        FocusedRow.Item("SerialNo") = T.Rows(0).Item(0)

        Dim NewRow As DataRow
        Dim NewRowNo As Integer

        For a As Integer = 1 To T.Rows.Count - 1
            ' Only the first extra serial may reuse the empty row from FindNewRow and keep its
            ' RowNo; every later serial always gets a freshly created row numbered after it.
            If a = 1 Then
                NewRow = FindNewRow()
                If NewRow Is Nothing Then
                    NewRow = Me.Inventory.InventoryBody.NewRow()
                    NewRowNo = Me.Inventory.InventoryBody.Rows.Count + 1
                Else
                    NewRowNo = NewRow.Item("RowNo")
                End If

                NewRow.Item("GoodSysCode") = RowGoodCode(, FocusedRow)
                NewRow.Item("SerialNo") = NullFilter(T.Rows(a).Item(0), "")
                NewRow.Item("RowNo") = NewRowNo
                ' A reused row is already in the table, and adding it again would throw, so only a
                ' detached new row is added.
                If NewRow.RowState = DataRowState.Detached Then Me.Inventory.InventoryBody.Rows.Add(NewRow)
                NewRowNo += 1
            Else
                NewRow = Me.Inventory.InventoryBody.NewRow()
                NewRow.Item("GoodSysCode") = RowGoodCode(, FocusedRow)
                NewRow.Item("SerialNo") = NullFilter(T.Rows(a).Item(0), "")
                NewRow.Item("RowNo") = NewRowNo
                Me.Inventory.InventoryBody.Rows.Add(NewRow)
                NewRowNo += 1
            End If
        Next

        ' Propagation runs after all serial rows exist, so the new rows receive the original row's
        ' attributes too.
        FillAllSameGoodWithSerial(Row)

        MakeNewRow(True)
    End Sub

    ''' <summary>
    ''' For every filled row with the same good as OrginalRow, copies unit, expiry, codes, colour,
    ''' size and warehouse from it, forces Quantity to 1 and marks or clears the missing-serial
    ''' error. The original row keeps its own attributes but still has its quantity set to 1.
    ''' </summary>
    Private Sub FillAllSameGoodWithSerial(ByVal OrginalRow As DataRow)
        For Each R As DataRow In Me.Inventory.InventoryBody.Rows
            If IsRowFilled(, R) And RowGoodCode(, R) = RowGoodCode(, OrginalRow) Then
                R.BeginEdit()
                If Object.ReferenceEquals(OrginalRow, R) = False Then
                    R.Item("Unit") = OrginalRow.Item("Unit")
                    R.Item("UnitRate") = OrginalRow.Item("UnitRate")
                    R.Item("DateExpire") = OrginalRow.Item("DateExpire")
                    R.Item("Code") = OrginalRow.Item("Code")
                    R.Item("BarCode") = OrginalRow.Item("BarCode")
                    R.Item("GoodCode") = OrginalRow.Item("GoodCode")
                    R.Item("Color") = OrginalRow.Item("Color")
                    R.Item("ColorName") = OrginalRow.Item("ColorName")
                    R.Item("Size") = OrginalRow.Item("Size")
                    R.Item("SizeName") = OrginalRow.Item("SizeName")
                    R.Item("Warehouse") = OrginalRow.Item("Warehouse")
                    R.Item("WarehouseName") = OrginalRow.Item("WarehouseName")
                End If
                R.Item("Quantity") = 1

                If NullFilter(R.Item("SerialNo"), "") = "" Then
                    AddError(My.Resources.SerialNoNotEntered, 0, R)
                Else
                    RemoveError(My.Resources.SerialNoNotEntered, 0, R)
                End If

                R.EndEdit()
            End If
        Next
    End Sub

    ''' <summary>
    ''' Moves focus to each row in turn and calls the ValidateRow handler directly, so rows the user
    ''' never edited are checked as well; focus is left on the last row.
    ''' </summary>
    Private Sub CheckAllRowsForError()
        For a As Integer = 0 To MainGridView.RowCount - 1
            MainGridView.FocusedRowHandle = a
            MainGridView_ValidateRow(MainGridView, New DevExpress.XtraGrid.Views.Base.ValidateRowEventArgs(a, MainGridView.GetRow(a)))
        Next
    End Sub

    Private Sub MainGridView_CellValueChanged(sender As Object, e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs) Handles MainGridView.CellValueChanged
        ' Negative handles are not data rows, so edits there are ignored.
        If e.RowHandle < 0 Then Exit Sub
        Dim R As DataRowView = Nothing
        Dim NextRow As Boolean = False
        Try
            R = DirectCast(MainGridView.GetRow(e.RowHandle), DataRowView)
            If R Is Nothing Then Return

            ' The field name is lowercased so the Case labels match regardless of the column's
            ' casing.
            Select Case LCase(e.Column.FieldName)
                Case "goodsyscode", "goodcode"
                    CurrentGooodCode = e.Value
                    ' Only a positive code fills the row and appends a fresh empty row for the
                    ' next entry.
                    If CurrentGooodCode > 0 Then
                        FillRow()
                        MakeNewRow(True)
                    End If
                Case "quantity"
                    If CurrentGooodCode > 0 Then
                        ' A serial-tracked good holds one unit per row, so a quantity above 1
                        ' opens serial entry for that many units and this row is reset to 1.
                        If CurrentGood.SerialNo = True Then
                            If e.Value > 1 Then FillSerialNos(e.Value, R.Row)
                            R.Item(e.Column.FieldName) = 1
                        End If
                    End If

                Case "code"
                    If NullFilter(e.Value, Nothing) IsNot Nothing Then
                        CurrentGood = New GoodCls(e.Value, "")
                        If CurrentGooodCode > 0 Then
                            FillRow()
                            MakeNewRow(True)
                        End If
                    End If

                Case "barcode"
                    If NullFilter(e.Value, Nothing) IsNot Nothing Then

                        Dim BarcodeMode = ProgramSetting.Invoice.BarcodeMode
                        Dim Barcode As String = e.Value.ToString
                        ' In Auto mode a 13-character barcode starting with "20" is parsed as the
                        ' Tarazoo layout and anything else as a plain good barcode; for example
                        ' "2012345012500" takes the Tarazoo branch.
                        If BarcodeMode = ProgramSetting.Invoice.BacodeDetection.Auto Then
                            If Barcode.StartsWith("20") And Barcode.Length = 13 Then
                                BarcodeMode = ProgramSetting.Invoice.BacodeDetection.Tarazoo
                            Else
                                BarcodeMode = ProgramSetting.Invoice.BacodeDetection.Kala
                            End If
                        End If

                        Select Case BarcodeMode
                            Case ProgramSetting.Invoice.BacodeDetection.Kala
                                ' A "+" value typed into an empty row is treated as a quantity for
                                ' the row above the trailing empty row (RowCount - 2). For example
                                ' "+3" sets that row's Quantity to 3, and the barcode cell is
                                ' cleared and committed.
                                If ProgramSetting.Invoice.BarcodeNextRow AndAlso CStr(e.Value).StartsWith("+") _
                                    AndAlso RowGoodCode(MainGridView.GetRow(e.RowHandle)) = 0 Then
                                    NextRow = True

                                    MainGridView.SetRowCellValue(MainGridView.RowCount - 2, "Quantity", CSng(e.Value))
                                    R.Item("BarCode") = ""
                                    R.Row.AcceptChanges()
                                    NotFocusNextCol = True

                                Else

                                    CurrentGood = New GoodCls("", e.Value)
                                    If CurrentGooodCode > 0 Then
                                        NextRow = ProgramSetting.Invoice.BarcodeNextRow

                                        Dim RowNo As Integer = -1
                                        ' Scanning a good that is already in the grid into the
                                        ' empty row adds 1 to that row's quantity instead of
                                        ' creating a duplicate line; this only happens when
                                        ' BarcodeNextRow is set.
                                        If ProgramSetting.Invoice.BarcodeNextRow Then RowNo = FindGoodInTable(CurrentGooodCode)
                                        If RowNo >= 0 AndAlso RowGoodCode(MainGridView.GetRow(e.RowHandle)) = 0 Then
                                            MainGridView.SetRowCellValue(RowNo, "Quantity", MainGridView.GetRowCellValue(RowNo, "Quantity") + 1)
                                            R.Item("BarCode") = ""
                                            R.Row.AcceptChanges()

                                            NotFocusNextCol = True
                                        Else
                                            FillRow()
                                            MakeNewRow(True)
                                            If ProgramSetting.Invoice.BarcodeNextRow Then NotFocusNextCol = True
                                        End If
                                    End If
                                End If

                            Case ProgramSetting.Invoice.BacodeDetection.Tarazoo
                                ' Characters 2-6 hold the product code, 7-8 the whole quantity and
                                ' 9-11 its thousandths. For "2012345012500" the code is "12345"
                                ' and the quantity is 1 + 250/1000 = 1.25.
                                Dim ProductCode = Barcode.Substring(2, 5)
                                Dim Quantity = CDbl(Barcode.Substring(7, 2)) + CDbl(Barcode.Substring(9, 3)) / 1000

                                ' The code is looked up as a system code or as a barcode,
                                ' depending on the setting; with any other setting CurrentGood is
                                ' left as it was.
                                If ProgramSetting.Invoice.TarazooBarcodeCodeType = ProgramSetting.Invoice.TarazooCodeType.CodeSystem Then
                                    CurrentGood = New GoodCls(CInt(ProductCode))
                                ElseIf ProgramSetting.Invoice.TarazooBarcodeCodeType = ProgramSetting.Invoice.TarazooCodeType.Barcode Then
                                    CurrentGood = New GoodCls("", ProductCode)
                                End If

                                MainGridView.SetRowCellValue(e.RowHandle, "Quantity", Quantity)
                                If CurrentGooodCode > 0 Then
                                    NextRow = True
                                    FillRow()
                                    MakeNewRow(True)

                                    NotFocusNextCol = True
                                End If

                        End Select
                    End If
            End Select

            ' Every branch ends here: a row that has a good is committed, its attributes are
            ' pushed to FillAsingProperty and the totals are recomputed, while a row without a
            ' good has its edit rolled back.
            If CurrentGooodCode > 0 OrElse RowGoodCode(R) > 0 Then
                R.Row.AcceptChanges()
                FillAsingProperty(NullFilter(R.Item("DateExpire"), ""), NullFilter(R.Item("WareHouse"), 0), NullFilter(R.Item("Size"), 0), NullFilter(R.Item("color"), 0), NullFilter(R.Item("SerialNo"), ""))

                FillTotalBox()

                If NextRow = True Then
                    ActiveNewrowGood()
                End If
            Else
                R.Row.RejectChanges()
            End If

            ' The good info panel refreshes only for users holding the ShowInfo policy and only
            ' while its toggle is checked.
            If CheckPolicy(UsermanagerCls.PolicyEnum.Anbar_Good_ShowInfo, True) = False Then Exit Sub
            If GoodInfoRbTS.Checked Then
                FillGoodInfo()
            End If

        Catch ex As GoodCls.EXCGoodNotFound
            ' A lookup failure on an empty value is silent; the message appears only when
            ' something was actually entered. The edit is rolled back in both cases.
            If e.Value IsNot Nothing AndAlso e.Value <> "" Then
                MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, System.Reflection.MethodInfo.GetCurrentMethod, ""))
            End If
            R.Row.RejectChanges()
            NotFocusNextCol = True
        Catch ex As Exception
            ' Any other failure rolls back the row, reports the error and puts focus back on the
            ' edited column.
            R.Row.RejectChanges()
            MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, System.Reflection.MethodInfo.GetCurrentMethod, ""))
            MainGridView.FocusedColumn = e.Column
            NotFocusNextCol = True
        End Try
    End Sub

    ''' <summary>
    ''' True when the barcode column is available; inside the cell handler this name is shadowed by
    ''' a local variable.
    ''' </summary>
    Private Function BarcodeMode() As Boolean
        Return IsColAvailable(BarCodeFiled, True)
    End Function

    ''' <summary>
    ''' A row counts as filled when its good system code is positive. A DataRowView argument takes
    ''' precedence over DR.
    ''' </summary>
    Private Function IsRowFilled(Optional ByVal RW As DataRowView = Nothing, Optional ByVal DR As DataRow = Nothing) As Boolean
        If RW IsNot Nothing Then DR = RW.Row
        Dim CurrentRowGoodCode As Integer = RowGoodCode(RW, DR)
        Return CurrentRowGoodCode > 0
    End Function

    ''' <summary>
    ''' Returns the good system code from the row, or 0 when the column is unavailable or null. As a
    ''' side effect it calls FillAsingProperty with the row's expiry, warehouse, size, colour and
    ''' serial, so every caller updates that state for the row it reads.
    ''' </summary>
    Private Function RowGoodCode(Optional ByVal RW As DataRowView = Nothing, Optional ByVal DR As DataRow = Nothing) As Integer
        If RW IsNot Nothing Then DR = RW.Row
        Dim Code As Integer
        Dim gTitle As String = NullFilter(DR.Item("Title"), "")

        FillAsingProperty(NullFilter(DR.Item("DateExpire"), ""), NullFilter(DR.Item("WareHouse"), 0), NullFilter(DR.Item("Size"), 0), NullFilter(DR.Item("Color"), 0), NullFilter(DR.Item("SerialNo"), ""))

        If IsColAvailable(GoodSysCodeField, False) Then
            Code = NullFilter(DR.Item(GoodSysCodeField), 0)
        End If

        Return Code
    End Function

    ''' <summary>
    ''' Same pattern for the serial column, returned as an Integer; 0 when the column is unavailable
    ''' or the value is null.
    ''' </summary>
    Private Function RowGoodSerial(Optional ByVal RW As DataRowView = Nothing, Optional ByVal DR As DataRow = Nothing) As Integer
        If RW IsNot Nothing Then DR = RW.Row

        Dim Code As Integer
        If IsColAvailable(SerialNoField, False) Then
            Code = NullFilter(DR.Item(SerialNoField), 0)
        End If

        Return Code
    End Function

    Private Sub MainGridView_EndSorting(sender As Object, e As EventArgs) Handles MainGridView.EndSorting
        ' SetRowNo is rerun after every sort.
        SetRowNo()
    End Sub

    ''' <summary>
    ''' Keeps CurrentGooodCode in step with the focused row; if reading the new row fails, focus
    ''' goes back to the previous row.
    ''' </summary>
    Private Sub MainGridView_FocusedRowChanged(sender As Object, e As FocusedRowChangedEventArgs) Handles MainGridView.FocusedRowChanged
        Try
            Dim vr As DataRowView = DirectCast(MainGridView.GetRow(e.FocusedRowHandle), DataRowView)
            If vr Is Nothing Then Return
            CurrentGooodCode = RowGoodCode(vr)
        Catch ex As Exception
            MainGridView.FocusedRowHandle = e.PrevFocusedRowHandle
        End Try
    End Sub

    Private Sub Initialize()
        ' The grid layout info depends on the inventory type and is assigned at the end, after the
        ' captions are set.
        Dim GimObject As GridInfosManager.GridInfosCLS = PrintInventorySystem.InventoryGim(Inventory.Type)

        ' Only the transfer-out and transfer-in types change the captions; every other type keeps
        ' the existing form text.
        Select Case Inventory.Type
            Case InventoryCls.InventoryTypeCST.TransferOut
                Me.Text = My.Resources.InventoryOutTxt
                Me.InventoryRP.Text = My.Resources.InventoryOutTxt
            Case InventoryCls.InventoryTypeCST.TransferIn
                Me.Text = My.Resources.InventoryInTxt
                Me.InventoryRP.Text = My.Resources.InventoryInTxt

        End Select

        ' A saved inventory (serial above 0) also shows its own string form in the title.
        If Inventory.InventorySerial > 0 Then
            Me.Text &= "  -  " & Inventory.ToString
        End If

        Me.GridLayoutManagerCTRL1.GridInfoObject = GimObject
    End Sub

    Private Sub AdvancePanel_ExpandedStateChanging(sender As Object, e As EventArgs)
    End Sub

    Private Sub FormSettings()
        InventoryPrintRbTS.DataBindings.Add(New Binding("Checked", InventoryPrintRbTS, "Checked"))
        BarcodePrintCHK.DataBindings.Add(New Binding("Checked", BarcodePrintCHK, "Checked"))
        AdvancePanel_ExpandedStateChanging(Nothing, Nothing)
    End Sub

End Class
