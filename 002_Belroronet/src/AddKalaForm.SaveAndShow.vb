' Saves a good edited on this form and opens the form for adding or editing one. CustomShow checks
' the add or edit policy, loads the good, fills the lookups and shows the form modally. The save
' button runs IsValidate, then CreateGood, which copies the editors into CurrentGood, checks the
' extra-barcode grid, creates or edits the good, and ends with saveColorsAndSize, which stamps and
' saves the child grids. CurrentGood is the shared state: a SysCode of 0 marks a new good and any
' other value an existing one. Option Compare Text makes the string equality tests here, the
' barcode checks included, ignore letter case.
Option Compare Text
Imports System.Data.OleDb
Imports DevExpress.XtraEditors.Repository
Imports System.Drawing.Imaging
Imports PelvaVel

Partial Public Class AddKalaForm
    Inherits DevExpress.XtraEditors.XtraForm


    ''' <summary>
    ''' Seller account code read from or pushed into SellerCmb, with 0 meaning no seller. CreateGood
    ''' stores it as the good's SellerId.
    ''' </summary>
    Public Property AccountCode As Integer
        Get
            ' A focused grid row wins. Its AccountSysCode cell is returned as it stands.
            If Me.SellerCmb.Properties.View.FocusedRowHandle >= 0 Then
                Return Me.SellerCmb.Properties.View.GetFocusedRowCellValue("AccountSysCode")
            Else
                ' With no focused row, only a positive Integer EditValue counts. A non-Integer
                ' value, or an Integer of 0 or less, ends at 0.
                If TypeOf Me.SellerCmb.EditValue Is Integer Then
                    If Me.SellerCmb.EditValue > 0 Then
                        Return Me.SellerCmb.EditValue
                    End If
                Else
                    Return 0
                End If
            End If
            Return 0
        End Get
        Set(ByVal value As Integer)
            ' Zero or a negative value clears the selection instead of looking for a row.
            If value > 0 Then
                Me.SellerCmb.Properties.View.FocusedRowHandle = Me.SellerCmb.Properties.GetIndexByKeyValue(value)
                Me.SellerCmb.Properties.View.SelectRow(Me.SellerCmb.Properties.View.LocateByValue(0, Me.SellerCmb.Properties.View.Columns("AccountSysCode"), value))
                ' This handle from LocateByValue on the AccountSysCode column is the one left
                ' focused, and it is copied to the repository view so both views point at the same
                ' row.
                Me.SellerCmb.Properties.View.FocusedRowHandle =
                    Me.SellerCmb.Properties.View.LocateByValue(0, Me.SellerCmb.Properties.View.Columns("AccountSysCode"), value)
                Me.RepositoryItemGridLookUpEdit1View.FocusedRowHandle = Me.SellerCmb.Properties.View.FocusedRowHandle
                Me.SellerCmb.EditValue = value
            Else
                ' Handle -1 leaves the lookup view with no focused row, so the getter falls back
                ' to EditValue, which is now Nothing, and returns 0.
                Me.SellerCmb.EditValue = Nothing
                Me.SellerCmb.Properties.View.FocusedRowHandle = -1
            End If

        End Set
    End Property

    Private Sub SetCategory()
        Me.CategoryCMB.Properties.DataSource = GoodsCatCLS.CategoryList
    End Sub


