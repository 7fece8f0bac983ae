Imports System.Reflection
Imports Belroro.net

''' <summary>
''' Goods, stock and warehouse jobs of Belroronet.
''' </summary>
Public Class GoodsTests

    Private Shared Function DesignerMember(Owner As Object, Name As String) As Object
        Return Owner.GetType().GetProperty(Name, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(Owner)
    End Function

    ''' <summary>
    ''' Serial numbers of a good's rows (SerialNoForm, as its CustomShow prepares it): the form
    ''' counts up to the last filled row and hands back only the filled serials, in order.
    ''' </summary>
    <Fact>
    Public Sub SerialNoFormKeepsOnlyEnteredSerialsInOrder()
        Using F As New SerialNoForm
            Dim View As Object = DesignerMember(F, "GridView1")
            Dim Serials As New DataTable
            Serials.Columns.Add("Serial", GetType(String))
            View.Columns(0).FieldName = "Serial"
            DesignerMember(F, "GridControl1").DataSource = Serials
            F.MakeGridRows(5)
            Assert.True(F.IsGridEmpty())

            View.SetRowCellValue(0, "Serial", "SN-1")
            View.SetRowCellValue(2, "Serial", "SN-3")
            Assert.False(F.IsGridEmpty())
            Assert.Equal(3, F.NoOfNotEmptyRow())

            F.RemoveAllEmptyRow()
            Assert.Equal({"SN-1", "SN-3"}, Serials.Rows.Cast(Of DataRow).Select(Function(R) CStr(R("Serial"))).ToArray())
        End Using
    End Sub
End Class
