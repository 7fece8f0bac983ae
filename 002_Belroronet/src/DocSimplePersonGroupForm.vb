''' <summary>
''' The voucher of a group of persons (DocTemplate.DocForPersonGroup). Its simplified layout is not
''' part of the program's files, so the voucher is shown and saved in DocumentForm, and CheckDoc
''' hands no other voucher to it.
''' </summary>
Public Class DocSimplePersonGroupForm
    Public Shared Function CheckDoc(ByVal Doc As DocumentCls) As Boolean
        Return False
    End Function

    Public Shared Function CustomShow(ByVal Doc As DocumentCls, ByVal ViewMode As Boolean, ByVal NonShowModal As Boolean) As Boolean
        Return DocumentForm.CustomShow(Doc, ViewMode, NonShowModal, False)
    End Function
End Class
