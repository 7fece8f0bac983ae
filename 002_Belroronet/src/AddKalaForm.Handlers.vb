Option Compare Text

Imports DevExpress.XtraEditors
Imports PelvaVel.myTools
Imports PelvaVel.MyMsg
Imports PelvaVel.MySqlServer

''' <summary>
''' The good's picture (GoodsImagesTBL), the lookups of the linked-lists tabs, the form's
''' setting and the handlers its designer names.
''' </summary>
Partial Public Class AddKalaForm
    Inherits DevExpress.XtraEditors.XtraForm

#Region "Picture"
    ''' <summary>
    ''' Stores the picture box's image as the good's picture, replacing an earlier one.
    ''' </summary>
    Private Sub SaveImage(ByVal GoodSysCode As Integer)
        ' The picture is always re-encoded as JPEG, whatever its source format; SabtBtn_Click
        ' calls this only when PictureBox1 has an image, after the good has been saved.
        Try
            Dim Bytes As Byte()
            Using MS As New IO.MemoryStream
                PictureBox1.Image.Save(MS, Drawing.Imaging.ImageFormat.Jpeg)
                Bytes = MS.ToArray
            End Using
            ' Delete and insert run in one batch, so earlier rows for this good are removed and
            ' one new row is written.
            Using Cmd As New CustomCommand("DELETE FROM GoodsImagesTBL WHERE FK_GoodSysCode = @GoodSysCode; INSERT INTO GoodsImagesTBL (FK_GoodSysCode, Images) VALUES (@GoodSysCode, @Images)", Nothing, CommandType.Text, Nothing, False, False, 0)
                Cmd.Parameters("GoodSysCode", GoodSysCode, "Images", Bytes)
                Cmd.Execute()
            End Using
        Catch ex As Exception
            ' Failure is only shown: the good itself is already saved by this point.
            MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod(), ""))
        End Try
    End Sub

    ''' <summary>
    ''' Shows the good's stored picture, if it has one.
    ''' </summary>
    Private Sub EditImage(ByVal GoodSysCode As Integer)
        Try
            ' ExecuteScalar gives the first row's bytes; when there is no row, TryCast yields
            ' Nothing and the box is cleared.
            Using Cmd As New CustomCommand("SELECT Images FROM GoodsImagesTBL WHERE FK_GoodSysCode = @GoodSysCode AND Images IS NOT NULL", Nothing, CommandType.Text, Nothing, False, False, 0)
                Cmd.Parameters("GoodSysCode", GoodSysCode)
                Dim Bytes = TryCast(Cmd.ExecuteScalar(), Byte())
                If Bytes Is Nothing Then
                    PictureBox1.Image = Nothing
                Else
                    ' The stream is left open because an Image read from a stream needs that
                    ' stream for as long as the image is used.
                    PictureBox1.Image = Image.FromStream(New IO.MemoryStream(Bytes))
                End If
            End Using
        Catch ex As Exception
            ' A read error just shows no picture, with no message.
            PictureBox1.Image = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Called from SabtBtn_Click when an edited good's picture was cleared.
    ''' </summary>
    Private Sub DeleteImage(ByVal GoodSysCode As Integer)
        Try
            Using Cmd As New CustomCommand("DELETE FROM GoodsImagesTBL WHERE FK_GoodSysCode = @GoodSysCode", Nothing, CommandType.Text, Nothing, False, False, 0)
                Cmd.Parameters("GoodSysCode", GoodSysCode)
                Cmd.Execute()
            End Using
        Catch ex As Exception
            MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod(), ""))
        End Try
    End Sub
#End Region

#Region "Lookups and setting"
    Private Sub SetVisitorCMB()
        VisitorLookUpCMB.DataSource = InvoiceCls.VisitorsList()
    End Sub

    ''' <summary>
    ''' The goods offered for consumed goods and for promotions.
    ''' </summary>
    Private Sub SetGoodsCMB()
        ' One table serves both lookups, so consumed goods and promotions offer the same goods.
        Dim Goods As DataTable = GoodCls.StockList
        RepositoryItemGridLookUpEdit1.DataSource = Goods
        RepositoryItemGridLookUpEdit2.DataSource = Goods
    End Sub

    Private Sub SetWareHouseCMB()
        WareHouseLookUpCMB.DataSource = GoodCls.WareHouseList(0, False)
    End Sub

    Private Sub LoadFormSetting()
        ' Any exception is swallowed, so a failing step leaves that box and the later ones as the
        ' designer set them.
        Try
            PublicTools.SetFormBounds(Me, Name)
            ' Only licensed parts of the good are offered.
            BarcodeBox.Enabled = AppVar.LockInfo.CheckFeature(LockCls.Feature.Kala_Barcode)
            CodeBox.Enabled = AppVar.LockInfo.CheckFeature(LockCls.Feature.Kala_Code)
            SerialChk.Enabled = AppVar.LockInfo.CheckFeature(LockCls.Feature.Kala_Serial)
            VisitorPerBox.Enabled = AppVar.LockInfo.CheckFeature(LockCls.Feature.Visitors)
            Price2Box.Enabled = AppVar.LockInfo.CheckFeature(LockCls.Feature.Kala_MultiFi)
            ' Prices 3 to 5 follow the multi-price feature through Price2Box.
            Price3Box.Enabled = Price2Box.Enabled
            Price4Box.Enabled = Price2Box.Enabled
            Price5Box.Enabled = Price2Box.Enabled
            ' Runs last so the serial check decides the unit boxes.
            SetUnitState()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' A good with serial numbers has one unit only; a second unit needs a rate.
    ''' </summary>
    Private Sub SetUnitState()
        SecUnitBox.Enabled = Not SerialChk.Checked
        ' Example: with serial off and a second unit of "box", the rate is editable; with an empty
        ' second unit it is not.
        UnitRateBox.Enabled = Not SerialChk.Checked AndAlso NullFilter(SecUnitBox.EditValue, "") <> ""
        ' A serial good is forced to rate 1.
        If SerialChk.Checked Then UnitRateBox.EditValue = 1
    End Sub
#End Region

#Region "Handlers"
    Private Sub AddKalaForm_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Run once at load because CheckedChanged does not fire when the loaded value equals the
        ' checkbox's initial state, so the grid would otherwise keep its designer state.
        HasPromotionCHK_CheckedChanged(Nothing, Nothing)
    End Sub

    Private Sub AddKalaForm_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Try
            ' Only a normal window's bounds are stored, so a maximized or minimized size does not
            ' replace the saved one.
            If WindowState = FormWindowState.Normal Then
                MySetting.SqlSaveSetting("Interface." & Name & "Bound", MySetting.ConvertBoundToSrting(Bounds), MySetting.SettingType.System)
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Enter moves to the next box, as Tab does; Escape closes.
    ''' </summary>
    Private Sub AddKalaForm_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Me.KeyPress
        ' Grids and memo boxes keep Enter for their own use, such as a new line in a memo.
        If e.KeyChar = ChrW(Keys.Enter) AndAlso Not TypeOf ActiveControl Is DevExpress.XtraGrid.GridControl AndAlso Not TypeOf ActiveControl Is MemoEdit Then
            ' Moves forward among tab stops, into nested containers, wrapping at the end.
            SelectNextControl(ActiveControl, True, True, True, True)
            e.Handled = True
        ElseIf e.KeyChar = ChrW(Keys.Escape) Then
            Close()
        End If
    End Sub

    ''' <summary>
    ''' Entering a box selects its text, so typing replaces it.
    ''' </summary>
    Private Sub Box_GotFocus(sender As Object, e As EventArgs) Handles BarcodeBox.GotFocus, CodeBox.GotFocus, CommentBox.GotFocus, DiscountPerBox.GotFocus,
        FstUnitBox.GotFocus, NameBox.GotFocus, OrderPointBox.GotFocus, Price1Box.GotFocus, Price2Box.GotFocus, Price3Box.GotFocus, Price4Box.GotFocus,
        Price5Box.GotFocus, SecUnitBox.GotFocus, TermBox.GotFocus, UnitRateBox.GotFocus, UserPriceBox.GotFocus, VisitorPerBox.GotFocus, WeightBox.GotFocus
        Try
            ' A sender that is not a TextEdit fails the cast and is ignored.
            CType(sender, TextEdit).SelectAll()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' The unit boxes are refreshed as focus enters or leaves the check.
    ''' </summary>
    Private Sub SerialChk_FocusChanged(sender As Object, e As EventArgs) Handles SerialChk.GotFocus, SerialChk.LostFocus
        SetUnitState()
    End Sub

    Private Sub SecUnitBox_Validated(sender As Object, e As EventArgs) Handles SecUnitBox.Validated
        ' Clearing the second unit resets the rate to 1.
        If NullFilter(SecUnitBox.EditValue, "") = "" Then UnitRateBox.EditValue = 1
        SetUnitState()
    End Sub

    ''' <summary>
    ''' The rate of a good already used in invoices or transfers with its second unit cannot change.
    ''' </summary>
    Private Sub UnitRateBox_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles UnitRateBox.Validating
        ' An empty rate counts as 0 and, like any rate of 0 or below, keeps focus in the box.
        If NullFilter(UnitRateBox.EditValue, 0) <= 0 Then
            e.Cancel = True
            Exit Sub
        End If
        ' Example: stored rate 12, typed 10, and UnitRateCanBeChange returns False: the message
        ' shows, the box goes back to 12 and focus stays.
        If CurrentGood.SysCode > 0 AndAlso NullFilter(UnitRateBox.EditValue, 1) <> CurrentGood.UnitRate AndAlso Not CurrentGood.UnitRateCanBeChange() Then
            MyErrorMsgBox(My.Resources.UnitRateChangeErr, Nothing, "")
            UnitRateBox.EditValue = CurrentGood.UnitRate
            e.Cancel = True
        End If
    End Sub

    Private Sub UnitRateBox_Validated(sender As Object, e As EventArgs) Handles UnitRateBox.Validated
        SetUnitState()
    End Sub

    Private Sub WeightBox_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles WeightBox.Validating
        ' Empty counts as 0 and passes; only a negative weight is refused.
        If NullFilter(WeightBox.EditValue, 0) < 0 Then e.Cancel = True
    End Sub

    Private Sub TypeCMb_EditValueChanged(sender As Object, e As EventArgs) Handles TypeCMb.EditValueChanged
        ' A service (type other than goods) keeps no stock: no serials, expiry or order point.
        Dim IsGood As Boolean = NullFilter(TypeCMb.EditValue, 0) <= 1
        ' Serials also need the licensed feature.
        SerialChk.Enabled = IsGood AndAlso AppVar.LockInfo.CheckFeature(LockCls.Feature.Kala_Serial)
        ExpireCHK.Enabled = IsGood
        OrderPointBox.Enabled = IsGood
    End Sub

    Private Sub ExpireCHK_CheckedChanged(sender As Object, e As EventArgs) Handles ExpireCHK.CheckedChanged
        ' The alarm only applies to goods with an expiry date.
        AlarmBox.Enabled = ExpireCHK.Checked
    End Sub

    Private Sub HasPromotionCHK_CheckedChanged(sender As Object, e As EventArgs) Handles HasPromotionCHK.CheckedChanged
        PromotionGrid.Enabled = HasPromotionCHK.Checked
    End Sub

    Private Sub AndroidServerCHK_CheckedChanged(sender As Object, e As EventArgs) Handles AndroidServerCHK.CheckedChanged, CheckBox1.CheckedChanged
        ' Both flags are stored with the good on save; nothing else depends on them here.
    End Sub

    Private Sub PicBrowserBtn_Click(sender As Object, e As EventArgs) Handles PicBrowserBtn.Click
        Using Dlg As New OpenFileDialog
            Dlg.Filter = "Images|*.jpg;*.jpeg;*.png;*.bmp;*.gif"
            If Dlg.ShowDialog = DialogResult.OK Then
                ' Copying into a new Bitmap and disposing the loaded image releases the file,
                ' which Image.FromFile would otherwise keep locked.
                Using Img = Image.FromFile(Dlg.FileName)
                    PictureBox1.Image = New Bitmap(Img)
                End Using
            End If
        End Using
    End Sub

    Private Sub CleanImageBTN_Click(sender As Object, e As EventArgs) Handles CleanImageBTN.Click
        ' Saving after this while editing deletes the stored picture.
        PictureBox1.Image = Nothing
    End Sub

    Private Sub CategoryLay_CustomButtonClick(sender As Object, e As DevExpress.XtraBars.Docking2010.BaseButtonEventArgs) Handles CategoryLay.CustomButtonClick
        Using frm As New CategoryGoodsForm
            frm.ShowDialog()
        End Using
        ' Reloaded after the dialog so categories added there can be chosen.
        SetCategory()
    End Sub

    Private Sub Group3Lay_CustomButtonClick(sender As Object, e As DevExpress.XtraBars.Docking2010.BaseButtonEventArgs) Handles Group3Lay.CustomButtonClick
        GroupsForm.KalaGroupCustomShow()
        ' Only group 3's list is refreshed; groups 1 and 2 keep the lists bound at load.
        Group3CMB.Properties.DataSource = GoodCls.GroupList3
    End Sub

    ''' <summary>
    ''' Delete removes the focused row of a linked list; the list saves itself.
    ''' </summary>
    Private Sub ListView_KeyUp(sender As Object, e As KeyEventArgs) Handles GridView1.KeyUp, GridView2.KeyUp, GridView3.KeyUp, GridView4.KeyUp, BarcodeView.KeyUp, PromotionView.KeyUp, WareHouseView.KeyUp
        Dim View As DevExpress.XtraGrid.Views.Grid.GridView = sender
        ' Only a data row (handle 0 or above) is deleted, and only when no cell editor is open, so
        ' Delete inside a cell still edits its text.
        If e.KeyCode = Keys.Delete AndAlso View.FocusedRowHandle >= 0 AndAlso View.ActiveEditor Is Nothing Then
            ' The question defaults to No.
            If MyMsgBox(My.Resources.DeleteMSG, MsgBoxStyle.YesNo Or MsgBoxStyle.DefaultButton2, "", Text, "") = MsgBoxResult.Yes Then View.DeleteRow(View.FocusedRowHandle)
        End If
    End Sub
#End Region

End Class
