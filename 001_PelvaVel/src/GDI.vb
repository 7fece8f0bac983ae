Imports System.Runtime.CompilerServices

Public Module GDI

    ''' <summary>
    ''' The open forms of Frm's type other than Frm itself: all of them in a Collection when
    ''' ReturnAll is set, otherwise the first one (Nothing when there is none).
    ''' </summary>
    <Extension()>
    Public Function FindForm(ByVal Forms As FormCollection, ByVal Frm As Form, Optional ByVal ReturnAll As Boolean = False) As Object
        Dim Found As New Collection
        For Each OpenForm As Form In Forms
            If OpenForm IsNot Frm AndAlso OpenForm.GetType Is Frm.GetType Then
                If Not ReturnAll Then Return OpenForm
                Found.Add(OpenForm)
            End If
        Next
        If ReturnAll Then Return Found
        Return Nothing
    End Function

End Module
