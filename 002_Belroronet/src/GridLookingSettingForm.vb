''' <summary>
''' The look of the program's grids for this user: the colours of editable grids and the grid
''' font, saved with the user's settings (ProgramSetting.Appearance).
''' </summary>
Public Class GridLookingSettingForm
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Filled on Load from ProgramSetting.Appearance and written back to the same property on OK.
    ''' The back-colour editor below follows the same path.
    ''' </summary>
    Friend EditableGridForColor As New DevExpress.XtraEditors.ColorEdit
    Friend EditableGridBackColor As New DevExpress.XtraEditors.ColorEdit
    ''' <summary>
    ''' Declared WithEvents so that FontBtn_Click can attach through Handles; OkBtn is declared the
    ''' same way for OkBtn_Click.
    ''' </summary>
    Friend WithEvents FontBtn As New DevExpress.XtraEditors.SimpleButton With {.Text = "Grid font", .AutoSize = True}
    Friend WithEvents OkBtn As New DevExpress.XtraEditors.SimpleButton With {.Text = "OK"}
    ''' <summary>
    ''' This button is also the form's CancelButton, so a click or Esc closes the form with Cancel
    ''' and writes nothing back, without needing a handler.
    ''' </summary>
    Friend CancelBtn As New DevExpress.XtraEditors.SimpleButton With {.Text = "Cancel", .DialogResult = DialogResult.Cancel}
    ''' <summary>
    ''' The working grid font. Load builds it from the stored name, size and style, only a confirmed
    ''' font dialog replaces it, and OK splits it back into those three parts.
    ''' </summary>
    Private GridFont As Font

    Public Sub New()
        ' Labels sit in column 0 and editors in column 1, the font button is in row 2, and the
        ' OK/Cancel row (row 3) spans both columns.
        Dim Table As New TableLayoutPanel With {.Dock = DockStyle.Fill, .ColumnCount = 2, .RowCount = 4}
        Table.Controls.Add(New Label With {.Text = "Editable grid text", .AutoSize = True}, 0, 0)
        Table.Controls.Add(EditableGridForColor, 1, 0)
        Table.Controls.Add(New Label With {.Text = "Editable grid back", .AutoSize = True}, 0, 1)
        Table.Controls.Add(EditableGridBackColor, 1, 1)
        Table.Controls.Add(FontBtn, 0, 2)
        Dim Buttons As New FlowLayoutPanel With {.Dock = DockStyle.Fill}
        Buttons.Controls.AddRange(New Control() {OkBtn, CancelBtn})
        Table.Controls.Add(Buttons, 0, 3)
        Table.SetColumnSpan(Buttons, 2)
        Controls.Add(Table)
        CancelButton = CancelBtn
        Size = New Size(360, 200)
        StartPosition = FormStartPosition.CenterScreen
    End Sub

    Private Sub GridLookingSettingForm_Load(sender As Object, e As EventArgs) Handles Me.Load
        EditableGridForColor.EditValue = ProgramSetting.Appearance.EditableGridForColor
        EditableGridBackColor.EditValue = ProgramSetting.Appearance.EditableGridBackColor
        GridFont = New Font(ProgramSetting.Appearance.GridFont, ProgramSetting.Appearance.GridFontSize, ProgramSetting.Appearance.GridFontStyle)
    End Sub

    Private Sub FontBtn_Click(sender As Object, e As EventArgs) Handles FontBtn.Click
        ' The dialog opens on the current GridFont. Cancelling it leaves GridFont as it was, and
        ' Dlg.Font is read before Using disposes the dialog.
        Using Dlg As New FontDialog With {.Font = GridFont}
            If Dlg.ShowDialog() = DialogResult.OK Then GridFont = Dlg.Font
        End Using
    End Sub

    ''' <summary>
    ''' The values go into ProgramSetting.Appearance first, then the user settings are saved, then
    ''' the three font parts are saved again as general settings. If any step throws, the message
    ''' box shows the error and DialogResult is not set, so the form stays open. Values assigned
    ''' before the failure stay in Appearance.
    ''' </summary>
    Private Sub OkBtn_Click(sender As Object, e As EventArgs) Handles OkBtn.Click
        Try
            ProgramSetting.Appearance.EditableGridForColor = EditableGridForColor.EditValue
            ProgramSetting.Appearance.EditableGridBackColor = EditableGridBackColor.EditValue
            ProgramSetting.Appearance.GridFont = GridFont.Name
            ProgramSetting.Appearance.GridFontSize = GridFont.Size
            ProgramSetting.Appearance.GridFontStyle = GridFont.Style
            ProgramSetting.SaveUserSetting()
            MySetting.SqlSaveSetting("Interface.Appearance.GridFont", ProgramSetting.Appearance.GridFont, MySetting.SettingType.General)
            MySetting.SqlSaveSetting("Interface.Appearance.GridFontSize", CStr(ProgramSetting.Appearance.GridFontSize), MySetting.SettingType.General)
            ' The style is stored as its integer value: Bold (1) plus Italic (2) is saved as "3".
            MySetting.SqlSaveSetting("Interface.Appearance.GridFontStyle", CStr(CInt(ProgramSetting.Appearance.GridFontStyle)), MySetting.SettingType.General)
            ' On a form shown with ShowDialog, setting DialogResult closes the form.
            DialogResult = DialogResult.OK
        Catch ex As Exception
            PelvaVel.MyMsg.MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod(), ""))
        End Try
    End Sub
End Class
