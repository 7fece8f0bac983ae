' Drives a form for entering a distribution, meaning a list of invoices with a driver, a
' distributor and a car, and then saving and printing it. Form_Load checks permissions and fills
' the three header lookups. It then prepares the grid and adds an empty row. GridSetting
' re-attaches editors and the red error highlight each time the grid layout changes. Typing in the
' grid updates Distribution.DistributionBody, and CheckDuplicate marks rows that share an invoice
' code. OkBTN copies the items into Distribution, saves it, and SaveCompleted swaps in a fresh
' DistributionCls before printing the saved one by its serial.
Option Compare Text
Imports DevExpress.XtraBars
Imports DevExpress.XtraBars.Ribbon
Imports DevExpress.XtraEditors
Imports DevExpress.XtraLayout
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views.Base
Imports PelvaVel.myTools
Imports PelvaVel.MySetting
Imports PelvaVel
Imports System.ComponentModel
Imports DevExpress.XtraReports.UI
Imports PelvaVel.MyObjects
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.Utils.Win

Partial Public Class DistributionForm
    Inherits DevExpress.XtraEditors.XtraForm
    Implements IMDIChildWithDefaultRibbonPageWhenMerged

    Public Delegate Sub InvoiceChangedEventHandler()
    Public Delegate Sub InvoiceChangedNotNullEventHandler()

    ''' <summary>
    ''' Runs on every layout change, so all column editors are reassigned each time: the invoice
    ''' column gets the lookup editor and every other column gets the plain text editor. Only the
    ''' serial column's field name is recorded, without changing its editor.
    ''' </summary>
    Private Sub GridSetting()
        '-----------------------------------
        For Each col As GridColumn In MainGridView.Columns
            Select Case LCase(col.FieldName)
                Case "invoiceserialcode"
                    InvoiceSerialCodeField = "InvoiceSerialCode"
                Case "invoicecode"
                    col.ColumnEdit = InvoiceCmbEditor
                    InvoiceField = col.FieldName
                Case Else
                    col.ColumnEdit = DefaultTextEditor
            End Select
        Next
        '------------------------
        RemoveHandler MainGrid.KeyUp, AddressOf MaingridEnterPressed
        ' Removing the handler before adding it keeps KeyUp from gaining one more
        ' MaingridEnterPressed subscription each time the layout changes, which would otherwise
        ' move focus several columns per Enter press.
        AddHandler MainGrid.KeyUp, AddressOf MaingridEnterPressed
        '-------------------------
        Dim cnd As New DevExpress.XtraGrid.StyleFormatCondition
        ' Any row whose Error cell is not an empty string is painted red in full, so a message set
        ' by AddError becomes visible on the whole row.
        cnd.Condition = DevExpress.XtraGrid.FormatConditionEnum.NotEqual
        cnd.Column = MainGridView.Columns("Error")
        cnd.Value1 = ""
        cnd.ApplyToRow = True
        cnd.Appearance.Options.UseBackColor = True
        cnd.Appearance.BackColor = Color.Red
        MainGridView.FormatConditions.Add(cnd)
        '------------------------
        MainGridView.OptionsView.NewItemRowPosition = NewItemRowPosition.None
    End Sub

    Private Sub DistributionForm_KeyDown(sender As Object, e As KeyEventArgs)
        ' Records whether Ctrl was held on the last key press, for use by other members of the
        ' form.
        ControlKeyPressed = e.Control
    End Sub

    Private Sub DistributionForm_KeyUp(sender As Object, e As KeyEventArgs)
        Select Case e.KeyData
            ' Ctrl+Q moves focus from the header fields to the grid.
            Case Keys.Q Or Keys.Control
                MainGrid.Focus()
        End Select
    End Sub

    Private Sub Form_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' A serial above zero means an existing distribution is being edited, so the OK button
        ' follows the Edit permission; otherwise it follows the Add permission.
        If Distribution.DistributionSerial > 0 Then
            OkBTN.Enabled = PublicTools.CheckPolicy(UsermanagerCls.PolicyEnum.DistributionList_Edit, True)
        Else
            OkBTN.Enabled = PublicTools.CheckPolicy(UsermanagerCls.PolicyEnum.DistributionList_Add, True)
        End If
        '-----------------------------------------
        GridLayoutManagerCTRL1.PrintMode = GridLayoutManagerCTRL.PrintModeEnum.ReportFileMode
        '-----------------------------------------
        PublicTools.CustomizeGridApearence(MainGrid)
        '-----------------------------------------
        SetDriversCmb()
        ' The lookups are filled before Initialize and FormSettings run, so any values assigned to
        ' them later already have data to bind against.
        SetDistributorCmb()
        SetCarCmb()
        '-----------------------------------------
        Initialize()
        '-----------------------------------------
        FormSettings()
        '-----------------------------------------
        GridLayoutManagerCTRL1.RestoreDefaultLayout()
        '-----------------------------------------
        RefreshInvoices(False)
        ' Invoices are loaded before the empty row is added, so the new row can use the current
        ' invoice list.
        MakeNewRow(False)
    End Sub

    Private Sub NewRowBTN_Click(sender As System.Object, e As System.EventArgs) Handles NewRowBTN.ItemClick
        MakeNewRow(True)
        ActiveNewrowGood()
    End Sub

    ''' <summary>
    ''' Chooses which column of the new row gets focus. A column counts only if it can be both
    ''' edited and focused; otherwise its index stays -1. Because the serial column is checked last,
    ''' it wins when both qualify. If neither qualifies, an empty field name is passed on.
    ''' </summary>
    Private Sub ActiveNewrowGood()
        Dim activecolidx As Integer = -1
        Dim invoiceIndex As Integer = -1
        Dim invoiceSerialIndex As Integer = -1
        '-----------------------------------------------------------------
        Dim FocuseField As String = ""
        '-----------------------------------------------------------------
        Dim col = PublicTools.FindCol(MainGridView, InvoiceField)
        If col IsNot Nothing Then invoiceIndex = IIf(col.OptionsColumn.AllowEdit And col.OptionsColumn.AllowFocus, col.VisibleIndex, -1)
        '-----------------------------------------------------------------
        col = PublicTools.FindCol(MainGridView, InvoiceSerialCodeField)
        If col IsNot Nothing Then invoiceSerialIndex = IIf(col.OptionsColumn.AllowEdit And col.OptionsColumn.AllowFocus, col.VisibleIndex, -1)
        '-----------------------------------------------------------------
        Dim activecolidxFirstidx As Integer = activecolidx
        ' activecolidxFirstidx is always -1 here, so any visible column index of 0 or more passes
        ' this test.
        If invoiceIndex > activecolidxFirstidx Then FocuseField = InvoiceField
        If invoiceSerialIndex > activecolidxFirstidx Then FocuseField = InvoiceSerialCodeField
        '------------------------------------------------------------------- 
        ActiveNewRow(FocuseField)
    End Sub

    Private Sub MainGrid_KeyUp(sender As Object, e As KeyEventArgs) Handles MainGridView.KeyUp
        If e.KeyCode = Keys.Delete Then
            ' Only a row whose invoice code is above zero can be deleted; pressing Delete on an
            ' empty row does nothing.
            If RowInvoiceCode(Nothing, MainGridView.GetDataRow(MainGridView.FocusedRowHandle)) > 0 Then
                MainGridView.DeleteRow(MainGridView.FocusedRowHandle)
                ' AcceptChanges removes the deleted row from the table for good, so the index
                ' loops in CheckDuplicate never read a row in the Deleted state.
                Distribution.DistributionBody.AcceptChanges()
                CheckDuplicate()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Attached in code by GridSetting and not through Handles, so that it can be removed and
    ''' attached again.
    ''' </summary>
    Private Sub MaingridEnterPressed(sender As Object, e As KeyEventArgs)
        If e.KeyCode = Keys.Enter Then
            FocuseNextCol()
        End If
    End Sub

    Private Sub GridLayoutManagerCTRL1_DataSourceChange(Cmd As MySqlServer.CustomCommand, ByRef Cancel As Boolean) Handles GridLayoutManagerCTRL1.DataSourceChange
        ' Cancelling keeps the layout control from replacing the grid's data source, so the grid
        ' stays bound to the distribution body.
        Cancel = True
    End Sub

    Private Sub GridLayoutManagerCTRL1_LayoutChanged() Handles GridLayoutManagerCTRL1.LayoutChanged
        GridSetting()
    End Sub

    Private Sub DistributionForm_Shown(sender As Object, e As EventArgs)
        ' When the grid already holds an invoice serial, the user is taken straight to the grid;
        ' otherwise focus goes to the header controls for a new entry.
        If HasNotNullRow() Then
            MainGrid.Focus()
        Else
            FocusFirstObjectForNewInvoice()
        End If
    End Sub
    Private Sub PrintLayoutsManagerM_Click(sender As System.Object, e As System.EventArgs) Handles PrintLayoutsManagerM.Click
        Try
            Dim GLM As New GridLayoutManagerCTRL
            AddHandler GLM.RP.ReportIsCreating, AddressOf RP_ReportIsCreating
            GLM.ShowPrintLayoutManagerForm()
        Catch ex As Exception
            MyMsg.MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod(), ""))
        End Try
    End Sub

    ''' <summary>
    ''' Asks for an invoice code when a report is built; cancelling the input box throws
    ''' NullException out of this handler.
    ''' </summary>
    Private Sub RP_ReportIsCreating(sender As ReportPrint)
        Dim ID = MyInput.MyInputBox(My.Resources.GetInvoiceCode, 0, Nothing, Nothing, Nothing)
        If ID Is Nothing Then Throw New NullException
        '-----------------------------------------------------------------
        Try
            If ID <> 0 Then
            End If
        Catch ex As Exception
            MyMsg.MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod(), ""))
        End Try
        '-----------------------------------------------------------------
        If Distribution Is Nothing Then
            Distribution = Distribution
        End If
    End Sub
    ''' <summary>
    ''' Exceptions are swallowed and e.Valid is never changed, so a duplicate only marks the row and
    ''' does not stop it from being committed.
    ''' </summary>
    Private Sub MainGridView_ValidateRow(sender As Object, e As ValidateRowEventArgs) Handles MainGridView.ValidateRow
        Try
            CheckDuplicate()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Compares every pair of rows. A filled row gets the duplicate error as soon as any other row
    ''' has the same invoice code, and GoTo skips the removal step. A row with no match has the
    ''' error cleared. For example, with codes 5, 7 and 5, rows 0 and 2 are marked and row 1 is
    ''' cleared. The check is skipped when the program setting turns it off.
    ''' </summary>
    Private Sub CheckDuplicate()
        If ProgramSetting.Invoice.CheckDuplicateInFactor = False Then Exit Sub
        Try
            For i As Integer = 0 To Distribution.DistributionBody.Rows.Count - 1
                Dim drow As DataRow = Distribution.DistributionBody.Rows(i)
                For j As Integer = 0 To Distribution.DistributionBody.Rows.Count - 1
                    If i = j Then Continue For
                    Dim drow2 As DataRow = Distribution.DistributionBody.Rows(j)
                    If IsRowFilled(Nothing, drow) And RowInvoiceCode(Nothing, drow) = RowInvoiceCode(Nothing, drow2) Then
                        AddError(My.Resources.DuplicateFactorError, 0, drow)
                        GoTo CheckNextRow
                    End If
                Next
                RemoveError(My.Resources.DuplicateFactorError, 0, drow)
