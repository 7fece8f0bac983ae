' Shows a modal dialog for viewing and editing the image gallery of one goods category.
' CustomeShow builds the form, gives it the gallery list, the category and the service, fills the
' tile grid through LoadData, and then shows it. Clicking a tile copies that row into the editor
' controls and sets selectedItem, which the update and delete handlers rely on. Add, update and
' delete each run under a loading overlay, call the service asynchronously, and on success reload
' the grid through RefreshGallery. Form bounds are restored on load and saved on close.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Views.Tile
Imports DevExpress.XtraSplashScreen
Imports PelvaVel
Public Class eShopImageCategoryGalleryForm

    Dim eshopProductService As eShopProductSectionService
    Public gallery As List(Of CategoryGalleryViewModel)
    Public category As GoodsCatCLS
    Public selectedItem As CategoryGalleryViewModel

    ''' <summary>
    ''' The Using block disposes the form once the dialog closes, and any setup error is shown in a
    ''' message box instead of being thrown to the caller.
    ''' </summary>
    Public Shared Function CustomeShow(ByVal id As Integer, ByVal gallery As List(Of CategoryGalleryViewModel), ByVal productService As eShopProductSectionService) As Boolean
        Using frm As New eShopImageCategoryGalleryForm
            Try
                frm.gallery = gallery
                frm.category = New GoodsCatCLS(id)
                frm.eshopProductService = productService
                ' LoadData has to come after the field assignments above, because it reads both
                ' gallery and category.
                frm.LoadData()
                frm.ShowDialog()
            Catch ex As Exception
                MyMsg.MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, Reflection.MethodBase.GetCurrentMethod(), ""))
            End Try
        End Using
    End Function

    Public Sub LoadData()
        gcGallery.DataSource = gallery
        TitleTxt.EditValue = category.Title
    End Sub

    Private Sub CancelBtn_Click(sender As Object, e As EventArgs) Handles CancelBtn.Click
        Close()
    End Sub

    Private Sub tvGallery_ItemClick(sender As Object, e As TileViewItemClickEventArgs) Handles tvGallery.ItemClick
        ' The selection stays in selectedItem until another tile is clicked, so update and delete
        ' act on the last tile clicked.
        selectedItem = tvGallery.GetRow(e.Item.RowHandle)
        ModifyDateTxt.EditValue = selectedItem.modifyTime
        ImageBox.Image = selectedItem.imageFile
        IsActiveChk.Checked = selectedItem.isActive
        ImageAltTxt.EditValue = selectedItem.imageAlt
    End Sub

    Private Function GetAddModelData() As AddCategoryGalleryViewModel
        ' A new entry is linked to the category through AccountingId, and the picture box image is
        ' sent as a base64 string.
        Dim model = New AddCategoryGalleryViewModel With {
            .AccountingId = category.ID,
            .Image = Convertors.ImageToBase64String(ImageBox.Image),
            .ImageAlt = ImageAltTxt.Text,
            .IsActive = IsActiveChk.Checked
        }
        Return model
    End Function

    Private Function GetUpdateModelData() As UpdateCategoryGalleryViewModel
        ' The update keeps the id of the selected tile but takes the image, alt text and active
        ' flag from the editors as they are now.
        Dim model = New UpdateCategoryGalleryViewModel With {
            .Id = selectedItem.id,
            .Image = Convertors.ImageToBase64String(ImageBox.Image),
            .ImageAlt = ImageAltTxt.Text,
            .IsActive = IsActiveChk.Checked
        }
        Return model
    End Function

    Private Function Validation() As Boolean
        If Validations.ForceSelectImage(ImageBox.Image) = False Then Return False
        ' The image must pass the 1600 by 800 check with the two-to-one width-to-height rule in
        ' Validations, or the save stops.
        If Validations.ValidImageSize(ImageBox.Image, 1600, 800, Validations.ImageSize.Width2_Height1) = False Then Return False
        Return True
    End Function

