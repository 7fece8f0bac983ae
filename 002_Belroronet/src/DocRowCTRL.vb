' Edits one row of a document: an account picked from a lookup combo, an in/out status, an amount,
' a comment and three currency amounts, and reports edits through the DocControl events.
' Initialize runs the setup in order: it sets view mode and row number, stores the row, copies the
' row into the editors with LoadValues, binds the account list, and then locks fields by row type
' in PrivateInitialize. SaveValues writes the editors back into the same _DocumentRow, so that
' object is the state both directions share. A collapsed panel shows a ToString summary in its
' header, and an expanded one shows the row number. Option Compare Text makes string comparisons
' such as the "Close" caption checks case-insensitive.
Option Compare Text

Public Class DocRowCTRL
    Implements DocControl
    ''' <summary>
    ''' Set in Initialize to the panel height plus 2 and returned by ExpandedHeight.
    ''' </summary>
    Public Hgt As Integer = 0
    ''' <summary>
    ''' Title of the row account's Code0 group, filled by SetDataSources. It stays Nothing until
    ''' then, so an earlier ToString has an empty prefix.
    ''' </summary>
    Public Title0 As String

    Private RowNo As Integer
    Private _DocumentRow As DocRowCls

    Private Sub SetDataSources()
        ' Lists the accounts under the row account's Code0 group. The combo shows Title and holds
        ' AccountSysCode as its EditValue. An empty table is still bound, and a message naming the
        ' group follows.
        Dim DtAcc As DataTable = AccountCls.AccountsList(_DocumentRow.Account.Code0, 0)
        AccountsCMB.Properties.DisplayMember = "Title"
        AccountsCMB.Properties.ValueMember = "AccountSysCode"
        AccountsCMB.Properties.DataSource = DtAcc
        Title0 = (New AccountUpCls(_DocumentRow.Account.Code0)).Title
        If DtAcc.Rows.Count = 0 Then
            PelvaVel.MyMsg.MyMsgBox(String.Format(My.Resources.NotAnyAccountsDefined, Title0), MsgBoxStyle.OkOnly, "", Nothing, "")
        End If
    End Sub

    Public Property AccountCode As Integer
        Get
            ' 0 means "no account" throughout: LoadValues treats it as unset and IsItValidate
            ' rejects it.
            Return PelvaVel.myTools.DataTools.NullFilter(AccountsCMB.EditValue, 0)
        End Get
        Set(value As Integer)
            ' 0 is stored as DBNull so the combo shows empty instead of looking up code 0.
            AccountsCMB.EditValue = IIf(value = 0, DBNull.Value, value)
        End Set
    End Property


    ''' <summary>
    ''' Builds the collapsed header, e.g. group title "Cash" and selected "Box 1" give "Cash : Box
    ''' 1".
    ''' </summary>
    Public Overrides Function ToString() As String Implements DocControl.ToString
        Return (String.Format("{0} : {1}", Title0, AccountsCMB.Text))
    End Function

    ''' <summary>
    ''' Amount and status are read through their properties, and the currency amounts are read
    ''' straight from the currency control's editors.
    ''' </summary>
    Public Sub SaveValues() Implements DocControl.SaveValues
        With _DocumentRow
            .AccountCode = AccountCode
            .AmountStatus = RowAmountStatus
            .Amount = AmountValue
            .Comment = CommentBox.EditValue
            .Cur1Amount = CurrencyChangeBottonCtrl1.Cur1RepBox.EditValue
            .Cur2Amount = CurrencyChangeBottonCtrl1.Cur2RepBox.EditValue
            .Cur3Amount = CurrencyChangeBottonCtrl1.Cur3RepBox.EditValue
        End With
    End Sub

    Public Sub LoadValues() Implements DocControl.LoadValues
        With _DocumentRow
            AccountCode = .AccountCode

            ' Only a Person row with no account yet tries to borrow an account from an invoice or
            ' transfer row of the same document.
            If AccountCode = 0 Then
                If DocumentRow.Type = DocRowCls.DocRowTypeCst.Person Then
                    CheckIfInvoiceAvailableInDoc()
                End If
            End If

            CommentBox.EditValue = .Comment
            ' Index 0 is AmountIn and any other index is AmountOut, the same mapping that
            ' RowAmountStatus uses.
            StatCMB.SelectedIndex = IIf(.AmountStatus = DocRowCls.AmountStatusEnum.AmountIn, 0, 1)
            AmountBox.EditValue = .Amount
            CurrencyChangeBottonCtrl1.DocRow = _DocumentRow
        End With
    End Sub

    ''' <summary>
    ''' Gathers rows of the five invoice and transfer types into one Collection, in call order. It
    ''' takes the first row (VB Collection is 1-based) and casts it to InvoiceDocRow, Transfer rows
    ''' included. Only a positive FK_AccountSysCode is applied, and a row with no owner document is
    ''' left unchanged.
    ''' </summary>
    Private Sub CheckIfInvoiceAvailableInDoc()
        Dim LclDocRowColl As New Collection
        Dim DocOwner As DocumentCls = DocumentRow.OwnerDoc
        If DocOwner Is Nothing Then Return
        Dim LclAccountSysCode As Long = 0
        DocOwner.GetSpecialDocRow(DocRowCls.DocRowTypeCst.InvoiceSell, LclDocRowColl)
        DocOwner.GetSpecialDocRow(DocRowCls.DocRowTypeCst.InvoiceFromBuy, LclDocRowColl)
        DocOwner.GetSpecialDocRow(DocRowCls.DocRowTypeCst.InvoiceFromSell, LclDocRowColl)
        DocOwner.GetSpecialDocRow(DocRowCls.DocRowTypeCst.InvoiceBuy, LclDocRowColl)
        DocOwner.GetSpecialDocRow(DocRowCls.DocRowTypeCst.Transfer, LclDocRowColl)
        If LclDocRowColl.Count > 0 Then
            Dim LclInvDocRow As InvoiceDocRow = LclDocRowColl.Item(1)
            LclAccountSysCode = LclInvDocRow.Invoice.FK_AccountSysCode
        End If
        If LclAccountSysCode > 0 Then
            AccountCode = LclAccountSysCode
        End If
    End Sub

    Public Function IsItValidate() As Boolean Implements DocControl.IsItValidate
        ' The panel is expanded first so the combo is visible when it gets focus.
        If AccountCode <= 0 Then
            IsExpanded = True
            PelvaVel.MyMsg.MyMsgBox(My.Resources.NotValidAccount, vbCritical + vbOKOnly, "", Nothing, "")
            AccountsCMB.Focus()
            Return False
        End If
        Return True
    End Function

    Private Sub AccountsCMB_EditValueChanged(sender As Object, e As EventArgs)
        RaiseEvent AccountChanged(Me)
    End Sub

    Private Sub CMB_InvalidValue(sender As Object, e As DevExpress.XtraEditors.Controls.InvalidValueExceptionEventArgs)
        ' An invalid entry clears the selection back to "no account".
        AccountCode = 0
    End Sub

    Dim _ViewMode As Boolean
    ''' <summary>
    ''' Write-only. True hides the close button and removes the combo's buttons. False only stores
    ''' the flag and restores nothing. PrivateInitialize later reads _ViewMode to expand the panel.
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
        With _DocumentRow
            ' Invoice and transfer rows lock amount, status and account.
            If .Type() = DocRowCls.DocRowTypeCst.InvoiceBuy _
                Or .Type() = DocRowCls.DocRowTypeCst.InvoiceFromBuy _
                Or .Type() = DocRowCls.DocRowTypeCst.InvoiceFromSell _
                Or .Type() = DocRowCls.DocRowTypeCst.InvoiceSell _
                Or .Type() = DocRowCls.DocRowTypeCst.Transfer Then
                AmountBox.Properties.ReadOnly = True
                StatCMB.Properties.ReadOnly = True
                AccountsCMB.Properties.ReadOnly = True
            End If

            If .Type() = DocRowCls.DocRowTypeCst.Cash Then
                ' For a Cash row, the account stays editable only when the user's policy allows
                ' multiple cash accounts.
                AccountsCMB.Properties.ReadOnly = Not CheckPolicy(UsermanagerCls.PolicyEnum.Account_Cash_MultiCash, True)
            End If
        End With

        If _ViewMode Then
            IsExpanded = True
        End If

        ' Column the lookup grid focuses on, read from settings with "Title" as the default.
        Dim LclFldName As String = PelvaVel.MySetting.SqlGetSetting("Interface.DocFormAccountCmbFocusField", "Title")

        Dim CustomizeCMB As New Customizer.GridLookUpEditCustomizer(AccountsCMB, LclFldName, True)
        CustomizeCMB.LoadLayout("DocFormAccountCMBLookupGrid")
        CustomizeCMB.SetDefaultSettings()

        ' Called directly so the header text and control size match the current expanded state.
        DocPanel_ExpandedStateChanged(Nothing, Nothing)
    End Sub

    Public Event AccountChanged(Sender As DocControl) Implements DocControl.AccountChanged
    Public Event BeforChangingSize(Sender As DocControl) Implements DocControl.BeforChangingSize
    Public Event AmountChanged(Sender As DocControl) Implements DocControl.AmountChanged
    Public Event AmountStatusChanged(Sender As DocControl) Implements DocControl.AmountStatusChanged
    Public Event CtrlRemoved(Sender As DocControl) Implements DocControl.CtrlRemoved
    Public Event CtrlSizeChanged(Sender As DocControl) Implements DocControl.CtrlSizeChanged

    Public Event BalanceMe(Sender As DocControl) Implements DocControl.BalanceMe
    Public Event FocusLost(Sender As DocControl) Implements DocControl.FocusLost

    Private Sub AmountBox_KeyPress(sender As Object, e As KeyPressEventArgs) Handles AmountBox.KeyPress

        ' "+" asks the owner to balance this row, and the character is swallowed so it never
        ' reaches the amount.
        If e.KeyChar = "+" Then
            RaiseEvent BalanceMe(Me)
            e.KeyChar = vbNullChar
        End If
    End Sub

    Public Property AmountValue As Decimal Implements DocControl.AmountValue
        Get
            Return AmountBox.EditValue
        End Get
        Set(value As Decimal)
            ' A read-only amount box ignores assignments from code as well as typing.
            If Not AmountBox.Properties.ReadOnly Then AmountBox.EditValue = value

        End Set
    End Property

    Public Property DocumentRow As DocRowCls Implements DocControl.DocumentRow
        Get
            Return _DocumentRow
        End Get
        Set(value As DocRowCls)
            _DocumentRow = value
        End Set
    End Property

    Public Property IsExpanded As Boolean Implements DocControl.IsExpanded
        Get
            Return DocPanel.Expanded
        End Get
        Set(value As Boolean)
            DocPanel.Expanded = value
        End Set
    End Property

    Public Property RowAmountStatus As DocRowCls.AmountStatusEnum Implements DocControl.RowAmountStatus
        Get
            Return IIf(StatCMB.SelectedIndex = 0, DocRowCls.AmountStatusEnum.AmountIn, DocRowCls.AmountStatusEnum.AmountOut)
        End Get
        Set(value As DocRowCls.AmountStatusEnum)
            ' Same guard as AmountValue: a locked status keeps its value.
            If Not StatCMB.Properties.ReadOnly Then
                StatCMB.SelectedIndex = IIf(value = DocRowCls.AmountStatusEnum.AmountIn, 0, 1)

            End If
        End Set
    End Property

    Public Property RowComment As String Implements DocControl.RowComment
        Get
            Return CommentBox.EditValue
        End Get
        Set(value As String)
            CommentBox.EditValue = value
        End Set
    End Property


    Private Sub DocPanel_ExpandedStateChanged(sender As Object, e As EventArgs)
        With DocPanel
            If .Expanded Then
                ' "##" prints nothing for 0 and "7" for 7.
                .Text = Format(RowNo, "##")
            Else
                .Text = ToString()
            End If

            ' The control is resized to the panel, and CtrlSizeChanged lets the container re-lay
            ' out the rows.
            ClientSize = New Size(.Width, .Height)
        End With
        RaiseEvent CtrlSizeChanged(Me)
    End Sub

    Public Property RowNumber As Integer Implements DocControl.RowNumber
        Get
            Return RowNo
        End Get
        Set(value As Integer)
            RowNo = value
            With DocPanel
                If .Expanded Then
                    .Text = Format(RowNo, "##")
                Else
                    .Text = ToString()
                End If
            End With
        End Set
    End Property

    Private Sub StatCMB_Modified(sender As Object, e As EventArgs) Handles StatCMB.EditValueChanged
        RaiseEvent AmountStatusChanged(Me)
    End Sub

    Private Sub DeleteBtn_Click(sender As Object, e As DevExpress.XtraBars.Docking2010.BaseButtonEventArgs) Handles DocPanel.CustomButtonClick
        Dim LclGroup As DevExpress.XtraLayout.LayoutControlGroup = TryCast(sender, DevExpress.XtraLayout.LayoutControlGroup)

        ' The close button is recognised only by its caption.
        If e.Button.Properties.Caption = "Close" Then
            RaiseEvent CtrlRemoved(Me)
        End If
    End Sub

    Private Sub AmountBox_Modified(sender As Object, e As EventArgs) Handles AmountBox.EditValueChanged
        RaiseEvent AmountChanged(Me)
    End Sub

    ''' <summary>
    ''' Reports the visibility of the first "Close" header button, or False when there is none. The
    ''' setter applies the value to every such button.
    ''' </summary>
    Public Property Removable As Boolean Implements DocControl.Removable
        Get
            For Each Btn As Object In DocPanel.CustomHeaderButtons
                If Btn.Properties.Caption = "Close" Then Return Btn.Properties.Visible
            Next
            Return False
        End Get
        Set(value As Boolean)
            For Each Btn As Object In DocPanel.CustomHeaderButtons
                If Btn.Properties.Caption = "Close" Then Btn.Properties.Visible = value
            Next
        End Set
    End Property

    Sub Initialize(DocRow As DocRowCls,
                          ViewModeVar As Boolean,
                          RowNo As Integer
              ) Implements DocControl.Initialize
        ' ViewMode must come before PrivateInitialize, which reads _ViewMode. DocumentRow must
        ' come before LoadValues and SetDataSources, which both dereference _DocumentRow.
        ViewMode = ViewModeVar
        RowNumber = RowNo
        DocumentRow = DocRow
        LoadValues()
        SetDataSources()
        ' A row linked to or from another row keeps its amount and status fixed.
        If _DocumentRow.LinkFrom > 0 Or _DocumentRow.LinkedTo > 0 Then
            AmountBox.Properties.ReadOnly = True
            StatCMB.Properties.ReadOnly = True
        End If

        PrivateInitialize()

        ' Person, Cash and any Code0 of 100 or more get a balance tooltip on leaving the combo,
        ' but only under the ShowInfo policy.
        Select Case DocRow.Account.Code0()
            Case AccountCls.CSTAcountCode0.Person, AccountCls.CSTAcountCode0.Cash, Is >= 100
                If CheckPolicy(UsermanagerCls.PolicyEnum.Account_ShowInfo, True) Then
                    AddHandler AccountsCMB.LostFocus, AddressOf AccountsCMB_LostFocus
                End If

        End Select

        ' Measured after PrivateInitialize so it reflects the final panel state.
        Hgt = DocPanel.Height + 2
        Height = DocPanel.Height + 2

        ' Restores the layout that DocRowCTRL_Leave saves under the key "DocRow", which every row
        ' control shares.
        FormLayout.RestoreFormLayoutFromDataBase(MainLayout, "DocRow")

    End Sub

    Private Sub DocRowCTRL_GotFocus(sender As Object, e As EventArgs) Handles Me.GotFocus
        ' A collapsed row passes focus on to the next control instead of keeping it.
        If Not IsExpanded Then
            PelvaVel.myTools.VisualTools.NextFocus(ParentForm, Me)
        End If
    End Sub

    Private Sub AccountsCMB_LostFocus(sender As Object, e As EventArgs)
        Try
            ' Shows the selected account's Remain as currency ("c") in a tooltip. Any error is
            ' swallowed so losing focus never throws.
            If AccountCode > 0 Then
                Dim AccountObj As New AccountCls(AccountsCMB.EditValue, 0, False)
                AccountsCMB.ToolTip = AccountObj.Remain().ToString("c")
                AccountsCMB.ToolTipController.ShowHint(AccountsCMB.ToolTip, AccountsCMB.ToolTipTitle, AccountsCMB, DevExpress.Utils.ToolTipLocation.LeftTop)
            End If
        Catch ex As Exception
        End Try

    End Sub

    Private Sub CommentBox_KeyDown(sender As Object, e As KeyEventArgs) Handles CommentBox.KeyDown
        ' Ctrl+Delete clears the comment in one step.
        If e.KeyCode = Keys.Delete And e.Control Then
            CommentBox.EditValue = Nothing
        End If
    End Sub

    Private Sub DocRowCTRL_Leave(sender As Object, e As EventArgs) Handles Me.Leave
        ' Saves the layout each time focus leaves, then raises FocusLost.
        FormLayout.AddFormLayoutToDataBase(MainLayout, "DocRow")
        RaiseEvent FocusLost(Me)
    End Sub

    Public ReadOnly Property ExpandedHeight As Integer Implements DocControl.ExpandedHeight
        Get
            Return Hgt
        End Get
    End Property

    Public WriteOnly Property CurrencyControl As CurrencyRateEditCtrl Implements DocControl.CurrencyControl
        Set(value As CurrencyRateEditCtrl)
            CurrencyChangeBottonCtrl1.CurrencyRateControl = value
        End Set
    End Property

    ''' <summary>
    ''' Wired to MouseUp. When the click is outside a layout group, the hit info is Nothing, and the
    ''' caught exception leaves the state unchanged. Otherwise IsExpanded follows the group's state
    ''' and the header is refreshed.
    ''' </summary>
    Private Sub DocPanel_MouseDown(sender As Object, e As MouseEventArgs) Handles DocPanel.MouseUp
        Dim LclHitInfo As DevExpress.XtraLayout.HitInfo.LayoutGroupHitInfo
        LclHitInfo = TryCast(MainLayout.CalcHitInfo(e.Location), DevExpress.XtraLayout.HitInfo.LayoutGroupHitInfo)
        Try
            Dim LayGr As DevExpress.XtraLayout.LayoutControlGroup = LclHitInfo.Item
            IsExpanded = LayGr.Expanded
            DocPanel_ExpandedStateChanged(Nothing, Nothing)
        Catch ex As Exception 'Expand button is not pressed
        End Try
    End Sub
End Class
