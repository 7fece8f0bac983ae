Imports System.Windows.Forms
Imports Belroro.net

''' <summary>
''' Forms whose designer reads a list group from their .resx: each list item of theirs goes into
''' Groups(0), so the group must come back whole.
''' </summary>
Public Class FormsTests

    <Fact>
    Public Sub ListManagersTakeItemsIntoTheirResourceGroup()
        For Each Name In {"UserDefineDocManagerFrm", "FiltersManagerForm", "DashboardLayoutManagerForm"}
            ' The forms are Friend to the program.
            Dim Manager = CType(Activator.CreateInstance(GetType(MainForm).Assembly.GetType("Belroro.net." & Name), True), Form)
            Dim List = FindList(Manager)
            Dim Item As New ListViewItem("x") With {.Group = List.Groups(0)}
            List.Items.Add(Item)
            Assert.Same(List.Groups(0), Item.Group)
            Manager.Dispose()
        Next
    End Sub

    Private Shared Function FindList(Parent As Control) As ListView
        For Each C As Control In Parent.Controls
            If TypeOf C Is ListView Then Return C
            Dim Inner = FindList(C)
            If Inner IsNot Nothing Then Return Inner
        Next
        Return Nothing
    End Function
End Class
