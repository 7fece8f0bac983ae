' A document-row editor for one person/visitor line: the user picks an account and a visitor,
' enters an amount with an in/out direction and a comment, and spreads that amount as Fee values
' over the invoices listed in a grid. Initialize drives setup: it stores the row, copies its
' values into the editors, binds the account and visitor lookups, locks fields for linked or
' invoice-type rows, and loads the invoice grid. Changing the account or visitor reloads the
' invoice list, and grid edits keep TotalBox showing the amount still unallocated. SaveValues
' writes the editors and the invoice table back to the row, which must be a PersonVisitorDocRow.
' Option Compare Text makes the "Close" caption and "+" key comparisons case-insensitive.
Option Compare Text
Imports DevExpress
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Repository
Imports PelvaVel
Imports PelvaVel.myTools
Imports PelvaVel.myTools.DataTools

Public Class PersonVisitorDocRowCTRL
    Implements DocControl

    ''' <summary>
    ''' Panel height plus 2, recorded at the end of Initialize; the panel MouseUp handler uses it to
    ''' restore the expanded size.
    ''' </summary>
    Public Hgt As Integer = 0
    Public Title0 As String
    ''' <summary>
    ''' Kept so the expanded caption can be rebuilt after the collapsed caption has replaced it with
    ''' the account text.
    ''' </summary>
    Private RowNo As Integer

    ''' <summary>
    ''' SaveValues and LoadValues cast this to PersonVisitorDocRow, so any other row type throws
    ''' InvalidCastException there.
    ''' </summary>
    Private _DocumentRow As DocRowCls
    Private _ViewMode As Boolean

    Public Event AccountChanged(sender As DocControl) Implements DocControl.AccountChanged
    Public Event BeforChangingSize(sender As DocControl) Implements DocControl.BeforChangingSize
    Public Event AmountChanged(sender As DocControl) Implements DocControl.AmountChanged
    Public Event AmountStatusChanged(sender As DocControl) Implements DocControl.AmountStatusChanged
    Public Event CtrlRemoved(sender As DocControl) Implements DocControl.CtrlRemoved
    Public Event CtrlSizeChanged(sender As DocControl) Implements DocControl.CtrlSizeChanged
    Public Event BalanceMe(sender As DocControl) Implements DocControl.BalanceMe
    Public Event FocusLost(sender As DocControl) Implements DocControl.FocusLost

    ''' <summary>
    ''' Lists the accounts of the row account's Code0 group, showing Title and storing
    ''' AccountSysCode; an empty list only warns, naming the group's title, and leaves the lookup
    ''' bound to the empty table.
    ''' </summary>
    Private Sub SetDataSources()
        Dim CurSource As DataTable = AccountCls.AccountsList(_DocumentRow.Account.Code0, 0)

        AccountsCMB.Properties.DisplayMember = "Title"
        AccountsCMB.Properties.ValueMember = "AccountSysCode"
        AccountsCMB.Properties.DataSource = CurSource

        If CurSource.Rows.Count = 0 Then
            MyMsg.MyMsgBox(String.Format(My.Resources.NotAnyAccountsDefined, (New AccountUpCls(_DocumentRow.Account.Code0)).Title), MsgBoxStyle.OkOnly, "", Nothing, "")
        End If
    End Sub


    ''' <summary>
    ''' Binds only when at least one visitor exists; the customizer goes into Tag so it stays
    ''' reachable through the editor, and its prefix event is routed to CustomizerMNG.
    ''' </summary>
    Private Sub SetVisitorCMB()
        Dim voRs As DataTable = InvoiceCls.VisitorsList(False)


        If voRs.Rows.Count <> 0 Then
            VisitorCMB.Properties.DataSource = voRs

            Dim cus = New Belroro.net.Customizer.LookUpEditCustomizer(VisitorCMB, "Title", True)
            AddHandler cus.PreFixDetected, AddressOf CustomizerMNG.PersonLookUpPreFixDetected
            VisitorCMB.Tag = cus

            VisitorCMB.Properties.ShowFooter = False
            VisitorCMB.Properties.ShowHeader = False
        End If
    End Sub

    ''' <summary>
    ''' 0 means "no account" both ways: a null or DBNull EditValue reads as 0 through NullFilter,
    ''' and assigning 0 clears the editor with DBNull.
    ''' </summary>
    Public Property AccountCode As Integer
        Get
            Return NullFilter(AccountsCMB.EditValue, 0)
        End Get
        Set(value As Integer)
            AccountsCMB.EditValue = IIf(value = 0, DBNull.Value, value)
        End Set
    End Property

    Public Property VisitorCode As Integer
        Get
            Return NullFilter(VisitorCMB.EditValue, 0)
        End Get
        Set(value As Integer)
            VisitorCMB.EditValue = IIf(value = 0, DBNull.Value, value)
        End Set
    End Property

    ''' <summary>
    ''' Used as the panel caption while the row is collapsed.
    ''' </summary>
    Public Overrides Function ToString() As String Implements DocControl.ToString
        Return AccountsCMB.Text
    End Function

    ''' <summary>
    ''' Amount and status come through the property getters; the invoice table is assigned as the
    ''' same DataTable object, so the Fee allocations made in the grid travel with the row.
    ''' </summary>
    Public Sub SaveValues() Implements DocControl.SaveValues
        With DirectCast(_DocumentRow, PersonVisitorDocRow)
            .AccountCode = AccountCode
            .AmountStatus = RowAmountStatus
            .Amount = AmountValue
            .VisitorSysCode = VisitorCode
            .Comment = CommentBox.EditValue
            .Cur1Amount = CurrencyChangeBottonCtrl1.Cur1RepBox.EditValue
            .Cur2Amount = CurrencyChangeBottonCtrl1.Cur2RepBox.EditValue
            .Cur3Amount = CurrencyChangeBottonCtrl1.Cur3RepBox.EditValue
            .InvoicePaymentList = InvoiceList


        End With
    End Sub

    ''' <summary>
    ''' Setting AccountCode and VisitorCode changes the editors' EditValue, which fires the handler
    ''' that reloads the invoice list.
    ''' </summary>
    Public Sub LoadValues() Implements DocControl.LoadValues
        With DirectCast(_DocumentRow, PersonVisitorDocRow)
            AccountCode = .AccountCode
            ' A Person row without an account borrows one from an invoice or transfer row of the
            ' same document.
            If AccountCode = 0 Then
                If DocumentRow.Type = DocRowCls.DocRowTypeCst.Person Then
                    CheckIfInvoiceAvailableInDoc()
                End If
            End If
            VisitorCode = .VisitorSysCode
            CommentBox.EditValue = .Comment
            ' Index 0 means AmountIn; every other status maps to index 1.
            StatCMB.SelectedIndex = IIf(.AmountStatus = DocRowCls.AmountStatusEnum.AmountIn, 0, 1)
            AmountBox.EditValue = .Amount
            CurrencyChangeBottonCtrl1.DocRow = _DocumentRow

        End With

    End Sub

    ''' <summary>
    ''' All five row types are appended to one Collection in the listed order; Collection is
    ''' 1-based, so dr(1) is the first InvoiceSell row if any exists. Example: the document has only
    ''' an InvoiceBuy row whose invoice account is 57, so dr(1) is that row and AccountCode becomes
    ''' 57. No owner document or no matching row leaves the account unchanged.
    ''' </summary>
    Private Sub CheckIfInvoiceAvailableInDoc()
        Dim dr As New Collection
        Dim doc As DocumentCls = DocumentRow.OwnerDoc
        If doc Is Nothing Then Exit Sub
        Dim acode As Long = 0

        doc.GetSpecialDocRow(DocRowCls.DocRowTypeCst.InvoiceSell, dr)
        doc.GetSpecialDocRow(DocRowCls.DocRowTypeCst.InvoiceFromBuy, dr)
        doc.GetSpecialDocRow(DocRowCls.DocRowTypeCst.InvoiceFromSell, dr)
        doc.GetSpecialDocRow(DocRowCls.DocRowTypeCst.InvoiceBuy, dr)
        doc.GetSpecialDocRow(DocRowCls.DocRowTypeCst.Transfer, dr)


        If dr.Count > 0 Then
            ' Transfer rows are also cast to InvoiceDocRow here.
            acode = DirectCast(dr(1), InvoiceDocRow).Invoice.FK_AccountSysCode
        End If

        If acode > 0 Then
            AccountCode = CInt(acode)
        End If

    End Sub

    ''' <summary>
    ''' Checks the account first, then the visitor; the first failure expands the panel so the
    ''' editor is visible, shows the message, focuses that editor and returns False.
    ''' </summary>
    Public Function IsItValidate() As Boolean Implements DocControl.IsItValidate
        If Not (AccountCode > 0) Then
            IsExpanded = True
            MyMsg.MyMsgBox(My.Resources.NotValidAccount, MsgBoxStyle.Critical, "", Nothing, "")
            AccountsCMB.Focus()
            Return False
        End If
        If Not (VisitorCode > 0) Then
            IsExpanded = True
            MyMsg.MyMsgBox(My.Resources.NotValidateVisitror, MsgBoxStyle.Critical, "", Nothing, "")
            VisitorCMB.Focus()
            Return False
        End If

        Return True
    End Function

    Private Sub AccountsCMB_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        RaiseEvent AccountChanged(Me)
    End Sub

    ''' <summary>
    ''' An invalid entry in the account lookup resets it to "no account".
    ''' </summary>
    Private Sub CMB_InvalidValue(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.InvalidValueExceptionEventArgs)
        AccountCode = 0
    End Sub

    ''' <summary>
    ''' Setting True hides the Close button and strips the account lookup buttons; setting False
    ''' restores neither.
    ''' </summary>
    Public WriteOnly Property ViewMode() As Boolean Implements DocControl.ViewMode
        Set(value As Boolean)
            _ViewMode = value
            If value Then
                Removable = False
                AccountsCMB.Properties.Buttons.Clear()
            End If
        End Set
    End Property

    Private Sub PrivateInitialize()
        ' These row types get amount, status and account locked against editing.
        If _DocumentRow.Type = DocRowCls.DocRowTypeCst.InvoiceBuy Or
            _DocumentRow.Type = DocRowCls.DocRowTypeCst.InvoiceFromBuy Or
            _DocumentRow.Type = DocRowCls.DocRowTypeCst.InvoiceFromSell Or
            _DocumentRow.Type = DocRowCls.DocRowTypeCst.InvoiceSell Or
            _DocumentRow.Type = DocRowCls.DocRowTypeCst.Transfer Then
            AmountBox.Properties.ReadOnly = True
            StatCMB.Properties.ReadOnly = True
            AccountsCMB.Properties.ReadOnly = True
        End If

        If _DocumentRow.Type = DocRowCls.DocRowTypeCst.Cash Then
            ' Cash rows allow choosing an account only when the Account_Cash_MultiCash policy
            ' passes.
            AccountsCMB.Properties.ReadOnly = Not PublicTools.CheckPolicy(UsermanagerCls.PolicyEnum.Account_Cash_MultiCash, True)
        End If

        ' View mode or a missing account opens the panel; a row with an account starts collapsed.
        If _ViewMode Then
            IsExpanded = True
        Else
            If Not AccountCode > 0 Then
                IsExpanded = True
            Else
                IsExpanded = False
            End If
        End If


        ' A missing saved grid layout is ignored and the grid keeps its current layout.
        Try
            Dim gInfM As New GridInfosManager("PersonVisitorDocRow", Nothing)
            GridLayoutManagerCTRL1.GridInfoObject = gInfM.DefaultGridInfo
            PublicTools.CustomizeGridApearence(Grid1)
            GridLayoutManagerCTRL1.RestoreDefaultLayout()
        Catch ex As ExcpLayoutNotFound

        End Try

        ' The user setting picks which lookup column gets focus, defaulting to "Title".
        Dim focusField As String = MySetting.SqlGetSetting("Interface.DocFormAccountCmbFocusField", "Title", MySetting.SettingType.UserSetting, Nothing)
        Dim Cus = New Customizer.GridLookUpEditCustomizer(AccountsCMB, focusField, True)
        Cus.LoadLayout("DocFormAccountCMBLookupGrid")
        Cus.SetDefaultSettings()

    End Sub
    ''' <summary>
    ''' The setter is ignored on a read-only box, so locked rows keep their loaded amount even when
    ''' the host assigns a new one.
    ''' </summary>
    Public Property AmountValue() As Decimal Implements DocControl.AmountValue
        Get
            Return AmountBox.EditValue
        End Get
        Set(value As Decimal)
            If Not AmountBox.Properties.ReadOnly Then
                AmountBox.EditValue = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Plus asks the host to balance this row; the key character is replaced so "+" is not typed
    ''' into the box.
    ''' </summary>
    Private Sub AmountBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles AmountBox.KeyPress
        If e.KeyChar = "+" Then
            RaiseEvent BalanceMe(Me)
            e.KeyChar = ""
        End If
    End Sub

    Public Property DocumentRow() As DocRowCls Implements DocControl.DocumentRow
        Get
            Return _DocumentRow
        End Get
        Set(value As DocRowCls)
            _DocumentRow = value
        End Set
    End Property

    Public Property IsExpanded() As Boolean Implements DocControl.IsExpanded
        Get
            Return DocPanel.Expanded
        End Get
        Set(value As Boolean)
            DocPanel.Expanded = value
        End Set
    End Property
    ''' <summary>
    ''' Index 0 reads as AmountIn and any other index, including -1, as AmountOut; the setter does
    ''' nothing while the combo is read-only.
    ''' </summary>
    Public Property RowAmountStatus() As DocRowCls.AmountStatusEnum Implements DocControl.RowAmountStatus
        Get
            Return IIf(StatCMB.SelectedIndex = 0, DocRowCls.AmountStatusEnum.AmountIn, DocRowCls.AmountStatusEnum.AmountOut)
        End Get
        Set(value As DocRowCls.AmountStatusEnum)
            If Not StatCMB.Properties.ReadOnly Then
                StatCMB.SelectedIndex = IIf(value = DocRowCls.AmountStatusEnum.AmountIn, 0, 1)
            End If
        End Set
    End Property

    Public Property RowComment() As String Implements DocControl.RowComment
        Get
            Return CommentBox.EditValue
        End Get
        Set(value As String)
            CommentBox.EditValue = value
        End Set
    End Property

    ''' <summary>
    ''' Collapsed shows the account text, expanded shows the row number; the control is then resized
    ''' to the panel and the host is told through CtrlSizeChanged. The "##" format prints 7 as "7"
    ''' but 0 as an empty caption.
    ''' </summary>
    Private Sub DocPanel_ExpandedStateChanged(sender As Object, e As EventArgs)

        Select Case DocPanel.Expanded
            Case False
                DocPanel.Text = ToString()
            Case True
                DocPanel.Text = Format$(RowNo, "##")
        End Select

        ClientSize = New Size(DocPanel.Width, DocPanel.Height)
        RaiseEvent CtrlSizeChanged(Me)
    End Sub

    ''' <summary>
    ''' Parses the caption with Val, so it only returns the number while the caption holds it; a
    ''' collapsed caption such as "Cash box" reads as 0.
    ''' </summary>
    Public Property RowNumber() As Integer Implements DocControl.RowNumber
        Get
            Return Val(DocPanel.Text)
        End Get
        Set(value As Integer)
            RowNo = value
            DocPanel.Text = Format$(value, "##")
        End Set
    End Property


    Private Sub StatCMB_Modified(sender As Object, e As EventArgs) Handles StatCMB.EditValueChanged
        RaiseEvent AmountStatusChanged(Me)
    End Sub


    ''' <summary>
    ''' Only the header button captioned "Close" matters; the control doesn't remove itself but
    ''' raises CtrlRemoved for the host.
    ''' </summary>
    Private Sub DeleteBtn_Click(sender As Object, e As DevExpress.XtraBars.Docking2010.BaseButtonEventArgs) Handles DocPanel.CustomButtonClick
        Dim txtEd As DevExpress.XtraLayout.LayoutControlGroup = TryCast(sender, DevExpress.XtraLayout.LayoutControlGroup)
        Select Case e.Button.Properties.Caption
            Case "Close"
                RaiseEvent CtrlRemoved(Me)
        End Select
    End Sub

    ''' <summary>
    ''' Here TotalBox gets the raw amount text, while the grid handlers replace it with the
    ''' unallocated remainder formatted as currency.
    ''' </summary>
    Private Sub AmountBox_Modified(sender As Object, e As EventArgs) Handles AmountBox.EditValueChanged
        RaiseEvent AmountChanged(Me)
        TotalBox.Text = AmountBox.Text
    End Sub

    ''' <summary>
    ''' The getter reports panel visibility, not the Close button's state; the setter only shows or
    ''' hides buttons captioned "Close".
    ''' </summary>
    Public Property Removable() As Boolean Implements DocControl.Removable
        Get
            Return DocPanel.Visible
        End Get
        Set(value As Boolean)
            For Each btn As DevExpress.XtraEditors.ButtonPanel.IBaseButton In DocPanel.CustomHeaderButtons
                If btn.Properties.Caption = "Close" Then btn.Properties.Visible = value
            Next
        End Set
    End Property

    ''' <summary>
    ''' DocumentRow must be set before LoadValues, which reads it; lookups are bound afterwards, and
    ''' invoice-list reloads fired by LoadValues use the codes it has just set.
    ''' </summary>
    Public Sub Initialize(DocRow As DocRowCls, ViewModeVar As Boolean, RowNo As Integer) Implements DocControl.Initialize
        ViewMode = ViewModeVar


        RowNumber = RowNo
        DocumentRow = DocRow
        LoadValues()


        SetDataSources()
        SetVisitorCMB()
        ' A row linked to or from another row keeps its amount and direction.
        If (_DocumentRow.LinkFrom > 0) Or (_DocumentRow.LinkedTo > 0) Then
            AmountBox.Properties.ReadOnly = True
            StatCMB.Properties.ReadOnly = True
        End If

        PrivateInitialize()


        ' The balance tooltip on leaving the account lookup is wired only for Person, Cash or
        ' Code0 of 100 or more, and only with the Account_ShowInfo policy.
        Select Case DocRow.Account.Code0
            Case AccountCls.CSTAcountCode0.Person, AccountCls.CSTAcountCode0.Cash, Is >= 100

                If PublicTools.CheckPolicy(UsermanagerCls.PolicyEnum.Account_ShowInfo, True) Then
                    AddHandler AccountsCMB.LostFocus, AddressOf AccountsCMB_LostFocus
                End If

        End Select

        InvoiceListSetting()
        Hgt = DocPanel.Height + 2
        Height = DocPanel.Height + 2
    End Sub

    Private Sub DocPanel_ExpandedStateChanging(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)
        RaiseEvent BeforChangingSize(Me)
    End Sub

    ''' <summary>
    ''' A collapsed row hands focus on through VisualTools.NextFocus instead of keeping it.
    ''' </summary>
    Private Sub DocRowCTRL_GotFocus(sender As Object, e As System.EventArgs) Handles MyBase.GotFocus
        If Not IsExpanded Then
            VisualTools.NextFocus(ParentForm, Me)
        End If
    End Sub


    ''' <summary>
    ''' Shows the selected account's Remain as a currency tooltip; any error is swallowed so the
    ''' focus change goes on.
    ''' </summary>
    Private Sub AccountsCMB_LostFocus(sender As Object, e As EventArgs)
        Try
            If AccountCode > 0 Then
                Dim ACls As New AccountCls(CInt(AccountsCMB.EditValue), 0, False)

                AccountsCMB.ToolTip = ACls.Remain.ToString("c")
                AccountsCMB.ToolTipController.ShowHint(AccountsCMB.ToolTip, AccountsCMB.ToolTipTitle, AccountsCMB, DevExpress.Utils.ToolTipLocation.BottomLeft)
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub CommentBox_KeyDown(sender As Object, e As KeyEventArgs) Handles CommentBox.KeyDown

        ' Ctrl+Delete clears the comment.
        If e.KeyCode = Keys.Delete And e.Control Then
            CommentBox.EditValue = Nothing
        End If


    End Sub

    Private Sub DocRowCTRL_Leave(sender As Object, e As System.EventArgs) Handles MyBase.Leave
        RaiseEvent FocusLost(Me)
    End Sub

    Public ReadOnly Property ExpandedHeight() As Integer Implements DocControl.ExpandedHeight
        Get
            ' Reads the panel's height at the time of the call.
            Return DocPanel.Height
        End Get
    End Property

    Private Sub Label3_Click(sender As Object, e As EventArgs)

    End Sub
    ''' <summary>
    ''' The three currency boxes read by SaveValues belong to this control, which receives the rate
    ''' editor here.
    ''' </summary>
    Public WriteOnly Property CurrencyControl() As CurrencyRateEditCtrl Implements DocControl.CurrencyControl
        Set(value As CurrencyRateEditCtrl)
            CurrencyChangeBottonCtrl1.CurrencyRateControl = value
        End Set
    End Property

    ''' <summary>
    ''' Wired to MouseUp. A hit on a layout group resizes the control to Hgt when that group is
    ''' expanded, or to 40 pixels otherwise, then refreshes the caption; a click outside a group
    ''' leaves group as Nothing and the exception is swallowed.
    ''' </summary>
    Private Sub DocPanel_MouseDown(sender As Object, e As MouseEventArgs) Handles DocPanel.MouseUp
        Dim group = TryCast(MainLayout.CalcHitInfo(e.Location), DevExpress.XtraLayout.HitInfo.LayoutGroupHitInfo)
        Try
            Dim group0 As DevExpress.XtraLayout.LayoutControlGroup = DirectCast(group.Item, DevExpress.XtraLayout.LayoutControlGroup)

            If group0.Expanded Then
                DocPanel.Height = Hgt - 2
                Height = Hgt
            Else
                Me.Height = 40
            End If
            DocPanel_ExpandedStateChanged(Nothing, Nothing)
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Replaced on every reload, so Fee allocations not yet saved are dropped when the account or
    ''' visitor changes.
    ''' </summary>
    Public WithEvents InvoiceList As DataTable

    ''' <summary>
    ''' Unset visitor or account is passed as 0 to the stored procedure together with this row's
    ''' detail code.
    ''' </summary>
    Public Sub GetInvoiceList()
        Dim invRd As New MySqlServer.CustomCommand("[STPGridList_InvoiceForDocRowPersonVisitor]", Nothing, CommandType.StoredProcedure, Nothing, False, False, 0)
        invRd.Parameters("DocDetailSysCode", _DocumentRow.DetailCode, "VisitorSysCode", VisitorCode, "AccountSysCode", AccountCode)

        InvoiceList = invRd.Fill
        invRd.Dispose()


    End Sub
    Public Sub InvoiceListSetting()
        GetInvoiceList()
        Grid1.DataSource = InvoiceList
        Dim colchecked As New DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit()

    End Sub

    ''' <summary>
    ''' rst is the amount minus the Fee total before this change. Ticking a row fills Fee with the
    ''' lesser of its Remain and rst: amount 1000, fees 600, Remain 700 gives rst 400, so Fee 400;
    ''' with Remain 300 Fee becomes 300. Unticking sets Fee to 0, and a Fee edit ticks the row when
    ''' nonzero and unticks it when zero.
    ''' </summary>
    Private Sub GridView1_CellValueChanging(sender As Object, e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs) Handles GridView1.CellValueChanging
        Dim rst As Decimal = AmountValue - InvoiceAmount
        If e.Column.Name = "colchecked" Then
            If e.Value Then
                If rst > GridView1.GetRowCellValue(e.RowHandle, "Remain") Then
                    GridView1.SetRowCellValue(e.RowHandle, "Fee", GridView1.GetRowCellValue(e.RowHandle, "Remain"))
                Else
                    GridView1.SetRowCellValue(e.RowHandle, "Fee", rst)
                End If
            Else
                GridView1.SetRowCellValue(e.RowHandle, "Fee", 0)
            End If
        End If
        If e.Column.Name = "colFee" Then
            If e.Value <> 0 Then
                GridView1.SetRowCellValue(e.RowHandle, "checked", 1)
            Else
                GridView1.SetRowCellValue(e.RowHandle, "checked", 0)
            End If
        End If
        TotalBox.Text = Format((AmountValue - InvoiceAmount), "c")
    End Sub

    ''' <summary>
    ''' Sums Fee over rows not marked deleted, reading DBNull as 0; deleted rows are skipped because
    ''' their values can't be read.
    ''' </summary>
    Public ReadOnly Property InvoiceAmount() As Decimal
        Get
            Dim rsult As New Decimal
            For Each dr As DataRow In InvoiceList.Rows
                If Not (dr.RowState = DataRowState.Deleted) Then
                    rsult += NullFilter(dr.Item("Fee"), 0)
                End If

            Next
            Return rsult
        End Get
    End Property

    ''' <summary>
    ''' Either lookup changing reloads and rebinds the invoice grid.
    ''' </summary>
    Private Sub VisitorCMB_EditValueChanged(sender As Object, e As EventArgs) Handles VisitorCMB.EditValueChanged, AccountsCMB.EditValueChanged
        InvoiceListSetting()
    End Sub

    Private Sub GridView1_FocusedRowChanged(sender As Object, e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles GridView1.FocusedRowChanged
        ' Keeps the unallocated remainder current as the grid focus moves.
        TotalBox.Text = Format((AmountValue - InvoiceAmount), "c")
    End Sub

    Private Sub GridView1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles GridView1.KeyPress
        ' Same refresh on key presses in the grid.
        TotalBox.Text = Format((AmountValue - InvoiceAmount), "c")
    End Sub
End Class
