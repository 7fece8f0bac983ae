' Supports the good rows of the warehouse counting grid: key handling for cell editors, loading
' the current good, copying its default unit, colour, size, expiry and warehouse into the focused
' row, tagging rows with errors, filling the per-good editor lists and creating or finding blank
' rows. Setting CurrentGooodCode builds a GoodCls and raises the change events. The Fill methods
' load the editors from CurrentGood, and FillRow and RefreshRow then copy the editors'
' DefaultValue entries into the row. Option Compare Text makes the Like filter in
' SerialCmbEditor_EditValueChanged case-insensitive, while String.Contains stays case-sensitive.
Option Compare Text

Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid
Imports DevExpress.XtraEditors.Repository
Imports System.Data.SqlClient
Imports PelvaVel.myTools
Imports DevExpress.XtraGrid.Views.Base

Partial Public Class WarehouseCountingFrm
    Inherits DevExpress.XtraBars.Ribbon.RibbonForm
    Implements IMDIChildWithDefaultRibbonPageWhenMerged

    Private WithEvents Look As LookUpEdit

    ''' <summary>
    ''' Every assignment enables the four last-inventory ribbon buttons, even when the value is 0.
    ''' </summary>
    Private Property OldId() As Integer

        Get
            Return _OldId
        End Get
        Set(ByVal Value As Integer)
            _OldId = Value
            PrintLastInvRbBTN.Enabled = True
            PrintPreviewLastInvRbBTN.Enabled = True
            LastInventoryPreviewRbBTN.Enabled = True
            EditLastInventoryRbBTN.Enabled = True
        End Set
    End Property

    ''' <summary>
    ''' The popup is opened through a late-bound call, so any sender without ShowPopup is ignored
    ''' because the error is swallowed.
    ''' </summary>
    Private Sub ComboEditor_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs)
        If e.KeyData = Keys.Down Then
            Try
                sender.showpopup()
            Catch ex As Exception

            End Try

        End If
    End Sub

    ''' <summary>
    ''' Filters a combo's items by a wildcard pattern. The Static variables keep, across calls, the
    ''' combo being filtered and a snapshot of its original items. Nothing happens until the text
    ''' contains "*". The first such edit takes the snapshot, and each later edit rebuilds the list
    ''' from it. For example, "ab*" keeps "AB12" because the comparison ignores case.
    ''' </summary>
    Private Sub SerialCmbEditor_EditValueChanged(sender As Object, e As EventArgs)
        Static WatchingCombo As DevExpress.XtraEditors.ComboBoxEdit = Nothing
        Static ColComboValues As Collection = Nothing


        Dim ComboEditor As DevExpress.XtraEditors.ComboBoxEdit = CType(sender, DevExpress.XtraEditors.ComboBoxEdit)
        ' A different combo raising the event drops the previous snapshot, so its items are not
        ' restored into this one.
        If (WatchingCombo IsNot Nothing) And Not (WatchingCombo Is ComboEditor) Then
            WatchingCombo = Nothing
            ColComboValues = Nothing
        End If

        If (WatchingCombo Is Nothing) And (ComboEditor.Properties.Items.Count = 0) Then Exit Sub
        If (WatchingCombo Is Nothing) AndAlso Not Convert.ToString(ComboEditor.EditValue).Contains("*") Then Exit Sub

        Dim searchString As String = Convert.ToString(ComboEditor.EditValue)
        If searchString.Contains("*") Then
            If WatchingCombo Is Nothing Then
                WatchingCombo = ComboEditor
                ColComboValues = New Collection
                For Each ColValue In ComboEditor.Properties.Items
                    ColComboValues.Add(ColValue)
                Next
            End If
            ComboEditor.Properties.Items.Clear()
            For Each ComboValue In ColComboValues

                ' Items are read late-bound through value.displayvalue, so only entries exposing
                ' that member can be matched without an error.
                If ComboValue.value.displayvalue.ToString Like searchString Then
                    ComboEditor.Properties.Items.Add(ComboValue)
                End If
            Next
        Else
            ComboEditor.Properties.Items.Clear()
            For Each ComboValue In ColComboValues
                ComboEditor.Properties.Items.Add(ComboValue)
            Next
        End If
    End Sub

    Private Sub ComboKeyPressed(s As Object, e As System.Windows.Forms.KeyPressEventArgs)
        ' Escape closes the cell editor.
        If e.KeyChar = Chr(Keys.Escape) Then
            MainGridView.FocusedColumn.View.HideEditor()
        End If
    End Sub

    ''' <summary>
    ''' Typing "%" turns the typed number into a percent markup on the good's Lastfee: Lastfee 200
    ''' with 15 gives 200*15/100+200 = 230. The result is formatted as currency, which rounds it,
    ''' and then parsed back with CDec. Errors, such as no current good or non-numeric text, are
    ''' ignored.
    ''' </summary>
    Private Sub PriceEditorPercentPress(s As Object, e As System.Windows.Forms.KeyPressEventArgs)
        Try
            If e.KeyChar = "%" Then
                s.EditValue = CDec(Format(CurrentGood.Lastfee * s.editvalue / 100 + CurrentGood.Lastfee, "c"))
            End If
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Returns 0 when no good is loaded. A value of 0 or below clears the good. A positive value
    ''' always constructs a new GoodCls, even for the same code.
    ''' </summary>
    Private Property CurrentGooodCode As Integer
        Get
            If _CurrentGood Is Nothing Then
                Return 0
            Else
                Return _CurrentGood.SysCode
            End If
        End Get
        Set(ByVal Value As Integer)
            If Value <= 0 Then
                CurrentGood = Nothing
            Else
                CurrentGood = New GoodCls(Value)
            End If
        End Set
    End Property

    Private Property CurrentGood As GoodCls
        Get
            Return _CurrentGood
        End Get
        Set(ByVal value As GoodCls)
            _CurrentGood = value
            RaiseEvent GoodChanged()
            If value IsNot Nothing Then RaiseEvent GoodChangedNotNull()
        End Set
    End Property

    ''' <summary>
    ''' Writes the current good and the editors' default values into the focused row. It has no
    ''' guard, so _CurrentGood and the focused row must both exist. Quantity and RealQty are
    ''' defaulted only when empty. The warehouse is taken from the default only when the row has
    ''' none, but it is cleared when no default is chosen.
    ''' </summary>
    Sub FillRow()

        Dim CurrentRow As DataRow = MainGridView.GetDataRow(MainGridView.FocusedRowHandle)

        CurrentRow.BeginEdit()
        CurrentRow("Unit") = UnitCmbEditor.DefaultValue.EditValue
        CurrentRow("UnitRate") = UnitCmbEditor.DefaultValue.GridValue
        If CurrentRow("Quantity") Is DBNull.Value Then CurrentRow("Quantity") = ProgramSetting.Invoice.DefaultQuantity
        If CurrentRow("RealQty") Is DBNull.Value Then CurrentRow("RealQty") = ProgramSetting.Invoice.DefaultQuantity
        CurrentRow("SerialNo") = SerialCmbEditor.DefaultValue.EditValue
        CurrentRow("DateExpire") = DateExpireEditor.DefaultValue.EditValue

        CurrentRow("Code") = _CurrentGood.Code
        CurrentRow("BarCode") = _CurrentGood.BarCode
        CurrentRow("GoodSysCode") = _CurrentGood.SysCode
        CurrentRow("GoodCode") = _CurrentGood.SysCode
        CurrentRow("Color") = ColorCmbEditor.DefaultValue.GridValue
        CurrentRow("ColorName") = ColorCmbEditor.DefaultValue.EditValue
        CurrentRow("Size") = SizeCmbEditor.DefaultValue.GridValue
        CurrentRow("SizeName") = SizeCmbEditor.DefaultValue.EditValue
        If NullFilter(DefaultWareHouseCMB.EditValue, Nothing) IsNot Nothing Then
            If CurrentRow("WareHouse") Is DBNull.Value Then
                CurrentRow("WareHouse") = DefaultWareHouseCMB.EditValue
                CurrentRow("WareHouseName") = DefaultWareHouseCMB.Properties.GetDisplayText(DefaultWareHouseCMB.EditValue)
            End If
        Else
            CurrentRow("WareHouse") = DBNull.Value
            CurrentRow("WareHouseName") = DBNull.Value
        End If

        CurrentRow.EndEdit()
        ' AcceptChanges makes these values the row's original version, so a later RejectChanges
        ' cannot undo them.
        CurrentRow.AcceptChanges()
        If AutoEditGoodRbTS.Checked Then
            AddKalaForm.CustomShow(CurrentGooodCode)
        End If

        LastGoodCode = CurrentGooodCode

    End Sub
    ''' <summary>
    ''' Reloads the good from the row's GoodSysCode and rewrites the good-dependent columns. Unlike
    ''' FillRow, it leaves Quantity, RealQty and SerialNo untouched.
    ''' </summary>
    Public Sub RefreshRow()
        Try
            If MainGridView.FocusedRowHandle < 0 Then Exit Sub

            Dim CurrentRow As DataRow = MainGridView.GetDataRow(MainGridView.FocusedRowHandle)
            Try
                CurrentGooodCode = NullFilter(CurrentRow("GoodSysCode"), 0)
                ' Exit Sub inside the Try still runs the Finally block, so totals are recomputed
                ' even when the row has no good.
                If CurrentGood Is Nothing Then Exit Sub
                CurrentRow.BeginEdit()
                CurrentRow("Unit") = UnitCmbEditor.DefaultValue.EditValue
                CurrentRow("UnitRate") = UnitCmbEditor.DefaultValue.GridValue
                CurrentRow("Code") = _CurrentGood.Code
                CurrentRow("BarCode") = _CurrentGood.BarCode
                CurrentRow("GoodSysCode") = _CurrentGood.SysCode
                CurrentRow("GoodCode") = _CurrentGood.SysCode
                CurrentRow("Color") = ColorCmbEditor.DefaultValue.GridValue
                CurrentRow("ColorName") = ColorCmbEditor.DefaultValue.EditValue
                CurrentRow("Size") = SizeCmbEditor.DefaultValue.GridValue
                CurrentRow("SizeName") = SizeCmbEditor.DefaultValue.EditValue
                CurrentRow("DateExpire") = DateExpireEditor.DefaultValue.EditValue

                If NullFilter(DefaultWareHouseCMB.EditValue, Nothing) IsNot Nothing Then
                    If CurrentRow("WareHouse") Is DBNull.Value Then
                        CurrentRow("WareHouse") = DefaultWareHouseCMB.EditValue
                        CurrentRow("WareHouseName") = DefaultWareHouseCMB.Properties.GetDisplayText(DefaultWareHouseCMB.EditValue)
                    End If
                Else
                    CurrentRow("WareHouse") = DBNull.Value
                    CurrentRow("WareHouseName") = DBNull.Value
                End If

                CurrentRow.EndEdit()
                CurrentRow.AcceptChanges()
                MainGridView.RefreshRow(MainGridView.FocusedRowHandle)
            Catch ex As Exception
                ' Any failure while writing reverts the row to its last accepted values.
                CurrentRow.RejectChanges()
            Finally
                FillTotalBox()
            End Try
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Errors are stored as "&lt;text&gt;" tags concatenated in the Error column and mirrored to
    ''' RowError for the grid's indicator. Adding "A" and then "B" gives "&lt;A&gt;&lt;B&gt;", and a
    ''' repeated tag is skipped. Without DR, Handle defaults to row handle 0. The Error column must
    ''' hold a string, because DBNull cannot be converted to String.
    ''' </summary>
    Private Sub AddError(ErrTxt As String, Optional Handle As Integer = 0, Optional DR As DataRow = Nothing)
        ErrTxt = "<" & ErrTxt & ">"
        If DR Is Nothing Then DR = MainGridView.GetDataRow(Handle)
        Dim Cur As String = DR("Error")
        If Cur.Contains(ErrTxt) Then Exit Sub
        Cur &= ErrTxt
        DR("Error") = Cur
        DR.RowError = Cur
    End Sub

    ''' <summary>
    ''' Removes one tag: "&lt;A&gt;&lt;B&gt;" minus "B" leaves "&lt;A&gt;". Removing the last tag
    ''' leaves an empty RowError, which clears the grid's error mark.
    ''' </summary>
    Private Sub RemoveError(ErrTxt As String, Optional Handle As Integer = 0, Optional DR As DataRow = Nothing)
        ErrTxt = "<" & ErrTxt & ">"
        If DR Is Nothing Then DR = MainGridView.GetDataRow(Handle)
        Dim Cur As String = DR("Error")
        If Not Cur.Contains(ErrTxt) Then Exit Sub
        Cur = Cur.Replace(ErrTxt, "")
        DR("Error") = Cur
        DR.RowError = Cur
    End Sub

    ''' <summary>
    ''' Uses the selection fields set by FillAsingProperty, so that method should run first. Any
    ''' failure, including having no current good, leaves GoodInfo unbound.
    ''' </summary>
    Private Sub FillGoodInfo()
        Try
            GoodInfo.DataSource = CurrentGood.PropertyTable(DateExpire, WareHouse, SizeGood, ColorGood, Serial)
            CurrentGood.GetInventoryDetailRemain(DateExpire, WareHouse, SizeGood, ColorGood, Serial)
        Catch ex As Exception
            GoodInfo.DataSource = Nothing
        End Try
    End Sub

    Private Sub FillAsingProperty(Expire As Object, Anbar As Integer, size As Integer, color As Integer, SerialNo As String)
        DateExpire = Expire
        WareHouse = Anbar
        SizeGood = size
        ColorGood = color
        Serial = SerialNo
    End Sub


    Private Sub FillSize()
        Dim mytable As DataTable = CurrentGood.SizeList()
        SizeCmbEditor.Fill(mytable, "Title", "SysCode")
        ' A column with one size or none is not focusable, because there is nothing to choose.
        MainGridView.Columns("SizeName").OptionsColumn.AllowFocus = mytable.Rows.Count > 1
    End Sub

    Private Sub FillVisitorRow()
        Dim mytable As DataTable = CurrentGood.VisitorRowList()
        VisitorRowCmbEditor.Fill(mytable, "Title", "SysCode")
        MainGridView.Columns("VisitorName").OptionsColumn.AllowFocus = mytable.Rows.Count > 1
    End Sub

    Private Sub FillColor()
        Dim mytable As DataTable = CurrentGood.ColorList()
        ColorCmbEditor.Fill(mytable, "Title", "SysCode")
        MainGridView.Columns("ColorName").OptionsColumn.AllowFocus = mytable.Rows.Count > 1
    End Sub

    ''' <summary>
    ''' Goods without serial tracking get an empty list. Otherwise "title" serves as both the
    ''' display value and the edit value.
    ''' </summary>
    Private Sub FillSerialNo()

        If Not CurrentGood.SerialNo Then
            SerialCmbEditor.Fill(Nothing, "title", "title")
        Else
            Dim mytable As DataTable = Nothing
            mytable = _CurrentGood.SerialNoList
            SerialCmbEditor.Fill(mytable, "title", "title")
        End If


    End Sub
    Private Sub FillDateExpire()

        If Not CurrentGood.DateExpire Then
            DateExpireEditor.Fill(Nothing, "title", "title")
        Else
            Dim mytable As DataTable = Nothing
            mytable = _CurrentGood.DateExpireList
            DateExpireEditor.Fill(mytable, "title", "title")
        End If


    End Sub

    ''' <summary>
    ''' The code list comes from a shared GoodCls call, so it does not depend on the current good.
    ''' </summary>
    Private Sub FillCodeCmb()
        Dim mytable As DataTable = Nothing
        mytable = GoodCls.CodeList
        codecmbeditor.DataSource = mytable
    End Sub

    ''' <summary>
    ''' The first unit is always offered with rate 1. A second unit is added only when UnitRate is
    ''' not 1 and the good is not serial-tracked. For example, FstUnit "pcs", SecUnit "box" and rate
    ''' 12 display "box = 12  pcs" with grid value 12. The unit column is focusable only when there
    ''' are two entries.
    ''' </summary>
    Private Sub FillUnit()
        Dim myArr(0) As ItemValues
        myArr(0).DisplayValue = _CurrentGood.FstUnit
        myArr(0).EditValue = _CurrentGood.FstUnit
        myArr(0).GridValue = 1
        If _CurrentGood.UnitRate <> 1 And Not _CurrentGood.SerialNo Then
            ReDim Preserve myArr(1)
            myArr(1).DisplayValue = _CurrentGood.SecUnit & " = " & _CurrentGood.UnitRate.ToString & "  " & _CurrentGood.FstUnit
            myArr(1).EditValue = _CurrentGood.SecUnit
            myArr(1).GridValue = _CurrentGood.UnitRate
            MainGridView.Columns("Unit").OptionsColumn.AllowFocus = True
        Else
            MainGridView.Columns("Unit").OptionsColumn.AllowFocus = False
        End If

        ' The default index is 1 only when the setting prefers the second unit and that entry
        ' exists; otherwise it is 0.
        UnitCmbEditor.Fill(myArr, IIf(ProgramSetting.Invoice.SndUnitDefault And myArr.Length > 1, 1, 0))
    End Sub

    Private Sub FillWareHouse()
        'Make WareHouse
        Dim myTable As DataTable = GoodCls.WareHouseList(CurrentGooodCode, False)
        WareHouseCmbEditor.Fill(myTable, "Title", "SysCode")
    End Sub

    ''' <summary>
    ''' Numbers the rows 1..n in the view's current visible order, not the table order, by writing
    ''' through each DataRowView.
    ''' </summary>
    Private Sub SetRowNo()
        Dim DR As DataRowView
        Dim R As Integer = 1
        If MainGridView.RowCount = 0 Then
            Exit Sub
        End If
        For R = 0 To MainGridView.RowCount - 1
            DR = MainGridView.GetRow(R)
            DR("RowNo") = R + 1
        Next
    End Sub

    ''' <summary>
    ''' With CheckNullRow set, no row is added while any existing row is still unfilled, so repeated
    ''' calls keep only one blank row. RowNo is the table's row count plus one.
    ''' </summary>
    Private Sub MakeNewRow(Optional CheckNullRow As Boolean = False)
        If CheckNullRow Then
            For Each DR As DataRow In Instance.Body.Rows
                If Not IsRowFilled(Nothing, DR) Then Exit Sub
            Next
        End If

        Dim NewRow As DataRow = Instance.Body.NewRow
        NewRow("RowNo") = Instance.Body.Rows.Count + 1
        Instance.Body.Rows.Add(NewRow)
        NewRow.AcceptChanges()
    End Sub

    ''' <summary>
    ''' Returns the first unfilled row in table order, or Nothing when every row is filled.
    ''' </summary>
    Private Function FindNewRow() As DataRow
        For Each DR As DataRow In Instance.Body.Rows
            If Not IsRowFilled(Nothing, DR) Then Return DR
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' Scans the view from the bottom, so the last unfilled row is focused. The column is focused
    ''' only when it is visible and editable. Any error, such as an unknown field name, is
    ''' swallowed, and the row focus already set stays in place.
    ''' </summary>
    Private Sub ActiveNewRow(Optional ColField As String = "")
        Try
            Dim R As Integer
            For R = MainGridView.RowCount - 1 To 0 Step -1
                If Not IsRowFilled(MainGridView.GetRow(R), Nothing) Then
                    MainGridView.FocusedRowHandle = R
                    If ColField <> "" Then
                        With MainGridView.Columns(ColField)
                            If .Visible And .OptionsColumn.AllowEdit And .OptionsColumn.AllowEdit Then
                                MainGridView.FocusedColumn = MainGridView.Columns(ColField)
                            End If
                        End With
                    End If
                    Exit For
                End If
            Next
        Catch mex As Exception

        End Try
    End Sub

End Class
