''' <summary>
''' Shows e-shop invoices that have not yet been saved and lets the user view one, save the selected
''' ones, or change their download status. CustomShow keeps a single MDI instance, resets the grid
''' to its default layout and then calls GetData. GetData fetches raw invoices into invoiceList and
''' binds a flattened copy to InvoiceGrid. The save and remove handlers pass InvoiceGridView itself
''' to eShopInvoiceService, which works from the grid's selection. The info handler instead reads
''' the selected row as an InvoiceAccountingListViewModel. Errors are shown in message boxes rather
''' than passed to the caller.
''' </summary>
Public Class eShopInviceListForm

    ''' <summary>
    ''' Holds the API result from the last load that got past the API call. The grid is bound to the
    ''' converted list, not to this one.
    ''' </summary>
    Public invoiceList As List(Of InvoiceListViewModel)
    Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub
    ''' <summary>
    ''' A new instance is built first so FindForm can compare it with the open forms. If one is
    ''' already open, the new instance is closed, the existing form is focused and the method exits
    ''' before any layout or data work. No path assigns the result, so it is always False.
    ''' </summary>
    Public Shared Function CustomShow() As Boolean
        Try
            Dim _MyForm As New eShopInviceListForm()
            Dim _OpenForm As Form = DirectCast(PelvaVel.GDI.FindForm(My.Application.OpenForms, _MyForm, False), Form)
            If _OpenForm IsNot Nothing Then
                _MyForm.Close()
                _OpenForm.Focus()
                Exit Function
            Else
                _MyForm.MdiParent = AppVar.MainMIDIForm
                _MyForm.Show()
            End If
            SetFormBounds(_MyForm, _MyForm.Name)
            MainForm.MaximizeChild(_MyForm)

            ' The layout is reset to the default for the "eShopInvoiceList" grid on every open,
            ' before any data is bound.
            _MyForm.eShopInvoiceGridLayoutManagerCTRL.GridInfoObject = New GridInfosManager("eShopInvoiceList", Nothing).DefaultGridInfo()
            _MyForm.eShopInvoiceGridLayoutManagerCTRL.RestoreDefaultLayout()
            _MyForm.GetData()
            _MyForm.FormLoadSetting()

        Catch ex As Exception
            PelvaVel.MyMsg.MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, System.Reflection.MethodInfo.GetCurrentMethod, ""))
        End Try
    End Function

    Private Sub FormLoadSetting()
        Try


        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Makes one flat row per invoice, in input order, by copying fields out of the nested address,
    ''' bankGatewayTransaction and paymentDoc objects so grid columns can bind to them directly. An
    ''' empty list returns an empty list. A Nothing list, or an invoice whose nested object is
    ''' Nothing, throws.
    ''' </summary>
    Public Function ConvertToAccountingList(list As List(Of InvoiceListViewModel)) As List(Of InvoiceAccountingListViewModel)
        Dim _accountingList As List(Of InvoiceAccountingListViewModel) = New List(Of InvoiceAccountingListViewModel)
        If (list.Any()) Then

            For Each item In list
                _accountingList.Add(New InvoiceAccountingListViewModel With
                {
                    .accountId = item.accountId,
                    .address = item.address.postalAddress,
                    .phone = item.address.phone,
                    .comment = item.comment,
                    .invoiceDate = item.invoiceDate,
                    .detailCount = item.detailCount,
                    .firstname = item.address.firstname,
                    .lastname = item.address.lastname,
                    .invoiceId = item.invoiceId,
                    .postalCode = item.address.postalCode,
                    .addressId = item.addressId,
                    .paymentDocId = item.paymentDocId,
                    .cardNumber = item.bankGatewayTransaction.cardNumber,
                    .payGatehasPaid = item.bankGatewayTransaction.hasPaid,
                    .payGateRefId = item.bankGatewayTransaction.refId,
                    .payGateTranDate = item.bankGatewayTransaction.payGateTranDate,
                    .payGateTranDateEpoch = item.bankGatewayTransaction.payGateTranDateEpoch,
                    .payGateTranID = item.bankGatewayTransaction.payGateTranID,
                    .paymentMethodTitle = item.paymentDoc.paymentMethodTitle,
                    .rrn = item.bankGatewayTransaction.rrn,
                    .paymentrefId = item.paymentDoc.refId,
                    .payGateAmount = item.bankGatewayTransaction.amount
                })
            Next
        End If

        Return _accountingList
    End Function
    Private Sub RefreshInvoiceBtn_Click(sender As Object, e As EventArgs) Handles RefreshInvoiceBtn.Click
        GetData()
    End Sub
    ''' <summary>
    ''' Passes only when exactly one row is selected. With three rows selected it shows the one-row
    ''' message, and with none it shows the not-selected message.
    ''' </summary>
    Public Function SelectionIsValid() As Boolean
        Dim selCount = InvoiceGridView.SelectedRowsCount
        If selCount > 1 Then
            PelvaVel.MyMsg.MyErrorMsgBox(My.Resources.eShop_JustSelectOneRowErr, Nothing, "")
            Return False
        ElseIf selCount = 0 Then

            PelvaVel.MyMsg.MyErrorMsgBox(My.Resources.eShop_NotSelectedRowErr, Nothing, "")
            Return False
        End If
        Return True
    End Function
    ''' <summary>
    ''' Because this is Async Sub, CustomShow runs FormLoadSetting without waiting for the data. All
    ''' exceptions are caught here, so none escape. The Finally block closes the loading indicator
    ''' on every path.
    ''' </summary>
    Private Async Sub GetData()
        Dim _Loading = Loading.Show(Me)

        Try
            Dim _api As IEShopApi = New eShopApi()
            Try
                ' If the call fails, invoiceList and the grid keep their previous contents. If the
                ' conversion fails, invoiceList is updated but the grid is not.
                Me.invoiceList = Await _api.GetNotSaveInvoiceList(50)
                InvoiceGrid.DataSource = ConvertToAccountingList(invoiceList)
            Catch ex As eShopNotValidApiExecption
                PelvaVel.MyMsg.MyErrorMsgBox(ex.Message, Nothing, "")
            Catch ex As eShopNotGetTokenExecption
                PelvaVel.MyMsg.MyErrorMsgBox(ex.Message, ex.InnerException.Message, "")
            Catch ex As Exception
                PelvaVel.MyMsg.MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, System.Reflection.MethodInfo.GetCurrentMethod, ""))
            End Try
        Finally
            Loading.Close(_Loading)
        End Try
    End Sub

    ''' <summary>
    ''' Sends the selected rows to the service so they are marked as downloaded. With no selection
    ''' it stops before calling the service, and the Finally block still closes the indicator.
    ''' </summary>
    Private Async Sub InvoiceRemoveBtn_Click(sender As Object, e As EventArgs) Handles InvoiceRemoveBtn.Click
        Dim _Loading = Loading.Show(Me)
        Try
            Dim selectedRowCount = InvoiceGridView.SelectedRowsCount
            If selectedRowCount = 0 Then
                PelvaVel.MyMsg.MyErrorMsgBox(My.Resources.NoRowSelected, Nothing, "")
                Return
            End If
            Dim getrows() As Integer = InvoiceGridView.GetSelectedRows()
            Dim row = InvoiceGridView.GetRow(getrows(0))
            Dim invoiceServ As New eShopInvoiceService(InvoiceGridView)
            ' A False result means the service reported at least one failed row. The grid is not
            ' reloaded afterwards.
            Dim doneSuccessfuly = Await invoiceServ.SetDownloadInvoiceStatus(True)
            If doneSuccessfuly Then

                PelvaVel.MyMsg.MyMsgBox(My.Resources.SuccecfulAction, MsgBoxStyle.OkOnly, "", Nothing, "")
            Else
                PelvaVel.MyMsg.MyErrorMsgBox(My.Resources.eShop_SomeRowHasError, Nothing, "")
            End If

        Catch ex As eShopNotValidApiExecption
            PelvaVel.MyMsg.MyErrorMsgBox(ex.Message, Nothing, "")
        Catch ex As eShopNotGetTokenExecption
            PelvaVel.MyMsg.MyErrorMsgBox(ex.Message, ex.InnerException.Message, "")
        Catch ex As Exception
            PelvaVel.MyMsg.MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, System.Reflection.MethodInfo.GetCurrentMethod, ""))
        Finally
            Loading.Close(_Loading)
        End Try
    End Sub

    ''' <summary>
    ''' Opens the detail form for exactly one invoice. No loading indicator is shown while the
    ''' invoice is fetched.
    ''' </summary>
    Private Async Sub InvoiceInfoBtn_Click(sender As Object, e As EventArgs) Handles InvoiceInfoBtn.Click
        Try
            If SelectionIsValid() = False Then
                Return
            End If
            Dim invoiceServ As New eShopInvoiceService()
            ' The cast works because the grid is bound to the output of ConvertToAccountingList.
            ' Index 0 is the only selected row once SelectionIsValid has passed.
            Dim currentRow = DirectCast(InvoiceGridView.GetRow(InvoiceGridView.GetSelectedRows()(0)), InvoiceAccountingListViewModel)
            Dim info = Await invoiceServ.GetInvoiceById(currentRow.invoiceId)

            eShopInvoiceViewForm.CustomShow(info)
        Catch ex As Exception
            PelvaVel.MyMsg.MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, System.Reflection.MethodInfo.GetCurrentMethod, ""))
        End Try
    End Sub

    Private Async Sub SaveInvoiceBtn_Click(sender As Object, e As EventArgs) Handles SaveInvoiceBtn.Click
        Dim _Loading = Loading.Show(Me)
        Try
            ' With no selection nothing is done and no message is shown. A False result from
            ' SaveInvoice shows an error.
            If InvoiceGridView.SelectedRowsCount > 0 Then
                ' The service is given the view itself, so it reads the selection directly rather
                ' than taking a list of rows.
                Dim invoiceServ As New eShopInvoiceService(InvoiceGridView)
                Dim doneSuccessfuly = Await invoiceServ.SaveInvoice()
                If doneSuccessfuly Then
                    PelvaVel.MyMsg.MyMsgBox(My.Resources.SuccecfulAction, MsgBoxStyle.OkOnly, "", Nothing, "")
                Else
                    PelvaVel.MyMsg.MyErrorMsgBox(My.Resources.eShop_SomeRowHasError, Nothing, "")
                End If


            End If

        Catch ex As Exception
            PelvaVel.MyMsg.MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, System.Reflection.MethodInfo.GetCurrentMethod, ""))
        Finally
            Loading.Close(_Loading)
        End Try
    End Sub
End Class
