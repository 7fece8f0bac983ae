' Manages eShop connection settings, converts goods images to files and starts an ordered data
' sync, using two background workers so the window stays responsive. CustomShow opens a single
' instance as an MDI child and then FormLoadSetting fills the fields from server-scope settings.
' The click handlers set the form-level fields eshopService, imageDt and service on the UI thread
' before calling RunWorkerAsync, and DoWork reads them later. Each service's ProgressChanged event
' is wired to its worker's ReportProgress, so progress reaches the progress bars on the UI thread.
Option Compare Text
Imports DevExpress.XtraEditors
Imports Belroro.net.PelvaVel
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.Data.Filtering
Partial Public Class eShopSettingForm
    Inherits DevExpress.XtraEditors.XtraForm


    ''' <summary>
    ''' If an instance is already open, the new one is closed and the open one gets focus. Otherwise
    ''' the new one is shown inside the main MDI window. Bounds, maximizing and settings loading
    ''' happen only after Show.
    ''' </summary>
    Public Shared Function CustomShow() As Boolean

        Try
            Dim NewForm As New eShopSettingForm

            'Check if form is already open
            Dim openForm As Form = PelvaVel.GDI.FindForm(My.Application.OpenForms, NewForm, False)
            If openForm IsNot Nothing Then
                NewForm.Close()
                openForm.Focus()
                Exit Function
            Else
                NewForm.MdiParent = AppVar.MainMIDIForm
                NewForm.Show()
            End If

            PublicTools.SetFormBounds((NewForm), (NewForm.Name))
            MainForm.MaximizeChild(NewForm)
            NewForm.FormLoadSetting()

        Catch ex As Exception
            PelvaVel.MyMsg.MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod(), ""))
        End Try
    End Function


    ''' <summary>
    ''' Exceptions are swallowed here. If LoadServerSetting fails, the remaining boxes stay empty
    ''' and the layout is not restored, and no message is shown.
    ''' </summary>
    Private Sub FormLoadSetting()
        Try
            LoadServerSetting()

            FormLayout.RestoreFormLayoutFromDataBase(MainLayout, Me.Name)

        Catch ex As Exception
        End Try
    End Sub

    Private Sub ImageConvertBtn_Click(sender As Object, e As EventArgs) Handles ImageConvertBtn.Click
        Try
            ' In VB, comparing a string to Nothing with = treats Nothing as an empty string, so
            ' both halves test for blank input. A null EditValue throws on ToString, and the catch
            ' below reports it.
            If UserNameBox.EditValue.ToString.Trim = Nothing And UserNameBox.EditValue.ToString.Trim = "" Then
                PelvaVel.MyMsg.MyErrorMsgBox(My.Resources.eShop_UserNameNotInsert, Nothing, "")
                Exit Sub
            End If
            If ImagePathBtn.EditValue.ToString.Trim = Nothing And ImagePathBtn.EditValue.ToString.Trim = "" Then
                PelvaVel.MyMsg.MyErrorMsgBox(My.Resources.eShop_PathNotSelecte, Nothing, "")
                Exit Sub
            End If

            ' A new service is built on every click, so the handler added below is attached to a
            ' fresh object each time.
            eshopService = New EShopService(ImagePathBtn.EditValue.ToString.Trim, UserNameBox.EditValue.ToString.Trim)

            ' The table is kept in a field because DoWork runs on the worker thread and reads it
            ' from there.
            imageDt = EshopRepository.GoodsImageList
            ' With zero rows, nothing starts and no message is shown.
            If imageDt.Rows.Count > 0 Then
                ' Each progress report advances the bar by one step. With 40 rows, the bar is full
                ' after 40 reports.
                ProgressBar.Properties.Maximum = imageDt.Rows.Count
                ProgressBar.Properties.Minimum = 0
                ProgressBar.Properties.Step = 1
                ProgressBar.Position = 0
                ProgressBar.Update()
                AddHandler eshopService.ProgressChanged, AddressOf ConvertImageBW.ReportProgress
                ConvertImageBW.RunWorkerAsync()
            End If

        Catch ex As Exception
            PelvaVel.MyMsg.MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod(), ""))

        End Try

    End Sub

    Private Sub ConvertImageBW_DoWork(sender As System.Object, e As System.ComponentModel.DoWorkEventArgs) Handles ConvertImageBW.DoWork
        Try
            ' Rethrowing lets the BackgroundWorker capture the exception and pass it to
            ' RunWorkerCompleted as e.Error instead of crashing the thread.
            eshopService.ConvertImageToFile(imageDt)
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Private Sub ConvertImageBW_ProgressChanged(sender As System.Object, e As System.ComponentModel.ProgressChangedEventArgs) Handles ConvertImageBW.ProgressChanged
        ' The reported percentage is ignored and every report counts as exactly one step.
        ProgressBar.PerformStep()
        ProgressBar.Update()
    End Sub

    Private Sub SaveKeyBtn_Click(sender As Object, e As EventArgs) Handles SaveKeyBtn.Click
        Try
            ' These four keys match the ones LoadServerSetting reads. The Inside* values are read
            ' by this form but are not saved here.
            PelvaVel.MySetting.SqlSaveSetting("eShop.ApiKey", ApiKeyBox.EditValue, PelvaVel.MySetting.SettingType.Server)
            PelvaVel.MySetting.SqlSaveSetting("eShop.SecretKey", SecretKeyBox.EditValue, PelvaVel.MySetting.SettingType.Server)
            PelvaVel.MySetting.SqlSaveSetting("eShop.ApiUrl", UrlBox.EditValue, PelvaVel.MySetting.SettingType.Server)
            PelvaVel.MySetting.SqlSaveSetting("eShop.AutoSyncTime", TimeSyncBox.EditValue, PelvaVel.MySetting.SettingType.Server)

            PelvaVel.MyMsg.MyMsgBox(My.Resources.SuccecfulAction, MsgBoxStyle.OkOnly, "", Nothing, "")

        Catch ex As Exception
            PelvaVel.MyMsg.MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod(), ""))
        End Try
    End Sub

    Private Sub LoadServerSetting()
        ApiKeyBox.EditValue = PelvaVel.MySetting.SqlGetSetting("eShop.ApiKey", "", PelvaVel.MySetting.SettingType.Server, Nothing)
        SecretKeyBox.EditValue = PelvaVel.MySetting.SqlGetSetting("eShop.SecretKey", "", PelvaVel.MySetting.SettingType.Server, Nothing)
        UrlBox.EditValue = PelvaVel.MySetting.SqlGetSetting("eShop.ApiUrl", "", PelvaVel.MySetting.SettingType.Server, Nothing)
        ' AutoSyncTime falls back to 15 when no value is stored, while the other keys fall back to
        ' an empty string.
        TimeSyncBox.EditValue = PelvaVel.MySetting.SqlGetSetting("eShop.AutoSyncTime", "15", PelvaVel.MySetting.SettingType.Server, Nothing)
        LastSyncDateBox.EditValue = PelvaVel.MySetting.SqlGetSetting("eShop.LastAutoSyncDateTime", "", PelvaVel.MySetting.SettingType.Server, Nothing)


        InsideUrlBox.EditValue = PelvaVel.MySetting.SqlGetSetting("eShop.InsideUrl", "", PelvaVel.MySetting.SettingType.Server, Nothing)
        InsideUserIdBox.EditValue = PelvaVel.MySetting.SqlGetSetting("eShop.InsideUserId", "", PelvaVel.MySetting.SettingType.Server, Nothing)
        InsideUserNameBox.EditValue = PelvaVel.MySetting.SqlGetSetting("eShop.InsideUserName", "", PelvaVel.MySetting.SettingType.Server, Nothing)
        InsideApiKeyBox.EditValue = PelvaVel.MySetting.SqlGetSetting("eShop.InsideApiKey", "", PelvaVel.MySetting.SettingType.Server, Nothing)

        InsideBelroroUserNameBox.EditValue = PelvaVel.MySetting.SqlGetSetting("eShop.InsideBelroroUserName", "", PelvaVel.MySetting.SettingType.Server, Nothing)
        InsideBelroroPasswordBox.EditValue = PelvaVel.MySetting.SqlGetSetting("eShop.InsideBelroroPassword", "", PelvaVel.MySetting.SettingType.Server, Nothing)

        ' The image-conversion user name starts out as the stored inside user name and can be
        ' edited before converting.
        UserNameBox.EditValue = InsideUserNameBox.EditValue

    End Sub

    Private Sub StartSyncBTN_Click(sender As Object, e As EventArgs) Handles StartSyncBTN.Click
        Try
            ' A click while a sync is running is ignored.
            If AutoSyncBGWorker.IsBusy Then : Exit Sub : End If
            AutoSyncProgressBar.Position = 0
            Dim SyncEngine As New List(Of Belroro.net.ISyncEngine)


            ' The engines are handed to GalnenoAutoSync in this order: groups, categories and
            ' ranges before stock, and persons before invoice detail and status.
            SyncEngine.Add(New Sync_StockGroup1)
            SyncEngine.Add(New Sync_StockGroup2)
            SyncEngine.Add(New Sync_StockGroup3)
            SyncEngine.Add(New Sync_GoodCategory)
            SyncEngine.Add(New Sync_StockRange)
            SyncEngine.Add(New Sync_Stock)
            SyncEngine.Add(New Sync_GoodImage)
            SyncEngine.Add(New Sync_Person)
            SyncEngine.Add(New Sync_InvoiceDetail)
            SyncEngine.Add(New Sync_InvoiceStatus)

            service = New GalnenoAutoSync(SyncEngine)
            ' The bar's maximum comes from the service's ListOfData count, not from the number of
            ' engines.
            AutoSyncProgressBar.Properties.Maximum = service.ListOfData.Count
            AddHandler service.ProgressChanged, AddressOf AutoSyncBGWorker.ReportProgress
            ' Converting to text and back to Date drops the seconds, so 14:05:37 is stored as
            ' 14:05. The time is saved before the worker starts, so it marks when the run began
            ' even if the run later fails.
            Dim LastSync As Date = Date.Now.ToString("yyyy-MM-dd HH:mm", Globalization.CultureInfo.GetCultureInfo("en-us", "en"))
            PelvaVel.MySetting.SqlSaveSetting("eShop.LastAutoSyncDateTime", LastSync, PelvaVel.MySetting.SettingType.Server)
            ' Disabling the button adds to the IsBusy guard against starting a second sync.
            StartSyncBTN.Enabled = False
            AutoSyncBGWorker.RunWorkerAsync()


        Catch ex As Exception
            PelvaVel.MyMsg.MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod(), ""))
        End Try

    End Sub
End Class
