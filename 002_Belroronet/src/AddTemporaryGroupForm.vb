''' <summary>
''' Adds a temporary group (a time-limited sale group) to the online shop, or edits one (the model's
''' Id is set). OK sends it; the dialog's result tells the caller whether to reload its list.
''' </summary>
Public Class AddTemporaryGroupForm
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' The caller's model is edited in place: OK copies every field into it before the service
    ''' call, whether or not the save then succeeds.
    ''' </summary>
    Private ReadOnly Model As TemporaryGroupViewModel
    Private ReadOnly TitleTxt As New TextBox
    Private ReadOnly SlugTxt As New TextBox
    Private ReadOnly PriorityBox As New NumericUpDown With {.Maximum = 1000}
    Private ReadOnly IsActiveChk As New CheckBox With {.Text = "Active"}
    Private ReadOnly HasDateLimitationChk As New CheckBox With {.Text = "Date limit"}
    Private ReadOnly ExpireDateBox As New DateTimePicker
    Private ReadOnly LimitGroupSaleCountBox As New NumericUpDown With {.Maximum = 1000000}
    Private WithEvents OkBTN As New Button With {.Text = "OK"}
    ''' <summary>
    ''' Its DialogResult closes the modal dialog with Cancel without any handler.
    ''' </summary>
    Private WithEvents CancelBTN As New Button With {.Text = "Cancel", .DialogResult = DialogResult.Cancel}

    Private Sub New(group As TemporaryGroupViewModel)
        Model = group
        Text = "eShop temporary group"
        Size = New Size(420, 320)
        StartPosition = FormStartPosition.CenterParent
        Dim fields As New TableLayoutPanel With {.Dock = DockStyle.Fill, .ColumnCount = 2}
        ' Each pair adds a label and then its control, so the two-column table puts labels on the
        ' left; the check boxes carry their own text and get empty labels.
        For Each pair In {Tuple.Create("Title", CType(TitleTxt, Control)), Tuple.Create("Slug", CType(SlugTxt, Control)),
                          Tuple.Create("Priority", CType(PriorityBox, Control)), Tuple.Create("", CType(IsActiveChk, Control)),
                          Tuple.Create("", CType(HasDateLimitationChk, Control)), Tuple.Create("Expire date", CType(ExpireDateBox, Control)),
                          Tuple.Create("Sale limit", CType(LimitGroupSaleCountBox, Control))}
            fields.Controls.Add(New Label With {.Text = pair.Item1, .AutoSize = True})
            pair.Item2.Dock = DockStyle.Fill
            fields.Controls.Add(pair.Item2)
        Next
        fields.Controls.Add(OkBTN)
        fields.Controls.Add(CancelBTN)
        Controls.Add(fields)
        AcceptButton = OkBTN
        CancelButton = CancelBTN
        TitleTxt.Text = group.Title
        SlugTxt.Text = group.Slug
        ' Negative values are raised to 0, the box's minimum, so -5 shows and is later saved as 0.
        PriorityBox.Value = Math.Max(0, group.Priority)
        IsActiveChk.Checked = group.IsActive
        HasDateLimitationChk.Checked = group.HasDateLimitation
        ' An unset date, at or below MinDate, leaves the picker on its default of the current
        ' date.
        If group.ExpireDate > ExpireDateBox.MinDate Then ExpireDateBox.Value = group.ExpireDate
        LimitGroupSaleCountBox.Value = Math.Max(0, group.LimitGroupSaleCount)
    End Sub

    ''' <summary>
    ''' ShowDialog blocks until the form closes; the caller then reads the returned form's
    ''' DialogResult.
    ''' </summary>
    Public Shared Function CustomShow(group As TemporaryGroupViewModel) As AddTemporaryGroupForm
        Dim frm As New AddTemporaryGroupForm(group)
        frm.ShowDialog()
        Return frm
    End Function

    Private Async Sub OkBTN_Click(sender As Object, e As EventArgs) Handles OkBTN.Click
        Try
            ' An empty or blank title does nothing and keeps the dialog open.
            If TitleTxt.Text.Trim = "" Then Exit Sub
            Model.Title = TitleTxt.Text.Trim
            Model.Slug = SlugTxt.Text.Trim
            Model.Priority = CInt(PriorityBox.Value)
            Model.IsActive = IsActiveChk.Checked
            Model.HasDateLimitation = HasDateLimitationChk.Checked
            Model.ExpireDate = ExpireDateBox.Value.Date
            Model.LimitGroupSaleCount = CInt(LimitGroupSaleCountBox.Value)
            Dim service As New eShopTemporaryGroupService
            ' A positive Id picks Update, otherwise Add; for example Id 7 updates and Id 0 adds.
            Dim saved = If(Model.Id > 0, Await service.Update(Model), Await service.Add(Model))
            ' Only a true result closes with OK; false leaves the dialog open for another try.
            If saved Then
                DialogResult = DialogResult.OK
                Close()
            End If
        Catch ex As Exception
            MyMsg.MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod))
        End Try
    End Sub
End Class
