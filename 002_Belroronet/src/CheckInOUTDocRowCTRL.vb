' Edits one document row that references a check: a lookup combo picks a check from
' CheckInDocRow.CheckListForOut, and the chosen check's amount fills the amount box, alongside a
' comment, an in/out status and three currency amounts. Initialize is the entry point: it sets
' view mode, row number and row, then loads values, then binds the combo, then locks fields for
' linked rows and sizes the panel. SaveValues writes the edits back into the row as a
' CheckInOutDocRow. Edits raise the DocControl events so the host form can react to amount,
' status, size, removal and focus changes. Option Compare Text makes the "Close" caption checks
' case-insensitive.
Option Compare Text

Imports System.ComponentModel
Imports PelvaVel
Imports Belroro.net.Customizer
Imports PelvaVel.MyMsg
Imports PelvaVel.myTools
Imports PelvaVel.myTools.DataTools
Imports PelvaVel.MySetting
Imports PelvaVel.myTools.VisualTools
Imports Belroro.net.My.Resources

Public Class CheckInOUTDocRowCTRL
    Implements DocControl

    ''' <summary>
    ''' Expanded height, captured in Initialize as panel height plus 2 and restored by the mouse
    ''' handler when the group is expanded.
    ''' </summary>
    Public Hgt As Integer = 0
    ''' <summary>
    ''' Row number shown in the panel caption while expanded.
    ''' </summary>
    Dim RowNo As Integer
    Dim ComboCustomize As Object

    ''' <summary>
    ''' Row being edited; LoadValues and SaveValues DirectCast it to CheckInOutDocRow, so any other
    ''' DocRowCls type throws InvalidCastException there.
    ''' </summary>
    Dim _DocumentRow As DocRowCls
    ''' <summary>
    ''' Set through ViewMode and read by SetDataSources to choose which check list to load.
    ''' </summary>
    Dim _ViewMode As Boolean

    ''' <summary>
    ''' A code of 0 means no check and zeroes the amount. Otherwise the check's Amount is shown, and
    ''' any failure while loading it also gives 0. Setting AmountBox raises AmountChanged through
    ''' AmountBox_Modified.
    ''' </summary>
    Private Sub CheckCmb_EditValueChanged(sender As Object, e As EventArgs) Handles CheckCmb.EditValueChanged
        If CheckCode = 0 Then
            Me.AmountBox.EditValue = 0
            Exit Sub
        End If
        Try
            Dim CheckInDocRow As New CheckInDocRow(CheckCode)
            Me.AmountBox.EditValue = CheckInDocRow.Amount
        Catch ex As Exception
            Me.AmountBox.EditValue = 0
        End Try
    End Sub

    ''' <summary>
    ''' Runs after LoadValues in Initialize, so CheckCode already holds the row's LinkFrom when it
    ''' is passed to CheckListForOut. Only view mode passes True and warns when the list comes back
    ''' empty.
    ''' </summary>
    Private Sub SetDataSources()
        Dim CustomMemberName As String
        Dim Cstmzr As GridLookUpEditCustomizer

        If _ViewMode Then
            Dim DTBL As DataTable = CheckInDocRow.CheckListForOut(CheckCode, True)
            CheckCmb.Properties.DataSource = DTBL
            If DTBL.Rows.Count = 0 Then
                MyMsgBox(NotAnyCheckForOut)
            End If
        Else
            Try

            Catch ex As Exception

            End Try
            CheckCmb.Properties.DataSource = CheckInDocRow.CheckListForOut(CheckCode, False)
        End If
        ' These names must match columns of the table returned by CheckListForOut, or the combo
        ' shows and stores nothing useful.
        CheckCmb.Properties.DisplayMember = "CheckSummary"
        CheckCmb.Properties.ValueMember = "DetailCode"


        ' Per-user setting choosing the combo's focus column, falling back to "Title".
        CustomMemberName = MySetting.SqlGetSetting("Interface.DocFormCheckCmbFocusField", "Title",
                                               MySetting.SettingType.User, Nothing)

        Cstmzr = New GridLookUpEditCustomizer(CheckCmb, CustomMemberName, True)
        ' The saved layout is loaded before the defaults are applied.
        Cstmzr.LoadLayout("DocFormCheckCmbLookupGrid")
        Cstmzr.SetDefaultSettings()
    End Sub

    ''' <summary>
    ''' انتخابگر چک
    ''' </summary>
    Public Property CheckCode As Integer

        Get
            ' Reads the combo value with 0 as the fallback, so no selection is reported as 0,
            ' which the other methods treat as no check.
            Return NullFilter(CheckCmb.EditValue, 0)

        End Get
        Set(ByVal value As Integer)
            ' A 0 is stored as DBNull so the combo shows empty instead of looking up a code 0.
            Me.CheckCmb.EditValue = IIf(value = 0, DBNull.Value, value)
        End Set
    End Property


    ''' <summary>
    ''' Used as the panel caption while collapsed.
    ''' </summary>
    Public Overrides Function ToString() As String Implements DocControl.ToString
        Return CheckCmb.Text
    End Function

    ''' <summary>
    ''' Builds a fresh CheckInDocRow from the selected code. Currency amounts come from the currency
    ''' control's boxes. Amount and status are not written here.
    ''' </summary>
    Public Sub SaveValues() Implements DocControl.SaveValues
        With DirectCast(_DocumentRow, CheckInOutDocRow)
            .CheckIn = New CheckInDocRow(Me.CheckCode)
            .Comment = CommentBox.EditValue
            .Cur1Amount = Me.CurrencyChangeBottonCtrl1.Cur1RepBox.EditValue
            .Cur2Amount = Me.CurrencyChangeBottonCtrl1.Cur2RepBox.EditValue
            .Cur3Amount = Me.CurrencyChangeBottonCtrl1.Cur3RepBox.EditValue
        End With

    End Sub

    ''' <summary>
    ''' Setting CheckCode fires CheckCmb_EditValueChanged, which reloads the amount from the check.
    ''' Status index 0 means in and 1 means anything else.
    ''' </summary>
    Public Sub LoadValues() Implements DocControl.LoadValues

        With DirectCast(_DocumentRow, CheckInOutDocRow)
            Me.CheckCode = .LinkFrom
            CommentBox.EditValue = .Comment
            StatCMB.SelectedIndex = IIf(.AmountStatus = DocRowCls.AmountStatusEnum.AmountIn, 0, 1)
        End With

    End Sub

    ''' <summary>
    ''' A non-positive code expands the panel, warns, focuses the combo and fails validation.
    ''' </summary>
    Public Function IsItValidate() As Boolean Implements DocControl.IsItValidate

        If Me.CheckCode <= 0 Then
            Me.IsExpanded = True
            MyMsgBox(NotValidAccount, vbCritical)
            Me.CheckCmb.Focus()
            Return False
        End If

        Return True
    End Function

    ''' <summary>
    ''' Clears the selection, which stores DBNull through the CheckCode setter.
    ''' </summary>
    Private Sub CMB_InvalidValue(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.InvalidValueExceptionEventArgs)
        Me.CheckCode = 0
    End Sub

    ''' <summary>
    ''' Must be set before SetDataSources, as Initialize does. In view mode, clearing the combo's
    ''' buttons and hiding Close leave the row fixed.
    ''' </summary>
    Public WriteOnly Property ViewMode() As Boolean Implements DocControl.ViewMode
        Set(value As Boolean)
            _ViewMode = value

            If value = True Then
                Me.Removable = False
                Me.CheckCmb.Properties.Buttons.Clear()
            End If
        End Set
    End Property

    ''' <summary>
    ''' Rows without a check open expanded for input; rows with one start collapsed.
    ''' </summary>
    Private Sub PrivateInitialize()
        If Me.CheckCode <= 0 Then
            Me.IsExpanded = True
        Else
            Me.IsExpanded = False
        End If
    End Sub

#Region "Declare Events"
    Public Event AccountChanged As DocControl.AccountChangedEventHandler Implements DocControl.AccountChanged

    Public Event BeforChangingSize As DocControl.BeforChangingSizeEventHandler Implements DocControl.BeforChangingSize

    Public Event AmountChanged As DocControl.AmountChangedEventHandler Implements DocControl.AmountChanged

    Public Event AmountStatusChanged As DocControl.AmountStatusChangedEventHandler Implements DocControl.AmountStatusChanged

    Public Event CtrlRemoved As DocControl.CtrlRemovedEventHandler Implements DocControl.CtrlRemoved

    Public Event CtrlSizeChanged As DocControl.CtrlSizeChangedEventHandler Implements DocControl.CtrlSizeChanged

    Public Event BalanceMe As DocControl.BalanceMeEventHandler Implements DocControl.BalanceMe

    Public Event FocusLost As DocControl.FocusLostEventHandler Implements DocControl.FocusLost
#End Region

    ''' <summary>
    ''' "+" asks the host to balance this row, and Chr(0) swallows the key so it never reaches the
    ''' box.
    ''' </summary>
    Private Sub AmountBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles AmountBox.KeyPress

        Select Case e.KeyChar.ToString
            Case "+"
                RaiseEvent BalanceMe(Me)
                e.KeyChar = Chr(0)
            Case Else

        End Select

    End Sub

    Public Property AmountValue() As Decimal Implements DocControl.AmountValue
        Get
            ' CDec throws when the text is empty or not numeric.
            Return CDec(Me.AmountBox.Text)
        End Get
        Set(ByVal value As Decimal)
            ' Read-only boxes, as on linked rows, ignore assigned amounts.
            If Me.AmountBox.Properties.ReadOnly = False Then
                Me.AmountBox.Text = value
            End If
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

    Public Property RowAmountStatus As DocRowCls.AmountStatusEnum Implements DocControl.RowAmountStatus
        Get
            ' Index 0 maps to AmountIn; any other index, including -1 for no selection, maps to
            ' AmountOut.
            Return IIf(Me.StatCMB.SelectedIndex = 0, DocRowCls.AmountStatusEnum.AmountIn, DocRowCls.AmountStatusEnum.AmountOut)
        End Get
        Set(ByVal value As DocRowCls.AmountStatusEnum)
            If Me.StatCMB.Properties.ReadOnly = False Then
                Me.StatCMB.SelectedIndex = IIf(value = DocRowCls.AmountStatusEnum.AmountIn, 0, 1)
            End If
        End Set
    End Property

    Property RowComment As String Implements DocControl.RowComment
        Get
            Return Me.CommentBox.EditValue
        End Get
        Set(value As String)
            Me.CommentBox.EditValue = value
        End Set
    End Property

    ''' <summary>
    ''' The collapsed caption shows the check text and the expanded one the row number. Format with
    ''' "##" gives "7" for 7 and an empty string for 0. The control is then resized to the panel and
    ''' the host is notified.
    ''' </summary>
    Private Sub DocPanel_ExpandedStateChanged(sender As Object, e As EventArgs)
        Const IsCollapsed As Boolean = False
        Const IsExpanded As Boolean = True

        Select Case DocPanel.Expanded
            Case IsCollapsed
                DocPanel.Text = ToString()
            Case IsExpanded
                DocPanel.Text = Format(RowNo, "##")
        End Select

        ' actulize controls current size
        Me.ClientSize = New Size(DocPanel.Width, DocPanel.Height)
        RaiseEvent CtrlSizeChanged(Me)

    End Sub

    Property RowNumber As Integer Implements DocControl.RowNumber

        Get
            Return RowNo
        End Get

        Set(ByVal value As Integer)
            RowNo = value
            ' The caption updates immediately, without waiting for an expand or collapse.
            DocPanel.Text = Format(value, "##")
        End Set

    End Property

    Private Sub StatCMB_Modified(sender As Object, e As EventArgs) Handles StatCMB.EditValueChanged
        RaiseEvent AmountStatusChanged(Me)
    End Sub

    Private Sub DeleteBtn_Click(sender As Object, e As DevExpress.XtraBars.Docking2010.BaseButtonEventArgs) Handles DocPanel.CustomButtonClick
        Dim Grp As DevExpress.XtraLayout.LayoutControlGroup = TryCast(sender, DevExpress.XtraLayout.LayoutControlGroup)


        ' Only the Close button raises CtrlRemoved; removing the control is left to the host.
        Select Case e.Button.Properties.Caption
            Case "Close"

                RaiseEvent CtrlRemoved(Me)
        End Select
    End Sub

    Private Sub AmountBox_Modified(sender As Object, e As EventArgs) Handles AmountBox.EditValueChanged
        RaiseEvent AmountChanged(Me)
    End Sub

    Public Property Removable As Boolean Implements DocControl.Removable
        Get
            Return Me.DocPanel.Visible
        End Get
        Set(ByVal value As Boolean)
            ' Shows or hides every header button captioned Close.
            For Each btn As DevExpress.XtraEditors.ButtonPanel.IBaseButton In DocPanel.CustomHeaderButtons
                If btn.Properties.Caption = "Close" Then btn.Properties.Visible = value
            Next
        End Set
    End Property

    ''' <summary>
    ''' Order matters. ViewMode precedes SetDataSources, DocumentRow precedes LoadValues, and
    ''' LoadValues precedes SetDataSources. Forward links lock amount and status, and return links
    ''' also disable the combo. Hgt is taken before PrivateInitialize may collapse the panel: a
    ''' 120-pixel panel gives Hgt 122.
    ''' </summary>
    Public Sub Initialize(DocRow As DocRowCls, ViewModeVar As Boolean, RowNo As Integer) Implements DocControl.Initialize
        Me.ViewMode = ViewModeVar
        Me.RowNumber = RowNo
        Me.DocumentRow = DocRow
        LoadValues()
        SetDataSources()
        If _DocumentRow.LinkFrom > 0 Or _DocumentRow.LinkedTo > 0 Then
            Me.AmountBox.Properties.ReadOnly = True
            Me.StatCMB.Properties.ReadOnly = True
        End If
        If _DocumentRow.LinkRtnMain > 0 Or _DocumentRow.LinkRtnTo > 0 Then
            Me.CheckCmb.Enabled = False
            Me.AmountBox.Properties.ReadOnly = True
            Me.StatCMB.Properties.ReadOnly = True
        End If
        Hgt = DocPanel.Height + 2
        PrivateInitialize()
        Me.Height = DocPanel.Height + 2
    End Sub

    Private Sub DocPanel_ExpandedStateChanging(sender As Object, e As CancelEventArgs)


        ' Lets the host prepare before the panel's size changes.
        RaiseEvent BeforChangingSize(Me)

    End Sub

    Private Sub DocRowCTRL_GotFocus(sender As Object, e As EventArgs) Handles Me.GotFocus
        ' A collapsed row passes focus to the next control instead of keeping it.
        If Not IsExpanded Then
            NextFocus(Me.ParentForm, Me)
        End If
    End Sub

    Private Sub CommentBox_KeyDown(sender As Object, e As KeyEventArgs) Handles CommentBox.KeyDown
        ' Ctrl+Delete clears the comment.
        If (e.KeyCode = Keys.Delete And e.Control) Then
            CommentBox.EditValue = Nothing
        End If
    End Sub
    Private Sub CheckInOUTDocRowCTRL_HandleDestroyed(sender As Object, e As EventArgs) Handles Me.HandleDestroyed
        Try

        Catch ex As Exception

        End Try
    End Sub
    Private Sub DocRowCTRL_Leave(sender As Object, ByVal e As EventArgs) Handles Me.Leave
        ' Tells the host the row lost focus.
        RaiseEvent FocusLost(Me)
    End Sub
    Public ReadOnly Property ExpandedHeight As Integer Implements DocControl.ExpandedHeight
        Get
            ' Returns the current panel height, so the value depends on whether the panel is
            ' expanded at the time.
            Return DocPanel.Height
        End Get
    End Property

    Private Sub جستجوبراساسستونToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles جستجوبراساسستونToolStripMenuItem.Click

    End Sub

    Private Sub جستجوبراساسمحتواToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles جستجوبراساسمحتواToolStripMenuItem.Click

    End Sub


    Public WriteOnly Property CurrencyControl As CurrencyRateEditCtrl Implements DocControl.CurrencyControl
        Set(value As CurrencyRateEditCtrl)
            ' SaveValues later reads its currency boxes.
            Me.CurrencyChangeBottonCtrl1.CurrencyRateControl = value
        End Set
    End Property

    Private Sub DocPanel_MouseDown(sender As Object, e As MouseEventArgs) Handles DocPanel.MouseUp
        ' Runs on mouse-up. The hit test finds the layout group under the cursor, and a click
        ' outside any group leaves hi as Nothing, which the empty Catch absorbs.
        Dim hi As DevExpress.XtraLayout.HitInfo.LayoutGroupHitInfo = TryCast(MainLayout.CalcHitInfo(e.Location), DevExpress.XtraLayout.HitInfo.LayoutGroupHitInfo)

        Try
            Dim dl As DevExpress.XtraLayout.LayoutControlGroup = hi.Item
            ' An expanded group restores Hgt, a collapsed one shrinks to 40. The expand handler is
            ' then re-run to refresh the caption and notify the host.
            If dl.Expanded Then
                Me.Height = Hgt
            Else
                Me.Height = 40
            End If
            DocPanel_ExpandedStateChanged(Nothing, Nothing)
        Catch ex As Exception
        End Try
    End Sub

End Class