#Region "Save Good"

    ''' <summary>
    ''' Save button handler. Nothing is written unless IsValidate passes, and the follow-up steps
    ''' run only when CreateGood returns True.
    ''' </summary>
    Private Sub SabtBtn_Click(ByVal sender As Object, ByVal e As EventArgs) Handles SabtBtn.Click
        If Not Me.IsValidate Then
            Exit Sub
        End If
        ' Read before CreateGood, because saving a new good may give CurrentGood a SysCode. After
        ' that the edit and add cases could no longer be told apart.
        Dim IsEdit As Boolean = Me.CurrentGood.SysCode <> 0
        If Me.CreateGood Then
            Me.StatusLbl.Text = Me.CurrentGood.ToString
            ' The image is saved under the good's SysCode. For an edited good whose picture was
            ' cleared, the stored image is deleted instead.
            If Me.PictureBox1.Image IsNot Nothing Then Me.SaveImage(Me.CurrentGood.SysCode)
            If IsEdit And Me.PictureBox1.Image Is Nothing Then
                Me.DeleteImage(Me.CurrentGood.SysCode)
            End If
            ' Editing ends the dialog at once. Adding keeps the form open for the next good.
            If IsEdit Then
                Me.Close()
                Exit Sub
            End If
            ' AnySuccess is what CustomShow returns. A fresh GoodCls with SysCode 0 makes the next
            ' save a create, while only the name and picture are cleared and the other fields are
            ' kept.
            Me.AnySuccess = True
            Me.CurrentGood = New GoodCls
            Me.NameBox.EditValue = System.String.Empty
            Me.PictureBox1.Image = Nothing
            Me.NameBox.Focus()
        End If

    End Sub

    ''' <summary>
    ''' Copies the form into CurrentGood, then creates or edits it, then saves the child grids. The
    ''' result is saveColorsAndSize's result. The barcode check failing gives False, and so does any
    ''' exception, because the function then ends without a Return.
    ''' </summary>
    Private Function CreateGood() As Boolean
        Try
            With Me.CurrentGood
                ' ToString on an editor whose EditValue is Nothing throws. The Catch below then
                ' reports it, and nothing is saved.
                .BarCode = Me.BarcodeBox.EditValue.ToString.Trim
                .Code = CStr(Me.CodeBox.EditValue)
                .Comment = Me.CommentBox.EditValue.ToString.Trim
                .Field1 = Me.Feild1Box.EditValue.ToString.Trim
                .Field2 = Me.Feild2Box.EditValue.ToString.Trim
                .Field3 = Me.Feild3Box.EditValue.ToString.Trim
                .DiscountPer = CDbl(Me.DiscountPerBox.EditValue)
                .FstUnit = Me.FstUnitBox.EditValue.ToString.Trim
                ' Lookup values go through NullFilter with a default of 0 before CInt. This covers
                ' combos the user emptied with the Delete key (see Group1CMB_KeyUp).
                .GroupId1 = CInt(PelvaVel.myTools.DataTools.NullFilter(Me.Group1CMB.EditValue, 0))
                .Groupid2 = CInt(PelvaVel.myTools.DataTools.NullFilter(Me.Group2CMB.EditValue, 0))
                .Groupid3 = CInt(PelvaVel.myTools.DataTools.NullFilter(Me.Group3CMB.EditValue, 0))
                .TaxUnitId = CInt(PelvaVel.myTools.DataTools.NullFilter(Me.TaxUnitCmb.EditValue, 0))
                .CategoryID = CInt(PelvaVel.myTools.DataTools.NullFilter(Me.CategoryCMB.EditValue, 0))
                .OrderPoint = CSng(Me.OrderPointBox.EditValue)
                .SalePrice1 = CDec(Me.Price1Box.EditValue)
                .SalePrice2 = CDec(Me.Price2Box.EditValue)
                .SalePrice3 = CDec(Me.Price3Box.EditValue)
                .SalePrice4 = CDec(Me.Price4Box.EditValue)
                .SalePrice5 = CDec(Me.Price5Box.EditValue)
                .SecUnit = Me.SecUnitBox.EditValue.ToString.Trim
                .SerialNo = Me.SerialChk.Checked
                .NotReturn = Me.NotReturnCHK.Checked
                .DateExpire = Me.ExpireCHK.Checked
                .SendToServer = Me.AndroidServerCHK.Checked
                .Alarm = CInt(Me.AlarmBox.EditValue)
                .MaliatArzeshAfzoodeh = CDbl(Me.MaliatArzeshAfzoodehBOX.EditValue)
                .Avarez = CDbl(Me.AvarezBOX.EditValue)
                .Term = Me.TermBox.EditValue.ToString.Trim
                .Title = Me.NameBox.EditValue.ToString.Trim
                ' The numeric combo value is cast to the GoodUsageCST enum. FillTypeCmb sets it to
                ' 0 when empty.
                .Type = CType(CInt(Me.TypeCMb.EditValue), GoodCls.GoodUsageCST)
                .UnitRate = CDbl(Me.UnitRateBox.EditValue)
                .UserPrice = CDec(Me.UserPriceBox.EditValue)
                .VisitorPer = CDbl(Me.VisitorPerBox.EditValue)
                .Weight = CSng(Me.WeightBox.EditValue)
                .MaxQTY = CSng(Me.MaxBOX.EditValue)
                .TechnicalTXT = Me.TechnicalBox.Text
                .ritTolft = Me.CheckBox1.Checked
                .UnderSalePrice = Me.UnderSalePriceCHBox.Checked
                .IsCardDiscount = Me.DiscountCardCHBox.Checked
                .HasPromotion = Me.HasPromotionCHK.Checked
                .Field4 = CStr(Me.Field4Txt.EditValue)
                .Field5 = CStr(Me.Field5Txt.EditValue)
                .Located = CStr(Me.LocatedTXT.EditValue)
                .IdTaxGov = CDec(Me.IdTaxGovTXT.EditValue)
                .SellerId = Me.AccountCode
                ' SysCode above 0 means the good is edited. Otherwise it is created. Both paths
                ' are refused when the extra barcodes clash.
                If .SysCode > 0 Then
                    If Me.CheckDuplicateMoreBarcode(.SysCode) Then
                        .Edit()
                    Else
                        Return False

                    End If
                Else
                    If Me.CheckDuplicateMoreBarcode(0) Then
                        Call .Create()
                    Else
                        Return False


                    End If
                End If
            End With
            Return Me.saveColorsAndSize
        Catch ex As Exception
            MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod(), ""))
        End Try
    End Function

    ''' <summary>
    ''' Checks the extra-barcode grid for three kinds of clash and returns False at the first one
    ''' found, after a message. The clashes are two rows sharing a Title, a row equal to the main
    ''' barcode, and a barcode the database already holds. SysCode is passed on to the database
    ''' check.
    ''' </summary>
    Private Function CheckDuplicateMoreBarcode(ByVal SysCode As Integer) As Boolean
        ' Commits the cell being typed so the DataTable holds the latest barcode before it is
        ' compared.
        Me.BarcodeView.CloseEditor()
        Me.BarcodeView.UpdateCurrentRow()
        Dim dt As DataTable = CType(Me.BarcodeGrid.DataSource, DataTable)
        ' i and i2 are 1-based row positions, used so a row is never compared with itself. For
        ' example, with titles A, B, A, pass i=1 skips i2=1, finds A and B different at i2=2, and
        ' matches A at i2=3, so it returns False.
        Dim i, i2 As Integer
        For Each r1 As DataRow In dt.Rows
            i += 1
            For Each r2 As DataRow In dt.Rows
                i2 += 1
                If i <> i2 Then
                    ' A comparison that throws, such as with a DBNull or deleted row, is ignored,
                    ' and that pair counts as no duplicate.
                    Try
                        If r1("Title") = r2("Title") Then
                            MyMsgBox(My.Resources.Resources.DublicateBarCode, MsgBoxStyle.OkOnly, "", Nothing, "")
                            Return False
                        End If
                    Catch ex As Exception
                    End Try
                End If
            Next
            ' An extra barcode equal to the main barcode box is also rejected.
            Try
                If r1("Title") = Me.BarcodeBox.EditValue.ToString.Trim Then
                    MyMsgBox(My.Resources.Resources.DublicateBarCode, MsgBoxStyle.OkOnly, "", Nothing, "")
                    Return False
                End If
            Catch ex As Exception
            End Try
            ' Resetting i2 here keeps the self-skip above working. Without it, i2 would start at
            ' n+1 on the second pass, i would never equal i2 again, and every row would match
            ' itself as a duplicate.
            i2 = 0
            ' A database error here is reported and treated as a failed check, so the save stops.
            Try
                ' The database check runs once per extra barcode. SysCode is 0 for a new good. A
                ' deleted row has no barcode to check.
                If r1.RowState <> DataRowState.Deleted AndAlso IsBarcodeExist(SysCode, r1("Title")) Then
                    MyErrorMsgBox(My.Resources.Resources.e50401, Nothing, "")
                    Return False
                End If
            Catch ex As Exception
                MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod(), ""))
                Return False
            End Try
        Next
        Return True
    End Function

    ''' <summary>
    ''' Runs the STPIsBarcodeExist stored procedure with the barcode and the good's SysCode as
    ''' GoodCode. It returns True only when the procedure's return value is 1.
    ''' </summary>
    Function IsBarcodeExist(ByVal SysCode As Integer, ByVal barcode As String) As Boolean
        Dim SQL As New MySqlServer.CustomCommand("STPIsBarcodeExist", Nothing, CommandType.StoredProcedure, Nothing, False, False, 0)
        SQL.Parameters("BarCode", barcode, "GoodCode", SysCode)
        SQL.Parameter("Resault", 0, ParameterDirection.ReturnValue)
        SQL.Execute(False)
        Dim bool As Boolean = (SQL.Parameter("Resault") = 1)
        SQL.Dispose()
        Return bool
    End Function


    ''' <summary>
    ''' Commits pending grid edits, stamps each new child row with the good's SysCode, then saves every
    ''' table. Returns True only when neither the colour table nor the size table holds row errors.
    ''' An exception also yields False.
    ''' </summary>
    Private Function saveColorsAndSize() As Boolean
        ' Each grid view first commits its open editor and current row, so values still being
        ' typed reach the DataTables that are saved below.
        Me.GridView1.CloseEditor()
        Me.GridView1.UpdateCurrentRow()

        Me.GridView2.CloseEditor()
        Me.GridView2.UpdateCurrentRow()


        Me.GridView3.CloseEditor()
        Me.GridView3.UpdateCurrentRow()

        Me.GridView4.CloseEditor()
        Me.GridView4.UpdateCurrentRow()

        Me.PromotionView.CloseEditor()
        Me.PromotionView.UpdateCurrentRow()

        Me.BarcodeView.CloseEditor()
        Me.BarcodeView.UpdateCurrentRow()

        Me.WareHouseView.CloseEditor()
        Me.WareHouseView.UpdateCurrentRow()

        ' Newly added child rows get the good's SysCode as it stands after Create or Edit. Without
        ' this, rows added for a new good would carry no parent key.
        Dim dt As DataTable = CType(Me.ColorGrid.DataSource, DataTable)
        For Each r As DataRow In dt.Rows
            Try
                ' Only rows added since the last save are stamped. Assignment errors on a row are
                ' ignored so the loop goes on.
                If r.RowState = DataRowState.Added Then r("GoodSysCode") = Me.CurrentGood.SysCode
            Catch ex As Exception
            End Try
        Next

        dt = CType(Me.SizeGrid.DataSource, DataTable)
        For Each r As DataRow In dt.Rows
            Try
                If r.RowState = DataRowState.Added Then r("GoodSysCode") = Me.CurrentGood.SysCode
            Catch ex As Exception
            End Try

        Next

        dt = CType(Me.VisitorGrid.DataSource, DataTable)
        For Each r As DataRow In dt.Rows
            Try
                If r.RowState = DataRowState.Added Then r("GoodSysCode") = Me.CurrentGood.SysCode
            Catch ex As Exception
            End Try
        Next

        dt = CType(Me.GoodsGrid.DataSource, DataTable)
        For Each r As DataRow In dt.Rows
            Try
                If r.RowState = DataRowState.Added Then r("GoodSysCode") = Me.CurrentGood.SysCode
            Catch ex As Exception
            End Try
        Next

        dt = CType(Me.PromotionGrid.DataSource, DataTable)
        For Each r As DataRow In dt.Rows
            Try
                If r.RowState = DataRowState.Added Then r("GoodSysCode") = Me.CurrentGood.SysCode
            Catch ex As Exception
            End Try
        Next
        dt = CType(Me.BarcodeGrid.DataSource, DataTable)
        For Each r As DataRow In dt.Rows
            Try
                If r.RowState = DataRowState.Added Then r("GoodSysCode") = Me.CurrentGood.SysCode
            Catch ex As Exception
            End Try
        Next
        dt = CType(Me.WareHouseGrid.DataSource, DataTable)
        For Each r As DataRow In dt.Rows
            Try
                If r.RowState = DataRowState.Added Then r("GoodSysCode") = Me.CurrentGood.SysCode
            Catch ex As Exception
            End Try
        Next
        ' The seven updaters each save their own table, taking it from the matching Beforeupdate
        ' handler below.
        Try
            Me.ColorAU.Save()
            Me.SizeAU.Save()
            Me.VisitorAU.Save()
            Me.GoodsAU.Save()
            Me.PromotionAU.Save()
            Me.MoreBarcodeU.Save()
            Me.WareHouseAU.Save()
            ' Only colour errors are shown when both the colour and size tables fail, because of
            ' the ElseIf. Either case returns False by reaching the end of the function without a
            ' Return.
            If CType(Me.ColorGrid.DataSource, DataTable).HasErrors Then
                Dim Col As New Collection
                For Each k As DataRow In CType(Me.ColorGrid.DataSource, DataTable).GetErrors
                    ' Database errors that start with these texts are replaced with localized
                    ' messages. Any other error text is shown as it is.
                    If k.RowError.StartsWith("Cannot insert the value NULL into column") Then
                        k.RowError = My.Resources.Resources.CanNotAddNullRows
                    ElseIf k.RowError.StartsWith("The DELETE statement conflicted with the REFERENCE constraint") Then
                        k.RowError = My.Resources.Resources.RowIsUsedAndCantDelete
                    End If

                    Col.Add(k.RowError)
                Next
                MyInfoBox(My.Resources.Resources.ErrorMsgDuringUpdateTable, Col, Nothing)
            ElseIf CType(Me.SizeGrid.DataSource, DataTable).HasErrors Then
                Dim Col As New Collection
                For Each k As DataRow In CType(Me.SizeGrid.DataSource, DataTable).GetErrors
                    If k.RowError.StartsWith("Cannot insert the value NULL into column") Then
                        k.RowError = My.Resources.Resources.CanNotAddNullRows
                    ElseIf k.RowError.StartsWith("The DELETE statement conflicted with the REFERENCE constraint") Then
                        k.RowError = My.Resources.Resources.RowIsUsedAndCantDelete
                    End If
                    Col.Add(k.RowError)
                Next
                MyInfoBox(My.Resources.Resources.ErrorMsgDuringUpdateTable, Col, Nothing)
            Else
                Return True
            End If
        Catch exc As Exception

            MyErrorMsgBox(exc, My.Resources.Resources.ErrorInsideSaveColorsMSG, False, "")

        End Try
    End Function


    ''' <summary>
    ''' Each Beforeupdate handler assigns its grid's current table to the ByRef argument, so the
    ''' component raising the event receives the table to save.
    ''' </summary>
    Private Sub ColorAU_Beforeupdate(ByRef DT As System.Data.DataTable) Handles ColorAU.Beforeupdate
        DT = CType(Me.ColorGrid.DataSource, DataTable)
    End Sub

    Private Sub SizeAU_Beforeupdate(ByRef DT As System.Data.DataTable) Handles SizeAU.Beforeupdate
        DT = CType(Me.SizeGrid.DataSource, DataTable)
    End Sub

    Private Sub VisitorAU_Beforeupdate(ByRef DT As System.Data.DataTable) Handles VisitorAU.Beforeupdate
        DT = CType(Me.VisitorGrid.DataSource, DataTable)
    End Sub

    Private Sub GoodsAU_Beforeupdate(ByRef DT As System.Data.DataTable) Handles GoodsAU.Beforeupdate
        DT = CType(Me.GoodsGrid.DataSource, DataTable)
    End Sub

    Private Sub MoreBarcodeU_Beforeupdate(ByRef DT As System.Data.DataTable) Handles MoreBarcodeU.Beforeupdate
        DT = CType(Me.BarcodeGrid.DataSource, DataTable)
    End Sub

    Private Sub WareHouseAU_Beforeupdate(ByRef DT As System.Data.DataTable) Handles WareHouseAU.Beforeupdate
        DT = CType(Me.WareHouseGrid.DataSource, DataTable)
    End Sub

    Private Sub PromotionAU_Beforeupdate(ByRef DT As System.Data.DataTable) Handles PromotionAU.Beforeupdate
        DT = CType(Me.PromotionGrid.DataSource, DataTable)
    End Sub

