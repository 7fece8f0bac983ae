' Picks the goods-image update records from the incoming sync list and loads the local image list
' once if any image records exist. It then sends each matching image through the API and collects
' the Ids of records the API reports as successful. Any exception is logged and ends the pass.
Option Compare Text

Public Class Sync_GoodImage
    Implements ISyncEngine
    Public Async Function Sync(dataService As AutoSyncDataService, syncData As List(Of AutoSyncViewModel), ByVal api As IEShopApi) As Task(Of List(Of Integer)) Implements ISyncEngine.Sync
        Dim syncedList As New List(Of Integer)
        Try
            ' Option Compare Text makes these string comparisons case-insensitive, so "Update"
            ' also matches.
            Dim imageSyncDataUpdate As List(Of AutoSyncViewModel) = syncData.Where(Function(x) x.EntityName = "GoodsImage" And x.ActionTitle = "update").ToList
            Dim imageSyncDataDelete As List(Of AutoSyncViewModel) = syncData.Where(Function(x) x.EntityName = "GoodsImage" And x.ActionTitle = "delete").ToList

            Dim dataList As List(Of GoodsImageViewModel) = New List(Of GoodsImageViewModel)
            If imageSyncDataUpdate.Count > 0 Or imageSyncDataDelete.Count > 0 Then
                dataList = dataService.GetGoodsImageList()
            End If

            '---update 
            If imageSyncDataUpdate.Count > 0 Then
                For Each gImg As AutoSyncViewModel In imageSyncDataUpdate
                    ' Images are matched by ImageAlt holding the entity Id as text, so EntityId 42
                    ' matches ImageAlt "42"; only the first match is sent.
                    Dim goodImage As GoodsImageViewModel = dataList.Where(Function(x) x.ImageAlt = gImg.EntityId.ToString).FirstOrDefault
                    If goodImage IsNot Nothing Then
                        Dim succed As Boolean = Await api.AddGoodImage(goodImage)
                        If succed = True Then
                            syncedList.Add(gImg.Id)
                        End If
                    End If

                    ' Fires once per update record, whether or not an image was found or the call
                    ' succeeded.
                    RaiseEvent ProgressChanged()
                Next
            End If

        Catch ex As Exception
            Call LogService.CreatLog("", False, "Sync_GoodImage", "Sync", , , , , ex.Message, If(ex.InnerException IsNot Nothing, ex.InnerException.Message, ""))
        End Try
        ' After an exception, only the Ids synced before the failure are returned.
        Return syncedList
    End Function

    Public Event ProgressChanged() Implements ISyncEngine.ProgressChanged
End Class
