''' <summary>
''' Wraps an IEShopApi instance that the constructor creates, and forwards discount coupon and
''' invoice cost requests to it, returning each awaited result unchanged. The discount coupon's
''' invoice cost record is identified by CostKey_DiscountCupen, which both reads and writes use.
''' </summary>
Public Class eShopDiscountCoupenService

    Public ReadOnly Property api As IEShopApi
    Public Sub New()
        api = New EShopApi
    End Sub

    Public Async Function GetList() As Task(Of List(Of DiscountCoupenViewModel))
        Dim res = Await api.GetAllDiscountCoupen

        Return res
    End Function

    ''' <summary>
    ''' Cost key shared by GetDiscountCoupenInvoiceCost and AddInvoiceCostOfDiscountCoupen, so the
    ''' record that is saved is the one that is read back.
    ''' </summary>
    Public Const CostKey_DiscountCupen As String = "DISCOUNT_COUPEN"
    Public Async Function GetInvoiceCostList() As Task(Of List(Of InvoiceCostViewModel))
        Dim res = Await api.GetInvoiceCostList

        Return res
    End Function

    Public Async Function AddDiscountCoupen(data As DiscountCoupenViewModel) As Task(Of Boolean)
        Dim res = Await api.AddDiscountCoupen(data)
        Return res
    End Function

    Public Async Function UpdateDiscountCoupen(data As DiscountCoupenViewModel) As Task(Of Boolean)
        Dim res = Await api.UpdateDiscountCoupen(data)
        Return res
    End Function

    Public Async Function GetDiscountCoupenInvoiceCost() As Task(Of InvoiceCostViewModel)
        Dim data = Await api.GetInvoiceCostByCostKey(CostKey_DiscountCupen)
        Return data
    End Function

    Public Async Function AddInvoiceCostOfDiscountCoupen(data As InvoiceCostViewModel) As Task(Of Boolean)

        ' These fields overwrite whatever the caller set, and they change the passed object
        ' itself.
        data.costAmount = 0
        data.costPercent = 0
        data.sign = -1
        data.costKey = CostKey_DiscountCupen

        ' An id of 0 is treated as a new record, so it is added; any other id, such as 5, is
        ' updated.
        If data.id = 0 Then
            Return Await api.AddInvoiceCost(data)
        Else
            Return Await api.UpdateInvoiceCost(data)
        End If
    End Function

End Class
