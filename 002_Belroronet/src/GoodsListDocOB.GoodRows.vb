' Manages the invoice body rows shown in the goods grid of this control. Assigning a good code
' builds a new GoodCls and raises the change events. The Fill methods then load the row editors
' (unit, size, color, visitor, serial, expiry, warehouse) from that good. FillRow and RefreshRow
' copy the good's data and the editors' default values into the focused DataRow. The remaining
' helpers keep per-row error tokens, number the rows, keep a blank row available, move focus
' through the grid and validate the invoice, all against the InvoiceBody table that the Invoice
' setter binds to the grid.
Option Compare Text

Imports PelvaVel.myTools
Imports PelvaVel
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraEditors
Imports System.Reflection

Partial Public Class GoodsListDocOB
    Inherits DevExpress.XtraEditors.XtraUserControl

    Private WithEvents Look As LookUpEdit

    ''' <summary>
    ''' Raised only when a non-null good is assigned, after the general GoodChanged event.
    ''' </summary>
    Private Event GoodChangedNotNull As GoodChangedNotNullEventHandler

    ''' <summary>
    ''' Reading gives 0 when no good is set. Writing a code of 0 or below clears the good. A
    ''' positive code such as 57 builds a fresh GoodCls(57). Every assignment goes through the
    ''' CurrentGood setter and raises the change events, even when the same code is assigned again.
    ''' </summary>
    Private Property CurrentGooodCode As Integer
        Get
            If _CurrentGood Is Nothing Then Return 0 Else Return _CurrentGood.SysCode
        End Get
        Set(value As Integer)
            If Not value > 0 Then
                CurrentGood = Nothing
            Else
                CurrentGood = New GoodCls(value)
            End If
        End Set
    End Property

    ''' <summary>
    ''' The field is assigned before the events are raised, so handlers already see the new good.
    ''' GoodChanged fires on every assignment, including Nothing.
    ''' </summary>
    Private Property CurrentGood As GoodCls
        Get
            Return _CurrentGood
        End Get
        Set(value As GoodCls)
            _CurrentGood = value
            RaiseEvent GoodChanged()
            If value IsNot Nothing Then
                RaiseEvent GoodChangedNotNull()
            End If
        End Set
    End Property

    ''' <summary>
    ''' Fills the focused row completely for a newly chosen good, so _CurrentGood must already be
    ''' set and the editors already filled for it. Counters such as cost and visitor fee are reset
    ''' to 0, while any quantity that was already entered is kept.
    ''' </summary>
    Public Sub FillRow()
        Dim Row As DataRow = MainGridView.GetDataRow(MainGridView.FocusedRowHandle)
        Row.BeginEdit()
        Row("Unit") = UnitCmbEditor.DefaultValue.EditValue
        Row("UnitRate") = UnitCmbEditor.DefaultValue.GridValue
        If Row("Quantity") Is DBNull.Value Then Row("Quantity") = ProgramSetting.Invoice.DefaultQuantity
        ' Invoice types not listed here leave DiscountPercent as it was.
        Select Case Invoice.Type
            Case InvoiceCls.InvoiveTypeCST.Sell2, InvoiceCls.InvoiveTypeCST.FromSell
                Row("DiscountPercent") = _CurrentGood.DiscountPer
            Case InvoiceCls.InvoiveTypeCST.Buy, InvoiceCls.InvoiveTypeCST.FromBuy, InvoiceCls.InvoiveTypeCST.TransferOut, InvoiceCls.InvoiveTypeCST.TransferIn
                Row("DiscountPercent") = 0
        End Select
        Row("WeightCar") = 0
        Row("WeighCarwithBar") = 0
        Row("DiscountPercent2") = 0
        Row("DiscountFee") = 0
        Row("VisitorFee") = 0
        Row("VisitorPer") = 0
        Row("Cost") = 0
        Row("BuyLastFee") = _CurrentGood.Lastfee
        Row("IsCardDiscount") = _CurrentGood.IsCardDiscount
        Row("UserPrice") = _CurrentGood.UserPrice
        Row("Fee") = DataTools.NullFilter(PriceCmbEditor.DefaultValue.EditValue, 0)
        Row("SerialNo") = SerialCmbEditor.DefaultValue.EditValue
        Row("DateExpire") = DateExpireEditor.DefaultValue.EditValue
        Row("Code") = _CurrentGood.Code
        Row("BarCode") = _CurrentGood.BarCode
        Row("Term") = _CurrentGood.Term
        Row("Weight") = _CurrentGood.Weight
        Row("GoodSysCode") = _CurrentGood.SysCode
        Row("GoodCode") = _CurrentGood.SysCode
        Row("Color") = ColorCmbEditor.DefaultValue.GridValue
        Row("ColorName") = ColorCmbEditor.DefaultValue.EditValue
        Row("Size") = SizeCmbEditor.DefaultValue.GridValue
        Row("SizeName") = SizeCmbEditor.DefaultValue.EditValue
        Row("Visitor") = VisitorRowCmbEditor.DefaultValue.GridValue
        Row("VisitorName") = VisitorRowCmbEditor.DefaultValue.EditValue
        ' The warehouse is cleared so it has to be chosen again for the new good.
        Row("WareHouse") = DBNull.Value
        Row("WareHouseName") = DBNull.Value
        Row("MaliatArzeshAfzoodeh") = _CurrentGood.MaliatArzeshAfzoodeh
        Row("Avarez") = _CurrentGood.Avarez
        ' Runs the visitor handler while the row is still in edit mode, so VisitorFee and
        ' VisitorPer are taken from the default visitor's rates.
        If Not Row("Visitor") Is DBNull.Value Then VisitorRowCmbEditor_EditValueChanged()
        Row.EndEdit()
        ' Accepting the changes makes these values the row's original state, so a later
        ' RejectChanges in RefreshRow rolls back to them rather than to a blank row.
        Row.AcceptChanges()
        RaiseEvent GoodChanged()
        ' The code is read back through the property, which gives 0 if the good was cleared by a
        ' handler.
        LastGoodCode = CurrentGooodCode
    End Sub

    ''' <summary>
    ''' Reloads the good stored in the focused row and copies its data and the editors' defaults
    ''' back into the row. Unlike FillRow, it leaves quantity, discounts, visitor fees and cost
    ''' untouched. A negative handle means no data row is focused, so nothing is done.
    ''' </summary>
    Public Sub RefreshRow()
        Try
            If MainGridView.FocusedRowHandle < 0 Then Return
            Dim Row As DataRow = MainGridView.GetDataRow(MainGridView.FocusedRowHandle)
            Try
                ' A null GoodSysCode maps to 0, which clears the current good and leaves the row
                ' unchanged. GoodChanged handlers run synchronously here, before the editor
                ' defaults below are read.
                CurrentGooodCode = CInt(DataTools.NullFilter(Row("GoodSysCode"), 0))
                If CurrentGood Is Nothing Then Return
                Row.BeginEdit()
                Row("Unit") = UnitCmbEditor.DefaultValue.EditValue
                Row("UnitRate") = UnitCmbEditor.DefaultValue.GridValue
                Row("UserPrice") = _CurrentGood.UserPrice
                Row("Fee") = DataTools.NullFilter(PriceCmbEditor.DefaultValue.EditValue, 0)
                Row("Code") = _CurrentGood.Code
                Row("IsCardDiscount") = _CurrentGood.IsCardDiscount
                Row("BarCode") = _CurrentGood.BarCode
                Row("Term") = _CurrentGood.Term
                Row("Weight") = _CurrentGood.Weight
                Row("GoodSysCode") = _CurrentGood.SysCode
                Row("GoodCode") = _CurrentGood.SysCode
                Row("Color") = ColorCmbEditor.DefaultValue.GridValue
                Row("ColorName") = ColorCmbEditor.DefaultValue.EditValue
                Row("Size") = SizeCmbEditor.DefaultValue.GridValue
                Row("SizeName") = SizeCmbEditor.DefaultValue.EditValue
                Row("Visitor") = VisitorRowCmbEditor.DefaultValue.GridValue
                Row("VisitorName") = VisitorRowCmbEditor.DefaultValue.EditValue
                Row("DateExpire") = DateExpireEditor.DefaultValue.EditValue
                Row("BuyLastFee") = _CurrentGood.Lastfee
                Row("WareHouse") = DBNull.Value
                Row("WareHouseName") = DBNull.Value
                Row("MaliatArzeshAfzoodeh") = _CurrentGood.MaliatArzeshAfzoodeh
                Row("Avarez") = _CurrentGood.Avarez
                Row.EndEdit()
                Row.AcceptChanges()
                MainGridView.RefreshRow(MainGridView.FocusedRowHandle)
            Catch ex As Exception
                ' A failure part-way through restores the row to its last accepted values. Errors
                ' raised outside the row edit are swallowed by the outer Try.
                Row.RejectChanges()
            End Try
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Errors are kept as a concatenation of tokens in angle brackets, for example
    ''' "&lt;A&gt;&lt;B&gt;", in the Error column and mirrored to RowError. The brackets keep
    ''' "&lt;Qty&gt;" from matching inside "&lt;QtyMax&gt;". A token that is already present is not
    ''' added twice. A supplied DR takes precedence over Handle, and Handle defaults to 0. CStr
    ''' needs the Error cell to hold a string, with an empty string meaning no errors.
    ''' </summary>
    Private Sub AddError(ErrTxt As String, Optional Handle As Integer = 0, Optional DR As DataRow = Nothing)
        ErrTxt = "<" & ErrTxt & ">"
        If DR Is Nothing Then DR = MainGridView.GetDataRow(Handle)
        Dim Errors As String = CStr(DR("Error"))
        If Errors.Contains(ErrTxt) Then Return
        Errors &= ErrTxt
        DR("Error") = Errors
        DR.RowError = Errors
    End Sub

    ''' <summary>
    ''' Removes every occurrence of the token, for example "&lt;A&gt;&lt;B&gt;" without B becomes
    ''' "&lt;A&gt;". Nothing is written if the token is absent.
    ''' </summary>
    Private Sub RemoveError(ErrTxt As String, Optional Handle As Integer = 0, Optional DR As DataRow = Nothing)
        ErrTxt = "<" & ErrTxt & ">"
        If DR Is Nothing Then DR = MainGridView.GetDataRow(Handle)
        Dim Errors As String = CStr(DR("Error"))
        If Not Errors.Contains(ErrTxt) Then Return
        Errors = Errors.Replace(ErrTxt, "")
        DR("Error") = Errors
        DR.RowError = Errors
    End Sub

    ''' <summary>
    ''' Loads the sizes of the current good. The size column can take focus only when there is more
    ''' than one choice, so focus skips it for a single fixed size.
    ''' </summary>
    Private Sub FillSize()
        Dim Table As DataTable = CurrentGood.SizeList()
        SizeCmbEditor.Fill(Table, "Title", "SysCode")
        MainGridView.Columns("SizeName").OptionsColumn.AllowFocus = Table.Rows.Count > 1
    End Sub

    ''' <summary>
    ''' Same pattern as FillSize, applied to the good's visitor rows and the VisitorName column.
    ''' </summary>
    Private Sub FillVisitorRow()
        Dim Table As DataTable = CurrentGood.VisitorRowList()
        VisitorRowCmbEditor.Fill(Table, "Title", "SysCode")
        MainGridView.Columns("VisitorName").OptionsColumn.AllowFocus = Table.Rows.Count > 1
    End Sub

    ''' <summary>
    ''' Also called directly from FillRow. PostEditor commits the active cell editor so the Visitor
    ''' cell read below holds the new choice. Only Sell2 and FromSell invoices look up visitor
    ''' rates. The percent is stored as a fraction, so a rate of 5 becomes 0.05.
    ''' </summary>
    Private Sub VisitorRowCmbEditor_EditValueChanged() Handles VisitorRowCmbEditor.EditValueChanged
        Dim Row As DataRow = MainGridView.GetDataRow(MainGridView.FocusedRowHandle)
        MainGridView.PostEditor()
        Select Case Invoice.Type
            Case InvoiceCls.InvoiveTypeCST.Sell2
                CurrentGood.GetPerAndFeeVisitorRow(InvoiceCls.InvoiveTypeCST.Sell2, CInt(MainGridView.GetFocusedRowCellValue("Visitor")))
                Row("VisitorFee") = CurrentGood.VisitorRowFee
                Row("VisitorPer") = CurrentGood.VisitorRowPer / 100
            Case InvoiceCls.InvoiveTypeCST.FromSell
                CurrentGood.GetPerAndFeeVisitorRow(InvoiceCls.InvoiveTypeCST.FromSell, CInt(MainGridView.GetFocusedRowCellValue("Visitor")))
                Row("VisitorFee") = CurrentGood.VisitorRowFee
                Row("VisitorPer") = CurrentGood.VisitorRowPer / 100
        End Select
    End Sub

    ''' <summary>
    ''' Same pattern as FillSize, for colors and the ColorName column.
    ''' </summary>
    Private Sub FillColor()
        Dim Table As DataTable = CurrentGood.ColorList()
        ColorCmbEditor.Fill(Table, "Title", "SysCode")
        MainGridView.Columns("ColorName").OptionsColumn.AllowFocus = Table.Rows.Count > 1
    End Sub

    ''' <summary>
    ''' Goods without serial tracking get an empty list. Otherwise their serial list is used, with
    ''' "title" serving as both display text and value.
    ''' </summary>
    Private Sub FillSerialNo()
        If Not CurrentGood.SerialNo Then
            SerialCmbEditor.Fill(Nothing, "title", "title")
        Else
            Dim Table As DataTable = Nothing
            Table = _CurrentGood.SerialNoList()
            SerialCmbEditor.Fill(Table, "title", "title")
        End If
    End Sub

    ''' <summary>
    ''' Mirrors FillSerialNo, using the good's expiry dates and its DateExpire flag.
    ''' </summary>
    Private Sub FillDateExpire()
        If Not CurrentGood.DateExpire Then
            DateExpireEditor.Fill(Nothing, "title", "title")
        Else
            Dim Table As DataTable = Nothing
            Table = _CurrentGood.DateExpireList()
            DateExpireEditor.Fill(Table, "title", "title")
        End If
    End Sub

    ''' <summary>
    ''' Lists the codes of all goods, independent of the current good.
    ''' </summary>
    Private Sub FillCodeCmb()
        Dim Table As DataTable = Nothing
        Table = CType(GoodCls.CodeList(), DataTable)
        codecmbeditor.DataSource = Table
    End Sub

    ''' <summary>
    ''' Item 0 is always the first unit with grid value 1. A second unit is offered only when its
    ''' rate differs from 1 and the good has no serial tracking. For example, SecUnit "Box" at rate
    ''' 12 over "Piece" displays as "Box = 12  Piece", and its grid value 12 becomes the row's
    ''' UnitRate in FillRow.
    ''' </summary>
    Private Sub FillUnit()
        Dim Items(0) As ItemValues
        Items(0).DisplayValue = _CurrentGood.FstUnit
        Items(0).EditValue = _CurrentGood.FstUnit
        Items(0).GridValue = 1
        If Not _CurrentGood.UnitRate = 1 And Not _CurrentGood.SerialNo Then
            ReDim Preserve Items(1)
            Items(1).DisplayValue = _CurrentGood.SecUnit & " = " & _CurrentGood.UnitRate.ToString & "  " & _CurrentGood.FstUnit
            Items(1).EditValue = _CurrentGood.SecUnit
            Items(1).GridValue = _CurrentGood.UnitRate
            MainGridView.Columns("Unit").OptionsColumn.AllowFocus = True
        Else
            MainGridView.Columns("Unit").OptionsColumn.AllowFocus = False
        End If
        ' Index 1, the second unit, is the default only when the setting asks for it and the
        ' second unit is offered.
        UnitCmbEditor.Fill(Items, CInt(IIf(ProgramSetting.Invoice.SndUnitDefault And Items.Length > 1, 1, 0)))
    End Sub

    ''' <summary>
    ''' When no good is set, the code passed here is 0.
    ''' </summary>
    Private Sub FillWareHouse()
        Dim Table As DataTable = GoodCls.WareHouseList(CurrentGooodCode, False)
        WareHouseCmbEditor.Fill(Table, "Title", "SysCode")
    End Sub

    ''' <summary>
    ''' Writes 1-based numbers in the order the view currently shows the rows, going through
    ''' DataRowView so the underlying rows are updated.
    ''' </summary>
    Private Sub SetRowNo()
        Dim i As Integer = 1
        If MainGridView.RowCount = 0 Then Return
        Dim RowView As DataRowView
        For i = 0 To MainGridView.RowCount - 1
            RowView = CType(MainGridView.GetRow(i), DataRowView)
            RowView("RowNo") = i + 1
        Next
    End Sub

    ''' <summary>
    ''' With CheckNullRow, no row is added while any existing row is still unfilled, which keeps a
    ''' single blank row. The row is accepted right after it is added so that it starts in the
    ''' Unchanged state.
    ''' </summary>
    Private Sub MakeNewRow(Optional CheckNullRow As Boolean = False)
        Dim NewRow As DataRow
        If CheckNullRow Then
            For Each Row As DataRow In Invoice.InvoiceBody.Rows
                If Not IsRowFilled(Nothing, Row) Then Return
            Next
        End If
        NewRow = Invoice.InvoiceBody.NewRow()
        NewRow("RowNo") = Invoice.InvoiceBody.Rows.Count + 1
        Invoice.InvoiceBody.Rows.Add(NewRow)
        NewRow.AcceptChanges()
    End Sub

    ''' <summary>
    ''' Returns the first unfilled row in table order, or Nothing when every row is filled.
    ''' </summary>
    Private Function FindNewRow() As DataRow
        For Each Row As DataRow In Invoice.InvoiceBody.Rows
            If Not IsRowFilled(Nothing, Row) Then Return Row
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' Scans from the bottom, so the last unfilled row in view order gets focus. The column is
    ''' focused only if it is visible and editable. Errors are ignored.
    ''' </summary>
    Private Sub ActiveNewRow(Optional ColField As String = "")
        Try
            For i As Integer = MainGridView.RowCount - 1 To 0 Step -1
                If Not IsRowFilled(CType(MainGridView.GetRow(i), DataRowView), Nothing) Then
                    MainGridView.FocusedRowHandle = i
                    If ColField <> "" Then
                        Dim Col As GridColumn = MainGridView.Columns(ColField)
                        If Col.Visible And Col.OptionsColumn.AllowEdit And Col.OptionsColumn.AllowEdit Then MainGridView.FocusedColumn = MainGridView.Columns(ColField)
                    End If
                    Exit For
                End If
            Next
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' A set NotFocusNextCol suppresses exactly one move and then resets itself. Otherwise the
    ''' method walks right through the visible columns to the first one that is focusable, not
    ''' read-only and not named in FocusException. Past the end it wraps to column 0 of the next
    ''' row, where the exceptions no longer apply. No column is chosen while no good is set, and the
    ''' walk stops at the last row.
    ''' </summary>
    Private Sub FocuseNextCol()
        If NotFocusNextCol Then
            NotFocusNextCol = False
        Else
            Dim Exceptions As String = ""
            Dim ColIndex As Integer = MainGridView.FocusedColumn.VisibleIndex
            Exceptions &= FocusException
            Do
                ColIndex += 1
                If ColIndex > MainGridView.Columns.Count Then
                    If MainGridView.FocusedRowHandle < MainGridView.RowCount - 1 Then
                        ColIndex = 0
                        MainGridView.FocusedRowHandle = MainGridView.FocusedRowHandle + 1
                        Exceptions = ""
                    Else
                        Exit Do
                    End If
                End If
                ' Indexes with no visible column come back as Nothing and are passed over.
                Dim Col As GridColumn = MainGridView.GetVisibleColumn(ColIndex)
                If Col IsNot Nothing Then
                    If Col.OptionsColumn.AllowFocus And Not Col.OptionsColumn.ReadOnly And Not Exceptions.Contains(Col.FieldName.ToLower) And CurrentGooodCode <> 0 Then
                        MainGridView.FocusedColumn = Col
                        Exit Do
                    End If
                End If
            Loop
        End If
    End Sub

    ''' <summary>
    ''' Binds the good lookup to the full list of goods through a new BindingSource. Unless
    ''' NoPopulate is set, it rebuilds the lookup's columns and applies the saved layout, using a
    ''' focus field stored per control name and invoice type, with "Title" as the default. Layout
    ''' errors are reported, not thrown.
    ''' </summary>
    Private Sub RefreshGoods(Optional NoPopulate As Boolean = False, Optional forceload As Boolean = False)
        If GoodPartCodeField <> "" AndAlso MainGridView.Columns(GoodPartCodeField).Visible AndAlso ProgramSetting.Invoice.UseComboForGoodsPartNo Then FillCodeCmb()
        Dim Source As New BindingSource
        Source.DataSource = GoodCls.ListForBuyInvoice(0, 0, False, 0)
        GoodCmbEditor.DataSource = Source
        If Not NoPopulate Then
            GoodCmbEditor.View.PopulateColumns()
            Try
                Dim FocusField As String = CStr(MySetting.SqlGetSetting("Interface." & Me.Name & Invoice.Type.ToString & "goodcmbfocusfield", "Title", MySetting.SettingType.General, Nothing))
                Dim GoodCustomizer As New Customizer.GridLookUpEditRepositoryCustomizer(GoodCmbEditor, FocusField)
                GoodCustomizer.LoadLayout("factorgoodcmbloockupgrid")
                GoodCustomizer.SetDefaultSettings()
            Catch ex As Exception
                MyMsg.MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, MethodBase.GetCurrentMethod(), ""))
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Setting the invoice rebinds the grid to its InvoiceBody, so every displayed row is replaced.
    ''' </summary>
    Private Property Invoice As InvoiceCls
        Get
            Return _Invoice
        End Get
        Set(value As InvoiceCls)
            _Invoice = value
            MainGrid.DataSource = _Invoice.InvoiceBody
        End Set
    End Property

    ''' <summary>
    ''' The order of the checks matters. Null values are removed first, so that blank rows do not
    ''' count. An empty body fails. A zero amount asks the user, with No as the default button. Row
    ''' errors fail. Only then does the invoice-level check decide. Any exception shows a message
    ''' and returns False.
    ''' </summary>
    Private Function IsValidate() As Boolean
        Try
            Invoice.RemoveNullValues()
            If Invoice.InvoiceBody.Rows.Count = 0 Then
                MyMsg.MyMsgBox(My.Resources.NotAllowedEmptyFactor, MsgBoxStyle.OkOnly, "", Nothing, "")
                Return False
            End If
            If Invoice.InvoiceAmount = 0 Then
                If Not MyMsg.MyMsgBox(My.Resources.InvoiceZeroAmountMsg, MsgBoxStyle.YesNo Or MsgBoxStyle.Question Or MsgBoxStyle.DefaultButton2, "", Nothing, "") = MsgBoxResult.Yes Then
                    Return False
                End If
            End If
            If Not IsValidInvoiceBody() Then
                MyMsg.MyErrorMsgBox(My.Resources.InvoiceBodyHasErrorMSG, Nothing, "")
                Return False
            End If
            Return Invoice.IsInvoiceValidate(False)
        Catch ex As Exception
            MyMsg.MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, MethodBase.GetCurrentMethod(), ""))
            Return False
        End Try
    End Function

    Private Sub FillInvoiceItems()
    End Sub

    ''' <summary>
    ''' Returns the view handle of the first row holding this good, or -1 when none matches or an
    ''' error occurs.
    ''' </summary>
    Private Function FindGoodInTable(GoodCode As Integer) As Integer
        Dim Index As Integer = -1
        Try
            For i As Integer = 0 To MainGridView.RowCount - 1
                If RowGoodCode(Nothing, MainGridView.GetDataRow(i)) = GoodCode Then
                    Return i
                End If
            Next
        Catch ex As Exception
        End Try
        Return Index
    End Function

    ''' <summary>
    ''' Asks for up to No serials for the focused row. The first serial goes into the focused row
    ''' and each further serial gets its own row for the same good. The first extra serial reuses an
    ''' unfilled row if there is one, keeping its RowNo; the rest are appended with consecutive
    ''' numbers. For example, with 3 serials and a blank row numbered 4, serial 2 goes to row 4 and
    ''' serial 3 to a new row 5. A blank row is ensured at the end.
    ''' </summary>
    Private Sub FillSerialNos(No As Integer, Row As DataRow)
        If Not IsColAvailable(SerialNoField, False) Then Return
        Dim Serials As DataTable = My.Forms.SerialNoForm.CustomShow(No, CStr(DataTools.NullFilter(MainGridView.GetFocusedRowCellValue(SerialNoField), "")))
        If Serials Is Nothing Then Return
        Dim FocusedRow As DataRow = MainGridView.GetDataRow(MainGridView.FocusedRowHandle)
        FocusedRow("SerialNo") = Serials.Rows(0)(0)
        Dim i As Integer
        Dim NewRow As DataRow
        Dim RowNo As Integer
        For i = 1 To Serials.Rows.Count - 1
            If i = 1 Then
                NewRow = FindNewRow()
                If NewRow Is Nothing Then
                    NewRow = Invoice.InvoiceBody.NewRow()
                    RowNo = Invoice.InvoiceBody.Rows.Count + 1
                Else
                    RowNo = CInt(NewRow("RowNo"))
                End If
                NewRow("GoodSysCode") = RowGoodCode(Nothing, FocusedRow)
                NewRow("SerialNo") = DataTools.NullFilter(Serials.Rows(i)(0), "")
                NewRow("RowNo") = RowNo
                FillAllSameGoodWithSerial(NewRow, Row)
                ' A row found by FindNewRow is already in the table, so only a freshly created,
                ' detached row is added.
                If NewRow.RowState = DataRowState.Detached Then Invoice.InvoiceBody.Rows.Add(NewRow)
                RowNo += 1
            Else
                NewRow = Invoice.InvoiceBody.NewRow()
                NewRow("GoodSysCode") = RowGoodCode(Nothing, FocusedRow)
                NewRow("SerialNo") = DataTools.NullFilter(Serials.Rows(i)(0), "")
                NewRow("RowNo") = RowNo
                FillAllSameGoodWithSerial(NewRow, Row)
                Invoice.InvoiceBody.Rows.Add(NewRow)
                RowNo += 1
            End If
        Next
        MakeNewRow(True)
    End Sub
End Class
