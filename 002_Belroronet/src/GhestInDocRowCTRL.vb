' Edits one document row whose data object is cast to GhestInDocRow: an amount with in/out status,
' two comments, a Shamsi date, a serial number, a belongs-to account and three currency amounts.
' The host must call Initialize first. It sets view mode, row number and row object, binds the
' account lookup, loads the values, locks amount and status on linked rows, and may default the
' account from the document's KasriRow row. SaveValues writes the edits back, and IsItValidate is
' the check before saving. Changes, removal, resizing, focus loss and a balance request reach the
' host only through the DocControl events.
Option Compare Text
Imports PelvaVel
Imports PelvaVel.myTools
Imports PelvaVel.MyMsg

Public Class GhestInDocRowCTRL
    Inherits DevExpress.XtraEditors.XtraUserControl
    Implements DocControl

    ''' <summary>
    ''' Row number shown in the panel caption while expanded; written through RowNumber.
    ''' </summary>
    Dim RowNo As Integer

    ''' <summary>
    ''' Expanded height plus 2 pixels, captured at the end of Initialize and used by the MouseUp
    ''' handler to restore the height after a collapse.
    ''' </summary>
    Public Hgt As Integer = 0
    Public Title0 As String

    ''' <summary>
    ''' Runs only in edit mode. It binds the lookup to person accounts with AccountSysCode as the
    ''' value, and the focus column comes from a setting that falls back to "Title". In view mode
    ''' the combo stays unbound, so LoadValues writes the title as plain text instead.
    ''' </summary>
    Private Sub SetDataSources()
        If Not _ViewMode Then

            Dim ds = AccountCls.AccountsList(AccountCls.CSTAcountCode0.Person, 0)
            BelongToCMB.Properties.DataSource = ds
            BelongToCMB.Properties.DisplayMember = "Title"
            BelongToCMB.Properties.ValueMember = "AccountSysCode"

            Dim colName As String = MySetting.SqlGetSetting("Interface.DocFormAccountCmbFocusField", "Title", MySetting.SettingType.General, Nothing)

            Dim MyBelongCmb = New Customizer.GridLookUpEditCustomizer(Me.BelongToCMB, colName, True)
            MyBelongCmb.LoadLayout("DocFormAccountCMBLookupGrid")
            MyBelongCmb.SetDefaultSettings()
        End If


    End Sub

    ''' <summary>
    ''' 0 means no account. The getter maps an empty value to 0 through NullFilter, and the setter
    ''' maps 0 to DBNull so the lookup shows empty; setting 0 and reading it back gives 0.
    ''' </summary>
    Public Property BelongtoAccountCode As Integer
        Get
            Dim tmp = DataTools.NullFilter(BelongToCMB.EditValue, 0)
            Return CInt(tmp)
        End Get
        Set(value As Integer)
            BelongToCMB.EditValue = IIf(value = 0, DBNull.Value, value)
        End Set
    End Property

    Private _DocumentRow As DocRowCls
    Private _ViewMode As Boolean

    ''' <summary>
    ''' Used as the panel caption while collapsed; DocumentRow must already be set.
    ''' </summary>
    Public Overrides Function ToString() As String Implements DocControl.ToString
        Return _DocumentRow.Account.Title
    End Function

    ''' <summary>
    ''' The cast fails if the row object is not a GhestInDocRow. Each field is read straight from
    ''' its editor.
    ''' </summary>
    Public Sub SaveValues() Implements DocControl.SaveValues
        With CType(_DocumentRow, GhestInDocRow)

            .Amount = AmountValue
            .Comment = CommentBox.EditValue
            .GhestComment = GhestCommentBox.EditValue
            .GhestDate = DateBox.ShamsiDate
            .Belongto = Me.BelongtoAccountCode
            .SerialNo = NumberBox.EditValue
            .Cur1Amount = CurrencyChangeBottonCtrl1.Cur1RepBox.EditValue
            .Cur2Amount = CurrencyChangeBottonCtrl1.Cur2RepBox.EditValue
            .Cur3Amount = CurrencyChangeBottonCtrl1.Cur3RepBox.EditValue
        End With
    End Sub
    Private Sub BelongCMB_KeyUp(sender As Object, e As KeyEventArgs)
        If e.KeyCode = Keys.Delete And e.Modifiers Then
            BelongtoAccountCode = 0
        End If
    End Sub
    ''' <summary>
    ''' An unmatched value in the combo clears the account to 0 instead of keeping the typed text.
    ''' </summary>
    Private Sub CMB_InvalidValue(sender As Object, e As DevExpress.XtraEditors.Controls.InvalidValueExceptionEventArgs)
        BelongtoAccountCode = 0
    End Sub
    ''' <summary>
    ''' The status maps AmountIn to index 0 and anything else to 1. In view mode the combo has no
    ''' data source, so the title is fetched through a new AccountCls and shown as text, with
    ''' Belongto of 0 or below shown as blank.
    ''' </summary>
    Public Sub LoadValues() Implements DocControl.LoadValues
        With CType(_DocumentRow, GhestInDocRow)

            CommentBox.EditValue = .Comment
            StatCMB.SelectedIndex = IIf(.AmountStatus = DocRowCls.AmountStatusEnum.AmountIn, 0, 1)
            AmountBox.EditValue = .Amount
            GhestCommentBox.EditValue = .GhestComment
            DateBox.ShamsiDate = .GhestDate
            If _ViewMode Then
                If .Belongto > 0 Then
                    BelongToCMB.Text = New AccountCls(.Belongto, 0, False).Title
                Else
                    BelongToCMB.Text = ""

                End If
            Else
                Me.BelongtoAccountCode = .Belongto
            End If
            NumberBox.EditValue = .SerialNo
        End With

    End Sub

    ''' <summary>
    ''' A missing account does not fail on its own. The method expands the panel and asks the user;
    ''' only an answer other than Yes returns False and focuses the combo, so Yes accepts the row
    ''' with no account.
    ''' </summary>
    Public Function IsItValidate() As Boolean Implements DocControl.IsItValidate
        If Me.BelongtoAccountCode <= 0 Then
            Me.IsExpanded = True
            If Not MyMsgBox(My.Resources.CheckBelongToNotFilledWAR, MsgBoxStyle.YesNo Or MsgBoxStyle.Critical Or MsgBoxStyle.Question Or MsgBoxStyle.DefaultButton2, "", Nothing, "") = MsgBoxResult.Yes Then
                BelongToCMB.Focus()
                Return False
            End If
        End If

        Return True
    End Function

    ''' <summary>
    ''' True hides the Close button and clears the combo's buttons, while false only stores the
    ''' flag. It must be set before SetDataSources and LoadValues, since both branch on _ViewMode.
    ''' </summary>
    Public WriteOnly Property ViewMode As Boolean Implements DocControl.ViewMode
        Set(ViewModeVar As Boolean)
            _ViewMode = ViewModeVar

            If ViewModeVar = True Then
                Me.Removable = False
                BelongToCMB.Properties.Buttons.Clear()
            End If
        End Set

    End Property

    Private Sub PrivateInitialize()
        Me.IsExpanded = True
    End Sub
    Public Event AccountChanged As DocControl.AccountChangedEventHandler Implements DocControl.AccountChanged
    Public Event BeforChangingSize As DocControl.BeforChangingSizeEventHandler Implements DocControl.BeforChangingSize
    Public Event AmountChanged As DocControl.AmountChangedEventHandler Implements DocControl.AmountChanged
    Public Event AmountStatusChanged As DocControl.AmountStatusChangedEventHandler Implements DocControl.AmountStatusChanged
    Public Event CtrlRemoved As DocControl.CtrlRemovedEventHandler Implements DocControl.CtrlRemoved
    Public Event CtrlSizeChanged As DocControl.CtrlSizeChangedEventHandler Implements DocControl.CtrlSizeChanged
    Public Event BalanceMe As DocControl.BalanceMeEventHandler Implements DocControl.BalanceMe
    Public Event FocusLost As DocControl.FocusLostEventHandler Implements DocControl.FocusLost

    ''' <summary>
    ''' '+' asks the host to balance this row, and clearing KeyChar keeps the character from being
    ''' typed into the amount.
    ''' </summary>
    Private Sub AmountBox_KeyPress(sender As Object, e As KeyPressEventArgs) Handles AmountBox.KeyPress

        If e.KeyChar = "+" Then

            RaiseEvent BalanceMe(Me)
            e.KeyChar = Nothing

        End If
    End Sub

    ''' <summary>
    ''' The setter is ignored while the amount box is read-only, which Initialize sets for linked
    ''' rows, so host balancing cannot overwrite a locked amount.
    ''' </summary>
    Public Property AmountValue As Decimal Implements DocControl.AmountValue
        Get
            Return AmountBox.EditValue
        End Get
        Set(value As Decimal)
            If Not AmountBox.Properties.ReadOnly Then
                AmountBox.EditValue = value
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

    ''' <summary>
    ''' Index 0 reads as AmountIn and any other index as AmountOut; the setter does nothing while
    ''' the combo is read-only.
    ''' </summary>
    Public Property RowAmountStatus As DocRowCls.AmountStatusEnum Implements DocControl.RowAmountStatus
        Get
            Return IIf(StatCMB.SelectedIndex = 0, DocRowCls.AmountStatusEnum.AmountIn, DocRowCls.AmountStatusEnum.AmountOut)
        End Get
        Set(value As DocRowCls.AmountStatusEnum)
            If StatCMB.Properties.ReadOnly Then
            Else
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
    ''' When collapsed, the caption shows the account title; when expanded, it shows the row number
    ''' formatted "##", so 7 gives "7" and 0 gives an empty caption. The client size then follows
    ''' the panel, and CtrlSizeChanged lets the host re-lay out.
    ''' </summary>
    Private Sub DocPanel_ExpandedStateChanged(sender As Object, e As EventArgs)
        Select Case DocPanel.Expanded
            Case False
                DocPanel.Text = Me.ToString
            Case True
                DocPanel.Text = Format(RowNo, "##")
        End Select
        Me.ClientSize = New Size(DocPanel.Width, DocPanel.Height)

        RaiseEvent CtrlSizeChanged(Me)
    End Sub

    ''' <summary>
    ''' The setter also refreshes the caption at once, without waiting for an expand change.
    ''' </summary>
    Public Property RowNumber As Integer Implements DocControl.RowNumber
        Get
            Return Me.RowNo
        End Get
        Set(value As Integer)
            Me.RowNo = value
            DocPanel.Text = Format(value, "##")
        End Set
    End Property

    Private Sub StatCMB_Modified(sender As Object, e As EventArgs) Handles StatCMB.EditValueChanged
        RaiseEvent AmountStatusChanged(Me)
    End Sub

    ''' <summary>
    ''' Only the header button captioned "Close" raises CtrlRemoved, and the host performs the
    ''' removal.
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
            ' Shows or hides only the header buttons whose caption is "Close".
            For Each btn As DevExpress.XtraEditors.ButtonPanel.IBaseButton In DocPanel.CustomHeaderButtons
                If btn.Properties.Caption = "Close" Then btn.Properties.Visible = value
            Next
        End Set
    End Property

    ''' <summary>
    ''' The order matters: the view mode comes first because the next calls branch on it, and the
    ''' row is set before loading. The read-only lock is applied after LoadValues, so the loaded
    ''' values stay visible.
    ''' </summary>
    Public Sub Initialize(DocRow As DocRowCls, ViewModeVar As Boolean, RowNo As Integer) Implements DocControl.Initialize
        Me.ViewMode = ViewModeVar

        Me.RowNumber = RowNo
        Me.DocumentRow = DocRow
        Me.SetDataSources()
        Me.LoadValues()

        If _DocumentRow.LinkFrom > 0 Or _DocumentRow.LinkedTo > 0 Then
            AmountBox.Properties.ReadOnly = True
            StatCMB.Properties.ReadOnly = True
        End If


        ' In edit mode, when no account was loaded, the account code is copied from the document's
        ' KasriRow row, but only if that row and its control both exist.
        If BelongtoAccountCode = 0 And Not _ViewMode Then
            Dim tmpDoc As DocumentCls = DocRow.OwnerDoc
            Dim tmpDocRow As DocRowCls = tmpDoc.GetSpecialDocRow(DocRowCls.DocRowTypeCst.KasriRow, Nothing)

            If Not tmpDocRow Is Nothing Then
                If Not tmpDocRow.DocRowCTRL Is Nothing Then
                    BelongtoAccountCode = tmpDocRow.DocRowCTRL.accountcode
                End If

            End If

        End If
        ' PrivateInitialize expands the panel first, so Hgt records the expanded height.
        PrivateInitialize()
        Hgt = DocPanel.Height + 2

        Me.Height = DocPanel.Height + 2

    End Sub

    Private Sub DocPanel_ExpandedStateChanging(sender As Object, e As System.ComponentModel.CancelEventArgs)
        RaiseEvent BeforChangingSize(Me)
    End Sub

    ''' <summary>
    ''' A collapsed row passes focus on to the next control on the parent form.
    ''' </summary>
    Private Sub DocRowCTRL_GotFocus(sender As Object, e As EventArgs) Handles Me.GotFocus
        If Not Me.IsExpanded Then
            VisualTools.NextFocus(Me.ParentForm, Me)
        End If



    End Sub

    ''' <summary>
    ''' Ctrl+Delete empties the comment.
    ''' </summary>
    Private Sub CommentBox_KeyDown(sender As Object, e As KeyEventArgs) Handles CommentBox.KeyDown
        If e.KeyCode = Keys.Delete And e.Control Then
            CommentBox.EditValue = Nothing

        End If
    End Sub

    Private Sub GhestInDocRowCTRL_Load(sender As Object, e As EventArgs) Handles Me.Load

    End Sub

    Private Sub DocRowCTRL_Leave(sender As Object, e As EventArgs) Handles Me.Leave
        RaiseEvent FocusLost(Me)
    End Sub

    Public ReadOnly Property ExpandedHeight As Integer Implements DocControl.ExpandedHeight
        Get
            Return DocPanel.Height
        End Get
    End Property

    ''' <summary>
    ''' Passes the rate control to the currency button control, whose three boxes SaveValues reads.
    ''' </summary>
    Public WriteOnly Property CurrencyControl As CurrencyRateEditCtrl Implements DocControl.CurrencyControl
        Set(value As CurrencyRateEditCtrl)
            CurrencyChangeBottonCtrl1.CurrencyRateControl = value

        End Set
    End Property

    ''' <summary>
    ''' Handles MouseUp despite its name. A hit on a layout group sets the height to Hgt when
    ''' expanded or to 40 when collapsed, then refreshes the caption and raises the size event. Any
    ''' other hit leaves H as Nothing, and the exception that follows is caught, leaving the height
    ''' unchanged.
    ''' </summary>
    Private Sub DocPanel_MouseDown(sender As Object, e As MouseEventArgs) Handles DocPanel.MouseUp
        Dim H As DevExpress.XtraLayout.HitInfo.LayoutGroupHitInfo
        H = TryCast(MainLayout.CalcHitInfo(e.Location), DevExpress.XtraLayout.HitInfo.LayoutGroupHitInfo)
        Try
            Dim CurLayoutGroup As DevExpress.XtraLayout.LayoutControlGroup = H.Item
            If CurLayoutGroup.Expanded Then
                Me.Height = Me.Hgt
            Else
                Me.Height = 40
            End If
            DocPanel_ExpandedStateChanged(Nothing, Nothing)
        Catch ex As Exception

        End Try

    End Sub


End Class
