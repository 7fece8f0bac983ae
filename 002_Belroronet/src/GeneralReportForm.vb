Imports PelvaVel.MySqlServer

''' <summary>
''' A data-driven report: the grid info names the stored procedure and layout, and the caller's
''' name/value pairs fill the procedure's parameters before the grid loads.
''' </summary>
Public Class GeneralReportForm
    Inherits DevExpress.XtraEditors.XtraForm

    Public ChildFormProperties As New FormTools.ChildFormProperties(Me, FormTools.FormTypeEnum.MdiSizeable, Nothing)
    Private WithEvents GridLayoutManagerCTRL1 As New GridLayoutManagerCTRL
    Private ReadOnly MainGrid As New DevExpress.XtraGrid.GridControl
    Private ReadOnly MainGridView As New DevExpress.XtraGrid.Views.Grid.GridView
    Private WithEvents ContMenu As New FlexibleDetailContextMenu
    Private Params As Object()

    Protected Sub New()
        MainGrid.MainView = MainGridView
        MainGridView.GridControl = MainGrid
        MainGrid.Dock = DockStyle.Fill
        GridLayoutManagerCTRL1.Dock = DockStyle.Top
        GridLayoutManagerCTRL1.GridControl = MainGrid
        GridLayoutManagerCTRL1.GridView = MainGridView
        Controls.Add(MainGrid)
        Controls.Add(GridLayoutManagerCTRL1)
        Size = New Size(800, 500)
    End Sub

    ''' <summary>
    ''' Opens the report of this grid info. Params is a flat list of parameter names and values,
    ''' e.g. {"GoodCode", 12}; Nothing leaves the parameters to the grid's own dialog.
    ''' </summary>
    Public Shared Sub CustomShow(ByVal GIM As GridInfosManager.GridInfosCLS, ByVal Params As Object())
        ShowReport(New GeneralReportForm, GIM, Params)
    End Sub

    Protected Shared Sub ShowReport(ByVal Frm As GeneralReportForm, ByVal GIM As GridInfosManager.GridInfosCLS, ByVal Params As Object())
        Try
            Frm.Params = Params
            Frm.Text = GIM.DisplayName
            Frm.GridLayoutManagerCTRL1.GridInfoObject = GIM
            Frm.MdiParent = AppVar.MainMIDIForm
            Frm.Show()
            PublicTools.SetFormBounds(Frm, Frm.Name & GIM.Id)
        Catch ex As Exception
            Frm.Dispose()
            PelvaVel.MyMsg.MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod(), ""))
        End Try
    End Sub

    Private Sub GeneralReportForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        PublicTools.CustomizeGridApearence(MainGrid)
        GridLayoutManagerCTRL1.RestoreDefaultLayout()
        GridLayoutManagerCTRL1.RefreshData()
        ' Right-click on a row offers the actions of the good, person or document it shows.
        ContMenu.Grid = MainGrid
    End Sub

    Private Sub GridLayoutManagerCTRL1_DataSourceChange(Cmd As CustomCommand, ByRef Cancel As Boolean) Handles GridLayoutManagerCTRL1.DataSourceChange
        If Params IsNot Nothing AndAlso Params.Length > 1 Then Cmd.Parameters(Params)
    End Sub

    Private Sub GeneralReportForm_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Try
            If WindowState = FormWindowState.Normal Then PelvaVel.MySetting.SqlSaveSetting("Interface." & Name & GridLayoutManagerCTRL1.GridInfoObject.Id & "Bound", PelvaVel.MySetting.ConvertBoundToSrting(Bounds), PelvaVel.MySetting.SettingType.Interface)
        Catch ex As Exception
        End Try
    End Sub
End Class
