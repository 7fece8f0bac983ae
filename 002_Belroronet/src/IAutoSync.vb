''' <summary>
''' One automatic sync run with the online shop: the queue read for a site, the engines that send
''' it, and the ids of the entries to delete from the queue once they are sent.
''' </summary>
Public Interface IAutoSync
    Property siteName As String
    Property dataService As AutoSyncDataService
    Property ListOfData As List(Of AutoSyncViewModel)
    Property Api As IEShopApi
    Property ListOfDeleteId As List(Of Integer)
    Event ProgressChanged(position As Integer)
    Sub ProgressChange()
    Function Sync() As Task(Of Boolean)
End Interface
