' Provides one row of a check-return document: the user picks a received check, and the row shows
' that check's amount, a status and a comment. The host form calls Initialize, which sets view
' mode, row number and DocumentRow. It then loads the row's values and binds the check list before
' locking the amount, status and check combo. SaveValues writes the chosen check, comment and
' three currency amounts back to the same CheckInOutBackDocRow. Changes are reported to the host
' through the DocControl events (amount, status, size, removal, focus, balance request). Option
' Compare Text makes the "Close" caption tests below case-insensitive.
Option Compare Text

Imports PelvaVel
Imports PelvaVel.myTools.DataTools
Imports PelvaVel.myTools.VisualTools

Public Class CheckInOUTRtnDocRowCTRL
    Implements DocControl

    Public Event AccountChanged(sender As DocControl) Implements DocControl.AccountChanged
    Public Event BeforChangingSize(sender As DocControl) Implements DocControl.BeforChangingSize
    Public Event AmountChanged(sender As DocControl) Implements DocControl.AmountChanged
    Public Event AmountStatusChanged(sender As DocControl) Implements DocControl.AmountStatusChanged
    Public Event CtrlRemoved(sender As DocControl) Implements DocControl.CtrlRemoved
    Public Event CtrlSizeChanged(sender As DocControl) Implements DocControl.CtrlSizeChanged
    Public Event BalanceMe(sender As DocControl) Implements DocControl.BalanceMe
    Public Event FocusLost(sender As DocControl) Implements DocControl.FocusLost
    ''' <summary>
    ''' Expanded height captured in Initialize; the MouseUp handler restores it when the panel
    ''' reopens.
    ''' </summary>
    Public Hgt As Integer = 0
    Private RowNo As Integer
    Private ComboCustomize
    ''' <summary>
    ''' Keeps AmountBox in step with the chosen check. For example, choosing a check worth 500 shows
    ''' 500. Clearing the choice, or a CheckInDocRow lookup that throws, shows 0.
    ''' </summary>
    Private Sub CheckCmb_EditValueChanged(sender As Object, e As EventArgs) Handles CheckCmb.EditValueChanged
        If CheckCode = 0 Then
            AmountBox.EditValue = 0
        Else
            Try
                Dim Chck As New CheckInDocRow(CheckCode)
                AmountBox.EditValue = Chck.Amount
            Catch ex As Exception
                AmountBox.EditValue = 0
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Both branches bind DisplayMember and ValueMember the same way, so CheckCode always reads the
    ''' DetailCode column. Only view mode warns the user when the returned list is empty.
    ''' </summary>
    Private Sub SetDataSources()
        If _ViewMode Then
            Dim Chck As DataTable = CheckInDocRow.CheckListForOut(CheckCode, True)
            CheckCmb.Properties.DataSource = Chck
            If Chck.Rows.Count = 0 Then
                MyMsg.MyMsgBox(My.Resources.NotAnyCheckForOut, MsgBoxStyle.OkOnly, "", Nothing, "")
            End If
        Else
            Try
            Catch ex As Exception

            End Try
            CheckCmb.Properties.DataSource = CheckInDocRow.CheckListForOut(CheckCode, False)
        End If
        CheckCmb.Properties.DisplayMember = "CheckSummary"
        CheckCmb.Properties.ValueMember = "DetailCode"
        ' The lookup grid's focus field comes from a general setting and falls back to "Title".
        ' The saved layout is then applied to the combo.
        Dim SelectedField = CStr(MySetting.SqlGetSetting("Interface.DocFormCheckCmbFocusField", "Title", MySetting.SettingType.General, Nothing))
        Dim ViewCustmize = New Customizer.GridLookUpEditCustomizer(Me.CheckCmb, SelectedField, True)
        ViewCustmize.LoadLayout("DocFormCheckCmbLookupGrid")
        ViewCustmize.SetDefaultSettings()

    End Sub

    ''' <summary>
    ''' Zero and empty are treated as the same value. Setting 0 stores DBNull so the combo shows
    ''' blank, and reading a blank combo gives 0 through NullFilter.
    ''' </summary>
    Public Property CheckCode As Integer
        Get
            Return NullFilter(CheckCmb.EditValue, 0)
        End Get
        Set(value As Integer)
            CheckCmb.EditValue = IIf(value = 0, DBNull.Value, value)
        End Set
    End Property
    Public Overrides Function ToString() As String Implements DocControl.ToString
        Return CheckCmb.Text
    End Function
    ''' <summary>
    ''' Needs DocumentRow to be a CheckInOutBackDocRow, otherwise the CType cast throws. The check
    ''' is rebuilt from the current CheckCode, and the amounts are read from the currency control's
    ''' three boxes.
    ''' </summary>
    Public Sub SaveValues() Implements DocControl.SaveValues
        With CType(_DocumentRow, CheckInOutBackDocRow)
            .CheckIn = New CheckInDocRow(CheckCode)
            .Comment = CommentBox.EditValue
            .Cur1Amount = CurrencyChangeBottonCtrl1.Cur1RepBox.EditValue
            .Cur2Amount = CurrencyChangeBottonCtrl1.Cur2RepBox.EditValue
            .Cur3Amount = CurrencyChangeBottonCtrl1.Cur3RepBox.EditValue
        End With
    End Sub
    ''' <summary>
    ''' Assigning CheckCode fires CheckCmb_EditValueChanged, which fills AmountBox. Any status other
    ''' than AmountIn maps to index 1.
    ''' </summary>
    Public Sub LoadValues() Implements DocControl.LoadValues
        With CType(_DocumentRow, CheckInOutBackDocRow)
            CheckCode = .LinkRtnMain
            CommentBox.EditValue = .Comment
            StatCMB.SelectedIndex = IIf(.AmountStatus = DocRowCls.AmountStatusEnum.AmountIn, 0, 1)
        End With
    End Sub
    ''' <summary>
    ''' A row is valid only when a check is chosen. On failure the panel is expanded first so the
    ''' focused combo is visible.
    ''' </summary>
    Public Function IsItValidate() As Boolean Implements DocControl.IsItValidate
        If CheckCode <= 0 Then
            Me.IsExpanded = True
            MyMsg.MyMsgBox(My.Resources.NotValidAccount, MsgBoxStyle.Critical, "", Nothing, "")
            CheckCmb.Focus()
            Return False
        End If
        Return True
    End Function

    Private Sub CMB_InvalidValue(sender As Object, e As DevExpress.XtraEditors.Controls.InvalidValueExceptionEventArgs)
        CheckCode = 0
    End Sub
    Dim _ViewMode As Boolean
    ''' <summary>
    ''' Only true has an effect: the Close button is hidden and the combo's buttons are removed.
    ''' SetDataSources reads the stored flag, so this must be set before it, as Initialize does.
    ''' </summary>
    Public WriteOnly Property ViewMode As Boolean Implements DocControl.ViewMode
        Set(ByVal value As Boolean)
            _ViewMode = value
            If value Then
                Me.Removable = False
                CheckCmb.Properties.Buttons.Clear()
            Else
            End If
        End Set
    End Property
    ''' <summary>
    ''' Rows that already have a check start collapsed, and empty rows start open for input.
    ''' </summary>
    Private Sub PrivateInitialize()
        If CheckCode > 0 Then
            Me.IsExpanded = False
        Else
            Me.IsExpanded = True
        End If
    End Sub

    ''' <summary>
    ''' Typing "+" asks the host to balance this row. Chr(0) keeps the character out of the box.
    ''' </summary>
    Private Sub AmountBox_KeyPress(sender As Object, e As KeyPressEventArgs) Handles AmountBox.KeyPress
        If e.KeyChar = "+" Then
            RaiseEvent BalanceMe(Me)
            e.KeyChar = Chr(0)
        End If
    End Sub

    Public Property AmountValue As Decimal Implements DocControl.AmountValue
        Get
            ' CDec throws if the box text is empty or not numeric.
            Return CDec(AmountBox.Text)
        End Get
        Set(ByVal value As Decimal)
            ' Initialize makes AmountBox read-only, so after that this setter does nothing.
            If Not AmountBox.Properties.ReadOnly Then AmountBox.Text = value
        End Set
    End Property

    Private _DocumentRow As DocRowCls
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
        Set(value As Boolean)
            DocPanel.Expanded = value
        End Set
    End Property
    Public Property RowAmountStatus As DocRowCls.AmountStatusEnum Implements DocControl.RowAmountStatus
        Get
            ' Index 0 means AmountIn, and any other index, including -1 for no selection, means
            ' AmountOut.
            Return CType(IIf(StatCMB.SelectedIndex = 0, DocRowCls.AmountStatusEnum.AmountIn, DocRowCls.AmountStatusEnum.AmountOut), DocRowCls.AmountStatusEnum)
        End Get
        Set(value As DocRowCls.AmountStatusEnum)
            If Not StatCMB.Properties.ReadOnly Then StatCMB.SelectedIndex = IIf(value = DocRowCls.AmountStatusEnum.AmountIn, 0, 1)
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
    ''' A collapsed panel shows the check text as its caption, and an expanded one shows the row
    ''' number (row 12 shows "12"). The control is resized to the panel and the host is told.
    ''' </summary>
    Private Sub DocPanel_ExpandedStateChanged(sender As Object, e As EventArgs)
        Const expanded As Boolean = True
        Select Case DocPanel.Expanded
            Case Not expanded
                DocPanel.Text = ToString()
            Case expanded
                DocPanel.Text = Format(RowNo, "##")
        End Select
        Me.ClientSize = New Size(DocPanel.Width, DocPanel.Height)
        RaiseEvent CtrlSizeChanged(Me)
    End Sub

    Public Property RowNumber As Integer Implements DocControl.RowNumber
        Set(value As Integer)
            RowNo = value
            DocPanel.Text = Format(value, "##")
        End Set
        Get
            Return RowNo
        End Get
    End Property

    Private Sub StatCMB_Modified(sender As Object, e As EventArgs) Handles StatCMB.EditValueChanged
        RaiseEvent AmountStatusChanged(Me)
    End Sub

    ''' <summary>
    ''' Only the button captioned "Close" removes the row. The host handles the removal through
    ''' CtrlRemoved.
    ''' </summary>
    Private Sub DeleteBtn_Click(sender As Object, e As DevExpress.XtraBars.Docking2010.BaseButtonEventArgs) Handles DocPanel.CustomButtonClick
        Dim panel = TryCast(sender, DevExpress.XtraLayout.LayoutControlGroup)
        If e.Button.Properties.Caption = "Close" Then RaiseEvent CtrlRemoved(Me)
    End Sub
    Private Sub AmountBox_Modified(sender As Object, e As EventArgs) Handles AmountBox.EditValueChanged
        RaiseEvent AmountChanged(Me)
    End Sub

    ''' <summary>
    ''' Reports the visibility of the first "Close" header button, or False when there is none. The
    ''' setter changes every "Close" button.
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
    ''' Order matters: ViewMode must precede SetDataSources, and LoadValues sets CheckCode before
    ''' the list is bound. The editors are locked afterwards, so the row is read-only in either
    ''' mode.
    ''' </summary>
    Public Sub Initialize(DocRow As DocRowCls, ViewModeVar As Boolean, RowNo As Integer) Implements DocControl.Initialize
        ViewMode = ViewModeVar
        RowNumber = RowNo
        DocumentRow = DocRow
        LoadValues()
        SetDataSources()
        AmountBox.Properties.ReadOnly = True
        StatCMB.Properties.ReadOnly = True
        CheckCmb.Enabled = False
        ' Height is recorded while the panel is still in its designer state, before
        ' PrivateInitialize may collapse it.
        Hgt = DocPanel.Height + 2
        PrivateInitialize()
        Me.Height = DocPanel.Height + 2
    End Sub

    ''' <summary>
    ''' Lets the host act before the panel's size changes.
    ''' </summary>
    Private Sub DocPanel_ExpandedStateChanging(sender As Object, e As System.ComponentModel.CancelEventArgs)
        RaiseEvent BeforChangingSize(Me)
    End Sub

    ''' <summary>
    ''' A collapsed row passes focus on through NextFocus instead of keeping it.
    ''' </summary>
    Private Sub DocRowCTRL_GotFocus(sender As Object, e As EventArgs) Handles Me.GotFocus
        If Not Me.IsExpanded Then
            NextFocus(Me.ParentForm, Me)
        End If
    End Sub

    Private Sub CommentBox_KeyDown(sender As Object, e As KeyEventArgs) Handles CommentBox.KeyDown
        ' Ctrl+Delete clears the comment.
        If e.KeyCode = Keys.Delete And e.Control Then
            CommentBox.EditValue = Nothing
        End If
    End Sub

    Private Sub CheckInOUTDocRowCTRL_HandleDestroyed(sender As Object, e As EventArgs) Handles Me.HandleDestroyed
        Try
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Tells the host when focus leaves the row, for example to recheck totals.
    ''' </summary>
    Private Sub DocRowCTRL_Leave(sender As Object, e As EventArgs) Handles MyBase.Leave
        RaiseEvent FocusLost(Me)
    End Sub

    ''' <summary>
    ''' Returns the panel's current height, which is smaller while the panel is collapsed.
    ''' </summary>
    Public ReadOnly Property ExpandedHeight As Integer Implements DocControl.ExpandedHeight
        Get
            Return DocPanel.Height
        End Get
    End Property

    Private Sub جستجوبراساسستونToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles جستجوبراساسستونToolStripMenuItem.Click
    End Sub

    Private Sub جستجوبراساسمحتواToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles جستجوبراساسمحتواToolStripMenuItem.Click

    End Sub

    ''' <summary>
    ''' Passes the shared rate control to the currency buttons that supply the three amounts saved
    ''' in SaveValues.
    ''' </summary>
    Public WriteOnly Property CurrencyControl As CurrencyRateEditCtrl Implements DocControl.CurrencyControl
        Set(ByVal value As CurrencyRateEditCtrl)
            Me.CurrencyChangeBottonCtrl1.CurrencyRateControl = value
        End Set
    End Property

    ''' <summary>
    ''' Runs on mouse release over the panel. If the hit is not a layout group, HitInf is Nothing
    ''' and the resulting exception is swallowed. An expanded group restores Hgt, and a collapsed
    ''' one uses a fixed 40 pixels. The caption and size are then refreshed through
    ''' DocPanel_ExpandedStateChanged.
    ''' </summary>
    Private Sub DocPanel_MouseDown(sender As Object, e As MouseEventArgs) Handles DocPanel.MouseUp
        Dim HitInf As DevExpress.XtraLayout.HitInfo.LayoutGroupHitInfo
        HitInf = TryCast(MainLayout.CalcHitInfo(e.Location), DevExpress.XtraLayout.HitInfo.LayoutGroupHitInfo)
        Try
            Dim panel As DevExpress.XtraLayout.LayoutControlGroup
            panel = HitInf.Item

            If panel.Expanded Then
                Me.Height = Hgt
            Else
                Me.Height = 40
            End If
            DocPanel_ExpandedStateChanged(Nothing, Nothing)
        Catch ex As Exception

        End Try
    End Sub
End Class
