' A user control for one document row where the user picks a check from a grid lookup filled by
' CheckInDocRow.CheckListForOut. Initialize sets view mode, row number and the backing row, then
' loads the editors and binds the lookup. If the row is linked to another row, the amount and
' status editors are locked. SaveValues writes the chosen check, the comment and three currency
' amounts back into the row, cast as CheckInOutDocRow. The host learns of changes only through the
' DocControl events. The collapsed header shows the selected check's text, and the expanded header
' shows the row number.
Option Compare Text
Imports DevExpress.XtraLayout
Imports PelvaVel.MyMsg
Imports PelvaVel.MySetting
Imports PelvaVel.myTools.DataTools
Imports PelvaVel.myTools.VisualTools

Public Class CheckOUTInDocRowCTRL
    Inherits DevExpress.XtraEditors.XtraUserControl
    Implements DocControl
    ''' <summary>
    ''' Expanded height, captured in Initialize as panel height plus 2. The mouse handler restores
    ''' it when the group is expanded.
    ''' </summary>
    Public Hgt As Integer = 0
    Public Title0 As String
    ''' <summary>
    ''' Row number shown in the panel header. It is set through RowNumber.
    ''' </summary>
    Private RowNo As Integer
    Private ComboCustomize As Object
    ''' <summary>
    ''' Backing row. LoadValues and SaveValues cast it to CheckInOutDocRow, so the cast fails if any
    ''' other DocRowCls is passed in.
    ''' </summary>
    Private _DocumentRow As DocRowCls
    ''' <summary>
    ''' Chooses which check list SetDataSources binds. Initialize sets it before SetDataSources
    ''' runs.
    ''' </summary>
    Private _ViewMode As Boolean

#Region "Funtions"

    Private Sub CheckCmb_EditValueChanged(sender As System.Object, e As System.EventArgs)
        If Me.CheckCode = 0 Then
            Me.AmountBox.EditValue = 0
            Exit Sub
        Else
            Try
                Dim CheckInOutDocRow As New CheckInDocRow(Me.CheckCode)
                Me.AmountBox.EditValue = CheckInOutDocRow.Amount
            Catch ex As Exception
                Me.AmountBox.EditValue = 0
            End Try
        End If

    End Sub
    ''' <summary>
    ''' Both branches pass the current CheckCode, so LoadValues must already have set the selection,
    ''' which is the order Initialize uses. Only the view-mode list warns the user when it comes
    ''' back empty.
    ''' </summary>
    Private Sub SetDataSources()
        If _ViewMode Then
            Dim PaidTable As DataTable = CheckInDocRow.CheckListForOut(Me.CheckCode, True)
            Me.CheckCmb.Properties.DataSource = PaidTable
            If PaidTable.Rows.Count = 0 Then
                MyMsgBox(My.Resources.NotAnyCheckForOut, MsgBoxStyle.OkOnly, "", Nothing, "")
            End If
        Else
            Try
            Catch ex As Exception
            End Try
            Me.CheckCmb.Properties.DataSource = CheckInDocRow.CheckListForOut(Me.CheckCode, False)
        End If

        ' The bound table must have a CheckSummary column for the visible text and a DetailCode
        ' column, which becomes the EditValue that CheckCode reads.
        Me.CheckCmb.Properties.DisplayMember = "CheckSummary"
        Me.CheckCmb.Properties.ValueMember = "DetailCode"

        Dim NameField As String
        ' The lookup's focus column is read from a general setting and defaults to "Title" when
        ' the setting is absent.
        NameField = SqlGetSetting("Interface.DocFormCheckCmbFocusField", "Title", SettingType.General, Nothing)
        Dim CheckingGridLookUpEditCustomizer As New Customizer.GridLookUpEditCustomizer(Me.CheckCmb, NameField, True)
        ' The saved grid layout is loaded under this key before the customizer's default settings
        ' are applied.
        CheckingGridLookUpEditCustomizer.LoadLayout("DocFormCheckCmbLookupGrid")
        CheckingGridLookUpEditCustomizer.SetDefaultSettings()

    End Sub
#End Region

#Region "Properties"
    ''' <summary>
    ''' Zero means no check. The getter turns a null edit value into 0, and the setter stores DBNull
    ''' for 0. For example, setting 0 and then reading gives 0 with the combo empty.
    ''' </summary>
    Public Property CheckCode As Integer
        Get
            Return NullFilter(Me.CheckCmb.EditValue, 0)
        End Get
        Set(ByVal value As Integer)
            Me.CheckCmb.EditValue = IIf(value = 0, DBNull.Value, value)
        End Set
    End Property

