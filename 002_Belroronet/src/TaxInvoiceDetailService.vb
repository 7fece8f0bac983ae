''' <summary>
''' The constructor loads the info record for an id from a new TaxInvoiceRepository into infoModel.
''' </summary>
Public Class TaxInvoiceDetailService
    Public infoModel As TaxInvoiceInfoModel
    Public Sub New(id As Integer)
        Dim r As ITaxInvoiceRepository = New TaxInvoiceRepository()
        infoModel = r.GetInfoById(id)
    End Sub
End Class
