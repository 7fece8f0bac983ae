' Edits one incoming check row of a document in a collapsible panel. The control binds an
' owner-account lookup and an inquiry-status combo, shows a CheckInDocRow's fields, copies them
' back on SaveValues, and raises events so the host document can react to changes in amount,
' status, size, removal and focus. Initialize must run first: it sets view mode, row number and
' the row, and binds data sources before loading values into them. A new, empty row is prefilled
' from the last saved check, and a missing owner account is taken from other rows of the owning
' document. Option Compare Text makes the "Close" and "+" string comparisons case-insensitive.
Option Compare Text

Imports System.Windows.Forms
Imports DevExpress.Utils
Imports PelvaVel
Imports PelvaVel.myTools
Imports PelvaVel.myTools.DataTools
Imports PelvaVel.MyMsg


Public Class CheckInDocRowCTRL
    Implements DocControl
    Public Title0 As String
    ''' <summary>
    ''' Row number shown in the panel header while it is expanded; RowNumber sets it.
    ''' </summary>
    Private RowNo As Integer
    ''' <summary>
    ''' The row being edited. SaveValues and LoadValues cast it to CheckInDocRow, so any other
    ''' DocRowCls subtype fails there.
    ''' </summary>
    Private _DocumentRow As DocRowCls
    ''' <summary>
    ''' Set only through ViewMode. When it is true, bank names are not loaded and Initialize does
    ''' not look up a default owner account.
    ''' </summary>
    Private _ViewMode As Boolean
#Region "Control Form Definition"
    ''' <summary>
    ''' Must run before LoadValues, because the lookups need their data sources before edit values
    ''' are assigned. The customizer's focus field comes from a general setting, with "Title" as the
    ''' default. A saved grid layout is loaded, and then default settings are applied.
    ''' </summary>
    Private Sub SetDataSources()
        Dim dt = AccountCls.AccountsList(AccountCls.CSTAcountCode0.Person, 0)
        BelongToCMB.Properties.DataSource = dt
        BelongToCMB.Properties.DisplayMember = "Title"
        BelongToCMB.Properties.ValueMember = "AccountSysCode"
        Dim v = CStr(MySetting.SqlGetSetting("Interface.DocFormAccountCmbFocusField", "Title", MySetting.SettingType.General, Nothing))
        Dim x As New Customizer.GridLookUpEditCustomizer(BelongToCMB, v, True)

        x.LoadLayout("DocFormAccountCMBLookupGrid")

        x.SetDefaultSettings()
        SayadiInquiryStatusCMB.Properties.DataSource = CheckInDocRow.SayadiInquiryStatusList()
        SayadiInquiryStatusCMB.Properties.DisplayMember = "Title"
        SayadiInquiryStatusCMB.Properties.ValueMember = "ID"
    End Sub
    ''' <summary>
    ''' Zero means no owner account. The getter maps a null edit value to 0 through NullFilter. The
    ''' setter stores DBNull for 0, so the lookup shows empty instead of searching for key 0.
    ''' </summary>
    Public Property BelongtoAccountCode As Integer
        Get
            Return NullFilter(BelongToCMB.EditValue, 0)
        End Get
        Set(value As Integer)
            BelongToCMB.EditValue = IIf(value = 0, DBNull.Value, value)
        End Set
    End Property
    Public Property SayadiStatusCode As Integer
        Get
            Return NullFilter(SayadiInquiryStatusCMB.EditValue, 0)
        End Get
        Set(value As Integer)
            SayadiInquiryStatusCMB.EditValue = IIf(value = 0, DBNull.Value, value)
        End Set
    End Property
    ''' <summary>
    ''' Initialize calls this after LoadValues. Any exception while reading the bank list is
    ''' swallowed, which leaves the list partly or wholly empty instead of aborting initialization.
    ''' </summary>
    Private Sub FillBankName()
        If _ViewMode Then Exit Sub
        Try
            For Each row As DataRow In CheckInDocRow.BankList.Rows
                BanksName.Properties.Items.Add(row("BankName"))
            Next
        Catch ex As Exception
        End Try
    End Sub

