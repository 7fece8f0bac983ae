''' <summary>
''' The data of one tax-authority inquiry answer: its error and warning lists.
''' </summary>
Public Class InguiryDataModel
    Public [error] As New List(Of InquiryErrorModel)
    Public warning As New List(Of InquiryErrorModel)
End Class
