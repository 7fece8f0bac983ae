' Edits one bank line of a document. Initialize sets the view mode, row number and backing row,
' then loads the row into the editors and binds the bank list. It makes amount and direction
' read-only when the row is linked. Edits reach the row only through SaveValues, which casts it to
' BankDocRow. Amount, direction, size, focus and removal changes are raised as events for the
' host. The panel layout is restored under the key "BankDocRow" on init and saved under it
' whenever focus leaves the control.
Option Compare Text
Imports System.ComponentModel
Imports PelvaVel
Imports PelvaVel.myTools
Imports DevExpress.XtraBars.Docking2010
Imports DevExpress.XtraEditors.ButtonPanel
Imports DevExpress.XtraLayout
Imports DevExpress.XtraLayout.HitInfo
Imports DevExpress.XtraEditors.ButtonsPanelControl
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.Utils

Public Class BankDocRowCTRL

    Implements DocControl
    ''' <summary>
    ''' Expanded height, recorded in Initialize as the panel height plus 2; ExpandedHeight returns
    ''' it and the mouse handler restores it.
    ''' </summary>
    Public Hgt As Integer = 0
    Public Title0 As String

    Private RowNo As Integer
    Private _DocumentRow As DocRowCls
    ''' <summary>
    ''' In view mode SetDataSources skips the empty-list warning and the default bank selection.
    ''' </summary>
    Private _ViewMode As Boolean

    ''' <summary>
    ''' Runs after LoadValues, so the first bank is preselected only when the loaded row had no
    ''' account (code 0).
    ''' </summary>
    Private Sub SetDataSources()
        Dim mydat As DataTable
        mydat = BankAccount.BankNameList
        BanksNameCMB.Properties.DataSource = BankAccount.BankNameList
        If Not _ViewMode Then
            If mydat.Rows.Count = 0 Then
                MyMsgBox(String.Format(My.Resources.NotAnyAccountsDefined, (New AccountUpCls(AccountCls.CSTAcountCode0.Bank).Title)), MsgBoxStyle.OkOnly, "", Nothing, "")
            Else
                If AccountCode = 0 Then BanksNameCMB.ItemIndex = 0
            End If
        End If

    End Sub

    ''' <summary>
    ''' Zero means no account: the getter turns an empty EditValue into 0 through NullFilter, and
    ''' the setter stores DBNull for 0 so the combo shows blank.
    ''' </summary>
    Public Property AccountCode As Integer
        Get
            Return NullFilter(BanksNameCMB.EditValue, 0)
        End Get
        Set(value As Integer)
            BanksNameCMB.EditValue = IIf(value = 0, DBNull.Value, value)
        End Set
    End Property

    ''' <summary>
    ''' Used as the panel caption while the row is collapsed.
    ''' </summary>
    Public Overrides Function ToString() As String Implements DocControl.ToString
        Return BanksNameCMB.Text
    End Function

    ''' <summary>
    ''' The row must be a BankDocRow or the cast throws; the three currency amounts come from the
    ''' currency button control and are not reloaded by LoadValues.
    ''' </summary>
    Public Sub SaveValues() Implements DocControl.SaveValues
        With CType(_DocumentRow, BankDocRow)
            .AccountCode = AccountCode
            .AmountStatus = RowAmountStatus
            .Amount = AmountValue
            .Comment = CommentBox.EditValue
            .Number = NumberBox.EditValue
            .Cur1Amount = CurrencyChangeBottonCtrl1.Cur1RepBox.EditValue
            .Cur2Amount = CurrencyChangeBottonCtrl1.Cur2RepBox.EditValue
            .Cur3Amount = CurrencyChangeBottonCtrl1.Cur3RepBox.EditValue
        End With
    End Sub

    ''' <summary>
    ''' Direction maps AmountIn to index 0 and every other status to index 1.
    ''' </summary>
    Public Sub LoadValues() Implements DocControl.LoadValues
        With CType(_DocumentRow, BankDocRow)
            AccountCode = .AccountCode
            NumberBox.EditValue = .Number
            CommentBox.EditValue = .Comment
            StatCMB.SelectedIndex = CInt(IIf(.AmountStatus = DocRowCls.AmountStatusEnum.AmountIn, 0, 1))
            AmountBox.EditValue = .Amount
        End With
    End Sub
    ''' <summary>
    ''' The panel is expanded first so the combo is visible when it takes focus after the message.
    ''' </summary>
    Public Function IsItValidate() As Boolean Implements DocControl.IsItValidate
        If Not (AccountCode > 0) Then
            Me.IsExpanded = True
            MyMsgBox(My.Resources.NotValidAccount, MsgBoxStyle.Critical, "", Nothing, "")
            BanksNameCMB.Focus()
            Return False
        Else
            Return True
        End If
    End Function

    ''' <summary>
    ''' Text that matches no bank clears the account to 0, so IsItValidate rejects the row later.
    ''' </summary>
    Private Sub CMB_InvalidValue(sender As Object, e As InvalidValueExceptionEventArgs) Handles BanksNameCMB.InvalidValue
        AccountCode = 0
    End Sub

    ''' <summary>
    ''' True hides the Close button and strips the combo's buttons; setting False only records the
    ''' flag and restores neither.
    ''' </summary>
    Public WriteOnly Property ViewMode As Boolean Implements DocControl.ViewMode
        Set(value As Boolean)
            _ViewMode = value
            If value Then
                Me.Removable = False
                BanksNameCMB.Properties.Buttons.Clear()
            End If
        End Set
    End Property


    Private Sub PrivateInitialize()
        Me.IsExpanded = True
    End Sub
    Public Event AccountChanged As DocControl.AccountChangedEventHandler Implements DocControl.AccountChanged
    Public Event AmountChanged As DocControl.AmountChangedEventHandler Implements DocControl.AmountChanged
    Public Event BeforChangingSize As DocControl.BeforChangingSizeEventHandler Implements DocControl.BeforChangingSize
    Public Event AmountStatusChanged As DocControl.AmountStatusChangedEventHandler Implements DocControl.AmountStatusChanged
    Public Event CtrlRemoved As DocControl.CtrlRemovedEventHandler Implements DocControl.CtrlRemoved
    Public Event CtrlSizeChanged As DocControl.CtrlSizeChangedEventHandler Implements DocControl.CtrlSizeChanged
    Public Event BalanceMe As DocControl.BalanceMeEventHandler Implements DocControl.BalanceMe
    Public Event FocusLost As DocControl.FocusLostEventHandler Implements DocControl.FocusLost

    ''' <summary>
    ''' '+' asks the host to balance this row, and Chr(0) keeps the sign out of the amount text.
    ''' </summary>
    Private Sub AmountBox_KeyPress(sender As Object, e As KeyPressEventArgs) Handles AmountBox.KeyPress
        If e.KeyChar = "+" Then
            RaiseEvent BalanceMe(Me)
            e.KeyChar = Chr(0)
        End If
    End Sub
    ''' <summary>
    ''' The setter is ignored while the box is read-only, so the host cannot overwrite a linked
    ''' row's amount.
    ''' </summary>
    Public Property AmountValue As Decimal Implements DocControl.AmountValue
        Get
            Return AmountBox.EditValue
        End Get
        Set(value As Decimal)
            If Not AmountBox.Properties.ReadOnly Then AmountBox.EditValue = value
        End Set
    End Property

    Public Property DocumentRow() As DocRowCls Implements DocControl.DocumentRow
        Get
            Return _DocumentRow
        End Get
        Set(ByVal value As DocRowCls)
            _DocumentRow = value

        End Set
    End Property

    Public Property IsExpanded As Boolean Implements DocControl.IsExpanded
        Get
            Return DocPanel.Expanded
        End Get
        Set(ByVal value As Boolean)
            DocPanel.Expanded = value
        End Set
    End Property

    ''' <summary>
    ''' Index 0 reads as AmountIn; any other index, including -1 with nothing selected, reads as
    ''' AmountOut.
    ''' </summary>
    Public Property RowAmountStatus As DocRowCls.AmountStatusEnum Implements DocControl.RowAmountStatus
        Get
            Return IIf(StatCMB.SelectedIndex = 0, DocRowCls.AmountStatusEnum.AmountIn, DocRowCls.AmountStatusEnum.AmountOut)
        End Get
        Set(ByVal value As DocRowCls.AmountStatusEnum)
            If Not StatCMB.Properties.ReadOnly Then StatCMB.SelectedIndex = CInt(IIf(value = DocRowCls.AmountStatusEnum.AmountIn, 0, 1))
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
    ''' Has no Handles clause and is called from the mouse handler. The caption is the row number
    ''' when expanded, or the bank name when collapsed. The control is then resized to the panel and
    ''' the host is told through CtrlSizeChanged.
    ''' </summary>
    Private Sub DocPanel_ExpandedStateChanged(sender As Object, e As EventArgs)

        Select Case DocPanel.Expanded
            Case True
                DocPanel.Text = Format(RowNo, "##")
            Case False
                DocPanel.Text = ToString()
        End Select
        Me.ClientSize = New System.Drawing.Size(DocPanel.Width, DocPanel.Height)
        RaiseEvent CtrlSizeChanged(Me)

    End Sub
    ''' <summary>
    ''' The caption uses the "##" format, so 3 shows as "3" and 0 shows an empty caption, since no
    ''' digit is required.
    ''' </summary>
    Public Property RowNumber As Integer Implements DocControl.RowNumber
        Get
            Return RowNo
        End Get
        Set(ByVal value As Integer)
            RowNo = value
            DocPanel.Text = Format(value, "##")
        End Set
    End Property

    ''' <summary>
    ''' EditValueChanged also fires on programmatic changes, such as those from LoadValues.
    ''' </summary>
    Private Sub StatCMB_Modified(sender As Object, e As EventArgs) Handles StatCMB.EditValueChanged
        RaiseEvent AmountStatusChanged(Me)
    End Sub

    ''' <summary>
    ''' Only the header button captioned "Close" removes the row; other custom buttons do nothing
    ''' here.
    ''' </summary>
    Private Sub DeleteBtn_Click(sender As Object, e As BaseButtonEventArgs) Handles DocPanel.CustomButtonClick
        Dim senderGroup As LayoutControlGroup
        senderGroup = TryCast(sender, LayoutControlGroup)
        If e.Button.Properties.Caption = "Close" Then RaiseEvent CtrlRemoved(Me)
    End Sub

    Private Sub AmountBox_Modified(sender As Object, e As EventArgs) Handles AmountBox.EditValueChanged
        RaiseEvent AmountChanged(Me)
    End Sub
    ''' <summary>
    ''' Finds the header button by caption through late binding; Option Compare Text makes the match
    ''' case-insensitive. The getter returns False when no such button exists.
    ''' </summary>
    Public Property Removable As Boolean Implements DocControl.Removable
        Get
            For Each Btn As Object In DocPanel.CustomHeaderButtons
                If Btn.Properties.Caption = "Close" Then Return Btn.Properties.Visible
            Next
            Return False
        End Get
        Set(ByVal value As Boolean)
            For Each Btn As Object In DocPanel.CustomHeaderButtons
                If Btn.Properties.Caption = "Close" Then Btn.Properties.Visible = value
            Next
        End Set
    End Property

    ''' <summary>
    ''' Order matters: ViewMode before SetDataSources so it sees the flag, and DocumentRow before
    ''' LoadValues. LoadValues runs before SetDataSources so a loaded account is not replaced by the
    ''' default bank. A positive LinkFrom or LinkedTo locks amount and direction.
    ''' </summary>
    Public Sub Initialize(DocRow As DocRowCls, ViewModeVar As Boolean, RowNo As Integer) Implements DocControl.Initialize
        Me.ViewMode = ViewModeVar
        Me.RowNumber = RowNo
        Me.DocumentRow = DocRow
        LoadValues()
        SetDataSources()
        If _DocumentRow.LinkFrom > 0 Or _DocumentRow.LinkedTo > 0 Then
            AmountBox.Properties.ReadOnly = True
            StatCMB.Properties.ReadOnly = True
        End If
        PrivateInitialize()
        ' The balance tooltip is wired only when the user's policy allows account info.
        If PublicTools.CheckPolicy(UsermanagerCls.PolicyEnum.Account_ShowInfo, True) Then AddHandler BanksNameCMB.LostFocus, AddressOf AccountsCMB_LostFocus
        ' Height is recorded before the stored layout is restored, so Hgt reflects the designed
        ' panel height.
        Hgt = DocPanel.Height + 2
        Me.Height = DocPanel.Height + 2
        FormLayout.RestoreFormLayoutFromDataBase(MainLayout, "BankDocRow")
    End Sub

    Private Sub DocPanel_ExpandedStateChanging(sender As Object, e As CancelEventArgs)
        RaiseEvent BeforChangingSize(Me)
    End Sub

    ''' <summary>
    ''' A collapsed row passes focus on to the next control.
    ''' </summary>
    Private Sub DocRowCTRL_GotFocus(sender As Object, e As EventArgs) Handles Me.GotFocus
        If Not Me.IsExpanded Then NextFocus(Me.ParentForm, Me)
    End Sub

    ''' <summary>
    ''' On leaving the combo with an account set, the account's remaining balance is shown as a
    ''' currency tooltip at the top right. Any exception leaves the tooltip as it was.
    ''' </summary>
    Private Sub AccountsCMB_LostFocus(sender As Object, e As EventArgs)
        Try
            If AccountCode > 0 Then
                Dim Bank As New AccountCls(BanksNameCMB.EditValue, 0, False)
                BanksNameCMB.ToolTip = Bank.Remain.ToString("c")
                BanksNameCMB.ToolTipController.ShowHint(BanksNameCMB.ToolTip, BanksNameCMB.ToolTipTitle, BanksNameCMB, DevExpress.Utils.ToolTipLocation.TopRight)
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Ctrl+Delete clears the comment.
    ''' </summary>
    Private Sub CommentBox_KeyDown(sender As Object, e As KeyEventArgs) Handles CommentBox.KeyDown
        If e.KeyCode = Keys.Delete And e.Control Then CommentBox.EditValue = Nothing
    End Sub

    ''' <summary>
    ''' The layout is saved under the same key Initialize restores from, before the host hears
    ''' FocusLost.
    ''' </summary>
    Private Sub DocRowCTRL_Leave(sender As Object, e As EventArgs) Handles Me.Leave
        FormLayout.AddFormLayoutToDataBase(MainLayout, "BankDocRow")
        RaiseEvent FocusLost(Me)
    End Sub

    Public ReadOnly Property ExpandedHeight As Integer Implements DocControl.ExpandedHeight
        Get
            Return Hgt
        End Get
    End Property

    ''' <summary>
    ''' Passes the rate editor straight to the currency button control.
    ''' </summary>
    Public WriteOnly Property CurrencyControl As CurrencyRateEditCtrl Implements DocControl.CurrencyControl
        Set(value As CurrencyRateEditCtrl)
            Me.CurrencyChangeBottonCtrl1.CurrencyRateControl = value
        End Set
    End Property

    ''' <summary>
    ''' Handles MouseUp despite its name. A click outside a layout group gives no hit info, and the
    ''' resulting exception is swallowed, so nothing changes. An expanded group sets the height to
    ''' Hgt and a collapsed one to 40; the caption and client size are then refreshed.
    ''' </summary>
    Private Sub DocPanel_MouseDown(sender As Object, e As MouseEventArgs) Handles DocPanel.MouseUp
        Dim hi As LayoutGroupHitInfo = TryCast(MainLayout.CalcHitInfo(e.Location), LayoutGroupHitInfo)
        Dim dp As LayoutControlGroup

        Try
            dp = hi.Item
            If dp.Expanded Then
                Me.Height = Hgt
            Else
                Me.Height = 40
            End If
            DocPanel_ExpandedStateChanged(Nothing, Nothing)
        Catch ex As Exception
        End Try
    End Sub
End Class
