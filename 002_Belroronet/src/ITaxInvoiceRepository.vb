Imports PelvaVel.MySqlServer

''' <summary>
''' Reads and writes tax invoices; TaxInvoiceRepository implements it.
''' </summary>
Public Interface ITaxInvoiceRepository
    ''' <summary>
    ''' Single lookups take an id, an invoice UID or a tax id and return one TaxInvoiceModel. The
    ''' Range variants below take lists of ids, UIDs or invoice serials and return lists.
    ''' </summary>
    Function GetById(id As Object) As TaxInvoiceModel
    Function GetByInvoiceUID(invoiceUid As String) As TaxInvoiceModel
    Function GetByTaxId(taxId As String) As TaxInvoiceModel
    Function GetRangeById(listOfId As List(Of Integer)) As List(Of TaxInvoiceModel)
    Function GetRangeByInvoiceUid(listOfUid As List(Of String)) As List(Of TaxInvoiceModel)
    Function GetRangeByInvoiceSerial(listOfInvoiceSerial As List(Of Integer)) As List(Of TaxInvoiceModel)
    Function GetLastTaxId(invoiceSerial As Integer) As String
    Function GetInvoiceDetail(listOfInvoiceSerial As List(Of Integer)) As List(Of TaxInvoiceDetailModel)
    Function GetInfoById(id As Object) As TaxInvoiceInfoModel
    ''' <summary>
    ''' Create returns an Integer and Update a Boolean. Both accept an optional CustomCommand, which
    ''' is Nothing when the caller passes none.
    ''' </summary>
    Function Create(invoice As TaxInvoiceModel, Optional currentCmd As CustomCommand = Nothing) As Integer
    Function Update(invoice As TaxInvoiceModel, Optional currentCmd As CustomCommand = Nothing) As Boolean
    Function UpdateRange(invoices As List(Of TaxInvoiceModel)) As Boolean
    Function Delete(id As Integer) As Boolean
    Function DeleteInvoiceDoc(invoiceUid As String) As Boolean
    ''' <summary>
    ''' These methods take whole DataTables or model lists and return a single Boolean for the
    ''' batch.
    ''' </summary>
    Function UpdateRefrencesNo(dtRefModel As DataTable) As Boolean
    Function InsertErrors(dt As DataTable) As Boolean
    Function UpdateStatus(invoices As List(Of TaxInvoiceModel)) As Boolean
End Interface
