' Runs each sync engine in list order against one shared data service, data list and API, and
' gathers the IDs each engine returns. Progress events from the engines are relayed through a
' running counter. Whether the run succeeds or fails, the gathered IDs are deleted at the end and
' a final progress equal to the data list's count is raised.
Imports System.Threading.Tasks
Imports QuaneRel
Imports NLog
Public Class GalnenoAutoSync
    Implements IAutoSync
    Public ReadOnly _syncEngine As List(Of ISyncEngine)
    Public progressPosition As Integer = 0
    Sub New(syncEngine As List(Of ISyncEngine))
        _syncEngine = syncEngine
    End Sub
    Public Property siteName As String = "galneno" Implements IAutoSync.siteName
    ''' <summary>
    ''' Initializers run in declaration order, so siteName is already set when passed here, and
    ''' ListOfData below reads this service's list.
    ''' </summary>
    Public Property dataService As New AutoSyncDataService(siteName) Implements IAutoSync.dataService
    Public Property ListOfData As List(Of AutoSyncViewModel) = dataService.dataList Implements IAutoSync.ListOfData

    Public Property Api As IEShopApi = New EShopApi Implements IAutoSync.Api
    Public Property ListOfDeleteId As New List(Of Integer) Implements IAutoSync.ListOfDeleteId
    Public Event ProgressChanged(position As Integer) Implements IAutoSync.ProgressChanged
    Public Sub ProgressChange() Implements IAutoSync.ProgressChange
        progressPosition += 1
        RaiseEvent ProgressChanged(progressPosition)
    End Sub


    Async Function Sync() As Task(Of Boolean) Implements IAutoSync.Sync
        Try
            For Each engine In _syncEngine
                ' Each engine progress event calls ProgressChange, which adds one to the shared
                ' counter and raises it.
                AddHandler engine.ProgressChanged, AddressOf ProgressChange
                ' Engines are awaited one at a time, so their returned IDs accumulate in run
                ' order.
                ListOfDeleteId.AddRange(Await engine.Sync(dataService, ListOfData, Api))
            Next
            Return True
        Catch ex As Exception
            ' An exception skips any remaining engines, but the IDs gathered so far are still
            ' deleted in Finally.
            Return False
        Finally
            If ListOfDeleteId.Count > 0 Then dataService.DeleteSyncedItems(ListOfDeleteId)
            RaiseEvent ProgressChanged(ListOfData.Count)
        End Try
    End Function
End Class
