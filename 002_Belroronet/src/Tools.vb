''' <summary>
''' Shared helper that flips an amount status between in and out.
''' </summary>
Public Class Tools
    Public Shared Function NotStatus(AmountStatus As DocRowCls.AmountStatusEnum) As DocRowCls.AmountStatusEnum
        ' Any value other than AmountIn yields AmountIn.
        Return If(AmountStatus = DocRowCls.AmountStatusEnum.AmountIn, DocRowCls.AmountStatusEnum.AmountOut, DocRowCls.AmountStatusEnum.AmountIn)
    End Function
End Class
