''' <summary>
''' The warehouse list, edited in place like the group lists.
''' </summary>
Public Class WareHouseListForm
    Inherits GroupsForm

    Private Sub New()
        MyBase.New("Warehouses", {"STPListWareHouse"}, {New SqlClient.SqlParameter("@GoodSysCode", 0)})
    End Sub

    Public Shared Sub CustomShow()
        Try
            Using F As New WareHouseListForm
                F.ShowDialog()
            End Using
            ' Later lists read the warehouses again.
            GoodCls.WareHouseList(0, True)
        Catch ex As Exception
            MyMsg.MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod(), ""))
        End Try
    End Sub
End Class
