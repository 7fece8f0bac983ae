' Shows the program's license lock details in a read-only style form and lets the user activate or
' upgrade that lock. Depending on LockCls.IsSoftwareLock, the fields are filled either from the
' hardware key reader BelroroUniKey or from LockCls.SoftwareLockInfo; both fill routines set the
' same controls and tick the feature check boxes by their Tag index. The full-feature button talks
' to the Unikey web service and writes the returned record into the hardware lock. The software
' activation button posts the user name to the web site and stores the returned encrypted lock in
' the program settings. After a lock changes, the shared lock state is reloaded before the form is
' refilled.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Columns
Imports System.Data.SqlClient
Imports DevExpress.XtraLayout
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports DevExpress.XtraSplashScreen
Imports PelvaVel
Imports PelvaVel.LocalSets
Partial Public Class ShowLockInfoForm
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Builds the form as a child of the main MDI window, fills it from whichever lock source is
    ''' active, then shows it; a wait cursor is held for the whole sequence.
    ''' </summary>
    Public Shared Sub CustomShow(Optional showActiveMessage As Boolean = False)
        Dim ob As ShowLockInfoForm = Nothing
        Dim waitCursor As New MouseCursor(Nothing, Nothing)
        Try
            Try

                ob = New ShowLockInfoForm
                ob.MdiParent = AppVar.MainMIDIForm
                ob.ShowActiveMessage = showActiveMessage
                ' A failure while reading lock data is swallowed here, so the form still opens
                ' showing whatever fields were filled before the error.
                Try
                    If LockCls.IsSoftwareLock Then
                        ob.FillFormSoftwareLock()
                    Else
                        ob.FillForm()
                    End If

                Catch ex As Exception
                End Try
                ob.Show()
            Catch ex As Exception
                mymsg.MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, System.Reflection.MethodInfo.GetCurrentMethod(), ""))
            End Try
        Finally
            ' Runs even when creating or showing the form throws, so the wait cursor is always
            ' released.
            waitCursor.Release()
        End Try
    End Sub

    ''' <summary>
    ''' Fills the controls from the hardware key reader; each value comes from a separate
    ''' BelroroUniKey call.
    ''' </summary>
    Private Sub FillForm()
        HIDBOX.EditValue = BelroroUniKey.HID
        ' Only these three statuses write the label; any other status leaves DeActiveLBL as it
        ' was.
        Select Case BelroroUniKey.GetLockStatus
            Case LockCls.LockStatus.FullActive
                DeActiveLBL.EditValue = BelroroUniKey.GetLockStatus.ToString
            Case LockCls.LockStatus.FullActiveUniqueID
                DeActiveLBL.EditValue = BelroroUniKey.GetLockStatus.ToString
            Case LockCls.LockStatus.UnActive
                DeActiveLBL.EditValue = BelroroUniKey.GetLockStatus.ToString
        End Select

        ' The expiry date is shown only for date-limited locks. For key type 101 it is derived as
        ' the key's date plus GetAppValidDuration days, e.g. a duration of 30 gives the date 30
        ' days later; other key types read the stored expiry directly.
        If BelroroUniKey.GetLockDateStatus() <> LockCls.LockDateStatus.Unlimited Then
            Dim ac = BelroroUniKey.GetDateTime
            If BelroroUniKey.GetUnikeyType = 101 Then
                ValidDateLBL.Text = MYDate.ConvertToDBDate(ac.AddDays(BelroroUniKey.GetAppValidDuration))
            Else
                ValidDateLBL.Text = MYDate.ConvertToDBDate(BelroroUniKey.GetValidDateUnikey_Pro)
            End If
        End If

        OwnerNameBox.EditValue = BelroroUniKey.GetOwnerName
        InvoiceDateBox.EditValue = BelroroUniKey.GetInvoiceDate
        InvoiceNoBox.EditValue = BelroroUniKey.GetInvoiceNo
        LockCommentBox.EditValue = BelroroUniKey.GetComment


        ' A single-user lock always shows a user count of 0, so a count from an earlier fill never
        ' lingers.
        If BelroroUniKey.GetNetworkLockState Then
            NetworkUserCountBOX.Value = BelroroUniKey.GetNetUsers
            NetWorkStatusLBL.Text = My.Resources.NetworkLock
        Else
            NetWorkStatusLBL.Text = My.Resources.SingleUserLock
            NetworkUserCountBOX.Value = 0
        End If

        SpecialIDBox.EditValue = BelroroUniKey.GetSpecialID

        ' Each CheckEdit's Tag is used as an index into the feature array, so every check box Tag
        ' must lie within the array bounds. Checked features are highlighted orange.
        Dim feaArray() As Boolean = BelroroUniKey.GetFeatureModules(LockCls.Feature.Hazine_Daramad_Factor, LockCls.MaxFeatureNo)
        For Each groupLayItem As LayoutControlItem In ChkGroupLay.Items
            If TypeOf (groupLayItem.Control) Is CheckEdit Then
                With TryCast(groupLayItem.Control, CheckEdit)
                    .Checked = feaArray(.Tag)
                    If .Checked Then .BackColor = Color.Orange

                    .Properties.ReadOnly = False
                End With
            End If
        Next
    End Sub

    ''' <summary>
    ''' Same layout as FillForm, but every value comes from the already-loaded
    ''' LockCls.SoftwareLockInfo record instead of the hardware key; features are decoded from its
    ''' featuresStr.
    ''' </summary>
    Private Sub FillFormSoftwareLock()
        HIDBOX.EditValue = LockCls.SoftwareLockInfo.Id
        Select Case LockCls.SoftwareLockInfo.status
            Case LockCls.LockStatus.FullActive
                DeActiveLBL.EditValue = LockCls.SoftwareLockInfo.status.ToString
            Case LockCls.LockStatus.FullActiveUniqueID
                DeActiveLBL.EditValue = LockCls.SoftwareLockInfo.status.ToString
            Case LockCls.LockStatus.UnActive
                DeActiveLBL.EditValue = LockCls.SoftwareLockInfo.status.ToString
        End Select

        If LockCls.SoftwareLockInfo.dateStatus <> LockCls.LockDateStatus.Unlimited Then
            Dim ac = Date.Today
            ValidDateLBL.Text = MYDate.ConvertToDBDate(LockCls.SoftwareLockInfo.validDate)
        End If

        OwnerNameBox.EditValue = LockCls.SoftwareLockInfo.owner
        InvoiceDateBox.EditValue = LockCls.SoftwareLockInfo.invoiceDate
        InvoiceNoBox.EditValue = LockCls.SoftwareLockInfo.invoiceNo
        LockCommentBox.EditValue = LockCls.SoftwareLockInfo.lockComment

        If LockCls.SoftwareLockInfo.networkLock Then
            NetworkUserCountBOX.Value = LockCls.SoftwareLockInfo.netUserCount
            NetWorkStatusLBL.Text = My.Resources.NetworkLock
        Else
            NetWorkStatusLBL.Text = My.Resources.SingleUserLock
            NetworkUserCountBOX.Value = 0
        End If

        SpecialIDBox.EditValue = LockCls.SoftwareLockInfo.specialId

        Dim feaArray() As Boolean = LockCls.ConvertFeatureStrToArray(LockCls.SoftwareLockInfo.featuresStr)
        For Each groupLayItem As LayoutControlItem In ChkGroupLay.Items
            If TypeOf (groupLayItem.Control) Is CheckEdit Then
                With TryCast(groupLayItem.Control, CheckEdit)
                    .Checked = feaArray(.Tag)
                    If .Checked Then .BackColor = Color.Orange

                    .Properties.ReadOnly = False
                End With
            End If
        Next
    End Sub

    ''' <summary>
    ''' Asks the web service to grant full features for the current hardware lock. On success
    ''' (result 0), it fetches the lock record from the service, copies it into a new LockCls, and
    ''' writes it to the lock. It then reloads AppVar.LockInfo and refills the form.
    ''' </summary>
    Private Sub FullFeatureRequestBtn_Click(sender As Object, e As EventArgs) Handles FullFeatureRequestBtn.Click

        Try

            Dim _BelroroServices As BelroroServices.UnikeyServiceClient
            _BelroroServices = New BelroroServices.UnikeyServiceClient

            ' An HID of 0 is treated as no lock attached.
            If AppVar.LockInfo.HID <> 0 Then
                Dim res As Integer = _BelroroServices.ActiveFullFeatureRequest(Encryption.Encrypt(AppVar.LockInfo.HID, Encryption.EncryptionKey))
                If res = 0 Then
                    ' The same encrypted HID identifies the lock for both service calls; a missing
                    ' record stops before anything is written to the lock.
                    Dim lck As BelroroServices.LockCls = _BelroroServices.GetUnikeyLock(Encryption.Encrypt(AppVar.LockInfo.HID, Encryption.EncryptionKey), "", False)
                    If lck Is Nothing Then
                        mymsg.MyErrorMsgBox(My.Resources.LockHIDNotFoundOnServerOrIsLostedOrIsDamaged, Nothing, "")
                        Exit Sub
                    End If

                    Dim newLock As New LockCls
                    newLock.HID = AppVar.LockInfo.HID

                    newLock.ServerDate = lck.ServerDate
                    newLock.OwnerName = lck.OwnerName
                    ' While the trial end is still after the server date, for example ten days
                    ' after it, the lock gets the fixed feature string and the trial end as its
                    ' validity. Otherwise it keeps the purchased features and expiry from the
                    ' server record.
                    If lck.TrialValidDate > lck.ServerDate Then
                        newLock.FeaturesArray = LockCls.ConvertFeatureStrToArray("FFFFFFFF")

                        newLock.ValidDate = lck.TrialValidDate
                    Else
                        newLock.FeaturesArray = lck.FeaturesArray
                        newLock.ValidDate = lck.ValidDate
                    End If
                    newLock.Status = lck.Status
                    newLock.DateStatus = lck.DateStatus
                    newLock.NetUserCount = lck.NetUserCount
                    newLock.NetworkLock = lck.NetworkLock
                    newLock.InvoiceDate = lck.InvoiceDate
                    newLock.InvoiceNo = lck.InvoiceNo
                    newLock.LockComent = lck.LockComment
                    newLock.SpecialID = lck.SpecialID
                    ' The lock is written before FillFromLock and FillForm, so both read the new
                    ' data; FillForm refills from the hardware key path.
                    newLock.WriteDataToLockFromWebService()
                    mymsg.MyMsgBox(My.Resources.MsgLockUpdatedSuccessfully, MsgBoxStyle.Information, "", Nothing, "")
                    AppVar.LockInfo.FillFromLock(False, False)
                    FillForm()

                ElseIf res = 101 Then
                    mymsg.MyMsgBox(My.Resources.FullFeatureRequesErrorCode101, MsgBoxStyle.Critical, "", Nothing, "")
                ElseIf res = 102 Then
                    mymsg.MyMsgBox(My.Resources.FullFeatureRequesErrorCode102, MsgBoxStyle.Critical, "", Nothing, "")
                ElseIf res = 103 Then
                    mymsg.MyMsgBox(My.Resources.FullFeatureRequesErrorCode103, MsgBoxStyle.Critical, "", Nothing, "")
                ElseIf res = 104 Then
                    mymsg.MyMsgBox(My.Resources.FullFeatureRequesErrorCode104, MsgBoxStyle.Critical, "", Nothing, "")
                ElseIf res = 105 Then
                    mymsg.MyMsgBox(My.Resources.FullFeatureRequesErrorCode105, MsgBoxStyle.Critical, "", Nothing, "")
                ElseIf res = 110 Then
                    mymsg.MyMsgBox(My.Resources.FullFeatureRequesErrorCode110, MsgBoxStyle.Critical, "", Nothing, "")
                End If
            Else
                mymsg.MyMsgBox(My.Resources.LockNotFoundMsg, MsgBoxStyle.Critical, "", Nothing, "")
            End If

        Catch ex As Exception
            mymsg.MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, System.Reflection.MethodInfo.GetCurrentMethod(), ""))
        End Try

    End Sub

    ''' <summary>
    ''' Guards software activation: a client computer is refused because activation must run on the
    ''' server, and the user name must be exactly 7 characters. For example "1234567" passes, while
    ''' "123456" or an empty box fails.
    ''' </summary>
    Public Function IsValid() As Boolean
        If AppVar.ISClient Then
            myMsg.MyErrorMsgBox(My.Resources.SoftwareLock_ActivationMustBeDoneByServer, Nothing, "")
            Return False
        ElseIf userNameBox.EditValue Is Nothing OrElse userNameBox.EditValue.ToString.Length <> 7 Then
            myMsg.MyErrorMsgBox(My.Resources.SoftwareLock_UserNameNotInsert, Nothing, "")
            Return False
        End If

        Return True
    End Function

    ''' <summary>
    ''' Activates the software lock of the 7-digit user name on the server computer. The activation
    ''' service answers with a status and, when it grants the lock, the encrypted lock record, which
    ''' is stored as the database's lock and read again; any other status shows its reason.
    ''' </summary>
    Private Sub SoftwareActivateBTN_Click(sender As Object, e As EventArgs) Handles SoftwareActivateBTN.Click
        If Not IsValid() Then Exit Sub
        Dim sh = Loading.Show(Me)
        Try
            ' The request body is JSON with userName and computerName, so the activation is tied
            ' to this machine's name.
            Dim request = Newtonsoft.Json.JsonConvert.SerializeObject(New With {.userName = userNameBox.EditValue.ToString, .computerName = Environment.MachineName})
            Dim answer = Newtonsoft.Json.Linq.JObject.Parse(New HTTP_Helper_Request().get_Response(AppVar.WebSiteUrl & "SoftwareLock/Activate", request))
            ' The site's status field decides the outcome; CInt throws if it is missing or not
            ' numeric, and the Catch below reports that.
            Select Case CInt(answer("status"))
                Case 200
                    ' A 200 answer without lockInfo is reported; Exit Sub still runs the Finally,
                    ' so the loading panel is closed.
                    If String.IsNullOrEmpty(answer("lockInfo")?.ToString) Then
                        myMsg.MyErrorMsgBox(My.Resources.SoftwareLock_LockInfoNotFound, Nothing, "")
                        Exit Sub
                    End If
                    ' Both the encrypted lock and its IV are saved before CheckUniLock re-reads
                    ' the lock, so the reload sees the new pair.
                    MySetting.SqlSaveSetting("program.lockinfo", answer("lockInfo").ToString, MySetting.SettingType.Program)
                    MySetting.SqlSaveSetting("program.lockiv", answer("lockIv").ToString, MySetting.SettingType.Program)
                    My.Application.CheckUniLock()
                    ' The form is refilled only if the reload now reports a software lock.
                    If LockCls.IsSoftwareLock Then FillFormSoftwareLock()
                    myMsg.MyMsgBox(My.Resources.SuccecfulAction, MsgBoxStyle.OkOnly, "", Nothing, "")
                Case 201 : myMsg.MyErrorMsgBox(My.Resources.SoftwareLock_NetWorkError201, Nothing, "")
                Case 202 : myMsg.MyErrorMsgBox(My.Resources.SoftwareLock_NetWorkError202, Nothing, "")
                Case 203 : myMsg.MyErrorMsgBox(My.Resources.SoftwareLock_NetWorkError203, Nothing, "")
                Case 401 : myMsg.MyErrorMsgBox(My.Resources.SoftwareLock_TokenIsNotValid, Nothing, "")
                Case 403 : myMsg.MyErrorMsgBox(My.Resources.SoftwareLock_UserNotHaveSoftwareLock, Nothing, "")
                Case 404 : myMsg.MyErrorMsgBox(My.Resources.SoftwareLock_UserNameIsWrong, Nothing, "")
                ' Any other status, including server errors, falls back to the generic exception
                ' message.
                Case Else : myMsg.MyErrorMsgBox(My.Resources.SoftwareLock_ExceptionError500, Nothing, "")
            End Select
        Catch ex As Exception
            mymsg.MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, System.Reflection.MethodInfo.GetCurrentMethod(), ""))
        Finally
            Loading.Close(sh)
        End Try
    End Sub

    ''' <summary>
    ''' Removes the stored software lock through SoftwareLockCls; success is announced only when
    ''' DeleteInfoSoftware returns True.
    ''' </summary>
    Private Sub DeActiveSoftwareLockBtn_Click(sender As Object, e As EventArgs) Handles DeActiveSoftwareLockBtn.Click
        Dim sh = Loading.Show(Me)
        Try
            Dim softLock As New SoftwareLockCls
            If softLock.DeleteInfoSoftware Then
                myMsg.MyMsgBox(My.Resources.SuccecfulAction, MsgBoxStyle.OkOnly, "", Nothing, "")
            End If

        Catch ex As Exception
            mymsg.MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, System.Reflection.MethodInfo.GetCurrentMethod(), ""))
        Finally
            Loading.Close(sh)
        End Try
    End Sub

    ''' <summary>
    ''' Runs only on the program's first start when no lock was found. It asks for the user name; a
    ''' nonzero answer is put in the box and activation runs as if the button were clicked, while 0,
    ''' the prompt's default, just focuses the box.
    ''' </summary>
    Private Sub ShowLockInfoForm_Shown(sender As Object, e As EventArgs)
        If AppVar.IsFirstTimeAppOpen = True And AppVar.LockInfo.ConnectionStatus = LockCls.LockConnectionStatus.NotFound Then
            Dim result As Object = myInput.MyInputBox(My.Resources.SoftwareLock_NotActiveYetMessage, 0, 0, Nothing, Nothing)
            Dim resultStr As Integer = CInt(result)
            If resultStr <> 0 Then
                userNameBox.EditValue = resultStr
                SoftwareActivateBTN_Click(Nothing, Nothing)
            Else
                userNameBox.Focus()
            End If
        End If
    End Sub


End Class
