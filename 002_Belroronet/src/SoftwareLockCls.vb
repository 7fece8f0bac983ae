Imports Newtonsoft.Json
Imports PelvaVel
Imports QuaneRel.SoftwareLock

''' <summary>
''' The lock held in the database (settings program.lockinfo and program.lockiv), read through
''' QuaneRel's SoftwereLock_Service. Info.Id is 0 when the database holds no lock.
''' </summary>
Public Class SoftwareLockCls
    Public ReadOnly Info As SoftwareInfoLockViewModel

    Public Sub New()
        ' The record's numbers are the ones LockCls's enums give, so the fields are copied as they are.
        Info = JsonConvert.DeserializeObject(Of SoftwareInfoLockViewModel)(JsonConvert.SerializeObject(New SoftwereLock_Service().Info))
    End Sub

    Public Function CheckAppValidDate() As Boolean
        Return Info.validDate.Date >= Date.Today
    End Function

    ''' <summary>
    ''' An inactive lock uses one run a start. The record is encrypted by the activation server with
    ''' a key this program does not hold, so a decreased counter cannot be written back: the run is
    ''' refused and the program stays in its demo mode.
    ''' </summary>
    Public Sub ExpCounterDecrease()
        Throw New Exception(My.Resources.SoftwareLock_ErrorWhileSaveSotfwareLockInfo)
    End Sub

    ''' <summary>
    ''' Removes the lock from the database. False when there was none.
    ''' </summary>
    Public Function DeleteInfoSoftware() As Boolean
        If Info.Id = 0 Then Return False
        MySetting.SqlSaveSetting("program.lockinfo", "", MySetting.SettingType.Program)
        MySetting.SqlSaveSetting("program.lockiv", "", MySetting.SettingType.Program)
        LockCls.IsSoftwareLock = False
        Return True
    End Function

    ''' <summary>
    ''' Gives this computer's seat back to the lock's network service (NetworkSetting.inf names it).
    ''' A service that cannot be reached holds no seat, so failures are ignored.
    ''' </summary>
    Public Shared Sub LogOut()
        Try
            Dim setting = SoftwareLockSetting.GetSetting()
            Using client As New System.Net.Sockets.TcpClient
                If Not client.ConnectAsync(setting.ServereIP, setting.port).Wait(2000) Then Exit Sub
                Dim message = Text.Encoding.UTF8.GetBytes("LogOut:" & Environment.MachineName & vbLf)
                client.GetStream.Write(message, 0, message.Length)
            End Using
        Catch ex As Exception
        End Try
    End Sub
End Class
