Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls

Namespace Customizer

''' <summary>
''' Makes a lookup searchable by typing (on the column DefaultFocuseColumnName), and lets the user
''' type a prefix and a code, e.g. "-120" or "+7": on Enter, PreFixDetected is raised with the
''' prefix and the text after it, and the value its handler gives becomes the lookup's value.
''' </summary>
Public Class LookUpEditCustomizer
    Implements IDisposable

    ''' <summary>Value comes in as 0; a handler that knows PreFix sets it to the value to choose.</summary>
    Public Event PreFixDetected(PreFix As String, TextEntered As String, ByRef Value As Integer)

    Private Const PreFixes As String = "-+*"
    Private WithEvents Combo As LookUpEdit
    Private ReadOnly AutoSize As Boolean

    Sub New(Combo As LookUpEdit, DefaultFocuseColumnName As String, Optional PopUpAutoSize As Boolean = False)
        Me.Combo = Combo
        AutoSize = PopUpAutoSize
        With Combo.Properties
            .TextEditStyle = TextEditStyles.Standard
            .SearchMode = SearchMode.AutoFilter
            .NullText = String.Empty
            For i As Integer = 0 To .Columns.Count - 1
                If .Columns(i).FieldName = DefaultFocuseColumnName Then .AutoSearchColumnIndex = i
            Next
        End With
        If AutoSize Then Combo.Properties.PopupFormMinSize = New Size(Combo.Width, 200)
    End Sub

    Private Sub Combo_KeyDown(sender As Object, e As KeyEventArgs) Handles Combo.KeyDown
        If e.KeyCode <> Keys.Enter Then Exit Sub
        Dim Typed As String = Combo.Text
        If String.IsNullOrEmpty(Typed) OrElse Not PreFixes.Contains(Typed(0)) Then Exit Sub
        Dim Value As Integer = 0
        RaiseEvent PreFixDetected(Typed.Substring(0, 1), Typed.Substring(1), Value)
        If Value <> 0 Then
            Combo.EditValue = Value
            e.Handled = True
        End If
    End Sub

    Private Sub Combo_Resize(sender As Object, e As EventArgs) Handles Combo.Resize
        If AutoSize Then Combo.Properties.PopupFormMinSize = New Size(Combo.Width, 200)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Combo = Nothing
    End Sub
End Class

End Namespace