#End Region

    Public Overrides Function ToString() As String Implements DocControl.ToString
        Return Me.CheckCmb.Text
    End Function
    ''' <summary>
    ''' Builds a new CheckInDocRow from the selected code on every call. The amount box itself is
    ''' not written back; the three currency amounts come from the embedded currency control.
    ''' </summary>
    Public Sub SaveValues() Implements DocControl.SaveValues
        With CType(Me._DocumentRow, CheckInOutDocRow)
            .CheckIn = New CheckInDocRow(CheckCode)
            .Comment = Me.CommentBox.EditValue
            .Cur1Amount = Me.CurrencyChangeBottonCtrl1.Cur1RepBox.EditValue
            .Cur2Amount = Me.CurrencyChangeBottonCtrl1.Cur2RepBox.EditValue
            .Cur3Amount = Me.CurrencyChangeBottonCtrl1.Cur3RepBox.EditValue
        End With
    End Sub

    ''' <summary>
    ''' The row's LinkFrom is taken as the selected check. The status index mapping (AmountIn to 0,
    ''' anything else to 1) must match the RowAmountStatus getter.
    ''' </summary>
    Public Sub LoadValues() Implements DocControl.LoadValues
        With CType(Me._DocumentRow, CheckInOutDocRow)
            CheckCode = .LinkFrom
            Me.CommentBox.EditValue = .Comment
            StatCMB.SelectedIndex = IIf(.AmountStatus = DocRowCls.AmountStatusEnum.AmountIn, 0, 1)
        End With
    End Sub

    ''' <summary>
    ''' Rejects zero or negative codes. The panel is expanded first so the combo is visible when it
    ''' takes focus.
    ''' </summary>
    Public Function IsItValidate() As Boolean Implements DocControl.IsItValidate
        If Me.CheckCode <= 0 Then
            Me.IsExpanded = True
            MyMsgBox(My.Resources.NotValidAccount, MsgBoxStyle.Critical, "", Nothing, "")
            Me.CheckCmb.Focus()
            Return False
        Else
            Return True
        End If
    End Function


    Private Sub CMB_InvalidValue(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.InvalidValueExceptionEventArgs)
        Me.CheckCode = 0
    End Sub

    ''' <summary>
    ''' Turning view mode on hides the Close button and removes the lookup's buttons. Setting it to
    ''' False does not restore them.
    ''' </summary>
    Public WriteOnly Property ViewMode() As Boolean Implements DocControl.ViewMode
        Set(ByVal value As Boolean)
            _ViewMode = value
            If value Then
                Me.Removable = False
                Me.CheckCmb.Properties.Buttons.Clear()
            End If
        End Set
    End Property

    ''' <summary>
    ''' A row that already has a check starts collapsed; a new row starts expanded so the user can
    ''' pick one.
    ''' </summary>
    Private Sub PrivateInitialize()
        If CheckCode > 0 Then
            Me.IsExpanded = False
        Else
            Me.IsExpanded = True
        End If
    End Sub

#Region "Methods"
#Region "کنترل های قابل تملک"
    Public Event AccountChanged(ByVal sender As DocControl) Implements DocControl.AccountChanged
    Public Event BeforChangingSize(ByVal sender As DocControl) Implements DocControl.BeforChangingSize
    Public Event AmountChanged(ByVal sender As DocControl) Implements DocControl.AmountChanged
    Public Event AmountStatusChanged(ByVal sender As DocControl) Implements DocControl.AmountStatusChanged
    Public Event CtrlRemoved(ByVal sender As DocControl) Implements DocControl.CtrlRemoved
    Public Event CtrlSizeChanged(ByVal sender As DocControl) Implements DocControl.CtrlSizeChanged
    Public Event BalanceMe(ByVal sender As DocControl) Implements DocControl.BalanceMe
    Public Event FocusLost(ByVal sender As DocControl) Implements DocControl.FocusLost

#End Region
#Region "کدهای مربوط به مبلغ و ستون وضعیت آن"
    ''' <summary>
    ''' Pressing "+" in the amount box raises BalanceMe so the host can respond, and the key char is
    ''' replaced.
    ''' </summary>
    Private Sub AmountBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles AmountBox.KeyPress
        If e.KeyChar = "+" Then
            RaiseEvent BalanceMe(Me)
            e.KeyChar = ""
        End If
    End Sub
#End Region
#End Region

