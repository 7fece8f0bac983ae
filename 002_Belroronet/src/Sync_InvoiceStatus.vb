' Sends invoice status changes from queued sync rows to the shop API and returns the queue ids
' that went through. Sync filters InvoiceStatus update rows, loads their data in one data-service
' call, pushes each matched record and collects the sent row ids. Option Compare Text makes the
' filters case-insensitive.
Option Compare Text
Imports Belroro.Cls
Imports System.Magazine

Public Class Sync_InvoiceStatus
    Implements ISyncEngine

    Public Event ProgressChanged() Implements ISyncEngine.ProgressChanged
    Public Async Function Sync(dataService As AutoSyncDataService, syncData As List(Of AutoSyncViewModel), api As IEShopApi) As Task(Of List(Of Integer)) Implements ISyncEngine.Sync
        Dim idsTobeRemoved As New List(Of Integer)
        Try


            Dim regLst As List(Of AutoSyncViewModel) = syncData.Where(Function(x) x.EntityName = "InvoiceStatus" And x.ActionTitle = "update").ToList

            Dim InvoiceStatusLst As New List(Of InvoiceStatusModifyViewModel)
            If regLst.Count > 0 Then
                InvoiceStatusLst = dataService.GetInvoiceStatusListForSync(regLst)
            End If

            If regLst.Count > 0 Then
                For Each sendD In regLst

                    ' Only the first record whose InvoiceSerial equals the row's EntityId is sent;
                    ' an unmatched row stays queued.
                    Dim modifiedInvoiceStatus = InvoiceStatusLst.Where(Function(x) x.InvoiceSerial = sendD.EntityId).FirstOrDefault
                    If modifiedInvoiceStatus IsNot Nothing Then
                        Dim res As Boolean = Await api.SetInvoiceStatus(modifiedInvoiceStatus)
                        ' A false result leaves the row queued for a later run.
                        If res = True Then
                            idsTobeRemoved.Add(sendD.Id)
                        End If
                    End If


                    ' Raised once per update row, sent or not.
                    RaiseEvent ProgressChanged()
                Next
            End If
            Return idsTobeRemoved
        Catch ex As Exception
            ' The loop stops here, but ids already sent are still returned below.
            LogService.CreatLog("", False, "Sync_StockGroup1", "Sync", "", "", 0, "", ex.Message, ex.InnerException?.Message, "", "")
        End Try
        Return idsTobeRemoved
    End Function
End Class
