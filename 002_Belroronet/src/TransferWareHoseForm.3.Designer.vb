Partial Class TransferWareHoseForm
    Inherits DevExpress.XtraEditors.XtraForm


End Class
