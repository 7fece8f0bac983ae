Imports PelvaVel

''' <summary>
''' Bridges the eShop API and the local accounting invoices, acting on the rows selected in a
''' DevExpress grid whose row objects are InvoiceAccountingListViewModel.
''' </summary>
Public Class eShopInvoiceService
    Public ReadOnly eShopApi As IEShopApi
    Private gridView As DevExpress.XtraGrid.Views.Grid.GridView
    ''' <summary>
    ''' Snapshot of the selected grid rows, taken once by the grid constructor;
    ''' SetDownloadInvoiceStatus works from this list, so later selection changes in the grid are
    ''' not seen by it.
    ''' </summary>
    Private selectedRows As List(Of InvoiceAccountingListViewModel)
    ''' <summary>
    ''' Leaves gridView and selectedRows as Nothing, so SetDownloadInvoiceStatus and SaveInvoice
    ''' need an instance built with the grid constructor.
    ''' </summary>
    Public Sub New()
        eShopApi = New EShopApi
    End Sub

    Public Sub New(gridView As DevExpress.XtraGrid.Views.Grid.GridView)
        eShopApi = New EShopApi()
        Me.gridView = gridView
        GetSeletedRows()
    End Sub

    Private Sub GetSeletedRows()
        selectedRows = New List(Of InvoiceAccountingListViewModel)
        ' GetSelectedRows yields row handles; GetRow turns each handle into its bound row object.
        For Each rowNum In gridView.GetSelectedRows
            selectedRows.Add(gridView.GetRow(rowNum))
        Next
    End Sub

    Public Function IsExistsInvoiceId(invoiceId As String) As Boolean
        ' Looks up a local invoice whose shopToken equals the eShop invoice id; a Nothing id
        ' becomes an empty string and single quotes are doubled before being placed in the SQL
        ' text.
        Dim sc As New PelvaVel.MySqlServer.CustomCommand(String.Format("select InvoiceSerialNo from InvoiceTbl where shopToken='{0}'", If(invoiceId, "").Replace("'", "''")), Nothing, CommandType.Text, Nothing, False, False, 0)
        Try
            ' Any returned row counts as already imported.
            If sc.Read Then
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            Throw ex
        Finally
            sc.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Builds a local invoice from an eShop invoice and its products and returns whatever
    ''' CreateMovaghat reports as success.
    ''' </summary>
    Public Function CreateInvoiceCls(invoice As InvoiceInfoViewModel) As Boolean
        Dim inv As New InvoiceCls(InvoiceCls.InvoiveTypeCST.Sell2)
        inv.CheckInvoiceBody = False
        inv.ShopToken = invoice.invoice.invoiceId
        Dim acc As AccountCls
        ' The customer name is filled only for a positive account id, yet FK_AccountSysCode is set
        ' to the id even when it is zero or negative.
        If invoice.invoice.accountAccountingId > 0 Then
            acc = New AccountCls(invoice.invoice.accountAccountingId, 0, False)
            inv.CustomerName = acc.Title
        End If
        inv.FK_AccountSysCode = invoice.invoice.accountAccountingId
        inv.InvoiceDate = LocalSets.MYDate.MiladiToShamsi(invoice.invoice.invoiceDate)
        inv.UserNo = CurrentUser.UID
        inv.InvoiceNo = inv.NewInvoiceNo
        inv.SysDate = Date.Now
        ' Follow and payment dates are the converted invoice date plus the day counts from
        ' settings, with a null setting counted as 0 days.
        inv.FollowDate = LocalSets.MYDate.AddToDate(LocalSets.MYDate.MiladiToShamsi(invoice.invoice.invoiceDate), myTools.DataTools.NullFilter(ProgramSetting.Invoice.FollowEndDay, 0))
        inv.PaymentDate = LocalSets.MYDate.AddToDate(LocalSets.MYDate.MiladiToShamsi(invoice.invoice.invoiceDate), myTools.DataTools.NullFilter(ProgramSetting.Invoice.SaresidEndDay, 0))
        inv.Amani = False
        inv.VisitorSyScode2 = 0
        inv.Comment = invoice.invoice.comment
        inv.ServerTypeID = 3
        inv.Mobile = invoice.invoice.address.phone
        inv.Address = String.Format(My.Resources.eShop_AddressStringFormat, {invoice.invoice.address.provinceTitle, invoice.invoice.address.cityTitle, invoice.invoice.address.postalAddress, invoice.invoice.address.plateNo, invoice.invoice.address.unitNo})
        inv.ZipCode = invoice.invoice.address.postalCode
        inv.DeliverName = invoice.invoice.address.firstname & " " & invoice.invoice.address.lastname
        ' Body rows are numbered from 1 in product order, so three products get RowNo 1, 2 and 3.
        Dim row As Integer = 1
        For Each prod In invoice.products
            Dim r = inv.InvoiceBody.NewRow
            r("GoodSysCode") = prod.accountingId
            r("Quantity") = prod.quantity
            r("Fee") = prod.fee
            r("Unit") = prod.unit
            r("UnitRate") = prod.unitRate
            r("DiscountPercent") = prod.discountPercent
            r("DiscountPercent2") = 0
            r("MaliatArzeshAfzoodeh") = prod.taX1Percent
            r("Avarez") = prod.taX2Percent
            r("DiscountFee") = 0
            r("Cost") = 0
            r("Warehouse") = ProgramSetting.Invoice.WareHouseDefaultCode
            r("VisitorFee") = 0
            r("VisitorPer") = 0
            r("WeightCar") = 0
            r("WeighCarwithBar") = 0
            r("BenefitCost") = 0
            r("RowNo") = row
            inv.InvoiceBody.Rows.Add(r)
            row += 1
        Next
        Return inv.CreateMovaghat
    End Function

    Public Function SetStatusInvoice() As Boolean
        Try
            Dim sc As Boolean
        Catch ex As Exception

        End Try
    End Function

    ''' <summary>
    ''' Every selected row is sent even after a failure; the result is True only when every call
    ''' succeeded, and an empty selection returns True.
    ''' </summary>
    Public Async Function SetDownloadInvoiceStatus(status As Boolean) As Task(Of Boolean)
        Dim flag As Boolean = True
        For Each row In selectedRows
            Dim result = Await eShopApi.ChangeInvoiceStatus(row.invoiceId, status)
            If Not result Then
                flag = False
            End If
        Next
        Return If(flag, True, False)
    End Function

    Public Async Function GetInvoiceById(id As String) As Task(Of InvoiceInfoViewModel)
        Dim invoice As New InvoiceInfoViewModel
        Try
            invoice = Await eShopApi.GetInvoiceById(id)
            Return invoice
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Reads the grid selection afresh at call time rather than using the snapshot from the
    ''' constructor.
    ''' </summary>
    Public Async Function SaveInvoice() As Task(Of Boolean)
        Dim selectedAccounting As New List(Of InvoiceAccountingListViewModel)
        For Each rowNum In gridView.GetSelectedRows
            selectedAccounting.Add(gridView.GetRow(rowNum))
        Next
        Try
            Dim flag As Boolean = True
            For Each account In selectedAccounting
                ' An invoice already stored locally is only marked on the eShop side; otherwise it
                ' is fetched, created locally, and marked only if creation succeeded.
                If IsExistsInvoiceId(account.invoiceId) Then
                    Dim result = Await eShopApi.ChangeInvoiceStatus(account.invoiceId, True)
                    ' A failure clears the flag but the loop goes on, so with three rows where one
                    ' creation fails, the other two are still processed and False is returned.
                    If Not result Then flag = False
                Else
                    Dim invoice = Await GetInvoiceById(account.invoiceId)
                    If CreateInvoiceCls(invoice) Then
                        Dim result = Await eShopApi.ChangeInvoiceStatus(account.invoiceId, True)
                        If Not result Then flag = False
                    Else
                        flag = False
                    End If

                End If
            Next
            Return flag
        Catch ex As Exception
            Throw ex
        End Try
    End Function

End Class
