''' <summary>
''' Connects a local stock database with a remote shop API. One method reads the stock list into a
''' DataTable through a SQL command. The other methods build or forward request objects to the
''' shared API client, await it, and return the section list, gallery list or Boolean result it
''' yields, passing any exception back to the caller. Apart from the single API client created with
''' the instance, no state is kept between calls, so the methods can be called in any order.
''' </summary>
Public Class eShopProductSectionService

    ''' <summary>
    ''' Created once per service instance and never replaced; every async method here sends its
    ''' request through this same client.
    ''' </summary>
    Public ReadOnly Property api As IEShopApi = New EShopApi

    Public Function GetGoodList() As DataTable
        Dim cmd As PelvaVel.MySqlServer.CustomCommand
        ' The LEFT OUTER JOINs keep stock items that have no group 1 or group 2, leaving Group1 or
        ' Group2 null for them. GoodSysCode is selected twice, the copy aliased GoodOperation, so
        ' the table has two columns holding the same code. Rows come back sorted by title.
        cmd = New PelvaVel.MySqlServer.CustomCommand("SELECT StockTbl.GoodSysCode, StockTbl.GoodSysCode as GoodOperation, StockTbl.Title, stockGroup1Tbl.GroupName AS Group1, stockGroup2Tbl.GroupName AS Group2, StockTbl.SalePrice1, StockTbl.SalePrice2, StockTbl.SalePrice3, StockTbl.SalePrice4, StockTbl.SalePrice5
FROM     StockTbl LEFT OUTER JOIN
                  stockGroup2Tbl ON StockTbl.GroupID2 = stockGroup2Tbl.GroupId LEFT OUTER JOIN
                  stockGroup1Tbl ON StockTbl.GroupID1 = stockGroup1Tbl.GroupId
ORDER BY StockTbl.Title")
        Try
            ' The Finally block disposes the command whether Fill returns or throws.
            Return cmd.Fill
        Catch ex As Exception
            Throw ex
        Finally
            cmd.Dispose()
        End Try
    End Function

    Public Async Function GetList() As Task(Of List(Of ProductSectionViewModel))

        Dim lst As List(Of ProductSectionViewModel)
        Try
            ' Returns the API's list unchanged; nothing here filters or sorts it.
            lst = Await api.GetProductSection()
        Catch exception As Exception
            Throw exception
        End Try
        Return lst
    End Function
    Public Async Function GetProductOfSectionList(sectionkey As String) As Task(Of List(Of ProductsOfSectionViewModel))

        Dim lst As List(Of ProductsOfSectionViewModel)
        Try
            ' Besides the section key, the call always passes the fixed arguments 1 and 20,
            ' whatever the caller needs.
            lst = Await api.GetProductOfSection(sectionkey, 1, 20)
        Catch exception As Exception
            Throw exception
        End Try
        Return lst
    End Function

    Public Async Function AddProductToSection(goodSysCode As Integer, sectionKey As String) As Task(Of Boolean)
        Dim res As Boolean
        Dim date1 As AddProductsToSectionViewModel
        Try
            ' The stock code is sent as AccountingId, so adding code 1500 to section key "S1"
            ' sends AccountingId 1500 with SectionKey "S1".
            date1 = New AddProductsToSectionViewModel
            date1.AccountingId = goodSysCode
            date1.SectionKey = sectionKey
            res = Await api.AddProductToSection(date1)
        Catch exception As Exception
            Throw exception
        End Try
        Return res
    End Function

    ''' <summary>
    ''' Unlike adding, removal identifies the product by a string ProductId rather than the integer
    ''' stock code.
    ''' </summary>
    Public Async Function RemoveProductFromSection(productId As String, sectionKey As String) As Task(Of Boolean)
        Dim res As Boolean
        Dim data1 As RemoveProductsFromSectionViewModel
        Try
            data1 = New RemoveProductsFromSectionViewModel
            data1.ProductId = productId
            data1.SectionKey = sectionKey
            res = Await api.RemoveProductFromSection(data1)
        Catch exception As Exception
            Throw exception
        End Try
        Return res
    End Function

    Public Async Function ChangeActiveStatus(goodSysCode As String, status As Boolean) As Task(Of Boolean)
        Dim res As Boolean
        Try
            ' The code arrives as a string here, unlike the integer codes used by the gallery
            ' methods, and the status is forwarded as given.
            res = Await api.GoodChangeActiveStatus(goodSysCode, status)
        Catch exception As Exception
            Throw exception
        End Try
        Return res
    End Function

    Public Async Function CategoryChangeActiveStatus(id As String, status As Boolean) As Task(Of Boolean)
        Dim res As Boolean
        Try
            res = Await api.CategoryChangeActiveStatus(id, status)
        Catch exception As Exception
            Throw exception
        End Try
        Return res
    End Function


    ''' <summary>
    ''' The product gallery is read by the integer stock code, while delete takes a separate integer
    ''' id; add and update pass ready-built request objects through untouched.
    ''' </summary>
    Public Async Function GetImageGallery(goodSysCode As Integer) As Task(Of List(Of ImageGalleryViewModel))
        Dim lst As List(Of ImageGalleryViewModel)
        Try
            lst = Await api.GetGoodGalleryById(goodSysCode)
        Catch exception As Exception
            Throw exception
        End Try
        Return lst
    End Function

    Public Async Function AddImageToGallery(data As AddImageGalleryViewModel) As Task(Of Boolean)
        Dim res As Boolean
        Try
            res = Await api.AddImageToGallery(data)
        Catch exception As Exception
            Throw exception
        End Try
        Return res
    End Function

    Public Async Function RemoveImageFromGallery(id As Integer) As Task(Of Boolean)
        Dim res As Boolean
        Try
            res = Await api.DeleteImageGallery(id)
        Catch exception As Exception
            Throw exception
        End Try
        Return res
    End Function

    Public Async Function UpdateImageFromGallery(data As UpdateImageGalleryViewModel) As Task(Of Boolean)
        Dim res As Boolean
        Try
            res = Await api.UpdateImageGallery(data)
        Catch exception As Exception
            Throw exception
        End Try
        Return res
    End Function


    ''' <summary>
    ''' The category gallery methods mirror the product gallery ones. They read by category id and
    ''' delete by a separate integer id, and their Boolean results are exactly what the API returns.
    ''' </summary>
    Public Async Function GetCategoryGallery(id As Integer) As Task(Of List(Of CategoryGalleryViewModel))
        Dim lst As List(Of CategoryGalleryViewModel)
        Try
            lst = Await api.GetCategoryGalleryById(id)
        Catch exception As Exception
            Throw exception
        End Try
        Return lst
    End Function

    Public Async Function AddCategoryGallery(data As AddCategoryGalleryViewModel) As Task(Of Boolean)
        Dim res As Boolean
        Try
            res = Await api.AddImageToCategoryGallery(data)
        Catch exception As Exception
            Throw exception
        End Try
        Return res
    End Function

    Public Async Function RemoveCategoryGallery(id As Integer) As Task(Of Boolean)
        Dim res As Boolean
        Try
            res = Await api.DeleteCategoryGallery(id)
        Catch exception As Exception
            Throw exception
        End Try
        Return res
    End Function

    Public Async Function UpdateCategoryGallery(data As UpdateCategoryGalleryViewModel) As Task(Of Boolean)
        Dim res As Boolean
        Try
            res = Await api.UpdateImageToCategoryGallery(data)
        Catch exception As Exception
            Throw exception
        End Try
        Return res
    End Function

End Class
