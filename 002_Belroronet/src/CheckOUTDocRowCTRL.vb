' Edits one cheque-payment row of a document inside a collapsible DevExpress layout group, and
' exposes it to the parent document form through the DocControl interface. Initialize must run
' first: it binds the DocRowCls, copies its values into the editors, fills the bank and owner
' lookups, and picks a default owner account from other rows of the same document. SaveValues
' writes the editors back into the row. The control signals amount, status, size, removal and
' focus changes to the parent through events. When the row raises SaveCompleted, the cheque can be
' printed. With Option Compare Text, string tests such as the "Close" caption check and the empty
' CheckDate test ignore case.
Option Compare Text

Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors
Imports PelvaVel
Imports PelvaVel.MyMsg
Imports PelvaVel.myTools.DataTools
Imports PelvaVel.myTools.VisualTools

Public Class CheckOUTDocRowCTRL
    Implements DocControl

    ''' <summary>
    ''' Height of the control when expanded: the panel height plus 2, captured at the end of
    ''' Initialize. DocPanel_MouseDown restores this height when the group is expanded again.
    ''' </summary>
    Public Hgt As Integer = 0
    Public Title0 As String
    ''' <summary>
    ''' Row number shown in the panel caption while the row is expanded.
    ''' </summary>
    Private RowNo As Integer

    ''' <summary>
    ''' Declared WithEvents so that assigning a new row through DocumentRow also moves the
    ''' SaveCompleted handler to that row.
    ''' </summary>
    Private WithEvents _DocumentRow As DocRowCls
    Private _ViewMode As Boolean

#Region " Private Prosedures and Functions "

    ''' <summary>
    ''' Fills the bank and owner lookups. Initialize calls it after LoadValues, so AccountCode
    ''' already holds the row's bank code when the empty-bank default below is checked.
    ''' </summary>
    Private Sub SetDataSources()
        Dim tbl As DataTable

        'جدول بانکها
        tbl = BankAccount.BankNameList()
        BanksNameCMB.Properties.DataSource = tbl

        ' With no bank accounts defined, the user is told so, and the message names the title of
        ' the bank account group. Otherwise a row with no bank code defaults to the first bank in
        ' the list.
        If tbl.Rows.Count = 0 Then
            MyMsgBox(String.Format(My.Resources.NotAnyAccountsDefined, New AccountUpCls(AccountCls.CSTAcountCode0.Bank).Title))
        Else
            If AccountCode = 0 Then
                BanksNameCMB.ItemIndex = 0
            End If
        End If

        ' Owner candidates are the person accounts. The combo shows Title and stores
        ' AccountSysCode, which is the value BelongtoAccountCode reads.
        tbl = AccountCls.AccountsList(AccountCls.CSTAcountCode0.Person, 0)
        BelongToCMB.Properties.DataSource = tbl

        BelongToCMB.Properties.DisplayMember = "Title"
        BelongToCMB.Properties.ValueMember = "AccountSysCode"

        ' The lookup grid focuses the column named in the user's setting, falling back to "Title".
        ' The saved grid layout is loaded first and the default settings are applied after it.
        Dim currColName As String = CStr(MySetting.SqlGetSetting("Interface.DocFormAccountCmbFocusField", "Title"))
        Dim gle = New Customizer.GridLookUpEditCustomizer(BelongToCMB, currColName, True)
        gle.LoadLayout("DocFormAccountCMBLookupGrid")

        gle.SetDefaultSettings()

    End Sub
#End Region

    ''' <summary>
    ''' 0 stands for "no owner". The setter turns 0 into DBNull so the combo shows empty, and the
    ''' getter maps a null EditValue back to 0, so 0 survives a round trip.
    ''' </summary>
    Public Property BelongtoAccountCode As Integer
        Get
            Return CInt(PelvaVel.myTools.DataTools.NullFilter(BelongToCMB.EditValue, 0))
        End Get
        Set(value As Integer)
            BelongToCMB.EditValue = IIf(value = 0, DBNull.Value, value)
        End Set
    End Property

    Public Property AccountCode As Integer
        Get
            Return CInt(PelvaVel.myTools.DataTools.NullFilter(BanksNameCMB.EditValue, 0))
        End Get
        Set(value As Integer)
            BanksNameCMB.EditValue = IIf(value = 0, DBNull.Value, value)
        End Set
    End Property

    ''' <summary>
    ''' Text shown in the panel header while the row is collapsed: the selected bank's display name.
    ''' </summary>
    Public Overrides Function ToString() As String Implements DocControl.ToString
        Return BanksNameCMB.Text
    End Function

    ''' <summary>
    ''' Copies every editor back into the row. The CType fails unless the bound row is a
    ''' CheckOUTDocRow. The three currency amounts come from the embedded currency control's boxes.
    ''' </summary>
    Public Sub SaveValues() Implements DocControl.SaveValues
        With CType(_DocumentRow, CheckOUTDocRow)
            .AmountStatus = Me.RowAmountStatus
            .Amount = Me.AmountValue
            .Comment = CStr(CommentBox.EditValue)
            .BankCode = AccountCode
            .CheckComment = CStr(CheckCommentBox.EditValue)
            .CheckDate = DateBox.ShamsiDate
            .Belongto = BelongtoAccountCode
            .SerialNo = CLng(NumberBox.EditValue)

            .Cur1Amount = CDec(CurrencyChangeBottonCtrl1.Cur1RepBox.EditValue)
            .Cur2Amount = CDec(CurrencyChangeBottonCtrl1.Cur2RepBox.EditValue)
            .Cur3Amount = CDec(CurrencyChangeBottonCtrl1.Cur3RepBox.EditValue)
        End With
    End Sub

    Private Sub BelongCMB_KeyUp(sender As System.Object, e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Delete And e.Modifiers Then
            Me.BelongtoAccountCode = 0
        End If
    End Sub

    Private Sub BelongCMB_InvalidValue(sender As Object, e As InvalidValueExceptionEventArgs)
        BelongtoAccountCode = 0
    End Sub

    ''' <summary>
    ''' Copies the row into the editors. Status index 0 means AmountIn and index 1 means AmountOut,
    ''' the same mapping RowAmountStatus uses.
    ''' </summary>
    Public Sub LoadValues() Implements DocControl.LoadValues
        With CType(_DocumentRow, CheckOUTDocRow)
            CommentBox.EditValue = .Comment
            StatCMB.SelectedIndex = IIf(.AmountStatus = DocRowCls.AmountStatusEnum.AmountIn, 0, 1)
            AmountBox.EditValue = .Amount

            AccountCode = .BankCode
            CheckCommentBox.EditValue = .CheckComment
            ' A row with no cheque date shows today's date instead of an empty box.
            DateBox.ShamsiDate = IIf(.CheckDate = "", AppVar.TodayDate, .CheckDate)
            NumberBox.EditValue = .SerialNo


            BelongtoAccountCode = .Belongto

            ' A row with no detail code and a zero amount is treated as new and pre-filled from
            ' the last cheque issued.
            If _DocumentRow.DetailCode = 0 And _DocumentRow.Amount = 0 Then FillLastCheck()

        End With

    End Sub

    ''' <summary>
    ''' A missing owner is only a warning: answering Yes continues, and No returns focus to the
    ''' owner combo. A missing bank always fails. Both paths expand the panel first so the focused
    ''' editor can be seen.
    ''' </summary>
    Public Function IsItValidate() As Boolean Implements DocControl.IsItValidate
        If BelongtoAccountCode <= 0 Then
            IsExpanded = True
            If MyMsgBox(My.Resources.CheckBelongToNotFilledWAR, MsgBoxStyle.Critical Or MsgBoxStyle.Question Or MsgBoxStyle.DefaultButton2 Or MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then
                BelongToCMB.Focus()
                Return False
            End If
        End If

        If AccountCode <= 0 Then
            IsExpanded = True
            MyMsgBox(My.Resources.NotValidAccount, MsgBoxStyle.Critical)
            BanksNameCMB.Focus()
            Return False
        End If

        Return True
    End Function

    Private Sub CMB_InvalidValue(sender As Object, e As InvalidValueExceptionEventArgs) Handles BanksNameCMB.InvalidValue
        AccountCode = 0
    End Sub

    ''' <summary>
    ''' Setting true hides the close button and strips the lookup buttons. Setting false changes
    ''' nothing already set.
    ''' </summary>
    Public WriteOnly Property ViewMode() As Boolean Implements DocControl.ViewMode
        Set(value As Boolean)
            _ViewMode = value
            If value Then
                Me.Removable = False
                BanksNameCMB.Properties.Buttons.Clear()
                BelongToCMB.Properties.Buttons.Clear()
            End If
        End Set
    End Property

    ''' <summary>
    ''' Expands the panel. A row linked from or to another row keeps its bank combo read-only.
    ''' </summary>
    Private Sub PrivateInitialize()

        IsExpanded = True

        If _DocumentRow.LinkFrom > 0 Or _DocumentRow.LinkedTo > 0 Then
            BanksNameCMB.Properties.ReadOnly = True
        End If

    End Sub


    Public Event AccountChanged(ByVal Sender As DocControl) Implements DocControl.AccountChanged
    Public Event BeforChangingSize(ByVal Sender As DocControl) Implements DocControl.BeforChangingSize
    Public Event AmountChanged(ByVal Sender As DocControl) Implements DocControl.AmountChanged
    Public Event AmountStatusChanged(ByVal Sender As DocControl) Implements DocControl.AmountStatusChanged
    Public Event CtrlRemoved(ByVal Sender As DocControl) Implements DocControl.CtrlRemoved
    Public Event CtrlSizeChanged(ByVal Sender As DocControl) Implements DocControl.CtrlSizeChanged
    Public Event BalanceMe(ByVal Sender As DocControl) Implements DocControl.BalanceMe
    Public Event FocusLost(ByVal Sender As DocControl) Implements DocControl.FocusLost

#Region "Form Control"

    ''' <summary>
    ''' Pressing "+" in the amount box asks the parent to balance this row. The key is replaced with
    ''' a null character so that no "+" is typed.
    ''' </summary>
    Private Sub AmountBox_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles AmountBox.KeyPress
        If e.KeyChar = "+" Then
            RaiseEvent BalanceMe(Me)
            e.KeyChar = ControlChars.NullChar
        End If
    End Sub

    Public Property AmountValue As Decimal Implements DocControl.AmountValue
        Get
            Return CDec(AmountBox.EditValue)
        End Get
        Set(value As Decimal)
            ' Writes are ignored while the box is read-only, which Initialize sets for linked
            ' rows.
            If AmountBox.Properties.ReadOnly = False Then AmountBox.EditValue = value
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
            If StatCMB.Properties.ReadOnly = False Then StatCMB.SelectedIndex = IIf(value = DocRowCls.AmountStatusEnum.AmountIn, 0, 1)
        End Set
    End Property

    Public Property RowComment As String Implements DocControl.RowComment
        Get
            Return CStr(CommentBox.EditValue)
        End Get
        Set(value As String)
            CommentBox.EditValue = value
        End Set
    End Property

    ''' <summary>
    ''' A collapsed panel shows the bank name and an expanded one shows the row number. The control
    ''' is then resized to the panel and the parent is told the size changed.
    ''' </summary>
    Private Sub DocPanel_ExpandedStateChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Select Case DocPanel.Expanded
            Case False
                DocPanel.Text = Me.ToString()
            Case True
                DocPanel.Text = Format(RowNo)
        End Select
        Me.ClientSize = New Size(DocPanel.Width, DocPanel.Height)
        RaiseEvent CtrlSizeChanged(Me)
    End Sub

    Public Property RowNumber As Integer Implements DocControl.RowNumber
        Get
            Return RowNo
        End Get
        Set(value As Integer)
            RowNo = value
            ' The "##" pattern prints 12 as "12".
            DocPanel.Text = Format(value, "##")
        End Set
    End Property


    Private Sub StatCMB_Modified(sender As Object, e As EventArgs) Handles StatCMB.EditValueChanged
        RaiseEvent AmountStatusChanged(Me)

    End Sub

    ''' <summary>
    ''' Only the header button captioned "Close" removes the row. The control only raises
    ''' CtrlRemoved and leaves the removal to the parent.
    ''' </summary>
    Private Sub DeleteBtn_Click(sender As Object, e As DevExpress.XtraBars.Docking2010.BaseButtonEventArgs) Handles DocPanel.CustomButtonClick
        Dim mnu As DevExpress.XtraLayout.LayoutControlGroup = TryCast(sender, DevExpress.XtraLayout.LayoutControlGroup)
        If e.Button.Properties.Caption = "Close" Then
            RaiseEvent CtrlRemoved(Me)
        End If
    End Sub

    Private Sub AmountBox_Modified(sender As System.Object, e As System.EventArgs) Handles AmountBox.EditValueChanged
        RaiseEvent AmountChanged(Me)
    End Sub

    ''' <summary>
    ''' Works on the header button captioned "Close". Reading returns False when no such button
    ''' exists.
    ''' </summary>
    Public Property Removable() As Boolean Implements DocControl.Removable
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
    ''' The order of steps matters. The row is loaded before the data sources, so SetDataSources
    ''' sees the loaded bank code. Values are loaded before the amount and status fields are locked,
    ''' because the setters of those fields skip read-only editors.
    ''' </summary>
    Public Sub Initialize(ByVal DocRow As DocRowCls, ByVal ViewModeVar As Boolean, ByVal RowNo As Integer) Implements DocControl.Initialize
        Me.ViewMode = ViewModeVar
        Me.RowNumber = RowNo

        Me.DocumentRow = DocRow

        LoadValues()
        SetDataSources()

        If _DocumentRow.LinkFrom > 0 Or _DocumentRow.LinkedTo > 0 Then
            AmountBox.Properties.ReadOnly = True
            StatCMB.Properties.ReadOnly = True
        End If

        ' An empty owner in edit mode is taken from another row of the same document. The
        ' cheque-receipt row's control account is tried first, then the invoice row's invoice
        ' account, then the account of the cheque-payment row read through InvoiceDocRow.
        If BelongtoAccountCode = 0 And Not _ViewMode Then
            Dim dr As DocRowCls = DocRow.OwnerDoc.GetSpecialDocRow(DocRowCls.DocRowTypeCst.ChequeReceipt)
            If Not dr Is Nothing AndAlso Not dr.DocRowCTRL Is Nothing Then
                Me.BelongtoAccountCode = CInt(dr.DocRowCTRL.accountcode)
            Else
                dr = DocRow.OwnerDoc.GetSpecialDocRow(DocRowCls.DocRowTypeCst.Invoice)
                If Not dr Is Nothing Then
                    Me.BelongtoAccountCode = CType(dr, InvoiceDocRow).Invoice.FK_AccountSysCode
                Else
                    dr = DocRow.OwnerDoc.GetSpecialDocRow(DocRowCls.DocRowTypeCst.ChequePayment)
                    If Not dr Is Nothing Then
                        Me.BelongtoAccountCode = CType(dr, InvoiceDocRow).Invoice.FK_AccountSysCode
                    Else
                    End If
                End If
            End If
        Else

        End If

        PrivateInitialize()


        ' Recorded after the panel was expanded in PrivateInitialize, so Hgt holds the expanded
        ' height.
        Me.Hgt = DocPanel.Height + 2
        Me.Height = DocPanel.Height + 2

        ' Uses the same "CheckOutRow" key that the Leave handler saves under, so layout edits
        ' carry over to every later row of this type.
        FormLayout.RestoreFormLayoutFromDataBase(Me.MainLayout, "CheckOutRow")

    End Sub

#End Region

    Private Sub DocPanel_ExpandedStateChanging(sender As Object, e As System.ComponentModel.CancelEventArgs)
        RaiseEvent BeforChangingSize(Me)
    End Sub

    ''' <summary>
    ''' A collapsed row does not take focus and passes it on to the next control of the form.
    ''' </summary>
    Private Sub DocRowCTRL_GotFocus(sender As Object, e As EventArgs) Handles Me.GotFocus
        If Not Me.IsExpanded Then NextFocus(Me.ParentForm, Me)
    End Sub


    Private Sub CheckOUTDocRowCTRL_Load(sender As Object, e As EventArgs) Handles Me.Load
        LoadFormSetting()
    End Sub

    ''' <summary>
    ''' The print checkbox is usable only when the licence has the cheque-print feature. It is
    ''' checked only if the stored setting is true and the box is enabled. Any failure leaves the
    ''' checkbox as it was.
    ''' </summary>
    Private Sub LoadFormSetting()
        Try
            PrintActivateChk.Enabled = AppVar.LockInfo.CheckFeature(LockCls.Feature.CheckPrint)
            ' The setting key includes the control's Name, so a control named "Row1" reads
            ' "Interface.Row1PrintActive".
            PrintActivateChk.Checked = MySetting.SqlGetSetting("Interface." & Name & "PrintActive", False, , Name & "PrintActive") And PrintActivateChk.Enabled
        Catch ex As Exception

        End Try

    End Sub

    Private Sub SaveFormSetting()
        Try
            MySetting.SqlSaveSetting("Interface." & Name & "PrintActive", PrintActivateChk.Checked)
        Catch ex As Exception

        End Try

    End Sub

    Private Sub PrintActivateChk_Click(sender As Object, e As EventArgs) Handles PrintActivateChk.Click
        SaveFormSetting()
    End Sub

    ''' <summary>
    ''' Once the bound row reports a completed save, the cheque is printed if printing is switched
    ''' on.
    ''' </summary>
    Private Sub _DocumentRow_SaveCompleted(ByVal Sender As DocRowCls) Handles _DocumentRow.SaveCompleted
        If PrintActivateChk.Checked Then PrintCheckOutSystem.PrintCheck(CType(Sender, CheckOUTDocRow), Nothing, False)
    End Sub

    ''' <summary>
    ''' Pre-fills a new row from the most recent cheque-payment row, whose detail code comes back as
    ''' the stored procedure's return value. A result of 0 or null leaves the editors untouched.
    ''' Errors are swallowed, and the command is disposed in every case.
    ''' </summary>
    Private Sub FillLastCheck()
        Dim cmd As MySqlServer.CustomCommand = Nothing
        Try
            cmd = New MySqlServer.CustomCommand("[STPGetLastCheckOutDetailCode]", Nothing, CommandType.StoredProcedure, Nothing, False, False, 0)
            cmd.Parameter("R", 0, ParameterDirection.ReturnValue)
            cmd.Execute(False)
            If NullFilter(cmd.Parameter("R"), 0) > 0 Then
                Dim chqRow As New CheckOUTDocRow(CInt(cmd.Parameter("R")))

                ' The bank is copied only when none is set yet. Comment and date are always
                ' copied, and the serial number advances by one, so a last serial of 1045 gives
                ' 1046.
                If Me.AccountCode = 0 Then
                    Me.AccountCode = chqRow.BankCode
                End If
                CheckCommentBox.EditValue = chqRow.CheckComment
                DateBox.ShamsiDate = chqRow.CheckDate
                NumberBox.EditValue = chqRow.SerialNo + 1
            End If
        Catch ex As Exception

        Finally
            If cmd IsNot Nothing Then cmd.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Ctrl+Delete clears the comment.
    ''' </summary>
    Private Sub CommentBox_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles CommentBox.KeyDown
        If e.KeyCode = Keys.Delete And e.Control Then
            CommentBox.EditValue = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Saves the current layout under "CheckOutRow" before telling the parent that focus left the
    ''' row.
    ''' </summary>
    Private Sub DocRowCTRL_Leave(sender As Object, e As EventArgs) Handles Me.Leave
        FormLayout.AddFormLayoutToDataBase(Me.MainLayout, "CheckOutRow")
        RaiseEvent FocusLost(Me)
    End Sub

    ''' <summary>
    ''' Reports the panel's current height, which is the collapsed height while the panel is
    ''' collapsed.
    ''' </summary>
    Public ReadOnly Property ExpandedHeight As Integer Implements DocControl.ExpandedHeight
        Get
            Return DocPanel.Height
        End Get
    End Property

    ''' <summary>
    ''' Hands the rate control to the embedded currency control, whose three amount boxes SaveValues
    ''' reads.
    ''' </summary>
    Public WriteOnly Property CurrencyControl As CurrencyRateEditCtrl Implements DocControl.CurrencyControl
        Set(value As CurrencyRateEditCtrl)
            CurrencyChangeBottonCtrl1.CurrencyRateControl = value
        End Set
    End Property


    ''' <summary>
    ''' Runs on mouse-up. A click on the group sets the height to Hgt when expanded and to 40 when
    ''' collapsed, then reruns the caption and size update. A click that misses a group leaves hi as
    ''' Nothing, and the exception this raises is swallowed.
    ''' </summary>
    Private Sub DocPanel_MouseDown(sender As Object, e As MouseEventArgs) Handles DocPanel.MouseUp
        Dim hi As DevExpress.XtraLayout.HitInfo.LayoutGroupHitInfo
        hi = TryCast(MainLayout.CalcHitInfo(e.Location), DevExpress.XtraLayout.HitInfo.LayoutGroupHitInfo)
        Try

            Dim LayoutGroup As DevExpress.XtraLayout.LayoutControlGroup = CType(hi.Item, DevExpress.XtraLayout.LayoutControlGroup)

            If LayoutGroup.Expanded Then
                Me.Height = Hgt
            Else
                Me.Height = 40
            End If
            DocPanel_ExpandedStateChanged(Nothing, Nothing)

        Catch ex As Exception

        End Try
    End Sub
End Class
