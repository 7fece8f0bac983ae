' Shows one online-shop invoice as a child window of the main MDI form. CustomShow reuses an
' already open instance or opens a new one, stores the invoice and restores the default
' detail-grid layout. It then calls SetData, which copies header and address fields into the
' editors and binds the grid to rows built by CreateRows. Errors are reported through the shared
' error message box instead of being thrown.
Imports System.Reflection
Imports DevExpress.XtraEditors
Imports PelvaVel.EntityModels
Imports PelvaVel.BelroroCommon
Imports PelvaVel.ServiceModels

Public Class eShopInvoiceViewForm
    Dim InvoiceInfo As InvoiceInfoViewModel
    ''' <summary>
    ''' Returns True once the form is shown and filled, and False after an exception has been
    ''' reported. The invoice must be stored before SetData runs, because SetData reads it.
    ''' </summary>
    Public Shared Function CustomShow(ByVal invoice As InvoiceInfoViewModel) As Boolean
        Try
            Dim frm As New eShopInvoiceViewForm
            ' When a matching open form exists, the new instance is closed and the existing one is
            ' reused, so its fields are overwritten with the new invoice.
            Dim openedForm As Form = PelvaVel.GDI.FindForm(My.Application.OpenForms, frm, False)
            If IsNothing(openedForm) = False Then
                frm.Close()
                frm = DirectCast(openedForm, eShopInvoiceViewForm)
                openedForm.Focus()
            Else
                frm.MdiParent = MainMIDIForm
                frm.Show()
            End If
            PublicTools.SetFormBounds(frm, frm.Name)

            MainForm.MaximizeChild(frm)
            frm.InvoiceInfo = invoice
            Dim VM1 As New GridInfosManager("eShopInvoiceDetailView", Nothing)
            frm.GridLayoutManagerCTRL1.GridInfoObject = VM1.DefaultGridInfo()
            frm.GridLayoutManagerCTRL1.RestoreDefaultLayout()

            frm.SetData()
            frm.FormLoadSetting()
            Return True
        Catch ex As Exception
            PelvaVel.MyMsg.MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, MethodInfo.GetCurrentMethod, ""))
            Return False
        End Try
    End Function

    Private Sub FormLoadSetting()
        Try

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Any failure, such as a missing address, is reported here and not passed up, so CustomShow
    ''' still returns True. Fields set before the failure keep their new values.
    ''' </summary>
    Private Sub SetData()
        Try
            invoiceIdBox.EditValue = InvoiceInfo.invoice.invoiceId
            accountIdBox.EditValue = InvoiceInfo.invoice.accountId
            commentBox.EditValue = InvoiceInfo.invoice.comment
            invoiceDateBox.EditValue = InvoiceInfo.invoice.invoiceDate
            detailCountBox.EditValue = InvoiceInfo.invoice.detailCount
            accountAccountingIdBox.EditValue = InvoiceInfo.invoice.accountAccountingId
            addressIdBox.EditValue = InvoiceInfo.invoice.addressId

            postalAddressBox.EditValue = InvoiceInfo.invoice.address.postalAddress
            provinceTitleBox.EditValue = InvoiceInfo.invoice.address.provinceTitle
            cityTitleBox.EditValue = InvoiceInfo.invoice.address.cityTitle
            postalCodeBox.EditValue = InvoiceInfo.invoice.address.postalCode
            unitNoBox.EditValue = InvoiceInfo.invoice.address.unitNo
            plateNoBox.EditValue = InvoiceInfo.invoice.address.plateNo
            firstnameBox.EditValue = InvoiceInfo.invoice.address.firstname
            lastnameBox.EditValue = InvoiceInfo.invoice.address.lastname
            phoneBox.EditValue = InvoiceInfo.invoice.address.phone
            DetailGrid.DataSource = CreateRows()

        Catch ex As Exception
            PelvaVel.MyMsg.MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, MethodInfo.GetCurrentMethod, ""))
        End Try

    End Sub

    Function CreateRows() As List(Of InvoiceDetailModel)
        Dim invoiceDetailList As New List(Of InvoiceDetailModel)
        ' A missing products list throws here, and SetData catches it.
        For Each item As InvoiceItemViewModel In InvoiceInfo.products
            Dim detail As New InvoiceDetailModel
            detail.goodSysCode = item.accountingId
            detail.title = item.product.title
            detail.fee = item.fee
            detail.quantity = item.quantity
            detail.unit = item.unit
            detail.unitRate = item.unitRate
            detail.discountPer = item.discountPercent
            detail.maliat = item.taX1Percent
            detail.avarez = item.taX2Percent
            ' The discount is applied before both taxes, which are added to the discounted amount.
            ' For example, fee 1000, quantity 2, unitRate 1, discount 0.1 and taxes 0.09 and 0
            ' give 1000*2*1*0.9*1.09 = 1962.
            detail.totalAmount = item.fee * item.quantity * item.unitRate * (1 - item.discountPercent) * (1 + item.taX1Percent + item.taX2Percent)
            invoiceDetailList.Add(detail)
        Next
        Return invoiceDetailList
    End Function

End Class
