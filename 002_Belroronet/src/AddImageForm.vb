''' <summary>
''' Adds a slide image to the online shop, or edits one (the model's Id is set): the picture, its
''' alt text, where a click on it leads and its position. OK sends it; the dialog's result tells the
''' caller whether to reload its list.
''' </summary>
Public Class AddImageForm
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Holds the image being added or edited; OK writes the edited fields into it before calling
    ''' the service, whatever that call returns, and its Id chooses between update and add.
    ''' </summary>
    Private ReadOnly Model As ModifyImageViewModel
    Private ReadOnly ImageBox As New PictureBox With {.Dock = DockStyle.Top, .Height = 180, .SizeMode = PictureBoxSizeMode.Zoom, .BorderStyle = BorderStyle.FixedSingle, .Cursor = Cursors.Hand}
    Private ReadOnly ImageAltTxt As New TextBox
    ''' <summary>
    ''' A loaded DestinationType must lie in 0 to 100: the constructor raises negatives to 0, and a
    ''' value above 100 makes the Value setter throw.
    ''' </summary>
    Private ReadOnly DestinationTypeBox As New NumericUpDown With {.Maximum = 100}
    Private ReadOnly DestinationTargetTxt As New TextBox
    Private ReadOnly PositionBox As New NumericUpDown With {.Maximum = 1000}
    ''' <summary>
    ''' OK has no DialogResult of its own, so the dialog stays open until OkBTN_Click sets OK after
    ''' a successful save.
    ''' </summary>
    Private WithEvents OkBTN As New Button With {.Text = "OK"}
    ''' <summary>
    ''' Its DialogResult closes the modal dialog with Cancel without any handler.
    ''' </summary>
    Private WithEvents CancelBTN As New Button With {.Text = "Cancel", .DialogResult = DialogResult.Cancel}

    ''' <summary>
    ''' Private, so CustomShow is the only way to open the dialog.
    ''' </summary>
    Private Sub New(image As ModifyImageViewModel)
        Model = image
        Text = "eShop image"
        Size = New Size(420, 420)
        StartPosition = FormStartPosition.CenterParent
        ' Labels and editors are added in pairs, so each row of the two columns holds a label on
        ' the left and its editor on the right; OK and Cancel take the last row.
        Dim fields As New TableLayoutPanel With {.Dock = DockStyle.Fill, .ColumnCount = 2}
        For Each pair In {Tuple.Create("Alt", CType(ImageAltTxt, Control)), Tuple.Create("Destination type", CType(DestinationTypeBox, Control)),
                          Tuple.Create("Destination", CType(DestinationTargetTxt, Control)), Tuple.Create("Position", CType(PositionBox, Control))}
            fields.Controls.Add(New Label With {.Text = pair.Item1, .AutoSize = True})
            pair.Item2.Dock = DockStyle.Fill
            fields.Controls.Add(pair.Item2)
        Next
        fields.Controls.Add(OkBTN)
        fields.Controls.Add(CancelBTN)
        Controls.Add(fields)
        ' ImageBox is added after fields, so docking places it first across the top, and fields
        ' fills what is left.
        Controls.Add(ImageBox)
        AcceptButton = OkBTN
        CancelButton = CancelBTN
        ' A Nothing or empty string leaves the picture box blank.
        If Not String.IsNullOrEmpty(image.Image) Then ImageBox.Image = Convertors.Base64StringToImage(image.Image)
        ImageAltTxt.Text = image.ImageAlt
        DestinationTypeBox.Value = Math.Max(0, image.DestinationType)
        DestinationTargetTxt.Text = image.DestinationTarget
        PositionBox.Value = Math.Max(0, image.Position)
        AddHandler ImageBox.Click, AddressOf ImageBox_Click
    End Sub

    ''' <summary>
    ''' ShowDialog does not dispose the form, so the caller can still read its DialogResult and owns
    ''' disposal.
    ''' </summary>
    Public Shared Function CustomShow(image As ModifyImageViewModel) As AddImageForm
        Dim frm As New AddImageForm(image)
        frm.ShowDialog()
        Return frm
    End Function

    Private Sub ImageBox_Click(sender As Object, e As EventArgs)
        Using dlg As New OpenFileDialog With {.Filter = "Images|*.jpg;*.jpeg;*.png;*.bmp"}
            ' Cancelling the file dialog keeps the current picture.
            If dlg.ShowDialog() = DialogResult.OK Then ImageBox.Image = Image.FromFile(dlg.FileName)
        End Using
    End Sub

    Private Async Sub OkBTN_Click(sender As Object, e As EventArgs) Handles OkBTN.Click
        Try
            ' A refused picture leaves the dialog open and sends nothing.
            If Not Validations.ForceSelectImage(ImageBox.Image) Then Exit Sub
            Model.Image = Convertors.ImageToBase64String(ImageBox.Image)
            Model.ImageAlt = ImageAltTxt.Text
            Model.DestinationType = CInt(DestinationTypeBox.Value)
            Model.DestinationTarget = DestinationTargetTxt.Text
            Model.Position = CInt(PositionBox.Value)
            Dim service As New eShopImageService
            Dim saved As Boolean
            ' An Id above 0 updates the existing image; otherwise the five fields are copied into
            ' a new AddImageViewModel and added.
            If Model.Id > 0 Then
                saved = Await service.Update(Model)
            Else
                saved = Await service.Add(New AddImageViewModel With {.Image = Model.Image, .ImageAlt = Model.ImageAlt, .DestinationType = Model.DestinationType,
                                                                     .DestinationTarget = Model.DestinationTarget, .Position = Model.Position})
            End If
            ' A False result leaves the dialog open with the edits, so OK can be pressed again.
            If saved Then
                DialogResult = DialogResult.OK
                Close()
            End If
        Catch ex As Exception
            ' Exceptions, including those after an Await, end here and keep the dialog open.
            MyMsg.MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod))
        End Try
    End Sub
End Class
