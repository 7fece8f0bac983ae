Imports PelvaVel
Imports PelvaVel.MyMsg
Imports PelvaVel.MySqlServer

''' <summary>
''' How one screen prints (LayoutPrintingSetting reads it): automatic printing on the printers set
''' for each layout, or by hand with the layout list, preview and printer choice, and the number of
''' copies. Saving tells every LayoutPrintingSetting of that screen to read it again.
''' </summary>
Public Class PrintingLayoutSettingFrm
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Raised once this form learns that the print settings of a screen were saved, so that whoever
    ''' listens can reread them for that screen.
    ''' </summary>
    Public Event ResetPrintingSetting(GIM As GridInfosManager.GridInfosCLS)
    ''' <summary>
    ''' Shared, so every open instance of this form hears it. Each instance re-raises it as its own
    ''' ResetPrintingSetting.
    ''' </summary>
    Private Shared Event SettingSaved(GIM As GridInfosManager.GridInfosCLS)

    ''' <summary>
    ''' The screen whose settings are shown. It stays Nothing until the combo gets a selection, and
    ''' OK checks for that.
    ''' </summary>
    Private GIM As GridInfosManager.GridInfosCLS
    Friend WithEvents ScreenCMB As New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList, .Width = 300}
    Friend AutoPrintChk As New DevExpress.XtraEditors.CheckEdit With {.Text = "Print automatically", .Width = 300}
    Friend LayoutShowChk As New DevExpress.XtraEditors.CheckEdit With {.Text = "Choose the layouts", .Width = 300}
    Friend PreviewChk As New DevExpress.XtraEditors.CheckEdit With {.Text = "Preview", .Width = 300}
    Friend PrinterShowChk As New DevExpress.XtraEditors.CheckEdit With {.Text = "Choose the printer", .Width = 300}
    ''' <summary>
    ''' Range 0 to 99. A stored copy count outside it makes setting Value throw, and the Try around
    ''' the loading catches that.
    ''' </summary>
    Friend CopyCountSpin As New NumericUpDown With {.Minimum = 0, .Maximum = 99}
    Friend PrintersGrid As New DataGridView With {.Width = 520, .Height = 160, .AllowUserToAddRows = False, .AllowUserToDeleteRows = False}
    Friend WithEvents OkBtn As New DevExpress.XtraEditors.SimpleButton With {.Text = "OK"}
    Friend CancelBtn As New DevExpress.XtraEditors.SimpleButton With {.Text = "Cancel", .DialogResult = DialogResult.Cancel}

    Public Sub New()
        ' Subscribes this instance to the shared SettingSaved, so a save in any instance reaches
        ' all of them.
        AddHandler SettingSaved, AddressOf OnSettingSaved
        Dim Flow As New FlowLayoutPanel With {.Dock = DockStyle.Fill, .FlowDirection = FlowDirection.TopDown, .WrapContents = False, .AutoScroll = True}
        Flow.Controls.AddRange(New Control() {ScreenCMB, AutoPrintChk, LayoutShowChk, PreviewChk, PrinterShowChk,
                                              New Label With {.Text = "Copies", .AutoSize = True}, CopyCountSpin, PrintersGrid})
        Dim Buttons As New FlowLayoutPanel With {.Dock = DockStyle.Bottom, .Height = 36}
        Buttons.Controls.AddRange(New Control() {OkBtn, CancelBtn})
        Controls.Add(Flow)
        Controls.Add(Buttons)
        CancelButton = CancelBtn
        Size = New Size(560, 480)
        StartPosition = FormStartPosition.CenterScreen
    End Sub

    Private Sub OnSettingSaved(GIM As GridInfosManager.GridInfosCLS)
        RaiseEvent ResetPrintingSetting(GIM)
    End Sub

    ''' <summary>Shows the print settings of grid info GridInfoId; with 0, of the screen chosen in the form.</summary>
    Public Shared Sub CustomShow(GridInfoId As Integer)
        Using Frm As New PrintingLayoutSettingFrm
            ' Lists the printing screens plus the requested one. With GridInfoId 0, only rows with
            ' PrintOutPut set come back, unless a row has ID 0.
            Dim Cmd As New CustomCommand("Select ID, DisplayName from GridInfos where PrintOutPut = @PrintOutPut or ID = @ID order by DisplayName", Nothing, CommandType.Text)
            Cmd.Parameters("@PrintOutPut", True, "@ID", GridInfoId)
            Dim Table As DataTable = Cmd.Fill
            Cmd.Dispose()
            For Each Row As DataRow In Table.Rows
                Dim Item As New MyObjects.ComboItem(CInt(Row("ID")), CStr(Row("DisplayName")))
                Frm.ScreenCMB.Items.Add(Item)
                ' Selecting an item raises SelectedIndexChanged, which loads GIM and the settings
                ' before the dialog opens.
                If Item.Value = GridInfoId Then Frm.ScreenCMB.SelectedItem = Item
            Next
            ' A specific screen is locked in. Only a call with 0 lets the user switch screens.
            Frm.ScreenCMB.Enabled = GridInfoId = 0
            ' With no match, the first screen is picked. With an empty list nothing is selected,
            ' GIM stays Nothing and OK just closes.
            If Frm.ScreenCMB.SelectedIndex < 0 AndAlso Frm.ScreenCMB.Items.Count > 0 Then Frm.ScreenCMB.SelectedIndex = 0
            Frm.ShowDialog()
        End Using
    End Sub

    Private Sub ScreenCMB_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ScreenCMB.SelectedIndexChanged
        Try
            GIM = New GridInfosManager.GridInfosCLS(CType(ScreenCMB.SelectedItem, MyObjects.ComboItem).Value, Nothing)
            Dim Ref As String = GIM.RefrenceName
            ' Keys are built as "Style." plus the reference name plus the setting name. For
            ' example, reference "Sale" gives "Style.SaleAutoPrintSystem". OK saves under the same
            ' keys.
            AutoPrintChk.Checked = MySetting.SqlGetSetting("Style." + Ref + "AutoPrintSystem", False, , Ref + "AutoPrintSystem")
            LayoutShowChk.Checked = MySetting.SqlGetSetting("Style." + Ref + "LayoutShow", False, , Ref + "LayoutShow")
            PreviewChk.Checked = MySetting.SqlGetSetting("Style." + Ref + "Preview", False, , Ref + "Preview")
            PrinterShowChk.Checked = MySetting.SqlGetSetting("Style." + Ref + "PrinterShow", False, , Ref + "PrinterShow")
            ' A screen with no stored count starts at 1 copy.
            CopyCountSpin.Value = CInt(MySetting.SqlGetSetting("Style." + Ref + "CopyCount", 1, , Ref + "CopyCount"))
            FillPrinters()
        Catch ex As Exception
            MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod(), ""))
        End Try
    End Sub

    ''' <summary>One row a print layout of the screen: whether it prints automatically, and on which printer.</summary>
    Private Sub FillPrinters()
        ' Reads every stored layout-printer pair of this screen, inactive ones too ("Activeonly"
        ' False).
        Dim Pairs As New CustomCommand("[STPListPrint_LayOut_Printer]")
        Pairs.Parameters("FKID", GIM.Id, "Activeonly", False)
        Dim PairTable As DataTable = Pairs.Fill
        Pairs.Dispose()
        Dim Table As New DataTable
        Table.Columns.Add("Id", GetType(Integer))
        Table.Columns.Add("LayoutName", GetType(String))
        Table.Columns.Add("Active", GetType(Boolean))
        Table.Columns.Add("Printername", GetType(String))
        ' Rows come from the screen's layout list, not from the stored pairs. Every layout
        ' appears, and a pair whose layout no longer exists is dropped.
        For Each Layout As DataRow In New ReportPrint(GIM, Nothing).PrintLayoutsList.Rows
            Dim Pair() As DataRow = PairTable.Select("Id = " & CInt(Layout("id")))
            ' A layout with no stored pair shows as inactive with an empty printer name.
            Table.Rows.Add(Layout("id"), Layout("LayoutName"), Pair.Length > 0 AndAlso myTools.DataTools.NullFilter(Pair(0)("Active"), False),
                           If(Pair.Length > 0, myTools.DataTools.NullFilter(Pair(0)("Printername"), ""), ""))
        Next
        PrintersGrid.DataSource = Table
        ' Hidden but kept, because OK saves each row by this layout id.
        PrintersGrid.Columns("Id").Visible = False
        PrintersGrid.Columns("LayoutName").ReadOnly = True
    End Sub

    Private Sub OkBtn_Click(sender As Object, e As EventArgs) Handles OkBtn.Click
        If GIM Is Nothing Then Close() : Exit Sub
        Try
            Dim Ref As String = GIM.RefrenceName
            MySetting.SqlSaveSetting("Style." + Ref + "AutoPrintSystem", AutoPrintChk.Checked)
            MySetting.SqlSaveSetting("Style." + Ref + "LayoutShow", LayoutShowChk.Checked)
            MySetting.SqlSaveSetting("Style." + Ref + "Preview", PreviewChk.Checked)
            MySetting.SqlSaveSetting("Style." + Ref + "PrinterShow", PrinterShowChk.Checked)
            MySetting.SqlSaveSetting("Style." + Ref + "CopyCount", CInt(CopyCountSpin.Value))
            ' Commits the cell being edited, or the last typed printer name would not reach the
            ' table.
            PrintersGrid.EndEdit()
            ' One save call per layout row, including inactive rows and rows with a blank printer.
            For Each Row As DataRow In CType(PrintersGrid.DataSource, DataTable).Rows
                Using Cmd As New CustomCommand("[STPAddPrint_LayOut_Printer]")
                    Cmd.Parameters("FKID", GIM.Id, "LayoutId", Row("Id"), "Printername", Row("Printername"), "Active", Row("Active"))
                    Cmd.Execute(False)
                End Using
            Next
            ' Raised only after every write succeeded. An exception above leaves the dialog open,
            ' and the settings written before it stay saved.
            RaiseEvent SettingSaved(GIM)
            ' Setting DialogResult closes the modal dialog opened by ShowDialog.
            DialogResult = DialogResult.OK
        Catch ex As Exception
            MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod(), ""))
        End Try
    End Sub
End Class
