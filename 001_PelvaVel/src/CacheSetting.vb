''' <summary>
''' The settings read from or saved to the database in this run, so each is read once. Keys are
''' compared without case, as the database keeps them lower-cased.
''' </summary>
Public Module CacheSetting
    Private ReadOnly Settings As New Concurrent.ConcurrentDictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)

    ''' <summary>
    ''' Nothing when the key was never set (or was set to Nothing).
    ''' </summary>
    Public Function GetSetting(ByVal Key As String) As Object
        Dim Value As Object = Nothing
        Settings.TryGetValue(Key, Value)
        Return Value
    End Function

    Public Sub SetSetting(ByVal Key As String, ByVal Value As Object)
        Settings(Key) = Value
    End Sub

    Public Sub Clear()
        Settings.Clear()
    End Sub
End Module
