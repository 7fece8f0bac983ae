Imports DevExpress.XtraEditors

''' <summary>
''' The visitor (sales agent) settings of a person: commission, targets and roles. The values go
''' back into the person, which its own form saves.
''' </summary>
Public Class VisitorForm
    Inherits XtraForm

    ''' <summary>
    ''' Person is the caller's own object: values are written back into it on OK, and nothing is
    ''' saved here, so the caller must save the person afterwards.
    ''' </summary>
    Private ReadOnly Person As PersonAccount
    ''' <summary>
    ''' Two decimal places with a maximum of 100 allow percentages such as 12.35. The minimum stays
    ''' at the default 0, so negative percentages cannot be entered.
    ''' </summary>
    Private ReadOnly VisitorPerBox As New NumericUpDown With {.DecimalPlaces = 2, .Maximum = 100}
    Private ReadOnly VisitorPerChangingBox As New NumericUpDown With {.DecimalPlaces = 2, .Maximum = 100}
    ''' <summary>
    ''' The minimum stays at 0 and DecimalPlaces at 0, so the box shows whole, non-negative amounts.
    ''' </summary>
    Private ReadOnly BaseAmountBox As New NumericUpDown With {.Maximum = Decimal.MaxValue}
    Private ReadOnly IncreaseAmountBox As New NumericUpDown With {.Maximum = Decimal.MaxValue}
    Private ReadOnly IncreasePerBox As New NumericUpDown With {.DecimalPlaces = 2, .Maximum = 100}
    ''' <summary>
    ''' DropDownList lets the user pick only the listed enum names, never type one.
    ''' </summary>
    Private ReadOnly GoodStatusBox As New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList}
    Private ReadOnly PerActiveChk As New CheckBox With {.Text = "Commission on sales"}
    Private ReadOnly AutoDocChk As New CheckBox With {.Text = "Commission voucher"}
    Private ReadOnly DriverChk As New CheckBox With {.Text = "Driver"}
    Private ReadOnly DistributorChk As New CheckBox With {.Text = "Distributor"}
    Private ReadOnly EmployeeChk As New CheckBox With {.Text = "Employee"}
    Private ReadOnly OutSideChk As New CheckBox With {.Text = "Outside person"}

    ''' <summary>
    ''' The constructor is private, so the form is only created through CustomShow.
    ''' </summary>
    Private Sub New(P As PersonAccount)
        Person = P
        Text = P.Title
        FormBorderStyle = FormBorderStyle.FixedDialog
        StartPosition = FormStartPosition.CenterParent
        MinimizeBox = False
        MaximizeBox = False
        RightToLeft = RightToLeft.Yes
        ' Items go in the order GetNames returns. The item's index, not the enum's value, is what
        ' gets loaded from and written back to VisitorGoodActiveStat.
        For Each S As String In [Enum].GetNames(GetType(PersonAccount.VisitorGoodStatus))
            GoodStatusBox.Items.Add(S)
        Next
        ' Each AddRow fills one row of the two columns, caption then box. The check boxes and
        ' buttons that follow then flow two per row.
        Dim Table As New TableLayoutPanel With {.Dock = DockStyle.Fill, .ColumnCount = 2, .AutoSize = True}
        AddRow(Table, "Commission %", VisitorPerBox)
        AddRow(Table, "Changing commission %", VisitorPerChangingBox)
        AddRow(Table, "Base amount", BaseAmountBox)
        AddRow(Table, "Increase amount", IncreaseAmountBox)
        AddRow(Table, "Increase %", IncreasePerBox)
        AddRow(Table, "Goods commission", GoodStatusBox)
        For Each C As Control In {PerActiveChk, AutoDocChk, DriverChk, DistributorChk, EmployeeChk, OutSideChk}
            Table.Controls.Add(C)
        Next
        ' A button with a DialogResult closes the dialog with that result, and FormClosing reads
        ' it to decide whether to write back.
        Dim OkBtn As New SimpleButton With {.Text = "OK", .DialogResult = DialogResult.OK}
        Dim CancelBtn As New SimpleButton With {.Text = "Cancel", .DialogResult = DialogResult.Cancel}
        Table.Controls.Add(OkBtn)
        Table.Controls.Add(CancelBtn)
        ' Enter acts as OK and Escape as Cancel.
        AcceptButton = OkBtn
        CancelButton = CancelBtn
        Controls.Add(Table)
        ClientSize = New Size(380, 330)

        ' Setting Value outside a box's 0 to Maximum range throws ArgumentOutOfRangeException, so
        ' a stored percentage above 100 or a negative amount stops the form from opening.
        VisitorPerBox.Value = CDec(P.VisitorPer)
        VisitorPerChangingBox.Value = CDec(P.VisitorPerChanging)
        BaseAmountBox.Value = P.VisitorBaseAmmount
        IncreaseAmountBox.Value = P.VisitorIncreaseAmmount
        IncreasePerBox.Value = CDec(P.VisitorIncreasePer)
        ' SelectedIndex must be -1 or a valid item index. For example, 0 selects the first enum
        ' name.
        GoodStatusBox.SelectedIndex = P.VisitorGoodActiveStat
        PerActiveChk.Checked = P.VisitorPerActiveStat
        AutoDocChk.Checked = P.VisitorAutoDoc
        DriverChk.Checked = P.IsDriver
        DistributorChk.Checked = P.IsDistributor
        EmployeeChk.Checked = P.IsEmployee
        OutSideChk.Checked = P.OutSidePerson
    End Sub

    Private Shared Sub AddRow(Table As TableLayoutPanel, Caption As String, Box As Control)
        Table.Controls.Add(New Label With {.Text = Caption, .AutoSize = True})
        Box.Dock = DockStyle.Fill
        Table.Controls.Add(Box)
    End Sub

    ''' <summary>
    ''' Only an OK close copies values back. Cancel, Escape or the window's close button leave
    ''' Person as it was.
    ''' </summary>
    Private Sub VisitorForm_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        If DialogResult <> DialogResult.OK Then Exit Sub
        Person.VisitorPer = VisitorPerBox.Value
        Person.VisitorPerChanging = VisitorPerChangingBox.Value
        Person.VisitorBaseAmmount = BaseAmountBox.Value
        Person.VisitorIncreaseAmmount = IncreaseAmountBox.Value
        Person.VisitorIncreasePer = IncreasePerBox.Value
        ' If no item is selected, -1 is stored.
        Person.VisitorGoodActiveStat = GoodStatusBox.SelectedIndex
        Person.VisitorPerActiveStat = PerActiveChk.Checked
        Person.VisitorAutoDoc = AutoDocChk.Checked
        Person.IsDriver = DriverChk.Checked
        Person.IsDistributor = DistributorChk.Checked
        Person.IsEmployee = EmployeeChk.Checked
        Person.OutSidePerson = OutSideChk.Checked
    End Sub

    ''' <summary>
    ''' Edits the person's visitor settings in place; they are stored when the person is saved.
    ''' </summary>
    Public Shared Sub CustomShow(ByVal P As PersonAccount)
        ' The dialog result is not returned. The caller sees only whether Person's values changed.
        Using F As New VisitorForm(P)
            F.ShowDialog()
        End Using
    End Sub
End Class
