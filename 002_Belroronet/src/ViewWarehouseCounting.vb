' Shows one saved warehouse counting record in a read-only MDI child form. CustomShow loads the
' record by id, copies its header values into the text fields and binds its body rows to the grid.
' It also sets up the grid and print layout controls, then shows the form and restores its saved
' bounds and layout. The loaded instance stays in a field, so the print and edit menus act on that
' same record. Both layout controls cancel their data-source refresh, so the grid keeps the loaded
' rows instead of running a query.
Option Compare Text
Imports PelvaVel

Public Class ViewWarehouseCounting
    Public ChildFormProperties As New FormTools.ChildFormProperties(Me, FormTools.FormTypeEnum.MdiSizeable, Nothing)
    Private FactorSysCode As Integer
    Private _Instance As WarehouseCountingCls

#Region " Load "
    Public Shared Sub CustomShow(Id As Integer)
        Try
            Dim NewForm As New ViewWarehouseCounting
            Dim GridInfoManager As New GridInfosManager("WarehouseCountingView", Nothing)

            Dim Inst As New WarehouseCountingCls(Id)

            NewForm.IdTXT.EditValue = Inst.Id
            ' When the local setting selects Gregorian dates, this shows the short date; otherwise
            ' it shows the stored Shamsi string. The time fields always come from the Gregorian
            ' value.
            NewForm.DateTXT.EditValue = IIf(LocalSets.MYDate.MiladiDate, Inst.MiladiDate.ToString("d"), Inst.ShamsiDate)
            NewForm.RegUserTXT.EditValue = Inst.RegUserName
            NewForm.EditUserTXT.EditValue = Inst.EditUserName
            NewForm.CodeTXT.EditValue = Inst.Code
            NewForm.TimeTXT.EditValue = Format(Inst.MiladiDate, "hh:mm:ss tt")
            NewForm.RegDateTXT.EditValue = IIf(LocalSets.MYDate.MiladiDate, Inst.RegMiladiDate.ToString("d"), Inst.RegShamsiDate)
            NewForm.EditDateTXT.EditValue = IIf(LocalSets.MYDate.MiladiDate, Inst.EditMiladiDate.ToString("d"), Inst.EditShamsiDate)
            NewForm.RegTimeTXT.EditValue = Format(Inst.RegMiladiDate, "hh:mm:ss tt")
            ' The edit time is filled only when an edit date exists, so a record that was never
            ' edited leaves the field blank.
            If Inst.EditShamsiDate <> "" Then NewForm.EditTimeTXT.EditValue = Format(Inst.EditMiladiDate, "hh:mm:ss tt")
            NewForm.CommandTXT.EditValue = Inst.Comment
            ' The "c" format uses the current culture's currency symbol and decimals.
            NewForm.DeficitAmountTXT.EditValue = Inst.DeficitAmount.ToString("c")
            NewForm.AdditionalAmountTXT.EditValue = Inst.AdditionalAmount.ToString("c")

            NewForm.DeficitQtyTXT.EditValue = Inst.DeficitQuantity
            NewForm.AdditionalQtyTXT.EditValue = Inst.AdditionalQuantity


            NewForm.MainGridLayoutManagerCTRL.GridInfoObject = GridInfoManager.DefaultGridInfo
            CustomizeGridApearence(NewForm.MainGrid)
            ' This binding lasts because the DataSourceChange handler cancels every refresh from
            ' the layout control.
            NewForm.MainGrid.DataSource = Inst.Body

            NewForm.MainGridLayoutManagerCTRL.PrintMode = GridLayoutManagerCTRL.PrintModeEnum.ReportFileMode
            NewForm.PrintGridLayoutManagerCTRL.GridInfoObject = PrintWarehouseCountingSystem.WarehouseCountingGim
            ' The print control gets a report object built from the same instance that the grid
            ' shows.
            NewForm.PrintGridLayoutManagerCTRL.RP._PrintReportGuid = New PrintWarehouseCountingSystem(Inst, Nothing)

            NewForm.MdiParent = AppVar.MainMIDIForm
            ' The instance is stored before Show, so it is already set when Load runs and when the
            ' menus are used.
            NewForm._Instance = Inst
            NewForm.Show()
            ' This runs after Show, so the saved bounds and layout are applied after Load has
            ' restored the default grid layout.
            NewForm.LoadFormSetting()
            NewForm.Focus()
        Catch ex As Exception
            ' If the user cancels, the method returns without a message. Any other error goes to
            ' the error box along with report text for the current method.
            If TypeOf ex Is MyObjects.UserCanceledException Then Exit Sub
            MyMsg.MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod, ""))
        End Try
    End Sub
    ''' <summary>
    ''' Setting Cancel for both controls stops them from running the command, so the grid keeps the
    ''' in-memory body rows.
    ''' </summary>
    Private Sub MainGridLayoutManagerCTRL_DataSourceChange(ByVal Cmd As MySqlServer.CustomCommand, ByRef Cancel As Boolean) Handles MainGridLayoutManagerCTRL.DataSourceChange, PrintGridLayoutManagerCTRL.DataSourceChange
        Cancel = True
    End Sub

    Private Sub OtherGridLayoutManagerCTRL_DataSourceChange(ByVal Cmd As MySqlServer.CustomCommand, ByRef Cancel As Boolean)
        Cancel = True
    End Sub

    ''' <summary>
    ''' Besides restoring the grid, Load shows the edit menu item only to users who hold the
    ''' TransferWareHouse_Edit policy.
    ''' </summary>
    Private Sub ViewFactorForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        MainGridLayoutManagerCTRL.RestoreDefaultLayout()
        MainGridLayoutManagerCTRL.RestoreDataSource()
        تغییرToolStripMenuItem1.Visible = CheckPolicy(UsermanagerCls.PolicyEnum.TransferWareHouse_Edit, True)
    End Sub


    Private Sub LoadFormSetting()
        Try
            Dim FormName As String = Name
            SetFormBounds(Me, FormName)
            Dim SpliterString As String = MySetting.SqlGetSetting("Interface." & FormName & "Spliter", "", , FormName & "Spliter")
            FormLayout.RestoreFormLayoutFromDataBase(TransferViewLayout, Name)
            Menu1.Active()
        Catch ex As Exception
        End Try
    End Sub


    Private Sub SaveFormSetting()
        Try
            Dim FormName As String = Name
            ' Bounds are saved only in the Normal window state, so a maximized or minimized size
            ' never replaces the stored normal size.
            If WindowState = FormWindowState.Normal Then MySetting.SqlSaveSetting("Interface." & FormName & "Bound", MySetting.ConvertBoundToSrting(Bounds))
            FormLayout.AddFormLayoutToDataBase(TransferViewLayout, Name)
        Catch ex As Exception
        End Try
    End Sub
#End Region



    Private Sub FactorForm_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        If ProgramSetting.Program.SaveFormOnExit Then SaveFormSetting()
    End Sub

    Private Sub چاپToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles چاپToolStripMenuItem.Click
        PrintWarehouseCountingSystem.PrintWarehouseCounting(_Instance, False, Nothing)
    End Sub

    Private Sub SelectPrintLayoutM_Click(sender As Object, e As EventArgs) Handles SelectPrintLayoutM.Click
        ' This opens the print layout settings for the grid info that the counting print uses.
        PrintingLayoutSettingFrm.CustomShow(PrintWarehouseCountingSystem.WarehouseCountingGim.Id)
    End Sub

    Private Sub تغییرToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles تغییرToolStripMenuItem1.Click
        ' Editing is refused when another counting exists after this record's date. The user sees
        ' an error and the edit form does not open.
        If WarehouseCountingCls.IsExistsAfterDate(_Instance.MiladiDate) Then
            MyMsg.MyErrorMsgBox(My.Resources.WarehouseCountingEditBeforeDateErr, Nothing, "")
            Exit Sub
        End If
        WarehouseCountingFrm.CustomShow(_Instance.Id)
    End Sub
End Class
