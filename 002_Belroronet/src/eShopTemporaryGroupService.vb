''' <summary>
''' Wraps the e-shop API's temporary-group operations, with one method for each: fetching one group
''' or the list, listing a group's goods, adding, updating, deleting, activating and deactivating a
''' group, and adding or removing goods. Each method forwards to the shared api instance and returns
''' its result. Where needed, it first builds a request model from its parameters. Caught exceptions
''' are thrown again, so failures reach the caller. The methods keep no state besides api, and no
''' call order is required.
''' </summary>
Public Class eShopTemporaryGroupService

    ''' <summary>
    ''' Created once per service instance and shared by every method.
    ''' </summary>
    Public ReadOnly Property api As IEShopApi = New EShopApi

    Public Async Function GetById(id As Integer) As Task(Of TemporaryGroupViewModel)
        Try
            Dim x = Await api.GetTemporaryGroup(id)

            Dim convert As New Convertors
            ' Only GetById swaps the cover image link for Base64 data; GetList returns its items
            ' as the API gave them.
            x.CoverImage = Await convert.ConvertImageLinkToBase64String(x.CoverImage)

            Return x
        Catch ex As Exception
            ' The exception is thrown again, so the caller still sees the failure.
            Throw ex
        End Try
    End Function
    Public Async Function GetList() As Task(Of List(Of TemporaryGroupViewModel))
        Try
            Return Await api.GetTemporaryGroupList
        Catch ex As Exception
            Throw ex
        End Try

    End Function
    Public Async Function GetGoodsOfTempGroupList(tempGroupId As Integer) As Task(Of List(Of GoodOfTempGroupViewModel))

        Try
            Return Await api.GetGoodListOfTemporaryGroup(tempGroupId)
        Catch ex As Exception
            Throw ex
        End Try

    End Function

    Public Async Function Delete(id As Integer) As Task(Of Boolean)

        Try
            Return Await api.RemoveTemporaryGroup(id)
        Catch ex As Exception
            Throw ex
        End Try

    End Function
    Public Async Function Add(data As TemporaryGroupViewModel) As Task(Of Boolean)
        Try
            Return Await api.AddTemporaryGroup(data)
        Catch ex As Exception
            Throw ex
        End Try

    End Function
    Public Async Function Update(data As TemporaryGroupViewModel) As Task(Of Boolean)
        Try
            Return Await api.ModifyTemporaryGroup(data)
        Catch ex As Exception
            Throw ex
        End Try

    End Function

    Public Async Function Active(id As Integer) As Task(Of Boolean)
        Try
            ' Active and DeActive use the same endpoint and differ only in the IsActive flag.
            Return Await api.TemporaryGroupChangeActiveStatus(New TemporaryGroupChangeStatusViewModel With {
            .TemporaryGroupId = id,
            .IsActive = True
            })
        Catch ex As Exception
            Throw ex
        End Try

    End Function

    Friend Async Function DeleteGood(goodId As String, tempGroupId As Integer) As Task(Of Boolean)

        Try
            Dim obj = New RemoveGoodFromTempGroupViewModel
            obj.TemporaryGroupId = tempGroupId
            ' Removal identifies the good by a string ProductId, while AddGood uses an integer
            ' AccountingId.
            obj.ProductId = goodId

            Return Await api.RemoveGoodFromTemporaryGroup(obj)
        Catch ex As Exception
            Throw ex
        End Try

    End Function

    Public Async Function DeActive(id As Integer) As Task(Of Boolean)

        Try
            Return Await api.TemporaryGroupChangeActiveStatus(New TemporaryGroupChangeStatusViewModel With {
            .TemporaryGroupId = id,
            .IsActive = False
            })
        Catch ex As Exception
            Throw ex
        End Try

    End Function

    Friend Async Function AddGood(goodSysCode As Integer, tempGroupId As Integer, discountPer As Double) As Task(Of Boolean)

        Try
            Dim added = New AddGoodToTempGroupViewModel
            added.TemporaryGroupId = tempGroupId
            added.AccountingId = goodSysCode
            ' The discount is passed through with no range check here.
            added.DiscountRate = discountPer

            Return Await api.AddGoodToTemporaryGroup(added)
        Catch ex As Exception
            Throw ex
        End Try

    End Function
End Class
