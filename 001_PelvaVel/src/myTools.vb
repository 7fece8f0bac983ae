Namespace myTools

    ''' <summary>Helpers for values read from the database or from editors.</summary>
    Public Module DataTools

        ''' <summary>
        ''' Returns val, or replaceval when val holds no value: Nothing, DBNull or an empty text
        ''' (a cleared editor or a null column).
        ''' </summary>
        Public Function NullFilter(ByVal val As Object, Optional ByVal replaceval As Object = 0) As Object
            If val Is Nothing OrElse TypeOf val Is DBNull Then Return replaceval
            If TypeOf val Is String AndAlso CStr(val) = "" Then Return replaceval
            Return val
        End Function

    End Module

    Public Module IOTools

        ''' <summary>The program's folder, ending with a path separator.</summary>
        Public Function AppCurrentDir() As String
            Dim Dir As String = AppDomain.CurrentDomain.BaseDirectory
            If Not Dir.EndsWith("\") AndAlso Not Dir.EndsWith(IO.Path.DirectorySeparatorChar) Then Dir &= IO.Path.DirectorySeparatorChar
            Return Dir
        End Function

    End Module

    Public Module VisualTools

        ''' <summary>Moves the focus from CurrentControl to the next control in Frm's tab order.</summary>
        Public Sub NextFocus(ByVal Frm As ContainerControl, ByVal CurrentControl As Control)
            If Frm Is Nothing Then Exit Sub
            Frm.SelectNextControl(CurrentControl, True, True, True, True)
        End Sub

    End Module

End Namespace
