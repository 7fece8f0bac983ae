Namespace MySqlServer
    ''' <summary>
    ''' Asks for a range of two Shamsi dates, shown first as the values given. The item is Filled
    ''' (IsOk) only when the user accepts the dialog.
    ''' </summary>
    Public Class GetInputDate
        Inherits Form

        ''' <summary>
        ''' The result of GetTowDates: FirstDate and SeccondDate start as the values passed in and
        ''' are replaced by the boxes' dates only after OK.
        ''' </summary>
        Public Class DateItem
            Public Filled As Boolean
            Public FirstDate As String
            Public SeccondDate As String

            Public ReadOnly Property IsOk As Boolean
                Get
                    Return Filled
                End Get
            End Property
        End Class

        Private ReadOnly FirstBox As New DateBoxPro
        Private ReadOnly SeccondBox As New DateBoxPro

        ''' <summary>
        ''' Private, so the form is built only through GetTowDates; the layout is made in code on a
        ''' 300 by 110 client area.
        ''' </summary>
        Private Sub New()
            Text = MyMsg.R_DefaultTitle
            FormBorderStyle = FormBorderStyle.FixedDialog
            StartPosition = FormStartPosition.CenterScreen
            MaximizeBox = False : MinimizeBox = False : ShowInTaskbar = False
            ClientSize = New Size(300, 110)
            Dim OkBtn As New Button With {.Text = "OK", .DialogResult = DialogResult.OK}
            Dim CancelBtn As New Button With {.Text = "Cancel", .DialogResult = DialogResult.Cancel}
            FirstBox.SetBounds(12, 12, 276, 24)
            SeccondBox.SetBounds(12, 42, 276, 24)
            OkBtn.SetBounds(132, 76, 75, 25)
            CancelBtn.SetBounds(213, 76, 75, 25)
            Controls.AddRange({FirstBox, SeccondBox, OkBtn, CancelBtn})
            ' Enter and Escape press OK and Cancel, whose DialogResult values close the dialog and
            ' tell GetTowDates which was chosen.
            AcceptButton = OkBtn
            CancelButton = CancelBtn
        End Sub

        Public Shared Function GetTowDates(ByVal FirstDate As String, ByVal SeccondDate As String) As DateItem
            Dim Item As New DateItem With {.FirstDate = FirstDate, .SeccondDate = SeccondDate}
            ' Using disposes the form and its boxes at the end of the block, so the dates are read
            ' back inside it.
            Using Frm As New GetInputDate
                Frm.FirstBox.ShamsiDate = FirstDate
                Frm.SeccondBox.ShamsiDate = SeccondDate
                ' Cancel, Escape or closing the window leaves Filled False and keeps the dates
                ' given.
                If Frm.ShowDialog() = DialogResult.OK Then
                    Item.Filled = True
                    Item.FirstDate = Frm.FirstBox.ShamsiDate
                    Item.SeccondDate = Frm.SeccondBox.ShamsiDate
                End If
            End Using
            Return Item
        End Function
    End Class
End Namespace
