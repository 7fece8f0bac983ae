' A menu-strip control that drives a DevExpress grid from a stored grid definition. Assigning
' GridInfoObject builds the layout controller (GL), the report printer (RP), the filter set (GF)
' and an optional detail control, and then fills the layout, filter and print-design menus from
' them. RestoreDataSource runs the definition's stored procedure through a CustomCommand and binds
' the result to GridControl. For a master-detail definition it also fills the detail control and
' links both tables with a DataSet relation. GridControl or GridView, and PrintMode, must be set
' before GridInfoObject, and GridInfoObject must be set before any fill, print or menu action,
' because those use the objects the setter creates.
Option Explicit On
Option Infer On

Imports PelvaVel
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views
Imports DevExpress.XtraGrid.Views.BaseGrid
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports PelvaVel.MySqlServer
Imports PelvaVel.MyObjects

Public Class GridLayoutManagerCTRL
#Region "Event"
    ''' <summary>
    ''' به محض اینکه یکی از تنظیمات در یکی از کنترل های این گرید تغییر داده شد
    ''' این رویداد اجرا میشود
    ''' </summary>
    Public Event PropertyChanged()

    ''' <summary>
    ''' Layout Changed
    ''' </summary>
    Public Event LayoutChanged()
    ''' <summary>
    ''' Raised by RestoreDataSource before the stored procedure runs. A handler can add parameters
    ''' to Cmd or set Cancel to True, in which case nothing is filled and RestoreDataSource returns
    ''' Nothing.
    ''' </summary>
    Public Event DataSourceChange(ByVal Cmd As CustomCommand, ByRef Cancel As Boolean)

    ''' <summary>
    ''' وقتی مقادیر استور به لیست ستور ها وصل شد تغییر ایجاد کرده
    ''' پس از اجرای استور مقدار خروجی رویداد را صدا میزند
    ''' </summary>
    Public Event DetailDataSourceChange(ByVal GridCtrl As GridLayoutManagerCTRL, ByVal Cmd As CustomCommand, ByRef Cancel As Boolean)
    ''' <summary>
    ''' وقتی دیتا سه ریست از آا
    ''' </summary>
    ''' <param name="Sender"></param>
    Public Event ReportDataSourceChange(ByVal Sender As ReportPrint, ByVal CMD As CustomCommand)
    ''' <summary>
    ''' Forwarded from RP after the report header text has been set to the parent form's caption.
    ''' </summary>
    Public Event AfterReportCreated(ByVal Report As CustomReport)
    ''' <summary>
    ''' Forwarded through CheckOutPutParams while the command's SmartFill is running, so callers can
    ''' read stored-procedure output values as they arrive.
    ''' </summary>
    Public Event OutputParameterChanged(ByVal ParamName As String, ByVal Value As Object)
#End Region

    ''' <summary>
    ''' حالت آرایش منو
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property MenuArrangeMode As MenuArrangeModeEnum
        Get
            ' The enum values equal DockStyle members (4 is Right, 1 is Top), so the Dock value is
            ' cast in both directions with no mapping. A change here also fires
            ' MenuStrip1_DockChanged, which resizes the control.
            Return MenuStrip1.Dock
        End Get
        Set(ByVal value As MenuArrangeModeEnum)
            MenuStrip1.Dock = value
        End Set
    End Property

    Public Property PrintMenuVisible As Boolean
        Get
            Return PrintMenuItem.Visible
        End Get
        Set(value As Boolean)
            PrintMenuItem.Visible = value
        End Set
    End Property


    ''' <summary>
    ''' کنترل نمایش گزارش ها
    ''' </summary>
    ''' <remarks></remarks>
    Private WithEvents _RP As ReportPrint

    Public Property RP As ReportPrint
        Get
            Return _RP
        End Get
        Set(ByVal value As ReportPrint)
            _RP = value
        End Set
    End Property


    ''' <summary>
    ''' کنترل لی اوت
    ''' </summary>
    ''' <remarks></remarks>
    Private WithEvents _GL As GridLayoutController

    Public Property GL As GridLayoutController
        Get
            Return _GL
        End Get
        Set(ByVal value As GridLayoutController)
            _GL = value
        End Set
    End Property


    ''' <summary>
    ''' نمایش یا عدم نمایش منوی سرچ
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property SearchMenuVisible As Boolean
        Get
            Return FilterM.Visible
        End Get
        Set(ByVal value As Boolean)
            FilterM.Visible = value
        End Set
    End Property

    ''' <summary>
    ''' نمایش یا عدم نمایش منوی گرید
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property GridMenuVisible As Boolean
        Get
            Return LayoutsToolStripMenuItem.Visible
        End Get
        Set(ByVal value As Boolean)
            LayoutsToolStripMenuItem.Visible = value
        End Set
    End Property

    Public Property GridMenuEnable As Boolean
        Get
            Return LayoutsToolStripMenuItem.Enabled
        End Get
        Set(ByVal value As Boolean)
            LayoutsToolStripMenuItem.Enabled = value
            If GridLayoutM IsNot Nothing Then
                GridLayoutM.Enabled = value
            End If
        End Set
    End Property

    Public Property RefreshMenuVisible As Boolean
        Get
            Return RefreshM.Visible
        End Get
        Set(ByVal value As Boolean)
            RefreshM.Visible = value
        End Set
    End Property


    Public Property HelpMenuVisible As Boolean
        Get
            Return HelpM.Visible
        End Get
        Set(ByVal value As Boolean)
            HelpM.Visible = value
        End Set
    End Property
    ''' <summary>
    ''' Read only by the GridInfoObject setter, which passes GridControl to ReportPrint in
    ''' GridAutoMode and Nothing otherwise. Changing it after that assignment has no effect on the
    ''' existing RP.
    ''' </summary>
    Public Property PrintMode As PrintModeEnum

    ''' <summary>
    ''' ممکن است در گزارش های ما ستونی به عنوان ردیف از جدول اصلی تامین شده باشد
    ''' در این صورت از این ویژکی برای عدم اعمال آن استفاده میکنیم
    ''' </summary>
    Public Property NoAutoRowNo As Boolean = False
    ''' <summary>
    ''' A second instance of this control used only for the detail level of a master-detail grid. It
    ''' owns the detail GridView and query, and its layouts menu item is moved into this control's
    ''' Layouts menu.
    ''' </summary>
    Private WithEvents DetailCtrl As GridLayoutManagerCTRL = Nothing
    ''' <summary>
    ''' Recreated each time the filters-manager dialog closes, so menu items built from an older
    ''' instance may point at stale filter objects until CreateFilterMenu runs again.
    ''' </summary>
    Public GF As GridFilter
    Public Property GridInfoObject As GridInfosManager.GridInfosCLS
        Get
            Return RefObj
        End Get
        Set(ByVal value As GridInfosManager.GridInfosCLS)
            ' Assigning Nothing only disables the control. The previous RefObj and the objects
            ' built from it stay in place.
            If value IsNot Nothing Then
                RefObj = value

                ' The per-grid policy number is 100000 plus the grid Id, so grid Id 25 checks
                ' policy 100025.
                If RefObj.HasPolicy Then
                    PublicTools.CheckPolicy(CType(100000 + RefObj.Id, UsermanagerCls.PolicyEnum), False)
                End If

                If RefObj.DetailRef IsNot Nothing Then
                    Try
                        ' The detail view is created against this control's GridControl so it can
                        ' serve as the level template in RestoreDataSource. Assigning
                        ' GridInfoObject to the detail control runs this same setter recursively
                        ' on it.
                        DetailCtrl = New GridLayoutManagerCTRL
                        DetailCtrl.GridView = New GridView(GridControl)
                        DetailCtrl.GridInfoObject = New GridInfosManager(RefObj.DetailRef, Nothing).DefaultGridInfo()
                        ' Any failure leaves DetailCtrl as Nothing and the master grid carries on
                        ' as a plain grid. ExcpLayoutNotFound is dropped silently, while any other
                        ' exception is shown first.
                        DetailCtrl.RestoreDefaultLayout()
                        DetailCtrl.LayoutsToolStripMenuItem.Text = My.Resources.DetailGridViewLayoutCtrlText
                        ' A ToolStripItem can belong to only one owner, so adding it here takes it
                        ' off the detail control's own menu strip.
                        LayoutsToolStripMenuItem.DropDownItems.Add(DetailCtrl.LayoutsToolStripMenuItem)
                        DetailSeperator.Visible = True
                        بازکردنتمامردیفهاToolStripMenuItem.Visible = True
                        بستنتمامردیفهاToolStripMenuItem.Visible = True
                    Catch ex As ExcpLayoutNotFound
                        DetailCtrl = Nothing
                    Catch ex As Exception
                        MyMsg.MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod(), ""))
                        DetailCtrl = Nothing
                    End Try
                End If

                ' The balance engine is built when at least one of the two field names is set.
                ' RemainField is passed when present, otherwise Nothing.
                If RefObj.Field1Name IsNot Nothing Or RefObj.Field2Name IsNot Nothing Then
                    If RefObj.RemainField IsNot Nothing Then
                        RemainCalculatorEngin = New RemainCalculate(RefObj.Field1Name, RefObj.Field2Name, Me, GridView, RefObj.RemainField)
                    Else
                        RemainCalculatorEngin = New RemainCalculate(RefObj.Field1Name, RefObj.Field2Name, Me, GridView, Nothing)
                    End If
                End If

                ' These three must be created before the menu builders below, because
                ' CreateLayoutsMenu reads GL, CreateFilterMenu reads GF and LoadPrintsDesigns
                ' reads RP.
                GL = New GridLayoutController(GridView, RefObj.Id)
                ' In GridAutoMode the report is built from the live GridControl. In ReportFileMode
                ' no grid is handed over.
                RP = New ReportPrint(RefObj, IIf(PrintMode = PrintModeEnum.GridAutoMode, GridControl, Nothing), Nothing, PrintMode)
                GF = New GridFilter(Me, False)

                CreateLayoutsMenu(RestoreLayoutM)

                If GridLayoutMenu IsNot Nothing Then
                    CreateLayoutsMenu(GridLayoutMenu)
                End If

                CreateFilterMenu()
                LoadPrintsDesigns()
                Me.Enabled = True
                RestoreLayoutM.ShowShortcutKeys = False
                ' Shortcut settings are stored per control name and only once the control has a
                ' parent. A control named Grid1 uses the key Style.MenuShortcuts.Grid1.
                If Me.Parent IsNot Nothing Then
                    MenuStrip1.SettingStr = "Style.MenuShortcuts." & Name
                    MenuStrip1.Active()
                End If

                ' Each of the four menus is enabled from its own policy check, made with True as
                ' the second argument instead of the False used for the per-grid policy above.
                GridSettingM.Enabled = PublicTools.CheckPolicy(UsermanagerCls.PolicyEnum.LayOuts_Select, True)
                PrintLayoutManagerM.Enabled = PublicTools.CheckPolicy(UsermanagerCls.PolicyEnum.LayOuts_Print_Select, True)
                ExportM.Enabled = PublicTools.CheckPolicy(UsermanagerCls.PolicyEnum.LayOuts_Export, True)
                PrintMenuItem.Enabled = PublicTools.CheckPolicy(UsermanagerCls.PolicyEnum.LayOut_Print, True)
            Else
                Me.Enabled = False
            End If
        End Set
    End Property

    Public Property GridControl As GridControl

    Private _GridView As GridView
    ''' <summary>
    ''' An explicitly set view wins, and the detail control depends on this because it has no
    ''' GridControl. Otherwise the GridControl's MainView is cast to GridView, and Nothing is
    ''' returned when neither is set.
    ''' </summary>
    Public Property GridView As GridView
        Get
            If _GridView IsNot Nothing Then Return _GridView
            If _GridControl IsNot Nothing Then Return CType(_GridControl.MainView, GridView)
            Return Nothing
        End Get
        Set(ByVal value As GridView)
            _GridView = value
        End Set
    End Property


    Private GridLayoutM As ToolStripMenuItem
    Public Property GridLayoutMenu() As ToolStripMenuItem
        Get
            Return GridLayoutM
        End Get
        Set(ByVal value As ToolStripMenuItem)
            GridLayoutM = value
        End Set
    End Property

    Private PrintLayoutM As ToolStripMenuItem
    Private _PrintMenu As ToolStripMenuItem
    ''' <summary>
    ''' When assigned outside the designer, appends preview, print and quick-print items that copy
    ''' the text and image of this control's own items and share their click handlers.
    ''' </summary>
    Public Property PrintMenu() As ToolStripMenuItem
        Get
            Return _PrintMenu
        End Get
        Set(ByVal value As ToolStripMenuItem)
            _PrintMenu = value
            If DesignMode Then
                Exit Property
            End If
            If _PrintMenu IsNot Nothing Then
                Dim Mn As New ToolStripMenuItem

                Mn.Text = PrintPreViewM.Text
                Mn.Image = PrintPreViewM.Image
                AddHandler Mn.Click, AddressOf PrintPreViewM_Click
                _PrintMenu.DropDownItems.Add(Mn)

                Mn = New ToolStripMenuItem
                Mn.Text = PrintM.Text
                Mn.Image = PrintM.Image

                AddHandler Mn.Click, AddressOf PrintM_Click
                _PrintMenu.DropDownItems.Add(Mn)

                Mn = New ToolStripMenuItem
                Mn.Text = QuickPrintM.Text
                Mn.Image = QuickPrintM.Image
                AddHandler Mn.Click, AddressOf QuickPrintM_Click
                _PrintMenu.DropDownItems.Add(Mn)
            End If
        End Set
    End Property
    ''' <summary>
    ''' Backing field for GridInfoObject. Writing it directly skips all of the setup that the
    ''' property setter performs.
    ''' </summary>
    Public RefObj As GridInfosManager.GridInfosCLS

    ''' <summary>
    ''' شی مسئول محاسبه مانده حساب
    ''' </summary>
    ''' <remarks></remarks>
    Private RemainCalculatorEngin As Object
    ''' <summary>
    ''' Created on the first fill and refreshed with the new table on later fills, so the
    ''' Auto_Row_No column is numbered again after each refresh.
    ''' </summary>
    Private AutoRowNo As AutoPutRowNoInColNew
    ''' <summary>
    ''' Rebuilds a menu with one item per stored layout. Each item's Tag holds the layout object
    ''' that InvokeGridLayoutMenu hands to GL.LoadLayout.
    ''' </summary>
    Private Sub CreateLayoutsMenu(ByVal Menu As ToolStripMenuItem)
        Menu.DropDownItems.Clear()
        Dim Mn As ToolStripMenuItem
        For Each v As GridLayoutController.GridLayoutCls In GL.GridLayouts
            Mn = New ToolStripMenuItem
            Mn.Text = v.Title
            Mn.Name = v.Title
            Mn.Tag = v
            AddHandler Mn.Click, AddressOf InvokeGridLayoutMenu
            Menu.DropDownItems.Add(Mn)
        Next
    End Sub

    ''' <summary>
    ''' Items with no Tag come from the designer and are kept, and they are placed after the
    ''' generated filter items and separator. Generated items, including the separator with its "_"
    ''' tag, carry a Tag, so the next rebuild discards them instead of duplicating them.
    ''' </summary>
    Private Sub CreateFilterMenu()
        Try
            Dim TmpColl As New Collection
            ' The untagged items are copied out first because Clear below empties the collection
            ' they live in.
            For Each o In FilterM.DropDownItems
                If o.Tag Is Nothing Then
                    TmpColl.Add(o)
                End If
            Next

            FilterM.DropDownItems.Clear()
            If GF.Filters.Count > 0 Then
                Dim Mn As ToolStripMenuItem
                For Each v As GridFilter.Filter In GF.Filters
                    Mn = New ToolStripMenuItem(v.Title, Nothing, AddressOf FilterClick)
                    Mn.Tag = v
                    FilterM.DropDownItems.Add(Mn)
                Next
                Dim Sp As New ToolStripSeparator
                Sp.Tag = "_" 'JUNK Code

                FilterM.DropDownItems.Add(Sp)
            End If

            For Each o In TmpColl
                FilterM.DropDownItems.Add(o)
            Next
        Catch ex As Exception
            MyMsg.MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod(), ""))
        End Try
    End Sub

    ''' <summary>
    ''' اعمال فیلتر کلیک شده
    ''' وقتی کلیک شد اعمال میکند
    ''' </summary>
    ''' <param name="S"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub FilterClick(ByVal S As Object, ByVal e As EventArgs)
        Try
            ' Late-bound read of the Tag set in CreateFilterMenu, which holds a GridFilter.Filter.
            GF.ApplyFilter(S.tag)
        Catch ex As Exception
            MyMsg.MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod(), ""))
        End Try
    End Sub

    Private Sub InvokeGridLayoutMenu(ByVal sender As Object, ByVal e As EventArgs)
        Try
            ' The Tag was set to a GridLayoutCls in CreateLayoutsMenu and is read late-bound here.
            GL.LoadLayout(sender.tag)
        Catch ex As Exception
            MyMsg.MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod(), ""))
        End Try
    End Sub


    Private Sub SelectGridStyleM_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            GridLookingSettingForm.ShowDialog()
        Catch ex As Exception
            MyMsg.MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod(), ""))
        End Try
    End Sub

    ''' <summary>
    ''' The manager dialog can add or remove layouts, so both layout menus are rebuilt afterwards.
    ''' RestoreLayoutM is disabled when no layouts are left.
    ''' </summary>
    Private Sub LayoutManagerM_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LayoutManagerM.Click
        Try
            LayoutManagerForm.CustomShow(GL, GridView)
            CreateLayoutsMenu(RestoreLayoutM)
            RestoreLayoutM.Enabled = RestoreLayoutM.HasDropDownItems

            If GridLayoutMenu IsNot Nothing Then
                CreateLayoutsMenu(GridLayoutMenu)
            End If
        Catch ex As Exception
            MyMsg.MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod(), ""))
        End Try
    End Sub

    ''' <summary>
    ''' Loads the first layout flagged as default. Without one it loads GridLayouts(1). With no
    ''' layouts at all, an administrator sees the error with the grid id and the grid keeps its
    ''' current look, while anyone else gets the exception thrown back.
    ''' </summary>
    Public Sub RestoreDefaultLayout()
        ' Captured before the Try so the grid id can be added to the error report.
        Dim RID As Integer = GL.RefID
        Try
            For Each lyt As GridLayoutController.GridLayoutCls In GL.GridLayouts
                If lyt.DefaultLayout Then
                    GL.LoadLayout(lyt)
                    Exit Sub
                End If
            Next

            If GL.GridLayouts.Count > 0 Then
                GL.LoadLayout(GL.GridLayouts(1))
                Exit Sub
            End If

            Throw New CustomException(My.Resources.ErrLayoutIdNotFound)

        Catch ex As Exception
            If AppVar.IsAdmin() Then
                MyMsg.MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod(), "Grid Info Id:" & RID))
            Else
                Throw ex
            End If
        End Try
    End Sub

    ''' <summary>
    ''' On a detail control, this holds the master command's parameter collection, assigned by the
    ''' master just before it asks the detail control to fill.
    ''' </summary>
    Private MainGridParameters As System.Data.SqlClient.SqlParameterCollection
    ''' <summary>
    ''' Returns the filled table, or Nothing when there is no definition or a DataSourceChange
    ''' handler cancels. Errors from the fill are passed on to the caller.
    ''' </summary>
    Public Function RestoreDataSource() As DataTable
        Dim Dt As DataTable = Nothing
        If RefObj Is Nothing Then Return Nothing
        ' The command has no parameters here. Any that the procedure needs must be added by a
        ' DataSourceChange handler.
        Dim Cmd As New CustomCommand(RefObj.STPName, Nothing, CommandType.StoredProcedure, Nothing, False, False, 0)
        Dim Cancel As Boolean = False
        RaiseEvent DataSourceChange(Cmd, Cancel)

        If Cancel Then
            Cmd.Dispose()
            Return Nothing
        End If

        ' Attached only after the cancel check, so a cancelled command never forwards output
        ' values.
        AddHandler Cmd.OutputParameterChanged, AddressOf CheckOutPutParams

        ' On failure the handler is detached and the command disposed before the exception is
        ' rethrown, and RefreshData reports it.
        Try
            Dt = Cmd.SmartFill(Nothing)
        Catch
            RemoveHandler Cmd.OutputParameterChanged, AddressOf CheckOutPutParams
            Cmd.Dispose()
            Throw
        End Try

        Cmd.Dispose()
        ' The wait cursor set here is cleared at the end of this method, or in the catch below if
        ' the detail step fails.
        MouseCursor.MouseWait(Nothing)

        ' A detail control has no GridControl, so for it this block is skipped and the table is
        ' only returned to the master.
        If GridControl IsNot Nothing Then
            GridControl.DataSource = Dt

            ' With NoAutoRowNo left False, row numbers go into the Auto_Row_No column of the grid.
            If Not NoAutoRowNo Then
                If AutoRowNo IsNot Nothing Then
                    AutoRowNo.Refresh(GridView, Dt, Me)
                Else
                    AutoRowNo = New AutoPutRowNoInColNew(GridView, Dt, Me, "Auto_Row_No")
                End If
            End If

        End If

        Try


            ' The detail table is filled through the detail control's own RestoreDataSource. That
            ' call raises its DataSourceChange, which this control forwards as
            ' DetailDataSourceChange.
            If DetailCtrl IsNot Nothing Then
                If GridInfoObject.DetailRef IsNot Nothing Then
                    DetailCtrl.MainGridParameters = Cmd.Command.Parameters
                End If
                Dim dtDetail As DataTable = DetailCtrl.RestoreDataSource()
                Dim Ds As New DataSet
                Ds.Tables.Add(Dt)
                Ds.Tables.Add(dtDetail)


                ' The level-tree node name must match the relation name added below, so the grid
                ' uses the detail view to show the rows of that relation.
                If GridControl.LevelTree.Nodes("Detail") Is Nothing Then
                    GridControl.LevelTree.Nodes.Add("Detail", DetailCtrl.GridView)
                Else
                    GridControl.LevelTree.Nodes("Detail").LevelTemplate = DetailCtrl.GridView
                End If


                ' Both tables are linked on the column named by RefObj.RelationColumn. Passing
                ' False creates no constraints, so detail rows with no matching master row do not
                ' stop the relation from being added.
                Ds.Relations.Add("Detail", Dt.Columns(RefObj.RelationColumn), dtDetail.Columns(RefObj.RelationColumn), False)
                ' Forces the grid to apply the new level tree and relation before details are
                ' collapsed, so every master row starts closed.
                GridControl.ForceInitialize()

                GridView.CollapseAllDetails()
            End If

        Catch ex As Exception
            ' The wait cursor is cleared before the error goes up to the caller.
            MouseCursor.MouseUnWait(Nothing)
            Throw
        End Try

        Cmd.Dispose()
        MouseCursor.MouseUnWait(Nothing)
        Return Dt
    End Function


    ''' <summary>
    ''' Bridges the command's output-parameter event to this control's OutputParameterChanged event.
    ''' </summary>
    Private Sub CheckOutPutParams(ByVal ParamName As String, ByVal Value As Object)
        RaiseEvent OutputParameterChanged(ParamName, Value)
    End Sub

    ''' <summary>
    ''' PropertyChanged is raised even when the settings form fails, because the raise sits outside
    ''' the Try.
    ''' </summary>
    Private Sub GridSettingM_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridSettingM.Click
        Try
            GL.ShowGridSettingForm()
        Catch ex As Exception
            MyMsg.MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod(), ""))
        End Try
        RaiseEvent PropertyChanged()
    End Sub


    Private Sub RefreshM_Click(ByVal sender As Object, ByVal e As EventArgs) Handles RefreshM.Click
        RefreshData()
    End Sub

    ''' <summary>
    ''' Fills the grid again and keeps every error inside the control. A user cancellation is
    ''' ignored silently, and any other error empties the grid and is reported with the grid id and
    ''' procedure name.
    ''' </summary>
    Public Sub RefreshData()
        Try
            MouseCursor.MouseWait(Nothing)
            RestoreDataSource()
        Catch ex As UserCanceledException

        Catch ex As Exception
            GridControl.DataSource = Nothing
            MyMsg.MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod(), "Grid Id:" & RefObj.Id & " , Stp:" & RefObj.STPName))
        Finally
            MouseCursor.MouseUnWait(Nothing)
        End Try
    End Sub


    Private Sub HelpM_Click(ByVal sender As Object, ByVal e As EventArgs) Handles HelpM.Click
        WebSiteDocumentView()
    End Sub

    Public Sub WebSiteDocumentView()
        ' Help is looked up by the layout controller's grid reference id.
        WebHelp.ShowGridId(GL.RefID)

    End Sub



    ''' <summary>
    ''' The report header takes the parent form's caption when the control sits on a form, and then
    ''' the report is passed on to subscribers.
    ''' </summary>
    Private Sub RP_AfterReportCreated(Report As CustomReport) Handles _RP.AfterReportCreated
        If ParentForm IsNot Nothing Then
            Report.SetReportText("headertext", ParentForm.Text)
        End If
        RaiseEvent AfterReportCreated(Report)

    End Sub

    ''' <summary>
    ''' A loaded layout can turn the auto-filter row on or off, so the menu check mark is brought
    ''' back in line. Setting Checked fires ToolStripMenuItem1_Click, which writes the same value
    ''' back to the view.
    ''' </summary>
    Private Sub GL_LayoutChanged() Handles _GL.LayoutChanged
        RaiseEvent LayoutChanged()
        فیلترآزادToolStripMenuItem1.Checked = GridView.OptionsView.ShowAutoFilterRow
    End Sub


    ''' <summary>
    ''' Fills the print-layout combo from RP. Each item carries the row's ID as its value, and the
    ''' first item is selected when the list is not empty.
    ''' </summary>
    Private Sub LoadPrintsDesigns()
        Try
            PrintLayOutList.Items.Clear()
            Dim Dt As DataTable = RP.PrintLayoutsList(False, False)
            For Each r As DataRow In Dt.Rows
                PrintLayOutList.Items.Add(New ComboItem(r("ID"), CStr(r("LayoutName"))))
            Next
            If PrintLayOutList.Items.Count Then
                PrintLayOutList.SelectedIndex = 0
            End If

        Catch ex As Exception
            MyMsg.MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod(), ""))
        End Try
    End Sub

    ''' <summary>
    ''' With no selection, LayOutId stays 0 and is passed to RP.GetReport unchanged.
    ''' </summary>
    Public Function Report() As CustomReport
        Dim LayOutId As Integer
        If PrintLayOutList.SelectedItem IsNot Nothing Then
            LayOutId = CType(CType(PrintLayOutList.SelectedItem, ComboItem).Value, Integer)
        End If
        Return RP.GetReport(LayOutId, False)
    End Function

    Private Sub PrintLayoutManagerM_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PrintLayoutManagerM.Click
        ShowPrintLayoutManagerForm()
    End Sub

    ''' <summary>
    ''' The dialog may change the print designs, so the combo is reloaded afterwards.
    ''' </summary>
    Public Sub ShowPrintLayoutManagerForm()
        PrintLayoutManagerForm.CustomShow(RP)
        LoadPrintsDesigns()
    End Sub

    Private Sub PrintPreViewM_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PrintPreViewM.Click
        ShowPreviewDialog()
    End Sub

    ''' <summary>
    ''' The three print paths differ only in the Print arguments: preview passes (True, False,
    ''' NoShowDialog), quick print (False, False, False) and the print dialog (False, True, False).
    ''' </summary>
    Public Sub ShowPreviewDialog(Optional ByVal NoShowDialog As Boolean = False)
        Try
            Dim Report As CustomReport = Me.Report()
            If Report Is Nothing Then Exit Sub
            Report.Print(Nothing, True, False, NoShowDialog)
        Catch ex As Exception
            MyMsg.MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod(), ""))
        End Try
    End Sub

    Private Sub QuickPrintM_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles QuickPrintM.Click
        QuickPrint()
    End Sub

    Public Sub QuickPrint()

        Try
            Dim Report As CustomReport = Me.Report()
            If Report Is Nothing Then Exit Sub
            Report.Print(Nothing, False, False, False)
        Catch ex As Exception
            MyMsg.MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod(), ""))

        End Try
    End Sub


    Private Sub PrintM_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PrintM.Click
        ShowPrintDialog()
    End Sub

    Public Sub ShowPrintDialog()
        Try
            Dim Report As CustomReport = Me.Report()
            If Report Is Nothing Then Exit Sub
            Report.Print(Nothing, False, True, False)
        Catch ex As Exception
            MyMsg.MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod(), ""))

        End Try
    End Sub


    ''' <summary>
    ''' A right-docked, vertical strip gets a narrow, tall 36 by 94 size. Any other dock gets a wide
    ''' 119 by 28 strip.
    ''' </summary>
    Private Sub MenuStrip1_DockChanged(ByVal sender As Object, ByVal e As EventArgs) Handles MenuStrip1.DockChanged
        If MenuStrip1.Dock = DockStyle.Right Then
            Size = New Size(36, 94)
        Else
            Size = New Size(119, 28)

        End If
    End Sub
    ''' <summary>
    ''' Bound to CheckedChanged, not Click. Turning the filter row on also moves focus to
    ''' AutoFilterRowHandle so the user can type into it at once.
    ''' </summary>
    Private Sub ToolStripMenuItem1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles فیلترآزادToolStripMenuItem1.CheckedChanged
        With GridView
            .OptionsView.ShowAutoFilterRow = فیلترآزادToolStripMenuItem1.Checked
            If .OptionsView.ShowAutoFilterRow Then
                .FocusedRowHandle = DevExpress.XtraGrid.GridControl.AutoFilterRowHandle
            End If
        End With
    End Sub


    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.

    End Sub


    ''' <summary>
    ''' After the dialog, GF is rebuilt so that new or removed filters show up in the menu built
    ''' next.
    ''' </summary>
    Private Sub مدیریتفیلترهاToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles مدیریتفیلترهاToolStripMenuItem.Click
        FiltersManagerForm.CustomShow(Me)
        GF = New GridFilter(Me, False)
        CreateFilterMenu()
    End Sub


    ''' <summary>
    ''' Preview stays disabled until the control has a window handle.
    ''' </summary>
    Private Sub GridLayoutManagerCTRL_HandleCreated(sender As Object, e As EventArgs) Handles MyBase.HandleCreated
        PrintPreViewM.Enabled = True
    End Sub


    ''' <summary>
    ''' Ctrl plus right-click adds an unbound column whose name is a random number seeded from the
    ''' current ticks.
    ''' </summary>
    Private Sub GridSettingM_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles GridSettingM.MouseDown
        Try
            If e.Button = System.Windows.Forms.MouseButtons.Right And My.Computer.Keyboard.CtrlKeyDown Then
                Dim Col As New DevExpress.XtraGrid.Columns.GridColumn
                Randomize(Now.Ticks)
                Col.Name = Rnd().ToString
                GridView.Columns.Add(Col)

            End If
        Catch ex As Exception
            MyMsg.MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod(), ""))
        End Try
    End Sub

    ''' <summary>
    ''' Passes the detail control along with the command. Cancel is ByRef, so a handler of
    ''' DetailDataSourceChange can cancel the detail fill.
    ''' </summary>
    Private Sub DetailCtrl_DataSourceChange(ByVal Cmd As CustomCommand, ByRef Cancel As Boolean) Handles DetailCtrl.DataSourceChange
        RaiseEvent DetailDataSourceChange(DetailCtrl, Cmd, Cancel)
        If Cmd.Command.Parameters.Count = 0 Then

        End If
    End Sub

    ''' <summary>
    ''' Does nothing when there is no detail level. Otherwise it expands each master row, using row
    ''' handles 0 to RowCount - 1.
    ''' </summary>
    Private Sub بازکردنتمامردیفهاToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles بازکردنتمامردیفهاToolStripMenuItem.Click
        If DetailCtrl Is Nothing Then Exit Sub
        Try
            For i As Integer = 0 To GridView.RowCount - 1 Step 1
                GridView.SetMasterRowExpanded(i, True)
            Next
        Catch ex As Exception
            MyMsg.MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod(), ""))
        End Try

        For i As Integer = 0 To GridView.RowCount - 1 Step 1
            GridView.SetMasterRowExpanded(i, True)
        Next

    End Sub

    Private Sub بستنتمامردیفهاToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles بستنتمامردیفهاToolStripMenuItem.Click
        GridView.CollapseAllDetails()
    End Sub

    ''' <summary>
    ''' Skipped when columns auto-size. Starting from column 0, it picks the visible,
    ''' non-right-fixed column with the highest VisibleIndex; for visible indexes 0, 1 and 2 that is
    ''' the column at 2. A right-fixed column then overrides the choice, the last one found winning,
    ''' and any error, such as a grid with no columns, ends the method silently.
    ''' </summary>
    Public Shared Sub FocusFirstCol(ByVal Grid As GridView)
        If Grid.OptionsView.ColumnAutoWidth Then Exit Sub
        On Error GoTo L0
        Dim SelectedField As DevExpress.XtraGrid.Columns.GridColumn
        SelectedField = Grid.Columns(0)
        Dim FixedColumn As DevExpress.XtraGrid.Columns.GridColumn = Nothing
        For Each c As DevExpress.XtraGrid.Columns.GridColumn In Grid.Columns
            If c.Fixed = DevExpress.XtraGrid.Columns.FixedStyle.Right Then

                FixedColumn = c
                Continue For
            End If

            If c.Visible Then
                If SelectedField.VisibleIndex < c.VisibleIndex Then
                    SelectedField = c
                End If
            End If
        Next
        Grid.FocusedColumn = SelectedField


        If FixedColumn IsNot Nothing Then
            Grid.FocusedColumn = FixedColumn
        End If

L0:
    End Sub


    ''' <summary>
    ''' Focuses and selects the last data row. Errors are ignored, so an empty grid just gets row
    ''' handle -1.
    ''' </summary>
    Public Shared Sub FocusLastRow(ByVal Grid As GridView)
        On Error Resume Next
        Grid.ClearSelection()
        Grid.FocusedRowHandle = Grid.RowCount - 1
        Grid.SelectRow(Grid.RowCount - 1)
    End Sub

    ''' <summary>
    ''' Forwards RP's data-source event so the owner can adjust the report's command.
    ''' </summary>
    Private Sub RP_RunningSTP(ByVal Sender As ReportPrint, ByVal CMD As CustomCommand) Handles _RP.ReportDataSourceChange
        RaiseEvent ReportDataSourceChange(Sender, CMD)
    End Sub

    ''' <summary>
    ''' The Excel, Word and PDF exports share one pattern: a save dialog suggests the parent form's
    ''' caption as the file name, and the whole GridControl is exported only when OK is pressed.
    ''' </summary>
    Private Sub بهاكسلToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles بهاكسلToolStripMenuItem.Click
        Try
            Dim myDialog As New SaveFileDialog
            myDialog.FileName = ParentForm.Text
            myDialog.Filter = "Excel file (*.xls)|*.xls"
            myDialog.DefaultExt = "xls"
            myDialog.Title = My.Resources.ExportGrid
            Dim myResult As DialogResult = myDialog.ShowDialog()

            If myResult = System.Windows.Forms.DialogResult.OK Then
                GridControl.ExportToXls(myDialog.FileName)
            End If
        Catch ex As Exception
            MyMsg.MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod(), ""))
        End Try
    End Sub

    Private Sub WordToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles WordToolStripMenuItem.Click
        Try
            Dim myDialog As New SaveFileDialog
            myDialog.FileName = ParentForm.Text
            myDialog.Filter = "Word file (*.docx)|*.docx"
            myDialog.DefaultExt = "docx"
            myDialog.Title = My.Resources.ExportGrid
            Dim myResult As DialogResult = myDialog.ShowDialog()

            If myResult = DialogResult.OK Then
                GridControl.ExportToDocx(myDialog.FileName)
            End If
        Catch ex As Exception
            MyMsg.MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod(), ""))
        End Try
    End Sub

    Private Sub PDFToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PDFToolStripMenuItem.Click
        Try
            Dim myDialog As New SaveFileDialog
            myDialog.FileName = ParentForm.Text
            myDialog.Filter = "PDF file (*.pdf)|*.pdf"
            myDialog.DefaultExt = "pdf"
            myDialog.Title = My.Resources.ExportGrid
            Dim myResult As DialogResult = myDialog.ShowDialog()

            If myResult = DialogResult.OK Then
                GridControl.ExportToPdf(myDialog.FileName)
            End If
        Catch ex As Exception
            MyMsg.MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod(), ""))
        End Try
    End Sub

    ''' <summary>
    ''' Values match DockStyle.Right (4) and DockStyle.Top (1), which MenuArrangeMode depends on
    ''' when it casts.
    ''' </summary>
    Public Enum MenuArrangeModeEnum As Integer
        Vertical = 4
        Horizental = 1
    End Enum

    ''' <summary>
    ''' GridAutoMode prints from the live grid. ReportFileMode passes no grid to ReportPrint.
    ''' </summary>
    Public Enum PrintModeEnum As Integer
        GridAutoMode = 0
        ReportFileMode = 1
    End Enum
End Class
