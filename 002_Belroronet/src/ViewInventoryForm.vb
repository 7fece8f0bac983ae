' Shows one stock transfer record, either in or out, read-only in an MDI child window. CustomShow
' loads the record by serial and fills the header boxes and the body grid. It picks the grid
' layout and the caption from the transfer type, then shows the form. The Load handler and
' LoadFormSetting then restore layouts and stored settings, keyed by the form name plus the
' transfer type. Menu items print the record, choose a print layout or open it for editing, and
' closing may save the bounds and layout.
Imports PelvaVel.MySetting
Imports PelvaVel.MySqlServer
Imports PelvaVel.MyObjects
Imports PelvaVel.MyMsg
Imports DevExpress.XtraEditors
Imports System.Windows.Forms
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.Export
Imports DevExpress.XtraPrinting
Imports PelvaVel.LocalSets
Imports PelvaVel.PrintSystem
Imports BelroroSetting


Public Class ViewInventoryForm
    Public ChildFormProperties As New FormTools.ChildFormProperties(Me, FormTools.FormTypeEnum.MdiSizeable, Nothing)
    Dim InventorySysCode As Integer
    ''' <summary>
    ''' Holds the loaded record for the form's handlers. CustomShow must set it before calling Show,
    ''' because the Load handler reads its Type.
    ''' </summary>
    Dim _Inventory As InventoryCls

    ''' <summary>
    ''' Builds and shows a new viewer for the record with the given serial. Any failure is reported
    ''' in a message box, except a UserCanceledException.
    ''' </summary>
    Public Shared Sub CustomShow(ByVal InventorySerial As Integer)
        Try
            Dim _ViewInventoryForm = New ViewInventoryForm
            Dim GridInfosManager As GridInfosManager = Nothing

            ''اطلاعات تولیید فاکتور از روی شماره سری فاکتور همیشه همراه با کالا
            Dim _InventoryCls = New InventoryCls(InventorySerial)

            ' Kept from the loaded record, not from the argument passed in.
            _ViewInventoryForm.InventorySysCode = _InventoryCls.InventorySerial

            'Factor headder 
            _ViewInventoryForm.DateBox.Text = IIf(MYDate.MiladiDate, MYDate.CCDate(_InventoryCls.InventoryDate).ToString("d"), _InventoryCls.InventoryDate)
            _ViewInventoryForm.UserBox.Text = _InventoryCls.UserName
            _ViewInventoryForm.InventoryNoBox.Text = _InventoryCls.InventoryNo
            _ViewInventoryForm.SerialLbl.Text = _InventoryCls.InventorySerial
            ' A 12-hour time with an AM/PM marker, for example 14:05:09 becomes "02:05:09 PM".
            _ViewInventoryForm.TimeBox.Text = Format(_InventoryCls.SysDate, "hh:mm:ss tt")
            ' Uses the short date pattern when MiladiDate is set; otherwise the date text comes
            ' from MYDate.DateString in its Normal form.
            _ViewInventoryForm.SystemDateBox.Text = IIf(MYDate.MiladiDate, _InventoryCls.SysDate.ToString("d"), MYDate.DateString(_InventoryCls.SysDate, MYDate.DateStringType.Normal))
            _ViewInventoryForm.CommentBox.Text = _InventoryCls.Comment
            _ViewInventoryForm.Field1Box.Text = _InventoryCls.Field1
            _ViewInventoryForm.Field2Box.Text = _InventoryCls.Field2
            _ViewInventoryForm.Field3Box.Text = _InventoryCls.Field3
            _ViewInventoryForm.Field4Box.Text = _InventoryCls.Field4
            _ViewInventoryForm.Field5Box.Text = _InventoryCls.Field5

            'Main Gridlayoutmanger
            Select Case _InventoryCls.Type
                Case InventoryCls.InventoryTypeCST.TransferOut
                    GridInfosManager = New GridInfosManager("InventoryOutView", Nothing)
                    _ViewInventoryForm.Text = My.Resources.InventoryViewerFormCaptionOut

                Case InventoryCls.InventoryTypeCST.TransferIn
                    GridInfosManager = New GridInfosManager("InventoryInView", Nothing)
                    _ViewInventoryForm.Text = My.Resources.InventoryViewerFormCaptionIn
            End Select
            ' The grid layout and the caption both depend on the transfer type: "InventoryOutView"
            ' for outgoing transfers and "InventoryInView" for incoming ones.
            Dim __gridinfo = GridInfosManager.DefaultGridInfo
            _ViewInventoryForm.MainGridLayoutManagerCTRL.GridInfoObject = __gridinfo

            'Main Add Data To Grid
            CustomizeGridApearence(_ViewInventoryForm.MainGrid)
            ' The grid is bound directly to the record's body rows. The DataSourceChange handlers
            ' below keep the layout controls from replacing this binding.
            _ViewInventoryForm.MainGrid.DataSource = _InventoryCls.InventoryBody
            _ViewInventoryForm.MainGridLayoutManagerCTRL.PrintMode = GridLayoutManagerCTRL.PrintModeEnum.ReportFileMode

            'Fill The rest
            Try
                ' Any failure while looking up the driver is swallowed, so the driver box stays
                ' empty and the form still opens. The distributor lookup below works the same way.
                Dim _DriverPersonAccount = New PersonAccount(_InventoryCls.DriversSysCode, 0, False)
                _ViewInventoryForm.DriverBox.Text = _DriverPersonAccount.Title
            Catch ex As Exception

            End Try

            Try
                Dim _DistributorPersonAccount = New PersonAccount(_InventoryCls.DistributorSysCode, 0, False)
                _ViewInventoryForm.DistributorBox.Text = _DistributorPersonAccount.Title
            Catch ex As Exception

            End Try

            ' The indicator is shown only for records flagged as temporary.
            _ViewInventoryForm.TempIndicator.Visible = _InventoryCls.IsTemp

            'Custom grid layout manager form layout
            _ViewInventoryForm.PrintGridLayoutManagerCTRL.GridInfoObject = PrintInventorySystem.InventoryGim(_InventoryCls)
            _ViewInventoryForm.PrintGridLayoutManagerCTRL.RP._PrintReportGuid = New PrintInventorySystem(_InventoryCls, Nothing)
            _ViewInventoryForm.MdiParent = AppVar.MainMIDIForm
            _ViewInventoryForm._Inventory = _InventoryCls
            _ViewInventoryForm.Show()
            ' Runs after Show, so the Load handler has already restored the default grid layout
            ' before the stored bounds and layout are applied.
            _ViewInventoryForm.LoadFormSetting()
            _ViewInventoryForm.Focus()

        Catch ex As Exception
            ' A user cancel closes out silently. Other errors show a message that includes
            ' error-mail text built from this method.
            If Not TypeOf ex Is UserCanceledException Then MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod, ""))
        End Try

    End Sub
    ''' <summary>
    ''' Cancelling every data-source change request from both layout controls keeps the body rows
    ''' bound in CustomShow in place.
    ''' </summary>
    Private Sub MainGridLayoutManagerCTRL_DataSourceChange(ByVal Cmd As CustomCommand, ByRef Cancel As Boolean) Handles MainGridLayoutManagerCTRL.DataSourceChange, PrintGridLayoutManagerCTRL.DataSourceChange
        Cancel = True
    End Sub

    Private Sub OtherGridLayoutManagerCTRL_DataSourceChange(ByVal Cmd As CustomCommand, ByRef Cancel As Boolean)
        Cancel = True
    End Sub

    Private Sub ViewInventoryForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        MainGridLayoutManagerCTRL.RestoreDefaultLayout()
        MainGridLayoutManagerCTRL.RestoreDataSource()

        ' The edit menu item appears only when the user has the edit policy matching the transfer
        ' type.
        Select Case _Inventory.Type
            Case InventoryCls.InventoryTypeCST.TransferIn
                تغییرToolStripMenuItem1.Visible = PublicTools.CheckPolicy(UsermanagerCls.PolicyEnum.Inventory_TransferIn_Edit, True)
            Case InventoryCls.InventoryTypeCST.TransferOut
                تغییرToolStripMenuItem1.Visible = PublicTools.CheckPolicy(UsermanagerCls.PolicyEnum.Inventory_TransferOut_Edit, True)
        End Select


    End Sub

    Private Sub LoadFormSetting()
        Try
            Dim SplitterSetting As String

            ' Appending the type gives incoming and outgoing views separate stored bounds,
            ' splitter and layout settings.
            Dim _FormName = Me.Name & _Inventory.Type.ToString

            PublicTools.SetFormBounds(Me, _FormName)
            SplitterSetting = SqlGetSetting("Interface." & _FormName & "Spliter", "", SettingType.Normal, _FormName & "Spliter")

            ' Any error while restoring settings is swallowed, so the form stays open with its
            ' default layout.
            Menu1.Active()
            FormLayout.RestoreFormLayoutFromDataBase(InvoiceViewLC, _FormName)
        Catch ex As Exception
        End Try
    End Sub


    Private Sub SaveFormSetting()
        Try
            Dim _FormName = Me.Name & _Inventory.Type.ToString
            ' Bounds are saved only in the Normal window state, so a maximized or minimized size
            ' is never stored as the window size.
            If Me.WindowState = FormWindowState.Normal Then SqlSaveSetting("Interface." & _FormName & "Bound", ConvertBoundToSrting(Me.Bounds), SettingType.Normal)
            FormLayout.AddFormLayoutToDataBase(InvoiceViewLC, _FormName)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub FactorForm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Settings are saved on close only when the program-wide SaveFormOnExit option is on.
        If ProgramSetting.Program.SaveFormOnExit Then SaveFormSetting()
    End Sub

    Private Sub چاپToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles چاپToolStripMenuItem.Click
        PrintInventorySystem.PrintInventory(_Inventory, False, Nothing)
    End Sub
    Private Sub SelectPrintLayoutM_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SelectPrintLayoutM.Click
        ' Opens the print layout settings for the layout id that belongs to this record's transfer
        ' type.
        PrintingLayoutSettingFrm.CustomShow(PrintInventorySystem.InventoryGim(_Inventory.Type).Id)
    End Sub

    Private Sub تغییرToolStripMenuItem1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles تغییرToolStripMenuItem1.Click
        ' Editing happens in a separate InventoryForm opened by serial; this viewer is not
        ' refreshed afterwards.
        InventoryForm.CustomShow(_Inventory.InventorySerial)
    End Sub
End Class
