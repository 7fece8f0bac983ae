' A read-only MDI child window that shows one distribution record: header fields in editors, body
' rows in a grid, plus print and edit actions. CustomShow is the only entry point: it checks the
' policy, loads a DistributionCls by serial, fills the editors, binds the body to the main grid
' and builds the print object, then shows the form and restores its saved bounds and layout. The
' _Distribution field keeps the loaded record for the print and edit menu handlers. Both grid
' layout managers have their data-source reloads cancelled, so the grid keeps the rows bound in
' CustomShow.
Imports DevExpress.XtraGrid
Imports DevExpress.XtraEditors
Imports DevExpress.XtraBars

Public Class ViewDistribution
    Public ChildFormProperties As New FormTools.ChildFormProperties(Me, FormTools.FormTypeEnum.MdiSizeable, Nothing)

    Private FactorSysCode As Integer

    Private _Distribution As DistributionCls

    ''' <summary>
    ''' Creates, fills and shows a new instance; returns without showing anything if the policy
    ''' check fails. A UserCanceledException ends it quietly, while any other exception shows an
    ''' error box with email error text.
    ''' </summary>
    Public Shared Sub CustomShow(ByVal DistributionSerial As Integer)
        Try
            If Not PublicTools.CheckPolicy(UsermanagerCls.PolicyEnum.DistributionList, False) Then Return
            Dim Form As New ViewDistribution()
            Dim MainGridInfo = New GridInfosManager("DistributionView", Nothing)

            Dim Distribution = New DistributionCls(DistributionSerial)
            Form.FactorSysCode = Distribution.DistributionSerial

            ' IIf evaluates both branches, so both date properties are always read; the MiladiDate
            ' local setting picks a short-date string of the Miladi date or the stored
            ' DistributionDate.
            Form.DateBox.EditValue = IIf(PelvaVel.LocalSets.MYDate.MiladiDate,
                                     Distribution.DistributionMiladiDate.ToString("d"),
                                     Distribution.DistributionDate)

            Form.UserBox.EditValue = Distribution.UserName

            Form.PricingNoBox.EditValue = Distribution.DistributionNo

            Form.SerialBox.EditValue = Distribution.DistributionSerial
            Form.Field1Box.EditValue = Distribution.Field1
            Form.Field2Box.EditValue = Distribution.Field2
            Form.Field3Box.EditValue = Distribution.Field3
            Form.DistributorBox.EditValue = Distribution.DistributorName
            Form.DriverBox.EditValue = Distribution.DriverName
            Form.CarBox.EditValue = Distribution.CarTitle
            ' Shows the time part of the system Miladi date on a 12-hour clock with an AM/PM
            ' designator.
            Form.TimeBox.EditValue = Format(Distribution.SysMiladiDate, "hh:mm:ss tt")
            Form.SystemDateBox.EditValue = IIf(PelvaVel.LocalSets.MYDate.MiladiDate,
                                     Distribution.SysMiladiDate.ToString("d"),
                                     Distribution.SysShamsiDate)
            Form.CommentBox.EditValue = Distribution.Comment


            Form.MainGridLayoutManagerCTRL.GridInfoObject = MainGridInfo.DefaultGridInfo()
            PublicTools.CustomizeGridApearence(Form.MainGrid)
            ' The body rows are bound directly rather than loaded through a command, which is why
            ' the DataSourceChange handler cancels reloads.
            Form.MainGrid.DataSource = Distribution.DistributionBody
            Form.MainGridLayoutManagerCTRL.PrintMode = GridLayoutManagerCTRL.PrintModeEnum.ReportFileMode

            Form.PrintGridLayoutManagerCTRL.GridInfoObject = PrintDistributionSystem.DistributionGim()

            ' Builds the print object from the same loaded record, so a printout matches the data
            ' on screen.
            Form.PrintGridLayoutManagerCTRL.RP._PrintReportGuid = New PrintDistributionSystem(Distribution, Nothing)

            Form.MdiParent = AppVar.MainMIDIForm
            ' Must be set before the user can reach the menus, whose handlers read it.
            Form._Distribution = Distribution
            Form.Show()
            ' Runs after Show, so the saved bounds and layout are applied once Load has restored
            ' the default grid layout.
            Form.LoadFormSetting()
            Form.Focus()
        Catch ex As Exception
            If TypeOf ex Is PelvaVel.MyObjects.UserCanceledException Then Return
            PelvaVel.MyMsg.MyErrorMsgBox(ex, "", False,
                                PublicTools.EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod, ""))
        End Try
    End Sub
    ''' <summary>
    ''' Cancelling stops either layout manager from replacing the grid's data with a command result.
    ''' </summary>
    Private Sub MainGridLayoutManagerCTRL_DataSourceChange(cmd As PelvaVel.MySqlServer.CustomCommand, ByRef Cancel As Boolean) _
        Handles MainGridLayoutManagerCTRL.DataSourceChange, PrintGridLayoutManagerCTRL.DataSourceChange

        Cancel = True
    End Sub

    Private Sub OtherGridLayoutManagerCTRL_DataSourceChange(cmd As PelvaVel.MySqlServer.CustomCommand, ByRef Cancel As Boolean)
        Cancel = True
    End Sub
    ''' <summary>
    ''' Runs during Show. The edit menu item stays visible only when the user holds the edit policy.
    ''' </summary>
    Private Sub ViewFactorForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        MainGridLayoutManagerCTRL.RestoreDefaultLayout()
        MainGridLayoutManagerCTRL.RestoreDataSource()


        تغییرToolStripMenuItem1.Visible = PublicTools.CheckPolicy(UsermanagerCls.PolicyEnum.TransferWareHouse_Edit, True)
    End Sub

    Private Sub LoadFormSetting()
        ' Errors are swallowed so a missing or bad stored setting never stops the form from
        ' opening.
        Try
            Dim me_name As String = Me.Name

            PublicTools.SetFormBounds(Me, me_name)
            Dim Spliter As String = PelvaVel.MySetting.SqlGetSetting("Interface." & me_name & "Spliter", "", PelvaVel.MySetting.SettingType.User, me_name & "Spliter")
            FormLayout.RestoreFormLayoutFromDataBase(TransferViewLayout, Me.Name)
            Menu1.Active()
        Catch
        End Try
    End Sub

    Private Sub SaveFormSetting()
        Try
            Dim me_name As String = Me.Name

            ' Bounds are stored only in the Normal state, so maximized or minimized bounds never
            ' overwrite the saved size.
            If Me.WindowState = FormWindowState.Normal Then
                PelvaVel.MySetting.SqlSaveSetting("Interface." & me_name & "Bound",
                                           PelvaVel.MySetting.ConvertBoundToSrting(Me.Bounds), PelvaVel.MySetting.SettingType.User)
            End If
            FormLayout.AddFormLayoutToDataBase(TransferViewLayout, Me.Name)
        Catch
        End Try
    End Sub

    Private Sub FactorForm_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' Settings are saved only when the program-wide SaveFormOnExit option is on.
        If ProgramSetting.Program.SaveFormOnExit Then
            SaveFormSetting()
        End If
    End Sub

    Private Sub چاپToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles چاپToolStripMenuItem.Click
        PrintDistributionSystem.PrintDistribution(_Distribution, False, Nothing)
    End Sub

    Private Sub SelectPrintLayoutM_Click(sender As Object, e As EventArgs) Handles SelectPrintLayoutM.Click
        ' Opens the print layout settings for the Id of the distribution print grid info.
        PrintingLayoutSettingFrm.CustomShow(PrintDistributionSystem.DistributionGim().Id)
    End Sub

    Private Sub تغییرToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles تغییرToolStripMenuItem1.Click
        ' Opens the editing form for the same serial as the record shown here.
        DistributionForm.CustomShow(_Distribution.DistributionSerial)
    End Sub
End Class
