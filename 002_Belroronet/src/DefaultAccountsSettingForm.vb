' Shows one MDI child form where the user chooses the default accounts that the program keeps in
' AppVar. CustomShow creates the form. LoadFormSetting binds each GridLookUpEdit to an account
' list and then preselects the current AppVar value in it. Saving checks that every lookup has a
' positive value, writes all twelve values to general settings through MySetting, and then copies
' them back into AppVar. The lookups must be bound before values are assigned to them, and the
' settings must be written before AppVar changes.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Repository
Imports Belroro.net.Customizer
Imports PelvaVel
Imports DataTools = PelvaVel.myTools.DataTools

Public Class DefaultAccountsSettingForm

    ''' <summary>
    ''' Chooses which column a lookup stores as its value: Moein lookups keep AccountId, while
    ''' Tafsil lookups keep AccountSysCode.
    ''' </summary>
    Public Enum TypeAccount
        Tafsil
        Moein
    End Enum

    ''' <summary>
    ''' Keeps the form single-instance. If one is already open, it is focused and no new form is
    ''' built. If building or loading fails, the error is reported and the half-built form is
    ''' disposed.
    ''' </summary>
    Public Shared Sub CustomShow()
        Dim myFrm As DefaultAccountsSettingForm = Nothing
        Try
            For Each FRM As Form In My.Application.OpenForms
                If TypeOf FRM Is DefaultAccountsSettingForm Then
                    FRM.Focus()
                    Exit Sub
                End If
            Next
            myFrm = New DefaultAccountsSettingForm()
            myFrm.MdiParent = AppVar.MainMIDIForm
            myFrm.Show()
            ' Runs only after the form has its MDI parent and is shown.
            myFrm.LoadFormSetting()
            myFrm.Focus()
        Catch ex As Exception
            PelvaVel.MyMsg.MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod(), ""))
            If myFrm IsNot Nothing Then
                myFrm.Dispose()
            End If
        Finally

        End Try
    End Sub

    ''' <summary>
    ''' FillUpCmb has to run first, because each EditValue assigned below is looked up against the
    ''' ValueMember column of the data source just bound.
    ''' </summary>
    Sub LoadFormSetting()
        FillUpCmb()
        MaliatInMoeinCodeCMB.EditValue = AppVar.MaliatInMoeinCode
        MaliatInAccountCodeCMB.EditValue = AppVar.MaliatInAccountCode
        AvarezInMoeinCodeCMB.EditValue = AppVar.AvarezInMoeinCode
        AvarezInAccountCodeCMB.EditValue = AppVar.AvarezInAccountCode

        MaliatOutMoeinCodeCMB.EditValue = AppVar.MaliatOutMoeinCode
        MaliatOutAccountCodeCMB.EditValue = AppVar.MaliatOutAccountCode
        AvarezOutMoeinCodeCMB.EditValue = AppVar.AvarezOutMoeinCode
        AvarezOutAccountCodeCMB.EditValue = AppVar.AvarezOutAccountCode

        CostDefaultMoeinCodeCMB.EditValue = AppVar.CostDefaultMoeinCode
        IncomeDefaultMoeinCodeCMB.EditValue = AppVar.IncomeDefaultMoeinCode

        ReceivableDefaultMoeinCodeCMB.EditValue = AppVar.ReceivableAccountMoeinCode
        PayableDefaultMoeinCodeCMB.EditValue = AppVar.PayableAccountMoeinCode
    End Sub
    Private Sub FillUpCmb()
        ' Each list is loaded once and shared: all eight Moein lookups use the same table, and all
        ' four Tafsil lookups use the other. The focus field comes from a per-user setting and
        ' falls back to "Title".
        Dim MoeinData As DataTable = LeadAccountsCls.MoeinAccountsList()
        Dim TafsilData As DataTable = AccountCls.AccountsList(0, 0)
        Dim focousField As String = CStr(MySetting.SqlGetSetting("Interface.DocFormSarfaslCmbFocusField", "Title", MySetting.SettingType.User, Nothing))

        SetLockUpEditData(MaliatInMoeinCodeCMB, MoeinData, TypeAccount.Moein, focousField)
        SetLockUpEditData(MaliatInAccountCodeCMB, TafsilData, TypeAccount.Tafsil, focousField)
        SetLockUpEditData(AvarezInMoeinCodeCMB, MoeinData, TypeAccount.Moein, focousField)
        SetLockUpEditData(AvarezInAccountCodeCMB, TafsilData, TypeAccount.Tafsil, focousField)

        SetLockUpEditData(MaliatOutMoeinCodeCMB, MoeinData, TypeAccount.Moein, focousField)
        SetLockUpEditData(MaliatOutAccountCodeCMB, TafsilData, TypeAccount.Tafsil, focousField)
        SetLockUpEditData(AvarezOutMoeinCodeCMB, MoeinData, TypeAccount.Moein, focousField)
        SetLockUpEditData(AvarezOutAccountCodeCMB, TafsilData, TypeAccount.Tafsil, focousField)

        SetLockUpEditData(CostDefaultMoeinCodeCMB, MoeinData, TypeAccount.Moein, focousField)
        SetLockUpEditData(IncomeDefaultMoeinCodeCMB, MoeinData, TypeAccount.Moein, focousField)
        SetLockUpEditData(ReceivableDefaultMoeinCodeCMB, MoeinData, TypeAccount.Moein, focousField)
        SetLockUpEditData(PayableDefaultMoeinCodeCMB, MoeinData, TypeAccount.Moein, focousField)
    End Sub
    ''' <summary>
    ''' Every lookup shows Title. The account type decides the stored column, so a Moein and a
    ''' Tafsil lookup that show the same title can hold different kinds of value. All lookups load
    ''' the same saved grid layout, and defaults are applied after that layout.
    ''' </summary>
    Private Sub SetLockUpEditData(ByVal lockup As GridLookUpEdit, ByVal data As DataTable, ByVal accountType As TypeAccount, ByVal focousField As String)
        lockup.Properties.DataSource = data
        lockup.Properties.DisplayMember = "Title"
        If accountType = TypeAccount.Moein Then
            lockup.Properties.ValueMember = "AccountId"
        ElseIf accountType = TypeAccount.Tafsil Then
            lockup.Properties.ValueMember = "AccountSysCode"
        End If
        Dim cstmz As New GridLookUpEditCustomizer(lockup, focousField, True)
        cstmz.LoadLayout("DocFormSarfaslCMBLookupGrid")
        cstmz.SetDefaultSettings()
    End Sub
    Private Sub BtnSave_Click(sender As Object, e As EventArgs) Handles BtnSave.Click
        Try
            ' Only direct children of MainLayout are checked. NullFilter turns an empty lookup
            ' into 0, which fails the check. Checking stops at the first failing lookup, shows one
            ' error, and saves nothing.
            For Each LCG As Control In MainLayout.Controls
                If TypeOf LCG Is GridLookUpEdit Then
                    Dim tmp As Integer = DataTools.NullFilter(CType(LCG, GridLookUpEdit).EditValue, 0)
                    If tmp <= 0 Then
                        MyMsg.MyErrorMsgBox(My.Resources.DefaultAccount_NotSelectedError, Nothing, "")
                        Exit Sub
                    End If
                End If
            Next

            ' Saving happens only on Yes. No and Cancel both leave the settings and AppVar
            ' unchanged.
            If MyMsg.MyMsgBox(My.Resources.DefaultAccount_SureToSave, MsgBoxStyle.YesNoCancel, "", Nothing, "") = MsgBoxResult.Yes Then
                SaveToDb()
            End If
        Catch ex As Exception
            MyMsg.MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod(), ""))
        End Try
    End Sub

    ''' <summary>
    ''' Each value is stored as a string under a "Program." key with General scope, so the choice is
    ''' shared rather than per user. Any exception goes up to BtnSave_Click. If a write fails
    ''' partway, the keys written before it stay saved and AppVar is not updated.
    ''' </summary>
    Public Sub SaveToDb()
        MySetting.SqlSaveSetting("Program.MaliatInMoeinCode", CStr(MaliatInMoeinCodeCMB.EditValue), MySetting.SettingType.General)
        MySetting.SqlSaveSetting("Program.MaliatInAccountCode", CStr(MaliatInAccountCodeCMB.EditValue), MySetting.SettingType.General)
        MySetting.SqlSaveSetting("Program.AvarezInMoeinCode", CStr(AvarezInMoeinCodeCMB.EditValue), MySetting.SettingType.General)
        MySetting.SqlSaveSetting("Program.AvarezInAccountCode", CStr(AvarezInAccountCodeCMB.EditValue), MySetting.SettingType.General)

        MySetting.SqlSaveSetting("Program.MaliatOutMoeinCode", CStr(MaliatOutMoeinCodeCMB.EditValue), MySetting.SettingType.General)
        MySetting.SqlSaveSetting("Program.MaliatOutAccountCode", CStr(MaliatOutAccountCodeCMB.EditValue), MySetting.SettingType.General)
        MySetting.SqlSaveSetting("Program.AvarezOutMoeinCode", CStr(AvarezOutMoeinCodeCMB.EditValue), MySetting.SettingType.General)
        MySetting.SqlSaveSetting("Program.AvarezOutAccountCode", CStr(AvarezOutAccountCodeCMB.EditValue), MySetting.SettingType.General)

        MySetting.SqlSaveSetting("Program.CostDefaultMoeinCode", CStr(CostDefaultMoeinCodeCMB.EditValue), MySetting.SettingType.General)
        MySetting.SqlSaveSetting("Program.IncomeDefaultMoeinCode", CStr(IncomeDefaultMoeinCodeCMB.EditValue), MySetting.SettingType.General)

        MySetting.SqlSaveSetting("Program.PayableAccountMoeinCode", CStr(PayableDefaultMoeinCodeCMB.EditValue), MySetting.SettingType.General)
        MySetting.SqlSaveSetting("Program.ReceivableAccountMoeinCode", CStr(ReceivableDefaultMoeinCodeCMB.EditValue), MySetting.SettingType.General)

        ' Updates AppVar only after every setting is written, so the running program uses the new
        ' accounts without reloading them.
        SetAsProgramVar()
    End Sub

    ''' <summary>
    ''' Converts each EditValue with CInt. This includes the Tafsil lookups, whose value is
    ''' AccountSysCode, so those codes must convert to Integer. An empty lookup would fail here,
    ''' which is why BtnSave_Click rejects values of 0 or less beforehand.
    ''' </summary>
    Public Sub SetAsProgramVar()
        AppVar.MaliatInMoeinCode = CInt(MaliatInMoeinCodeCMB.EditValue)
        AppVar.MaliatInAccountCode = CInt(MaliatInAccountCodeCMB.EditValue)
        AppVar.AvarezInMoeinCode = CInt(AvarezInMoeinCodeCMB.EditValue)
        AppVar.AvarezInAccountCode = CInt(AvarezInAccountCodeCMB.EditValue)

        AppVar.MaliatOutMoeinCode = CInt(MaliatOutMoeinCodeCMB.EditValue)
        AppVar.MaliatOutAccountCode = CInt(MaliatOutAccountCodeCMB.EditValue)
        AppVar.AvarezOutMoeinCode = CInt(AvarezOutMoeinCodeCMB.EditValue)
        AppVar.AvarezOutAccountCode = CInt(AvarezOutAccountCodeCMB.EditValue)

        AppVar.CostDefaultMoeinCode = CInt(CostDefaultMoeinCodeCMB.EditValue)
        AppVar.IncomeDefaultMoeinCode = CInt(IncomeDefaultMoeinCodeCMB.EditValue)
        AppVar.PayableAccountMoeinCode = CInt(PayableDefaultMoeinCodeCMB.EditValue)

        AppVar.ReceivableAccountMoeinCode = CInt(ReceivableDefaultMoeinCodeCMB.EditValue)
    End Sub
End Class
