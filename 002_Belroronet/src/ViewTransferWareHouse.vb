' Shows a read-only view of one warehouse transfer as an MDI child form. CustomShow loads the
' record by serial and fills the header boxes. It binds the transfer body to the main grid and
' gives the print grid a report object built from the same record. It keeps the record in
' _Transfer, then shows the form and restores its saved layout. Both grid layout managers cancel
' data-source changes, so the grids keep the data bound here. Menu items print the record, choose
' a print layout, or open the edit form for the same serial.
Imports PelvaVel
Imports PelvaVel.LocalSets

Public Class ViewTransferWareHouse
    ''' <summary>
    ''' Every field, including _Transfer, is set before Show, so the menu handlers can use the
    ''' record. A UserCanceledException is dropped silently, and any other exception goes to the
    ''' error message box.
    ''' </summary>
    Public Shared Sub CustomShow(ByVal TransferSerialNo As Integer)
        Try
            Dim frm As New ViewTransferWareHouse
            Dim tmp As New GridInfosManager("TransferWareHoseView", Nothing)
            Dim _Transfer As New TransferWareHoseCls(TransferSerialNo)
            frm.FactorSysCode = _Transfer.TransferSerial
            ' IIf evaluates both of its branches, so CCDate runs whether or not MiladiDate is set.
            frm.DateBox.Text = IIf(MYDate.MiladiDate, MYDate.CCDate(_Transfer.TransferDate).ToString("d"), _Transfer.TransferDate)
            frm.UserBox.Text = _Transfer.UserName
            frm.InvoiceNoBox.Text = _Transfer.TransferNo
            frm.SerialLbl.Text = _Transfer.TransferSerial
            frm.TimeBox.Text = Format(_Transfer.SysDate, "hh:mm:ss tt")
            frm.SystemDateBox.Text = IIf(MYDate.MiladiDate, _Transfer.SysDate.ToString("d"), MYDate.DateString(_Transfer.SysDate, MYDate.DateStringType.Normal))
            frm.CommentBox.Text = _Transfer.Comment
            ' The grid info and appearance are applied before DataSource is assigned, so the
            ' columns are set up when the rows arrive.
            frm.MainGridLayoutManagerCTRL.GridInfoObject = tmp.DefaultGridInfo
            CustomizeGridApearence(frm.MainGrid)
            frm.MainGrid.DataSource = _Transfer.TransferBody
            frm.MainGridLayoutManagerCTRL.PrintMode = GridLayoutManagerCTRL.PrintModeEnum.ReportFileMode

            frm.PrintGridLayoutManagerCTRL.GridInfoObject = PrintTransferWareHouseSystem.TransferGim
            ' The report object for the print grid is built from the same loaded record that the
            ' main grid shows.
            frm.PrintGridLayoutManagerCTRL.RP._PrintReportGuid = New PrintTransferWareHouseSystem(_Transfer, Nothing)
            frm.MdiParent = AppVar.MainMIDIForm
            frm._Transfer = _Transfer
            frm.Show()
            frm.LoadFormSetting()
            frm.Focus()
        Catch ex As Exception
            If TypeOf ex Is MyObjects.UserCanceledException = False Then
                MyMsg.MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod(), ""))
            End If
        End Try
    End Sub
    Public ChildFormProperties As New FormTools.ChildFormProperties(Me, FormTools.FormTypeEnum.MdiSizeable, Nothing)
    Dim FactorSysCode As Integer
    Dim _Transfer As TransferWareHoseCls
    ''' <summary>
    ''' Both layout managers are handled here; setting Cancel on every request keeps the grids on
    ''' the data assigned in CustomShow.
    ''' </summary>
    Private Sub MainGridLayoutManagerCTRL_DataSourceChange(ByVal Cmd As MySqlServer.CustomCommand, ByRef Cancel As Boolean) Handles PrintGridLayoutManagerCTRL.DataSourceChange, MainGridLayoutManagerCTRL.DataSourceChange
        Cancel = True
    End Sub

    Private Sub OtherGridLayoutManagerCTRL_DataSourceChange(ByVal Cmd As MySqlServer.CustomCommand, ByRef Cancel As Boolean)
        Cancel = True
    End Sub

    ''' <summary>
    ''' This runs during frm.Show(), which comes before CustomShow calls LoadFormSetting.
    ''' </summary>
    Private Sub ViewFactorForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        MainGridLayoutManagerCTRL.RestoreDefaultLayout()
        MainGridLayoutManagerCTRL.RestoreDataSource()
        تغییرToolStripMenuItem1.Visible = CheckPolicy(UsermanagerCls.PolicyEnum.TransferWareHouse_Edit, True)
    End Sub


#Region " Layout "

    ''' <summary>
    ''' The form bounds and the saved layout are read by form name; any exception is swallowed, so
    ''' the form stays open without its saved settings.
    ''' </summary>
    Private Sub LoadFormSetting()
        Try
            Dim FormName As String = Me.Name
            SetFormBounds(Me, FormName)
            Dim Spliter As String
            Spliter = MySetting.SqlGetSetting("Interface." & FormName & "Spliter", "", MySetting.SettingType.Local, FormName & "Spliter")
            FormLayout.RestoreFormLayoutFromDataBase(Me.TransferViewLayout, Me.Name)
            Me.Menu1.Active()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub SaveFormSetting()
        Try
            Dim FormName As String = Me.Name
            ' Bounds are saved only in the Normal state, so maximized or minimized sizes never
            ' replace the stored bounds.
            If (Me.WindowState = FormWindowState.Normal) Then MySetting.SqlSaveSetting("Interface." & FormName & "Bound", MySetting.ConvertBoundToSrting(Me.Bounds), MySetting.SettingType.Local)

            FormLayout.AddFormLayoutToDataBase(Me.TransferViewLayout, Me.Name)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub FactorForm_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Settings are saved on close only when the program-wide option is on.
        If ProgramSetting.Program.SaveFormOnExit Then
            SaveFormSetting()
        End If
    End Sub

#End Region

    Private Sub چاپToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles چاپToolStripMenuItem.Click
        ' Prints the record that was stored in _Transfer by CustomShow.
        PrintTransferWareHouseSystem.PrintTransferWarehouse(_Transfer, False, Nothing)
    End Sub

    Private Sub SelectPrintLayoutM_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SelectPrintLayoutM.Click
        PrintingLayoutSettingFrm.CustomShow(PrintTransferWareHouseSystem.TransferGim.Id)
    End Sub
    Private Sub تغییرToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles تغییرToolStripMenuItem1.Click
        ' Opens the edit form for this record's serial.
        TransferWareHoseForm.CustomShow(_Transfer.TransferSerial)
    End Sub

End Class
