''' <summary>
''' Data holder that pairs a warehouse system code with its title through two read-write properties
''' backed by private fields.
''' </summary>
Public Class WarehouseList
    Private _SysCode As Integer
    Private _Title As String

    Public Property SysCode As Integer
        Get
            Return _SysCode
        End Get
        Set(value As Integer)
            _SysCode = value
        End Set
    End Property

    Public Property Title As String
        Get
            Return _Title
        End Get
        Set(value As String)
            _Title = value
        End Set
    End Property
End Class
