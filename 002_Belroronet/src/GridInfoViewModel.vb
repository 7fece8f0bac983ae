''' <summary>
''' Holds one grid's configuration: its stored procedure names for loading, printing, insert, update
''' and delete, its display and relation fields, and flags for policy, printing, multiple tables and
''' auto-update.
''' </summary>
Public Class GridInfoViewModel
    Public Id As Integer
    Public STPName As String
    Public RefrenceName As String
    Public DisplayName As String
    Public RemainField As String
    Public Field1Name As String
    Public Field2Name As String
    Public HasPolicy As Boolean
    Public DetailRef As String
    Public RelationColumn As String
    Public PrintOutPut As Boolean
    Public MultiTable As Boolean
    Public TableName As String
    Public PrintStpName As String
    Public UpdateStp As String
    Public DeleteStp As String
    Public InsertStp As String
    Public SysCodeField As String
    Public AutoUpdate As Boolean

End Class
