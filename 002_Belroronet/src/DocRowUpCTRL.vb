' Edits one document row inside a collapsible layout group. A choice in the upper lookup
' (SarFaslCmb) fills or fixes the lower account lookup (DownAccCmb), which sits alongside the
' amount, in/out status, comment and currency amounts. Initialize must run first: it stores the
' DocRowCls, fills the upper lookup, loads saved values for an existing row, locks amount and
' status on linked rows and sizes the control. SaveValues later copies the editors back into that
' same DocRowCls. Edits, removal, focus loss, resizing and a '+' key are reported through the
' DocControl events, each passing this control as sender.
Option Compare Text
Imports DevExpress.Utils
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors
Imports PelvaVel
Imports PelvaVel.myTools
Public Class DocRowUpCTRL
    Inherits XtraUserControl
    Implements DocControl
    ''' <summary>
    ''' Expanded height plus 2 pixels, captured at the end of Initialize; the header mouse-up
    ''' handler restores Height to it when the group is expanded.
    ''' </summary>
    Public Hgt As Integer = 0
    Public Title0 As String




    ''' <summary>
    ''' Shown as the group caption while expanded; the collapsed caption shows the lower account
    ''' text instead.
    ''' </summary>
    Private RowNo As Integer
    Private _DocumentRow As DocRowCls
    ''' <summary>
    ''' When set, LoadValues writes account titles as plain text, and a failed upper-lookup change
    ''' leaves the lower lookup as it is.
    ''' </summary>
    Private _ViewMode As Boolean
#Region "Props"

    ''' <summary>
    ''' Always clears the selection after swapping the list, so a caller that wants a preselected
    ''' account must set EditValue afterwards.
    ''' </summary>
    Private Sub SetDataSources(DT As DataTable)
        DownAccCmb.Properties.DataSource = DT
        DownAccCmb.EditValue = DBNull.Value
    End Sub

    ''' <summary>
    ''' Zero means no selection both ways: a null EditValue reads as 0 through NullFilter, and
    ''' setting 0 stores DBNull so the lookup shows empty.
    ''' </summary>
    Public Property AccountCode As Integer
        Get
            Return NullFilter(DownAccCmb.EditValue, 0)
        End Get
        Set(value As Integer)
            DownAccCmb.EditValue = IIf(value = 0, DBNull.Value, value)
        End Set
    End Property

    Public Property MoeinCode As Integer
        Get
            Return NullFilter(SarFaslCmb.EditValue, 0)
        End Get
        Set(value As Integer)
            SarFaslCmb.EditValue = IIf(value = 0, DBNull.Value, value)
        End Set
    End Property

    ''' <summary>
    ''' Also serves as the collapsed caption in DocPanel_ExpandedStateChanged.
    ''' </summary>
    Public Overrides Function ToString() As String Implements DocControl.ToString
        Return DownAccCmb.Text
    End Function

    ''' <summary>
    ''' Writes into the DocRowCls given to Initialize, so Initialize must run first. IsMoeinRow is
    ''' set to True on every save.
    ''' </summary>
    Public Sub SaveValues() Implements DocControl.SaveValues
        With _DocumentRow
            .AccountCode = AccountCode
            .AmountStatus = RowAmountStatus
            .Amount = AmountValue
            .Comment = CommentBox.EditValue
            .Cur1Amount = CDec(CurrencyChangeBottonCtrl1.Cur1RepBox.EditValue)
            .Cur2Amount = CDec(CurrencyChangeBottonCtrl1.Cur2RepBox.EditValue)
            .Cur3Amount = CDec(CurrencyChangeBottonCtrl1.Cur3RepBox.EditValue)
            .IsMoeinRow = True
            .MoeinAccountCode = MoeinCode
        End With
    End Sub

    ''' <summary>
    ''' Outside view mode the upper value is set first, which raises SarFaslCmb_EditValueChanged and
    ''' fills the lower list. Only then is AccountCode set, overriding any preselection that handler
    ''' made. Any status other than AmountIn selects index 1.
    ''' </summary>
    Public Sub LoadValues() Implements DocControl.LoadValues
        With _DocumentRow
            If _ViewMode Then
                DownAccCmb.Text = .Account.Title
                SarFaslCmb.Text = .Account.Title0
            Else
                SarFaslCmb.EditValue = .MoeinAccountCode
                AccountCode = .AccountCode
            End If
            CommentBox.EditValue = .Comment
            StatCMB.SelectedIndex = IIf(.AmountStatus = DocRowCls.AmountStatusEnum.AmountIn, 0, 1)
            AmountBox.EditValue = .Amount
        End With
    End Sub

    ''' <summary>
    ''' On failure it expands the row so the lookup is visible, shows NotValidAccount, then focuses
    ''' the lookup.
    ''' </summary>
    Public Function IsItValidate() As Boolean Implements DocControl.IsItValidate
        If AccountCode > 0 Then
            Return True
        Else
            IsExpanded = True
            MyMsgBox(My.Resources.NotValidAccount, MsgBoxStyle.Critical, "", Nothing, "")
            DownAccCmb.Focus()
            Return False
        End If
    End Function

    Private Sub CMB_InvalidValue(sender As Object, e As InvalidValueExceptionEventArgs)
        ' Nothing converts to 0 for Integer, so the setter stores DBNull and the lookup empties.
        AccountCode = Nothing
    End Sub

    ''' <summary>
    ''' Turning view mode on hides the Close button and the lower lookup's editor buttons; turning
    ''' it off only resets the flag.
    ''' </summary>
    Public WriteOnly Property ViewMode As Boolean Implements DocControl.ViewMode
        Set(value As Boolean)
            _ViewMode = value
            If value Then
                Removable = False
                DownAccCmb.Properties.Buttons.Clear()
            End If
        End Set
    End Property
    ''' <summary>
    ''' The lower lookup's Title/AccountSysCode members match the columns of the one-row table built
    ''' in SarFaslCmb_EditValueChanged.
    ''' </summary>
    Private Sub PrivateInitialize()
        IsExpanded = True
        DownAccCmb.Properties.DisplayMember = "Title"
        DownAccCmb.Properties.ValueMember = "AccountSysCode"
        Dim FocusField As String = SqlGetSetting("Interface.DocFormDownAccCmbFocusField", "Title", Nothing, Nothing)
        Dim Customizer As New Customizer.GridLookUpEditCustomizer(DownAccCmb, FocusField, False)
        Customizer.LoadLayout("DocFormDownAccCmbLookupGrid")
        Customizer.SetDefaultSettings()
    End Sub

