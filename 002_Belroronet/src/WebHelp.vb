''' <summary>
''' Opens a help page on the configured web site in the default browser, for one document id or a
''' grid id; errors from starting the browser are ignored.
''' </summary>
Public Class WebHelp

    Public Shared Sub ShowById(id As Int32)
        Try
            ' The path is appended straight after AppVar.WebSiteUrl, so that value must end with a
            ' slash.
            Dim Url As String = String.Format("{0}document/Index/{1}", AppVar.WebSiteUrl, id)
            Dim link As LinkLabel = New LinkLabel
            link.LinkVisited = True
            System.Diagnostics.Process.Start(Url)
        Catch ex As Exception
        End Try

    End Sub

    Public Shared Sub ShowGridId(GridId As Int32)
        Try
            Dim Url As String = String.Format("{0}document/GetByGrid/{1}", AppVar.WebSiteUrl, GridId)
            Dim link As LinkLabel = New LinkLabel
            link.LinkVisited = True
            System.Diagnostics.Process.Start(Url)
        Catch ex As Exception
        End Try

    End Sub

End Class
