''' <summary>
''' Orders FlexibleDetailContextMenu's candidate default actions so that the highest
''' DefaultActionOrder comes first.
''' </summary>
Public Class DefaultActionSort
    Implements IComparer
    Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements IComparer.Compare
        Return CType(y, FlexibleDetailContextMenu.DefaultActionCls).Order.CompareTo(CType(x, FlexibleDetailContextMenu.DefaultActionCls).Order)
    End Function
End Class
