' A modal dialog that shows one good's image gallery as tiles and lets the user add, update or
' delete gallery images through the product service. CustomeShow fills the form's fields, binds
' the passed list through LoadData and shows the form. Clicking a tile copies that row into the
' editors and stores it as selectedItem. The add, update and delete handlers call the service
' asynchronously and, on success, reload the grid from the service by the good's SysCode. Window
' bounds are restored on load and saved on close.
Imports DevExpress.XtraLayout
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Views.Tile
Imports PelvaVel
Public Class eShopImageGoodGalleryForm
    Private eshopProductService As eShopProductSectionService

    Public gallery As List(Of ImageGalleryViewModel)
    Public good As GoodCls
    Public selectedItem As ImageGalleryViewModel
    ''' <summary>
    ''' Returns the default Boolean, False, because no return value is ever set. Errors while
    ''' preparing or showing the form are reported through MyErrorMsgBox, and Using disposes the
    ''' form after ShowDialog returns.
    ''' </summary>
    Public Shared Function CustomeShow(GoodSysCode As Integer, gallery As List(Of ImageGalleryViewModel), productService As eShopProductSectionService) As Boolean
        Using f As New eShopImageGoodGalleryForm
            Try
                f.gallery = gallery
                f.good = New GoodCls(GoodSysCode)
                f.eshopProductService = productService
                f.LoadData()
                f.ShowDialog()
            Catch ex As Exception
                MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod, ""))
            End Try
        End Using
    End Function
    Sub LoadData()
        ' Shows the caller's list at first; RefreshGallery later replaces this data source with
        ' what the service returns.
        gcGallery.DataSource = gallery
        TitleTxt.EditValue = good.Title
    End Sub
    Private Sub CancelBtn_Click(sender As Object, e As EventArgs) Handles CancelBtn.Click
        Me.Close()
    End Sub
    Private Sub tvGallery_ItemClick(sender As Object, e As TileViewItemClickEventArgs) Handles tvGallery.ItemClick
        ' selectedItem stays set across grid refreshes, so update and delete act on the last
        ' clicked tile until another one is clicked.
        selectedItem = tvGallery.GetRow(e.Item.RowHandle)
        ModifyDateTxt.EditValue = selectedItem.modifyTime
        ImageBox.Image = selectedItem.imageFile
        IsActiveChk.Checked = selectedItem.isActive
        ImageAltTxt.EditValue = selectedItem.imageAlt
    End Sub
    ''' <summary>
    ''' Every value is read from the editors as they stand, including values loaded by an earlier
    ''' tile click; the image is sent as a Base64 string.
    ''' </summary>
    Private Function GetAddModelData() As AddImageGalleryViewModel
        Dim data As New AddImageGalleryViewModel With {
            .AccountingId = good.SysCode,
            .Image = Convertors.ImageToBase64String(ImageBox.Image),
            .ImageAlt = ImageAltTxt.Text,
            .IsActive = IsActiveChk.Checked
        }
        Return data
    End Function
    ''' <summary>
    ''' Targets the row by selectedItem.id, so selectedItem must be non-null; UpdateBtn_Click checks
    ''' this before calling.
    ''' </summary>
    Private Function GetUpdateModelData() As UpdateImageGalleryViewModel
        Dim data As New UpdateImageGalleryViewModel With {
            .Id = selectedItem.id,
            .Image = Convertors.ImageToBase64String(ImageBox.Image),
            .ImageAlt = ImageAltTxt.Text,
            .IsActive = IsActiveChk.Checked
        }
        Return data
    End Function
    ''' <summary>
    ''' Checks run in order and the first failure returns False: an image must be present, then it
    ''' must pass the 800 by 800 Square size check.
    ''' </summary>
    Private Function Validation() As Boolean
        If Not Validations.ForceSelectImage(ImageBox.Image) Then Return False
        If Not Validations.ValidImageSize(ImageBox.Image, 800, 800, Validations.ImageSize.Square) Then Return False
        Return True
    End Function
    Private Sub eShopImageGoodGalleryForm_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            Dim formName As String = Me.Name
            ' Any failure while restoring bounds is swallowed, so the form still opens with its
            ' default size.
            SetFormBounds(Me, formName)
        Catch
        End Try
    End Sub
    Private Sub eShopImageGoodGalleryForm_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Try
            Dim FormName As String = Me.Name
            ' Saves only in the Normal state, so maximized or minimized bounds never overwrite the
            ' stored size. For a form named eShopImageGoodGalleryForm, the key is
            ' "Interface.eShopImageGoodGalleryFormBound".
            If (Me.WindowState = FormWindowState.Normal) Then
                MySetting.SqlSaveSetting("Interface." + FormName + "Bound", MySetting.ConvertBoundToSrting(Me.Bounds), (MySetting.SettingType.Nw))
            End If
        Catch
        End Try
    End Sub
    Public Async Function RefreshGallery() As Task
        Dim ImageGalleryGrid = gcGallery
        ImageGalleryGrid.DataSource = Await eshopProductService.GetImageGallery(good.SysCode)
    End Function
    Private Async Sub NewBtn_Click(sender As Object, e As EventArgs) Handles NewBtn.Click
        ' The splash is shown before validation, so the Finally block closes it even when
        ' validation returns early.
        Dim splashHandle = Loading.Show(Me)
        Try
            If Not Validation() Then Return
            Dim result As Object = Await eshopProductService.AddImageToGallery(GetAddModelData())
            ' result is declared as Object, so If converts it to Boolean at run time.
            If result Then
                MyMsg.Dev_Info(My.Resources.SuccecfulAction, "")
                Await RefreshGallery()
            Else
                MyMsg.Dev_Error(My.Resources.eshop_SomeErrorlAndSaveToLog, "")
            End If
        Catch ex As Exception
            MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod, ""))
        Finally
            Loading.Close(splashHandle)
        End Try
    End Sub

    Private Async Sub DeleteBtn_Click(sender As Object, e As EventArgs) Handles DeleteBtn.Click
        Dim splashHandle = Loading.Show(Me)
        Try
            ' An id of zero or less counts as no selection. A real selection still needs a Yes
            ' answer before the service is called.
            If selectedItem Is Nothing OrElse selectedItem.id <= 0 Then
                MyMsg.Dev_Warning(My.Resources.eshop_GoodGallery_NotSelectItemAlarm, "")
                Return
            Else
                If MyMsg.Dev_Question(My.Resources.eshop_GoodGallery_DeleteAlarm, "") <> DialogResult.Yes Then Return
            End If
            Dim result = Await eshopProductService.RemoveImageFromGallery(selectedItem.id)
            If result Then
                MyMsg.Dev_Info(My.Resources.SuccecfulAction, "")
                Await RefreshGallery()
            Else
                MyMsg.Dev_Error(My.Resources.eshop_SomeErrorlAndSaveToLog, "")
            End If
        Catch ex As Exception
            MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod, ""))
        Finally
            Loading.Close(splashHandle)
        End Try
    End Sub

    Private Async Sub UpdateBtn_Click(sender As Object, e As EventArgs) Handles UpdateBtn.Click
        Dim splashHandle = Loading.Show(Me)
        Try
            ' Unlike delete, update validates the image before it checks the selection, then asks
            ' for confirmation.
            If Not Validation() Then Return
            If selectedItem Is Nothing Then
                MyMsg.Dev_Warning(My.Resources.eshop_GoodGallery_NotSelectItemAlarm, "")
                Return
            End If
            If MyMsg.Dev_Question(My.Resources.eshop_GoodGallery_UpdateAlarm, "") <> DialogResult.Yes Then Return

            Dim result = Await eshopProductService.UpdateImageFromGallery(GetUpdateModelData())
            If result Then
                MyMsg.Dev_Info(My.Resources.SuccecfulAction, "")

                Await RefreshGallery()
            Else
                MyMsg.Dev_Error(My.Resources.eshop_SomeErrorlAndSaveToLog, "")
            End If
        Catch ex As Exception
            MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod, ""))
        Finally
            Loading.Close(splashHandle)
        End Try
    End Sub
End Class
