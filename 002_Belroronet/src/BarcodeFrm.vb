' Provides an MDI child form with a DevExpress grid for editing barcode rows. Each row identifies
' a good by its good code, system code, barcode or part number. Editing any one of these looks the
' good up through GoodCls, writes all four columns, sets CurrentGood and refills the color and
' size editors from that good. GridLayoutManagerCTRL1 loads the rows, and AutoUpdateTable AU saves
' them, taking the grid's current DataTable in its Beforeupdate handler. The shared CustomShow
' entry points build and show the form, optionally generating rows for an invoice or inventory
' first; closing the form or changing its data source asks to save any pending changes.
Option Compare Text

Imports DevExpress.XtraEditors.Popup
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraEditors
Imports DevExpress.Utils
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraExport.Helpers
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraEditors.LookUpEditBase
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports PelvaVel
Imports PelvaVel.myTools
Imports PelvaVel.MyMsg
Imports PelvaVel.MyInput
Imports PelvaVel.MySqlServer

Public Class BarcodeFrm
    Public ChildFormProperties As New FormTools.ChildFormProperties(Me, FormTools.FormTypeEnum.MdiSizeable)
    ''' <summary>
    ''' Declared WithEvents so AU_Beforeupdate can hand it the grid's table just before each save.
    ''' </summary>
    Dim WithEvents AU As New AutoUpdateTable
    Dim LastGoodCode As Integer
    ''' <summary>
    ''' Written on every close of the good lookup popup.
    ''' </summary>
    Dim GoodCmbPopupWidth As Integer
    Private _CurrentGood As GoodCls = Nothing
    Private Event GoodChanged()
    Private Event GoodChangedNotNull()

    ''' <summary>
    ''' Holds the good whose color and size lists are loaded into the grid editors. Every assignment
    ''' raises GoodChanged, including Nothing, and GoodChangedNotNull follows only when a good was
    ''' assigned.
    ''' </summary>
    Private Property CurrentGood As GoodCls
        Get
            Return _CurrentGood
        End Get
        Set(value As GoodCls)
            _CurrentGood = value
            RaiseEvent GoodChanged()
            If Not value Is Nothing Then RaiseEvent GoodChangedNotNull()
        End Set
    End Property

    ''' <summary>
    ''' Resolves a good from whichever identifying column was edited and makes all four identifying
    ''' columns agree. Edits to any other column leave through Case Else, so no lookup happens for
    ''' them.
    ''' </summary>
    Private Sub MainGridView_CellValueChanged(sender As Object, e As CellValueChangedEventArgs) Handles MainGridView.CellValueChanged
        Dim Dr As DataRowView = Nothing
        Dim G As GoodCls = Nothing

        Try
            Dr = MainGridView.GetRow(e.RowHandle)
            Select Case LCase(e.Column.FieldName)


                Case "goodcode"
                    ' NullFilter maps a null cell to 0, so clearing the code gives no lookup; G
                    ' stays Nothing and the row's identifying columns are blanked below.
                    If DataTools.NullFilter(e.Value, 0) > 0 Then G = New GoodCls(CInt(e.Value))

                Case "syscode"
                    If DataTools.NullFilter(e.Value, 0) > 0 Then G = New GoodCls(CInt(e.Value))

                Case "barcode"
                    ' The barcode search uses the two-argument constructor with an empty first
                    ' argument, while the part number uses the one-string constructor.
                    If DataTools.NullFilter(e.Value, "").ToString.Trim.Length > 0 Then G = New GoodCls("", e.Value.trim)

                Case "partnocode"
                    If DataTools.NullFilter(e.Value, "").ToString.Trim.Length > 0 Then G = New GoodCls(CStr(e.Value.trim))

                Case Else
                    Exit Sub
            End Select

            If G Is Nothing Then
                Dr("Barcode") = DBNull.Value
                Dr("goodcode") = DBNull.Value
                Dr("syscode") = DBNull.Value
                Dr("partnocode") = DBNull.Value
            Else
                Dr("Barcode") = G.BarCode
                ' Both goodcode and syscode receive G.SysCode.
                Dr("goodcode") = G.SysCode
                Dr("syscode") = G.SysCode
                Dr("partnocode") = G.Code

                ' A negative handle is a row not yet in the data source, so it is committed first
                ' and focus is then moved to the row at index RowCount - 2.
                If e.RowHandle < 0 Then
                    MainGridView.UpdateCurrentRow()
                    MainGridView.FocusedRowHandle = MainGridView.RowCount - 2
                End If

                ' CurrentGood must be set before FillColor and FillSize, because both read their
                ' lists from it.
                CurrentGood = G
                FillColor()
                FillSize()

            End If
        Catch ex As Exception
            ' After the error is reported, the four identifying columns are cleared so the row
            ' does not keep a partial match.
            MyErrorMsgBox(ex, , , EmailErrMsg(ex, Reflection.MethodBase.GetCurrentMethod()))
            Dr("Barcode") = DBNull.Value
            Dr("SysCode") = DBNull.Value
            Dr("goodcode") = DBNull.Value
            Dr("partnocode") = DBNull.Value
        End Try
    End Sub

    ''' <summary>
    ''' Appends 101 empty rows (0 To 100 inclusive) to every newly bound table so the user has rows
    ''' to type into. RemoveNullRow strips the ones still without a good before saving.
    ''' </summary>
    Private Sub MainGridView_DataSourceChanged(sender As Object, e As EventArgs) Handles MainGridView.DataSourceChanged
        Dim DT As DataTable = MainGrid.DataSource

        For I As Integer = 0 To 100
            Dim R As DataRow = DT.NewRow
            DT.Rows.Add(R)
        Next

        MainGridView.RefreshData()
    End Sub

    Private Sub FillColor()
        Dim ColorTable As DataTable = CurrentGood.ColorList
        ColorCmbEditor.Fill(ColorTable, "Title", "SysCode")
        ' The column can take focus only when there is a real choice. With a single color, or
        ' none, it is skipped by Enter navigation in FocuseNextCol.
        MainGridView.Columns("ColorName").OptionsColumn.AllowFocus = ColorTable.Rows.Count > 1
    End Sub

    Private Sub FillSize()
        Dim SizeTable As DataTable = CurrentGood.SizeList
        SizeCmbEditor.Fill(SizeTable, "Title", "SysCode")
        MainGridView.Columns("SizeName").OptionsColumn.AllowFocus = SizeTable.Rows.Count > 1
    End Sub

    Private Sub MainGrid_KeyUp(sender As Object, e As KeyEventArgs) Handles MainGridView.KeyUp
        ' Rows already in the database become Deleted and are removed on the next AU.Save.
        If e.KeyCode = Keys.Delete Then MainGridView.DeleteSelectedRows()
    End Sub

    ''' <summary>
    ''' Enter moves focus to the next column that can be edited.
    ''' </summary>
    Private Sub MaingridEnterPressed(sender As Object, e As KeyEventArgs) Handles MainGrid.KeyUp
        If e.KeyCode <> Keys.Return Then Exit Sub
        FocuseNextCol()
    End Sub

    ''' <summary>
    ''' Reloads the good and its color and size lists from the newly focused row. Rows without a
    ''' good code keep the previous good and lists, and any error is ignored.
    ''' </summary>
    Private Sub MainGridView_FocusedRowChanged(sender As Object, e As FocusedRowChangedEventArgs) Handles MainGridView.FocusedRowChanged
        Try
            Dim Dr As DataRowView = MainGridView.GetRow(e.FocusedRowHandle)
            If Dr Is Nothing Then Exit Sub
            Dim GoodCode As Integer = DataTools.NullFilter(Dr("GoodCode"), 0)
            If GoodCode > 0 Then
                CurrentGood = New GoodCls(GoodCode)
                FillColor()
                FillSize()
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Walks forward through visible indexes until it reaches a column that allows focus and is not
    ''' read-only. J is compared with Columns.Count, which counts all columns, and GetVisibleColumn
    ''' returns Nothing past the last visible one. For example, with 5 columns and focus at index 4,
    ''' indexes 5 and 6 are tried before focus wraps to index 0 of the next row. On the last row the
    ''' loop stops without moving.
    ''' </summary>
    Private Sub FocuseNextCol()
        Dim I, J As Integer
        J = MainGridView.FocusedColumn.VisibleIndex  'شماره ستونی که در آن هستیم

        Do
            J += 1  'به ستون بعدی برو

            'اگر جلوتر رفته بودیم و دیگر ستونی نبود به ردیف بعد و ستون اول برو
            If J > MainGridView.Columns.Count Then
                If MainGridView.FocusedRowHandle >= MainGridView.RowCount - 1 Then
                    Exit Do
                Else
                    J = 0 'به سطر بعدی و به اولین ستون برو
                    MainGridView.FocusedRowHandle = MainGridView.FocusedRowHandle + 1
                End If
            End If

            Dim C As DevExpress.XtraGrid.Columns.GridColumn = CType(MainGridView.GetVisibleColumn(J), DevExpress.XtraGrid.Columns.GridColumn)
            If Not C Is Nothing Then
                If C.OptionsColumn.AllowFocus And Not C.OptionsColumn.ReadOnly Then
                    MainGridView.FocusedColumn = C
                    Exit Do
                End If
            End If
        Loop
    End Sub

    ''' <summary>
    ''' AU reads its rows through the StpListBarcodeForAutoEdit procedure. The color and size
    ''' editors are bound to the grid view before any data arrives.
    ''' </summary>
    Private Sub AccountsFrm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        AU.SelectCMd = AU.MakeCommand("[StpListBarcodeForAutoEdit]")
        AU.AutoUpdate = True
        AU.ContinueWithError = True
        SetRepository()

    End Sub


    ''' <summary>
    ''' Binds the good lookup to the sell-invoice good list, then applies its saved popup layout,
    ''' falling back to the default settings.
    ''' </summary>
    Private Sub FillData()
        Dim BS As New BindingSource

        BS.DataSource = GoodCls.ListForSellInvoice
        GoodCmbEditor.DataSource = BS

        Dim Cus As New Customizer.GridLookUpEditRepositoryCustomizer(GoodCmbEditor, "Title")
        Cus.LoadLayout("factorgoodcmbloockupgrid")
        Cus.SetDefaultSettings()
    End Sub

    ''' <summary>
    ''' Reuses an open barcode form when one exists, otherwise builds a new one. Casting the active
    ''' MDI child throws only when it is some other form type, and only then is an open BarcodeFrm
    ''' searched for. When it is found, it is restored and focused, and the unused new form is
    ''' closed. When no child is active the cast yields Nothing without throwing, so a new form is
    ''' opened.
    ''' </summary>
    Public Shared Sub CustomShow()
        Dim F As New BarcodeFrm
        Try
            Try
                Dim C = CType(AppVar.MainMIDIForm.ActiveMdiChild, BarcodeFrm)
            Catch ex As Exception
                Dim NF = CType(GDI.FindForm(My.Application.OpenForms, F), BarcodeFrm)
                If NF Is Nothing Then GoTo Ando
                NF.WindowState = FormWindowState.Normal
                NF.Show()
                NF.Focus()
                F.Close()
                Exit Sub
            End Try
Ando:

            F.FillData()

            F.MdiParent = AppVar.MainMIDIForm
            F.GridLayoutManagerCTRL1.PrintMode = GridLayoutManagerCTRL.PrintModeEnum.ReportFileMode
            ' The grid info must be set before the default layout and data source are restored,
            ' since both work from it.
            F.GridLayoutManagerCTRL1.GridInfoObject = New GridInfosManager("Barcode").DefaultGridInfo
            F.GridLayoutManagerCTRL1.RestoreDefaultLayout()
            PublicTools.CustomizeGridApearence(F.MainGrid)
            F.GridLayoutManagerCTRL1.RestoreDataSource()
            F.Show()
            ' Saved bounds are applied after Show so they are not replaced while the form is first
            ' laid out as an MDI child.
            F.LoadFormSetting()
            F.MainGrid.Focus()
        Catch ex As Exception
            MyErrorMsgBox(ex, , , EmailErrMsg(ex, Reflection.MethodBase.GetCurrentMethod()))
            ' A form that failed during setup is disposed rather than left half built.
            F.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Same as the plain CustomShow, then builds rows for the given invoice. When an existing form
    ''' is reused, the method exits early and the invoice is not loaded.
    ''' </summary>
    Public Shared Sub CustomShow(ByVal InvoiceSerial As Integer)
        Dim F As New BarcodeFrm
        Try
            Try
                Dim C = CType(AppVar.MainMIDIForm.ActiveMdiChild, BarcodeFrm)
            Catch ex As Exception
                Dim NF = CType(GDI.FindForm(My.Application.OpenForms, F), BarcodeFrm)
                If NF Is Nothing Then GoTo Ando
                NF.WindowState = FormWindowState.Normal
                NF.Show()
                NF.Focus()
                F.Close()
                Exit Sub
            End Try
Ando:

            F.FillData()

            F.MdiParent = AppVar.MainMIDIForm
            F.GridLayoutManagerCTRL1.PrintMode = GridLayoutManagerCTRL.PrintModeEnum.ReportFileMode
            F.GridLayoutManagerCTRL1.GridInfoObject = New GridInfosManager("Barcode").DefaultGridInfo
            F.GridLayoutManagerCTRL1.RestoreDefaultLayout()
            PublicTools.CustomizeGridApearence(F.MainGrid)
            F.GridLayoutManagerCTRL1.RestoreDataSource()
            F.Show()
            F.LoadFormSetting()
            F.MainGrid.Focus()
            F.LoadFromInvoice(InvoiceSerial)
        Catch ex As Exception
            MyErrorMsgBox(ex, , , EmailErrMsg(ex, Reflection.MethodBase.GetCurrentMethod()))
            F.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Same as CustomShow, then builds rows for the given inventory. A reused form does not load
    ''' the inventory.
    ''' </summary>
    Public Shared Sub CustomShowINV(ByVal InventorySerial As Integer)
        Dim F As New BarcodeFrm
        Try
            Try
                Dim C = CType(AppVar.MainMIDIForm.ActiveMdiChild, BarcodeFrm)
            Catch ex As Exception
                Dim NF = CType(GDI.FindForm(My.Application.OpenForms, F), BarcodeFrm)
                If NF Is Nothing Then GoTo Ando
                NF.WindowState = FormWindowState.Normal
                NF.Show()
                NF.Focus()
                F.Close()
                Exit Sub
            End Try
Ando:

            F.FillData()

            F.MdiParent = AppVar.MainMIDIForm
            F.GridLayoutManagerCTRL1.PrintMode = GridLayoutManagerCTRL.PrintModeEnum.ReportFileMode
            F.GridLayoutManagerCTRL1.GridInfoObject = New GridInfosManager("Barcode").DefaultGridInfo
            F.GridLayoutManagerCTRL1.RestoreDefaultLayout()
            PublicTools.CustomizeGridApearence(F.MainGrid)
            F.GridLayoutManagerCTRL1.RestoreDataSource()
            F.Show()
            F.LoadFormSetting()
            F.MainGrid.Focus()
            F.LoadFromInventory(InventorySerial)
        Catch ex As Exception
            MyErrorMsgBox(ex, , , EmailErrMsg(ex, Reflection.MethodBase.GetCurrentMethod()))
            F.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Yes saves and keeps the form open if the save fails. Cancel, which is the default button,
    ''' keeps the form open, and No discards. Bounds are saved whenever the setting is on, even when
    ''' the close is cancelled.
    ''' </summary>
    Private Sub Form_FormClosing(sender As System.Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If AU.HasChange(DataRowState.Added Or DataRowState.Deleted Or DataRowState.Modified) Then
            Select Case MyMsgBox(My.Resources.SaveChangesMSG, MsgBoxStyle.YesNoCancel + MsgBoxStyle.Question + MsgBoxStyle.DefaultButton3, , Text)
                Case MsgBoxResult.No
                    'Do nothing
                Case MsgBoxResult.Yes
                    If Not Save() Then e.Cancel = True
                Case Else
                    e.Cancel = True
            End Select
        End If
        If ProgramSetting.Program.SaveFormOnExit Then SaveFormSetting()
    End Sub

    ''' <summary>
    ''' Restores the bounds stored under the form's name. Failures are ignored so a missing setting
    ''' never blocks opening.
    ''' </summary>
    Private Sub LoadFormSetting()
        Try
            Dim frmName As String = Name
            SetFormBounds(Me, frmName)

        Catch ex As Exception
        End Try
    End Sub

    Private Sub SaveFormSetting()
        Try
            Dim frmName As String = Name

            ' Only a normal window's Bounds are stored, because minimized or maximized bounds are
            ' not the size to restore. For a form named BarcodeFrm the key would be
            ' Interface.BarcodeFrmBound.
            If WindowState = FormWindowState.Normal Then
                MySetting.SqlSaveSetting(String.Format("Interface.{0}Bound", frmName), MySetting.ConvertBoundToSrting(Bounds))
            End If

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Rows are collected first and removed afterwards, because removing them while enumerating
    ''' DT.Rows would break the enumeration. Deleted rows are skipped since their fields cannot be
    ''' read. DataRowCollection.Remove detaches a row outright, so AU never sends these rows to the
    ''' database.
    ''' </summary>
    Private Sub RemoveNullRow()
        Dim DT As DataTable = MainGrid.DataSource
        Dim Col As New Collection

        For Each Dr As DataRow In DT.Rows
            If Dr.RowState <> DataRowState.Deleted _
            AndAlso DataTools.NullFilter(Dr("goodcode"), 0) = 0 Then
                Col.Add(Dr)
            End If
        Next

        For Each Dr As DataRow In Col
            DT.Rows.Remove(Dr)
        Next
    End Sub

    ''' <summary>
    ''' Returns True only when the table has no row errors after AU.Save. Any error leaves the
    ''' function without a return value, so the Boolean default False comes back, even when the only
    ''' errors were the cleared NULL-insert ones.
    ''' </summary>
    Private Function Save() As Boolean
        Try
            ' Pushes the open cell edit and the current row into the DataTable, so RemoveNullRow
            ' and AU see the latest values.
            MainGridView.CloseEditor()
            MainGridView.UpdateCurrentRow()
            RemoveNullRow()
            AU.Save()
            If CType(MainGrid.DataSource, DataTable).HasErrors Then
                Dim Msgs As New Collection
                Dim DRS As DataRow() = CType(MainGrid.DataSource, DataTable).GetErrors
                For Each Dr As DataRow In DRS
                    ' A NULL-insert error is cleared without telling the user, and a foreign-key
                    ' delete conflict is reworded as "row is in use". Every other error is listed
                    ' in one message.
                    If Dr.RowError.StartsWith("Cannot insert the value NULL into column") Then
                        Dr.RowError = Nothing
                        Continue For
                    ElseIf Dr.RowError.StartsWith("The DELETE statement conflicted with the REFERENCE constraint") Then
                        Dr.RowError = My.Resources.RowIsUsedAndCantDelete
                        Msgs.Add(Dr.RowError)
                    Else
                        Msgs.Add(Dr.RowError)
                    End If
                Next
                If Msgs.Count > 0 Then MyInfoBox(My.Resources.ErrorMsgDuringUpdateTable, Msgs)
            Else
                Return True
            End If
        Catch ex As Exception
            MyErrorMsgBox(ex, , , EmailErrMsg(ex, Reflection.MethodBase.GetCurrentMethod()))
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Handles PrintBtn. Pending changes are saved and reloaded before the preview, but the preview
    ''' opens whatever Save returned.
    ''' </summary>
    Private Sub OkBtn_Click(sender As Object, e As EventArgs) Handles PrintBtn.Click
        Try
            If AU.HasChange(DataRowState.Added Or DataRowState.Deleted Or DataRowState.Modified) Then
                Save()
                GridLayoutManagerCTRL1.RefreshData()
            End If
            GridLayoutManagerCTRL1.ShowPreviewDialog()
        Catch ex As Exception
            MyErrorMsgBox(ex, , , EmailErrMsg(ex, Reflection.MethodBase.GetCurrentMethod()))
        End Try
    End Sub

    Private Sub CancelBtn_Click(sender As Object, e As EventArgs) Handles CancelBtn.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' DT is ByRef, so AU saves whatever table the grid is bound to now, including a table replaced
    ''' by RestoreDataSource.
    ''' </summary>
    Private Sub AU_Beforeupdate(ByRef DT As DataTable) Handles AU.Beforeupdate
        DT = DirectCast(MainGrid.DataSource, DataTable)
    End Sub

    Private Sub SaveBtn_Click(sender As Object, e As EventArgs) Handles SaveBtn.Click
        Try
            ' The success message appears only when Save returned True.
            If Not Save() Then Exit Sub
            GridLayoutManagerCTRL1.RefreshData()
            MyMsgBox(My.Resources.DataSavedSuccessfully)
        Catch ex As Exception
            MyErrorMsgBox(ex, , , EmailErrMsg(ex, Reflection.MethodBase.GetCurrentMethod()))
        End Try
    End Sub

    Private Sub Form_KeyPress(sender As Object, e As KeyPressEventArgs) Handles MyBase.KeyPress
        ' Shift+Enter (character 13) acts as a click on PrintBtn.
        If Asc(e.KeyChar) = 13 And My.Computer.Keyboard.ShiftKeyDown Then
            MyBase.InvokeOnClick(PrintBtn, New EventArgs())
        End If
    End Sub

    Private Sub ComboKeyPressed(s As Object, e As KeyPressEventArgs) Handles GoodCmbEditor.KeyPress
        ' Escape closes the grid's in-place good editor.
        If e.KeyChar <> Chr(Keys.Escape) Then Exit Sub
        MainGridView.FocusedColumn.View.HideEditor()
    End Sub

    Private Sub ComboEditor_KeyDown(sender As Object, e As KeyEventArgs) Handles GoodCmbEditor.KeyDown
        If e.KeyData = Keys.Down Then
            Try
                ' Down arrow opens the lookup popup through a late-bound call; failures are
                ' ignored.
                sender.showpopup()
            Catch ex As Exception
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Uses the same Yes/No/Cancel prompt as closing. Setting Cancel keeps the current data source
    ''' when the user cancels or the save fails.
    ''' </summary>
    Private Sub GridLayoutManagerCTRL1_DataSourceChange(ByVal Cmd As PelvaVel.MySqlServer.CustomCommand, ByRef Cancel As Boolean) Handles GridLayoutManagerCTRL1.DataSourceChange
        If AU.HasChange(DataRowState.Added Or DataRowState.Deleted Or DataRowState.Modified) Then
            Select Case MyMsgBox(My.Resources.SaveChangesMSG, MsgBoxStyle.YesNoCancel + MsgBoxStyle.Question + MsgBoxStyle.DefaultButton3, , Text)
                Case MsgBoxResult.No
                    'Do nothing
                Case MsgBoxResult.Yes
                    If Not Save() Then Cancel = True
                Case Else
                    Cancel = True
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Restoring a layout recreates the columns, so the repository editors are reattached by field
    ''' name, compared in lower case. Turning off the new-item row leaves entry to the blank rows
    ''' added in DataSourceChanged.
    ''' </summary>
    Private Sub GridLayoutManagerCTRL1_LayoutChanged() Handles GridLayoutManagerCTRL1.LayoutChanged, GridLayoutManagerCTRL1.PropertyChanged
        For Each Col As DevExpress.XtraGrid.Columns.GridColumn In MainGridView.Columns
            If LCase(Col.FieldName) = "goodcode" Then Col.ColumnEdit = GoodCmbEditor
            If LCase(Col.FieldName) = "sizename" Then Col.ColumnEdit = SizeCmbEditor
            If LCase(Col.FieldName) = "colorname" Then Col.ColumnEdit = ColorCmbEditor
        Next
        MainGridView.OptionsView.NewItemRowPosition = NewItemRowPosition.None
    End Sub

    Private Sub MainGridView_ValidateRow(sender As Object, e As ValidateRowEventArgs) Handles MainGridView.ValidateRow
        Dim DR As DataRowView = Nothing

        ' A row left without a good code has its edit cancelled instead of committed.
        If DataTools.NullFilter(MainGridView.GetRowCellValue(e.RowHandle, "GoodCode"), 0) = 0 Then
            CType(e.Row, DataRowView).CancelEdit()
        End If
    End Sub

    ''' <summary>
    ''' Clears each column's filter from the lookup view so the next popup shows the full good list.
    ''' </summary>
    Private Sub GoodCmbEditor_CloseUp(sender As Object, e As CloseUpEventArgs) Handles GoodCmbEditor.CloseUp
        Dim P As DevExpress.Utils.Win.IPopupControl = CType(sender, DevExpress.Utils.Win.IPopupControl)
        Dim PopupFrm As PopupGridLookUpEditForm = P.PopupWindow
        GoodCmbPopupWidth = PopupFrm.Width

        For I As Integer = 0 To GoodCmbEditor.View.Columns.Count - 1
            GoodCmbEditor.View.ActiveFilter.Remove(GoodCmbEditor.View.Columns(I))
        Next
    End Sub

    Private Sub GoodCmbEditor_Popup(sender As Object, e As EventArgs) Handles GoodCmbEditor.Popup
        Dim P As DevExpress.Utils.Win.IPopupControl = CType(sender, DevExpress.Utils.Win.IPopupControl)
        Dim PopupFrm As PopupGridLookUpEditForm = P.PopupWindow
        ' The popup is widened to 500 pixels on every open.
        PopupFrm.Width = 500
    End Sub

    Private Sub RestoreInvoiceBtn_Click(sender As Object, e As EventArgs) Handles RestoreInvoiceBtn.Click
        Try
            ' 0 ends the method. A positive number becomes the first InvoiceCls argument, and the
            ' negation of a negative number becomes the second: 125 gives (125, 0) and -125 gives
            ' (0, 125). The resolved InvoiceSerial is then passed to STPCreateBarcodeForInvoice,
            ' and the grid is reloaded.
            Dim InvoiceCode As Integer = MyInputBox(My.Resources.GetInvoiceCode, 0)
            If InvoiceCode = 0 Then Exit Sub
            Dim Inv As New InvoiceCls(IIf(InvoiceCode > 0, InvoiceCode, 0), IIf(InvoiceCode > 0, 0, -InvoiceCode))


            Dim Cmd As New CustomCommand("[STPCreateBarcodeForInvoice]")
            Cmd.Parameters("@InvoiceSerialNo", Inv.InvoiceSerial)
            Cmd.Execute()

            GridLayoutManagerCTRL1.RestoreDataSource()

        Catch ex As Exception
            MyErrorMsgBox(ex, , , EmailErrMsg(ex, Reflection.MethodBase.GetCurrentMethod()))
        End Try
    End Sub


    Private Sub SetRepository()
        ColorCmbEditor.Initialize("Color", MainGridView)
        SizeCmbEditor.Initialize("Size", MainGridView)
    End Sub


    ''' <summary>
    ''' Fills the focused row from CurrentGood and the default color and size. _CurrentGood must be
    ''' set, or its fields cannot be read. AcceptChanges marks the row Unchanged, so AU does not
    ''' count these values as pending changes. GoodChanged is raised directly because the property
    ''' is not reassigned.
    ''' </summary>
    Public Sub FillRow()
        Dim DR As DataRow = MainGridView.GetDataRow(MainGridView.FocusedRowHandle)
        DR.BeginEdit()
        DR("PartNoCode") = _CurrentGood.Code
        DR("BarCode") = _CurrentGood.BarCode
        DR("GoodCode") = _CurrentGood.SysCode
        DR("Color") = ColorCmbEditor.DefaultValue.GridValue
        DR("ColorName") = ColorCmbEditor.DefaultValue.EditValue
        DR("Size") = SizeCmbEditor.DefaultValue.GridValue
        DR("SizeName") = SizeCmbEditor.DefaultValue.EditValue
        DR.EndEdit()
        DR.AcceptChanges()
        RaiseEvent GoodChanged()

    End Sub

    ''' <summary>
    ''' Uses the same sign rule as RestoreInvoiceBtn_Click: a positive serial is passed first and a
    ''' negated negative one second. The procedure creates the invoice's barcode rows, then the grid
    ''' is reloaded to show them.
    ''' </summary>
    Private Sub LoadFromInvoice(ByVal InvoiceSerial As Integer)
        Try
            If InvoiceSerial = 0 Then Exit Sub
            Dim Inv As New InvoiceCls(IIf(InvoiceSerial > 0, InvoiceSerial, 0), IIf(InvoiceSerial > 0, 0, -InvoiceSerial))


            Dim Cmd As New CustomCommand("[STPCreateBarcodeForInvoice]")
            Cmd.Parameters("@InvoiceSerialNo", Inv.InvoiceSerial)
            Cmd.Execute()

            GridLayoutManagerCTRL1.RestoreDataSource()

        Catch ex As Exception
            MyErrorMsgBox(ex, , , EmailErrMsg(ex, Reflection.MethodBase.GetCurrentMethod()))
        End Try
    End Sub

    ''' <summary>
    ''' A zero serial does nothing. Otherwise the inventory is loaded, its own serial is passed to
    ''' STPCreateBarcodeForInventory, and the grid is reloaded.
    ''' </summary>
    Private Sub LoadFromInventory(ByVal InventorySerial As Integer)
        Try
            If InventorySerial = 0 Then Exit Sub
            Dim Inv As New InventoryCls(InventorySerial)

            Dim Cmd As New CustomCommand("[STPCreateBarcodeForInventory]")
            Cmd.Parameters("@InventorySerialNo", Inv.InventorySerial)
            Cmd.Execute()

            GridLayoutManagerCTRL1.RestoreDataSource()

        Catch ex As Exception
            MyErrorMsgBox(ex, , , EmailErrMsg(ex, Reflection.MethodBase.GetCurrentMethod()))
        End Try
    End Sub

End Class
