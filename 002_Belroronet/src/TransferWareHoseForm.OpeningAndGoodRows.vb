' Opens the warehouse-transfer form, either blank for a new transfer or loaded for editing, and
' keeps the focused grid row in step with the currently selected good. Assigning CurrentGood
' (directly or through CurrentGooodCode) raises the good-changed events. FillRow and RefreshRow
' then copy that good's codes, the combo editors' default values and the default source and target
' warehouses into the focused DataRow. The Fill methods load the unit, size, color, serial and
' expiry editors from the same good. Option Compare Text makes the Like filtering below
' case-insensitive.
Option Compare Text

Imports Belroro.net.myTools
Imports PelvaVel.myTools
Imports DevExpress.XtraEditors
Imports DevExpress.XtraVerticalGrid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraBars
Imports DevExpress.XtraTreeList
Imports DevExpress.XtraReports.UI
Imports PelvaVel
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors.Controls
Imports moadian
Imports System.ServiceModel
Imports DevExpress.XtraLayout

Partial Public Class TransferWareHoseForm
    Inherits DevExpress.XtraEditors.XtraForm
    Implements IMDIChildWithDefaultRibbonPageWhenMerged

    ''' <summary>
    ''' A second new-transfer form opens only when the active MDI child is itself an unsaved
    ''' transfer (serial 0) and the Multi_Factor feature is licensed. Otherwise any already open
    ''' transfer form is focused and no new one is created.
    ''' </summary>
    Public Shared Sub CustomShow()
        Dim F As TransferWareHoseForm = Nothing
        Try
            If AppVar.MainMIDIForm.ActiveMdiChild Is Nothing OrElse Not TypeOf (AppVar.MainMIDIForm.ActiveMdiChild) Is TransferWareHoseForm OrElse CType(AppVar.MainMIDIForm.ActiveMdiChild, TransferWareHoseForm).Transfer.TransferSerial <> 0 Then
                For Each ofrm As Form In My.Application.OpenForms
                    If TypeOf (ofrm) Is TransferWareHoseForm Then
                        ofrm.Focus()
                        Return
                    End If
                Next
            End If
            If AppVar.LockInfo.CheckFeature(LockCls.Feature.Multi_Factor) = False Then
                For Each ofrm As Form In My.Application.OpenForms
                    If TypeOf (ofrm) Is TransferWareHoseForm Then
                        ofrm.Focus()
                        Return
                    End If
                Next
            End If
            ' On any exception the half-built form is disposed, so no orphan MDI child remains.
            F = New TransferWareHoseForm
            F.DateBox.ShamsiDate = AppVar.TodayDate
            F.Transfer = New TransferWareHoseCls
            F.MdiParent = AppVar.MainMIDIForm
            F.Show()
            F.LoadFormSetting()
            F.Focus()
        Catch ex As Exception
            MyMsg.MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod(), ""))
            F?.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Opens an existing transfer for editing by its SysCode. It is refused, and the form disposed,
    ''' when a warehouse counting exists after the transfer's date.
    ''' </summary>
    Public Shared Sub CustomShow(ByVal SysCode As Integer)
        Dim F As TransferWareHoseForm = Nothing
        Try

            F = New TransferWareHoseForm
            F.Transfer = New TransferWareHoseCls(SysCode)
            If WarehouseCountingCls.IsExistsAfterDate(F.Transfer.DateAndTime) Then
                MyMsg.MyErrorMsgBox(My.Resources.TransferWarehouseBeforeWarehousecountingEditErr, Nothing, "")
                F.Dispose()
                Exit Sub
            End If
            F.EditMode = True
            F.MdiParent = AppVar.MainMIDIForm
            F.Show()
            F.LoadFormSetting()
            F.ActiveNewRow("")
            F.Focus()
        Catch ex As Exception
            MyMsg.MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod(), ""))
            F?.Dispose()
        Finally
        End Try
    End Sub

    Private WithEvents Look As LookUpEdit
    ''' <summary>
    ''' Any assignment, including 0, enables both print buttons, so the setter doubles as the signal
    ''' that there is a saved transfer to print.
    ''' </summary>
    Private Property OldTrnsferSerialNo As Integer
        Get
            Return _OldTrnsferSerialNo
        End Get
        Set(value As Integer)
            _OldTrnsferSerialNo = value
            FastPrintBTN.Enabled = True
            ViewPrintBTN.Enabled = True
        End Set
    End Property

    ''' <summary>
    ''' Down arrow opens the editor's popup through a late-bound call. Exceptions are swallowed, so
    ''' a sender without ShowPopup is simply ignored.
    ''' </summary>
    Private Sub ComboEditor_KeyDown(sender As Object, e As KeyEventArgs) Handles GoodCmbEditor.KeyDown, WareHouseToCmbEditor.KeyDown, WareHouseFromCmbEditor.KeyDown, SerialCmbEditor.KeyDown, SizeCmbEditor.KeyDown, ColorCmbEditor.KeyDown, UnitCmbEditor.KeyDown
        If e.KeyData = Keys.Down Then
            Try
                sender.showpopup()
            Catch ex As Exception
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Wildcard filter for a combo's items. The static LastEditor and oldlist survive between calls
    ''' and hold a snapshot of the full item list, taken the first time the text contains "*". While
    ''' "*" is present, only items whose display value matches the text with Like are shown; "AB*"
    ''' keeps "ab12", since the comparison is case-insensitive. Once the "*" is gone, the snapshot
    ''' is restored.
    ''' </summary>
    Private Sub SerialCmbEditor_EditValueChanged(sender As Object, e As EventArgs)
        Static LastEditor As ComboBoxEdit = Nothing
        Static oldlist As Collection = Nothing
        Dim editor As ComboBoxEdit = sender
        ' Switching to a different editor discards the previous editor's snapshot, so items from
        ' one combo are never restored into another.
        If LastEditor IsNot Nothing And Not ReferenceEquals(LastEditor, editor) Then
            LastEditor = Nothing
            oldlist = Nothing
        End If
        If LastEditor Is Nothing And editor.Properties.Items.Count = 0 Then Exit Sub
        If LastEditor Is Nothing AndAlso Not Convert.ToString(editor.EditValue).Contains("*") Then Exit Sub

        Dim txt As String = Convert.ToString(editor.EditValue)
        If txt.Contains("*") Then
            If LastEditor Is Nothing Then
                LastEditor = editor
                oldlist = New Collection
                For Each item In editor.Properties.Items
                    oldlist.Add(item)
                Next
            End If
            editor.Properties.Items.Clear()
            For Each item In oldlist
                If item.value.displayvalue.ToString Like txt Then
                    editor.Properties.Items.Add(item)
                End If
            Next
        Else
            ' oldlist is always set here, because a call with no snapshot and no "*" already
            ' exited above. The snapshot is kept after restoring, so a later "*" filters the same
            ' original list.
            editor.Properties.Items.Clear()
            For Each item In oldlist
                editor.Properties.Items.Add(item)
            Next
        End If
    End Sub

    Private Sub ComboKeyPressed(s As Object, e As KeyPressEventArgs) Handles codecmbeditor.KeyPress, DateExpireEditor.KeyPress, ColorCmbEditor.KeyPress,
        SizeCmbEditor.KeyPress, SerialCmbEditor.KeyPress, WareHouseToCmbEditor.KeyPress, UnitCmbEditor.KeyPress, WareHouseFromCmbEditor.KeyPress

        ' Escape closes the cell editor.
        If e.KeyChar = ChrW(Keys.Escape) Then
            MainGridView.FocusedColumn.View.HideEditor
        End If
    End Sub

    ''' <summary>
    ''' Returns 0 when no good is selected. Setting 0 or a negative value clears the good; a
    ''' positive value loads a fresh GoodCls, and both go through CurrentGood so the events fire.
    ''' </summary>
    Private Property CurrentGooodCode As Integer
        Get
            If _CurrentGood Is Nothing Then Return 0
            Return _CurrentGood.SysCode
        End Get
        Set(value As Integer)
            If value <= 0 Then
                CurrentGood = Nothing
            Else
                CurrentGood = New GoodCls(value)
            End If
        End Set
    End Property
    ''' <summary>
    ''' GoodChanged fires on every assignment, even of the same or a null good. GoodChangedNotNull
    ''' fires only for a non-null good.
    ''' </summary>
    Private Property CurrentGood As GoodCls
        Get
            Return _CurrentGood
        End Get
        Set(value As GoodCls)
            _CurrentGood = value
            RaiseEvent GoodChanged()
            If value IsNot Nothing Then RaiseEvent GoodChangedNotNull
        End Set
    End Property


    ''' <summary>
    ''' Expects a focused data row and a non-null current good. Unit, serial, expiry, color and size
    ''' are always overwritten with the editors' defaults, while Quantity is filled only when empty.
    ''' GoodSysCode and GoodCode both receive the good's SysCode.
    ''' </summary>
    Public Sub FillRow()
        Dim DR As DataRow = MainGridView.GetDataRow(MainGridView.FocusedRowHandle)

        DR.BeginEdit()
        DR("Unit") = UnitCmbEditor.DefaultValue.EditValue
        DR("UnitRate") = UnitCmbEditor.DefaultValue.GridValue
        If DR("Quantity") Is DBNull.Value Then
            DR("Quantity") = ProgramSetting.Invoice.DefaultQuantity
        End If

        DR("SerialNo") = SerialCmbEditor.DefaultValue.EditValue
        DR("DateExpire") = DateExpireEditor.DefaultValue.EditValue
        DR("Code") = _CurrentGood.Code
        DR("BarCode") = _CurrentGood.BarCode
        DR("Weight") = _CurrentGood.Weight
        DR("GoodSysCode") = _CurrentGood.SysCode
        DR("GoodCode") = _CurrentGood.SysCode
        DR("Color") = ColorCmbEditor.DefaultValue.GridValue
        DR("ColorName") = ColorCmbEditor.DefaultValue.EditValue
        DR("Size") = SizeCmbEditor.DefaultValue.GridValue
        DR("SizeName") = SizeCmbEditor.DefaultValue.EditValue

        ' Example: with default source warehouse 3, an empty row gets 3 and its display text, and
        ' a row already holding 5 keeps 5. When no default is chosen, the row's warehouse is
        ' cleared even if it held 5. The target warehouse below follows the same rule.
        If NullFilter(DefaultWareHouseFromCMB.EditValue, Nothing) IsNot Nothing Then
            If DR("WareHouseFrom") Is DBNull.Value Then
                DR("WareHouseFrom") = DefaultWareHouseFromCMB.EditValue
                DR("WareHouseFromName") = DefaultWareHouseFromCMB.Properties.GetDisplayText(DefaultWareHouseFromCMB.EditValue)
            End If
        Else
            DR("WareHouseFrom") = DBNull.Value
            DR("WareHouseFromName") = DBNull.Value
        End If

        If NullFilter(DefaultWareHouseToCMB.EditValue, Nothing) IsNot Nothing Then
            If DR("WareHouseTo") Is DBNull.Value Then
                DR("WareHouseTo") = DefaultWareHouseToCMB.EditValue
                DR("WareHouseToName") = DefaultWareHouseToCMB.Properties.GetDisplayText(DefaultWareHouseToCMB.EditValue)
            End If
        Else
            DR("WareHouseTo") = DBNull.Value
            DR("WareHouseToName") = DBNull.Value
        End If

        DR.EndEdit()
        ' AcceptChanges leaves the row Unchanged, so these automatic values do not count as
        ' pending user edits in later RowState checks.
        DR.AcceptChanges()


        ' After the row is filled, the good's report and its edit form open automatically when
        ' their check boxes are ticked, and the good is remembered as LastGoodCode.
        If GoodReportAutoOpenCHK.Checked Then
            GoodReportBTN_ItemClick(Nothing, Nothing)
        End If
        If GoodEditAutoOpenCHK.Checked Then
            AddKalaForm.CustomShow(CurrentGooodCode)
        End If
        LastGoodCode = CurrentGooodCode
    End Sub

    ''' <summary>
    ''' Re-derives the good from the row's own GoodSysCode, which reloads it and raises the good
    ''' events, then applies the same filling rules as FillRow. Nothing happens when no row is
    ''' focused or the row has no good. A failure part-way rejects the row's changes, and any other
    ''' error is swallowed.
    ''' </summary>
    Public Sub RefreshRow()
        Try
            If MainGridView.FocusedRowHandle < 0 Then Exit Sub
            Dim DR As DataRow = MainGridView.GetDataRow(MainGridView.FocusedRowHandle)
            Try
                CurrentGooodCode = NullFilter(DR.Item("GoodSysCode"), 0)
                If CurrentGood Is Nothing Then Exit Sub
                DR.BeginEdit()

                DR("Unit") = UnitCmbEditor.DefaultValue.EditValue
                DR("UnitRate") = UnitCmbEditor.DefaultValue.GridValue
                If DR("Quantity") Is DBNull.Value Then
                    DR("Quantity") = ProgramSetting.Invoice.DefaultQuantity
                End If

                DR("SerialNo") = SerialCmbEditor.DefaultValue.EditValue
                DR("DateExpire") = DateExpireEditor.DefaultValue.EditValue
                DR("Code") = _CurrentGood.Code
                DR("BarCode") = _CurrentGood.BarCode
                DR("Weight") = _CurrentGood.Weight
                DR("GoodSysCode") = _CurrentGood.SysCode
                DR("GoodCode") = _CurrentGood.SysCode
                DR("Color") = ColorCmbEditor.DefaultValue.GridValue
                DR("ColorName") = ColorCmbEditor.DefaultValue.EditValue
                DR("Size") = SizeCmbEditor.DefaultValue.GridValue
                DR("SizeName") = SizeCmbEditor.DefaultValue.EditValue


                If NullFilter(DefaultWareHouseFromCMB.EditValue, Nothing) IsNot Nothing Then
                    If DR("WareHouseFrom") Is DBNull.Value Then
                        DR("WareHouseFrom") = DefaultWareHouseFromCMB.EditValue
                        DR("WareHouseFromName") = DefaultWareHouseFromCMB.Properties.GetDisplayText(DefaultWareHouseFromCMB.EditValue)
                    End If
                Else
                    DR("WareHouseFrom") = DBNull.Value
                    DR("WareHouseFromName") = DBNull.Value
                End If

                If NullFilter(DefaultWareHouseToCMB.EditValue, Nothing) IsNot Nothing Then
                    If DR("WareHouseTo") Is DBNull.Value Then
                        DR("WareHouseTo") = DefaultWareHouseToCMB.EditValue
                        DR("WareHouseToName") = DefaultWareHouseToCMB.Properties.GetDisplayText(DefaultWareHouseToCMB.EditValue)
                    End If
                Else
                    DR("WareHouseTo") = DBNull.Value
                    DR("WareHouseToName") = DBNull.Value
                End If

                DR.EndEdit()
                DR.AcceptChanges()

                MainGridView.RefreshRow(MainGridView.FocusedRowHandle)

            Catch ex As Exception
                DR.RejectChanges()
            Finally

            End Try

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Errors are kept as "&lt;text&gt;" tokens appended to the row's Error string and mirrored
    ''' into RowError. The brackets stop "Qty" from matching inside "&lt;QtyMax&gt;", and a token
    ''' already present is not added twice. Without DR, the row at Handle is used, which defaults to
    ''' 0. The Error column is expected to hold a string.
    ''' </summary>
    Private Sub AddError(ByVal ErrTxt As String, Optional ByVal Handle As Integer = 0, Optional ByVal DR As DataRow = Nothing)
        ErrTxt = "<" & ErrTxt & ">"
        If DR Is Nothing Then DR = MainGridView.GetDataRow(Handle)
        Dim s As String = DR("Error")
        If s.Contains(ErrTxt) Then Exit Sub
        s &= ErrTxt
        DR("Error") = s
        DR.RowError = s
    End Sub
    ''' <summary>
    ''' Replace removes every occurrence of the token. A missing token leaves the row untouched.
    ''' </summary>
    Private Sub RemoveError(ByVal ErrTxt As String, Optional ByVal Handle As Integer = 0, Optional ByVal DR As DataRow = Nothing)
        ErrTxt = "<" & ErrTxt & ">"
        If DR Is Nothing Then DR = MainGridView.GetDataRow(Handle)
        Dim s As String = DR("Error")
        If Not s.Contains(ErrTxt) Then Exit Sub
        s = s.Replace(ErrTxt, "")
        DR("Error") = s
        DR.RowError = s
    End Sub

    ''' <summary>
    ''' Shows the current good's property table, narrowed by the values stored through
    ''' FillAsingProperty. Any failure, including having no current good, clears the grid instead.
    ''' </summary>
    Private Sub FillGoodInfo()
        Try
            GoodInfo.DataSource = CurrentGood.PropertyTable(DateExpire, WareHouseFrom, SizeGood, ColorGood, Serial)
        Catch ex As Exception
            GoodInfo.DataSource = Nothing
        End Try
    End Sub
    ''' <summary>
    ''' Stores the expiry, warehouse, size, color and serial that FillGoodInfo passes to the
    ''' property table, so it must run before FillGoodInfo.
    ''' </summary>
    Private Sub FillAsingProperty(ByVal Expire As Object, ByVal Anbar As Integer, ByVal size As Integer, ByVal color As Integer, ByVal SerialNo As String)
        DateExpire = Expire
        WareHouseFrom = Anbar
        SizeGood = size
        ColorGood = color
        Serial = SerialNo
    End Sub

    Private Sub FillSize()
        Dim DT As DataTable = CurrentGood.SizeList
        SizeCmbEditor.Fill(DT, "Title", "SysCode")
        ' The size column is focusable only when the good offers more than one size.
        MainGridView.Columns("SizeName").OptionsColumn.AllowFocus = DT.Rows.Count > 1
    End Sub
    Private Sub FillColor()
        Dim DT As DataTable = CurrentGood.ColorList
        ColorCmbEditor.Fill(DT, "Title", "SysCode")
        ' The color column likewise takes focus only with more than one color.
        MainGridView.Columns("ColorName").OptionsColumn.AllowFocus = DT.Rows.Count > 1
    End Sub

    Private Sub FillSerialNo()
        ' Goods without serial tracking get an empty serial list.
        If Not CurrentGood.SerialNo Then
            SerialCmbEditor.Fill(Nothing, "title", "title")
        Else
            Dim DT As DataTable = Nothing
            DT = _CurrentGood.SerialNoList()
            SerialCmbEditor.Fill(DT, "title", "title")
        End If
    End Sub
    Private Sub FillDateExpire()
        ' Goods without expiry tracking get an empty expiry list.
        If Not CurrentGood.DateExpire Then
            DateExpireEditor.Fill(Nothing, "title", "title")
        Else
            Dim DT As DataTable = Nothing
            DT = _CurrentGood.DateExpireList
            DateExpireEditor.Fill(DT, "title", "title")
        End If
    End Sub

    ''' <summary>
    ''' Unlike the other Fill methods, this lists codes for all goods and does not depend on the
    ''' current good.
    ''' </summary>
    Private Sub FillCodeCmb()
        Dim DT As DataTable = Nothing
        DT = GoodCls.CodeList
        codecmbeditor.DataSource = DT

    End Sub

    ''' <summary>
    ''' The first unit always has rate 1. A second unit is offered only when UnitRate differs from 1
    ''' and the good is not serial-tracked. Example: piece, box and rate 12 show "box = 12  piece"
    ''' with GridValue 12, which FillRow stores as UnitRate.
    ''' </summary>
    Private Sub FillUnit()
        Dim temp(0) As ItemValues
        temp(0).DisplayValue = _CurrentGood.FstUnit
        temp(0).EditValue = _CurrentGood.FstUnit
        temp(0).GridValue = 1
        If _CurrentGood.UnitRate <> 1 And Not _CurrentGood.SerialNo Then
            ReDim Preserve temp(1)
            temp(1).DisplayValue = _CurrentGood.SecUnit & " = " & _CurrentGood.UnitRate.ToString & "  " & _CurrentGood.FstUnit
            temp(1).EditValue = _CurrentGood.SecUnit
            temp(1).GridValue = _CurrentGood.UnitRate
            MainGridView.Columns("Unit").OptionsColumn.AllowFocus = True
        Else
            MainGridView.Columns("Unit").OptionsColumn.AllowFocus = False
        End If
        ' Defaults to the second unit only when the setting asks for it and a second unit exists;
        ' otherwise index 0.
        UnitCmbEditor.Fill(temp, IIf(ProgramSetting.Invoice.SndUnitDefault And temp.Length > 1, 1, 0))

    End Sub

End Class