#End Region


    ''' <summary>
    ''' Requires a non-blank name and a unit rate above zero. It focuses the first failing field.
    ''' </summary>
    Private Function IsValidate() As Boolean
        If Me.NameBox.Text.Trim = String.Empty Then
            MyMsgBox(My.Resources.Resources.MsgNameNotValid, MsgBoxStyle.Critical Or MsgBoxStyle.Question Or MsgBoxStyle.MsgBoxRtlReading, Me.Text, Nothing, "")
            Me.NameBox.Focus()
            Return False
        ElseIf Val(Me.UnitRateBox.Text) <= 0 Then
            MyMsgBox(My.Resources.Resources.UnitRateMustBeOverZero, MsgBoxStyle.OkOnly, "", Nothing, "")
            Me.UnitRateBox.Focus()
            Return False
        End If
        Return True
    End Function

    Private Sub CancelBtn_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CancelBtn.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' Binds the type combo to GoodCls.TypeList, showing Title and storing Code. An empty value
    ''' defaults to code 0.
    ''' </summary>
    Private Sub FillTypeCmb()
        Me.TypeCMb.Properties.Columns.Add(New DevExpress.XtraEditors.Controls.LookUpColumnInfo("Title", 100))
        Me.TypeCMb.Properties.DataSource = GoodCls.TypeList
        Me.TypeCMb.Properties.DisplayMember = "Title"
        Me.TypeCMb.Properties.ValueMember = "Code"
        If Me.TypeCMb.EditValue Is Nothing Then
            Me.TypeCMb.EditValue = 0
        End If
    End Sub


    ''' <summary>
    ''' Opens the form modally and returns True once at least one new good was added. It returns
    ''' False on cancel, after an edit, or when an exception occurs, because the Catch has no
    ''' Return. A nonzero GoodSysCode means edit mode.
    ''' </summary>
    Public Shared Function CustomShow(Optional ByVal GoodSysCode As Integer = 0) As Boolean
        Dim Box As New AddKalaForm()
        Try
            If GoodSysCode <> 0 Then
                ' The edit or add policy is checked before anything is loaded. A refusal raised
                ' here is shown by the Catch.
                PublicTools.CheckPolicy(UsermanagerCls.PolicyEnum.Anbar_Good_Edit, False)
                Box.CurrentGood = New GoodCls(GoodSysCode)
                Box.EditImage(GoodSysCode)
            Else
                PublicTools.CheckPolicy(UsermanagerCls.PolicyEnum.Anbar_Good_Add, False)
                Box.CurrentGood = New GoodCls
            End If
            ' The lookups are filled before LoadFormSetting and ShowDialog, so they hold their
            ' lists when the form appears.
            Box.FillTypeCmb()
            Box.SetVisitorCMB()
            Box.SetAccountCmb()
            Box.SetGoodsCMB()
            Box.SetGroups()
            Box.SetGroup3()
            Box.SetTaxUnitList()
            Box.SetCategory()
            Box.SetWareHouseCMB()
            Box.Text = IIf(GoodSysCode = 0, My.Resources.Resources.AddKalaCap, My.Resources.Resources.EditKalaCapAnbar & "[" & Box.CurrentGood.ToString & "]")
            Box.LoadFormSetting()
            Box.ShowDialog()

            Box.Dispose()

            Return Box.AnySuccess

        Catch ex As Exception
            Box.Dispose()
            MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod(), ""))
        End Try

    End Function

    ''' <summary>
    ''' Pressing Delete in any of these lookups clears it. The late-bound EditValue set works on
    ''' whichever combo raised the event.
    ''' </summary>
    Private Sub Group1CMB_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Group1CMB.KeyUp, Group2CMB.KeyUp, Group3CMB.KeyUp, CategoryCMB.KeyUp, TaxUnitCmb.KeyUp
        If e.KeyCode = Keys.Delete Then
            sender.EditValue = Nothing
        End If
    End Sub

End Class