CheckNextRow:
            Next
        Catch ex As Exception
        End Try
    End Sub
    Private Sub LoadFormSetting()
        Try
            Dim FormName = "Distribution"
            PrintActivateChk.Checked = SqlGetSetting("Interface." & FormName & "PrintActive", "True", SettingType.Normal, FormName & "PrintActive")
            ' When nothing is stored, the popup width defaults to 40% of the form width, so a form
            ' 1000 px wide gives 400.
            InvoiceCmbPopupWidth = SqlGetSetting("Interface." & FormName & "InvoiceCmbWidth", Width * 0.4, SettingType.Normal, Nothing)
            PublicTools.SetFormBounds(Me, FormName)
            ' All load steps share one Try, so a failure in any step skips the steps after it and
            ' leaves their defaults in place.
            MainRibbon.Active()
            FormLayout.RestoreFormLayoutFromDataBase(PricingLayout, MyBase.Name)
        Catch ex As Exception
            '-----------------------
        End Try
    End Sub
    Private Sub SaveFormSetting()
        Try
            Dim FormName = "Distribution"
            ' Bounds are saved only in the Normal state, so the stored size and position are never
            ' those of a maximized or minimized window.
            If WindowState = FormWindowState.Normal Then SqlSaveSetting("Interface." & FormName & "Bound", ConvertBoundToSrting(Bounds), SettingType.Normal)
            SqlSaveSetting("Interface." & FormName & "PrintActive", PrintActivateChk.Checked, SettingType.Normal)
            SqlSaveSetting("Interface." & FormName & "InvoiceCmbWidth", InvoiceCmbPopupWidth, SettingType.Normal)
            Call FormLayout.AddFormLayoutToDataBase(PricingLayout, MyBase.Name)
        Catch ex As Exception
            '-----------------------
        End Try
    End Sub
    ''' <summary>
    ''' Returns True as soon as any row has a non-null invoice serial, and False for an empty table.
    ''' It decides both where focus goes on Shown and whether closing asks for confirmation.
    ''' </summary>
    Private Function HasNotNullRow() As Boolean
        For Each Row As DataRow In Distribution.DistributionBody.Rows
            If Row("InvoiceSerialCode") IsNot DBNull.Value Then Return True
        Next
        Return False
    End Function
    Private Sub MainGridView_FocusedColumnChanged(sender As Object, e As FocusedColumnChangedEventArgs) Handles MainGridView.FocusedColumnChanged
        Try
            ' Opens the cell editor as soon as a column gets focus, so typing goes straight into
            ' the cell.
            MainGridView.ShowEditor()
            e.FocusedColumn.View.ShowEditor()
        Catch ex As Exception
        End Try
    End Sub
    Private Sub MainGrid_GotFocus(sender As Object, e As System.EventArgs) Handles MainGrid.GotFocus
        Try
            ' Only when the grid holds one row or none does it send focus to the new row's invoice
            ' column; with more rows, focus stays where the grid puts it.
            If MainGridView.RowCount > 1 Then Exit Sub
            FocusRow()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub FocusRow()
        MainGrid.Focus()
        ActiveNewrowGood()
    End Sub

    ''' <summary>
    ''' Columns.Item returns Nothing for an unknown name. In MustVisible mode, reading Visible on
    ''' that result throws, and the Catch turns this into False.
    ''' </summary>
    Private Function IsColAvailable(ColName As String, Optional MustVisible As Boolean = False) As Boolean
        Try
            If MustVisible Then
                Return MainGridView.Columns.Item(ColName).Visible
            End If

            Return MainGridView.Columns.Item(ColName) IsNot Nothing
        Catch ex As Exception
            Return False
        End Try
    End Function
    Private Sub goodcmbeditor_keyup(sender As Object, e As KeyEventArgs)

    End Sub

    Private Sub RepositoryItemGridLookUpEdit1View_KeyUp(sender As Object, e As KeyEventArgs)
        ' Ctrl+Backspace in the lookup's grid view shows OldInvoiceTitle in a message box.
        If e.KeyValue = Keys.Back And e.Control Then
            MessageBox.Show(OldInvoiceTitle)
        End If
    End Sub

    ''' <summary>
    ''' Also handles LayoutChanged and, like the handler above, runs GridSetting again.
    ''' </summary>
    Private Sub GridLayoutManagerCTRL1_PropertyChanged() Handles GridLayoutManagerCTRL1.LayoutChanged
        GridSetting()
    End Sub

    Private Sub GoodInfo_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub GoodCmbEditor_CloseUp(sender As Object, e As DevExpress.XtraEditors.Controls.CloseUpEventArgs)
        Dim Editor = CType(sender, IPopupControl)
        Dim popup = CType((Editor.PopupWindow), DevExpress.XtraEditors.Popup.PopupGridLookUpEditForm)
        ' Stores the width the user resized the popup to, so the next Popup event reopens it at
        ' the same width and SaveFormSetting can persist it.
        InvoiceCmbPopupWidth = popup.Width
        For i As Integer = 0 To InvoiceCmbEditor.View.Columns.Count - 1
            ' Clears the filter on every lookup column, so text typed while searching does not
            ' stay applied the next time the list opens.
            InvoiceCmbEditor.View.ActiveFilter.Remove(InvoiceCmbEditor.View.Columns(i))
        Next
    End Sub

    Private Sub GoodCmbEditor_Popup(sender As Object, e As EventArgs)
        Dim Editor = CType(sender, IPopupControl)
        Dim popup = CType((Editor.PopupWindow), DevExpress.XtraEditors.Popup.PopupGridLookUpEditForm)
        popup.Width = InvoiceCmbPopupWidth
    End Sub

    Private Sub MainGridView_ValidatingEditor(sender As Object, e As BaseContainerValidateEditorEventArgs) Handles MainGridView.ValidatingEditor
        Try
            Dim drRow = MainGridView.GetFocusedDataRow()
            ' A value starting with "=" is a total to split. In Fee, "=1000" with Quantity 4
            ' stores 250. In Quantity, "=1000" with Fee 250 stores 4. The fee's FormatCurrency with -1
            ' digits rounds to the regional currency decimals; the quantity is not rounded.
            If e.Value.ToString.StartsWith("=") And MainGridView.FocusedColumn.FieldName.ToLower = "fee" Then
                e.Value = CDbl(FormatCurrency(e.Value.ToString.Remove(0, 1) / drRow("Quantity"), -1, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault))
            End If
            If e.Value.ToString.StartsWith("=") And MainGridView.FocusedColumn.FieldName.ToLower = "quantity" Then
                e.Value = CDec(e.Value.ToString.Remove(0, 1) / drRow("Fee"))
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Groups a header panel with its first control and a tab-stop flag.
    ''' </summary>
    Public Class HeaderObjectItem
        Public Panel As Panel
        Public FirstControl As Control
        Public Tabstop As Boolean
    End Class

    Private Sub CrateNewDistribution()
        ' The flag is raised only while the new DistributionCls is assigned and is cleared right
        ' after, so any code that checks it sees it set during that assignment only.
        DontRefreshPricingNo = True
        Distribution = New DistributionCls
        DontRefreshPricingNo = False
        MakeNewRow(False)
    End Sub

    Private Sub SetDriversCmb()
        Dim DriversTable As DataTable = InvoiceCls.DriversList(False)
        ' An empty driver list leaves the lookup unbound and without a customizer; the same rule
        ' applies to the distributor and car lookups below.
        If DriversTable.Rows.Count = 0 Then
            Exit Sub
        End If
        DriverCMB.Properties.DataSource = DriversTable
        Dim LcDriverCMB = New Customizer.LookUpEditCustomizer(DriverCMB, "Title", True)
        AddHandler LcDriverCMB.PreFixDetected, AddressOf CustomizerMNG.PersonLookUpPreFixDetected
        ' The customizer is kept in Tag so it stays reachable from the control it wraps.
        DriverCMB.Tag = LcDriverCMB
        DriverCMB.Properties.ShowFooter = False
        DriverCMB.Properties.ShowHeader = False
    End Sub
    Private Sub SetDistributorCmb()
        Dim DistributorTable As DataTable = InvoiceCls.DistributorList(False)
        If DistributorTable.Rows.Count = 0 Then
            Exit Sub
        End If
        DistributorCmb.Properties.DataSource = DistributorTable
        Dim LcDistributorCMB = New Customizer.LookUpEditCustomizer(DistributorCmb, "Title", True)
        AddHandler LcDistributorCMB.PreFixDetected, AddressOf CustomizerMNG.PersonLookUpPreFixDetected
        DistributorCmb.Tag = LcDistributorCMB
        DistributorCmb.Properties.ShowFooter = False
        DistributorCmb.Properties.ShowHeader = False
    End Sub
    Private Sub SetCarCmb()
        Dim Cartable As DataTable = DistributionCls.CarList()
        If Cartable.Rows.Count = 0 Then
            Exit Sub
        End If
        CarCmb.Properties.DataSource = Cartable
        Dim LcCarCMB = New Customizer.LookUpEditCustomizer(CarCmb, "Title", True)
        AddHandler LcCarCMB.PreFixDetected, AddressOf CustomizerMNG.PersonLookUpPreFixDetected
        CarCmb.Tag = LcCarCMB
        CarCmb.Properties.ShowFooter = False
        CarCmb.Properties.ShowHeader = False
    End Sub
    Public Property DriverCode() As Integer
        Get
            ' An empty lookup reads as 0, and the setter turns 0 back into DBNull, so 0 and "none
            ' selected" convert into each other in both directions.
            Return NullFilter(DriverCMB.EditValue, 0)
        End Get
        Set(ByVal Value As Integer)
            DriverCMB.EditValue = IIf(Value = 0, DBNull.Value, Value)
        End Set
    End Property
    Public Property DistributorCode() As Integer
        Get
            Return NullFilter(DistributorCmb.EditValue, 0)
        End Get
        Set(ByVal Value As Integer)
            DistributorCmb.EditValue = IIf(Value = 0, DBNull.Value, Value)
        End Set
    End Property
    Public Property CarID() As Integer
        Get
            Return NullFilter(CarCmb.EditValue, 0)
        End Get
        Set(ByVal Value As Integer)
            CarCmb.EditValue = IIf(Value = 0, DBNull.Value, Value)
        End Set
    End Property

    Private Sub SaveCompleted()
        ' The serial is copied before CrateNewDistribution replaces Distribution, because the
        ' print step reloads the saved record by this number.
        OldDistributionSerialNo = Distribution.DistributionSerial
        SaveMsgLBL.Caption = String.Format(My.Resources.DistributionSaveMsg, Distribution.DistributionSerial)
        CrateNewDistribution()
        '--------------- Print Part ----------------------
        Dim SavedDistribution As New DistributionCls(OldDistributionSerialNo)
        If PrintActivateChk.Checked Then
            PrintDistributionSystem.PrintDistribution(SavedDistribution, False, Nothing)
        End If
        '------------------------------------------------
        If EditMode Then MyBase.Close() : Return
        FocusFirstObjectForNewInvoice()
    End Sub

    Private Sub OkBTN_ItemClick(sender As Object, e As ItemClickEventArgs) Handles OkBTN.ItemClick
        Try
            ' Permission is checked again on click, using Edit for an existing serial and Add for
            ' a new one, so the save respects the user's current policy.
            If PublicTools.CheckPolicy(If(Distribution.DistributionSerial > 0, UsermanagerCls.PolicyEnum.DistributionList_Edit, UsermanagerCls.PolicyEnum.DistributionList_Add), False) = False Then Exit Sub
            If IsValidate() = False Then
                ' A failed validation adds a new empty row and stops, without saving anything.
                MakeNewRow(True)
                Exit Sub
            End If
            ' Items must be copied into Distribution before Save, because Save writes the object
            ' and not the grid.
            FillDistributionItems()
            Distribution.Save()
            SaveCompleted()
        Catch ex As Exception
            MyMsg.MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod(), ""))
            ' After an error, a new empty row is added so entry can continue on the same form.
            Call MakeNewRow(True)
        Finally

        End Try
    End Sub

    Private Sub FastPrintBTN_ItemClick(sender As Object, e As ItemClickEventArgs) Handles FastPrintBTN.ItemClick
        ' Reprints the most recently saved distribution by loading it again from its stored
        ' serial.
        PrintDistributionSystem.PrintDistribution(New DistributionCls(OldDistributionSerialNo), False, Nothing)
    End Sub

    Private Sub PrintSettingBTN_ItemClick(sender As Object, e As ItemClickEventArgs) Handles PrintSettingBTN.ItemClick
        PrintingLayoutSettingFrm.CustomShow(PrintDistributionSystem.DistributionGim().ID)
    End Sub

    Private Sub PrintLayOutBTN_ItemClick(sender As Object, e As ItemClickEventArgs) Handles PrintLayOutBTN.ItemClick
        Try
            Dim GLM As New GridLayoutManagerCTRL
            ' Unlike the menu handler above, this manager is given the distribution print layout
            ' before its form opens.
            GLM.GridInfoObject = PrintDistributionSystem.DistributionGim()
            AddHandler GLM.RP.ReportIsCreating, AddressOf RP_ReportIsCreating
            GLM.ShowPrintLayoutManagerForm()
        Catch ex As Exception
            MyMsg.MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod(), ""))
        End Try
    End Sub

    Private Sub DistributionForm_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' When CheckExit returns False, the handler exits without asking about unsaved rows and
        ' without saving settings.
        If PublicTools.CheckExit(e, False) = False Then Exit Sub
        If HasNotNullRow() Then
            ' With unsaved rows, answering No (the default button) cancels the close.
            If MyMsg.MyMsgBox(My.Resources.TransferWareHouseNotSaveErr, MsgBoxStyle.YesNo Or MsgBoxStyle.DefaultButton2, "", Text, "") = MsgBoxResult.No Then
                e.Cancel = True
                Exit Sub
            End If
        End If
        If ProgramSetting.Program.SaveFormOnExit Then
            SaveFormSetting()
        End If
    End Sub

    Private Sub NumberBox_ButtonClick(sender As Object, e As ButtonPressedEventArgs) Handles NumberBox.ButtonClick
        ' Fills the number box with a new distribution number when its button is pressed.
        NumberBox.EditValue = Distribution.NewDistributionNo()
    End Sub

    Public Function DefaultRibbonPage() As RibbonPage Implements IMDIChildWithDefaultRibbonPageWhenMerged.DefaultRibbonPage
        ' The page caption is synced to the form title before the page is handed over for merging
        ' into the main ribbon.
        MainRP.Text = Me.Text
        Return MainRP
    End Function

    Private Sub ShortCutBTN_ItemClick_1(sender As Object, e As ItemClickEventArgs) Handles ShortCutBTN.ItemClick
        MainRibbon.Image_Click(Nothing, Nothing)
    End Sub

    Private Sub AddCarBtn_Click(sender As Object, e As EventArgs) Handles AddCarBtn.Click
        AddCarForm.CustomShow()
        ' The car list is reloaded after the dialog so a newly added car appears. If the reloaded
        ' list is empty, the lookup keeps its previous data source.
        SetCarCmb()
    End Sub
End Class
