''' <summary>
''' Shows a modal dialog that collects a start number and a step for auto-numbering, and passes them
''' back to the caller only when the user confirms.
''' </summary>
Public Class InputDataForAutoNumberingFrm
    ''' <summary>
    ''' StartNo and StepNo are changed only on OK; otherwise, or after an error is shown, they keep
    ''' their values and the function returns False.
    ''' </summary>
    Public Shared Function CustomShow(ByRef StartNo As Integer, ByRef StepNo As Integer) As Boolean
        With New InputDataForAutoNumberingFrm
            Try
                .CenterToParent()
                .ShowDialog(AppVar.MainMIDIForm)

                If .DialogResult = Windows.Forms.DialogResult.OK Then
                    StartNo = .StartTxt.EditValue
                    StepNo = .StepTxt.EditValue
                    Return True
                Else
                    Return False
                End If

            Catch ex As Exception
                MsgBox(ex)
            Finally
                ' Runs on every path, including after Return, so the form is always closed and
                ' disposed.
                .Close()
                .Dispose()
            End Try
        End With


    End Function

    Private Sub Form_KeyPress(ByVal sender As Object, _
ByVal e As System.Windows.Forms.KeyPressEventArgs) _
Handles Me.KeyPress
        ' Enter's character code equals Keys.Enter, so Shift+Enter acts like clicking OK.
        If Asc(e.KeyChar) = Keys.Enter And My.Computer.Keyboard.ShiftKeyDown Then
            Me.InvokeOnClick(Me.OKBtn, New System.EventArgs)
        End If
    End Sub

End Class