#End Region

#Region "Events"


    Public Event AccountChanged(Sender As DocControl) Implements DocControl.AccountChanged
    Public Event BeforChangingSize(Sender As DocControl) Implements DocControl.BeforChangingSize
    Public Event AmountChanged(Sender As DocControl) Implements DocControl.AmountChanged
    Public Event AmountStatusChanged(Sender As DocControl) Implements DocControl.AmountStatusChanged
    Public Event CtrlRemoved(Sender As DocControl) Implements DocControl.CtrlRemoved
    Public Event CtrlSizeChanged(Sender As DocControl) Implements DocControl.CtrlSizeChanged
    Public Event BalanceMe(Sender As DocControl) Implements DocControl.BalanceMe
    Public Event FocusLost(Sender As DocControl) Implements DocControl.FocusLost

    ''' <summary>
    ''' '+' asks the host to balance this row; replacing KeyChar with the null char keeps the plus
    ''' out of the box.
    ''' </summary>
    Private Sub AmountBox_KeyPress(sender As Object, e As KeyPressEventArgs) Handles AmountBox.KeyPress
        If e.KeyChar = "+" Then
            RaiseEvent BalanceMe(Me)
            e.KeyChar = vbNullChar
        End If
    End Sub


    ''' <summary>
    ''' The setter does nothing when the box is read-only, which Initialize sets for linked rows, so
    ''' the host cannot overwrite a linked amount.
    ''' </summary>
    Public Property AmountValue As Decimal Implements DocControl.AmountValue
        Get
            Return AmountBox.Text
        End Get
        Set(value As Decimal)
            If Not AmountBox.Properties.ReadOnly Then
                AmountBox.Text = value
            End If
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
            ' Index 0 reads as AmountIn; any other index, including -1 for no selection, reads as
            ' AmountOut.
            Return IIf(StatCMB.SelectedIndex = 0, DocRowCls.AmountStatusEnum.AmountIn, DocRowCls.AmountStatusEnum.AmountOut)
        End Get
        Set(value As DocRowCls.AmountStatusEnum)
            ' Like AmountValue, ignored on a read-only (linked) row.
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

    ''' <summary>
    ''' Format with "##" gives an empty caption for row 0 and "7" for row 7. After the caption
    ''' update the client area is fitted to the group and the host is told to re-lay out rows.
    ''' </summary>
    Private Sub DocPanel_ExpandedStateChanged(sender As Object, e As EventArgs)
        Select Case DocPanel.Expanded
            Case False
                DocPanel.Text = ToString()
            Case True
                DocPanel.Text = Format(RowNo, "##")
        End Select
        ClientSize = New Size(DocPanel.Width, DocPanel.Height)
        RaiseEvent CtrlSizeChanged(Me)
    End Sub

    Public Property RowNumber As Integer Implements DocControl.RowNumber
        Get
            Return RowNo
        End Get
        Set(value As Integer)
            ' The caption is updated at once, e.g. 12 gives "12".
            RowNo = value
            DocPanel.Text = Format(value, "##")
        End Set
    End Property

    ''' <summary>
    ''' Raised on programmatic changes too, such as LoadValues setting the index.
    ''' </summary>
    Private Sub StatCMB_Modified(sender As Object, e As EventArgs) Handles StatCMB.EditValueChanged
        RaiseEvent AmountStatusChanged(Me)
    End Sub

    Private Sub DeleteBtn_Click(sender As Object, e As DevExpress.XtraBars.Docking2010.BaseButtonEventArgs) Handles DocPanel.CustomButtonClick
        Dim MyGroup As DevExpress.XtraLayout.LayoutControlGroup = TryCast(sender, DevExpress.XtraLayout.LayoutControlGroup)
        ' Only the header button captioned Close triggers removal; the host does the actual
        ' removal in response to CtrlRemoved.
        If e.Button.Properties.Caption = "Close" Then
            RaiseEvent CtrlRemoved(Me)
        End If
    End Sub

    Private Sub AmountBox_Modified(sender As Object, e As EventArgs) Handles AmountBox.EditValueChanged
        RaiseEvent AmountChanged(Me)
    End Sub
#End Region

    ''' <summary>
    ''' The Close button is found by caption, and Option Compare Text makes that match
    ''' case-insensitive. With no such button the getter returns False and the setter does nothing.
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

    ''' <summary>
    ''' The row is stored before FillUpCmb and LoadValues use it, and LoadValues runs only when
    ''' DocCode is nonzero, so a new row keeps empty editors. Read-only is applied after loading, so
    ''' saved values still reach the boxes, but later AmountValue and RowAmountStatus sets are
    ''' ignored. Height is read after PrivateInitialize, with 2 pixels added.
    ''' </summary>
    Public Sub Initialize(DocRow As DocRowCls, ViewModeVar As Boolean, RowNo As Integer) Implements DocControl.Initialize
        DocumentRow = DocRow
        RowNumber = RowNo
        FillUpCmb()
        If DocumentRow.DocCode <> 0 Then LoadValues()
        If _DocumentRow.LinkFrom > 0 Or _DocumentRow.LinkedTo > 0 Then
            AmountBox.Properties.ReadOnly = True
            StatCMB.Properties.ReadOnly = True
        End If

        PrivateInitialize()
        Hgt = (DocPanel.Height) + 2
        Height = (DocPanel.Height) + 2
    End Sub

    ''' <summary>
    ''' Lets the host prepare before the group expands or collapses.
    ''' </summary>
    Private Sub DocPanel_ExpandedStateChanging(sender As Object, e As System.ComponentModel.CancelEventArgs)
        RaiseEvent BeforChangingSize(Me)
    End Sub

    Private Sub DocRowCTRL_GotFocus(sender As Object, e As EventArgs) Handles Me.GotFocus
        ' A collapsed row hands focus to the next control, so keyboard navigation skips it.
        If Not IsExpanded Then NextFocus(ParentForm, Me)
    End Sub

    Private Sub CommentBox_KeyDown(sender As Object, e As KeyEventArgs) Handles CommentBox.KeyDown
        ' Ctrl+Delete clears the comment.
        If e.KeyCode = Keys.Delete And e.Control Then CommentBox.EditValue = Nothing
    End Sub

    ''' <summary>
    ''' The upper lookup uses AccountId as its value and is built with True as the customizer's
    ''' third argument, where the lower one uses False.
    ''' </summary>
    Private Sub FillUpCmb()

        SarFaslCmb.Properties.DataSource = LeadAccountsCls.MoeinAccountsList()
        SarFaslCmb.Properties.DisplayMember = "Title"
        SarFaslCmb.Properties.ValueMember = "AccountId"

        Dim FocusField As String = SqlGetSetting("Interface.DocFormSarfaslCmbFocusField", "Title", Nothing, Nothing)
        Dim Customizer As New Customizer.GridLookUpEditCustomizer(SarFaslCmb, FocusField, True)
        Customizer.LoadLayout("DocFormSarfaslCMBLookupGrid")
        Customizer.SetDefaultSettings()

    End Sub

    Private Sub DocRowCTRL_Leave(sender As Object, e As EventArgs) Handles Me.Leave
        RaiseEvent FocusLost(Me)
    End Sub

    ''' <summary>
    ''' Returns the current panel height, which is the expanded height only while the group is
    ''' expanded.
    ''' </summary>
    Public ReadOnly Property ExpandedHeight As Integer Implements DocControl.ExpandedHeight
        Get
            Return DocPanel.Height
        End Get
    End Property

    ''' <summary>
    ''' Shows the selected account's remaining balance as a currency-formatted hint. Any exception
    ''' from loading the account or showing the hint is discarded, and no hint appears.
    ''' </summary>
    Private Sub DownAccCmb_LostFocus(sender As Object, e As EventArgs) Handles DownAccCmb.LostFocus
        Try
            If AccountCode > 0 Then
                Dim MyAccount As New AccountCls(CInt(DownAccCmb.EditValue), 0, False)
                DownAccCmb.ToolTip = MyAccount.Remain().ToString("c")
                DownAccCmb.ToolTipController.ShowHint(DownAccCmb.ToolTip, DownAccCmb.ToolTipTitle, DownAccCmb, ToolTipLocation.TopRight)
            End If
        Catch ex As Exception

        End Try


    End Sub

    ''' <summary>
    ''' Rebuilds the lower lookup from the chosen upper account, showing a wait cursor that Finally
    ''' always restores.
    ''' </summary>
    Private Sub SarFaslCmb_EditValueChanged(sender As Object, e As EventArgs) Handles SarFaslCmb.EditValueChanged


        MouseCursor.MouseWait(Nothing)

        Try
            ' EditValue is late-bound here. If it is DBNull or "", the comparison throws and lands
            ' in the Catch, which clears DownAccCmb's list and value and enables it again.
            If SarFaslCmb.EditValue > 0 Then

                Dim MoeinAccount As New LeadAccountsCls(SarFaslCmb.EditValue)
                ' In this branch the lower lookup stays editable. Its list is filtered by
                ' AccountSysCode0 when that is positive, else loaded with 0, and a positive
                ' AccountSysCode preselects that account.
                If MoeinAccount.HasTafsilAccount Then

                    DownAccCmb.Enabled = True
                    If MoeinAccount.AccountSysCode0 > 0 Then
                        SetDataSources(AccountCls.AccountsList(NullFilter(MoeinAccount.AccountSysCode0, 0), 0))
                    Else
                        SetDataSources(AccountCls.AccountsList(0, 0))
                    End If

                    If MoeinAccount.AccountSysCode > 0 Then DownAccCmb.EditValue = MoeinAccount.AccountSysCode
                Else

                    ' If AccountSysCode is not positive here, the lower lookup keeps its previous
                    ' list and value.
                    If MoeinAccount.AccountSysCode > 0 Then

                        ' A single-row table holding only the fixed account, selected and disabled
                        ' so the user cannot pick another one.
                        Dim MyTable As New DataTable
                        MyTable.Columns.Add("AccountSysCode")
                        MyTable.Columns.Add("Title")
                        Dim MyNewRow As DataRow = MyTable.NewRow()
                        Dim TafsilAcc As New AccountCls(MoeinAccount.AccountSysCode, 0, False)
                        MyNewRow("AccountSysCode") = TafsilAcc.AccountCode
                        MyNewRow("Title") = TafsilAcc.Title
                        MyTable.Rows.Add(MyNewRow)

                        SetDataSources(MyTable)
                        DownAccCmb.EditValue = TafsilAcc.AccountCode
                        DownAccCmb.Enabled = False

                    End If

                End If
            End If
        Catch ex As Exception
            ' In view mode the lower lookup keeps the title text that LoadValues wrote.
            If Not _ViewMode Then
                SetDataSources(Nothing)
                DownAccCmb.Enabled = True
            End If
        Finally
            MouseCursor.MouseUnWait(Nothing)
        End Try

    End Sub

    ''' <summary>
    ''' Passes the rate control to the embedded currency control, whose three boxes SaveValues
    ''' reads.
    ''' </summary>
    Public WriteOnly Property CurrencyControl As CurrencyRateEditCtrl Implements DocControl.CurrencyControl
        Set(value As CurrencyRateEditCtrl)
            CurrencyChangeBottonCtrl1.CurrencyRateControl = value
        End Set
    End Property

    ''' <summary>
    ''' Runs on MouseUp. Height becomes Hgt when the group under the pointer is expanded, otherwise
    ''' 40, then the caption and size update runs again. A point outside any group gives a Nothing
    ''' hitinfo, and the exception goes to the empty Catch, leaving the size unchanged.
    ''' </summary>
    Private Sub DocPanel_MouseDown(sender As Object, e As MouseEventArgs) Handles DocPanel.MouseUp
        Dim hitinfo As DevExpress.XtraLayout.HitInfo.LayoutGroupHitInfo = TryCast(MainLayout.CalcHitInfo(e.Location), DevExpress.XtraLayout.HitInfo.LayoutGroupHitInfo)
        Try

            Dim Panel As DevExpress.XtraLayout.LayoutControlGroup = hitinfo.Item

            If Panel.Expanded Then Height = Hgt Else Height = 40
            DocPanel_ExpandedStateChanged(Nothing, Nothing)

        Catch ex As Exception

        End Try
    End Sub

End Class
