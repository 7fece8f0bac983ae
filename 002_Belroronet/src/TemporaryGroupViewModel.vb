''' <summary>
''' Carries a group's data, including title, icon, cover image, priority, slug, active flag,
''' optional expiry date and sale-count limit, with settable properties and no behavior.
''' </summary>
Public Class TemporaryGroupViewModel
    Public Property Id As Integer = 0
    Public Property Title As String
    Public Property Icon As String = ""
    Public Property Priority As Integer
    Public Property CoverImage As String
    Public Property CoverImageAlt As String
    Public Property PositionType As String
    Public Property Slug As String
    Public Property operation As Integer
    Public Property IsActive As Boolean
    Public Property HasDateLimitation As Boolean
    ''' <summary>
    ''' As a Date value type this defaults to Date.MinValue when unset, whatever HasDateLimitation
    ''' holds.
    ''' </summary>
    Public Property ExpireDate As Date
    Public Property LimitGroupSaleCount As Integer
End Class
