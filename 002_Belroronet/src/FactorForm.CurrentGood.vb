' Manages the good chosen on the focused invoice grid row and copies its data into that row.
' Setting CurrentGooodCode loads a GoodCls, and the CurrentGood setter raises GoodChanged. FillRow
' and RefreshRow then write the good's fields and the editors' default values into the focused
' DataRow and accept the changes. FillRow also stores the row's property filters through
' FillAsingProperty, and FillGoodInfo later reads them to pick which property table to show. Row
' errors are kept as bracketed tokens in the "Error" column, and key handlers add wildcard combo
' filtering and a percent price shortcut.
Option Compare Text

Imports PelvaVel.myTools.DataTools
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraReports.UI
Imports DevExpress.Utils.Menu
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Grid
Imports System.IO
Imports System.Security.Cryptography
Imports DevExpress.XtraRichEdit
Imports DevExpress.XtraGrid.Views.Base
Imports PelvaVel.MySqlServer
Imports Newtonsoft.Json
Imports System.Collections.Concurrent

Partial Public Class FactorForm
    Inherits DevExpress.XtraBars.Ribbon.RibbonForm
    Implements IMDIChildWithDefaultRibbonPageWhenMerged

    Private WithEvents Look As LookUpEdit
    ''' <summary>
    ''' Every assignment, zero included, enables the four last-invoice ribbon buttons; nothing in
    ''' this setter disables them again.
    ''' </summary>
    Private Property OldInvoiceNo As Integer
        Get
            Return _OldInvoiceNo
        End Get
        Set(value As Integer)
            _OldInvoiceNo = value
            PrintLastInvRbBTN.Enabled = True
            PrintPreviewLastInvRbBTN.Enabled = True
            LastInvoicePreviewRbBTN.Enabled = True
            EditLastInvoiceRbBTN.Enabled = True
        End Set
    End Property
    ''' <summary>
    ''' The popup is opened through a late-bound call, so a sender without ShowPopup throws and the
    ''' exception is swallowed.
    ''' </summary>
    Private Sub ComboEditor_KeyDown(sender As Object, e As KeyEventArgs)
        If e.KeyData = Keys.Down Then
            Try
                sender.showpopup()
            Catch ex As Exception
            End Try
        End If
    End Sub
    ''' <summary>
    ''' The static locals keep, across calls, the editor whose full item list was captured and a
    ''' copy of that list. Example: items "A1" and "B2", typing "A*" captures both and leaves only
    ''' "A1"; removing the star restores both. Another editor firing drops the cache.
    ''' </summary>
    Private Sub SerialCmbEditor_EditValueChanged(sender As Object, e As EventArgs)
        Static SavedEditor As ComboBoxEdit = Nothing
        Static SavedItems As Collection = Nothing
        Dim comboEditor As ComboBoxEdit = sender
        If SavedEditor IsNot Nothing And comboEditor IsNot SavedEditor Then
            SavedEditor = Nothing
            SavedItems = Nothing
        End If
        ' With no cache and no items there is nothing to filter.
        If SavedEditor Is Nothing And comboEditor.Properties.Items.Count = 0 Then Exit Sub
        ' Filtering starts only once a "*" appears in the text.
        If SavedEditor Is Nothing AndAlso Convert.ToString(comboEditor.EditValue).Contains("*") = False Then Exit Sub
        Dim KeyWord As String = Convert.ToString(comboEditor.EditValue)
        If KeyWord.Contains("*") Then
            ' The snapshot is taken only on the first wildcard, so later patterns always filter
            ' the full original list rather than the already narrowed one.
            If SavedEditor Is Nothing Then
                SavedEditor = comboEditor
                SavedItems = New Collection
                For Each xitem In comboEditor.Properties.Items
                    SavedItems.Add(xitem)
                Next
            End If
            comboEditor.Properties.Items.Clear()
            For Each xitem In SavedItems
                ' Items are read late-bound through value.displayvalue. Under Option Compare Text,
                ' Like matches case-insensitively, with "*" for any run of characters and "?" for
                ' one character.
                If xitem.value.displayvalue.ToString Like KeyWord Then
                    comboEditor.Properties.Items.Add(xitem)
                End If
            Next
        Else
            ' Without a star the full snapshot is put back, but the cache is kept until a
            ' different editor raises the event.
            comboEditor.Properties.Items.Clear()
            For Each xitem In SavedItems
                comboEditor.Properties.Items.Add(xitem)
            Next
        End If
    End Sub
    Private Sub ComboKeyPressed(s As Object, e As KeyPressEventArgs)
        ' Escape closes the active grid cell editor without other action.
        If e.KeyChar = Chr(Keys.Escape) Then
            MainGridView.FocusedColumn.View.HideEditor()
        End If
    End Sub
    Private Sub PriceEditorPercentPress(s As Object, e As KeyPressEventArgs)
        Try
            ' Typing "%" treats the current value as a percent added to the good's last fee.
            ' Example: Lastfee 200 and value 10 give 200*10/100+200 = 220. Formatting with "c" and
            ' converting back rounds to the culture's currency decimals, and any failure, such as
            ' no current good, is ignored.
            If e.KeyChar = "%" Then
                s.EditValue = CDec(Format((CurrentGood.Lastfee * s.editvalue) / 100 + CurrentGood.Lastfee, "c"))
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' With no good the getter yields Nothing, which is 0 for an Integer. The setter builds a new
    ''' GoodCls for each positive code, even a repeated one, so the change events fire again.
    ''' </summary>
    Private Property CurrentGooodCode As Integer
        Get
            If _CurrentGood Is Nothing Then Return Nothing
            Return _CurrentGood.SysCode
        End Get
        Set(value As Integer)
            If value <= 0 Then
                CurrentGood = Nothing
                Exit Property
            End If
            CurrentGood = New GoodCls(value)
        End Set
    End Property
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
    ''' Requires a focused row and a non-null _CurrentGood, and fills every good-related column of
    ''' that row from the good and from each row editor's DefaultValue.
    ''' </summary>
    Public Sub FillRow()
        Dim myDr As DataRow = MainGridView.GetDataRow(MainGridView.FocusedRowHandle)
        myDr.BeginEdit()
        myDr("Unit") = UnitCmbEditor.DefaultValue.EditValue
        myDr("UnitRate") = UnitCmbEditor.DefaultValue.GridValue
        ' Quantity is defaulted only when empty, so a quantity already typed is kept.
        If myDr("Quantity") Is DBNull.Value Then
            myDr("Quantity") = ProgramSetting.Invoice.DefaultQuantity
        End If
        ' The good's discount applies only to the two sell types; purchase and transfer types get
        ' 0, and any other type leaves the column as it was.
        Select Case Invoice.Type
            Case InvoiceCls.InvoiveTypeCST.Sell2, InvoiceCls.InvoiveTypeCST.FromSell
                myDr("DiscountPercent") = _CurrentGood.DiscountPer
            Case InvoiceCls.InvoiveTypeCST.Buy, InvoiceCls.InvoiveTypeCST.FromBuy, InvoiceCls.InvoiveTypeCST.TransferOut, InvoiceCls.InvoiveTypeCST.TransferIn
                myDr("DiscountPercent") = 0
        End Select
        myDr("WeightCar") = 0
        myDr("WeighCarwithBar") = 0
        myDr("DiscountPercent2") = 0
        myDr("DiscountFee") = 0
        myDr("VisitorFee") = 0
        myDr("VisitorPer") = 0
        myDr("Cost") = 0
        myDr("Title") = _CurrentGood.Title
        myDr("BuyLastFee") = _CurrentGood.Lastfee
        myDr("IsCardDiscount") = _CurrentGood.IsCardDiscount
        myDr("UserPrice") = _CurrentGood.UserPrice
        myDr("Fee") = NullFilter(PriceCmbEditor.DefaultValue.EditValue, 0)
        myDr("SerialNo") = SerialCmbEditor.DefaultValue.EditValue
        myDr("DateExpire") = DateExpireEditor.DefaultValue.EditValue
        myDr("Code") = _CurrentGood.Code
        myDr("BarCode") = _CurrentGood.BarCode
        myDr("Term") = _CurrentGood.Term
        myDr("Weight") = _CurrentGood.Weight
        myDr("GoodSysCode") = _CurrentGood.SysCode
        myDr("GoodCode") = _CurrentGood.SysCode
        myDr("Color") = ColorCmbEditor.DefaultValue.GridValue
        myDr("ColorName") = ColorCmbEditor.DefaultValue.EditValue
        myDr("Size") = SizeCmbEditor.DefaultValue.GridValue
        myDr("SizeName") = SizeCmbEditor.DefaultValue.EditValue
        myDr("Visitor") = VisitorRowCmbEditor.DefaultValue.GridValue
        myDr("VisitorName") = VisitorRowCmbEditor.DefaultValue.EditValue
        ' A default warehouse fills only an empty warehouse cell. With no default warehouse, the
        ' cell is cleared even if it held a value.
        If NullFilter(DefaultWareHouseCMB.EditValue, Nothing) IsNot Nothing Then
            If myDr("WareHouse") Is DBNull.Value Then
                myDr("WareHouse") = DefaultWareHouseCMB.EditValue
                myDr("WareHouseName") = DefaultWareHouseCMB.Properties.GetDisplayText(DefaultWareHouseCMB.EditValue)
            End If
        Else
            myDr("WareHouse") = DBNull.Value
            myDr("WareHouseName") = DBNull.Value
        End If
        myDr("MaliatArzeshAfzoodeh") = _CurrentGood.MaliatArzeshAfzoodeh
        myDr("Avarez") = _CurrentGood.Avarez
        If Not myDr("Visitor") Is DBNull.Value Then
            ' The visitor handler runs inside the same edit, before EndEdit.
            VisitorRowCmbEditor_EditValueChanged()
        End If
        myDr.EndEdit()
        ' AcceptChanges marks the row unchanged, so these values no longer count as pending
        ' modifications of the table.
        myDr.AcceptChanges()

        If AutoGoodsReportRbCHK.Checked Then
            GoodsPersonReportRbBTN_ItemClick(Nothing, Nothing)
        End If
        If AutoEditGoodRbTS.Checked Then
            AddKalaForm.CustomShow(CurrentGooodCode)
        End If

        ' Null cells become "" or 0 before being stored as the filters FillGoodInfo reads.
        FillAsingProperty(NullFilter(myDr("DateExpire"), ""), NullFilter(myDr("WareHouse"), 0), NullFilter(myDr("Size"), 0), NullFilter(myDr("color"), 0), NullFilter(myDr("SerialNo"), ""))
        RaiseEvent GoodChanged()
        LastGoodCode = CurrentGooodCode
    End Sub
    Private Sub ShowGoodImage()
        ' A code of 0 means no current good, so there is no image to load.
        If CurrentGooodCode = Nothing Then
            Exit Sub
        End If
        Dim cmd As New CustomCommand("STPEditImage", Nothing, CommandType.StoredProcedure, Nothing, False, False, 0)
        Try
            cmd.Parameters("GooSysCode", CurrentGooodCode)
            Dim img As Byte() = cmd.ExecuteScalar
            cmd.Dispose()
            ' An empty result clears the picture, and the old bitmap is disposed first so its
            ' resources are released.
            If img Is Nothing Then
                If GoodPic.Image IsNot Nothing Then
                    GoodPic.Image.Dispose()
                End If
                GoodPic.Image = Nothing
                Exit Sub
            End If
            Using ms As New MemoryStream(img)
                If GoodPic.Image IsNot Nothing Then
                    GoodPic.Image.Dispose()
                End If
                GoodPic.Image = New Bitmap(ms)
            End Using
        Catch ex As Exception
            Throw ex
        Finally
            cmd.Dispose()
        End Try
    End Sub
    ''' <summary>
    ''' Reloads the good named by the row's GoodSysCode and rewrites the good columns. Unlike
    ''' FillRow, it leaves Quantity, Title and the discount columns untouched.
    ''' </summary>
    Public Sub RefreshRow()
        Try
            If MainGridView.FocusedRowHandle < 0 Then Exit Sub
            Dim myDr As DataRow = MainGridView.GetDataRow(MainGridView.FocusedRowHandle)
            Try
                CurrentGooodCode = NullFilter(myDr("GoodSysCode"), 0)
                ' A row without a valid good code leaves CurrentGood Nothing. Exit Sub still runs
                ' the Finally block, so totals are recomputed.
                If CurrentGood Is Nothing Then Exit Sub
                myDr.BeginEdit()
                myDr("Unit") = UnitCmbEditor.DefaultValue.EditValue
                myDr("UnitRate") = UnitCmbEditor.DefaultValue.GridValue
                myDr("UserPrice") = _CurrentGood.UserPrice
                myDr("Fee") = NullFilter(PriceCmbEditor.DefaultValue.EditValue, 0)
                myDr("Code") = _CurrentGood.Code
                myDr("IsCardDiscount") = _CurrentGood.IsCardDiscount
                myDr("BarCode") = _CurrentGood.BarCode
                myDr("Term") = _CurrentGood.Term
                myDr("Weight") = _CurrentGood.Weight
                myDr("GoodSysCode") = _CurrentGood.SysCode
                myDr("GoodCode") = _CurrentGood.SysCode
                myDr("Color") = ColorCmbEditor.DefaultValue.GridValue
                myDr("ColorName") = ColorCmbEditor.DefaultValue.EditValue
                myDr("Size") = SizeCmbEditor.DefaultValue.GridValue
                myDr("SizeName") = SizeCmbEditor.DefaultValue.EditValue
                myDr("Visitor") = VisitorRowCmbEditor.DefaultValue.GridValue
                myDr("VisitorName") = VisitorRowCmbEditor.DefaultValue.EditValue
                myDr("DateExpire") = DateExpireEditor.DefaultValue.EditValue
                myDr("BuyLastFee") = _CurrentGood.Lastfee
                If NullFilter(DefaultWareHouseCMB.EditValue, Nothing) IsNot Nothing Then
                    If myDr("WareHouse") Is DBNull.Value Then
                        myDr("WareHouse") = DefaultWareHouseCMB.EditValue
                        myDr("WareHouseName") = DefaultWareHouseCMB.Properties.GetDisplayText(DefaultWareHouseCMB.EditValue)
                    End If
                Else
                    myDr("WareHouse") = DBNull.Value
                    myDr("WareHouseName") = DBNull.Value
                End If
                myDr("MaliatArzeshAfzoodeh") = _CurrentGood.MaliatArzeshAfzoodeh
                myDr("Avarez") = _CurrentGood.Avarez
                myDr.EndEdit()
                myDr.AcceptChanges()
                MainGridView.RefreshRow(MainGridView.FocusedRowHandle)
            Catch ex As Exception
                ' Any failure while writing reverts the row to its last accepted values.
                myDr.RejectChanges()
            Finally
                FillTotalBox()
                FillMaliatAmountBox()
            End Try
        Catch ex As Exception
        End Try
    End Sub
    Private Sub AddError(ErrTxt As String, Optional Handle As Integer = 0, Optional DR As DataRow = Nothing)
        ' Wrapping the text in angle brackets makes Contains match whole tokens. Example: adding
        ' "Qty" to "<Price>" gives "<Price><Qty>", and adding "Qty" again changes nothing. Without
        ' DR, Handle 0 selects the first row. The Error cell must already hold a string, possibly
        ' empty.
        ErrTxt = "<" & ErrTxt & ">"
        If DR Is Nothing Then
            DR = MainGridView.GetDataRow(Handle)
        End If
        Dim ErrorList As String = DR("Error")
        If ErrorList.Contains(ErrTxt) Then Exit Sub
        ErrorList = ErrorList + ErrTxt
        DR("Error") = ErrorList
        DR.RowError = ErrorList
    End Sub
    Private Sub RemoveError(ErrTxt As String, Optional Handle As Integer = 0, Optional DR As DataRow = Nothing)
        ErrTxt = "<" & ErrTxt & ">"
        If DR Is Nothing Then
            DR = MainGridView.GetDataRow(Handle)
        End If
        Dim ErrorList As String = DR("Error")
        If ErrorList.Contains(ErrTxt) = False Then
            Exit Sub
        End If
        ' Replace removes every occurrence of the token, and RowError is kept equal to the column.
        ErrorList = ErrorList.Replace(ErrTxt, "")
        DR("Error") = ErrorList
        DR.RowError = ErrorList
    End Sub
    ''' <summary>
    ''' KindOfRemain 0 always shows the total table. Otherwise the filtered table is shown only when
    ''' at least one filter is set. Any failure, including a Nothing CurrentGood, empties the grid.
    ''' </summary>
    Private Sub FillGoodInfo()
        Try
            If KindOfRemain = 0 Then
                GoodInfo.DataSource = CurrentGood.PropertyTotalTable
            Else
                If DateExpire <> "" Or WareHouse <> Nothing Or SizeGood <> Nothing Or ColorGood <> Nothing Or Serial <> "" Then
                    GoodInfo.DataSource = CurrentGood.PropertyTable(DateExpire, WareHouse, SizeGood, ColorGood, Serial)
                Else
                    GoodInfo.DataSource = CurrentGood.PropertyTotalTable
                End If
            End If
        Catch ex As Exception
            GoodInfo.DataSource = Nothing
        End Try
    End Sub
    Private Sub FillAsingProperty(Expire As Object, Anbar As Integer, size As Integer, color As Integer, SerialNo As String)
        ' Stores expire date, warehouse, size, color and serial in the shared fields that
        ' FillGoodInfo reads.
        DateExpire = Expire
        WareHouse = Anbar
        SizeGood = size
        ColorGood = color
        Serial = SerialNo
    End Sub
End Class