''' <summary>
''' Used as the panel caption while the row is collapsed. It needs _DocumentRow and its Account to
''' be set.
''' </summary>
Public Overrides Function ToString() As String Implements DocControl.ToString
        Return _DocumentRow.Account.Title
    End Function

    ''' <summary>
    ''' AmountStatus is not written here; the host reads it through RowAmountStatus. The three
    ''' currency amounts come from the embedded currency button control.
    ''' </summary>
    Sub SaveValues() Implements DocControl.SaveValues
        Dim v = CType(_DocumentRow, CheckInDocRow)
        v.Amount = AmountValue
        v.Comment = CommentBox.EditValue
        v.ACCNo = HesabNoBox.EditValue
        v.BankName = BanksName.EditValue
        v.CheckComment = CheckCommentBox.EditValue
        v.CheckDate = DateBox.ShamsiDate
        v.Belongto = BelongtoAccountCode
        v.SerialNo = NumberBox.EditValue
        v.SayadiCode = SayadiCodeBox.EditValue
        v.IsTransferred = IsTransferredCHK.Checked
        v.SayadiInquiryStatusCode = SayadiStatusCode
        v.Cur1Amount = CurrencyChangeBottonCtrl1.Cur1RepBox.EditValue
        v.Cur2Amount = CurrencyChangeBottonCtrl1.Cur2RepBox.EditValue
        v.Cur3Amount = CurrencyChangeBottonCtrl1.Cur3RepBox.EditValue
    End Sub

    Sub LoadValues() Implements DocControl.LoadValues
        Dim v = CType(_DocumentRow, CheckInDocRow)
        CommentBox.EditValue = v.Comment
        ' Index 0 means AmountIn, and any other status maps to index 1, the same mapping
        ' RowAmountStatus uses.
        StatCMB.SelectedIndex = IIf(v.AmountStatus = DocRowCls.AmountStatusEnum.AmountIn, 0, 1)
        AmountBox.EditValue = v.Amount
        HesabNoBox.EditValue = v.ACCNo
        BanksName.EditValue = v.BankName
        CheckCommentBox.EditValue = v.CheckComment
        DateBox.ShamsiDate = v.CheckDate
        SayadiCodeBox.EditValue = v.SayadiCode
        IsTransferredCHK.Checked = v.IsTransferred
        SayadiStatusCode = v.SayadiInquiryStatusCode
        BelongtoAccountCode = v.Belongto
        NumberBox.EditValue = v.SerialNo
        ' A row with no detail code and a zero amount counts as new. The last check's details then
        ' overwrite the account number, bank, comment, date and serial just loaded.
        If _DocumentRow.DetailCode = 0 And _DocumentRow.Amount = 0 Then
            FillLastCheck()
        End If
    End Sub

    Private Sub BelongCMB_KeyUp(sender As Object, e As KeyEventArgs)
        If e.KeyCode = Keys.Delete And e.Modifiers Then
            BelongtoAccountCode = 0
        End If
    End Sub

    ''' <summary>
    ''' A value the lookup cannot resolve resets the owner to none, so the property never holds an
    ''' unmatched code.
    ''' </summary>
    Private Sub CMB_InvalidValue(sender As Object, e As DevExpress.XtraEditors.Controls.InvalidValueExceptionEventArgs)
        BelongtoAccountCode = 0
    End Sub

    ''' <summary>
    ''' A missing owner only warns. The panel is expanded so the field is visible. Only an explicit
    ''' Yes accepts the row; DefaultButton2 makes No the default answer, which refocuses the lookup
    ''' and fails validation.
    ''' </summary>
    Function IsItValidate() As Boolean Implements DocControl.IsItValidate

        If BelongtoAccountCode <= 0 Then
            IsExpanded = True
            If MyMsgBox(My.Resources.Resources.CheckBelongToNotFilledWAR, MsgBoxStyle.YesNo + MsgBoxStyle.Question + MsgBoxStyle.Critical + MsgBoxStyle.DefaultButton2, "", Nothing, "") <> MsgBoxResult.Yes Then
                BelongToCMB.Focus()
                Return False
            End If
        End If
        Return True
    End Function

    ''' <summary>
    ''' Turning view mode on hides the Close button and strips the lookup's buttons. Setting it back
    ''' to false restores neither.
    ''' </summary>
    WriteOnly Property ViewMode As Boolean Implements DocControl.ViewMode
        Set(value As Boolean)
            _ViewMode = value
            If value Then
                Removable = False
                BelongToCMB.Properties.Buttons.Clear()
            End If
        End Set
    End Property
#End Region
    ''' <summary>
    ''' Runs at the end of Initialize, so the panel is expanded when its height is recorded into
    ''' Hgt.
    ''' </summary>
    Private Sub PrivateInitialize()
        IsExpanded = True


    End Sub


    Event AccountChanged(RowCtrl As DocControl) Implements DocControl.AccountChanged
    Event BeforChangingSize(RowCtrl As DocControl) Implements DocControl.BeforChangingSize
    Event AmountChanged(RowCtrl As DocControl) Implements DocControl.AmountChanged
    Event AmountStatusChanged(RowCtrl As DocControl) Implements DocControl.AmountStatusChanged
    Event CtrlRemoved(RowCtrl As DocControl) Implements DocControl.CtrlRemoved
    Event CtrlSizeChanged(RowCtrl As DocControl) Implements DocControl.CtrlSizeChanged
    Event BalanceMe(RowCtrl As DocControl) Implements DocControl.BalanceMe
    Event FocusLost(RowCtrl As DocControl) Implements DocControl.FocusLost

    Private Sub AmountBox_KeyPress(sender As Object, e As KeyPressEventArgs) Handles AmountBox.KeyPress

        ' "+" asks the host to balance this row. The key is replaced with Chr(0) so the character
        ' never reaches the amount box.
        If CStr(e.KeyChar) = "+" Then
            RaiseEvent BalanceMe(Me)
            e.KeyChar = Chr(0)
        End If

    End Sub

    ''' <summary>
    ''' The setter is ignored while the box is read-only, which Initialize sets for linked rows, so
    ''' host balancing cannot change a linked amount.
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
    Public Property DocumentRow() As DocRowCls Implements DocControl.DocumentRow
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
            Return CType(IIf(StatCMB.SelectedIndex = 0, DocRowCls.AmountStatusEnum.AmountIn, DocRowCls.AmountStatusEnum.AmountOut), DocRowCls.AmountStatusEnum)
        End Get
        Set(value As DocRowCls.AmountStatusEnum)
            ' Linked rows lock the status combo, so the host's status changes are ignored for
            ' them.
            If StatCMB.Properties.ReadOnly Then Exit Property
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
        Dim expaned As Boolean = True
        ' Select Case on the Boolean: when collapsed the caption shows the account title, and when
        ' expanded it shows the row number. Format(RowNo, "##") gives "7" for 7 and an empty
        ' caption for 0. The control is then resized to the panel and the host is notified.
        Select Case DocPanel.Expanded
            Case Not expaned
                DocPanel.Text = Me.ToString
            Case expaned
                DocPanel.Text = Format(RowNo, "##")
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
            DocPanel.Text = Format(value, "##")
        End Set
    End Property


    Private Sub StatCMB_Modified(sender As Object, e As EventArgs) Handles StatCMB.EditValueChanged
        RaiseEvent AmountStatusChanged(Me)
    End Sub

    ''' <summary>
    ''' Only the header button captioned "Close" raises CtrlRemoved. The host decides whether and
    ''' how to remove the control.
    ''' </summary>
    Private Sub DeleteBtn_Click(sender As Object, e As DevExpress.XtraBars.Docking2010.BaseButtonEventArgs) Handles DocPanel.CustomButtonClick
        Dim grp = TryCast(sender, DevExpress.XtraLayout.LayoutControlGroup)
        If e.Button.Properties.Caption = "Close" Then
            RaiseEvent CtrlRemoved(Me)
        End If
    End Sub


    Private Sub AmountBox_Modified(sender As Object, e As EventArgs) Handles AmountBox.EditValueChanged
        RaiseEvent AmountChanged(Me)
    End Sub

    ''' <summary>
    ''' Reads and sets the visibility of the "Close" header button. The getter returns False if no
    ''' such button exists.
    ''' </summary>
    Property Removable As Boolean Implements DocControl.Removable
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
    ''' Order matters: the row must be assigned before SetDataSources and LoadValues use it, and
    ''' view mode must be set before FillBankName and the default-owner check read it.
    ''' </summary>
    Public Sub Initialize(DocRow As DocRowCls, ViewModeVar As Boolean, RowNo As Integer) Implements DocControl.Initialize
        ViewMode = ViewModeVar
        RowNumber = RowNo
        DocumentRow = DocRow
        SetDataSources()
        LoadValues()
        FillBankName()
        ' A row linked from or to another row keeps its amount and direction fixed.
        If _DocumentRow.LinkFrom > 0 Or _DocumentRow.LinkedTo > 0 Then
            AmountBox.Properties.ReadOnly = True
            StatCMB.Properties.ReadOnly = True
        End If
        ' Fallback order for an empty owner: a bank row's control account, then the invoice
        ' account of a check row, then that of a global row. If none exists, the owner stays
        ' empty.
        If BelongtoAccountCode = 0 And Not _ViewMode Then
            Dim v = DocRow.OwnerDoc.GetSpecialDocRow(DocRowCls.DocRowTypeCst.Bank, Nothing)
            If v IsNot Nothing AndAlso v.DocRowCTRL IsNot Nothing Then
                BelongtoAccountCode = v.DocRowCTRL.accountcode
            Else
                ' The check and global rows are cast to InvoiceDocRow, so those special rows must
                ' be invoice rows.
                Dim h = DocRow.OwnerDoc.GetSpecialDocRow(DocRowCls.DocRowTypeCst.Check, Nothing)
                If h IsNot Nothing Then
                    BelongtoAccountCode = CType(h, InvoiceDocRow).Invoice.FK_AccountSysCode
                Else
                    Dim k = DocRow.OwnerDoc.GetSpecialDocRow(DocRowCls.DocRowTypeCst.Global, Nothing)
                    If k IsNot Nothing Then
                        BelongtoAccountCode = CType(k, InvoiceDocRow).Invoice.FK_AccountSysCode
                    Else

                    End If
                End If
            End If
        Else

        End If
        PrivateInitialize()
        ' The expanded height plus 2 pixels is kept in Hgt. ExpandedHeight and the panel MouseUp
        ' handler reuse it.
        Hgt = DocPanel.Height + 2
        Me.Height = DocPanel.Height + 2
        ' Restores the "CheckInRow" layout that the Leave handler saves.
        FormLayout.RestoreFormLayoutFromDataBase(MainLayout, "CheckInRow")

    End Sub


    Private Sub DocPanel_ExpandedStateChanging(sender As Object, e As System.ComponentModel.CancelEventArgs)
        RaiseEvent BeforChangingSize(Me)
    End Sub

    Private Sub DocRowCTRL_GotFocus(sender As Object, e As EventArgs) Handles Me.GotFocus

        ' A collapsed row passes focus to the next control, so keyboard navigation skips over it.
        If Not IsExpanded Then
            VisualTools.NextFocus(Me.ParentForm, Me)
        End If
    End Sub
    ''' <summary>
    ''' The stored procedure returns the last incoming check's detail code as its return value "R".
    ''' For a positive code, that row's bank details and date are copied, and the serial is
    ''' incremented, e.g. 1005 becomes 1006. Errors are swallowed, and the command is disposed in
    ''' Finally.
    ''' </summary>
    Private Sub FillLastCheck()
        Dim cmd As MySqlServer.CustomCommand = Nothing
        Try
            cmd = New MySqlServer.CustomCommand("[STPGetLastCheckInDetailCode]", Nothing, CommandType.StoredProcedure, Nothing, False, False, 0)
            cmd.Parameter("R", 0, ParameterDirection.ReturnValue)
            cmd.Execute(False)
            If NullFilter(cmd.Parameter("R"), 0) > 0 Then
                Dim ChkLast As New CheckInDocRow(cmd.Parameter("R"))
                HesabNoBox.EditValue = ChkLast.ACCNo
                BanksName.EditValue = ChkLast.BankName
                CheckCommentBox.EditValue = ChkLast.CheckComment
                DateBox.ShamsiDate = ChkLast.CheckDate
                NumberBox.EditValue = ChkLast.SerialNo + 1
            End If
        Catch ex As Exception
        Finally
            If cmd IsNot Nothing Then cmd.Dispose()
        End Try
    End Sub

    Private Sub CommentBox_KeyDown(sender As Object, e As KeyEventArgs) Handles CommentBox.KeyDown
        ' Ctrl+Delete clears the comment.
        If e.KeyCode = Keys.Delete And e.Control Then
            CommentBox.EditValue = Nothing
        End If
    End Sub

    Private Sub CheckInDocRowCTRL_Load(sender As Object, e As EventArgs) Handles Me.Load

    End Sub

    Private Sub DocRowCTRL_Leave(sender As Object, e As EventArgs) Handles Me.Leave
        ' Each time focus leaves, the layout is saved before the host is told focus was lost.
        FormLayout.AddFormLayoutToDataBase(MainLayout, "CheckInRow")
        RaiseEvent FocusLost(Me)
    End Sub

    ''' <summary>
    ''' Stays 0 until Initialize records the expanded height.
    ''' </summary>
    Public ReadOnly Property ExpandedHeight As Integer Implements DocControl.ExpandedHeight
        Get
            Return Hgt
        End Get
    End Property

    Public WriteOnly Property CurrencyControl As CurrencyRateEditCtrl Implements DocControl.CurrencyControl
        Set(value As CurrencyRateEditCtrl)
            ' Passes the document's rate editor to the embedded currency button control, which
            ' supplies the three currency amounts read by SaveValues.
            CurrencyChangeBottonCtrl1.CurrencyRateControl = value
        End Set
    End Property

    Public Hgt As Integer = 0
    ''' <summary>
    ''' Wired to MouseUp despite its name. A hit on an expanded group restores the height in Hgt,
    ''' and a collapsed one shrinks the control to 40 pixels. The caption and size event are then
    ''' refreshed. A click that is not on a group leaves ht0 Nothing, and the resulting exception is
    ''' swallowed, so nothing changes.
    ''' </summary>
    Private Sub DocPanel_MouseDown(sender As Object, e As MouseEventArgs) Handles DocPanel.MouseUp
        Dim ht0 As DevExpress.XtraLayout.HitInfo.LayoutGroupHitInfo
        ht0 = TryCast(MainLayout.CalcHitInfo(e.Location), DevExpress.XtraLayout.HitInfo.LayoutGroupHitInfo)

        Try
            Dim itmGroup As DevExpress.XtraLayout.LayoutControlGroup = ht0.Item
            If itmGroup.Expanded Then
                Me.Height = Hgt
            Else
                Me.Height = 40
            End If
            DocPanel_ExpandedStateChanged(Nothing, Nothing)
        Catch ex As Exception

        End Try
    End Sub

End Class
