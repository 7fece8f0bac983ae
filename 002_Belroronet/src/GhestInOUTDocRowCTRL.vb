' Edits one row of a document: the user picks an entry from a lookup list, the row shows that
' entry's amount, an in/out status and a comment, and the values are written back into the bound
' row object. Initialize must run first. It stores the view mode, row number and row, loads the
' widgets from the row and only then binds the lookup list, because the list query takes the
' current code as an argument. Amount, status, focus, size and removal changes are passed to the
' hosting form through the DocControl events rather than handled here. Option Compare Text makes
' the "Close" caption checks case-insensitive.
Option Compare Text
Imports System.ComponentModel
Imports DevExpress.XtraEditors.Controls
Imports PelvaVel
Imports PelvaVel.myTools.DataTools
Imports PelvaVel.MyMsg
Public Class GhestInOUTDocRowCTRL
    Implements DocControl
    ''' <summary>
    ''' Expanded height plus 2, captured in Initialize; the mouse-up handler restores this height
    ''' when the panel is expanded.
    ''' </summary>
    Public Hgt As Integer = 0

    Public Title0 As String
    Private RowNo As Integer
    Private _DocumentRow As DocRowCls
    Private _ViewMode As Boolean
    Public Event AccountChanged(ctrl As DocControl) Implements DocControl.AccountChanged
    Public Shadows Event BeforChangingSize(ctrl As DocControl) Implements DocControl.BeforChangingSize
    Public Event AmountChanged(ctrl As DocControl) Implements DocControl.AmountChanged
    Public Event AmountStatusChanged(ctrl As DocControl) Implements DocControl.AmountStatusChanged
    Public Event CtrlRemoved(ctrl As DocControl) Implements DocControl.CtrlRemoved
    Public Event CtrlSizeChanged(ctrl As DocControl) Implements DocControl.CtrlSizeChanged
    Public Event BalanceMe(ctrl As DocControl) Implements DocControl.BalanceMe
    Public Event FocusLost(ctrl As DocControl) Implements DocControl.FocusLost

    ''' <summary>
    ''' A typed number selects the entry with that code when it is positive; non-numeric text makes
    ''' CInt throw and the current selection stays.
    ''' </summary>
    Private Sub GhestCmb_Leave(sender As Object, e As EventArgs) Handles GhestCmb.Leave
        Dim enteredCode As Integer = 0
        Try
            enteredCode = CInt(GhestCmb.Text)
            If enteredCode > 0 Then GhestCode = enteredCode
        Catch ex As Exception
            'Do nothing 
        End Try


    End Sub
    ''' <summary>
    ''' Fills the amount from the chosen entry by loading it through GhestInDocRow; a code of 0 or
    ''' any load failure shows 0. Writing AmountBox fires AmountBox_Modified, which raises
    ''' AmountChanged.
    ''' </summary>
    Private Sub GhestCmb_EditValueChanged(sender As Object, e As EventArgs) Handles GhestCmb.EditValueChanged
        If GhestCode = 0 Then
            AmountBox.Text = 0
        Else
            Try
                Dim row As New GhestInDocRow(GhestCode)
                AmountBox.Text = row.Amount
            Catch
                AmountBox.Text = 0
            End Try
        End If
    End Sub
    ''' <summary>
    ''' The view-mode flag and the current code both go to GhestListForOut, so GhestCode must
    ''' already be loaded from the row before this runs.
    ''' </summary>
    Private Sub SetDataSources()
        If _ViewMode Then
            GhestCmb.Properties.DataSource = GhestInDocRow.GhestListForOut(GhestCode, True)
        Else
            GhestCmb.Properties.DataSource = GhestInDocRow.GhestListForOut(GhestCode, False)
        End If

        GhestCmb.Properties.DisplayMember = "CheckSummary"
        GhestCmb.Properties.ValueMember = "DetailCode"


        ' The grid column that takes focus comes from a general setting and falls back to "Title";
        ' the saved grid layout is then applied.
        Dim FocusField As String = MySetting.SqlGetSetting("Interface.DocFormGhestCmbFocusField", "Title", MySetting.SettingType.General, Nothing)
        Dim Cmbc As New Customizer.GridLookUpEditCustomizer(GhestCmb, FocusField, True)
        Cmbc.LoadLayout("DocFormGhestCmbLookupGrid")
        Cmbc.SetDefaultSettings()

    End Sub

    ''' <summary>
    ''' 0 means "nothing selected" in both directions: a null edit value reads as 0, and assigning 0
    ''' stores DBNull so the lookup shows empty.
    ''' </summary>
    Public Property GhestCode As Integer
        Get

            Return NullFilter(Me.GhestCmb.EditValue, 0)
        End Get
        Set(value As Integer)
            Me.GhestCmb.EditValue = IIf(value = 0, DBNull.Value, value)
        End Set
    End Property

    Public Overrides Function ToString() As String Implements DocControl.ToString
        Return GhestCmb.Text
    End Function

    ''' <summary>
    ''' The cast throws if the row is not a GhestInOutDocRow. Only the selected entry, the comment
    ''' and the three currency amounts are copied back.
    ''' </summary>
    Public Sub SaveValues() Implements DocControl.SaveValues
        With CType(_DocumentRow, GhestInOutDocRow)
            .GhestIn = New GhestInDocRow(GhestCode)
            .Comment = CommentBox.EditValue
            .Cur1Amount = CurrencyChangeBottonCtrl1.Cur1RepBox.EditValue
            .Cur2Amount = CurrencyChangeBottonCtrl1.Cur2RepBox.EditValue
            .Cur3Amount = CurrencyChangeBottonCtrl1.Cur3RepBox.EditValue
        End With

    End Sub

    Public Sub LoadValues() Implements DocControl.LoadValues
        With CType(_DocumentRow, GhestInOutDocRow)
            ' The selection is restored from the row's LinkFrom value.
            Me.GhestCode = .LinkFrom
            Me.CommentBox.EditValue = .Comment
            ' AmountIn maps to index 0; every other status maps to index 1.
            StatCMB.SelectedIndex = IIf(.AmountStatus = DocRowCls.AmountStatusEnum.AmountIn, 0, 1)
        End With

    End Sub

    ''' <summary>
    ''' On failure the panel is expanded so the lookup is visible, a message is shown and focus
    ''' moves to the lookup.
    ''' </summary>
    Public Function IsItValidate() As Boolean Implements DocControl.IsItValidate
        If GhestCode <= 0 Then
            Me.IsExpanded = True
            MyMsgBox(My.Resources.NotValidAccount, MsgBoxStyle.Critical, "", Nothing, "")
            Me.GhestCmb.Focus()
            Return False
        End If

        Return True
    End Function

    ''' <summary>
    ''' Invalid lookup input clears the selection, which reads as code 0.
    ''' </summary>
    Private Sub CMB_InvalidValue(sender As Object, e As InvalidValueExceptionEventArgs)
        GhestCode = 0

    End Sub

    ''' <summary>
    ''' Only a true value has an effect: it hides the Close button and removes the lookup's buttons.
    ''' The stored flag later picks the list variant in SetDataSources.
    ''' </summary>
    WriteOnly Property ViewMode As Boolean Implements DocControl.ViewMode
        Set(value As Boolean)
            _ViewMode = value
            If value Then
                Removable = False
                CType(GhestCmb.Properties, DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit).Buttons.Clear()
            End If
        End Set
    End Property

    ''' <summary>
    ''' A row with no entry opens expanded so the empty field is visible; a filled row starts
    ''' collapsed.
    ''' </summary>
    Private Sub PrivateInitialize()

        If GhestCode <= 0 Then
            IsExpanded = True
        Else
            IsExpanded = False
        End If

    End Sub

    ''' <summary>
    ''' Pressing "+" asks the host to balance this row, and Chr(0) keeps the character out of the
    ''' box.
    ''' </summary>
    Private Sub AmountBox_KeyPress(sender As Object, e As KeyPressEventArgs) Handles AmountBox.KeyPress
        If e.KeyChar = "+" Then
            RaiseEvent BalanceMe(Me)
            e.KeyChar = Chr(0)
        End If

    End Sub

    Public Property AmountValue As Decimal Implements DocControl.AmountValue
        Get
            ' CDec throws if the text is empty or not numeric.
            Return CDec(AmountBox.Text)
        End Get
        Set(value As Decimal)
            ' Linked rows make the amount read-only, so outside writes are ignored silently.
            If AmountBox.Properties.ReadOnly = True Then Exit Property
            AmountBox.Text = value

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
            ' Any index other than 0, including -1 when nothing is selected, reads as AmountOut.
            Return IIf(StatCMB.SelectedIndex = 0, DocRowCls.AmountStatusEnum.AmountIn, DocRowCls.AmountStatusEnum.AmountOut)
        End Get
        Set(value As DocRowCls.AmountStatusEnum)
            If StatCMB.Properties.ReadOnly = True Then Exit Property
            StatCMB.SelectedIndex = IIf(value = DocRowCls.AmountStatusEnum.AmountIn, 0, 1)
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
        ' A collapsed header shows the selected entry's text, and an expanded header shows the row
        ' number. Format "##" turns 7 into "7" and 0 into an empty string.
        Select Case DocPanel.Expanded
            Case False
                DocPanel.Text = Me.ToString
            Case True
                DocPanel.Text = Format(Me.RowNo, "##")

        End Select
        ' The control takes the panel's size, and the host is then told so it can rearrange the
        ' rows.
        ClientSize = New System.Drawing.Size(DocPanel.Width, DocPanel.Height)
        RaiseEvent CtrlSizeChanged(Me)
    End Sub

    Public Property RowNumber As Integer Implements DocControl.RowNumber
        Get
            Return Me.RowNo
        End Get
        Set(value As Integer)
            RowNo = value
            DocPanel.Text = Format(value, "##")

        End Set
    End Property

    Private Sub StatCMB_Modified(sender As Object, e As EventArgs) Handles StatCMB.EditValueChanged
        RaiseEvent AmountStatusChanged(Me)
    End Sub

    ''' <summary>
    ''' Only the button captioned "Close" raises CtrlRemoved; the host performs the actual removal.
    ''' </summary>
    Private Sub DeleteBtn_Click(sender As Object, e As DevExpress.XtraBars.Docking2010.BaseButtonEventArgs) Handles DocPanel.CustomButtonClick
        Dim DocGroup As DevExpress.XtraLayout.LayoutControlGroup
        DocGroup = TryCast(sender, DevExpress.XtraLayout.LayoutControlGroup)
        If e.Button.Properties.Caption = "Close" Then
            RaiseEvent CtrlRemoved(Me)
        End If

    End Sub

    Private Sub AmountBox_Modified(sender As Object, e As EventArgs) Handles AmountBox.EditValueChanged

        RaiseEvent AmountChanged(Me)

    End Sub

    Public Property Removable As Boolean Implements DocControl.Removable
        Get
            Return DocPanel.Visible
        End Get
        Set(value As Boolean)
            ' The setter only shows or hides the Close header button; the getter reports the
            ' panel's visibility instead.
            For Each btn As DevExpress.XtraEditors.ButtonPanel.IBaseButton In DocPanel.CustomHeaderButtons
                If btn.Properties.Caption = "Close" Then btn.Properties.Visible = value
            Next
        End Set
    End Property

    ''' <summary>
    ''' The order matters: ViewMode and the row must be set before LoadValues, and LoadValues must
    ''' run before SetDataSources.
    ''' </summary>
    Public Sub Initialize(DocRow As DocRowCls, ViewModeVar As Boolean, RowNo As Integer) Implements DocControl.Initialize
        Me.ViewMode = ViewModeVar
        Me.RowNumber = RowNo
        Me.DocumentRow = DocRow

        LoadValues()
        SetDataSources()
        ' A row linked from or to another row locks its amount and status.
        If _DocumentRow.LinkFrom > 0 Or _DocumentRow.LinkedTo > 0 Then
            AmountBox.Properties.ReadOnly = True
            StatCMB.Properties.ReadOnly = True
        End If

        ' Hgt is taken before PrivateInitialize may collapse the panel, so it holds the expanded
        ' height.
        Hgt = DocPanel.Height + 2
        PrivateInitialize()
        Height = DocPanel.Height + 2
    End Sub

    Private Sub DocPanel_ExpandedStateChanging(sender As Object, e As CancelEventArgs)
        RaiseEvent BeforChangingSize(Me)

    End Sub

    Private Sub DocRowCTRL_GotFocus(sender As Object, e As EventArgs) Handles Me.GotFocus
        ' A collapsed row passes focus straight on to the next control.
        If Not Me.IsExpanded Then PelvaVel.myTools.VisualTools.NextFocus(Me.ParentForm, Me)
    End Sub

    Private Sub CommentBox_KeyDown(sender As Object, e As KeyEventArgs) Handles CommentBox.KeyDown
        ' Ctrl+Delete clears the comment.
        If e.KeyCode = Keys.Delete And e.Control = True Then
            Me.CommentBox.EditValue = Nothing
        End If
    End Sub

    Private Sub DocRowCTRL_Leave(sender As Object, e As EventArgs) Handles Me.Leave
        RaiseEvent FocusLost(Me)
    End Sub
    ReadOnly Property ExpandedHeight As Integer Implements DocControl.ExpandedHeight
        Get
            Return DocPanel.Height
        End Get
    End Property

    Public WriteOnly Property CurrencyControl As CurrencyRateEditCtrl Implements DocControl.CurrencyControl
        Set(value As CurrencyRateEditCtrl)
            CurrencyChangeBottonCtrl1.CurrencyRateControl = value
        End Set
    End Property


    Private Sub DocPanel_MouseDown(sender As Object, e As MouseEventArgs) Handles DocPanel.MouseUp
        'Calc Height for Not Expand
        Dim hit As DevExpress.XtraLayout.HitInfo.LayoutGroupHitInfo
        ' TryCast gives Nothing when the click is not on a group; reading hit.Item then throws,
        ' and the empty Catch ignores that click.
        hit = TryCast(MainLayout.CalcHitInfo(e.Location), DevExpress.XtraLayout.HitInfo.LayoutGroupHitInfo)
        Try
            Dim g As DevExpress.XtraLayout.LayoutControlGroup = hit.Item
            ' An expanded group gets the stored Hgt, and a collapsed one gets a fixed 40. The
            ' state-changed handler is then called directly to refresh the header text and notify
            ' the host.
            If g.Expanded Then
                Me.Height = Hgt
            Else
                Me.Height = 40
            End If
            DocPanel_ExpandedStateChanged(Nothing, Nothing)
        Catch ex As Exception

        End Try


    End Sub
End Class
