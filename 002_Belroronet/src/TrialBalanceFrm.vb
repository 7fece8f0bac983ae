' Shows a trial balance as an MDI child window, with one tree list and three grids that split the
' same stored-procedure result by its Type column into levels 1, 2 and 3. CustomShow creates the
' form, shows it, and then calls LoadFormSetting. LoadFormSetting restores the layout, fills the
' project list and the date range, and then calls GetData. GetData runs again from the refresh
' button and whenever a level's layout manager raises DataSourceChange. Each level tab sets up its
' grid layout the first time the tab is shown.
Imports PelvaVel
Imports PelvaVel.myTools
Imports PelvaVel.MySqlServer

Public Class TrialBalanceFrm
  Public Shared Sub CustomShow()
    Dim TF As TrialBalanceFrm
    Dim TFGridInfo As GridInfosManager
    Dim TFGridInfoCol
    TF = Nothing
    Try
      ' When some other form is active, focus moves to an already open trial balance instead of
      ' opening a second one, and the method ends there.
      If AppVar.MainMIDIForm.ActiveMdiChild Is Nothing OrElse
          Not TypeOf AppVar.MainMIDIForm.ActiveMdiChild Is TrialBalanceFrm Then
        For Each __Form As Form In My.Application.OpenForms
          If TypeOf __Form Is TrialBalanceFrm Then
            __Form.Focus()
            Exit Sub
          End If
        Next
      End If
      TFGridInfo = New GridInfosManager("LeadAccountDocDetails", Nothing)
      TFGridInfoCol = TFGridInfo.DefaultGridInfo
      TF = New TrialBalanceFrm
      TF.MdiParent = AppVar.MainMIDIForm
      TF.Show()
      ' Runs after Show, so the layout restore and the data load act on a form that is already
      ' parented and visible.
      TF.LoadFormSetting()
      TF.Focus()
    Catch ex As Exception
      MyMsg.MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod, ""))
      ' TF is Nothing until construction succeeds, so only a partly created form is disposed.
      If Not (TF Is Nothing) Then TF.Dispose()
    End Try
  End Sub

  Public Sub LoadFormSetting()
    FormLayout.RestoreFormLayoutFromDataBase(MainLayout, Name)
    LoadProjectList()
    ' -1 stands for no project, and GetData passes this value through NullFilter with -1.
    ProjectCmb.EditValue = -1
    StartDateBox.ShamsiDate = ChartsProvider.GetFirstDocDate()
    ' The date range has to be set before GetData, because GetData reads both date boxes as
    ' procedure parameters.
    EndDateBox.ShamsiDate = ChartsProvider.GetLastDocDate()
    GetData()
    ' The project filter can only be changed when the lock allows the Project feature, but it
    ' still takes part in the query at -1.
    ProjectCmb.Enabled = AppVar.LockInfo.CheckFeature(LockCls.Feature.Project)
  End Sub
  Public Sub LoadProjectList()
    ProjectCmb.Properties.DataSource = ProjectFrm.ProjectList()
  End Sub
  ''' <summary>
  ''' Runs again when any level's layout manager raises DataSourceChange, so the query is repeated
  ''' with the current dates and project.
  ''' </summary>
  Public Sub GetData() Handles Level1LayoutManagerCTRL.DataSourceChange, Level2LayoutManagerCTRL.DataSourceChange, Level3LayoutManagerCTRL.DataSourceChange
    Using MyCmd As New CustomCommand("STPTreeList_TrialBalance", Nothing, CommandType.StoredProcedure, Nothing, False, False, 0)

      Try
        MyCmd.Parameters(
                "@StartDate", StartDateBox.EditValue,
                "@EndDate", EndDateBox.EditValue,
                "@ProjecID", DataTools.NullFilter(ProjectCmb.EditValue, -1),
                "@__YearId", AppVar.YearId
        )
        Dim _Table As DataTable = MyCmd.Fill
        ' The tree list binds to the result of a second Fill, and _Table is kept only for
        ' splitting into the level grids.
        MainTreeList.DataSource = MyCmd.Fill()

        ' For example, level 2 gives the filter "Type = 2", so only rows whose Type column is 2
        ' reach Level2Grid.
        Dim Level1Expression As String = String.Format(
"Type = {0}", 1)
        Dim Level2Expression As String = String.Format(
"Type = {0}", 2)
        Dim Level3Expression As String = String.Format(
"Type = {0}", 3)

        ' Filter records from our main DataTable. 
        Dim Level1Filter() As DataRow = _Table.Select(Level1Expression)
        Dim Level2Filter() As DataRow = _Table.Select(Level2Expression)
        Dim Level3Filter() As DataRow = _Table.Select(Level3Expression)

        ' Selected row arrays contain the filtered records. 
        ' CopyToDataTable() creates a copy of them as a data table 
        Level1Grid.DataSource = If(Level1Filter.Length > 0, Level1Filter.CopyToDataTable(), _Table.Clone())
        Level2Grid.DataSource = If(Level2Filter.Length > 0, Level2Filter.CopyToDataTable(), _Table.Clone())
        Level3Grid.DataSource = If(Level3Filter.Length > 0, Level3Filter.CopyToDataTable(), _Table.Clone())
      Catch ex As Exception
        MyMsg.MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod, ""))
      End Try
    End Using
  End Sub

  Private Sub SimpleButton1_Click(sender As Object, e As EventArgs) Handles SimpleButton1.Click
    GetData()
  End Sub

  Private Sub btnPrint_Click(sender As Object, e As EventArgs) Handles btnPrint.Click
    Try
      MainTreeList.ShowPrintPreview()
    Catch ex As Exception
      MyMsg.MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod, ""))
    End Try
  End Sub

