''' <summary>
''' One error or warning of a tax-authority inquiry; errorType is ERROR or WARNING.
''' </summary>
Public Class InquiryErrorModel
    Public code As String
    Public message As String
    Public errorType As String
End Class
