' Keeps two class-wide collections and, on disposal, releases the form's components container
' before the base form cleans up.
Partial Public Class MainForm
    Inherits DevExpress.XtraBars.Ribbon.RibbonForm

    Public Shared PrinterPlugIns As New Collection
    Public Shared PlugIns_01 As New Collection

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Runs only on explicit disposal; a finalizer call passes False and skips managed cleanup.
        If disposing AndAlso components IsNot Nothing Then components.Dispose()
        MyBase.Dispose(disposing)
    End Sub

End Class
