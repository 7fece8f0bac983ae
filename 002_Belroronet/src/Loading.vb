''' <summary>
''' Shows and closes a DevExpress overlay on a form, and swallows any exception so that overlay
''' problems never reach the caller.
''' </summary>
Public Class Loading
    Public Shared Function Show(ByVal form As Object) As DevExpress.XtraSplashScreen.IOverlaySplashScreenHandle
        Dim handle As DevExpress.XtraSplashScreen.IOverlaySplashScreenHandle = Nothing
        Try
            ' If form is not a Control, the cast fails and Nothing is returned, and Close later
            ' receives that Nothing.
            handle = DevExpress.XtraSplashScreen.SplashScreenManager.ShowOverlayForm(CType(form, Control), DevExpress.XtraSplashScreen.OverlayWindowOptions.Default)
        Catch
        End Try
        Return handle
    End Function

    Public Shared Sub [Close](ByVal handle As DevExpress.XtraSplashScreen.IOverlaySplashScreenHandle)
        Try
            DevExpress.XtraSplashScreen.SplashScreenManager.CloseOverlayForm(handle)
        Catch
        End Try
    End Sub

End Class
