Imports DevExpress.XtraGrid.Views.Grid

''' <summary>
''' Asks for one date or a range of dates, for a grid's date column filter or a report by date.
''' OK gives the dates, Abort leaves without a filter, Cancel leaves the choice to the grid's own
''' filter dialog.
''' </summary>
Public Class DateFilterForm
    Inherits DevExpress.XtraEditors.XtraForm

    Friend WithEvents DateSpecOpt As New RadioButton With {.Text = "Date", .Checked = True, .AutoSize = True}
    Friend WithEvents DateLimitOpt As New RadioButton With {.Text = "From - to", .AutoSize = True}
    Friend DateSpecTxt As New PelvaVel.DateBoxPro
    Friend DateFromTxt As New PelvaVel.DateBoxPro
    Friend DateToTxt As New PelvaVel.DateBoxPro
    Friend OkBtn As New DevExpress.XtraEditors.SimpleButton With {.Text = "OK", .DialogResult = DialogResult.OK}
    Friend OtherBtn As New DevExpress.XtraEditors.SimpleButton With {.Text = "Other filter", .DialogResult = DialogResult.Cancel}
    Friend CloseBtn As New DevExpress.XtraEditors.SimpleButton With {.Text = "Close", .DialogResult = DialogResult.Abort}

    Public Sub New()
        Dim Table As New TableLayoutPanel With {.Dock = DockStyle.Fill, .ColumnCount = 3, .RowCount = 3}
        Table.Controls.Add(DateSpecOpt, 0, 0)
        Table.Controls.Add(DateSpecTxt, 1, 0)
        Table.Controls.Add(DateLimitOpt, 0, 1)
        Table.Controls.Add(DateFromTxt, 1, 1)
        Table.Controls.Add(DateToTxt, 2, 1)
        Dim Buttons As New FlowLayoutPanel With {.Dock = DockStyle.Fill}
        Buttons.Controls.AddRange(New Control() {OkBtn, OtherBtn, CloseBtn})
        Table.Controls.Add(Buttons, 0, 2)
        Table.SetColumnSpan(Buttons, 3)
        Controls.Add(Table)
        AcceptButton = OkBtn
        Size = New Size(420, 160)
        StartPosition = FormStartPosition.CenterScreen
        DateFromTxt.Enabled = False
        DateToTxt.Enabled = False
    End Sub

    ''' <summary>Shows the form for column e's filter (or, with e Nothing, under the title Caption) and returns it once closed.</summary>
    Public Shared Function GetDateForm(e As CustomFilterDialogEventArgs, Caption As String) As DateFilterForm
        Dim Frm As New DateFilterForm
        Frm.Text = If(e IsNot Nothing, e.Column.GetCaption, Caption)
        Frm.ShowDialog()
        Return Frm
    End Function

    Private Sub DateLimitOpt_CheckedChanged(sender As Object, e As EventArgs) Handles DateLimitOpt.CheckedChanged
        DateFromTxt.Enabled = DateLimitOpt.Checked
        DateToTxt.Enabled = DateLimitOpt.Checked
        DateSpecTxt.Enabled = Not DateLimitOpt.Checked
    End Sub
End Class
