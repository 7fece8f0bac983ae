''' <summary>
''' Holds lock data only, with no logic beyond the constructor; every property is a public
''' read-write auto-property that callers set and read directly.
''' </summary>
Public Class SoftwareInfoLockViewModel
    Public Sub New()
        Me.Id = 0
    End Sub

    Public Property Id As Integer
    Public Property dateStatus As LockCls.LockDateStatus
    Public Property status As LockCls.LockStatus
    Public Property validDate As Date
    Public Property netUserCount As Integer
    Public Property networkLock As Boolean
    Public Property specialId As Integer
    Public Property featuresStr As String
    Public Property expCounter As Integer
    Public Property owner As String
    Public Property invoiceNo As String
    ''' <summary>
    ''' invoiceDate is held as text, unlike validDate, so nothing here parses or checks its format.
    ''' </summary>
    Public Property invoiceDate As String
    Public Property lockComment As String
    Public Property motherBoardSerial As String
    Public Property proccessorId As String
    Public Property computerName As String
    Public Property IsSuspend As Boolean
End Class
