' Pushes accounting codes for changed people to the shop API and returns the queue ids whose push
' succeeded. Sync splits Person rows by action and loads user data for all of them in one call. It
' then sends the matching user for each update row. Delete rows only decide whether that load
' runs.
Option Compare Text
Imports Belroro.Cls
Imports System.Magazine

Public Class Sync_Person
    Implements ISyncEngine

    Public Event ProgressChanged() Implements ISyncEngine.ProgressChanged
    Public Async Function Sync(dataService As AutoSyncDataService, syncData As List(Of AutoSyncViewModel), api As IEShopApi) As Task(Of List(Of Integer)) Implements ISyncEngine.Sync
        Dim idsTobeRemoved As New List(Of Integer)
        Try


            Dim regLst As List(Of AutoSyncViewModel) = syncData.Where(Function(x) x.EntityName = "Person" And x.ActionTitle = "update").ToList
            Dim delLst As List(Of AutoSyncViewModel) = syncData.Where(Function(x) x.EntityName = "Person" And x.ActionTitle = "delete").ToList
            Dim userLst As New List(Of UserModifyViewModel)
            If regLst.Count > 0 Or delLst.Count > 0 Then
                ' The lookup gets every Person row, delete rows included, not just regLst.
                userLst = dataService.GetPersonListForSync(syncData.Where(Function(x) x.EntityName = "Person").ToList)
            End If

            If regLst.Count > 0 Then
                For Each sendD In regLst

                    ' Rows are matched on AccountingId against EntityId. Only the first match is
                    ' used, and a row with no match stays queued.
                    Dim modifiedUser = userLst.Where(Function(x) x.AccountingId = sendD.EntityId).FirstOrDefault
                    If modifiedUser IsNot Nothing Then
                        Dim res As Boolean = Await api.SetAccountingCodeForUser(modifiedUser)
                        ' Only confirmed pushes are returned for removal. A false result keeps the
                        ' row for the next run.
                        If res = True Then
                            idsTobeRemoved.Add(sendD.Id)
                        End If
                    End If


                Next
            End If
            Return idsTobeRemoved
        Catch ex As Exception
            ' After an exception, the ids collected so far are still returned below.
            LogService.CreatLog("", False, "Sync_Stock", "Sync", "", "", 0, "", ex.Message, ex.InnerException?.Message, "", "")
        End Try
        Return idsTobeRemoved
    End Function
End Class
