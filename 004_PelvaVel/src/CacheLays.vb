' Keeps DataTables in the process-wide default MemoryCache, keyed by the text of the name's hash
' code, so GetDataTable and SetDataTable must be given the same name string to reach the same
' entry.
Imports System.Runtime.Caching

Public Class CacheLays
    Public Const GridLay As String = "GridLay"
    Public Const PrintLay As String = "PrintLay"
    Public Const FilterLay As String = "FilterLay"
    Shared cache As MemoryCache = MemoryCache.Default
    Public Shared Function GetDataTable(name As String) As DataTable
        Dim key As String = CStr(name.GetHashCode)
        ' Returns Nothing when the key was never set, was removed, or has passed its 300 minutes.
        Dim cacheData As DataTable = cache.Get(key)
        If Not cacheData Is Nothing Then
            Return cacheData
        End If
        Return Nothing
    End Function
    ''' <summary>
    ''' تغییر تنظیمات
    ''' </summary>
    Public Shared Sub SetDataTable(name As String, data As DataTable)
        Dim key As String = CStr(name.GetHashCode)

        Dim cacheItemPolicy = New CacheItemPolicy()
        ' Absolute expiration: an entry set now drops out 300 minutes (five hours) later, whether
        ' or not it is read.
        cacheItemPolicy.AbsoluteExpiration = DateTimeOffset.Now.AddMinutes(300)

        cache.[Set](key, data, cacheItemPolicy)

    End Sub

    Public Shared Sub Remove(key As String)
        Dim cashKey = key.GetHashCode
        cache.Remove(cashKey)
    End Sub

    Public Shared Sub Clear()
        For Each cacheItem In cache
            cache.Remove(cacheItem.Key)
        Next
    End Sub

End Class
