' Holds good data and reads goods by system code. GetGoodListByIds joins the given ids into an IN
' clause and fills a result through CustomCommand. It maps each row to a GoodModel with only the
' code, title and first unit set, and the other properties keep their defaults.
' GoodInfoForValaidationModel carries a good's remain, variant and pricing fields. Its
' MaxSalePrice returns the highest of the sale prices that the policy checks allow.
Imports PelvaVel.MySqlServer

Public Class GoodModel
    Public Property goodSysCode As Integer
    Public Property title As String
    Public Property firstUnit As String
    Public Property secondUnit As String
    Public Property unitRate As Decimal
    Public Property barcode As String
    Public Property code As String
    Public Property salePrice1 As Decimal

End Class
Public Class GoodInfoForValaidationModel
    Public GoodSysCode As Integer
    Public Remain As Double
    Public Color As Integer
    Public Size As Integer
    Public SerialNo As String
    Public WareHouse As Integer
    Public DateExpire As String
    Public SalePrice1 As Decimal
    Public SalePrice2 As Decimal
    Public SalePrice3 As Decimal
    Public SalePrice4 As Decimal
    Public SalePrice5 As Decimal
    Public UnitRate As Single
    Public FstUnit As String
    Public SecUnit As String
    Public DiscountPer As Double
    Public MaxQTY As Double
    ''' <summary>
    ''' Recomputed on every read: each of the five prices joins the list only if its CheckPolicy
    ''' call returns True. DefaultIfEmpty(0D) makes Max return 0 instead of throwing when no price
    ''' is allowed. Example: with only prices 1 and 3 allowed, at 100 and 250, the result is 250.
    ''' </summary>
    Public ReadOnly Property MaxSalePrice As Decimal
        Get
            Dim allSalePrice As New List(Of Decimal)

            If (PublicTools.CheckPolicy(Belroro.net.UsermanagerCls.PolicyEnum.Anbar_Access_SalePrice1, True)) Then
                allSalePrice.Add(Me.SalePrice1)

            End If
            If (PublicTools.CheckPolicy(Belroro.net.UsermanagerCls.PolicyEnum.Anbar_Access_SalePrice2, True)) Then
                allSalePrice.Add(Me.SalePrice2)

            End If
            If (PublicTools.CheckPolicy(Belroro.net.UsermanagerCls.PolicyEnum.Anbar_Access_SalePrice3, True)) Then
                allSalePrice.Add(Me.SalePrice3)

            End If
            If (PublicTools.CheckPolicy(Belroro.net.UsermanagerCls.PolicyEnum.Anbar_Access_SalePrice4, True)) Then
                allSalePrice.Add(Me.SalePrice4)

            End If
            If (PublicTools.CheckPolicy(Belroro.net.UsermanagerCls.PolicyEnum.Anbar_Access_SalePrice5, True)) Then
                allSalePrice.Add(Me.SalePrice5)

            End If


            Return PelvaVel.myTools.DataTools.NullFilter(allSalePrice.DefaultIfEmpty(0D).Max(), 0)

        End Get
    End Property
    Public BuyLastFee As Decimal
    Public LastFeeNoCost As Decimal
    Public [Type] As Integer
    Public NotReturn As Boolean
End Class

Public Class GoodService
    Public Shared Function GetGoodListByIds(ParamArray goodIds As Int32()) As List(Of GoodModel)
        Dim ls As New List(Of GoodModel)
        Dim cmd As New CustomCommand("SELECT GoodSysCode, Title, FstUnit FROM StockTbl WHERE GoodSysCode IN (" + String.Join(",", goodIds) + ")", Nothing, CommandType.Text, Nothing, False, False, 0)

        Try
            ' Results keep the order the query returns, not the order of goodIds, and a repeated
            ' id still yields one row. Title and FstUnit must not be null, because a DBNull cannot
            ' convert to String.
            For Each row As DataRow In cmd.Fill().Rows
                ls.Add(New GoodModel() With {
                       .goodSysCode = row("GoodSysCode"),
                       .title = row("Title"),
                       .firstUnit = row("FstUnit")
                       })
            Next
            Return ls
        Catch ex As Exception
            Throw ex
        Finally
            cmd.Dispose()
        End Try
    End Function
End Class
