' Sends stock records marked for update to the shop API in batches of 50 and returns the
' sync-queue ids the API confirmed. Sync filters the queue, loads goods through the data service,
' posts each slice with AddGoodRange and raises ProgressChanged once per good sent. Text
' comparison makes the entity and action checks case-insensitive.
Option Compare Text

Imports System.Threading.Tasks

Public Class Sync_StockRange
    Implements ISyncEngine


    Public Event ProgressChanged() Implements ISyncEngine.ProgressChanged

    Async Function Sync(dataService As AutoSyncDataService, syncData As List(Of AutoSyncViewModel), api As IEShopApi) As Task(Of List(Of Integer)) Implements ISyncEngine.Sync
        Dim result_goodIds As List(Of Integer) = New List(Of Integer)

        Try

            Dim add_goods = syncData.Where(Function(x) x.EntityName = "Stock" And x.ActionTitle = "update").ToList
            Dim delete_goods = syncData.Where(Function(x) x.EntityName = "Stock" And x.ActionTitle = "delete").ToList
            Dim goods = New List(Of GoodViewModel)
            If add_goods.Count > 0 Or delete_goods.Count > 0 Then
                ' Goods are loaded for every Stock entry, update or delete, but only the update
                ' count sets how many batches are sent.
                goods = dataService.GetStockListForSync(syncData.Where(Function(x) x.EntityName = "Stock").ToList)
            End If
            If add_goods.Count > 0 Then
                Dim stepNumber = 50
                ' This is the count divided by 50, rounded up: 120 updates give 120 \ 50 + 1 = 3
                ' batches, and 100 give 2.
                Dim doNumber As Integer = IIf(add_goods.Count <= stepNumber, 1, IIf(add_goods.Count Mod stepNumber = 0, add_goods.Count \ stepNumber, add_goods.Count \ stepNumber + 1))
                Dim skipCounter As Integer = 0
                Dim takeCounter As Integer = stepNumber
                For i As Object = 1 To doNumber
                    Dim part = goods.Skip(skipCounter).Take(stepNumber).ToList


                    If part IsNot Nothing Then
                        Dim response_goods = Await api.AddGoodRange(part)
                        For Each item In response_goods
                            ' Each returned entity id is matched to its update entry, and the
                            ' caller receives that entry's Id.
                            result_goodIds.Add(add_goods.Where(Function(w) w.EntityId = item).FirstOrDefault.Id)
                        Next
                    End If

                    For Each item In part
                        RaiseEvent ProgressChanged()
                    Next

                    ' After batch i, the next slice starts at 50 * i.
                    skipCounter = stepNumber * i
                Next

            End If
            Return result_goodIds
        Catch ex As Exception
            LogService.CreatLog("", False, "Sync_StockRange", "Sync", "", "", 0, "", ex.Message, If(ex.InnerException IsNot Nothing, ex.InnerException.Message, ""), "", "")
            ' The error is logged, and ids confirmed before the failure are still returned.
            Return result_goodIds
        End Try
    End Function


End Class
