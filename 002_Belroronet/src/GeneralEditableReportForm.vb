Imports PelvaVel.MySqlServer

''' <summary>
''' A data-driven report whose grid info is Updatable (it names an update, insert or delete
''' procedure): the report's rows are shown as GeneralReportForm shows them, the fields that the
''' procedure takes are editable, and Save sends the changed rows through AutoUpdateTable to the
''' grid info's procedures.
''' </summary>
Public Class GeneralEditableReportForm
    Inherits DevExpress.XtraEditors.XtraForm

    Public ChildFormProperties As New FormTools.ChildFormProperties(Me, FormTools.FormTypeEnum.MdiSizeable, Nothing)
    Private WithEvents GridLayoutManagerCTRL1 As New GridLayoutManagerCTRL
    Private ReadOnly MainGrid As New DevExpress.XtraGrid.GridControl
    Private ReadOnly MainGridView As New DevExpress.XtraGrid.Views.Grid.GridView
    Private WithEvents SaveBtn As New Button With {.Text = "Save", .Dock = DockStyle.Bottom}
    Private AU As AutoUpdateTable
    Private Params As Object()

    Public Sub New()
        MainGrid.MainView = MainGridView
        MainGridView.GridControl = MainGrid
        MainGrid.Dock = DockStyle.Fill
        GridLayoutManagerCTRL1.Dock = DockStyle.Top
        GridLayoutManagerCTRL1.GridControl = MainGrid
        GridLayoutManagerCTRL1.GridView = MainGridView
        Controls.Add(MainGrid)
        Controls.Add(GridLayoutManagerCTRL1)
        Controls.Add(SaveBtn)
        Size = New Size(800, 500)
    End Sub

    ''' <summary>
    ''' Opens the report of this grid info; Params as GeneralReportForm.CustomShow takes them.
    ''' </summary>
    Public Shared Sub CustomShow(ByVal GIM As GridInfosManager.GridInfosCLS, ByVal Params As Object())
        Dim Frm As New GeneralEditableReportForm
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

    Private Sub GeneralEditableReportForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        PublicTools.CustomizeGridApearence(MainGrid)
        GridLayoutManagerCTRL1.RestoreDefaultLayout()
        GridLayoutManagerCTRL1.RefreshData()
        ' The update procedure's parameters name the editable fields; insert and delete take the
        ' same list.
        Dim GIM = GridLayoutManagerCTRL1.GridInfoObject
        AutoUpdateTable.InitializeAutoUpdate(AU, MainGridView, If(GIM.UpdateStp, If(GIM.InsertStp, GIM.DeleteStp)), If(GIM.SysCodeField, ""), "", True, GIM.InsertStp, GIM.DeleteStp)
        AU.SetDatatable(TryCast(MainGrid.DataSource, DataTable))
        AU.MakeGridEditable()
    End Sub

    Private Sub GridLayoutManagerCTRL1_DataSourceChange(Cmd As CustomCommand, ByRef Cancel As Boolean) Handles GridLayoutManagerCTRL1.DataSourceChange
        If Params IsNot Nothing AndAlso Params.Length > 1 Then Cmd.Parameters(Params)
    End Sub

    Private Sub SaveBtn_Click(sender As Object, e As EventArgs) Handles SaveBtn.Click
        Try
            AU.Save()
            MyMsgBox(My.Resources.SuccecfulAction)
        Catch ex As Exception
            PelvaVel.MyMsg.MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod(), ""))
        End Try
    End Sub

    Private Sub GeneralEditableReportForm_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Try
            If WindowState = FormWindowState.Normal Then PelvaVel.MySetting.SqlSaveSetting("Interface." & Name & GridLayoutManagerCTRL1.GridInfoObject.Id & "Bound", PelvaVel.MySetting.ConvertBoundToSrting(Bounds), PelvaVel.MySetting.SettingType.Interface)
        Catch ex As Exception
        End Try
    End Sub
End Class
