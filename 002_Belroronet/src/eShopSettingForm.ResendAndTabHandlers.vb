' Option Compare Text makes every string "=" in this file ignore case, which matters for the
' caption dispatchers below. The resend button re-queues chosen eShop entity groups by inserting
' 'update' rows into AutoSync, and a BackgroundWorker runs the service sync and reports progress
' and errors back to the form. The slider, product, image and temporary-group tabs create their
' service fields the first time they are shown and reuse them afterwards. Each tab then loads its
' list and binds a button editor to its "operation" column. That editor's clicks go through a
' dispatcher that picks an action from the button caption.
Option Compare Text
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Grid
Imports PelvaVel
Imports PelvaVel.MySqlServer
Imports PublicTools
Imports System.ComponentModel

Partial Public Class eShopSettingForm
    Inherits DevExpress.XtraEditors.XtraForm

    Private Sub ReSendBtn_Click(sender As Object, e As EventArgs) Handles ReSendBtn.Click
        ' The loading overlay opens before the confirmation, so the Finally closes it on every
        ' path: when the user answers No, after success, and after a failed resend.
        Dim state = Loading.Show(Me)
        Try
            ' DefaultButton2 makes No the default answer. Each checked group is queued in the
            ' fixed order below, and if one helper throws, the groups after it are skipped and the
            ' success message is not shown.
            If MyMsg.MyMsgBox(My.Resources.eShop_ReSendDataAlarm, MsgBoxStyle.DefaultButton2 +
                  MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                If StockGroup1Chk.Checked = True Then
                    Call SetStockGroup1_Resend()
                End If
                If StockGroup2Chk.Checked = True Then
                    Call SetStockGroup2_Resend()
                End If
                If StockGroup3Chk.Checked = True Then
                    Call SetStockGroup3_Resend()
                End If
                If StockCategoryChk.Checked = True Then
                    Call SetGoodCategory_Resend()
                End If
                If GoodsListChk.Checked = True Then
                    Call SetGoodsList_Resend()
                End If
                If GoodImagesChk.Checked = True Then
                    Call SetGoodImages_Resend()
                End If
                If PersonListChk.Checked = True Then
                    Call SetPersonList_Resend()
                End If
                ' This line is reached whenever the user answered Yes and nothing threw, even if
                ' no box was checked and nothing was queued.
                MyMsg.MyMsgBox(My.Resources.SuccecfulAction)
            End If
        Catch ex As Exception
            ' Exceptions from the resend helpers, which rethrow them, end up here and are shown to
            ' the user.
            MyMsg.MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod))
        Finally
            Loading.Close(state)
        End Try
    End Sub
    ''' <summary>
    ''' Queues one AutoSync row for every row of stockGroup1Tbl, tagged 'update' with the server's
    ''' current time and the fixed site literal. For example, 3 groups give 3 new rows. Rows already
    ''' pending are not checked, so clicking resend twice queues each group twice.
    ''' </summary>
    Private Sub SetStockGroup1_Resend()
        Using com As New CustomCommand("insert into AutoSync(EntityId,EntityName,ActionTitle,ModifiedDate,SiteName)
                                    Select GroupId,'StockGroup1','update',GETDATE(),'galneno' from stockGroup1Tbl")

            ' Any failure from Execute goes up to ReSendBtn_Click, which stops the remaining
            ' groups.
            Try
                com.Execute()
            Catch ex As Exception
                Throw ex
            End Try
        End Using
    End Sub
    ''' <summary>
    ''' Same pattern as the group 1 resend, but it reads stockGroup2Tbl and uses the entity name
    ''' 'StockGroup2'.
    ''' </summary>
    Private Sub SetStockGroup2_Resend()
        Using com As New CustomCommand("insert into AutoSync(EntityId,EntityName,ActionTitle,ModifiedDate,SiteName)
Select GroupId,'StockGroup2','update',GETDATE(),'galneno' from stockGroup2Tbl")

            Try
                com.Execute()
            Catch ex As Exception
                Throw ex
            End Try
        End Using
    End Sub
    ''' <summary>
    ''' Same pattern as the group 1 resend, but it reads stockGroup3Tbl and uses the entity name
    ''' 'StockGroup3'.
    ''' </summary>
    Private Sub SetStockGroup3_Resend()
        Using com As New CustomCommand("insert into AutoSync(EntityId,EntityName,ActionTitle,ModifiedDate,SiteName)
Select GroupId,'StockGroup3','update',GETDATE(),'galneno' from stockGroup3Tbl")

            Try
                com.Execute()
            Catch ex As Exception
                Throw ex
            End Try
        End Using
    End Sub
    ''' <summary>
    ''' Categories are keyed by their ID column rather than GroupId.
    ''' </summary>
    Private Sub SetGoodCategory_Resend()
        Using com As New CustomCommand("insert into AutoSync(EntityId,EntityName,ActionTitle,ModifiedDate,SiteName)
Select ID,'GoodsCategory','update',GETDATE(),'galneno' from GoodsCategoryTBL")

            Try
                com.Execute()
            Catch ex As Exception
                Throw ex
            End Try
        End Using
    End Sub
    ''' <summary>
    ''' Only goods that have a category are queued. Rows whose CategoryID is NULL are left out, and
    ''' the entity id is GoodSyscode.
    ''' </summary>
    Private Sub SetGoodsList_Resend()
        Using com As New CustomCommand("insert into AutoSync(EntityId,EntityName,ActionTitle,ModifiedDate,SiteName)
Select GoodSyscode,'Stock','update',GETDATE(),'galneno' from StockTbl where CategoryID is not null")

            Try
                com.Execute()
            Catch ex As Exception
                Throw ex
            End Try
        End Using
    End Sub
    ''' <summary>
    ''' Every image row is queued with no filter.
    ''' </summary>
    Private Sub SetGoodImages_Resend()
        Using com As New CustomCommand("insert into AutoSync(EntityId,EntityName,ActionTitle,ModifiedDate,SiteName)
Select ID,'GoodsImage','update',GETDATE(),'galneno' from GoodsImagesTBL ")

            Try
                com.Execute()
            Catch ex As Exception
                Throw ex
            End Try
        End Using
    End Sub
    ''' <summary>
    ''' Only persons with a non-empty eshopId are queued. isnull turns NULL into '', so NULL and
    ''' empty ids are both excluded, and the entity id is the account key Fk_AccountSysCode.
    ''' </summary>
    Private Sub SetPersonList_Resend()
        Using com As New CustomCommand("insert into AutoSync(EntityId,EntityName,ActionTitle,ModifiedDate,SiteName)
Select Fk_AccountSysCode,'Person','update',GETDATE(),'galneno' from PersonTBL where isnull(eshopId,'')<>'' ")

            Try
                com.Execute()
            Catch ex As Exception
                Throw ex
            End Try
        End Using
    End Sub

    Private Sub AutoSyncBGWorker_ProgressChanged(sender As Object, e As ProgressChangedEventArgs) Handles AutoSyncBGWorker.ProgressChanged
        ' ProgressPercentage is whatever the worker reported and is applied to the bar unchanged.
        AutoSyncProgressBar.Position = e.ProgressPercentage
    End Sub
    Private Sub AutoSyncBGWorker_RunWorkerCompleted(sender As Object, e As RunWorkerCompletedEventArgs) Handles AutoSyncBGWorker.RunWorkerCompleted
        ' The start button is re-enabled whether the sync succeeded or failed.
        StartSyncBTN.Enabled = True
        ' e.Error holds the exception that DoWork threw, and it is Nothing after a normal finish.
        If e.Error IsNot Nothing Then
            MyMsg.MyErrorMsgBox(e.Error, "", False, EmailErrMsg(e.Error, System.Reflection.MethodBase.GetCurrentMethod))
        End If
    End Sub

    Private Sub ImagePathBtn_ButtonClick(sender As Object, e As ButtonPressedEventArgs) Handles ImagePathBtn.ButtonClick
        Try
            ' If the dialog is cancelled, the previous path text stays. Any exception here is
            ' ignored.
            If FolderBrowserDialog1.ShowDialog(Me) = DialogResult.OK Then
                ImagePathBtn.Text = FolderBrowserDialog1.SelectedPath
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub AutoSyncBGWorker_DoWork(sender As Object, e As DoWorkEventArgs) Handles AutoSyncBGWorker.DoWork
        Try
            ' GetAwaiter().GetResult() blocks the worker thread until the Sync task finishes and
            ' rethrows its exception without an AggregateException wrapper.
            service.Sync.GetAwaiter().GetResult()
        Catch ex As Exception
            ' Throw keeps the original stack, and BackgroundWorker passes the exception to
            ' RunWorkerCompleted as e.Error.
            Throw
        End Try
    End Sub
    Private Sub btneShopSettingHelp_Click(sender As Object, e As EventArgs) Handles btneShopSettingHelp.Click
        WebHelp.ShowById(28)
    End Sub
    '--------------------------- SliderSetting -----------------------------
    Private Sub SliderTab_Shown(sender As Object, e As EventArgs) Handles SliderTab.Shown
        Try
            ' The service is built on the first show and reused when the tab is shown again.
            If eshopSliderService Is Nothing Then
                eshopSliderService = New eShopSliderService
            End If
            GetSliderList()
            ' This binds the operation buttons after the list is loaded.
            GridSetting(SilderView)
        Catch ex As Exception
            MyMsg.MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod))
        End Try

    End Sub

    Private Sub SliderListRefreshBtn_Click(sender As Object, e As EventArgs) Handles SliderListRefreshBtn.Click
        Try
            GetSliderList()
        Catch ex As Exception
            MyMsg.MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod))
        End Try

    End Sub

    ''' <summary>
    ''' The action is chosen by button caption, and because of Option Compare Text, "Active" and
    ''' "active" both match. Any other caption does nothing.
    ''' </summary>
    Private Sub ViewButtonClick(sender As Object, e As ButtonPressedEventArgs)
        Dim buttonTitle As String
        buttonTitle = e.Button.Caption
        If buttonTitle = "active" Then
            AvtiveButton(sender, e)
        ElseIf buttonTitle = "deActive" Then
            DeAvtiveButton(sender, e)
        ElseIf buttonTitle = "delete" Then
            DeleteButton(sender, e)
        End If
    End Sub
    ''' <summary>
    ''' Any column whose FieldName is "operation", in any case, gets the shared Buttons editor.
    ''' Removing the handler before adding it keeps exactly one subscription even though this runs
    ''' on every tab show. Without the removal, each show would add another handler and one click
    ''' would run the action several times.
    ''' </summary>
    Private Sub GridSetting(gridview As GridView)
        For Each column As GridColumn In gridview.Columns
            If LCase(column.FieldName) = "operation" Then
                RemoveHandler Buttons.ButtonClick, AddressOf ViewButtonClick
                Buttons.TextEditStyle = TextEditStyles.DisableTextEditor
                AddHandler Buttons.ButtonClick, AddressOf ViewButtonClick
                column.ColumnEdit = Buttons
            End If

        Next
    End Sub

    ''' <summary>
    ''' The title is checked before the image, so at most one message is shown. False is returned
    ''' right after that message.
    ''' </summary>
    Private Function IsValidSlider() As Boolean
        If ValueBox.EditValue Is Nothing Then
            PelvaVel.MyMsg.MyErrorMsgBox(My.Resources.eShop_Slider_NotInsertTitle)
            Return False
        End If
        If SliderPic.EditValue Is Nothing Then
            PelvaVel.MyMsg.MyErrorMsgBox(My.Resources.eShop_Slider_NotInsertImage)
            Return False
        Else
            Return True
        End If
    End Function

    '------------------------------------  ProductScetion ----------------------------
    Private Sub GetCategoriesList()
        ' The grid is bound directly to the list that GoodsCatCLS.CategoryList returns.
        CategoriesGrid.DataSource = GoodsCatCLS.CategoryList
    End Sub
    Private Sub GetGoodList()
        GoodsGrid.DataSource = eshopProductService.GetGoodList
    End Sub

    ''' <summary>
    ''' The service has to exist before GetGoodList, which reads from it.
    ''' </summary>
    Private Sub ProductSettingTab_Shown(sender As Object, e As EventArgs) Handles ProductSettingTab.Shown
        Try
            If eshopProductService Is Nothing Then
                eshopProductService = New eShopProductSectionService
            End If
            GetCategoriesList()
            GetGoodList()
        Catch ex As Exception
            MyMsg.MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod))
        End Try
    End Sub
    '------------------------------------ Modify Image -----------------------------------------------
    Private Sub btnAddImage_Click(sender As Object, e As EventArgs) Handles btnAddImage.Click
        ' The dialog gets a fresh view model, and the image list is reloaded only when it returns
        ' OK.
        Dim frmDialog As AddImageForm = AddImageForm.CustomShow(New ModifyImageViewModel)
        If frmDialog.DialogResult = DialogResult.OK Then
            GetImagesList()
        End If
    End Sub
    Private Sub ImageTab_Shown(sender As Object, e As EventArgs) Handles ImageTab.Shown
        ' The service is created lazily, as on the slider tab, and the grid setup runs after the
        ' list is loaded.
        If eshopImageService Is Nothing Then
            eshopImageService = New eShopImageService
        End If
        GetImagesList()
        ImageGridSetting(ImageGridView)
    End Sub

    ''' <summary>
    ''' This uses the same remove-then-add pattern as GridSetting, but with the image editor and its
    ''' dispatcher.
    ''' </summary>
    Private Sub ImageGridSetting(gridview As GridView)
        For Each column As GridColumn In gridview.Columns
            If LCase(column.FieldName) = "operation" Then
                RemoveHandler btnImageOperation.ButtonClick, AddressOf ImageButtonClick
                btnImageOperation.TextEditStyle = TextEditStyles.DisableTextEditor
                AddHandler btnImageOperation.ButtonClick, AddressOf ImageButtonClick
                column.ColumnEdit = btnImageOperation
            End If

        Next
    End Sub

    ''' <summary>
    ''' Besides active, deActive and delete, image rows also support "edit". Any unknown caption is
    ''' ignored.
    ''' </summary>
    Private Sub ImageButtonClick(sender As Object, e As ButtonPressedEventArgs)
        Dim buttonTitle As String
        buttonTitle = e.Button.Caption

        If buttonTitle = "active" Then
            ImageAvtiveButton(sender, e)
        ElseIf buttonTitle = "deActive" Then
            ImageDeAvtiveButton(sender, e)
        ElseIf buttonTitle = "delete" Then
            ImageDeleteButton(sender, e)
        ElseIf buttonTitle = "edit" Then
            ImageEditButton(sender, e)
        End If

    End Sub

    Private Sub btnImageListRefresh_Click(sender As Object, e As EventArgs) Handles btnImageListRefresh.Click
        ' Refresh reloads the list and rebinds the column editor. The handler stays single because
        ' of the remove-then-add.
        GetImagesList()
        ImageGridSetting(ImageGridView)

    End Sub

    Private Sub btnImageHelp_Click(sender As Object, e As EventArgs) Handles btnImageHelp.Click
        WebHelp.ShowById(247)
    End Sub

    Private Sub btnAddTemporaryGroup_Click(sender As Object, e As EventArgs) Handles btnAddTemporaryGroup.Click
        ' The temporary group list is reloaded only when the add dialog returns OK.
        Dim frmDialog As AddTemporaryGroupForm = AddTemporaryGroupForm.CustomShow(New TemporaryGroupViewModel)
        If frmDialog.DialogResult = DialogResult.OK Then
            GetTemporaryGroupList()
        End If
    End Sub

    Private Sub TemporaryGroupTab_Shown(sender As Object, e As EventArgs) Handles TemporaryGroupTab.Shown
        ' The service is created on first show and then reused.
        If eShopTempGroupService Is Nothing Then
            eShopTempGroupService = New eShopTemporaryGroupService
        End If
        GetTemporaryGroupList()
        TempGroupGridSetting(TemporaryGroupView)
    End Sub
    ''' <summary>
    ''' This uses the same remove-then-add pattern, bound to the temporary group operation editor.
    ''' </summary>
    Private Sub TempGroupGridSetting(gridview As GridView)
        For Each column As GridColumn In gridview.Columns
            If LCase(column.FieldName) = "operation" Then
                RemoveHandler btnTemporaryGroupOperation.ButtonClick, AddressOf TemoraryGroupButtonClick
                btnTemporaryGroupOperation.TextEditStyle = TextEditStyles.DisableTextEditor
                AddHandler btnTemporaryGroupOperation.ButtonClick, AddressOf TemoraryGroupButtonClick
                column.ColumnEdit = btnTemporaryGroupOperation
            End If

        Next
    End Sub

    ''' <summary>
    ''' Five captions are recognised here, including "addgood" for adding goods to a group. Matching
    ''' ignores case.
    ''' </summary>
    Private Sub TemoraryGroupButtonClick(sender As Object, e As ButtonPressedEventArgs)
        Dim buttonTitle As String
        buttonTitle = e.Button.Caption

        If buttonTitle = "active" Then
            TemoraryGroupAvtiveButton(sender, e)
        ElseIf buttonTitle = "deActive" Then
            TemoraryGroupDeAvtiveButton(sender, e)
        ElseIf buttonTitle = "delete" Then
            TemoraryGroupDeleteButton(sender, e)
        ElseIf buttonTitle = "edit" Then
            TemoraryGroupEditButton(sender, e)
        ElseIf buttonTitle = "addgood" Then
            AddGoodToTemoraryGroupEditButton(sender, e)
        End If

    End Sub

    Private Sub btnTemporaryGroupHelp_Click(sender As Object, e As EventArgs) Handles btnTemporaryGroupHelp.Click
        WebHelp.ShowById(248)
    End Sub

    Private Sub btnRefreshTemporaryGroup_Click(sender As Object, e As EventArgs) Handles btnRefreshTemporaryGroup.Click
        ' Unlike the image refresh, this only reloads the list and leaves the column editor
        ' binding as it was.
        GetTemporaryGroupList()
    End Sub

    Private Sub DiscountCoupenBtn_Click(sender As Object, e As EventArgs) Handles DiscountCoupenBtn.Click
        ' The discount coupon form opens through its own CustomeShow method.
        eShopDiscountCoupenForm.CustomeShow()
    End Sub

End Class
