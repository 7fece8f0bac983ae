Namespace FormTools

    Public Enum FormTypeEnum
        ''' <summary>A resizable child window of the program's MDI window.</summary>
        MdiSizeable
    End Enum

    ''' <summary>
    ''' Gives a form the window properties of its kind. The form's own designer runs after this
    ''' object is made (it is a field initialiser of the form), so the properties are put on when
    ''' the form loads.
    ''' </summary>
    Public Class ChildFormProperties
        Private ReadOnly Frm As Form
        Private ReadOnly FormType As FormTypeEnum

        Public Sub New(ByVal Frm As Form, ByVal FormType As FormTypeEnum, Optional ByVal MdiParent As Form = Nothing)
            Me.Frm = Frm
            Me.FormType = FormType
            If MdiParent IsNot Nothing Then Frm.MdiParent = MdiParent
            AddHandler Frm.Load, AddressOf Frm_Load
        End Sub

        Private Sub Frm_Load(sender As Object, e As EventArgs)
            Select Case FormType
                Case FormTypeEnum.MdiSizeable
                    Frm.FormBorderStyle = FormBorderStyle.Sizable
                    Frm.MaximizeBox = True
                    Frm.MinimizeBox = True
                    Frm.ShowInTaskbar = False
            End Select
        End Sub
    End Class

End Namespace
