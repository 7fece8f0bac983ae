' Sends updated third-level-two stock groups, here StockGroup2, from the local data service to the
' shop API and returns the Ids of the sync records that went through. Sync picks this entity's
' queued records, loads the group list once, and then calls api.AddGoodGroup2 for each record in
' turn, raising ProgressChanged after each attempt.
Option Compare Text

Imports System.ServiceModel

Public Class Sync_StockGroup2
    Implements ISyncEngine

    Public Event ProgressChanged() Implements ISyncEngine.ProgressChanged

    Public Async Function Sync(dataService As AutoSyncDataService, syncData As List(Of AutoSyncViewModel), api As IEShopApi) As Task(Of List(Of Integer)) Implements ISyncEngine.Sync
        Dim SucessSysIds As New List(Of Integer)
        Try
            ' Option Compare Text makes these comparisons case-insensitive, so "Update" also
            ' matches.
            Dim Editsyncdata = syncData.Where(Function(x) x.EntityName = "StockGroup2" And x.ActionTitle = "update").ToList
            Dim Deletesyncdata = syncData.Where(Function(x) x.EntityName = "StockGroup2" And x.ActionTitle = "delete").ToList
            Dim StockGroup2s As New List(Of GoodGroupViewModel)
            If Editsyncdata.Count > 0 Or Deletesyncdata.Count > 0 Then
                ' The list is loaded once per batch, and each record then looks up its group in
                ' memory.
                StockGroup2s = dataService.GetStockGroup2List()
            End If
            If Editsyncdata.Count > 0 Then
                For Each item In Editsyncdata
                    'get items
                    Dim StockGroup2 = StockGroup2s.Where(Function(x) x.AccountingId = item.EntityId).FirstOrDefault
                    ' If no group has this AccountingId, the record is skipped with no progress
                    ' event and is left out of the result.
                    If StockGroup2 Is Nothing Then Continue For
                    'set item
                    Dim SetItemResult As Boolean = Await api.AddGoodGroup2(StockGroup2)
                    If SetItemResult Then
                        ' Only a True result adds the record's Id; a False result still raises the
                        ' progress event below.
                        SucessSysIds.Add(item.Id)
                        'trigger ui update event
                    End If
                    RaiseEvent ProgressChanged()
                Next
            End If


        Catch ex As Exception
            ' An exception ends the loop, is logged, and the Ids gathered so far are still
            ' returned.
            LogService.CreatLog("", False,
                               "Sync_StockGroup2",
                               "Sync",
                                                                       "",
               "",
               0,
               "",
               ex.Message,
               If(ex.InnerException Is Nothing, "", ex.InnerException.Message),
               "",
               "")
        End Try
        Return SucessSysIds
    End Function

End Class
