' Lets Enter in the invoice serial box act like that box's button, prints the invoice whose serial
' is in the box, and gives the MDI parent this form's ribbon page, named after the form, to merge.
Partial Public Class InventoryForm
    Inherits DevExpress.XtraBars.Ribbon.RibbonForm

    Public Delegate Sub GoodChangedEventHandler()
    Public Delegate Sub GoodChangedNotNullEventHandler()

    Private Sub PrintInvoiceBTN_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) _
        Handles PrintInvoiceBTN.ItemClick

        ' Builds the invoice from the serial now in the box; CInt throws if that value cannot
        ' convert to an integer.
        PrintFactorSystem.PrintFactor(New InvoiceCls(CInt(InvoiceSerialBox.EditValue), 0), False, Nothing)

    End Sub
    Private Sub InvoiceSerialBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles InvoiceSerialBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Sends Enter to the button handler with Nothing for sender and e, so that handler
            ' cannot depend on either.
            InvoiceSerialBox_ButtonClick(Nothing, Nothing)
        End If
    End Sub


    Public Function DefaultRibbonPage() As DevExpress.XtraBars.Ribbon.RibbonPage Implements IMDIChildWithDefaultRibbonPageWhenMerged.DefaultRibbonPage
        ' Sets the caption again on each call, so the merged page shows the form's current title.
        InventoryRP.Text = Me.Text
        Return InventoryRP
    End Function

End Class
