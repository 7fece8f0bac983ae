''' <summary>
''' Checks images chosen in the UI by aspect ratio and maximum size, or simply for presence; each
''' failure shows a resource message through PelvaVel.MyMsg.Dev_Error and returns False, so callers
''' only branch on the result.
''' </summary>
Public Class Validations

    Public Enum ImageSize
        Square
        Width2_Height1
        Width8_Height2
        Width3_Height4
    End Enum
    ''' <summary>
    ''' The ratio is checked first and the size limit second, and both must hold.
    ''' </summary>
    Shared Function ValidImageSize(ByVal image As System.Drawing.Image, ByVal width As Integer,
                                       ByVal height As Integer, ByVal imageSize As ImageSize) As Boolean
        Dim mValid As New Boolean()
        mValid = True

        Select Case imageSize
            Case ImageSize.Square
                If Not (image.Width = image.Height) Then mValid = False
            Case ImageSize.Width2_Height1
                If Not (image.Height * 2 = image.Width) Then mValid = False
            Case ImageSize.Width8_Height2
                ' Floating division, so 800 by 200 gives 4 and passes, while 801 by 200 fails.
                If Not (image.Width / image.Height = 4) Then mValid = False
            Case ImageSize.Width3_Height4
                ' A width of 300 needs a height of exactly 400; a width not divisible by 3 gives a
                ' fractional target that no pixel height matches.
                If Not ((image.Width / 3 * 4) = image.Height) Then mValid = False
        End Select

        If image.Height > height Or image.Width > width Then
            mValid = False
        End If

        If mValid = True Then
            Return True
        Else
            PelvaVel.MyMsg.Dev_Error(My.Resources.CategoryImageSizaErr, "")
            Return False
        End If
    End Function

    Shared Function ForceSelectImage(ByVal image As Image) As Boolean
        If image Is Nothing Then
            PelvaVel.MyMsg.Dev_Error(My.Resources.eShop_Slider_NotInsertImage, "")
            Return False
        End If
        Return True
    End Function

End Class
