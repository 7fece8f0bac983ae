' Takes the invoice-detail update records from the sync list and loads the matching invoice
' details from the data service. It sends each found detail through the API's modify call and
' returns the Ids of the sync records that succeeded. Exceptions are logged and end the loop
' early.
Option Compare Text

Public Class Sync_InvoiceDetail
    Implements ISyncEngine
    Public Async Function Sync(dataService As AutoSyncDataService, syncData As List(Of AutoSyncViewModel), ByVal api As IEShopApi) As Task(Of List(Of Integer)) Implements ISyncEngine.Sync
        Dim syncedList As New List(Of Integer)
        Try
            Dim syncDataUpdate As List(Of AutoSyncViewModel) = syncData.Where(Function(x) x.EntityName = "InvoiceDetail" And x.ActionTitle = "update").ToList

            '---update 
            Dim invoiceDetail As New List(Of InvoiceModifyViewModel)
            If syncDataUpdate.Count > 0 Then
                ' Every InvoiceDetail record is passed here regardless of its action title, not
                ' just the updates.
                invoiceDetail = dataService.GetInvoiceDetailListForSync(syncData.Where(Function(x) x.EntityName = "InvoiceDetail").ToList)
            End If
            If syncDataUpdate.Count > 0 Then
                For Each stock As AutoSyncViewModel In syncDataUpdate
                    ' The record's EntityId is compared with the invoice serial number, and the
                    ' first match wins.
                    Dim data As InvoiceModifyViewModel = invoiceDetail.Where(Function(x) x.InvoiceSerialNo = stock.EntityId).FirstOrDefault
                    If data IsNot Nothing Then
                        Dim succed As Boolean = Await api.InvoiceDetailModify(data)
                        If succed = True Then
                            syncedList.Add(stock.Id)
                        End If
                    End If
                Next
            End If
        Catch ex As Exception
            Call LogService.CreatLog("", False, "Sync_Stock", "Sync", , , , , ex.Message, If(ex.InnerException IsNot Nothing, ex.InnerException.Message, ""))
        End Try
        ' On an exception, the list holds only the Ids completed before it was thrown.
        Return syncedList
    End Function

    Public Event ProgressChanged() Implements ISyncEngine.ProgressChanged
End Class
