Imports PelvaVel
Imports PelvaVel.MyMsg
Imports PelvaVel.MyObjects
Imports PelvaVel.MySqlServer

''' <summary>
''' The print layouts of one grid: design one (or a new one) in the report designer and save it,
''' delete one, and write layouts to files.
''' </summary>
Public Class PrintLayoutManagerForm
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Set by CustomShow before FillList. It supplies the grid key RefId, the layouts list and the
    ''' reports.
    ''' </summary>
    Private RP As ReportPrint
    Friend WithEvents Lists As New DevExpress.XtraEditors.ListBoxControl With {.Dock = DockStyle.Fill}
    Friend WithEvents DesignBtn As New DevExpress.XtraEditors.SimpleButton With {.Text = "Design"}
    Friend WithEvents NewBtn As New DevExpress.XtraEditors.SimpleButton With {.Text = "New"}
    Friend WithEvents DeleteBtn As New DevExpress.XtraEditors.SimpleButton With {.Text = "Delete"}
    Friend WithEvents ExportBtn As New DevExpress.XtraEditors.SimpleButton With {.Text = "Export"}

    Public Sub New()
        Dim Buttons As New FlowLayoutPanel With {.Dock = DockStyle.Right, .Width = 110, .FlowDirection = FlowDirection.TopDown}
        Buttons.Controls.AddRange(New Control() {DesignBtn, NewBtn, DeleteBtn, ExportBtn})
        ' Lists is added before Buttons, so the button panel docks right first and the list fills
        ' the rest.
        Controls.Add(Lists)
        Controls.Add(Buttons)
        Size = New Size(420, 300)
        StartPosition = FormStartPosition.CenterScreen
    End Sub

    Public Shared Sub CustomShow(RP As ReportPrint)
        Using Frm As New PrintLayoutManagerForm
            Frm.RP = RP
            Frm.FillList()
            Frm.ShowDialog()
        End Using
    End Sub

    Private Sub FillList()
        Lists.Items.Clear()
        For Each Row As DataRow In RP.PrintLayoutsList(False, True).Rows
            ' Each item keeps the layout id as its value and the layout name as its text.
            Lists.Items.Add(New ComboItem(CInt(Row("id")), CStr(Row("LayoutName"))))
        Next
    End Sub

    ''' <summary>
    ''' Runs for the Design button and for a double-click on the list.
    ''' </summary>
    Private Sub DesignBtn_Click(sender As Object, e As EventArgs) Handles DesignBtn.Click, Lists.DoubleClick
        If Lists.SelectedItem Is Nothing Then Exit Sub
        Dim Item As ComboItem = Lists.SelectedItem
        Dim Report As CustomReport = RP.GetReport(Item.Value)
        ' If no report comes back for the id, nothing is opened or saved.
        If Report Is Nothing Then Exit Sub
        Report.RunDesignerDialog()
        ' The layout is saved after the designer closes, whether or not it was changed, under its
        ' old name and id.
        SaveReport(Report, Item.DisplayText, Item.Value)
    End Sub

    Private Sub NewBtn_Click(sender As Object, e As EventArgs) Handles NewBtn.Click
        Dim LayoutName As String = MyInput.MyInputBox(My.Resources.LayOutNameRequest)
        ' A Nothing answer from the input box ends here without creating a layout.
        If LayoutName Is Nothing Then Exit Sub
        Dim Blank As New IO.MemoryStream
        ' An empty XtraReport is written to memory and rewound to position 0, so CustomReport
        ' reads the blank layout from its start.
        Call New DevExpress.XtraReports.UI.XtraReport().SaveLayout(Blank)
        Blank.Position = 0
        Dim Report As New CustomReport(Blank)
        Report.RunDesignerDialog()
        ' Old id 0 marks a new layout.
        SaveReport(Report, LayoutName, 0)
    End Sub

    Private Sub SaveReport(Report As CustomReport, LayoutName As String, OldLayoutId As Integer)
        Dim Stream As New IO.MemoryStream
        ' The designed report is written to memory so its bytes go to the @Layout parameter.
        Report.SaveStream(Stream)
        Dim Cmd As New CustomCommand("[STPAddPrintLayout]", Nothing, CommandType.StoredProcedure)
        Try
            ' Layouts saved here are never marked as default or as pre-layout.
            Cmd.Parameters("@FKID", RP.RefId, "@LayoutName", LayoutName, "@Layout", Stream.ToArray, "@DefaultLayout", False, "@PreLayout", False, "@OldLayoutId", OldLayoutId)
            Cmd.Execute(False)
            ' Drops the cached copy of the old layout so the next read gets the new bytes. For a
            ' new layout the key ends in 0.
            Cache.Remove("GetPrintLayoutByID" & OldLayoutId)
            FillList()
        Catch ex As Exception
            MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod(), ""))
        Finally
            ' The command is disposed whether or not the save failed.
            Cmd.Dispose()
        End Try
    End Sub

    Private Sub DeleteBtn_Click(sender As Object, e As EventArgs) Handles DeleteBtn.Click
        If Lists.SelectedItem Is Nothing Then Exit Sub
        ' No is the default button; only Yes deletes.
        If MyMsgBox(My.Resources.DeleteMSG, MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "", Nothing, "") <> MsgBoxResult.Yes Then Exit Sub
        Dim Cmd As New CustomCommand("[STPDeletePrintLayout]", Nothing, CommandType.StoredProcedure)
        Try
            Cmd.Parameters("@FKID", RP.RefId, "@LayoutID", CType(Lists.SelectedItem, ComboItem).Value)
            Cmd.Execute(False)
            FillList()
        Catch ex As Exception
            MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod(), ""))
        Finally
            Cmd.Dispose()
        End Try
    End Sub

    Private Sub ExportBtn_Click(sender As Object, e As EventArgs) Handles ExportBtn.Click
        If Lists.SelectedItem Is Nothing Then Exit Sub
        Dim Item As ComboItem = Lists.SelectedItem
        ' The suggested name is the layout name, ".p" and RefId with at least three digits; for
        ' example, layout Sales of grid 7 gives Sales.p007.
        Using Dlg As New SaveFileDialog With {.FileName = Item.DisplayText & ".p" & Format(RP.RefId, "000")}
            If Dlg.ShowDialog() = DialogResult.OK Then ExportPrintLayoutToFile(Item.Value, Dlg.FileName, RP.RefId)
        End Using
    End Sub

    ''' <summary>Writes print layout LayoutId of grid RefID to the file Path (the form that PackageUpdatesform reads back).</summary>
    Public Shared Sub ExportPrintLayoutToFile(LayoutId As Integer, Path As String, RefID As Integer)
        ' The file is created or overwritten with the layout's bytes.
        IO.File.WriteAllBytes(Path, ReportPrint.GetPrintLayoutStream(LayoutId, RefID))
    End Sub

    ''' <summary>Gives user ToUID the default print layouts that user FromUID chose.</summary>
    Public Shared Sub CopyDefaultPrintLayout(FromUID As Integer, ToUID As Integer)
        ' The Using block disposes the command even if Execute throws.
        Using Cmd As New CustomCommand("[STPCopyDefaultPrintLayout]", Nothing, CommandType.StoredProcedure)
            Cmd.Parameters("@FromUID", FromUID, "@ToUID", ToUID)
            Cmd.Execute(False)
        End Using
    End Sub
End Class
