Imports System.Text.RegularExpressions

''' <summary>
''' Input boxes: a text, a number, a password, a choice from a list, or a date. Each returns
''' CancelValue when the user cancels.
''' </summary>
Public Module MyInput

    ''' <summary>
    ''' Asks for a value. InputFormat chooses the kind: "Pass" for a password, a numeric format
    ''' ("f0", "n2", "p", "#,##0") for a number, an array of ComboItem for a choice among them;
    ''' Editor, a lookup editor's repository item (DataSource, DisplayMember, ValueMember), for a
    ''' choice among its rows. Without them the text typed is returned.
    ''' </summary>
    Public Function MyInputBox(ByVal Prompt As String, Optional ByVal DefaultValue As Object = Nothing, Optional ByVal CancelValue As Object = Nothing, Optional ByVal InputFormat As Object = Nothing, Optional ByVal Editor As Object = Nothing) As Object
        Using Frm As New InputForm(Prompt)
            Dim Box As Control
            Dim Numeric As Boolean = False
            If Editor IsNot Nothing Then
                Dim List As New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList}
                List.DisplayMember = Editor.DisplayMember
                List.ValueMember = Editor.ValueMember
                List.DataSource = Editor.DataSource
                Box = List
                AddHandler Frm.Shown, Sub() If DefaultValue IsNot Nothing Then List.SelectedValue = DefaultValue
            ElseIf TypeOf InputFormat Is MyObjects.ComboItem() Then
                Dim List As New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList}
                List.Items.AddRange(CType(InputFormat, MyObjects.ComboItem()))
                If List.Items.Count > 0 Then List.SelectedIndex = 0
                For Each Item As MyObjects.ComboItem In List.Items
                    If DefaultValue IsNot Nothing AndAlso Object.Equals(Item.Value, DefaultValue) Then List.SelectedItem = Item
                Next
                Box = List
            Else
                Dim Text As New TextBox With {.Text = If(DefaultValue Is Nothing, "", CStr(DefaultValue))}
                Dim Format As String = TryCast(InputFormat, String)
                If Format = "Pass" Then
                    Text.UseSystemPasswordChar = True
                ElseIf Format <> "" AndAlso (Regex.IsMatch(Format, "^[cdefgnpCDEFGNP]\d*$") OrElse Format.Contains("0") OrElse Format.Contains("#")) Then
                    Numeric = True
                    Text.TextAlign = HorizontalAlignment.Right
                End If
                Box = Text
            End If
            Frm.SetInput(Box, Numeric)
            If Frm.ShowDialog() <> DialogResult.OK Then Return CancelValue
            If TypeOf Box Is ComboBox Then
                Dim List As ComboBox = CType(Box, ComboBox)
                If Editor IsNot Nothing Then Return List.SelectedValue
                If List.SelectedItem Is Nothing Then Return CancelValue
                Return CType(List.SelectedItem, MyObjects.ComboItem).Value
            End If
            If Numeric Then Return Decimal.Parse(Box.Text)
            Return Box.Text
        End Using
    End Function

    ''' <summary>Asks for a date, shown first as DefaultDate; returns it as Shamsi text.</summary>
    Public Function MyInputDateBox(ByVal Prompt As String, ByVal DefaultDate As Date, Optional ByVal CancelValue As Object = Nothing) As Object
        Using Frm As New InputForm(Prompt)
            Dim Box As New DateBoxPro With {.MiladiDate = DefaultDate}
            Frm.SetInput(Box, False)
            If Frm.ShowDialog() <> DialogResult.OK Then Return CancelValue
            Return Box.ShamsiDate
        End Using
    End Function

    ''' <summary>The dialog of the input boxes: the prompt, one input control, OK and Cancel.</summary>
    Private Class InputForm
        Inherits Form

        Private ReadOnly Prompt As New Label
        Private ReadOnly OkBtn As New Button With {.Text = "OK", .DialogResult = DialogResult.OK}
        Private ReadOnly CancelBtn As New Button With {.Text = "Cancel", .DialogResult = DialogResult.Cancel}
        Private Input As Control
        Private Numeric As Boolean

        Public Sub New(ByVal PromptText As String)
            Text = MyMsg.R_DefaultTitle
            FormBorderStyle = FormBorderStyle.FixedDialog
            StartPosition = FormStartPosition.CenterScreen
            MaximizeBox = False : MinimizeBox = False : ShowInTaskbar = False
            ClientSize = New Size(360, 130)
            Prompt.Text = PromptText
            Prompt.SetBounds(12, 9, 336, 40)
            OkBtn.SetBounds(192, 92, 75, 25)
            CancelBtn.SetBounds(273, 92, 75, 25)
            Controls.AddRange({Prompt, OkBtn, CancelBtn})
            AcceptButton = OkBtn
            CancelButton = CancelBtn
            AddHandler OkBtn.Click, AddressOf OkBtn_Click
        End Sub

        Public Sub SetInput(ByVal Box As Control, ByVal Numeric As Boolean)
            Input = Box
            Me.Numeric = Numeric
            Box.SetBounds(12, 56, 336, 24)
            Controls.Add(Box)
            ActiveControl = Box
        End Sub

        ''' <summary>A number box keeps the dialog open until it holds a number.</summary>
        Private Sub OkBtn_Click(sender As Object, e As EventArgs)
            Dim Value As Decimal
            If Numeric AndAlso Not Decimal.TryParse(Input.Text, Value) Then
                DialogResult = DialogResult.None
                Input.Focus()
            End If
        End Sub
    End Class

End Module
