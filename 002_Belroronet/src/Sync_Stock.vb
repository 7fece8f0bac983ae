' Two sync engines push queued accounting changes to an e-shop API and return the queue Ids that
' succeeded. Each engine filters the batch by entity name and action, loads source data from the
' data service, and calls the API once per record. An exception is logged and ends the run early,
' but Ids already collected are still returned. Option Compare Text makes the name and action
' matches case-insensitive.
Option Compare Text

Public Class Sync_Stock
    Implements ISyncEngine

    Public Event ProgressChanged() Implements ISyncEngine.ProgressChanged

    Public Async Function Sync(dataService As AutoSyncDataService, syncData As List(Of AutoSyncViewModel), api As IEShopApi) As Task(Of List(Of Integer)) Implements ISyncEngine.Sync
        Dim ResultIdList As New List(Of Integer)
        Try
            Dim updateGoods = syncData.Where(Function(x) x.EntityName = "Stock" And x.ActionTitle = "update").ToList
            Dim deleteGoods = syncData.Where(Function(x) x.EntityName = "Stock" And x.ActionTitle = "delete").ToList

            Dim goods As New List(Of GoodViewModel)
            If updateGoods.Count > 0 Or deleteGoods.Count > 0 Then
                ' Stock data is queried only when at least one Stock update or delete is queued,
                ' so an empty batch makes no data call.
                goods = dataService.GetStockListForSync(syncData.Where(Function(x) x.EntityName = "Stock").ToList)
            End If

            For Each item In deleteGoods
                ' The API is keyed by EntityId, while the queue record's own Id is what gets
                ' reported back.
                Dim Result = Await api.RemoveGood(item.EntityId)
                If Result Then
                    ResultIdList.Add(item.Id)
                End If
            Next
        Catch ex As Exception
            ' If the third of five deletes throws, any successes among the first two are still
            ' returned.
            LogService.CreatLog("", False, "Sync_Stock", "Sync", "", "", 0, "", ex.Message, If(ex.InnerException Is Nothing, "", ex.InnerException.Message), "", "")
        End Try
        Return ResultIdList
    End Function
End Class

Public Class Sync_StockGroup1
    Implements ISyncEngine

    Public Event ProgressChanged() Implements ISyncEngine.ProgressChanged

    Public Async Function Sync(dataService As AutoSyncDataService, syncData As List(Of AutoSyncViewModel), api As IEShopApi) As Task(Of List(Of Integer)) Implements ISyncEngine.Sync
        Dim ResultIdList As New List(Of Integer)
        Try
            Dim updateGood = syncData.Where(Function(x) x.EntityName = "StockGroup1" And x.ActionTitle = "update").ToList
            Dim deleteGood = syncData.Where(Function(x) x.EntityName = "StockGroup1" And x.ActionTitle = "delete").ToList
            Dim goods As New List(Of GoodGroupViewModel)
            If updateGood.Count > 0 Or deleteGood.Count > 0 Then
                goods = dataService.GetStockGroup1List
            End If

            For Each item In updateGood
                ' The group is matched by AccountingId. If none is found, the record is skipped
                ' without an Id. If there are duplicates, the first one is sent.
                Dim _good = goods.Where(Function(x) x.AccountingId = item.EntityId).FirstOrDefault
                If _good IsNot Nothing Then
                    Dim Result = Await api.AddGoodGroup1(_good)
                    If Result Then
                        ResultIdList.Add(item.Id)
                    End If
                End If
                ' This fires once per update record, whether or not it was sent or succeeded.
                RaiseEvent ProgressChanged()
            Next
        Catch ex As Exception
            LogService.CreatLog("", False, "Sync_StockGroup1", "Sync", "", "", 0, "", ex.Message, If(ex.InnerException Is Nothing, "", ex.InnerException.Message), "", "")
        End Try
        Return ResultIdList
    End Function
End Class
