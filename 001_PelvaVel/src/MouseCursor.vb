''' <summary>
''' The wait cursor: an instance shows it on a control (or the whole program) until Release; the
''' shared MouseWait/MouseUnWait turn it on and off.
''' </summary>
Public Class MouseCursor
    Private ReadOnly Ctrl As Control
    Private ReadOnly OldCursor As Cursor

    Public Sub New()
        Me.New(Nothing, Nothing)
    End Sub

    Public Sub New(ByVal Ctrl As Control, ByVal NewCursor As Cursor)
        Me.Ctrl = Ctrl
        If NewCursor Is Nothing Then NewCursor = Cursors.WaitCursor
        If Ctrl IsNot Nothing Then
            OldCursor = Ctrl.Cursor
            Ctrl.Cursor = NewCursor
        Else
            OldCursor = Cursor.Current
            Cursor.Current = NewCursor
        End If
    End Sub

    ''' <summary>Puts back the cursor that was there before.</summary>
    Public Sub Release()
        If Ctrl IsNot Nothing Then
            Ctrl.Cursor = OldCursor
        Else
            Cursor.Current = OldCursor
        End If
    End Sub

    Public Shared Sub MouseWait(Optional ByVal Ctrl As Control = Nothing)
        If Ctrl IsNot Nothing Then Ctrl.Cursor = Cursors.WaitCursor
        Application.UseWaitCursor = True
        Cursor.Current = Cursors.WaitCursor
    End Sub

    Public Shared Sub MouseUnWait(Optional ByVal Ctrl As Control = Nothing)
        If Ctrl IsNot Nothing Then Ctrl.Cursor = Cursors.Default
        Application.UseWaitCursor = False
        Cursor.Current = Cursors.Default
    End Sub
End Class
