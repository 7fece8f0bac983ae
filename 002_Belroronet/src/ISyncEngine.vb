''' <summary>
''' Contract for engines that push sync records through an API, returning succeeded Ids and
''' signalling progress.
''' </summary>
Public Interface ISyncEngine
    Event ProgressChanged()

    Function Sync(dataService As AutoSyncDataService, syncData As List(Of AutoSyncViewModel), ByVal api As IEShopApi) As Task(Of List(Of Integer))
End Interface