#Region "Properties"

    ''' <summary>
    ''' The setter does nothing while the box is read-only, which Initialize enforces for linked
    ''' rows. The getter converts EditValue to Decimal.
    ''' </summary>
    Public Property AmountValue As Decimal Implements DocControl.AmountValue
        Get
            Return Me.AmountBox.EditValue
        End Get
        Set(ByVal value As Decimal)
            If Me.AmountBox.Properties.ReadOnly Then
                Exit Property
            End If
            Me.AmountBox.EditValue = value
        End Set
    End Property
    Public Property DocumentRow As DocRowCls Implements DocControl.DocumentRow
        Get
            Return _DocumentRow
        End Get
        Set(ByVal value As DocRowCls)
            _DocumentRow = value
        End Set
    End Property

    Public Property IsExpanded As Boolean Implements DocControl.IsExpanded
        Get
            Return Me.DocPanel.Expanded
        End Get
        Set(ByVal value As Boolean)
            Me.DocPanel.Expanded = value
        End Set
    End Property

    ''' <summary>
    ''' Index 0 means AmountIn and any other index means AmountOut. The setter is ignored while the
    ''' combo is read-only.
    ''' </summary>
    Public Property RowAmountStatus As DocRowCls.AmountStatusEnum Implements DocControl.RowAmountStatus
        Get
            Return IIf(Me.StatCMB.SelectedIndex = 0, DocRowCls.AmountStatusEnum.AmountIn, DocRowCls.AmountStatusEnum.AmountOut)

        End Get
        Set(ByVal value As DocRowCls.AmountStatusEnum)
            If Me.StatCMB.Properties.ReadOnly Then
                Exit Property
            End If
            Me.StatCMB.SelectedIndex = IIf(value = DocRowCls.AmountStatusEnum.AmountIn, 0, 1)
        End Set
    End Property

    Public Property RowComment As String Implements DocControl.RowComment
        Get
            Return Me.CommentBox.EditValue
        End Get
        Set(ByVal value As String)
            Me.CommentBox.EditValue = value
        End Set
    End Property
    Private Sub DocPanel_ExpandedStateChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Const Expand As Boolean = True
        Const Fold As Boolean = False

        ' The second case compares Expanded with (True And RowNo > 0). It matches only when
        ' expanded and RowNo is positive, so an expanded row 0 keeps its current header text; row
        ' 3 shows "3".
        Select Case Me.DocPanel.Expanded
            Case Fold
                Me.DocPanel.Text = Me.ToString
            Case Expand And RowNo > 0
                Me.DocPanel.Text = Format(RowNo, "##")
        End Select
        ' The control is resized to the panel before CtrlSizeChanged, so the host re-lays out with
        ' the new size.
        Me.ClientSize = New System.Drawing.Size(Me.DocPanel.Width, Me.DocPanel.Height)
        RaiseEvent CtrlSizeChanged(Me)

    End Sub

    Public Property RowNumber As Integer Implements DocControl.RowNumber
        Get
            Return RowNo
        End Get
        Set(ByVal value As Integer)
            RowNo = value
            ' The "##" format writes an empty header for 0, for example, and "12" for 12.
            Me.DocPanel.Text = Format(value, "##")
        End Set
    End Property
#End Region

