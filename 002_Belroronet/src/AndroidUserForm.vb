Option Compare Text
Imports Belroro.net.VisitorAndroidService
Imports PelvaVel
Imports PelvaVel.MyObjects
Imports PelvaVel.ConstAndTypes
Imports PelvaVel.myTools
Imports System.Security.Cryptography
Imports PelvaVel.Licensing
Imports Belroro.net.UsermanagerCls

''' <summary>
''' Edits one user's local account and registers or updates that user on the Belroro service. The
''' matching Android-side details are passed in through CustomShow, because Load reads them into the
''' editors.
''' </summary>
Public Class AndroidUserForm
    Public CurrentUser As Users
    ''' <summary>
    ''' Set by editing either password box and never cleared. It decides whether the loaded password
    ''' is kept and whether it is sent to the server.
    ''' </summary>
    Dim PassChanged As Boolean
    ''' <summary>
    ''' One service client shared by every instance of the form.
    ''' </summary>
    Public Shared MS As BelroroService = New BelroroService
    ''' <summary>
    ''' Worked out once per type. It uses the software lock Id when that is positive, otherwise
    ''' BelroroUniKey.HID, and the result is encrypted before being sent with every server call.
    ''' </summary>
    Private Shared DongleCode As String = Encryption.Encrypt(IIf(LockCls.SoftwareLockInfo.Id > 0, LockCls.SoftwareLockInfo.Id.ToString, BelroroUniKey.HID.ToString), Encryption.EncryptionKey)
    ''' <summary>
    ''' Same choice of source as DongleCode, but kept as plain text and set per instance.
    ''' </summary>
    Public HID As String = IIf(LockCls.SoftwareLockInfo.Id > 0, LockCls.SoftwareLockInfo.Id.ToString, BelroroUniKey.HID.ToString)
    Public Mobile As String, AccountSyscode As Integer, ServerBelroroUID As Integer, StartWorkingTime As String, EndWorkingTime As String, GPSTrackingMinutes As Integer, GPSTrackingMeters As Integer, AndroidToken As String

    ''' <summary>
    ''' FillGroups runs before the values are assigned and the dialog shown, because Load selects
    ''' from the group and visitor lists it builds. The form writes to the given Users object
    ''' itself, and any exception is reported rather than raised.
    ''' </summary>
    Public Shared Sub CustomShow(ByRef User As Users, mobile As String, Acc As Integer, Serveruid As Integer, StartWorkingTime As String, EndWorkingTime As String, GPSTrackingMinutes As Integer, GPSTrackingMeters As Integer, AndroidToken As String)
        Try

            Dim UF = New AndroidUserForm
            UF.FillGroups()
            UF.CurrentUser = User
            UF.Mobile = mobile
            UF.AccountSyscode = Acc
            UF.ServerBelroroUID = Serveruid
            UF.StartWorkingTime = StartWorkingTime
            UF.EndWorkingTime = EndWorkingTime
            UF.GPSTrackingMinutes = GPSTrackingMinutes
            UF.GPSTrackingMeters = GPSTrackingMeters
            UF.AndroidToken = AndroidToken
            UF.ShowDialog()
        Catch ex As Exception
            MyErrorMsgBox(ex, , , EmailErrMsg(ex, Reflection.MethodBase.GetCurrentMethod))
        End Try
    End Sub

    Private Sub AndroidUserForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        UserNameBox.Text = CurrentUser.UName
        SecureLevelBox.Value = CurrentUser.SecureLevel
        DisableChk.Checked = CurrentUser.Disable
        MobileNoBox.EditValue = Mobile
        StartWorkingTimeBox.EditValue = StartWorkingTime
        EndWorkingTimeBox.EditValue = EndWorkingTime
        GPSTrackingMinutesBox.EditValue = GPSTrackingMinutes
        GPSTrackingMetersBox.EditValue = GPSTrackingMeters
        ' Goes through the VisitorAccountCode property. A code of 0 leaves the visitor lookup
        ' empty.
        VisitorAccountCode = AccountSyscode
        Dim i As Integer
        ' Picks the first group item whose value equals the user's group. If none matches, nothing
        ' is selected, and registration then stops at the group check.
        For i = 0 To GroupsCMB.Properties.Items.Count - 1
            If GroupsCMB.Properties.Items(i).value = CurrentUser.UserGroupId Then
                GroupsCMB.SelectedIndex = i
                Exit For
            End If
        Next i
        ' Both boxes start with the stored password, so they match unless the user edits one of
        ' them.
        NewPassWordBox.Text = CurrentUser.PassWord
        ConfirmPassWordBox.Text = CurrentUser.PassWord

        ' The admin account's group and disabled state can't be changed here.
        If CurrentUser.UID = UserLoginManager.AdminUserID Then
            GroupsCMB.Enabled = False
            DisableChk.Enabled = False
        End If
        ' Restores the bounds that SaveFormSetting stored under the form's name.
        Dim FL = Name
        PublicTools.SetFormBounds(Me, FL)
    End Sub

    ''' <summary>
    ''' Bounds are stored only in the Normal window state, so maximized or minimized sizes are not
    ''' saved. Errors are ignored so that closing still goes ahead.
    ''' </summary>
    Private Sub SaveFormSetting()
        Try
            Dim FL = Name
            If WindowState = FormWindowState.Normal Then
                MySetting.SqlSaveSetting("Interface." & FL & "Bound", MySetting.ConvertBoundToSrting(Bounds))
            End If

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Checks run in this order: connection, name, group, visitor, mobile, password match. Only
    ''' then is the user saved locally, and after that sent to the server.
    ''' </summary>
    Private Sub RegisterBTN_Click(sender As Object, e As EventArgs) Handles RegisterBTN.Click
        If Not RestWebService.CheckForInternetConnection Then
            ' Internet Is Not Available
            MyMsgBox(My.Resources.NotConnectToInternet)
            Exit Sub
        End If
        Try
            Dim md5 As MD5CryptoServiceProvider = New MD5CryptoServiceProvider()
            If UserNameBox.Text.Trim = String.Empty Then
                MyErrorMsgBox(My.Resources.ErrNamKarbar)
                UserNameBox.Focus()
                Exit Sub
            End If
            If GroupsCMB.EditValue Is Nothing Then
                MyErrorMsgBox(My.Resources.ErrGroohentekhabnashode)
                GroupsCMB.Focus()
                Exit Sub
            End If
            If VisitorAccountCode = 0 Then
                MyErrorMsgBox(My.Resources.NotSelectedVisitorErr)
                VisitorCMB.Focus()
                Exit Sub
            End If
            If MobileNoBox.Text.Trim.Length <> 10 And MobileNoBox.Text.Trim = String.Empty Then
                MyErrorMsgBox(My.Resources.UserMobileNoErr)
                MobileNoBox.Focus()
                Exit Sub
            End If

            Dim Btes As Byte()
            If NewPassWordBox.Text = ConfirmPassWordBox.Text Then

                ' The password goes through CorrectionPassword, is ASCII-encoded and then
                ' MD5-hashed.
                Btes = md5.ComputeHash(System.Text.Encoding.ASCII.GetBytes(IPrincipal.CorrectionPassword(NewPassWordBox.Text)))
                Me.DialogResult = Windows.Forms.DialogResult.OK
            Else
                MyMsgBox(My.Resources.ErrConfirmPassWord, MsgBoxStyle.Exclamation)
                ConfirmPassWordBox.Focus()
                Exit Sub
            End If
            ' The digest bytes are ASCII-decoded into the string stored as the user's password.
            Dim Btcr As String = System.Text.Encoding.ASCII.GetString(Btes)
            CurrentUser.UName = UserNameBox.Text.Trim
            CurrentUser.UserGroupId = CType(GroupsCMB.EditValue, MyObjects.ComboItem).Value
            CurrentUser.SecureLevel = SecureLevelBox.Value
            CurrentUser.PassWord = Btcr
            ' Passes whether this is an existing user whose password was not edited.
            SaveUser(CurrentUser, Not PassChanged And CurrentUser.UID > 0, DisableChk.Checked)
            Dim NewUserID As Integer
            ' Option Compare Text makes the name match case-insensitive. The last match wins, and
            ' NewUserID stays 0 if no user matches.
            For Each U In UsersTable
                If U.UName = UserNameBox.Text.Trim Then
                    NewUserID = U.UID
                End If
            Next
            ' For a user already on the server with an untouched password, an empty password is
            ' sent, so the stored value loaded at startup isn't sent as a new one.
            If PassChanged = False And ServerBelroroUID <> 0 Then
                NewPassWordBox.Text = ""
            End If
            Dim Res As String = MS.BelroroUser_ManageV2(CurrentUser.UName, NewUserID, True, CurrentUser.UserGroupId, True, CurrentUser.SecureLevel, True, VisitorAccountCode, True, MobileNoBox.Text, NewPassWordBox.Text, DongleCode, ServerBelroroUID, True, StartWorkingTimeBox.EditValue, EndWorkingTimeBox.EditValue, CInt(GPSTrackingMinutesBox.EditValue), True, CInt(GPSTrackingMetersBox.EditValue), True)
            ' "1" reports an add or an update depending on whether a server UID was given. "-1"
            ' removes CurrentUser.UID, while "-2" and "-3" remove NewUserID. The form closes in
            ' every case.
            Select Case Res
                Case "1"
                    If ServerBelroroUID = 0 Then
                        MyMsgBox(My.Resources.AddUserAndroidSuccessMSG, MsgBoxStyle.Information)
                    Else
                        MyMsgBox(My.Resources.Android_UserUpdateSuccefull, MsgBoxStyle.Information)
                    End If

                Case "-1"
                    RemoveUser(CurrentUser.UID)
                    MyErrorMsgBox(My.Resources.InvalidDongleCodeErr)
                Case "-2"
                    RemoveUser(NewUserID)
                    MyErrorMsgBox(My.Resources.AddVisitorMoreThanRegisterERR)
                Case "-3"
                    RemoveUser(NewUserID)
                    MyErrorMsgBox(My.Resources.AddBeforeRegisterSameInformationERR)
                Case Else
                    MyErrorMsgBox(My.Resources.ErrTilte)
            End Select
            Close()
        Catch ex As Exception
            MyMsgBox(ex.ToString, MsgBoxStyle.Critical, , My.Resources.ErrTilte)
        End Try
    End Sub

    Private Sub FillGroups()
        With GroupsCMB
            For Each GR In GroupsTable
                ' The emergency group is never offered.
                If GR.GroupId = UserLoginManager.EmergencyGroupID Then

                Else
                    GroupsCMB.Properties.Items.Add(New ComboItem(GR.GroupId, GR.GroupName))
                End If
            Next
        End With

        ' The lookup is bound only when visitors exist. Otherwise the visitor code stays 0 and
        ' registration is refused.
        Dim Tbl = InvoiceCls.VisitorsList(False)
        If Tbl.Rows.Count Then
            VisitorCMB.Properties.DataSource = Tbl

            ' Kept in Tag so the customizer stays reachable from the lookup.
            Dim customizer = New Customizer.LookUpEditCustomizer(VisitorCMB, "Title", True)

            AddHandler customizer.PreFixDetected, AddressOf CustomizerMNG.PersonLookUpPreFixDetected
            VisitorCMB.Tag = customizer
            VisitorCMB.Properties.ShowFooter = False
            VisitorCMB.Properties.ShowHeader = False
        End If
    End Sub

    Public Property VisitorAccountCode As Integer
        Get
            ' Reads the value through NullFilter with a default of 0. This pairs with the setter,
            ' which stores 0 as DBNull.
            Return CInt(NullFilter(VisitorCMB.EditValue, 0))
        End Get
        Set(value As Integer)
            VisitorCMB.EditValue = IIf(value = 0, DBNull.Value, value)
        End Set
    End Property

    Private Sub CancelBtn_Click(sender As Object, e As EventArgs) Handles CancelBtn.Click
        Close()
    End Sub

    ''' <summary>
    ''' Handles both password boxes.
    ''' </summary>
    Private Sub NewPassWordBox_Modified(sender As Object, e As EventArgs) Handles NewPassWordBox.Modified, ConfirmPassWordBox.Modified
        PassChanged = True
    End Sub

    ''' <summary>
    ''' Saves the bounds on every close, including Cancel and after registration.
    ''' </summary>
    Private Sub AndroidUserForm_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        SaveFormSetting()
    End Sub
End Class
