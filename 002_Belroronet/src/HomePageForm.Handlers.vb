Imports Belroro.net.BelroroServices
Imports PelvaVel

''' <summary>
''' The home page: the lock's number and validity, support, training videos, blog posts, the
''' program's new versions and introducing customers, all from the vendor's service.
''' </summary>
Partial Public Class HomePageForm

    ''' <summary>
    ''' Opened as a non-modal MDI child of the main form. Show returns at once, and the form is not
    ''' disposed here.
    ''' </summary>
    Public Shared Sub CustomShow()
        Try
            Dim frm As New HomePageForm
            frm.MdiParent = AppVar.MainMIDIForm
            frm.Show()
        Catch ex As Exception
            MyMsg.MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod(), ""))
        End Try
    End Sub

    ''' <summary>
    ''' The lock's HID encrypted with Encryption.EncryptionKey, recomputed on every read. The
    ''' videos, the support request and customer introductions send this form, while SupportCheck
    ''' sends the raw HID.
    ''' </summary>
    Private ReadOnly Property LockHIDEncrypt As String
        Get
            Return Encryption.Encrypt([lock].HID, Encryption.EncryptionKey)
        End Get
    End Property

    Private Sub HomePageForm_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' The lock is read before either worker starts, because LockBGWorker_DoWork reads
        ' [lock].HID.
        [lock] = AppVar.LockInfo
        txtLockHID.EditValue = [lock].HID
        ' An unlimited lock shows an empty validity date.
        txtLockValidDate.EditValue = If([lock].DateStatus = LockCls.LockDateStatus.Unlimited, "", [lock].ValidDateShamsi)
        ' Both buttons stay disabled until LockBGWorker completes without error. Even then,
        ' btnUpdate is enabled only when a different version exists.
        btnReguestSupport.Enabled = False
        btnUpdate.Enabled = False
        ' The first client reads the service settings, which Mono cannot read from the two workers
        ' at once: it is made here, before they start.
        Call New UnikeyServiceClient().Abort()
        LockBGWorker.RunWorkerAsync()
        ' With SynchronizingObject set to the form, Elapsed is raised on the UI thread. The IsBusy
        ' check and the RunWorkerAsync call then run there too.
        CurrencyTimer.SynchronizingObject = Me
        CurrencyTimer.Start()
        ' The first currency fetch runs at once rather than waiting for the first timer tick.
        CurrencyBGWorker.RunWorkerAsync()
    End Sub

    Private Sub HomePageForm_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Stopping the timer keeps Elapsed from starting another fetch after the form is closed.
        CurrencyTimer.Stop()
    End Sub

    ''' <summary>
    ''' Asks the service, away from the window, for the support days left on the lock, the videos,
    ''' the blog posts and the versions newer than the database's.
    ''' </summary>
    Private Sub LockBGWorker_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles LockBGWorker.DoWork
        ' Runs on a worker thread. The support days go out through e.Result, and the other answers
        ' are kept in fields that RunWorkerCompleted reads. If one call throws, the later calls
        ' are skipped and the exception reaches e.Error. Abort in Finally releases the client on
        ' success and failure alike.
        Dim service As New UnikeyServiceClient
        Try
            e.Result = service.SupportCheck([lock].HID)
            VideoList = service.GetVideoTrainingList(LockHIDEncrypt)
            BlogList = service.GetActiveBlogList()
            LastVer = service.LastVersion()
            Updatelist = service.VersionList(CurVer)
        Finally
            service?.Abort()
        End Try
    End Sub

    ''' <summary>
    ''' A service that cannot be reached leaves the lists empty.
    ''' </summary>
    Private Sub LockBGWorker_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles LockBGWorker.RunWorkerCompleted
        ' Runs on the UI thread. On any error it returns before enabling the buttons or filling
        ' the grids and tiles.
        If e.Error IsNot Nothing Then Exit Sub
        ' A negative day count is shown as 0; for example, -5 becomes 0.
        prgSupportHID.Position = Math.Max(0, CInt(e.Result))
        btnReguestSupport.Enabled = True
        VideoGrid.DataSource = VideoList
        UpdateGrid.DataSource = Updatelist
        ' Enabled only when the service returned a version and it differs from CurVer. An empty
        ' LastVer, or one equal to CurVer, keeps the button disabled.
        btnUpdate.Enabled = Not String.IsNullOrEmpty(LastVer) AndAlso LastVer <> CurVer
        ' The old tiles are cleared first. A BlogList of Nothing gives no tiles, and each tile
        ' keeps its link in Tag for BlogTileControl_ContextButtonClick.
        TileGroup2.Items.Clear()
        For Each blog In If(BlogList, New BlogViewModel() {})
            TileGroup2.Items.Add(New DevExpress.XtraEditors.TileItem With {.Text = blog.Title, .Tag = blog.Link})
        Next
    End Sub

    ''' <summary>
    ''' The currency rates, away from the window, at opening and every 30 minutes.
    ''' </summary>
    Private Sub CurrencyBGWorker_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles CurrencyBGWorker.DoWork
        Dim service As New UnikeyServiceClient
        Try
            ' Curlist is shared with CurrencyBGWorker_RunWorkerCompleted, which binds it after the
            ' worker finishes.
            Curlist = service.CurrencyList()
        Finally
            service.Abort()
        End Try
    End Sub

    Private Sub CurrencyBGWorker_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles CurrencyBGWorker.RunWorkerCompleted
        ' On error, both grids keep the rates they already show.
        If e.Error IsNot Nothing Then Exit Sub
        CurrencyGrid.DataSource = Curlist
        CurrencyTotalGrid.DataSource = Curlist
    End Sub

    Private Sub CurrencyTimer_Elapsed(sender As Object, e As System.Timers.ElapsedEventArgs) Handles CurrencyTimer.Elapsed
        ' RunWorkerAsync throws on a worker that is still busy, so a tick that arrives during a
        ' slow fetch is skipped.
        If Not CurrencyBGWorker.IsBusy Then CurrencyBGWorker.RunWorkerAsync()
    End Sub

    Private Sub btnReguestSupport_Click(sender As Object, e As EventArgs) Handles btnReguestSupport.Click
        Dim service As UnikeyServiceClient = Nothing
        Try
            service = New UnikeyServiceClient
            ' The text the service returns is shown to the user as it came.
            MyMsg.MyMsgBox(service.GetRequestSupport(LockHIDEncrypt), MsgBoxStyle.Information, "", Nothing, "")
        Catch ex As Exception
            MyMsg.MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod(), ""))
        Finally
            service?.Abort()
        End Try
    End Sub

    ''' <summary>
    ''' Opens the download of the newest version.
    ''' </summary>
    Private Sub btnUpdate_Click(sender As Object, e As EventArgs) Handles btnUpdate.Click
        Dim service As UnikeyServiceClient = Nothing
        Try
            service = New UnikeyServiceClient
            ' Process.Start hands the returned link to the system's default handler.
            Process.Start(service.UpdateFileLink())
        Catch ex As Exception
            MyMsg.MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod(), ""))
        Finally
            service?.Abort()
        End Try
    End Sub

    Private Sub PictureEdit1_DoubleClick(sender As Object, e As EventArgs) Handles PictureEdit1.DoubleClick
        Try
            ' Any failure to open the web site is ignored, and nothing is shown.
            Process.Start(AppVar.WebSiteUrl)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub VideoTileView_ContextButtonClick(sender As Object, e As DevExpress.Utils.ContextItemClickEventArgs) Handles VideoTileView.ContextButtonClick
        Try
            ' e.DataItem is used as the row handle, and the row's Link value is opened.
            Process.Start(CStr(VideoTileView.GetRowCellValue(CInt(e.DataItem), "Link")))
        Catch ex As Exception
            MyMsg.MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod(), ""))
        End Try
    End Sub

    Private Sub BlogTileControl_ContextButtonClick(sender As Object, e As DevExpress.Utils.ContextItemClickEventArgs) Handles BlogTileControl.ContextButtonClick
        Try
            Process.Start(CStr(CType(e.DataItem, DevExpress.XtraEditors.TileItem).Tag))
        Catch ex As Exception
            MyMsg.MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod(), ""))
        End Try
    End Sub

    ''' <summary>
    ''' Sends the vendor a person this customer introduces: a name and an 11-digit mobile number
    ''' not introduced before.
    ''' </summary>
    Private Sub SaveIntroCustomerBTN_Click(sender As Object, e As EventArgs) Handles SaveIntroCustomerBTN.Click
        ' Only the ends of the text are trimmed. "09123456789" passes, but "0912 3456789" fails
        ' the digit check, and "+9891234567" fails because of the "+".
        Dim name As String = Trim(NameIntroCustomerTXT.Text)
        Dim mobile As String = Trim(MobileIntroCustomerTxt.Text)
        If name = "" Then
            MyMsg.MyErrorMsgBox(My.Resources.ErrEnterNameFirst, Nothing, "") : NameIntroCustomerTXT.Focus() : Exit Sub
        ElseIf mobile.Length <> 11 OrElse Not mobile.All(AddressOf Char.IsDigit) Then
            MyMsg.MyErrorMsgBox(My.Resources.MobileNotCorrectErr, Nothing, "") : MobileIntroCustomerTxt.Focus() : Exit Sub
        End If
        Dim service As UnikeyServiceClient = Nothing
        Try
            service = New UnikeyServiceClient
            ' The duplicate check runs before IntroCreate. If IntroCreate returns False, nothing
            ' is shown and both boxes keep their text.
            If service.IsExistsIntroMobile(mobile) Then
                MyMsg.MyErrorMsgBox(My.Resources.MobileIsDuplicateErr, Nothing, "")
            ElseIf service.IntroCreate(New IntroducerPeopleViewModel With {.Name = name, .Mobile = mobile, .IntroducerHID = LockHIDEncrypt}) Then
                MyMsg.MyMsgBox(My.Resources.IntroSuccessSaved, MsgBoxStyle.Information, "", Nothing, "")
                NameIntroCustomerTXT.Text = "" : MobileIntroCustomerTxt.Text = ""
            End If
        Catch ex As Exception
            MyMsg.MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod(), ""))
        Finally
            service?.Abort()
        End Try
    End Sub

    ''' <summary>
    ''' Shows what the vendor holds for a person introduced before, found by mobile number.
    ''' </summary>
    Private Sub InfoIntoCustomerBtn_Click(sender As Object, e As EventArgs) Handles InfoIntoCustomerBtn.Click
        ' The input box starts with the mobile box's text. An empty answer, or a cancelled box,
        ' ends here without calling the service.
        Dim mobile As String = CStr(MyInput.MyInputBox(My.Resources.IntroGetMobileTXT, MobileIntroCustomerTxt.Text, 0, Nothing, Nothing))
        If String.IsNullOrEmpty(mobile) Then Exit Sub
        Dim service As UnikeyServiceClient = Nothing
        Try
            service = New UnikeyServiceClient
            ' A Nothing answer is reported with the same message used for a malformed mobile
            ' number.
            Dim intro = service.GetIntro(Trim(mobile))
            If intro Is Nothing Then
                MyMsg.MyErrorMsgBox(My.Resources.MobileNotCorrectErr, Nothing, "")
            Else
                MyMsg.MyMsgBox(intro.Name & vbNewLine & intro.Mobile, MsgBoxStyle.Information, "", Nothing, "")
            End If
        Catch ex As Exception
            MyMsg.MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod(), ""))
        Finally
            service?.Abort()
        End Try
    End Sub
End Class