#Region "Handels"

    Private Sub StatCMB_Modified(ByVal sender As Object, ByVal e As System.EventArgs) Handles StatCMB.EditValueChanged
        RaiseEvent AmountStatusChanged(Me)
    End Sub

    Private Sub DeleteBtn_Click(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.Docking2010.BaseButtonEventArgs) Handles DocPanel.CustomButtonClick
        Dim obj As LayoutControlGroup = TryCast(sender, LayoutControlGroup)
        ' Buttons are told apart by caption. "Close" is the same caption that Removable searches
        ' for.
        If e.Button.Properties.Caption = "Close" Then
            RaiseEvent CtrlRemoved(Me)
        End If
    End Sub

    Private Sub AmountBox_Modified(ByVal sender As Object, ByVal e As System.EventArgs) Handles AmountBox.EditValueChanged
        RaiseEvent AmountChanged(Me)
    End Sub


    ''' <summary>
    ''' Works on the header button captioned "Close". The getter returns False when no such button
    ''' exists.
    ''' </summary>
    Public Property Removable() As Boolean Implements DocControl.Removable
        Get
            For Each Btn As Object In Me.DocPanel.CustomHeaderButtons
                If Btn.Properties.Caption = "Close" Then Return Btn.Properties.Visible
            Next
            Return False
        End Get
        Set(ByVal value As Boolean)
            For Each Btn As Object In Me.DocPanel.CustomHeaderButtons
                If Btn.Properties.Caption = "Close" Then Btn.Properties.Visible = value
            Next
        End Set
    End Property

    ''' <summary>
    ''' The order matters: view mode must be set before SetDataSources picks a list, and the row
    ''' must be loaded before the lookup is bound.
    ''' </summary>
    Public Sub Initialize(ByVal DocRow As DocRowCls, ByVal ViewModeVar As Boolean, ByVal RowNo As Integer) Implements DocControl.Initialize
        Me.ViewMode = ViewModeVar
        Me.RowNumber = RowNo
        Me.DocumentRow = DocRow
        Me.LoadValues()
        Me.SetDataSources()
        ' A link in either direction locks amount and status, which makes the AmountValue and
        ' RowAmountStatus setters no-ops.
        If _DocumentRow.LinkFrom > 0 Or _DocumentRow.LinkedTo > 0 Then
            Me.AmountBox.Properties.ReadOnly = True
            Me.StatCMB.Properties.ReadOnly = True
        End If
        ' Hgt is captured before PrivateInitialize may collapse the panel, so it holds the
        ' expanded height.
        Hgt = DocPanel.Height + 2
        Me.PrivateInitialize()
        Me.Height = DocPanel.Height + 2
    End Sub

    Private Sub DocPanel_ExpandedStateChanging(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs)
        RaiseEvent BeforChangingSize(Me)
    End Sub

    Private Sub DocRowCTRL_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.GotFocus
        ' A collapsed row cannot be edited, so focus is passed on to the next control on the form.
        If Not Me.IsExpanded Then
            NextFocus(Me.ParentForm, Me)
        End If
    End Sub

    Private Sub CommentBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CommentBox.KeyDown
        ' Ctrl+Delete clears the comment.
        If e.KeyCode = Keys.Delete And e.Control Then
            Me.CommentBox.EditValue = Nothing
        End If
    End Sub

    Private Sub CheckInOUTDocRowCTRL_HandleDestroyed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.HandleDestroyed
        Try

        Catch ex As Exception

        End Try
    End Sub
    Private Sub DocRowCTRL_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Leave
        RaiseEvent FocusLost(Me)
    End Sub

    ''' <summary>
    ''' This returns the panel's current height, which equals the expanded height only while the
    ''' panel is expanded.
    ''' </summary>
    Public ReadOnly Property ExpandedHeight As Integer Implements DocControl.ExpandedHeight
        Get
            Return Me.DocPanel.Height
        End Get
    End Property

    Private Sub جستجوبراساسستونToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles جستجوبراساسستونToolStripMenuItem.Click

    End Sub
    Private Sub جستجوبراساسمحتواToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles جستجوبراساسمحتواToolStripMenuItem.Click
    End Sub

#End Region

    Public WriteOnly Property CurrencyControl As CurrencyRateEditCtrl Implements DocControl.CurrencyControl
        Set(value As CurrencyRateEditCtrl)
            ' Hands the rate control to the embedded currency control, whose three boxes
            ' SaveValues reads.
            Me.CurrencyChangeBottonCtrl1.CurrencyRateControl = value
        End Set
    End Property

    ''' <summary>
    ''' Runs on MouseUp. If the click hits a layout group, the height is set to Hgt when the group
    ''' is expanded or to 40 when it is folded, and the header is refreshed. A click elsewhere
    ''' leaves HitInfo as Nothing, and the resulting error is swallowed by the Catch.
    ''' </summary>
    Private Sub DocPanel_MouseDown(sender As Object, e As MouseEventArgs) Handles DocPanel.MouseUp
        Dim HitInfo As DevExpress.XtraLayout.HitInfo.LayoutGroupHitInfo
        HitInfo = TryCast(Me.MainLayout.CalcHitInfo(e.Location), DevExpress.XtraLayout.HitInfo.LayoutGroupHitInfo)
        Try
            Dim EmptyTextGroup As DevExpress.XtraLayout.LayoutControlGroup = CType(HitInfo.Item, DevExpress.XtraLayout.LayoutControlGroup)
            If EmptyTextGroup.Expanded Then
                Me.Height = Hgt
            Else
                Me.Height = 40
            End If
            DocPanel_ExpandedStateChanged(Nothing, Nothing)
        Catch ex As Exception

        End Try
    End Sub
End Class
