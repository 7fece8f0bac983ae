' Sets up the invoice goods grid of this user control. Form_Load prepares the shared repository
' editors, restores the grid layout and hooks FillUnit. Every LayoutChanged then re-runs
' GridSetting, which walks the columns to pick editors, hide unlicensed ones and decide which fill
' handlers join GoodChangedNotNull. GridSetting also records the field names that ActiveNewrowGood
' and the Enter-key handlers later read. The remaining handlers delete rows with the Delete key,
' block data-source swaps and clear known row errors before the body is judged valid.
Option Compare Text
Imports PelvaVel.LocalSets
Imports PelvaVel.MySqlServer
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid.Columns
Imports PelvaVel.Sell
Imports TxtConstructor
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Mask
Imports PelvaVel.ReportMaker
Partial Public Class GoodsListDocOB
    Inherits DevExpress.XtraEditors.XtraUserControl


    ''' <summary>
    ''' Rebuilds column editors and event wiring from the current layout. Because LayoutChanged can
    ''' run it many times, it first detaches the fill handlers it may attach below, so column
    ''' visibility decides the subscriptions afresh each time.
    ''' </summary>
    Private Sub GridSetting()
        RemoveHandler GoodChangedNotNull, AddressOf FillColor
        RemoveHandler GoodChangedNotNull, AddressOf FillSize
        RemoveHandler GoodChangedNotNull, AddressOf FillVisitorRow
        RemoveHandler GoodChangedNotNull, AddressOf FillSerialNo
        RemoveHandler GoodChangedNotNull, AddressOf FillDateExpire
        For Each Col As GridColumn In MainGridView.Columns
            ' Under Option Compare Text, Select Case matches strings without regard to case, so
            ' mixed-case labels such as "WeightCar" still match the lowercased field name.
            Select Case LCase(Col.FieldName)
                Case "barcode"
                    ' When the licence lacks a feature, the column is hidden and also removed from
                    ' the customization form, so the user cannot show it again from there.
                    If AppVar.LockInfo.CheckFeature(LockCls.Feature.Kala_Barcode) Then
                        ' The recorded field names (barcode, part code, good, serial, expiry) are
                        ' what ActiveNewrowGood, IsColAvailable and the Enter handler look up
                        ' later.
                        BarCodeFiled = Col.FieldName
                        Col.ColumnEdit = DefaultTextEditor
                    Else
                        Col.Visible = False
                        Col.OptionsColumn.ShowInCustomizationForm = False
                    End If
                Case "code"
                    If AppVar.LockInfo.CheckFeature(LockCls.Feature.Kala_Code) Then
                        If ProgramSetting.Invoice.UseComboForGoodsPartNo Then
                            Col.ColumnEdit = codecmbeditor
                        Else
                            Col.ColumnEdit = DefaultTextEditor
                        End If
                        GoodPartCodeField = Col.FieldName
                    Else
                        Col.Visible = False
                        Col.OptionsColumn.ShowInCustomizationForm = False
                    End If
                Case "term"
                    If AppVar.LockInfo.CheckFeature(LockCls.Feature.Kala_Code) Then
                        Col.ColumnEdit = DefaultTextEditor
                    Else
                        Col.Visible = False
                        Col.OptionsColumn.ShowInCustomizationForm = False
                    End If
                Case "goodsyscode"
                    ' Unlike the other recorded names, this is set to a fixed literal rather than
                    ' Col.FieldName.
                    GoodSysCodeField = "GoodSysCode"
                Case "goodcode"
                    Col.ColumnEdit = GoodCmbEditor
                    GoodField = Col.FieldName
                Case "serialno"
                    If AppVar.LockInfo.CheckFeature(LockCls.Feature.Kala_Serial) Then
                        ' Only for Sell2, FromBuy and TransferOut invoices is the serial a picked
                        ' value from SerialCmbEditor, auto-filled after a good change when the
                        ' column is visible. Other invoice types get free text.
                        If Invoice.Type = InvoiceCls.InvoiveTypeCST.Sell2 Or Invoice.Type = InvoiceCls.InvoiveTypeCST.FromBuy Or Invoice.Type = InvoiceCls.InvoiveTypeCST.TransferOut Then
                            If Col.Visible Then
                                AddHandler GoodChangedNotNull, AddressOf FillSerialNo
                            End If
                            Col.ColumnEdit = SerialCmbEditor
                        Else
                            Col.ColumnEdit = DefaultTextEditor
                        End If
                        SerialNoField = Col.FieldName
                    Else
                        Col.Visible = False
                        Col.OptionsColumn.ShowInCustomizationForm = False
                    End If
                Case "dateexpire"
                    If Col.Visible Then
                        AddHandler GoodChangedNotNull, AddressOf FillDateExpire
                    End If
                    If Invoice.Type = InvoiceCls.InvoiveTypeCST.Sell2 Or Invoice.Type = InvoiceCls.InvoiveTypeCST.FromBuy Or Invoice.Type = InvoiceCls.InvoiveTypeCST.TransferOut Then
                        If Col.Visible Then
                            AddHandler GoodChangedNotNull, AddressOf FillDateExpire
                        End If
                        Col.ColumnEdit = DateExpireEditor
                    Else
                        DefaultDateexpireTextEditor.Mask.MaskType = MaskType.RegEx
                        DefaultDateexpireTextEditor.Mask.EditMask = MYDate.DateBoxCustomize(Nothing).EditMask
                        Col.ColumnEdit = DefaultDateexpireTextEditor
                    End If
                    DateExpireField = Col.FieldName
                Case "sizename"
                    If AppVar.LockInfo.CheckFeature(LockCls.Feature.Kala_Rang_Size) Then
                        Col.ColumnEdit = SizeCmbEditor
                        ' FillSize, like FillVisitorRow and FillColor below, is subscribed only
                        ' when its column is visible in the current layout. A later layout that
                        ' shows the column re-runs GridSetting and attaches it then.
                        If Col.Visible Then
                            AddHandler GoodChangedNotNull, AddressOf FillSize
                        End If
                    Else
                        Col.Visible = False
                        Col.OptionsColumn.ShowInCustomizationForm = False
                    End If
                Case "visitorname"
                    If AppVar.LockInfo.CheckFeature(LockCls.Feature.Visitors) Then
                        Col.ColumnEdit = VisitorRowCmbEditor
                        If Col.Visible Then
                            AddHandler GoodChangedNotNull, AddressOf FillVisitorRow
                        End If
                    Else
                        Col.Visible = False
                        Col.OptionsColumn.ShowInCustomizationForm = False
                    End If
                Case "colorname"
                    If AppVar.LockInfo.CheckFeature(LockCls.Feature.Kala_Rang_Size) Then
                        Col.ColumnEdit = ColorCmbEditor
                        If Col.Visible Then
                            AddHandler GoodChangedNotNull, AddressOf FillColor
                        End If
                    Else
                        Col.Visible = False
                        Col.OptionsColumn.ShowInCustomizationForm = False
                    End If
                Case "warehousename"
                    If AppVar.LockInfo.CheckFeature(LockCls.Feature.Multi_WareHouse) Then
                        Col.ColumnEdit = WareHouseCmbEditor
                        ' With one warehouse or none in the combo, the cell cannot take focus, so
                        ' keyboard navigation skips it. This reads the item count at the moment
                        ' GridSetting runs.
                        Col.OptionsColumn.AllowFocus = WareHouseCmbEditor.Items.Count > 1
                    Else
                        Col.Visible = False
                        Col.OptionsColumn.ShowInCustomizationForm = False
                    End If
                Case "fee"
                    PriceCmbEditor.Mask.MaskType = MaskType.Numeric
                    PriceCmbEditor.Mask.EditMask = "c"
                    Col.ColumnEdit = PriceCmbEditor
                Case "unit"
                    If AppVar.LockInfo.CheckFeature(LockCls.Feature.Kala_MultiVahed) Then
                        Col.ColumnEdit = UnitCmbEditor
                    Else
                        Col.Visible = False
                        Col.OptionsColumn.ShowInCustomizationForm = False
                    End If

                Case "quantity"
                    Col.ColumnEdit = QuantityTextEditor
                    ' Copying the column's display format into the edit mask makes an edited value
                    ' look the same as the displayed one. The same pattern is used for the weight
                    ' and percent columns.
                    QuantityTextEditor.Mask.EditMask = Col.DisplayFormat.FormatString
                Case "WeightCar"
                    Col.ColumnEdit = WeightCarTextEditor
                    WeightCarTextEditor.Mask.EditMask = Col.DisplayFormat.FormatString
                Case "WeighCarwithBar"
                    Col.ColumnEdit = WeighCarwithBarTextEditor
                    WeighCarwithBarTextEditor.Mask.EditMask = Col.DisplayFormat.FormatString
                Case "unitrate"
                    Col.OptionsColumn.AllowFocus = False

                Case "discountpercent"
                    Dim true1 As Boolean = True
                    Col.ColumnEdit = DisPerTextEditor
                    ' DisPerTextEditor is shared by several columns, and each case overwrites its
                    ' mask. The mask left in place is the display format of whichever of these
                    ' columns comes last in MainGridView.Columns.
                    DisPerTextEditor.Mask.EditMask = Col.DisplayFormat.FormatString
                Case "discountpercent2"
                    Dim true1 As Boolean = True
                    Col.ColumnEdit = DisPerTextEditor
                    DisPerTextEditor.Mask.EditMask = Col.DisplayFormat.FormatString
                Case "visitorper"
                    Dim true1 As Boolean = True
                    Col.ColumnEdit = DisPerTextEditor
                    DisPerTextEditor.Mask.EditMask = Col.DisplayFormat.FormatString
                Case "visitorfee"
                    If AppVar.LockInfo.CheckFeature(LockCls.Feature.Visitors) Then
                        Col.ColumnEdit = PriceTXtEditor
                        PriceTXtEditor.Mask.EditMask = "c"
                    Else
                        Col.Visible = False
                        Col.OptionsColumn.ShowInCustomizationForm = False
                    End If

                Case "discountfee"
                    Col.ColumnEdit = PriceTXtEditor
                    ' PriceTXtEditor is likewise shared by the visitor fee, discount fee, cost and
                    ' user price columns. "c" is the numeric currency mask.
                    PriceTXtEditor.Mask.EditMask = "c"
                Case "cost"
                    Col.ColumnEdit = PriceTXtEditor
                    PriceTXtEditor.Mask.EditMask = "c"
                Case "maliatarzeshafzoodeh"
                    Col.ColumnEdit = DisPerTextEditor
                    DisPerTextEditor.Mask.EditMask = Col.DisplayFormat.FormatString
                Case "avarez"
                    Col.ColumnEdit = DisPerTextEditor
                    DisPerTextEditor.Mask.EditMask = Col.DisplayFormat.FormatString
                Case "userprice"
                    Col.ColumnEdit = PriceTXtEditor
                Case Else
                    Col.ColumnEdit = DefaultTextEditor

            End Select
        Next
        ' Both Enter handlers are detached before one is attached, so repeated runs leave exactly
        ' one on MainGrid.KeyUp.
        RemoveHandler MainGrid.KeyUp, AddressOf MaingridEnterPressedWithBarcode
        RemoveHandler MainGrid.KeyUp, AddressOf MaingridEnterPressed
        ' With an available barcode column and the BarcodeNextRow setting on, Enter jumps to the
        ' barcode cell of a new row for fast scanning. Otherwise Enter moves to the next column.
        If IsColAvailable(BarCodeFiled, True) And ProgramSetting.Invoice.BarcodeNextRow Then
            AddHandler MainGrid.KeyUp, AddressOf MaingridEnterPressedWithBarcode
        Else
            AddHandler MainGrid.KeyUp, AddressOf MaingridEnterPressed
        End If
        ' Paints a whole row red whenever the value in its Error column is not equal to Value1.
        ' The condition is added again on each run of GridSetting.
        Dim erFormat As New DevExpress.XtraGrid.StyleFormatCondition
        erFormat.Condition = DevExpress.XtraGrid.FormatConditionEnum.NotEqual
        erFormat.Column = MainGridView.Columns("Error")
        erFormat.Value1 = ""
        erFormat.ApplyToRow = True
        erFormat.Appearance.Options.UseBackColor = True
        erFormat.Appearance.BackColor = Color.Red
        MainGridView.FormatConditions.Add(erFormat)
        ' Hides the grid's built-in new-item row.
        MainGridView.OptionsView.NewItemRowPosition = DevExpress.XtraGrid.Views.Grid.NewItemRowPosition.None

    End Sub
    ''' <summary>
    ''' Editors are initialised and warehouses filled before the layout is restored. If restoring
    ''' raises LayoutChanged, GridSetting then sees a populated warehouse list. FillUnit is attached
    ''' here rather than in GridSetting, so GridSetting's RemoveHandler calls never detach it.
    ''' </summary>
    Private Sub Form_Load()
        GridLayoutManagerCTRL2.PrintMode = GridLayoutManagerCTRL.PrintModeEnum.ReportFileMode
        PublicTools.CustomizeGridApearence(MainGrid)
        SetRepository()
        FillWareHouse()
        Initialize()
        GridLayoutManagerCTRL2.RestoreDefaultLayout()
        RefreshGoods(False, False)
        MakeNewRow(False)
        AddHandler GoodChangedNotNull, AddressOf FillUnit
        CheckFeatureForForm()
        InventorySetUp()
    End Sub

    ''' <summary>
    ''' Only acts when the Inventory feature is licensed. An invoice already carrying a serial, e.g.
    ''' 12, shows 12 in InventorySerialBox with the check box ticked and locked. Otherwise the box
    ''' is left unticked and editable. Without the feature the controls are left untouched.
    ''' </summary>
    Private Sub InventorySetUp()
        If AppVar.LockInfo.CheckFeature(LockCls.Feature.Inventory) Then
            If Invoice.InventorySerial > 0 Then
                AutoInventoryChk.Enabled = False
                InventorySerialBox.EditValue = Invoice.InventorySerial
                AutoInventoryChk.Checked = True
            Else
                AutoInventoryChk.Enabled = True
                AutoInventoryChk.Checked = False
            End If
        End If
    End Sub

    Private Sub CheckFeatureForForm()
    End Sub
    ''' <summary>
    ''' UnitCmbEditor refuses null input, so a row's unit cannot be cleared through the editor.
    ''' </summary>
    Private Sub SetRepository()
        WareHouseCmbEditor.Initialize("WareHouse", MainGridView)
        UnitCmbEditor.Initialize("UnitRate", MainGridView)
        UnitCmbEditor.AllowNullInput = DevExpress.Utils.DefaultBoolean.False
        PriceCmbEditor.Initialize("", MainGridView)

        ColorCmbEditor.Initialize("Color", MainGridView)
        SizeCmbEditor.Initialize("Size", MainGridView)
        VisitorRowCmbEditor.Initialize("Visitor", MainGridView)
        SerialCmbEditor.Initialize("", MainGridView)
        DateExpireEditor.Initialize("", MainGridView)
    End Sub
    ''' <summary>
    ''' Chooses the leftmost column that exists, allows editing and allows focus among barcode, part
    ''' code, good and system code, then opens a new row at that field. A column that is missing,
    ''' read-only or unfocusable scores -1. Example: barcode at index 3, part code at 1, good at 2
    ''' and system code at -1 gives part code. If every candidate scores -1, FieldName stays
    ''' BarCodeFiled.
    ''' </summary>
    Private Sub ActiveNewrowGood()
        Dim Col As GridColumn
        Dim barcodeIndex As Integer = -1
        Dim PartCodeindex As Integer = -1
        Dim GoodCodeindex As Integer = -1
        Dim goodSysCodeIndex As Integer = -1
        Dim ColIndex As Integer
        Dim FieldName As String = ""
        Col = PublicTools.FindCol(MainGridView, BarCodeFiled)
        If Col IsNot Nothing Then barcodeIndex = IIf(Col.OptionsColumn.AllowEdit And Col.OptionsColumn.AllowFocus, Col.VisibleIndex, -1)
        Col = PublicTools.FindCol(MainGridView, GoodPartCodeField)
        If Col IsNot Nothing Then PartCodeindex = IIf(Col.OptionsColumn.AllowEdit And Col.OptionsColumn.AllowFocus, Col.VisibleIndex, -1)
        Col = PublicTools.FindCol(MainGridView, GoodField)
        If Col IsNot Nothing Then GoodCodeindex = IIf(Col.OptionsColumn.AllowEdit And Col.OptionsColumn.AllowFocus, Col.VisibleIndex, -1)
        Col = PublicTools.FindCol(MainGridView, GoodSysCodeField)
        If Col IsNot Nothing Then goodSysCodeIndex = IIf(Col.OptionsColumn.AllowEdit And Col.OptionsColumn.AllowFocus, Col.VisibleIndex, -1)

        ColIndex = barcodeIndex
        FieldName = BarCodeFiled
        ' A candidate replaces the current choice only when it is valid and either lies further
        ' left or nothing valid has been chosen yet (ColIndex < 0).
        If PartCodeindex >= 0 And (PartCodeindex < ColIndex Or ColIndex < 0) Then
            FieldName = GoodPartCodeField
            ColIndex = PartCodeindex
        End If
        If GoodCodeindex >= 0 And (GoodCodeindex < ColIndex Or ColIndex < 0) Then
            FieldName = GoodField
            ColIndex = GoodCodeindex
        End If
        If goodSysCodeIndex >= 0 And (goodSysCodeIndex < ColIndex Or ColIndex < 0) Then
            FieldName = GoodSysCodeField
            ColIndex = goodSysCodeIndex
        End If
        ActiveNewRow(FieldName)
    End Sub
    ''' <summary>
    ''' Delete removes the focused row only when RowGoodCode returns a positive value for it, so
    ''' rows without that value stay put.
    ''' </summary>
    Private Sub MainGrid_KeyUp(sender As Object, e As KeyEventArgs) Handles MainGridView.KeyUp
        If e.KeyCode = Keys.Delete Then
            If RowGoodCode(Nothing, MainGridView.GetDataRow(MainGridView.FocusedRowHandle)) > 0 Then
                Dim SatIndex As Integer = MainGridView.FocusedRowHandle
                MainGridView.DeleteRow(MainGridView.FocusedRowHandle)
                ' AcceptChanges commits the deletion, so the row leaves the body table instead of
                ' remaining as a Deleted row. CheckDuplicate then re-evaluates the remaining rows.
                Invoice.InvoiceBody.AcceptChanges()
                CheckDuplicate()
                ' Focus moves to the row handle just above the deleted one; deleting handle 0 sets
                ' -1.
                MainGridView.FocusedRowHandle = SatIndex - 1
            End If

        End If
    End Sub
    Private Sub MaingridEnterPressed(sender As Object, e As KeyEventArgs)
        If e.KeyCode = Keys.Enter Then
            FocuseNextCol()
        End If
    End Sub
    Private Sub MaingridEnterPressedWithBarcode(sender As Object, e As KeyEventArgs)
        If e.KeyCode = Keys.Enter Then
            ActiveNewRow(BarCodeFiled)

        End If
    End Sub
    ''' <summary>
    ''' Always cancels, so the layout manager never replaces the grid's current data source.
    ''' </summary>
    Private Sub GridLayoutManagerCTRL2_DataSourceChange(Cmd As PelvaVel.MySqlServer.CustomCommand, ByRef Cancel As Boolean) Handles GridLayoutManagerCTRL2.DataSourceChange
        Cancel = True
    End Sub

    ''' <summary>
    ''' A new layout can change column visibility and order, which decide the editors and
    ''' fill-handler subscriptions, so the setup is redone.
    ''' </summary>
    Private Sub GridLayoutManagerCTRL2_LayoutChanged() Handles GridLayoutManagerCTRL2.LayoutChanged
        GridSetting()
    End Sub

    Private Sub IsValidateDetailRow()
        Dim valid As Boolean = True
        Try
            For Each Dr As DataRow In Invoice.InvoiceBody.Rows
                Dim Gds As New GoodCls(Dr("GoodSysCode"))
                If Gds IsNot Nothing Then
                End If
            Next
        Catch ex As Exception

        End Try
    End Sub

#Region "Invoice body validation"
    ''' <summary>
    ''' Each row first goes through RemoveError for four specific resource messages. The body counts
    ''' as valid when DataTable.HasErrors is false afterwards, i.e. when no row or column error
    ''' remains set on any row.
    ''' </summary>
    Private Function IsValidInvoiceBody() As Boolean

        For Each Dr As DataRow In Invoice.InvoiceBody.Rows

            RemoveError(My.Resources.e50603, 0, Dr)
            RemoveError(My.Resources.FiLessThanKharidError, 0, Dr)
            RemoveError(My.Resources.DuplicateGoodInFactorError, 0, Dr)
            RemoveError(My.Resources.e50606, 0, Dr)

        Next
        Return Not Invoice.InvoiceBody.HasErrors
    End Function

#End Region


End Class
