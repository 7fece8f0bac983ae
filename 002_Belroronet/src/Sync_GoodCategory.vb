' Pushes queued goods-category changes to the shop API and reports which queue entries went
' through. Update entries look up the local category and optional image by accounting id, add the
' category, then upload the image if it has data. Delete entries send only the entity id.
' ProgressChanged fires once per processed entry. An exception stops the run and is logged, and
' the ids collected so far are still returned.
Option Compare Text
Imports System.Data.SqlClient
Imports System.Threading.Tasks
Imports Belroro.net.EShopApi
Public Class Sync_GoodCategory
    Implements ISyncEngine


    Public Event ProgressChanged() Implements ISyncEngine.ProgressChanged
    ''' <summary>
    ''' Returns the Id of each sync entry that succeeded. Entries for other entity names are
    ''' ignored.
    ''' </summary>
    Public Async Function Sync(dataService As AutoSyncDataService, syncData As List(Of AutoSyncViewModel), api As IEShopApi) As Task(Of List(Of Integer)) Implements ISyncEngine.Sync
        Dim resualt As New List(Of Integer)
        Try
            ' Option Compare Text makes these string matches case-insensitive, so "Update" also
            ' matches.
            Dim updateData = syncData.Where(Function(x) x.EntityName = "GoodsCategory" And x.ActionTitle = "update").ToList
            Dim removeData = syncData.Where(Function(x) x.EntityName = "GoodsCategory" And x.ActionTitle = "delete").ToList

            Dim categorys As New List(Of CategoryViewModel)
            Dim categoryImages As New List(Of CategoryImageViewModel)
            ' The category list is loaded only when there is work, and images only for updates.
            If updateData.Count > 0 Or removeData.Count > 0 Then
                categorys = dataService.GetGoodsCategoryList
            End If
            If updateData.Count > 0 Then
                categoryImages = dataService.GetGoodsCategoryImageList
            End If
            If updateData.Count > 0 Then
                For Each item In updateData
                    Dim category = categorys.Where(Function(x) x.AccountingId = item.EntityId).FirstOrDefault
                    ' An entry with no matching category is left out of the result, but progress
                    ' is still raised.
                    If category IsNot Nothing Then
                        Dim categoryImage = categoryImages.Where(Function(x) x.AccountingId = item.EntityId).FirstOrDefault
                        Dim apiResualt = Await api.AddCategory(category)
                        ' An entry succeeds if the category add succeeds and there is no image,
                        ' the image is empty, or the image upload also succeeds. A failed image
                        ' upload drops the entry even though the category was added.
                        If apiResualt = True Then
                            If categoryImage IsNot Nothing Then
                                If categoryImage.ImageBase64 <> "" Then
                                    Dim apiResualt2 = Await api.AddCategoryImage(categoryImage)
                                    If apiResualt2 = True Then
                                        resualt.Add(item.Id)
                                    End If
                                Else
                                    resualt.Add(item.Id)
                                End If
                            Else
                                resualt.Add(item.Id)
                            End If
                        End If
                    End If
                    RaiseEvent ProgressChanged()
                Next
            End If
            If removeData.Count > 0 Then
                For Each item In removeData
                    Dim apiResualt = Await api.RemoveCategory(item.EntityId)
                    If apiResualt = True Then
                        resualt.Add(item.Id)
                    End If
                    RaiseEvent ProgressChanged()
                Next
            End If


            Return resualt

        Catch ex As Exception
            ' Entries processed before the failure keep their ids. The failing entry and all later
            ' ones are omitted.
            LogService.CreatLog("", False, "Sync_GoodCategory", "Sync", "", "", 0, "", ex.Message, If(ex.InnerException IsNot Nothing, ex.InnerException.Message, ""), "", "")
            Return resualt
        End Try
    End Function

End Class
