''' <summary>
''' A stored dashboard as the dashboard designer and viewer pass it: its row id and title, whether
''' it reads the current database, and its layout as a stream, as bytes and as a dashboard.
''' </summary>
Public Interface IDashbordDesigner
    Property ID As Integer
    Property Title As String
    Property UseCurrentDatabase As Boolean
    Property StreamFile As System.IO.Stream
    Property ByteFile As Byte()
    Property Dashboard As DevExpress.DashboardCommon.Dashboard
End Interface
