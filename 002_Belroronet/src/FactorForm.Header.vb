' Sets up and reads the header fields of an invoice form. It fills the driver, warehouse,
' settlement, distributor and currency lookups, and it maps header combo values to Integer
' properties, where 0 stands for "no selection". Choosing a visitor loads that visitor's rate into
' the rate box. The header panels are kept in AllHeaderField, keyed by panel name. They are then
' arranged between AddvanceFlowPanel and ExpandedHeaderPanel from per-invoice-type settings, which
' also drive tab stops and the control focused after a save. Option Compare Text makes the file's
' = and Select Case string comparisons case-insensitive.
Option Compare Text
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports Belroro.net.MyObjects
Imports Belroro.net.Customizer
Imports Belroro.net.MyHelper
Imports PelvaVel.MyMsg
Imports DevExpress.Utils.Win
Imports DevExpress.XtraEditors.Popup

Partial Public Class FactorForm
    Inherits DevExpress.XtraBars.Ribbon.RibbonForm
    Implements IMDIChildWithDefaultRibbonPageWhenMerged

    ''' <summary>
    ''' Binds the driver list only when it has rows. With an empty table the combo keeps no data
    ''' source and DriverLC is not created, so its PreFixDetected handler is never attached.
    ''' </summary>
    Private Sub SetDriversCmb()
        Dim DriversTable = InvoiceCls.DriversList(False)
        If Not DriversTable.Rows.Count = 0 Then
            DriverCMB.Properties.DataSource = DriversTable
            DriverLC = New LookUpEditCustomizer(DriverCMB, "Title", True)
            AddHandler DriverLC.PreFixDetected, AddressOf CustomizerMNG.PersonLookUpPreFixDetected
            DriverCMB.Properties.ShowFooter = False
            DriverCMB.Properties.ShowHeader = False
        End If
    End Sub

    ''' <summary>
    ''' The default code from the program settings is applied only when the warehouse list has rows.
    ''' </summary>
    Private Sub SetWarehouseDefault()
        DefaultWareHouseCMB.Properties.DataSource = GoodCls.WareHouseList(0, False)
        If CType(DefaultWareHouseCMB.Properties.DataSource, DataTable).Rows.Count > 0 Then
            DefaultWareHouseCMB.EditValue = ProgramSetting.Invoice.WareHouseDefaultCode
        End If
    End Sub

    ''' <summary>
    ''' ValueMember is set to AccountSysCode, so EditValue, and with it SettlementAccountCode, holds
    ''' the settlement account's system code, while "Title" is shown.
    ''' </summary>
    Private Sub SetSettlementCmb()
        Dim SettlementTable = InvoiceCls.SettlementList(False)
        If Not SettlementTable.Rows.Count = 0 Then
            SettlementTypeCMB.Properties.DataSource = SettlementTable
            SettlementLC = New LookUpEditCustomizer(SettlementTypeCMB, "Title", True)
            AddHandler SettlementLC.PreFixDetected, AddressOf CustomizerMNG.PersonLookUpPreFixDetected
            SettlementTypeCMB.Properties.DisplayMember = "Title"
            SettlementTypeCMB.Properties.ValueMember = "AccountSysCode"
            SettlementTypeCMB.Properties.ShowFooter = False
            SettlementTypeCMB.Properties.ShowHeader = False
        End If
    End Sub

    Private Sub SetDistributorCmb()
        Dim DistributorTable = InvoiceCls.DistributorList(False)
        If Not DistributorTable.Rows.Count = 0 Then
            DistributorCMB.Properties.DataSource = DistributorTable
            DistributorLC = New LookUpEditCustomizer(DistributorCMB, "Title", True)
            AddHandler DistributorLC.PreFixDetected, AddressOf CustomizerMNG.PersonLookUpPreFixDetected
            DistributorCMB.Properties.ShowFooter = False
            DistributorCMB.Properties.ShowHeader = False
        End If
    End Sub
    ''' <summary>
    ''' The currency customizer works on the "Name" column rather than "Title".
    ''' </summary>
    Private Sub SetCurrencyCmb()
        Dim CurrencyTable = Currency.CurrencyNameList(False)
        If Not CurrencyTable.Rows.Count = 0 Then
            CurrencyCMB.Properties.DataSource = CurrencyTable
            CurrencyLC = New LookUpEditCustomizer(CurrencyCMB, "Name", True)
            AddHandler CurrencyLC.PreFixDetected, AddressOf CustomizerMNG.PersonLookUpPreFixDetected
            CurrencyCMB.Properties.ShowFooter = False
            CurrencyCMB.Properties.ShowHeader = False
        End If
    End Sub
    ''' <summary>
    ''' The focused grid row wins over EditValue. For example, with no focused row (handle -1) and
    ''' EditValue 15, the result is 15. With EditValue Nothing, or 0, the result is 0.
    ''' </summary>
    Public Property AccountCode As Integer
        Get
            If Not AccountsCmb.Properties.View.FocusedRowHandle < 0 Then
                Return AccountsCmb.Properties.View.GetFocusedRowCellValue("AccountSysCode")
            ElseIf TypeOf AccountsCmb.EditValue Is Integer Then
                If AccountsCmb.EditValue > 0 Then
                    Return AccountsCmb.EditValue
                End If
            Else
                Return 0
            End If
            Return 0
        End Get
        Set(ByVal value As Integer)
            ' A positive code is located in the AccountSysCode column, searching from row 0. It is
            ' focused in both the editor's view and RepositoryItemGridLookUpEdit1View, and then
            ' written to EditValue, so the getter's focused-row branch finds the same account.
            If value > 0 Then
                AccountsCmb.Properties.View.FocusedRowHandle = AccountsCmb.Properties.GetIndexByKeyValue(value)
                AccountsCmb.Properties.View.SelectRow(AccountsCmb.Properties.View.LocateByValue(0, AccountsCmb.Properties.View.Columns("AccountSysCode"), value))
                AccountsCmb.Properties.View.FocusedRowHandle = AccountsCmb.Properties.View.LocateByValue(0, AccountsCmb.Properties.View.Columns("AccountSysCode"), value)
                RepositoryItemGridLookUpEdit1View.FocusedRowHandle = AccountsCmb.Properties.View.FocusedRowHandle
                AccountsCmb.EditValue = value
            Else
                ' Clearing also removes the focused row, so the getter falls back to EditValue and
                ' returns 0. NameBox is emptied only on an unsaved invoice (serial 0).
                AccountsCmb.EditValue = Nothing
                AccountsCmb.Properties.View.FocusedRowHandle = -1
                If Invoice.InvoiceSerial = 0 Then NameBox.Text = ""
            End If
        End Set
    End Property

    Public Property VisitorAccountCode As Integer
        Get
            ' The setter stores DBNull for 0, so the combo shows no selection. The getter passes
            ' EditValue through NullFilter with 0 as the fallback.
            Return PelvaVel.myTools.DataTools.NullFilter(VisitorCMB.EditValue, 0)
        End Get
        Set(ByVal value As Integer)
            VisitorCMB.EditValue = IIf(value = 0, DBNull.Value, value)
        End Set
    End Property
    Public Property VisitorAccountCode2 As Integer
        Get
            Return PelvaVel.myTools.DataTools.NullFilter(Visitor2CMB.EditValue, 0)
        End Get
        Set(ByVal value As Integer)
            Visitor2CMB.EditValue = IIf(value = 0, DBNull.Value, value)

        End Set
    End Property
    Public Property ProjectID As Integer
        Get
            Return PelvaVel.myTools.DataTools.NullFilter(ProjectCmb.EditValue, 0)
        End Get
        Set(ByVal value As Integer)
            ' On an unsaved invoice (serial 0) the passed value is ignored and the project default
            ' from the settings is used instead, shown as empty when that default is 0.
            If Invoice.InvoiceSerial = 0 Then
                ProjectCmb.EditValue = IIf(ProgramSetting.Doc.ProjectDefaultID = 0, DBNull.Value, ProgramSetting.Doc.ProjectDefaultID)
            Else
                ProjectCmb.EditValue = IIf(value = 0, DBNull.Value, value)
            End If
        End Set
    End Property
    Public Property BranchTelID As Integer
        Get
            Return PelvaVel.myTools.DataTools.NullFilter(BranchCMB.EditValue, 0)
        End Get
        Set(ByVal value As Integer)
            BranchCMB.EditValue = IIf(value = 0, DBNull.Value, value)
        End Set
    End Property

    Public Property DriverAccountCode As Integer
        Get
            Return PelvaVel.myTools.DataTools.NullFilter(DriverCMB.EditValue, 0)
        End Get
        Set(ByVal value As Integer)
            DriverCMB.EditValue = IIf(value = 0, DBNull.Value, value)
        End Set
    End Property
    Public Property DistributorAccountCode As Integer
        Get
            Return PelvaVel.myTools.DataTools.NullFilter(DistributorCMB.EditValue, 0)
        End Get
        Set(ByVal value As Integer)
            DistributorCMB.EditValue = IIf(value = 0, DBNull.Value, value)
        End Set
    End Property

    Public Property SettlementAccountCode As Integer
        Get
            Return PelvaVel.myTools.DataTools.NullFilter(SettlementTypeCMB.EditValue, 0)
        End Get
        Set(ByVal value As Integer)
            SettlementTypeCMB.EditValue = IIf(value = 0, DBNull.Value, value)
        End Set
    End Property
    Public Property CurrencyNameID As Integer
        Get
            ' Unlike the other code properties, EditValue is returned with no null filtering, and
            ' 0 is not turned into DBNull.
            Return CurrencyCMB.EditValue
        End Get
        Set(ByVal Value As Integer)
            CurrencyCMB.EditValue = Value
        End Set
    End Property
    ''' <summary>
    ''' Loads the chosen visitor's PersonAccount and copies its VisitorPer rate. Resetting
    ''' VisitorAccountCode to 0 after a failure sets DBNull, which raises this event again and takes
    ''' the Else branch, so the rate ends at 0.
    ''' </summary>
    Private Sub VisitorCMB_EditValueChanged(sender As System.Object, e As System.EventArgs) Handles VisitorCMB.EditValueChanged
        Try
            If VisitorAccountCode > 0 Then
                Dim VisitorAccount As New PersonAccount(VisitorAccountCode, 0L, True)
                VisitorPerBox.EditValue = VisitorAccount.VisitorPer
            Else
                VisitorPerBox.EditValue = 0
            End If
        Catch ex As Exception
            MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod, ""))
            VisitorPerBox.EditValue = 0
            VisitorAccountCode = 0
        End Try

    End Sub

    ''' <summary>
    ''' Mirrors the first visitor handler, but takes VisitorPerChanging from the account for the
    ''' second visitor's rate box.
    ''' </summary>
    Private Sub Visitor2CMB_EditValueChanged(sender As System.Object, e As System.EventArgs) Handles Visitor2CMB.EditValueChanged
        Try
            If VisitorAccountCode2 > 0 Then
                Dim VisitorAccount As New PersonAccount(VisitorAccountCode2, 0L, True)
                Visitor2PerBox.EditValue = VisitorAccount.VisitorPerChanging
            Else
                Visitor2PerBox.EditValue = 0
            End If
        Catch ex As Exception
            MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod, ""))
            Visitor2PerBox.EditValue = 0
            VisitorAccountCode2 = 0
        End Try


    End Sub
    ''' <summary>
    ''' Called after the panels are placed, so tab indexes follow the current panel order in
    ''' AddvanceFlowPanel, with MainGrid after them.
    ''' </summary>
    Public Sub SetTabindexesForInsideFlowPanel()
        Dim tabstart As Integer = 0
        For Each p As Panel In AddvanceFlowPanel.Controls
            p.TabIndex = tabstart
            tabstart = 1
        Next
        MainGrid.TabIndex = tabstart
    End Sub

    ''' <summary>
    ''' میتواند آبجیت های آماده شده را نگه دارد
    ''' از این فنکشن برای زمانی استفاده میکنیم که میخواهیم ست از ابتدای آن انجام شود مثلا فقط آجیکت نام کالا باید انتخاب شود  
    ''' </summary>
    Sub KeepheaderItems()
        ' Both containers are captured here, keyed by panel name, before
        ' LoadControlsOrderInFlowPanel clears them. After that clear, the panels are reached only
        ' through AllHeaderField, so this must run first.
        For Each Pan As Panel In AddvanceFlowPanel.Controls
            Dim HeaderItem As New HeaderObjectItem
            HeaderItem.Panel = Pan
            HeaderItem.FirstControl = FirstControlOfAHeaderPanel(Pan)
            AllHeaderField.Add(HeaderItem, Pan.Name)
        Next
        For Each Pan As Panel In ExpandedHeaderPanel.Controls
            Dim HeaderItem As New HeaderObjectItem
            HeaderItem.Panel = Pan
            HeaderItem.FirstControl = FirstControlOfAHeaderPanel(Pan)
            AllHeaderField.Add(HeaderItem, Pan.Name)
        Next
    End Sub


    ''' <summary>
    ''' Panel names are lowered and matched to the input control that starts each panel. Any other
    ''' name gives Nothing, so that panel has no first control to focus.
    ''' </summary>
    Public Function FirstControlOfAHeaderPanel(ByVal P As Panel) As Control
        Select Case P.Name.ToLower
            Case "namecmbpnl" : Return AccountsCmb
            Case "pricepnl" : Return GheimatCMB
            Case "datepnl" : Return DateBox
            Case "numberpnl" : Return NumberBox
            Case "visitornamepnl" : Return VisitorCMB
            Case "sarresidpnl" : Return PaymentDate
            Case "visitorratepnl" : Return VisitorPerBox
            Case "namepnl" : Return NameBox
            Case "warehousepnl" : Return DefaultWareHouseCMB
            Case "commentpnl" : Return CommentBox
        End Select
        Return Nothing
    End Function
    Public Sub LoadControlsOrderInFlowPanel()
        Try

            ' Without a saved top-field setting for this invoice type, the designer layout is
            ' kept, and AccountsCmb gets focus after a save.
            Dim TopFields As String
            Dim ExpandedFields As String = Nothing
            TopFields = PelvaVel.MySetting.SqlGetSetting("Style.InvoiceTopField." & Invoice.Type.ToString, Nothing, Nothing, Nothing)
            ExpandedFields = PelvaVel.MySetting.SqlGetSetting("Style.InvoiceTopFieldExpand." & Invoice.Type.ToString, Nothing, Nothing, Nothing)
            If TopFields Is Nothing Then
                SetTabindexesForInsideFlowPanel()
                FirstControlFocusAfterInvoiceSave = AccountsCmb
                Exit Sub
            End If
            AddvanceFlowPanel.SuspendLayout()
            ExpandedHeaderPanel.SuspendLayout()
            AddvanceFlowPanel.Controls.Clear()
            ExpandedHeaderPanel.Controls.Clear()
            ' The stored list ends with ";". It is trimmed so that Split yields no empty last
            ' element.
            If TopFields.EndsWith(";") Then
                TopFields = TopFields.TrimEnd(";")
            End If
            Dim Locations() As String = TopFields.Split(";")
            ' TopFields holds name/flag pairs, so the loop steps by 2. For example,
            ' "datepnl;True;numberpnl;False;" gives datepnl with tab stop True and numberpnl with
            ' False. Names not in AllHeaderField are skipped.
            For l As Integer = 0 To Locations.Length - 1 Step 2
                If AllHeaderField.Contains(Locations(l)) Then
                    Dim mypnl As Panel = AllHeaderField(Locations(l)).panel
                    AllHeaderField(Locations(l)).tabstop = CBool(Locations(l + 1))
                    AddvanceFlowPanel.Controls.Add(mypnl)
                End If
            Next
            ' The expanded list holds names only, with no flags. Every panel placed there gets a
            ' tab stop.
            If Not ExpandedFields Is Nothing Then
                If ExpandedFields.EndsWith(";") Then
                    ExpandedFields = ExpandedFields.TrimEnd(";")
                End If
                Dim Locationsexp() As String = ExpandedFields.Split(";")
                For l As Integer = 0 To Locationsexp.Length - 1
                    If AllHeaderField.Contains(Locationsexp(l)) Then
                        Dim mypnl As Panel = AllHeaderField(Locationsexp(l)).panel
                        ExpandedHeaderPanel.Controls.Add(mypnl)
                        AllHeaderField(Locationsexp(l)).tabstop = True
                    End If
                Next
            End If
            ' Any header panel named in neither setting is moved to the expanded area with a tab
            ' stop, so no panel is dropped. The check on name & ";" works because every stored
            ' name is followed by its flag.
            If AddvanceFlowPanel.Controls.Count + ExpandedHeaderPanel.Controls.Count <> AllHeaderField.Count Then
                For Each x As HeaderObjectItem In AllHeaderField
                    If Not TopFields.Contains(x.Panel.Name & ";") AndAlso Not ExpandedHeaderPanel.Controls.Contains(x.Panel) Then
                        ExpandedHeaderPanel.Controls.Add(x.Panel)
                        x.Tabstop = True
                    End If
                Next
            End If
            ' Tab indexes are set and layout resumed first. The focus target is then taken from
            ' the new order, and the tab stops are pushed onto the actual input controls last.
            SetTabindexesForInsideFlowPanel()
            AddvanceFlowPanel.ResumeLayout()
            ExpandedHeaderPanel.ResumeLayout()
            SetFirstControlFocusAfterInvoiceSave()
            For Each x As HeaderObjectItem In AllHeaderField
                SetTabstoped(x.Panel, x.Tabstop)
            Next

        Catch ex As Exception
            MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod, ""))
        End Try
    End Sub
    ''' <summary>
    ''' Only panels in the top flow panel count. The first one whose item is tab-stopped supplies
    ''' the focus control, and with none, the target is Nothing.
    ''' </summary>
    Private Sub SetFirstControlFocusAfterInvoiceSave()
        For Each P As Panel In AddvanceFlowPanel.Controls
            If AllHeaderField(P.Name).tabstop Then
                FirstControlFocusAfterInvoiceSave = AllHeaderField(P.Name).firstcontrol
                Exit Sub
            End If
        Next
        FirstControlFocusAfterInvoiceSave = Nothing
    End Sub
    ''' <summary>
    ''' Uses the same name list as FirstControlOfAHeaderPanel. A new header panel needs an entry in
    ''' both, or its control keeps its existing TabStop.
    ''' </summary>
    Private Sub SetTabstoped(ByVal P As Panel, ByVal Value As Boolean)
        Select Case P.Name.ToLower
            Case "namecmbpnl" : AccountsCmb.TabStop = Value
            Case "pricepnl" : GheimatCMB.TabStop = Value
            Case "datepnl" : DateBox.TabStop = Value
            Case "numberpnl" : NumberBox.TabStop = Value
            Case "visitornamepnl" : VisitorCMB.TabStop = Value
            Case "sarresidpnl" : PaymentDate.TabStop = Value
            Case "visitorratepnl" : VisitorPerBox.TabStop = Value
            Case "namepnl" : NameBox.TabStop = Value
            Case "warehousepnl" : DefaultWareHouseCMB.TabStop = Value
            Case "commentpnl" : CommentBox.TabStop = Value
        End Select
    End Sub
    ''' <summary>
    ''' True when any direct child of the panel is a tab stop. Nested controls are not examined.
    ''' </summary>
    Private Function IsItTabstoped(ByVal P As Panel) As Boolean
        For Each ctrl As Control In P.Controls
            If ctrl.TabStop Then
                Return True
            End If
        Next
        Return False
    End Function
    ''' <summary>
    ''' Wraps each panel's header item and Tag in the current display order, then opens the
    ''' selection dialog. The keys match the ones LoadControlsOrderInFlowPanel reads, so the layout
    ''' is rebuilt from the saved settings only after OK.
    ''' </summary>
    Private Sub TopFieldsExistyControl()
        Try

            Dim All As New Collection
            Dim Expand As New Collection
            For Each p As Panel In AddvanceFlowPanel.Controls
                Dim item As New PelvaVel.MyObjects.ComboItem(AllHeaderField(p.Name), p.Tag)
                All.Add(item)
            Next

            For Each p As Panel In ExpandedHeaderPanel.Controls
                Dim item As New PelvaVel.MyObjects.ComboItem(AllHeaderField(p.Name), p.Tag)
                Expand.Add(item)
            Next

            Dim All_key As String = "Style.InvoiceTopField." & Invoice.Type.ToString
            Dim Expand_key As String = "Style.InvoiceTopFieldExpand." & Invoice.Type.ToString

            If SelectHeaderObjectFrm.CustomShow(Expand, All, All_key, Expand_key) = Windows.Forms.DialogResult.OK Then
                LoadControlsOrderInFlowPanel()
            End If
        Catch ex As Exception
            MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod, ""))
        End Try

    End Sub

    ''' <summary>
    ''' Records the popup width when the list closes, so a width the user set by resizing is kept.
    ''' </summary>
    Private Sub AccountsCmb_CloseUp(sender As System.Object, e As CloseUpEventArgs) Handles AccountsCmb.CloseUp
        Dim popupControl As IPopupControl
        popupControl = CType(sender, IPopupControl)
        Dim form As PopupGridLookUpEditForm = popupControl.PopupWindow
        AccountCmbPopupWidth = form.Width
    End Sub

    ''' <summary>
    ''' Reapplies the width recorded at the last close each time the account list opens.
    ''' </summary>
    Private Sub AccountsCmb_Popup(sender As System.Object, e As System.EventArgs) Handles AccountsCmb.Popup
        Dim popupControl As IPopupControl
        popupControl = CType(sender, IPopupControl)
        Dim form As PopupGridLookUpEditForm = popupControl.PopupWindow
        form.Width = AccountCmbPopupWidth
    End Sub
End Class
