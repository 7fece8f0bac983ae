' A modal dialog for creating or editing one lead account: the shared entry point loads or creates
' the account, binds the lookup lists and shows the form. GetFields copies the account into the
' controls, and SetFields copies them back just before IsValid and Save run. The chosen type and
' parent drive the rest: the type picks the parent list and the tafsil controls, and the parent
' fixes the code prefix, security level and IsTemp. ParentAccount is set only when a parent is
' chosen, and SetFields relies on it.
Option Compare Text

Imports DevExpress.XtraLayout.Utils
Imports PelvaVel.MyMsg
Imports PelvaVel.myTools

Public Class AddLeadAccountFrm
    ''' <summary>
    ''' Returns Account.AccountID whatever the dialog result, so a cancelled new account gives what
    ''' the new object holds. If an exception is caught, the function returns the Integer default 0,
    ''' and the form is disposed either way.
    ''' </summary>
    Public Shared Function CustomeShow(Optional ByVal AccountId As Integer = 0) As Integer
        Dim Frm As New AddLeadAccountFrm

        Try
            If AccountId <> 0 Then
                Frm.Account = New LeadAccountsCls(AccountId)
                Frm.Text = Frm.Account.ToString
            Else
                Frm.Account = New LeadAccountsCls()
            End If
            ' This runs after the Account setter has already called GetFields, so the type list is
            ' bound only after the values are first copied in.
            Frm.SetCmbData()
            Frm.ShowDialog()
            CustomeShow = Frm.Account.AccountID

        Catch ex As Exception
            MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod(), ""))
        Finally
            Frm.Dispose()
        End Try
    End Function

    Private Sub New()
        InitializeComponent()
    End Sub
    Private _Account As LeadAccountsCls
    Private ParentAccount As LeadAccountsCls
    Public Property Account() As LeadAccountsCls
        Get
            Return _Account
        End Get
        Set(ByVal Value As LeadAccountsCls)
            _Account = Value
            If Value Is Nothing Then
                _Account.Type = 3
            Else
                _Account = Value
                GetFields()
            End If
        End Set
    End Property

    ''' <summary>
    ''' Rebinds the type list and reapplies the fields for an existing account, now that the lookups
    ''' exist, then sets visibility and locking.
    ''' </summary>
    Private Sub AddLeadAccountFrm_Load(sender As Object, e As EventArgs) Handles Me.Load
        SetCmbData()
        If Not Account.AccountID = 0 Then
            GetFields()
        End If
        FieldSetting()
    End Sub
    Private Sub cmbAccountType_EditValueChanged(sender As Object, e As EventArgs) Handles cmbAccountType.EditValueChanged
        'Grouh hesab
        Me.cmbLeadAccount.Properties.DataSource = LeadAccountsCls.GetOneLevelAccountList(Me.cmbAccountType.EditValue - 1)
        FieldSetting()
    End Sub
    Private Sub FieldSetting()
        'Vijegi haye join kodhaye hesab
        If Not Me.Account.AccountID = 0 Then
            Me.cmbAccountType.Enabled = False
        End If

        ' Only type 3 shows the active and tafsil options. Other types hide them, and SetFields
        ' overrides those values on save.
        If Me.cmbAccountType.EditValue = 3 Then
            Me.LayIsActive.Visibility = LayoutVisibility.Always
            Me.LayIsTafsil.Visibility = LayoutVisibility.Always
            TafsilFieldSetting()
        Else
            Me.LayIsActive.Visibility = LayoutVisibility.Never
            Me.LayIsTafsil.Visibility = LayoutVisibility.Never
            Me.layTafsilGroup.Visibility = LayoutVisibility.Never
        End If
        LockAccountSetting()
    End Sub

    Private Sub LockAccountSetting()
        'samt lock
        If Account.AccountID <> 0 And Account.Lock = True Then
            cmbTafsilGroup.Enabled = False
            cmbDefaultTafsilAccount.Enabled = False
            chkIsActive.Enabled = False
            chkHasTafsil.Enabled = False
        End If
    End Sub

    Private Sub SetCmbData()
        cmbAccountType.Properties.DataSource = LeadAccountsCls.ListOfType(New Integer() {1, 2, 3})
    End Sub

    Private Sub cmbLeadAccount_EditValueChanged(sender As Object, e As EventArgs) Handles cmbLeadAccount.EditValueChanged
        'Code
        Dim AccountCode As String = LeadAccountsCls.GetCompeleteCode(Me.cmbLeadAccount.EditValue)
        Dim MaskSetting As New DevExpress.XtraEditors.Mask.MaskProperties()

        ' The mask fixes the parent's complete code as a prefix and allows exactly two more
        ' digits. For example, with prefix "1203" it accepts "120305".
        Me.txtCode.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.RegEx
        Me.txtCode.Properties.Mask.EditMask = AccountCode & "[0-9][0-9]"

        ' A new account is offered the next code from GetLastCode, while an existing one keeps its
        ' own two-digit Code.
        If Account.AccountID = 0 Then
            Me.txtCode.Text = AccountCode & LeadAccountsCls.GetLastCode(Me.cmbLeadAccount.EditValue)
        Else
            Me.txtCode.Text = AccountCode & Account.Code
        End If

        ParentAccount = New LeadAccountsCls(Me.cmbLeadAccount.EditValue)
        Me.cmbSecurLevel.SelectedIndex = ParentAccount.SecureLevel

    End Sub
    Private Function IsValid() As Boolean
        'true mishe agar ashkali dar masir nabashad
        Dim Ok As Boolean = True
        ' The account's own ID is passed along with the code, so the check can skip the account
        ' being edited.
        If LeadAccountsCls.IsCodeExists(Account.AccountID, Me.txtCode.Text) Then
            Ok = False
            MyErrorMsgBox(My.Resources.LeadAccountCodeIsDublicateErr, Nothing, "")
        ElseIf Account.AccountID <> 0 Then 'Mored jadid nist pas dar pakhsh miegazarad (drsorte tagir tafsilpazirbudan)
            'Hazfe tafsil probe(hazfe etebar ham bayad morede bresi gharar begirad age tafsile vojood dashte bashad)
            Dim TmpAccount As New LeadAccountsCls(Account.AccountID)
            ' Compares the stored record with the edited values that SetFields already wrote.
            ' Toggling HasTafsilAccount is rejected once the account has been used.
            If TmpAccount.HasTafsilAccount <> Account.HasTafsilAccount And Account.IsAccountUsed() Then
                Ok = False
                MyErrorMsgBox(My.Resources.LeadAccountChangeHasTafsilErr, Nothing, "")
            End If

        End If
        Return Ok
    End Function

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        Try
            ' Fields are copied first so that IsValid sees the edited values. Because of `And`,
            ' IsValid runs even when the validator fails.
            SetFields()

            If Me.LeadAccValidate.Validate() And IsValid() Then
                Account.Save()
                ' Setting DialogResult closes the modal form. If any check fails, the form stays
                ' open for correction.
                Me.DialogResult = DialogResult.OK
            End If

        Catch ex As Exception
            MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod(), ""))
        Finally

        End Try
    End Sub

    Private Sub GetFields()
        Me.txtTitle.EditValue = Account.Title
        Me.cmbSecurLevel.SelectedIndex = Account.SecureLevel
        Me.cmbAccountType.EditValue = Account.Type
        Me.cmbLeadAccount.EditValue = Account.ParentID
        Me.chkIsActive.Checked = Account.IsActive
        ' Tafsil group, flag and default account are loaded only for type 3.
        If Account.Type = 3 Then
            Me.cmbTafsilGroup.EditValue = Account.AccountSysCode0
            Me.chkHasTafsil.Checked = Account.HasTafsilAccount
            Me.cmbDefaultTafsilAccount.EditValue = Account.AccountSysCode
        End If
    End Sub

    Private Sub SetFields()
        Dim Code As String = Me.txtCode.EditValue.ToString
        Account.Title = Me.txtTitle.Text
        Account.ParentID = ParentAccount.AccountID
        ' Only the last two digits are stored, so "120305" saves Code "05" and the prefix comes
        ' from the parent.
        Account.Code = Code.Substring(Code.Length - 2, 2)
        Account.Type = Me.cmbAccountType.EditValue
        Account.SecureLevel = Me.cmbSecurLevel.SelectedIndex

        Account.IsTemp = ParentAccount.IsTemp

        ' Balance is reset to 0 on every save, including edits.
        Account.Balance = 0
        Account.IsActive = Me.chkIsActive.Checked
        Account.HasTafsilAccount = Me.chkHasTafsil.Checked
        'Agar Tafsil bashad
        If Account.Type = 3 Then
            ' For type 3 without tafsil, the system codes keep whatever values they had.
            If Account.HasTafsilAccount Then
                Account.AccountSysCode0 = DataTools.NullFilter(Me.cmbTafsilGroup.EditValue, 0)
                Account.AccountSysCode = DataTools.NullFilter(Me.cmbDefaultTafsilAccount.EditValue, 0)
            End If
        Else
            'Active va tafsil zabte shoan shekl dige . dar computor tarif bidan
            Account.IsActive = True
            Account.HasTafsilAccount = False
        End If

    End Sub

    Private Sub chkHasTafsil_CheckedChanged(sender As Object, e As EventArgs) Handles chkHasTafsil.CheckedChanged
        'Faket Kolie fouki ro sedas befahman
        Me.TafsilFieldSetting()
    End Sub
    Public Sub TafsilFieldSetting()


        If (chkHasTafsil.Checked) Then
            Me.layTafsilGroup.Visibility = LayoutVisibility.Always
            Me.LayDefaultTafsilAccount.Visibility = LayoutVisibility.Always
            ' The group list is reloaded each time the box is checked.
            Me.cmbTafsilGroup.Properties.DataSource = AccountUpCls.TafsilGroupList()
        Else
            Me.layTafsilGroup.Visibility = LayoutVisibility.Never
            Me.LayDefaultTafsilAccount.Visibility = LayoutVisibility.Never
        End If
    End Sub

    Private Sub cmbTafsilGroup_EditValueChanged(sender As Object, e As EventArgs) Handles cmbTafsilGroup.EditValueChanged
        ' A null or zero group leaves the default-account list as it was.
        If DataTools.NullFilter(cmbTafsilGroup.EditValue, 0) <> 0 Then
            Me.cmbDefaultTafsilAccount.Properties.DataSource = AccountCls.AccountsList(Me.cmbTafsilGroup.EditValue, 0)
        End If
    End Sub

End Class