#Region "Tabs"
  Private Sub Level1LoadData()
    Level1View.ShowLoadingPanel()
    Level1LayoutManagerCTRL.GridMenuVisible = True
    Level1LayoutManagerCTRL.PrintMenuVisible = True
    Level1LayoutManagerCTRL.SearchMenuVisible = True
    Level1LayoutManagerCTRL.RefreshMenuVisible = False
    ' Each level reads its own grid info key, so the three grids keep separate layouts.
    Level1LayoutManagerCTRL.GridInfoObject = (New GridInfosManager("TrialBalanceAccountLevel1", Nothing)).DefaultGridInfo
    Level1LayoutManagerCTRL.RestoreDefaultLayout()
    Level1View.HideLoadingPanel()
  End Sub

  Private Sub Level1Tab_Shown(sender As Object, e As EventArgs) Handles Level1Tab.Shown
    Try
      Level1LoadData()
    Catch ex As Exception
      MyMsg.MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod, ""))
    Finally
      ' Hides the loading panel even when Level1LoadData throws before its own hide call.
      Level1View.HideLoadingPanel()
    End Try
  End Sub


  Private Sub Level2LoadData()
    Level2View.ShowLoadingPanel()
    Level2LayoutManagerCTRL.GridMenuVisible = True
    Level2LayoutManagerCTRL.PrintMenuVisible = True
    Level2LayoutManagerCTRL.SearchMenuVisible = True
    Level2LayoutManagerCTRL.RefreshMenuVisible = False
    Level2LayoutManagerCTRL.GridInfoObject = (New GridInfosManager("TrialBalanceAccountLevel2", Nothing)).DefaultGridInfo
    Level2LayoutManagerCTRL.RestoreDefaultLayout()
    Level2View.HideLoadingPanel()
  End Sub

  Private Sub Level2Tab_Shown(sender As Object, e As EventArgs) Handles Level2Tab.Shown
    Try
      Level2LoadData()
    Catch ex As Exception
      MyMsg.MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod, ""))
    Finally
      ' Hides the loading panel even when Level2LoadData throws before its own hide call.
      Level2View.HideLoadingPanel()
    End Try
  End Sub

  Private Sub Level3LoadData()
    Level3View.ShowLoadingPanel()
    Level3LayoutManagerCTRL.GridMenuVisible = True
    Level3LayoutManagerCTRL.PrintMenuVisible = True
    Level3LayoutManagerCTRL.SearchMenuVisible = True
    Level3LayoutManagerCTRL.RefreshMenuVisible = False
    Level3LayoutManagerCTRL.GridInfoObject = (New GridInfosManager("TrialBalanceAccountLevel3", Nothing)).DefaultGridInfo
    Level3LayoutManagerCTRL.RestoreDefaultLayout()
    Level3View.HideLoadingPanel()
  End Sub

  Private Sub Level3Tab_Shown(sender As Object, e As EventArgs) Handles Level3Tab.Shown
    Try
      Level3LoadData()
    Catch ex As Exception
      MyMsg.MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod, ""))
    Finally
      ' Hides the loading panel even when Level3LoadData throws before its own hide call.
      Level3View.HideLoadingPanel()
    End Try
  End Sub

#End Region

End Class
