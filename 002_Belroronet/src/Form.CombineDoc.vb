''' <summary>
''' Modal dialog that passes a document code, a Shamsi date range and a code range to
''' DocumentCls.CombineDoc when the save button is clicked; each CustomShow opens a new instance,
''' and the Integer overload presets both code bounds to one code and reorders panel tabbing.
''' </summary>
Public Class CombineDocumentForm
    Private Sub SabtBtn_Click(sender As Object, e As EventArgs) Handles SabtBtn.Click
        DocumentCls.CombineDoc(CInt(DocCodeEdit.EditValue), FromDateBox.ShamsiDate, ToDateBox.ShamsiDate, CInt(FromCodeBox.EditValue), CInt(ToCodeBox.EditValue))
    End Sub

    Private Sub LockDocumentForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub

    Public Sub CustomShow()
        Dim frm As New CombineDocumentForm
        frm.CenterToScreen()
        frm.ShowDialog()
    End Sub

    Public Sub CustomShow(DocCode As Integer)
        Dim frm As New CombineDocumentForm
        frm.FromCodeBox.EditValue = DocCode
        frm.ToCodeBox.EditValue = DocCode
        frm.DatePnl.TabIndex = 5
        frm.NoPnl.TabIndex = 6
        frm.CenterToScreen()
        frm.ShowDialog()
    End Sub
End Class
