Imports System.Runtime.Serialization

''' <summary>
''' The list group that UserDefineDocManagerFrm, FiltersManagerForm and DashboardLayoutManagerForm
''' read from their .resx. Mono rebuilds a serialized ListViewGroup without its item list, so
''' adding it to a ListView fails; the .resx holds this instead, and reading it back hands over a
''' ListViewGroup made by its own constructor.
''' </summary>
<Serializable>
Friend Class ListViewGroupResource
    Implements IObjectReference

    Private Header As String
    Private Name As String

    Public Function GetRealObject(context As StreamingContext) As Object Implements IObjectReference.GetRealObject
        Return New ListViewGroup(Name, Header)
    End Function
End Class
