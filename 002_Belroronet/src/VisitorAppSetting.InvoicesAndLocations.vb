' Pulls data uploaded from Android devices into the local system and runs three timers that repeat
' those pulls. Invoice headers, their body rows and, for ordinary invoices, linked visit rows are
' copied into InvoiceCls objects and stored through DocTemplate.InvoiceToAccount or
' CreateMovaghat. Stored invoices are then reported back in one encrypted, comma-separated list to
' be marked as read. GPS points are written through a stored procedure and person coordinates
' through PersonLatLong. Each routine takes a SendNotification flag: timer runs pass True and
' report through CreateNotification, while button clicks pass False and report through message
' boxes.
Option Compare Text

Imports PelvaVel
Imports PelvaVel.MyMsg
Imports PelvaVel.myTools.DataTools

Partial Public Class VisitorAppSetting
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Downloads pending invoices for DongleCode and stores each one. IsToAccount picks the store:
    ''' True uses DocTemplate.InvoiceToAccount and False uses CreateMovaghat. An invoice that fails
    ''' to store goes to FactorForm.CustomShow and is neither counted nor marked as read. After the
    ''' loop, SaveNoSuccessVisit imports the remaining visits. With no connection it shows a message
    ''' and returns in both modes.
    ''' </summary>
    Private Sub GetInvoice(ByVal IsToAccount As Boolean, ByVal SendNotification As Boolean)
        Try
            If Not RestWebService.CheckForInternetConnection Then
                MyMsgBox(My.Resources.NotConnectToInternet, MsgBoxStyle.OkOnly, "", Nothing, "")
                Exit Sub
            End If
            ' These two grow together: each stored invoice adds 1 and appends its device serial
            ' plus a comma. For example, serials 15 and 22 give a count of 2 and the list
            ' "15,22,", trailing comma included.
            Dim InvoiceCount As Integer = 0
            Dim MarkAsReadInvoice As String = ""

            ' The data set is read by position. Table 0 holds headers, table 1 holds body rows
            ' linked by FK_InvoiceSysCode, and table 2 holds visit rows linked by
            ' _InvoiceSerialNo, both keyed to the header's InvoiceID.
            Dim DS As DataSet = MS.Invoice_Download(DongleCode)
            Dim AndroidInvoice As DataTable = DS.Tables(0)
            Dim AndroidInvoiceBody As DataTable = DS.Tables(1)
            Dim VisitInData As DataTable = DS.Tables(2)
            For Each NewInvoice As DataRow In AndroidInvoice.Rows
                ' NullFilter turns a null account code into 0, so null and zero codes pass and
                ' only negative codes skip the invoice.
                If NullFilter(NewInvoice("FK_AccountSysCode"), 0) >= 0 Then

                    Dim newInvoiceCls As New InvoiceCls(NewInvoice("Type"))
                    newInvoiceCls.CustomerName = NullFilter(NewInvoice("CustomerName"), "")
                    newInvoiceCls.FK_AccountSysCode = NewInvoice("FK_AccountSysCode")
                    newInvoiceCls.InvoiceDate = NewInvoice("InvoiceDate")
                    newInvoiceCls.UserNo = NewInvoice("UserNo")
                    ' The local InvoiceNo comes from the invoice object, not from the row. The
                    ' server's InvoiceID and the device's InvoiceSerialNo are kept separately in
                    ' ServerInvoiceSerial and AndroidSerialNo.
                    newInvoiceCls.InvoiceNo = newInvoiceCls.NewInvoiceNo
                    newInvoiceCls.VisitorSyscode = NewInvoice("VisitorSysCode")
                    newInvoiceCls.SysDate = NewInvoice("SysDate")
                    ' Follow-up and payment dates are both derived from the invoice date and a day
                    ' count from ProgramSetting.Invoice; a missing setting counts as 0 days.
                    newInvoiceCls.FollowDate = LocalSets.MYDate.AddToDate(NewInvoice("InvoiceDate"), NullFilter(ProgramSetting.Invoice.FollowEndDay, 0))
                    newInvoiceCls.PaymentDate = LocalSets.MYDate.AddToDate(NewInvoice("InvoiceDate"), NullFilter(ProgramSetting.Invoice.SaresidEndDay, 0))
                    newInvoiceCls.Amani = False
                    newInvoiceCls.VisitorSyScode2 = NullFilter(NewInvoice("VisitorSyScode2"), 0)
                    newInvoiceCls.Comment = NullFilter(NewInvoice("Comment"), "")
                    newInvoiceCls.AndroidSerialNo = NewInvoice("InvoiceSerialNo")
                    newInvoiceCls.SettlementSysCode = NewInvoice("SettlementSysCode")
                    newInvoiceCls.ServerInvoiceSerial = NewInvoice("InvoiceID")
                    ' FromVisitor True gives ServerTypeID 2, and False gives 3.
                    newInvoiceCls.ServerTypeID = IIf(NewInvoice("FromVisitor"), 2, 3)
                    Dim mystr As String = NullFilter(NewInvoice("CustomerSignature"), "")
                    ' The signature arrives as Base64 text. An empty or null value leaves
                    ' Signature untouched instead of decoding an empty array.
                    If mystr <> "" Then newInvoiceCls.Signature = Convert.FromBase64String(mystr)
                    ' Both filters use DataTable.Select syntax with the numeric InvoiceID, so
                    ' InvoiceID 123 gives "FK_InvoiceSysCode = 123".
                    Dim InvoiceSearchStr As String = String.Format("FK_InvoiceSysCode = {0}", NewInvoice("InvoiceID"))
                    Dim VisitSearchStr As String = String.Format("_InvoiceSerialNo = {0}", NewInvoice("InvoiceID"))

                    Dim mycol = AndroidInvoiceBody.Select(InvoiceSearchStr)
                    ' FirstOrDefault keeps only the first linked visit row, or Nothing when there
                    ' is none, so at most one visit is saved per invoice.
                    Dim vcol = VisitInData.Select(VisitSearchStr).FirstOrDefault
                    ' A header with no body rows is skipped entirely: it is not stored, not
                    ' counted and not added to the mark-as-read list.
                    If mycol.Length > 0 Then
                        Dim i As Integer = 1
                        For Each r As DataRow In mycol
                            ' RowNo is written into the downloaded row before ImportRow copies it.
                            ' Body lines are therefore numbered 1, 2, 3 in Select order, and
                            ' FactorForm.CustomShow receives the same numbered rows on failure.
                            r("RowNo") = i
                            newInvoiceCls.InvoiceBody.ImportRow(r)
                            i += 1
                        Next
                        If IsToAccount Then

                            If DocTemplate.InvoiceToAccount(newInvoiceCls, False) Then
                                If vcol IsNot Nothing Then
                                    ' The visit is built only after the save call succeeds, and it
                                    ' reads newInvoiceCls.InvoiceSerial after that call, so it
                                    ' takes whatever serial the save left on the invoice.
                                    Dim avcl As New AndroidVisitCLS(vcol, newInvoiceCls.InvoiceSerial)
                                    avcl.Save()

                                End If

                                MarkAsReadInvoice &= NewInvoice("InvoiceSerialNo").ToString & ","
                                InvoiceCount += 1
                            Else
                                ' On failure the invoice, its rows and its visit go to
                                ' FactorForm.CustomShow, and the invoice stays off the
                                ' mark-as-read list.
                                FactorForm.CustomShow(newInvoiceCls, mycol, vcol)
                            End If
                        Else

                            ' This branch follows the same flow as the one above but stores
                            ' through CreateMovaghat. On success it saves the linked visit and
                            ' queues the serial for marking.
                            If newInvoiceCls.CreateMovaghat Then
                                If vcol IsNot Nothing Then
                                    Dim avcl As New AndroidVisitCLS(vcol, newInvoiceCls.InvoiceSerial)
                                    avcl.Save()

                                End If
                                MarkAsReadInvoice &= NewInvoice("InvoiceSerialNo").ToString & ","
                                InvoiceCount += 1

                            Else
                                FactorForm.CustomShow(newInvoiceCls, mycol, vcol)
                            End If
                        End If

                    End If
                End If
            Next
            ' Timer runs report only when something was stored, while manual runs also show a
            ' message when nothing was. In both modes the list is sent only when InvoiceCount is
            ' above 0, encrypted with Encryption.EncryptionKey, and the call's return value is not
            ' used.
            If SendNotification Then
                If InvoiceCount > 0 Then
                    MS.Invoice_MarkAsReadAsync(Encryption.Encrypt(MarkAsReadInvoice, Encryption.EncryptionKey), DongleCode)
                    CreateNotification("f70d883c-4cef-4333-a747-b1bd475afcc8", My.Resources.AndroidInvoiceTxt, String.Format(My.Resources.AndroidGetInvoiceMSG, InvoiceCount))
                End If
            Else
                If InvoiceCount > 0 Then
                    MS.Invoice_MarkAsReadAsync(Encryption.Encrypt(MarkAsReadInvoice, Encryption.EncryptionKey), DongleCode)
                    MyMsgBox(String.Format(My.Resources.AndroidGetInvoiceMSG, InvoiceCount), MsgBoxStyle.Information, "", Nothing, "")
                Else
                    MyMsgBox(My.Resources.Android_NotExistsAnyInvoiceOnServer, MsgBoxStyle.Information, "", Nothing, "")

                End If
            End If
            ' This runs only when the invoice pass ends without an exception; SaveNoSuccessVisit
            ' swallows its own errors.
            SaveNoSuccessVisit(SendNotification)
        Catch ex As Exception
            ' An exception anywhere in the loop ends the whole pass. Invoices stored before it are
            ' not sent for marking, because that step comes after the loop.
            MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod, ""))
        Finally
        End Try
    End Sub

    ''' <summary>
    ''' The button runs the shop pull manually through the CreateMovaghat route.
    ''' </summary>
    Private Sub GetInvoiceShopBtn_Click(sender As Object, e As EventArgs) Handles GetInvoiceShopBtn.Click
        GetShopInvoice(False, False)
    End Sub
    ''' <summary>
    ''' Shop variant of GetInvoice. Its download has only headers and body rows, so no visit is
    ''' looked up and Nothing is passed to FactorForm.CustomShow. Delivery fields are copied as
    ''' well, body rows are imported without RowNo numbering, and no visit import follows. Stored
    ''' invoices are marked read through the same Invoice_MarkAsReadAsync call.
    ''' </summary>
    Private Sub GetShopInvoice(ByVal IsToAccount As Boolean, ByVal SendNotification As Boolean)
        Try
            If Not RestWebService.CheckForInternetConnection Then
                MyMsgBox(My.Resources.NotConnectToInternet, MsgBoxStyle.OkOnly, "", Nothing, "")
                Exit Sub
            End If
            Dim InvoiceCount As Integer = 0
            Dim MarkAsReadInvoice As String = ""

            Dim DS As DataSet = MS.ShopInvoice_Download(DongleCode)
            Dim AndroidInvoice As DataTable = DS.Tables(0)
            Dim AndroidInvoiceBody As DataTable = DS.Tables(1)
            For Each NewInvoice As DataRow In AndroidInvoice.Rows
                If NullFilter(NewInvoice("FK_AccountSysCode"), 0) >= 0 Then

                    Dim newInvoiceCls As New InvoiceCls(NewInvoice("Type"))
                    newInvoiceCls.CustomerName = NullFilter(NewInvoice("CustomerName"), "")
                    newInvoiceCls.FK_AccountSysCode = NewInvoice("FK_AccountSysCode")
                    newInvoiceCls.InvoiceDate = NewInvoice("InvoiceDate")
                    newInvoiceCls.UserNo = NewInvoice("UserNo")
                    newInvoiceCls.InvoiceNo = newInvoiceCls.NewInvoiceNo
                    newInvoiceCls.VisitorSyscode = NewInvoice("VisitorSysCode")
                    newInvoiceCls.SysDate = NewInvoice("SysDate")
                    newInvoiceCls.FollowDate = LocalSets.MYDate.AddToDate(NewInvoice("InvoiceDate"), NullFilter(ProgramSetting.Invoice.FollowEndDay, 0))
                    newInvoiceCls.PaymentDate = LocalSets.MYDate.AddToDate(NewInvoice("InvoiceDate"), NullFilter(ProgramSetting.Invoice.SaresidEndDay, 0))
                    newInvoiceCls.Amani = False
                    newInvoiceCls.VisitorSyScode2 = NullFilter(NewInvoice("VisitorSyScode2"), 0)
                    newInvoiceCls.Comment = NullFilter(NewInvoice("Comment"), "")
                    newInvoiceCls.AndroidSerialNo = NewInvoice("InvoiceSerialNo")
                    newInvoiceCls.SettlementSysCode = NewInvoice("SettlementSysCode")
                    newInvoiceCls.ServerInvoiceSerial = NewInvoice("InvoiceID")
                    newInvoiceCls.ServerTypeID = IIf(NewInvoice("FromVisitor"), 2, 3)
                    ' Missing delivery fields become empty strings rather than nulls.
                    newInvoiceCls.Mobile = NullFilter(NewInvoice("TelNo"), "")
                    newInvoiceCls.Address = NullFilter(NewInvoice("AddressText"), "")
                    newInvoiceCls.ZipCode = NullFilter(NewInvoice("PostalCode"), "")
                    newInvoiceCls.DeliverName = NullFilter(NewInvoice("Fullname"), "")
                    newInvoiceCls.ShopID = NullFilter(NewInvoice("ShopUID"), "")
                    Dim mystr As String = NullFilter(NewInvoice("CustomerSignature"), "")
                    If mystr <> "" Then newInvoiceCls.Signature = Convert.FromBase64String(mystr)
                    Dim InvoiceSearchStr As String = String.Format("FK_InvoiceSysCode = {0}", NewInvoice("InvoiceID"))
                    Dim VisitSearchStr As String = String.Format("_InvoiceSerialNo = {0}", NewInvoice("InvoiceID"))

                    Dim mycol = AndroidInvoiceBody.Select(InvoiceSearchStr)
                    ' As in GetInvoice, headers without body rows are skipped and never marked as
                    ' read.
                    If mycol.Length > 0 Then
                        For Each r As DataRow In mycol
                            newInvoiceCls.InvoiceBody.ImportRow(r)
                        Next
                        If IsToAccount Then

                            If DocTemplate.InvoiceToAccount(newInvoiceCls, False) Then
                                MarkAsReadInvoice &= NewInvoice("InvoiceSerialNo").ToString & ","
                                InvoiceCount += 1
                            Else
                                FactorForm.CustomShow(newInvoiceCls, mycol, Nothing)
                            End If
                        Else

                            If newInvoiceCls.CreateMovaghat Then
                                MarkAsReadInvoice &= NewInvoice("InvoiceSerialNo").ToString & ","
                                InvoiceCount += 1
                            Else
                                FactorForm.CustomShow(newInvoiceCls, mycol, Nothing)
                            End If
                        End If

                    End If
                End If
            Next
            If SendNotification Then
                If InvoiceCount > 0 Then
                    MS.Invoice_MarkAsReadAsync(Encryption.Encrypt(MarkAsReadInvoice, Encryption.EncryptionKey), DongleCode)
                    CreateNotification("f70d883c-4cef-4333-a747-b1bd475afcc8", My.Resources.AndroidInvoiceTxt, String.Format(My.Resources.AndroidGetInvoiceMSG, InvoiceCount))
                End If
            Else
                If InvoiceCount > 0 Then
                    MS.Invoice_MarkAsReadAsync(Encryption.Encrypt(MarkAsReadInvoice, Encryption.EncryptionKey), DongleCode)
                    MyMsgBox(String.Format(My.Resources.AndroidGetInvoiceMSG, InvoiceCount), MsgBoxStyle.Information, "", Nothing, "")
                Else
                    MyMsgBox(My.Resources.Android_NotExistsAnyInvoiceOnServer, MsgBoxStyle.Information, "", Nothing, "")

                End If
            End If
        Catch ex As Exception
            MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod, ""))
        Finally
        End Try
    End Sub

    ''' <summary>
    ''' Each Elapsed event starts a new thread for GetInvoiceAndPerson, so the event returns at
    ''' once. A failure to start the thread is swallowed silently.
    ''' </summary>
    Public Sub GetInvoiceAndPersonWithTimer() Handles InvoiceTimer.Elapsed
        Try
            Dim thrMainPArr As New System.Threading.Thread(AddressOf GetInvoiceAndPerson)
            thrMainPArr.Start()
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Timer-only path: persons first, then invoices through the CreateMovaghat route with
    ''' notifications. Errors are swallowed, and if GetPerson throws, the invoice call is skipped.
    ''' </summary>
    Private Sub GetInvoiceAndPerson()
        Try
            ' The timer is turned off first so that no further ticks start a second download while
            ' this one runs, and on again afterwards while automatic download stays checked.
            InvoiceTimer.Enabled = False
            GetPerson()
            GetInvoice(False, True)
        Catch ex As Exception
        Finally
            InvoiceTimer.Enabled = AutoDownloadInvoiceAndPersonCHK.Checked
        End Try
    End Sub

    ''' <summary>
    ''' Downloads visits through MS.Visits_GetAllV2 and saves those with a positive AccountSysCode
    ''' as AndroidVisitCLS records. Visits with an account of 0 or less are neither saved nor
    ''' marked. Every error is swallowed, so callers never see a failure from here.
    ''' </summary>
    Private Sub SaveNoSuccessVisit(ByVal SendNotification As Boolean)
        Try
            Dim visitData = MS.Visits_GetAllV2(DongleCode, False, True)
            Dim visitCount = 0
            If visitData.Length > 0 Then
                For Each v In visitData
                    If v.AccountSysCode > 0 Then
                        Try
                            ' Save runs before Visit_MarkAsRead, so a visit is only marked once it
                            ' is stored. If marking fails, the saved visit goes uncounted, and any
                            ' failure simply moves on to the next visit.
                            Dim avc = New AndroidVisitCLS(v)
                            avc.Save()
                            MS.Visit_MarkAsRead(v.Visits_ID.ToString, DongleCode)
                            visitCount += 1
                        Catch ex As Exception

                        End Try
                    End If
                Next
                ' Reporting happens only when the download returned visits, and only when
                ' visitCount is above 0. Unlike the invoice routines, no message appears when
                ' nothing was imported.
                If SendNotification Then
                    If visitCount > 0 Then
                        CreateNotification("f70d883c-4cef-4333-a747-b1bd475afcc8", My.Resources.AndroidNoSuccessVisit, String.Format(My.Resources.AndroidGetVisitNoSuccessMSG, visitCount))
                    End If
                Else
                    If visitCount > 0 Then
                        MyMsgBox(String.Format(My.Resources.AndroidGetVisitNoSuccessMSG, visitCount), MsgBoxStyle.Information, "", Nothing, "")
                    End If
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Passing False leaves GPSTimer untouched and reports through message boxes.
    ''' </summary>
    Public Sub UpdateGPSBtn_Click(sender As Object, e As EventArgs)

        GetGPSTracking(False)

    End Sub
    ''' <summary>
    ''' Each Elapsed event starts a new thread for GetGPSTracking(True); a failed thread start is
    ''' swallowed.
    ''' </summary>
    Public Sub GetGPSTrackingWithTimer() Handles GPSTimer.Elapsed
        Try
            Dim thrMainPArr As New System.Threading.Thread(Sub() GetGPSTracking(True))
            thrMainPArr.Start()
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' SendNotification also means "called by the timer". Only then is GPSTimer paused, and Finally
    ''' turns it back on when its checkbox is checked, even after the early Exit Sub calls.
    ''' </summary>
    Public Sub GetGPSTracking(Optional ByVal SendNotification As Boolean = True)
        Try
            If SendNotification Then GPSTimer.Enabled = False
            If Not RestWebService.CheckForInternetConnection Then
                Exit Sub
            End If
            ' aa counts points written successfully. A point whose procedure call fails is skipped
            ' silently and not counted.
            Dim aa = 0
            Dim allGps = MS.GPSTracking_GetAll(DongleCode)
            If allGps Is Nothing Then Exit Sub
            For Each avl As VisitorAndroidService.GPSTracking In allGps
                ' A fresh command is created for each point and disposed after its own Try,
                ' whether or not the insert succeeded, so one bad point does not stop the rest.
                Dim CMD As New MySqlServer.CustomCommand("[STPCreateGPSTracking]", Nothing, CommandType.StoredProcedure, Nothing, False, False, 0)
                Try
                    ' Parameters takes name/value pairs for the procedure's six inputs: account,
                    ' date, hour, minute, latitude and longitude.
                    CMD.Parameters(
                   "AccountCode", avl.AccountSysCode,
                   "TrackingDate", avl.Date,
                   "TrackingHour", avl.Hour,
                   "TrackingMinute", avl.Minute,
                   "Lat", avl.Lat,
                   "Long", avl.Long)
                    CMD.Execute(False)
                    aa += 1
                Catch ex As Exception

                End Try
                CMD.Dispose()
            Next
            ' When there is no connection or the result is Nothing, the routine exits before this
            ' point and shows nothing, even in manual mode.
            If SendNotification Then
                If aa > 0 Then
                    CreateNotification("f70d883c-4cef-4333-a747-b1bd475afcc8", My.Resources.UpdareVisitorLocationTxt, String.Format(My.Resources.GpsGetSuccessErr, aa))

                End If
            Else
                If aa > 0 Then
                    MyMsgBox(String.Format(My.Resources.GpsGetSuccessErr, aa), MsgBoxStyle.Information, "", Nothing, "")
                Else
                    MyMsgBox(My.Resources.GPSNotExsistInServerErr, MsgBoxStyle.Information, "", Nothing, "")
                End If
            End If
        Catch ex As Exception
        Finally
            If SendNotification Then GPSTimer.Enabled = AutoUpdateGPSTrackingCHK.Checked
        End Try

    End Sub

    ''' <summary>
    ''' Manual click: passing False leaves LocationTimer untouched and reports through message
    ''' boxes.
    ''' </summary>
    Public Sub GetPersonLocation_Click(sender As Object, e As EventArgs)
        GetPersonLocation(False)
    End Sub
    ''' <summary>
    ''' Each Elapsed event starts a new thread for GetPersonLocation(True); a failed thread start is
    ''' swallowed.
    ''' </summary>
    Public Sub GetPersonLocationWithTimer() Handles LocationTimer.Elapsed
        Try
            Dim thrMainPArr As New System.Threading.Thread(Sub() GetPersonLocation(True))
            thrMainPArr.Start()
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' The connection check sits before the Try, so when offline the routine returns without
    ''' pausing LocationTimer, and Finally does not run. No per-row Try exists: one failed Save ends
    ''' the loop silently, and rows saved before it remain.
    ''' </summary>
    Public Sub GetPersonLocation(Optional ByVal SendNotification As Boolean = True)
        If Not RestWebService.CheckForInternetConnection Then
            Exit Sub
        End If
        Dim Benefit = 0
        Try
            If SendNotification Then LocationTimer.Enabled = False
            ' Both flags are True here, while GetAllPersonLocation_Click passes both as False for
            ' the same call.
            Dim allPerson = MS.Person_GetLatLang(DongleCode, True, True)
            ' Exit Sub inside the Try still runs Finally, so the timer is restored even when the
            ' server returns Nothing.
            If allPerson Is Nothing Then Exit Sub
            For Each avl As VisitorAndroidService.PersonLatLang In allPerson
                Dim newPersonLatLong As New PersonLatLong(avl)
                newPersonLatLong.Save()
                Benefit += 1
            Next
            If SendNotification Then
                If Benefit > 0 Then
                    CreateNotification("f70d883c-4cef-4333-a747-b1bd475afcc8", My.Resources.UpdatePersonLocationTxt, String.Format(My.Resources.AndroidGetPersonLocationMSG, Benefit))
                End If
            Else
                If Benefit > 0 Then
                    MyMsgBox(String.Format(My.Resources.AndroidGetPersonLocationMSG, Benefit), MsgBoxStyle.Information, "", Nothing, "")
                Else
                    MyMsgBox(My.Resources.Android_NotExistsAnyPersonLocationOnServer, MsgBoxStyle.Information, "", Nothing, "")
                End If
            End If
        Catch ex As Exception

        Finally
            ' The timer is restored from the checkbox only in timer mode, matching the pause at
            ' the top of the Try.
            If SendNotification Then LocationTimer.Enabled = AutoUpdateLocationCHK.Checked
        End Try
    End Sub
    ''' <summary>
    ''' Manual full pull. It runs the same save loop as GetPersonLocation with both flags False,
    ''' shows an offline message, and reports errors through MyErrorMsgBox. A failed Save stops the
    ''' loop after earlier rows are stored, and a Nothing result exits with no message.
    ''' </summary>
    Public Sub GetAllPersonLocation_Click(sender As Object, e As EventArgs)
        If Not RestWebService.CheckForInternetConnection Then
            MyMsgBox(My.Resources.NotConnectToInternet, MsgBoxStyle.OkOnly, "", Nothing, "")
            Exit Sub
        End If
        Dim Benefit = 0
        Try
            Dim allPerson = MS.Person_GetLatLang(DongleCode, False, False)
            If allPerson Is Nothing Then Exit Sub
            For Each avl As VisitorAndroidService.PersonLatLang In allPerson
                Dim newPersonLatLong As New PersonLatLong(avl)
                newPersonLatLong.Save()
                Benefit += 1
            Next

            If Benefit > 0 Then
                MyMsgBox(String.Format(My.Resources.AndroidGetPersonLocationMSG, Benefit), MsgBoxStyle.Information, "", Nothing, "")
            Else
                MyMsgBox(My.Resources.Android_NotExistsAnyPersonLocationOnServer, MsgBoxStyle.Information, "", Nothing, "")
            End If
        Catch ex As Exception
            MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod, ""))
        End Try
    End Sub

    ''' <summary>
    ''' Manual pull through DocTemplate.InvoiceToAccount, reported by message boxes.
    ''' </summary>
    Private Sub GetInvoiceToAccountBTN_Click(sender As Object, e As EventArgs) Handles GetInvoiceToAccountBTN.Click
        GetInvoice(True, False)
    End Sub


    ''' <summary>
    ''' The timer is enabled exactly when the box is checked. GetInvoiceAndPerson's Finally reads
    ''' the same checkbox, so this state also decides whether the timer resumes after a timer run.
    ''' </summary>
    Private Sub AutoDownloadInvoiceAndPersonCHK_CheckedChanged(sender As Object, e As EventArgs) Handles AutoDownloadInvoiceAndPersonCHK.CheckedChanged
        If AutoDownloadInvoiceAndPersonCHK.Checked Then
            InvoiceTimer.Enabled = True
        Else
            InvoiceTimer.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' GetGPSTracking's Finally reads this checkbox too, so unchecking it during a timer run keeps
    ''' GPSTimer off afterwards.
    ''' </summary>
    Private Sub AutoUpdateGPSTrackingCHK_CheckedChanged(sender As Object, e As EventArgs) Handles AutoUpdateGPSTrackingCHK.CheckedChanged
        If AutoUpdateGPSTrackingCHK.Checked Then
            GPSTimer.Enabled = True
        Else
            GPSTimer.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' GetPersonLocation's Finally reads this checkbox when it restores LocationTimer.
    ''' </summary>
    Private Sub AutoUpdateLocationCHK_CheckedChanged(sender As Object, e As EventArgs) Handles AutoUpdateLocationCHK.CheckedChanged
        If AutoUpdateLocationCHK.Checked Then
            LocationTimer.Enabled = True
        Else
            LocationTimer.Enabled = False
        End If
    End Sub

    Private Sub InvoiceDownLoadTimeBox_EditValueChanged(sender As Object, e As EventArgs) Handles InvoiceDownLoadTimeBox.EditValueChanged
        ' EditValue is taken as minutes and converted to milliseconds, so 5 gives 300000.
        InvoiceTimer.Interval = InvoiceDownLoadTimeBox.EditValue * 60000

    End Sub

    Private Sub UpdateGPSTimeBox_EditValueChanged(sender As Object, e As EventArgs) Handles UpdateGPSTimeBox.EditValueChanged
        ' The same minutes-to-milliseconds conversion is applied to GPSTimer.
        GPSTimer.Interval = UpdateGPSTimeBox.EditValue * 60000
    End Sub

    Private Sub UpdateLocationTimeBox_EditValueChanged(sender As Object, e As EventArgs) Handles UpdateLocationTimeBox.EditValueChanged
        ' The same minutes-to-milliseconds conversion is applied to LocationTimer.
        LocationTimer.Interval = UpdateLocationTimeBox.EditValue * 60000

    End Sub
    ''' <summary>
    ''' Manual pair: persons first, then invoices through CreateMovaghat, with results shown in
    ''' message boxes.
    ''' </summary>
    Private Sub GetPersonAndInvoiceTempBTN_Click(sender As Object, e As EventArgs) Handles GetPersonAndInvoiceTempBTN.Click
        GetPerson()
        GetInvoice(False, False)
    End Sub

    ''' <summary>
    ''' Same pair, but the invoices go through DocTemplate.InvoiceToAccount.
    ''' </summary>
    Private Sub GetPersonAndInvoiceBehesabBTN_Click(sender As Object, e As EventArgs) Handles GetPersonAndInvoiceBehesabBTN.Click
        GetPerson()
        GetInvoice(True, False)
    End Sub
    ''' <summary>
    ''' Binds MainGrid directly to the user list returned for DongleCode. If the call throws, the
    ''' grid keeps its previous source and the error is shown.
    ''' </summary>
    Public Sub GetUserAndroid()
        Try
            MainGrid.DataSource = MS.BelroroUser_GetAll(DongleCode)

        Catch ex As Exception
            MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod, ""))

        End Try
    End Sub

End Class
