' Keeps lookup repositories, tables, grid info, byte arrays, strings and dates in the process-wide
' MemoryCache.Default under keys made from the decimal text of each name's String.GetHashCode.
' Each setter stores with a fixed absolute expiration, so reading an entry never extends its life,
' and each matching getter casts the stored object back to its type. The public constants are the
' names callers pass in, and Remove and Clear work on the same store.
Imports System.Runtime.Caching

''' <summary>
'''      Writes to memory.
''' </summary>
Public Class Cache
    ''' <summary>
    ''' Names used as cache keys; the methods hash whatever string they receive, so these constants
    ''' are conventions rather than checked values.
    ''' </summary>
    Public Const PersonList As String = "PersonList"
    Public Const VisitorList As String = "VisitorList"
    Public Const DriversList As String = "DriversList"
    Public Const DistributorList As String = "DistributorList"
    Public Const ProjectList As String = "ProjectList"
    Public Const SettlementList As String = "SettlementList"
    Public Const WareHouseList As String = "WareHouseList"
    Public Const CurrencyNameList As String = "CurrencyNameList"
    Public Const StpListParameter As String = "StpListParameter"
    Public Const StpListParameterOutput As String = "StpListParameterOutput"
    Public Const GridInfoRow As String = "GridInfoRow"
    Public Const ListGridInfos As String = "ListGridInfos"
    Public Const GetGridLayoutByID As String = "GetGridLayoutByID"
    Public Const GetPrintLayoutByID As String = "GetPrintLayoutByID"
    Public Const GetCurrencyName As String = "GetCurrencyName"
    Public Const GetCurrencySign As String = "GetCurrencySign"
    Public Const STPListInvoiceDetail As String = "STPListInvoiceDetail"
    Public Const FormLayout As String = "FormLayout"
    Public Const StpListGridLayoutFilter As String = "StpListGridLayoutFilter"
    Public Const STPGetPrintInfoDefault As String = "STPGetPrintInfoDefault"
    Public Const STPListGoodForSellInvoice As String = "STPListGoodForSellInvoice"
    Public Const ServerDate As String = "ServerDate"
    Public Const GoodGridLookUpEditRepository As String = "GoodGridLookUpEditRepository"
    Public Const ListGoodsInStock As String = "ListGoodsInStock"

    ''' <summary>
    ''' MemoryCache.Default is shared by the whole process, so these entries sit in one store with
    ''' those of any other code using the default cache.
    ''' </summary>
    Shared cache As MemoryCache = MemoryCache.Default


    Public Shared Function GetGridLookUpRepository(name As String) As DevExpress.XtraEditors.Repository.RepositoryItemGridLookUpEdit
        ' A setter and getter called with the same name build the same key; a missing or expired
        ' entry returns Nothing, and DirectCast throws InvalidCastException if the key holds
        ' another type.
        Dim key = name.GetHashCode.ToString()
        Dim result As DevExpress.XtraEditors.Repository.RepositoryItemGridLookUpEdit = DirectCast(cache.Get(key), DevExpress.XtraEditors.Repository.RepositoryItemGridLookUpEdit)

        If result IsNot Nothing Then
            Return result
        Else
            Return Nothing
        End If
    End Function


    Public Shared Sub SetGridLookUpRepository(name As String, data As DevExpress.XtraEditors.Repository.RepositoryItemGridLookUpEdit)
        ' A Nothing value is ignored, leaving any existing entry under that name in place; stored
        ' items expire 300 minutes after this call.
        If data IsNot Nothing Then
            Dim key = name.GetHashCode.ToString()
            Dim cachePolicy As New CacheItemPolicy()
            cachePolicy.AbsoluteExpiration = DateTimeOffset.Now.AddMinutes(300)
            cache.Set(key, data, cachePolicy)
        End If
    End Sub


    Public Shared Function GetDataTable(name As String) As DataTable
        Dim key = name.GetHashCode.ToString()
        Dim result As DataTable = DirectCast(cache.Get(key), DataTable)

        If result IsNot Nothing Then
            Return result
        Else
            Return Nothing
        End If
    End Function


    Public Shared Sub SetDataTable(name As String, data As DataTable)
        If data IsNot Nothing Then
            Dim key = name.GetHashCode.ToString()
            Dim cachePolicy As New CacheItemPolicy()
            cachePolicy.AbsoluteExpiration = DateTimeOffset.Now.AddMinutes(300)
            cache.Set(key, data, cachePolicy)
        End If
    End Sub

    Public Shared Function GetGridInfo(id As String) As GridInfoViewModel
        ' The id is prefixed with GridInfoRow, so id 5 is stored under the hash of GridInfoRow5
        ' rather than of 5.
        Dim key = (GridInfoRow + id).GetHashCode.ToString()
        Dim result As GridInfoViewModel = DirectCast(cache.Get(key), GridInfoViewModel)

        If result IsNot Nothing Then
            Return result
        Else
            Return Nothing
        End If
    End Function


    Public Shared Sub SetGridInfo(id As String, data As GridInfoViewModel)
        If data IsNot Nothing Then
            Dim key = (GridInfoRow + id).GetHashCode.ToString()
            Dim cachePolicy As New CacheItemPolicy()
            ' Grid info and byte arrays expire after 120 minutes, against 300 for repositories,
            ' tables and strings and 60 for dates.
            cachePolicy.AbsoluteExpiration = DateTimeOffset.Now.AddMinutes(120)
            cache.Set(key, data, cachePolicy)
        End If
    End Sub

    Public Shared Function GetByte(key As String) As Byte()
        Dim k = key.GetHashCode.ToString()
        Dim result As Byte() = DirectCast(cache.Get(k), Byte())

        If result IsNot Nothing Then
            Return result
        Else
            Return Nothing
        End If
    End Function


    Public Shared Sub SetByte(key As String, data As Byte())
        If data IsNot Nothing Then
            Dim k = key.GetHashCode.ToString()
            Dim cachePolicy As New CacheItemPolicy()
            cachePolicy.AbsoluteExpiration = DateTimeOffset.Now.AddMinutes(120)
            cache.Set(k, data, cachePolicy)
        End If
    End Sub

    Public Shared Function GetString(key As String) As String
        Dim k = key.GetHashCode.ToString()
        ' CStr returns Nothing for a missing entry and converts a stored value of another
        ' convertible type instead of failing.
        Dim result As String = CStr(cache.Get(k))

        If result IsNot Nothing Then
            Return result
        Else
            Return Nothing
        End If
    End Function


    Public Shared Sub SetString(key As String, data As String)
        If data IsNot Nothing Then
            Dim k = key.GetHashCode.ToString()
            Dim cachePolicy As New CacheItemPolicy()
            cachePolicy.AbsoluteExpiration = DateTimeOffset.Now.AddMinutes(300)
            cache.Set(k, data, cachePolicy)
        End If
    End Sub

    Public Shared Function GetDate(key As String) As Date
        Dim k = key.GetHashCode.ToString()
        ' CDate of a missing or expired entry yields Date.MinValue, so callers cannot tell a miss
        ' from that stored value.
        Dim result As Date = CDate(cache.Get(k))

        Return result
    End Function


    Public Shared Sub SetDate(key As String, data As Date)
        ' Date is a value type, so unlike the other setters there is no Nothing check and every
        ' call stores an entry.
        Dim k = key.GetHashCode.ToString()
        Dim cachePolicy As New CacheItemPolicy()
        cachePolicy.AbsoluteExpiration = DateTimeOffset.Now.AddMinutes(60)
        cache.Set(k, data, cachePolicy)
    End Sub


    Public Shared Sub Remove(key As String)
        ' Applies the same hash, so pass the original name, not a key read back from the cache.
        Dim k = key.GetHashCode.ToString()
        cache.Remove(k)
    End Sub


    Public Shared Sub Clear()
        ' Walks every entry of the default cache and removes it by its stored key, which is
        ' already hashed text, so it goes straight to cache.Remove rather than through Remove.
        For Each element As Object In cache

            Dim key As String = element.Key

            cache.Remove(key)
        Next
    End Sub
End Class
