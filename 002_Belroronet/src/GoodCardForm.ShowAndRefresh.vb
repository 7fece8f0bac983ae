' Opens and fills a product card window inside the main MDI form. CustomShow creates the form,
' shows it, applies saved bounds, maximizes it, and sets goodCode before calling RefreshForm.
' RefreshForm builds a GoodCardService for that code and binds its lists to the grids, vertical
' grids and chart. Inventory grids are filled only when the license reports the Inventory feature.
' The load and close handlers restore and save the layout under the form's name.
Imports PelvaVel

Partial Public Class GoodCardForm
    Inherits DevExpress.XtraEditors.XtraForm

    Public Shared Function CustomShow(goodSysCode As Integer) As Boolean
        Try


            Dim dForm As New GoodCardForm
            dForm.MdiParent = AppVar.MainMIDIForm
            dForm.Show()
            PublicTools.SetFormBounds(dForm, dForm.Name)
            MainForm.MaximizeChild(dForm)
            ' goodCode must be set before RefreshForm, because the service is built from it.
            dForm.goodCode = goodSysCode
            dForm.RefreshForm()

        Catch ex As Exception
            MyMsg.MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod(), ""))
        End Try
    End Function

    Public Sub RefreshForm()
        ' The splash is closed in Finally, so it goes away even when loading fails.
        Dim splash = Loading.Show(Me)


        Try
            ' A new service is built on each refresh, so every grid below reflects current data
            ' for goodCode.
            detailService = New GoodCardService(goodCode)


            TitleBox.EditValue = detailService.good.Title
            Me.Text = String.Format(My.Resources.GoodCardTxt, detailService.good.Title, detailService.good.SysCode)
            InvoiceQtyVgrid.DataSource = ConvertListToDataTable(detailService.GetInvoiceQtyList)
            InvoiceAmountVgrid.DataSource = ConvertListToDataTable(detailService.GetInvoiceAmountList)
            TotalRemainVgrid.DataSource = ConvertListToDataTable(detailService.GetTotalList)
            Try
                ' Errors from the property table are ignored so the remaining grids still bind.
                GoodInfo.DataSource = detailService.good.PropertyTotalTable
            Catch ex As Exception

            End Try

            InvoiceDetailGrid.DataSource = detailService.GetInvoiceDetailRemain
            SellTempGrid.DataSource = ConvertListToDataTable(detailService.SellTempList)
            BuyTempGrid.DataSource = ConvertListToDataTable(detailService.BuyTempList)
            SaleChart.DataSource = detailService.GetChartList
            If AppVar.LockInfo.CheckFeature(LockCls.Feature.Inventory) Then
                InventoryDetailGrid.DataSource = detailService.GetInventoryDetailRemain
                NotInventoryGrid.DataSource = ConvertListToDataTable(detailService.InvoiceNoInventoryList)
                TransferGrid.DataSource = detailService.GetTransferNoInventory
                ' Keeps only inventory rows tied to neither an invoice nor a transfer; a row with
                ' Fk_InvoiceSerial 5 is dropped.
                InventoryGrid.DataSource = ConvertListToDataTable(detailService.InventoryDetailList.Where(Function(x) x.Fk_InvoiceSerial = 0 And x.Fk_TransferSerial = 0).ToList)

            End If
            WarehouseCountingGrid.DataSource = ConvertListToDataTable(detailService.WarehouseCountingDetailList)
        Catch ex As Exception
            MyMsg.MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod(), ""))
        Finally
            Loading.Close(splash)
        End Try
    End Sub

    Private Sub GoodCardForm_FormClosed(sender As Object, e As FormClosedEventArgs)
        AddFormLayoutToDataBase(MainLayout, Me.Name)
    End Sub

    Private Sub GoodCardForm_Load(sender As Object, e As EventArgs)
        RestoreFormLayoutFromDataBase(MainLayout, Me.Name)
    End Sub

    ''' <summary>
    ''' Rebuilds every grid from fresh service data for the same goodCode.
    ''' </summary>
    Private Sub RefreshBtn_Click(sender As Object, e As EventArgs) Handles RefreshBtn.Click
        RefreshForm()
    End Sub

End Class
