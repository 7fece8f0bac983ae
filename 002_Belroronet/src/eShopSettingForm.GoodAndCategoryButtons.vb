' Handles button actions on the e-shop settings form's slider, product, category and image-archive
' tabs by passing them to the asynchronous eshopSliderService, eshopProductService and
' eshopImageService members. Each click handler shows a loading overlay, awaits a service call,
' reports its Boolean outcome in a success or failure message box, and closes the overlay in
' Finally so it closes on every path. Grid button handlers read the row key from the sender's
' EditValue and pick the action by the pressed button's caption. Text comparison mode makes those
' caption checks case-insensitive, so "Active" and "active" both match.
Option Compare Text

Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraSplashScreen
Imports PelvaVel.MyMsg
Imports CommonTools.I.PublicTools
Imports CommonTools.I
Imports PelvaVel


Partial Public Class eShopSettingForm
    Inherits DevExpress.XtraEditors.XtraForm

    '//////////////////////Slider Tab/////////////////////////////////////

    Private Async Sub AddSliderBtn_Click(sender As Object, e As EventArgs) Handles AddSliderBtn.Click
        ' The overlay is created before Try so that Finally can always close it, including when
        ' validation fails and nothing is sent.
        Dim overlay = Belroro.net.Loading.Show(Me)
        Try
            If IsValidSlider() Then
                Dim model As New AddSliderViewModel
                model.value = ValueBox.EditValue
                model.ImageAlt = ImageAltBox.EditValue
                model.Destination = DestinationBox.EditValue
                Using ms As New System.IO.MemoryStream()
                    ' Saving with the image's RawFormat keeps its original encoding, so the bytes
                    ' are the picture as loaded rather than a re-encoded copy.
                    SliderPic.Image.Save(ms, SliderPic.Image.RawFormat)
                    Dim byteImage As Byte() = ms.ToArray()
                    model.ImageBase64 = Convert.ToBase64String(byteImage)
                End Using
                ' On True, the slider list is reloaded so the new entry appears; on False, only
                ' the failure message is shown.
                Dim result = Await eshopSliderService.Add(model)
                If result = True Then
                    PelvaVel.MyMsg.MyMsgBox(My.Resources.SuccecfulAction, MsgBoxStyle.OkOnly, "", Nothing, "")
                    GetSliderList()
                Else
                    MyErrorMsgBox(My.Resources.NotSuccecfulAction, Nothing, "")
                End If
            End If
        Catch ex As Exception
            ' Any exception here, including one from a missing picture or a failed request, ends
            ' up in this error box instead of leaving the form.
            PelvaVel.MyMsg.MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod, ""))
        Finally
            Belroro.net.Loading.Close(overlay)
        End Try
    End Sub

    '/////////////////Good Tab//////////////////////////////////////////

    Private Async Sub GoodButton_ButtonClick(sender As Object, e As ButtonPressedEventArgs) Handles GoodButton.ButtonClick
        Dim overlay = Belroro.net.Loading.Show(Me)
        Try
            ' EditValue is read late-bound; CInt of Nothing gives 0, so an empty row is skipped by
            ' the check below, while a non-numeric value throws into Catch.
            Dim id = CInt(sender.EditValue)
            If id > 0 Then
                Dim btn_caption = e.Button.Caption
                ' Captions other than the three handled ones fall through and do nothing.
                If btn_caption = "active" Then
                    Dim Result As Boolean = Await eshopProductService.ChangeActiveStatus(CStr(id), True)
                    If Result Then
                        PelvaVel.MyMsg.MyMsgBox(My.Resources.SuccecfulAction, MsgBoxStyle.OkOnly, "", Nothing, "")
                    Else
                        MyErrorMsgBox(My.Resources.NotSuccecfulAction, Nothing, "")
                    End If
                ElseIf btn_caption = "deactive" Then
                    Dim Result As Boolean = Await eshopProductService.ChangeActiveStatus(CStr(id), False)
                    If Result Then
                        PelvaVel.MyMsg.MyMsgBox(My.Resources.SuccecfulAction, MsgBoxStyle.OkOnly, "", Nothing, "")
                    Else
                        MyErrorMsgBox(My.Resources.NotSuccecfulAction, Nothing, "")
                    End If
                ElseIf btn_caption = "ImageGallery" Then
                    ' ShowGoodGalleryForm is not awaited and shows its own overlay, so this
                    ' handler's overlay closes as soon as that call reaches its first Await.
                    ShowGoodGalleryForm(id)
                End If
            End If
        Catch ex As Exception
            PelvaVel.MyMsg.MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod, ""))
        Finally
            Belroro.net.Loading.Close(overlay)
        End Try
    End Sub

    Public Async Sub ShowGoodGalleryForm(goodSysCode As Integer)
        Dim overlay = Belroro.net.Loading.Show(Me)
        Try
            Dim Result = Await eshopProductService.GetImageGallery(goodSysCode)
            eShopImageGoodGalleryForm.CustomeShow(goodSysCode, Result, eshopProductService)
        Catch ex As Exception
            PelvaVel.MyMsg.MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod, ""))
        Finally
            Belroro.net.Loading.Close(overlay)
        End Try
    End Sub

    ' ////////////////////////////Category///////////////////
    Private Async Sub CategoriesButton_ButtonClick(sender As Object, e As ButtonPressedEventArgs) Handles CategoriesButton.ButtonClick
        Dim overlay = Belroro.net.Loading.Show(Me)
        Try
            ' CStr of Nothing gives an empty string, so a row without a key is skipped; the key
            ' stays a string for the status call.
            Dim id = CStr(sender.EditValue)

            If id <> "" Then
                Dim btn_caption = e.Button.Caption
                If btn_caption = "active" Then
                    Dim Result As Boolean = Await eshopProductService.CategoryChangeActiveStatus(id, True)
                    If Result Then
                        PelvaVel.MyMsg.MyMsgBox(My.Resources.SuccecfulAction, MsgBoxStyle.OkOnly, "", Nothing, "")
                    Else
                        MyErrorMsgBox(My.Resources.NotSuccecfulAction, Nothing, "")
                    End If
                ElseIf btn_caption = "deactive" Then
                    Dim Result As Boolean = Await eshopProductService.CategoryChangeActiveStatus(id, False)
                    If Result Then
                        PelvaVel.MyMsg.MyMsgBox(My.Resources.SuccecfulAction, MsgBoxStyle.OkOnly, "", Nothing, "")
                    Else
                        MyErrorMsgBox(My.Resources.NotSuccecfulAction, Nothing, "")
                    End If
                ElseIf btn_caption = "gallery" Then
                    ' The string key is converted only here; a non-numeric key throws into Catch.
                    ShowCategoryGalleryForm(CInt(id))
                End If
            End If
        Catch ex As Exception
            PelvaVel.MyMsg.MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod, ""))
        Finally
            Belroro.net.Loading.Close(overlay)
        End Try
    End Sub

    Public Async Sub ShowCategoryGalleryForm(id As Integer)
        Dim overlay = Belroro.net.Loading.Show(Me)
        Try
            Dim Result = Await eshopProductService.GetCategoryGallery(id)
            ' The gallery form receives the same service instance that loaded the images.
            eShopImageCategoryGalleryForm.CustomeShow(id, Result, eshopProductService)
        Catch ex As Exception
            PelvaVel.MyMsg.MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod, ""))
        Finally
            Belroro.net.Loading.Close(overlay)
        End Try
    End Sub

    '/////////////archive//////////////////////////////////
    Private Async Sub GetImagesList()
        ' There is no Try or overlay here, so a failing GetList is not reported through the form's
        ' message boxes.
        Dim Result = Await eshopImageService.GetList()
        For Each item As ImageListViewModel In Result
            ' Operation is set to the row's Id so that the grid's operation column holds the row
            ' key, matching the way the button handlers read their keys from EditValue.
            item.operation = item.Id
        Next
        ImageGrid.DataSource = Result
    End Sub

End Class