#Region "Form Events"

    'Initalize
    Private Sub eShopImageGoodGalleryForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Dim formName = Me.Name
            ' Any failure here is swallowed, so the form still opens with its default bounds.
            SetFormBounds(Me, formName)
        Catch ex As Exception

        End Try
    End Sub

    'Close
    Private Sub eShopImageGoodGalleryForm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Try
            Dim formName = Me.Name
            ' Bounds are saved only in the normal window state, so a maximized or minimized size
            ' never replaces the stored one. The key is built from the form name.
            If Me.WindowState = FormWindowState.Normal Then
                MySetting.SqlSaveSetting("Interface." & formName & "Bound", MySetting.ConvertBoundToSrting(Me.Bounds), MySetting.SettingType.General)
            End If
        Catch ex As Exception

        End Try
    End Sub

#End Region

#Region "InnerMethods"

    Public Async Function RefreshGallery() As Task
        ' The grid is bound to a new list from the service, and the gallery field still holds the
        ' list passed in at startup.
        gcGallery.DataSource = Await eshopProductService.GetCategoryGallery(category.ID)
    End Function

#End Region

    Private Async Sub NewBtn_Click(sender As Object, e As EventArgs) Handles NewBtn.Click
        Dim loadResult As Object
        ' The overlay opens before validation so that the Finally block closes it on every path,
        ' including Exit Sub.
        loadResult = Loading.Show(Me)
        Try
            If Validation() = False Then Exit Sub
            Dim result As Object = Await eshopProductService.AddCategoryGallery(GetAddModelData())
            ' result is typed as Object, so this test depends on the service returning a value
            ' that converts to Boolean.
            If result Then
                MyMsg.Dev_Info(My.Resources.SuccecfulAction, "")
                Await RefreshGallery()
            Else
                MyMsg.Dev_Error(My.Resources.eshop_SomeErrorlAndSaveToLog, "")
            End If
        Catch ex As Exception
            MyMsg.MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, Reflection.MethodBase.GetCurrentMethod(), ""))
        Finally
            Loading.Close(loadResult)
        End Try
    End Sub

    Private Async Sub DeleteBtn_Click(sender As Object, e As EventArgs) Handles DeleteBtn.Click
        Dim loadResult As Object
        loadResult = Loading.Show(Me)
        Try
            ' An id of zero or less counts as no selection, the same as a missing item.
            If selectedItem Is Nothing OrElse selectedItem.id <= 0 Then
                MyMsg.Dev_Warning(My.Resources.eshop_GoodGallery_NotSelectItemAlarm, "")
                Exit Sub
            End If

            ' Any answer other than Yes cancels the delete, and the overlay is still closed by
            ' Finally.
            If MyMsg.Dev_Question(My.Resources.eshop_GoodGallery_DeleteAlarm, "") <> DialogResult.Yes Then Exit Sub

            Dim result = Await eshopProductService.RemoveCategoryGallery(selectedItem.id)
            If result Then
                MyMsg.Dev_Info(My.Resources.SuccecfulAction, "")
                Await RefreshGallery()
            Else
                MyMsg.Dev_Error(My.Resources.eshop_SomeErrorlAndSaveToLog, "")
            End If
        Catch ex As Exception
            MyMsg.MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, Reflection.MethodBase.GetCurrentMethod(), ""))
        Finally
            Loading.Close(loadResult)
        End Try
    End Sub

    Private Async Sub UpdateBtn_Click(sender As Object, e As EventArgs) Handles UpdateBtn.Click
        Dim loadResult As Object
        loadResult = Loading.Show(Me)
        Try
            ' Image validation runs before the selection check, so a missing image is reported
            ' before a missing selection.
            If Validation() = False Then Exit Sub
            If selectedItem Is Nothing Then
                MyMsg.Dev_Warning(My.Resources.eshop_GoodGallery_NotSelectItemAlarm, "")
                Exit Sub
            End If
            If MyMsg.Dev_Question(My.Resources.eshop_GoodGallery_UpdateAlarm, "") <> DialogResult.Yes Then Exit Sub

            Dim result = Await eshopProductService.UpdateCategoryGallery(GetUpdateModelData())
            If result Then
                MyMsg.Dev_Info(My.Resources.SuccecfulAction, "")
                Await RefreshGallery()
            Else
                MyMsg.Dev_Error(My.Resources.eshop_SomeErrorlAndSaveToLog, "")
            End If
        Catch ex As Exception
            MyMsg.MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, Reflection.MethodBase.GetCurrentMethod(), ""))
        Finally
            Loading.Close(loadResult)
        End Try
    End Sub

End Class
