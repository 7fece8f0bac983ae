Public Class CategoryViewModel
    Property AccountingId As String
    Property Title As String
    ''' <summary>
    ''' Starts as an empty string rather than Nothing when no description is assigned.
    ''' </summary>
    Property MetaDescription As String = ""
    Property ParentId As String
    ''' <summary>
    ''' Starts at 0 when no order number is given.
    ''' </summary>
    Property OrderNo As Integer = 0
End Class
Public Class CategoryImageViewModel
    ''' <summary>
    ''' Starts empty; AccountingId and the other properties without an initializer start as Nothing.
    ''' </summary>
    Property Id As String = ""
    Property AccountingId As String
    Property ImageAlt As String
    Property ImageBase64 As String
End Class
''' <summary>
''' Same fields and defaults as CategoryImageViewModel.
''' </summary>
Public Class GoodsImageViewModel
    Property Id As String = ""
    Property AccountingId As String
    Property ImageAlt As String
    Property ImageBase64 As String
End Class
Public Class CategoryChangeStatusViewModel
    ''' <summary>
    ''' Starts as an empty string unless assigned.
    ''' </summary>
    Property CategoryId As String = ""
    Property AccountingId As String
    ''' <summary>
    ''' False unless assigned.
    ''' </summary>
    Property IsActive As Boolean
End Class
Public Class CategoryRemoveViewModel
    Property CategoryId As String = ""
    Property AccountingId As String
End Class
