''' <summary>
''' The notice other windows (the main window's account monitor) take of account changes.
''' </summary>
Partial Public Class AccountCls
    ''' <summary>
    ''' Raised after an account is created, edited or deleted.
    ''' </summary>
    Public Shared Event AccountModified(Account As AccountCls, State As DocumentCls.DocStatus)

    Private Sub Created()
        RaiseEvent AccountModified(Me, DocumentCls.DocStatus.Add)
    End Sub
    Private Sub Edited()
        RaiseEvent AccountModified(Me, DocumentCls.DocStatus.Edit)
    End Sub
    Private Sub Deleted()
        RaiseEvent AccountModified(Me, DocumentCls.DocStatus.Delete)
    End Sub
End Class
