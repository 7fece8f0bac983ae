Imports System.ComponentModel

''' <summary>
''' Put on a form by its designer: the editor that has the focus (a text box, combo box, number or
''' date box) is shown on a highlight colour, so the user sees where typing goes.
''' </summary>
Public Class FormCustomiser
    Inherits Component

    Private Shared ReadOnly FocusBackColor As Color = Color.LightYellow
    Private _MainForm As Form
    Private ReadOnly Hooked As New Dictionary(Of Control, Color)

    Public Sub New()
    End Sub

    Public Sub New(ByVal Container As IContainer)
        If Container IsNot Nothing Then Container.Add(Me)
    End Sub

    Public Property MainForm As Form
        Get
            Return _MainForm
        End Get
        Set(value As Form)
            If _MainForm IsNot Nothing Then RemoveHandler _MainForm.Load, AddressOf MainForm_Load
            _MainForm = value
            If _MainForm IsNot Nothing Then AddHandler _MainForm.Load, AddressOf MainForm_Load
        End Set
    End Property

    Private Sub MainForm_Load(sender As Object, e As EventArgs)
        ControlFocus()
    End Sub

    ''' <summary>Takes in the form's editors, including those added since the form loaded.</summary>
    Public Sub ControlFocus()
        If _MainForm Is Nothing Then Exit Sub
        HookControls(_MainForm)
    End Sub

    Private Sub HookControls(ByVal Parent As Control)
        For Each Ctrl As Control In Parent.Controls
            If IsEditor(Ctrl) AndAlso Not Hooked.ContainsKey(Ctrl) Then
                Hooked.Add(Ctrl, Ctrl.BackColor)
                AddHandler Ctrl.Enter, AddressOf Editor_Enter
                AddHandler Ctrl.Leave, AddressOf Editor_Leave
                AddHandler Ctrl.Disposed, AddressOf Editor_Disposed
            End If
            ' A grid's cell editors come and go with the grid's own editing.
            If Not TypeOf Ctrl Is DataGridView Then HookControls(Ctrl)
        Next
    End Sub

    Private Shared Function IsEditor(ByVal Ctrl As Control) As Boolean
        Return TypeOf Ctrl Is TextBoxBase OrElse TypeOf Ctrl Is ComboBox OrElse TypeOf Ctrl Is UpDownBase OrElse TypeOf Ctrl Is DateTimePicker
    End Function

    Private Sub Editor_Enter(sender As Object, e As EventArgs)
        Dim Ctrl As Control = CType(sender, Control)
        If Ctrl.BackColor <> FocusBackColor Then Hooked(Ctrl) = Ctrl.BackColor
        Ctrl.BackColor = FocusBackColor
    End Sub

    Private Sub Editor_Leave(sender As Object, e As EventArgs)
        Dim Ctrl As Control = CType(sender, Control)
        If Hooked.ContainsKey(Ctrl) Then Ctrl.BackColor = Hooked(Ctrl)
    End Sub

    Private Sub Editor_Disposed(sender As Object, e As EventArgs)
        Hooked.Remove(CType(sender, Control))
    End Sub
End Class
