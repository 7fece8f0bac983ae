' A view window for one pricing record. CustomShow checks the pricing policy, loads a PricingCls
' by serial, copies its header values into the boxes, binds its body rows to the main grid and
' wires a print report built from the same record, then shows the form and applies its saved
' bounds and layout. Both grid layout controls cancel every data-source change, so the grid keeps
' the body it was given. Closing saves bounds and layout when the program setting asks for it.
' Menu and button handlers print, pick a print layout, open the edit form, or re-price goods
' through a stored procedure.
Imports PelvaVel
Imports PelvaVel.LocalSets
Imports PelvaVel.MyMsg
Imports PelvaVel.MyObjects
Imports PelvaVel.MySqlServer

Public Class ViewPricing

    Public ChildFormProperties As New FormTools.ChildFormProperties(Me, FormTools.FormTypeEnum.MdiSizeable, Nothing)

    Dim FactorSysCode As Integer
    ''' <summary>
    ''' Holds the loaded record for the print, edit and re-pricing handlers. It is set before Show,
    ''' so it is filled before the user can click anything.
    ''' </summary>
    Dim _Pricing As PricingCls


    Public Shared Sub CustomShow(PricingSerial As Integer)
        Try
            ' When the check fails, the method returns before any form or record is created.
            If Not CheckPolicy(UsermanagerCls.PolicyEnum.Pricing, False) Then Exit Sub
            Dim Frm As New ViewPricing
            Dim GIM As New GridInfosManager("PricingView", Nothing)
            Dim dt As New PricingCls(PricingSerial)


            Frm.FactorSysCode = dt.PricingSerial

            ' IIf evaluates both branches. Gregorian mode shows the short-date text; otherwise the
            ' stored PricingDate is shown.
            Frm.DateBox.EditValue = IIf(MYDate.MiladiDate, dt.PricingMiladiDate.ToString("d"), dt.PricingDate)
            Frm.UserBox.EditValue = dt.UserName
            Frm.PricingNoBox.EditValue = dt.PricingNo
            Frm.SerialBox.EditValue = dt.PricingSerial

            Frm.Field1Box.EditValue = dt.Field1
            Frm.Field2Box.EditValue = dt.Field2
            Frm.Field3Box.EditValue = dt.Field3

            Frm.TasviehDayBox.EditValue = dt.TasviehDay

            Frm.AccountBox.EditValue = dt.AccountName
            ' "hh" with "tt" gives a 12-hour clock, so 14:05:09 is shown as 02:05:09 PM.
            Frm.TimeBox.EditValue = Format(dt.SysMiladiDate, "hh:mm:ss tt")
            Frm.SystemDateBox.EditValue = IIf(MYDate.MiladiDate, dt.SysMiladiDate.ToString("d"), dt.SysShamsiDate)
            Frm.CommentBox.EditValue = dt.Comment
            ' with Grids
            Frm.MainGridLayoutManagerCTRL.GridInfoObject = GIM.DefaultGridInfo
            CustomizeGridApearence(Frm.MainGrid)
            ' The body rows are bound directly. The cancelled DataSourceChange handlers stop the
            ' layout control from replacing them.
            Frm.MainGrid.DataSource = dt.PricingBody


            Frm.MainGridLayoutManagerCTRL.PrintMode = GridLayoutManagerCTRL.PrintModeEnum.ReportFileMode
            Frm.PrintGridLayoutManagerCTRL.GridInfoObject = PrintPricingSystem.PricingGim
            ' The report object gets the same record, so the print layout previews the data shown
            ' on screen.
            Frm.PrintGridLayoutManagerCTRL.RP._PrintReportGuid = New PrintPricingSystem(dt, Nothing)

            Frm.MdiParent = AppVar.MainMIDIForm
            Frm._Pricing = dt
            ' Show raises Load, which restores the default grid layout. LoadFormSetting runs
            ' afterwards, so the stored bounds and layout override those defaults.
            Frm.Show()
            Frm.LoadFormSetting()
            Frm.Focus()
        Catch ex As Exception
            ' A user cancellation closes silently. Any other error is reported.
            If Not TypeOf ex Is UserCanceledException Then
                MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod, ""))
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Setting Cancel on both grid controls keeps them from rebuilding their data from a command.
    ''' </summary>
    Private Sub MainGridLayoutManagerCTRL_DataSourceChange(ByVal Cmd As PelvaVel.MySqlServer.CustomCommand, ByRef Cancel As Boolean) Handles MainGridLayoutManagerCTRL.DataSourceChange, PrintGridLayoutManagerCTRL.DataSourceChange
        Cancel = True
    End Sub

    Private Sub OtherGridLayoutManagerCTRL_DataSourceChange(ByVal Cmd As PelvaVel.MySqlServer.CustomCommand, ByRef Cancel As Boolean)
        Cancel = True
    End Sub

    Private Sub ViewFactorForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The edit menu item is made visible only when the Pricing_Edit policy check passes.
        MainGridLayoutManagerCTRL.RestoreDefaultLayout()
        MainGridLayoutManagerCTRL.RestoreDataSource()
        تغییرToolStripMenuItem1.Visible = CheckPolicy(UsermanagerCls.PolicyEnum.Pricing_Edit, True)

    End Sub

    Private Sub LoadFormSetting()
        ' Any failure while restoring settings is ignored, so the form still opens.
        Try
            Dim Section As String = Me.Name
            SetFormBounds(Me, Section)
            Dim Spliters As String = MySetting.SqlGetSetting("Interface." & Section & "Spliter", "", MySetting.SettingType.Others, Section & "Spliter")
            FormLayout.RestoreFormLayoutFromDataBase(TransferViewLayout, Me.Name)
            Menu1.Active()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub SaveFormSetting()
        Try
            Dim Section As String = Me.Name

            ' Bounds are saved only in the Normal state. A maximized or minimized window does not
            ' overwrite the last normal size.
            If Me.WindowState = FormWindowState.Normal Then
                MySetting.SqlSaveSetting("Interface." & Section & "Bound", MySetting.ConvertBoundToSrting(Me.Bounds), MySetting.SettingType.Others)
            End If

            FormLayout.AddFormLayoutToDataBase(TransferViewLayout, Me.Name)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub FactorForm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        If ProgramSetting.Program.SaveFormOnExit Then
            SaveFormSetting()
        End If
    End Sub

    Private Sub چاپToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles چاپToolStripMenuItem.Click
        PrintPricingSystem.PrintPricing(_Pricing, False, Nothing)
    End Sub

    Private Sub SelectPrintLayoutM_Click(sender As Object, e As EventArgs) Handles SelectPrintLayoutM.Click
        PrintingLayoutSettingFrm.CustomShow(PrintPricingSystem.PricingGim.Id)
    End Sub

    Private Sub تغییرToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles تغییرToolStripMenuItem1.Click
        ' Opens the edit form for the same serial. This view keeps the values it already loaded.
        PricingForm.CustomShow(_Pricing.PricingSerial)
    End Sub

    Private Sub RePricingBTN_Click(sender As Object, e As EventArgs) Handles RePricingBTN.Click
        Try
            ' Answering No ends the handler before the stored procedure runs.
            If MyMsgBox(My.Resources.RePricingGoodsAlarm, MsgBoxStyle.Question + MsgBoxStyle.YesNo, "", Nothing, "") = MsgBoxResult.No Then Exit Sub
            Dim C As New CustomCommand("[STPRePricingGoods]", Nothing, CommandType.StoredProcedure, Nothing, False, False, 0)
            Try
                ' The procedure's ID parameter is the serial of the record on display.
                C.Parameters("ID", _Pricing.PricingSerial)
                C.Execute(False)
            Finally
                ' The command is disposed even when Execute throws. The outer Catch then reports
                ' the error, and the success message is skipped.
                C.Dispose()
            End Try
            MyMsgBox(My.Resources.SuccecfulAction, MsgBoxStyle.OkOnly, "", Nothing, "")
        Catch ex As Exception
            MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod, ""))
        End Try
    End Sub
End Class
