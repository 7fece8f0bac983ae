' Lists tax invoice rows in several tabbed grids, one for each stage: a source list, not sent,
' waiting for confirmation, has error and confirmed. Each grid is filled through its own layout
' manager, whose DataSourceChange handler passes the form's start and end dates as query
' parameters, so the date boxes filter every tab. CustomShow builds a single instance, fills the
' lookup combos with defaults and then loads the not-sent grid. The action buttons read the
' selected rows of one grid and hand them to TaxInvoiceService to prepare, send, resend or
' inquire, then report the counts it returns. Option Compare Text makes string comparisons here
' case-insensitive, including the caption match in ViewButtonClick.
Option Compare Text

Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraGrid.Views.Grid
Imports PelvaVel
Imports PelvaVel.MySqlServer
Imports DevExpress.XtraSplashScreen

Public Class MovadianInvoiceForm
    ' // Properties
    Private settlementDt As DataTable

    ' // End Propertirs

    Public Shared Function CustomShow() As Boolean
        Try
            ' A new instance is built before the search so that FindForm has a form to compare the
            ' open forms against; when a match is found, this throwaway instance is closed
            ' unshown.
            Dim NewForm As New MovadianInvoiceForm
            Dim openForm As Form = GDI.FindForm(My.Application.OpenForms, NewForm, False)
            If Not openForm Is Nothing Then
                NewForm.Close()
                openForm.Focus()
                Exit Function
            Else
                ' MdiParent has to be set before Show for the form to open inside the main window
                ' rather than as a separate top-level window.
                NewForm.MdiParent = AppVar.MainMIDIForm
                NewForm.Show()
            End If
            ' The lookups are loaded after Show, so they run after the Load event. If one of them
            ' throws, the Catch below skips the remaining loads and the layout setup.
            NewForm.LoadTypeList()
            NewForm.LoadPatternList()
            NewForm.LoadIssueList()
            NewForm.LoadTaxSettingList()
            NewForm.LoadSettlementList()
            PublicTools.SetFormBounds(NewForm, NewForm.Name)
            MainForm.MaximizeChild(NewForm)
            NewForm.FormLoadSetting()
        Catch ex As Exception
            MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod, ""))
        End Try
    End Function

    ''' <summary>
    ''' Setup does not happen here; CustomShow does it after Show returns.
    ''' </summary>
    Private Sub MovadianInvoiceForm_Load(sender As Object, e As EventArgs) Handles Me.Load

    End Sub
    Private Sub FormLoadSetting()
        ' Errors here are reported in a message, and a failed layout restore or first load leaves
        ' the form open with empty grids.
        Try
            '' // MainLayout
            FormLayout.RestoreFormLayoutFromDataBase(MainLayout, Me.Name)
            ' The default range is the last seven days through today. AddDays works on the Miladi
            ' Date, and the result is then converted to a Shamsi string. The end box takes
            ' AppVar.TodayDate as it is.
            StartDateBox.ShamsiDate = LocalSets.MYDate.MiladiToShamsi(AppVar.TodayMiladiDate.AddDays(-7))
            EndDateBox.ShamsiDate = AppVar.TodayDate
            TaxInvoiceNotSendLoadData()

        Catch ex As Exception
            MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod, ""))
        End Try
    End Sub

#Region "Properties"
    ''' <summary>
    ''' When the box has no date, NullFilter supplies "0000/00/00". As text, this sorts before any
    ''' real date of the same yyyy/mm/dd form.
    ''' </summary>
    Public Property StartDate As String
        Get
            Return myTools.DataTools.NullFilter(StartDateBox.ShamsiDate, "0000/00/00")
        End Get
        Set(ByVal value As String)
            StartDateBox.ShamsiDate = value
        End Set
    End Property
    ''' <summary>
    ''' The fallback "9999/99/99" sorts, as text, after any real yyyy/mm/dd date.
    ''' </summary>
    Public Property EndDate As String
        Get
            Return myTools.DataTools.NullFilter(EndDateBox.ShamsiDate, "9999/99/99")
        End Get
        Set(ByVal value As String)
            EndDateBox.ShamsiDate = value
        End Set
    End Property
    ''' <summary>
    ''' An empty combo reads as 0, which IsTypeIdValid rejects because it is below 1. The other Id
    ''' properties follow the same pattern with their own combos and validators.
    ''' </summary>
    Public Property TypeId As Integer
        Get
            Return myTools.DataTools.NullFilter(TypeCMB.EditValue, 0)
        End Get
        Set(value As Integer)
            TypeCMB.EditValue = value
        End Set
    End Property
    Public Sub LoadTypeList()
        ' The default key 1 is assigned before the data source is bound. The lists for pattern,
        ' issue and settlement use the same default.
        TypeId = 1
        TypeCMB.Properties.DataSource = TaxInvoiceRepository.TypeList
    End Sub
    Public Property PatternId As Integer
        Get
            Return myTools.DataTools.NullFilter(PatternCmb.EditValue, 0)
        End Get
        Set(value As Integer)
            PatternCmb.EditValue = value
        End Set
    End Property
    Public Sub LoadPatternList()
        PatternId = 1
        PatternCmb.Properties.DataSource = TaxInvoiceRepository.PatternList
    End Sub
    Public Property IssueId As Integer
        Get
            Return myTools.DataTools.NullFilter(IssueCmb.EditValue, 0)
        End Get
        Set(value As Integer)
            IssueCmb.EditValue = value
        End Set
    End Property
    Public Sub LoadIssueList()
        IssueId = 1
        IssueCmb.Properties.DataSource = TaxInvoiceRepository.IssueList
    End Sub
    Public Property SettlementId As Integer
        Get
            Return myTools.DataTools.NullFilter(SettlementCmb.EditValue, 0)
        End Get
        Set(value As Integer)
            SettlementCmb.EditValue = value
        End Set
    End Property
    Public Sub LoadSettlementList()
        SettlementId = 1
        SettlementCmb.Properties.DataSource = TaxInvoiceRepository.SettlementList
    End Sub
    Public Property TaxSettingId As Integer
        Get
            Return myTools.DataTools.NullFilter(TaxSettingCmb.EditValue, 0)
        End Get
        Set(value As Integer)
            TaxSettingCmb.EditValue = value
        End Set
    End Property
    Public Sub LoadTaxSettingList()
        ' Unlike the other lookups, the default here is the Id of the first row, not the constant
        ' 1. An empty table makes Rows(0) throw, and that exception reaches CustomShow's handler.
        Dim dt = TaxSettingCls.ComboList()
        TaxSettingCmb.Properties.DataSource = dt
        TaxSettingId = dt.Rows(0)("Id")
    End Sub
#End Region

#Region "Section Prepare"
    ''' <summary>
    ''' Each validator shows its own resource message and returns False. PreapearBtn_Click stops at
    ''' the first one that fails, so the user sees at most one of these messages per click.
    ''' </summary>
    Private Function IsTypeIdValid() As Boolean
        If TypeId < 1 Then
            MyErrorMsgBox(My.Resources.Tax_TypeNotSelectedErr, Nothing, "")
            Return False
        End If
        Return True
    End Function
    Private Function IsPatternIdValid() As Boolean
        If PatternId < 1 Then
            MyErrorMsgBox(My.Resources.Tax_PatternNotSelectedErr, Nothing, "")
            Return False
        End If
        Return True
    End Function
    Private Function IsIssueIdValid() As Boolean
        If IssueId < 1 Then
            MyErrorMsgBox(My.Resources.Tax_IssueNotSelectedErr, Nothing, "")
            Return False
        End If
        Return True
    End Function
    Private Function IsSettlementIdValid() As Boolean
        If SettlementId < 1 Then
            MyErrorMsgBox(My.Resources.Tax_SettlementNotSelectedErr, Nothing, "")
            Return False
        End If
        Return True
    End Function
    ''' <summary>
    ''' This validator checks TaxSettingId and reports it with the memory-not-selected message.
    ''' </summary>
    Private Function IsMemoryIdValid() As Boolean
        If TaxSettingId < 1 Then
            MyErrorMsgBox(My.Resources.Tax_MemoryNotSelectedErr, Nothing, "")
            Return False
        End If
        Return True
    End Function
    ''' <summary>
    ''' Unlike the other tab loaders, this one replaces GridInfoObject on every call instead of only
    ''' when it is Nothing. The layout is restored before the data.
    ''' </summary>
    Private Sub TaxInvoiceLoadData()
        MainGridLayoutManager.GridMenuVisible = True
        MainGridLayoutManager.PrintMenuVisible = True
        MainGridLayoutManager.SearchMenuVisible = True
        MainGridLayoutManager.RefreshMenuVisible = True
        MainGridLayoutManager.GridInfoObject = New GridInfosManager("TaxInvoice", Nothing).DefaultGridInfo
        MainGridLayoutManager.RestoreDefaultLayout()
        MainGridLayoutManager.RestoreDataSource()
    End Sub

    Private Sub MainGridLayoutManager_DataSourceChange(ByVal Cmd As CustomCommand, ByRef Cancel As Boolean) Handles MainGridLayoutManager.DataSourceChange
        Cmd.Parameters("@StartDate", StartDate,
                       "@EndDate", EndDate)
    End Sub

    Private Sub InvoiceListTab_Shown(sender As Object, e As EventArgs) Handles InvoiceListTab.Shown
        Try
            ' Reloads each time the tab is shown. Failures are reported in a message.
            TaxInvoiceLoadData()
        Catch ex As Exception
            MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod, ""))
        End Try
    End Sub
    ''' <summary>
    ''' Turns the rows selected in the main grid into prepared invoices, using the five lookup Ids
    ''' chosen in the combos.
    ''' </summary>
    Private Sub PreapearBtn_Click(sender As Object, e As EventArgs) Handles PreapearBtn.Click
        Try
            If MainGridView.SelectedRowsCount = 0 Then
                MyErrorMsgBox(My.Resources.NoRowSelected, Nothing, "")
                Exit Sub
            End If
            If Not IsTypeIdValid() Then Exit Sub
            If Not IsPatternIdValid() Then Exit Sub
            If Not IsIssueIdValid() Then Exit Sub
            If Not IsSettlementIdValid() Then Exit Sub
            If Not IsMemoryIdValid() Then Exit Sub

            Dim TaxInvoiceService = New TaxInvoiceService(MainGridView, TaxSettingId,
                                                          TypeId, PatternId, IssueId, SettlementId)
            Dim ErrCount = 0
            ' ErrCount is read after the call as the number of failed rows. For example,
            ' SuccessCount 3 with ErrCount 0 switches to the not-sent tab and reports 3.
            ' SuccessCount 0 with ErrCount 2 shows the all-failed message. SuccessCount 3 with
            ' ErrCount 2 shows both counts.
            Dim SuccessCount = TaxInvoiceService.PrepearInvoice(ErrCount)
            If ErrCount = 0 Then
                ' Move To next Tab
                MainTabbedGroup.SelectedTabPage = NotSendTab
                MyMsgBox(String.Format(My.Resources.Tax_PreaperInvoiceMsg, SuccessCount), MsgBoxStyle.OkOnly, "", Nothing, "")
            Else
                If SuccessCount = 0 Then
                    MyErrorMsgBox(My.Resources.Tax_PreaperInvoiceHasError, Nothing, "")
                Else
                    MyErrorMsgBox(String.Format(My.Resources.Tax_PreaperInvoiceSomeRowHasError, SuccessCount, ErrCount), Nothing, "")
                End If
            End If
        Catch ex As Exception
            MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod, ""))
        End Try
    End Sub

#End Region

#Region "Section NotSend"
    ''' <summary>
    ''' Dispatches on the caption of the pressed cell button. Under Option Compare Text, "View" and
    ''' "view" match alike, and a caption that matches none of the cases does nothing. sender is the
    ''' cell editor, and its EditValue is used as the invoice Id.
    ''' </summary>
    Private Sub ViewButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs)
        Select Case e.Button.Caption
            Case "view"
                ShowDetailForm(sender.EditValue)
            Case "edit"
                EditButton(sender, e)
            Case "delete"
                DeleteButton(sender, e)
        End Select
    End Sub
    ''' <summary>
    ''' Nothing is shown when DeleteTaxInvoice returns False. On success, only the not-sent grid is
    ''' refreshed, whichever grid the button was pressed in.
    ''' </summary>
    Private Sub DeleteButton(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs)
        Try
            ' EditValue is converted late-bound to Integer, and the same conversion is done in
            ' EditButton.
            Dim Id As Integer = sender.EditValue
            Dim TaxInvoiceService = New TaxInvoiceService
            If TaxInvoiceService.DeleteTaxInvoice(Id) Then
                MyMsgBox(My.Resources.SuccecfulAction, MsgBoxStyle.OkOnly, "", Nothing, "")
                NotSendGLM.RefreshData()
            End If
        Catch ex As Exception
            MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod, ""))
        End Try
    End Sub
    Private Sub EditButton(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs)
        Try
            Dim Id As Integer = sender.EditValue
            TaxInvoiceEditForm.CustomShow(Id)
        Catch ex As Exception
            MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod, ""))
        End Try
    End Sub
    ''' <summary>
    ''' Gives the column whose field name is viewbtn, in any case, the shared ViewButton editor.
    ''' Text entry is disabled, so the cell only offers its buttons.
    ''' </summary>
    Private Sub GridSetting(ByVal gridview As GridView)
        For Each col As DevExpress.XtraGrid.Columns.GridColumn In gridview.Columns
            If LCase(col.FieldName) = "viewbtn" Then
                ' The same ViewButton serves all four grids, and this method runs on every layout
                ' and property change. Removing the handler before adding it keeps exactly one
                ' subscription. Without the removal, each call would add another handler, and one
                ' click would open, edit or delete several times.
                RemoveHandler ViewButton.ButtonClick, AddressOf ViewButtonClick
                ViewButton.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
                AddHandler ViewButton.ButtonClick, AddressOf ViewButtonClick
                col.ColumnEdit = ViewButton
            End If
        Next
    End Sub
    ''' <summary>
    ''' After the manager changes the layout or its properties, the viewbtn column is looked up
    ''' again and given the button editor. The same pairing is used for the waiting, has-error and
    ''' confirmed grids.
    ''' </summary>
    Private Sub NotSendGLM_LayoutChanged() Handles NotSendGLM.LayoutChanged
        GridSetting(NotSendGridView)
    End Sub
    Private Sub NotSendGLM_PropertyChanged() Handles NotSendGLM.PropertyChanged
        GridSetting(NotSendGridView)
    End Sub
    Private Sub TaxInvoiceNotSendLoadData()
        NotSendGLM.GridMenuVisible = True
        NotSendGLM.PrintMenuVisible = True
        NotSendGLM.SearchMenuVisible = True
        NotSendGLM.RefreshMenuVisible = True
        ' The grid info is created only on the first load. Later calls, such as each time the tab
        ' is shown, keep the existing object but still restore the layout and then reload the
        ' data.
        If NotSendGLM.GridInfoObject Is Nothing Then
            NotSendGLM.GridInfoObject = New GridInfosManager("TaxInvoiceNotSend", Nothing).DefaultGridInfo
        End If
        NotSendGLM.RestoreDefaultLayout()
        NotSendGLM.RestoreDataSource()
    End Sub
    ''' <summary>
    ''' Supplies the same date parameters as the main grid, so all tabs share one date filter.
    ''' </summary>
    Private Sub NotSendGLM_DataSourceChange(ByVal Cmd As CustomCommand, ByRef Cancel As Boolean) Handles NotSendGLM.DataSourceChange
        Cmd.Parameters("@StartDate", StartDate,
                       "@EndDate", EndDate)
    End Sub
    Private Sub NotSendTab_Shown(sender As Object, e As EventArgs) Handles NotSendTab.Shown
        Try
            TaxInvoiceNotSendLoadData()
        Catch ex As Exception
            MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod, ""))
        End Try
    End Sub
#End Region

#Region "Section Waiting"
    Private Sub WaitingConfirmedGLM_LayoutChanged() Handles WaitingConfirmedGLM.LayoutChanged
        GridSetting(WaitingConfirmGridView)
    End Sub
    Private Sub WaitingConfirmedGLM_PropertyChanged() Handles WaitingConfirmedGLM.PropertyChanged
        GridSetting(WaitingConfirmGridView)
    End Sub
    Private Sub TaxInvoiceWaitingLoadData()
        WaitingConfirmedGLM.GridMenuVisible = True
        WaitingConfirmedGLM.PrintMenuVisible = True
        WaitingConfirmedGLM.SearchMenuVisible = True
        WaitingConfirmedGLM.RefreshMenuVisible = True
        If WaitingConfirmedGLM.GridInfoObject Is Nothing Then
            WaitingConfirmedGLM.GridInfoObject = New GridInfosManager("TaxInvoiceWaiting", Nothing).DefaultGridInfo
        End If

        WaitingConfirmedGLM.RestoreDefaultLayout()
        WaitingConfirmedGLM.RestoreDataSource()
    End Sub
    Private Sub WaitingConfirmedGLM_DataSourceChange(ByVal Cmd As CustomCommand, ByRef Cancel As Boolean) Handles WaitingConfirmedGLM.DataSourceChange
        Cmd.Parameters("@StartDate", StartDate,
                        "@EndDate", EndDate)
    End Sub
    Private Sub WaitingConfirmTab_Shown(sender As Object, e As EventArgs) Handles WaitingConfirmTab.Shown
        Try
            TaxInvoiceWaitingLoadData()
        Catch ex As Exception
            MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod, ""))
        End Try
    End Sub
    Private Sub InqueryBtn_Click(sender As Object, e As EventArgs) Handles InqueryBtn.Click
        ' The splash is shown before the selection check. The outer Finally closes it on every
        ' exit path: the early Exit Sub, a reported exception or normal completion.
        Dim SplashScreen = Loading.Show(Me)
        Try
            Try
                If WaitingConfirmGridView.SelectedRowsCount = 0 Then
                    MyErrorMsgBox(My.Resources.NoRowSelected, Nothing, "")
                    Exit Sub
                End If
                Dim TaxInvoiceService = New TaxInvoiceService(WaitingConfirmGridView)
                Dim ErrCount = 0
                Dim PendingCount = 0
                ' ErrCount and PendingCount are read after the call as counts, and the return
                ' value is the confirmed count.
                Dim ConfirmCount = TaxInvoiceService.Inquiry(ErrCount, PendingCount)
                ' The message is built in a fixed order: errors, then confirmed, then pending. For
                ' example, 1 error, 4 confirmed and 0 pending gives the error text followed by the
                ' confirmed text. If all three counts are 0, an empty message box is shown.
                Dim Msg As New Text.StringBuilder
                If ErrCount > 0 Then Msg.Append(String.Format(My.Resources.Tax_InquiryError_Msg, ErrCount))
                If ConfirmCount > 0 Then Msg.Append(String.Format(My.Resources.Tax_InquiryConfirm_Msg, ConfirmCount))
                If PendingCount > 0 Then Msg.Append(String.Format(My.Resources.Tax_InquiryPending_Msg, PendingCount))
                MyMsgBox(Msg.ToString, MsgBoxStyle.OkOnly, "", Nothing, "")
            Catch ex As Exception
                MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod, ""))
            End Try
        Finally
            Loading.Close(SplashScreen)
        End Try
    End Sub
#End Region

#Region "Section Has Error"
    Private Sub HasErrorGLM_LayoutChanged() Handles HasErrorGLM.LayoutChanged
        GridSetting(HasErrorGridView)
    End Sub
    Private Sub HasErrorGLM_PropertyChanged() Handles HasErrorGLM.PropertyChanged
        GridSetting(HasErrorGridView)
    End Sub
    Private Sub TaxInvoiceHasErrorLoadData()
        HasErrorGLM.GridMenuVisible = True
        HasErrorGLM.PrintMenuVisible = True
        HasErrorGLM.SearchMenuVisible = True
        HasErrorGLM.RefreshMenuVisible = True
        If HasErrorGLM.GridInfoObject Is Nothing Then
            HasErrorGLM.GridInfoObject = New GridInfosManager("TaxInvoiceHasError", Nothing).DefaultGridInfo
        End If

        HasErrorGLM.RestoreDefaultLayout()
        HasErrorGLM.RestoreDataSource()
    End Sub
    Private Sub HasErrorGLM_DataSourceChange(ByVal Cmd As CustomCommand, ByRef Cancel As Boolean) Handles HasErrorGLM.DataSourceChange
        Cmd.Parameters("@StartDate", StartDate,
                        "@EndDate", EndDate)
    End Sub

    Private Sub HasErrorTab_Shown(sender As Object, e As EventArgs) Handles HasErrorTab.Shown
        Try
            TaxInvoiceHasErrorLoadData()
        Catch ex As Exception
            MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod, ""))
        End Try
    End Sub
    Private Async Sub ReSendBtn_Click(sender As Object, e As EventArgs) Handles ReSendBtn.Click
        ' The splash handling is the same as in InqueryBtn_Click; the send and its messages are
        ' those of SendInvoiceBtn_Click, on the rows selected in this tab.
        Dim SplashScreen = Loading.Show(Me)
        Try
            Try
                ' The number of selected rows is captured before the send, because the result is
                ' compared against it.
                Dim reqCount = HasErrorGridView.SelectedRowsCount
                If reqCount = 0 Then
                    MyErrorMsgBox(My.Resources.NoRowSelected, Nothing, "")
                    Exit Sub
                End If
                Dim TaxInvoiceService = New TaxInvoiceService(HasErrorGridView)
                ' The Finally runs only after the awaited send completes, so the splash stays up
                ' for the whole send. An exception from the awaited task lands in the inner Catch.
                Dim doneCount = Await TaxInvoiceService.SendInvoices
                Select Case doneCount
                    Case reqCount
                        MyMsgBox(My.Resources.Tax_SendInvoice_AllRowsSuccess, MsgBoxStyle.OkOnly, "", Nothing, "")
                    Case -1
                        MyErrorMsgBox(My.Resources.Tax_SendInvoice_AllRowshasError, Nothing, "")
                    Case -2
                        MyErrorMsgBox(My.Resources.Tax_SendInvoice_CanNotConnectToServer, Nothing, "")
                    Case -3
                        MyErrorMsgBox(My.Resources.Tax_SendInvoice_NotGetResponeFromServer, Nothing, "")
                    Case -4
                        MyErrorMsgBox(My.Resources.Tax_SendInvoice_ErrorWhileSaveReferencesId, Nothing, "")
                    Case Else
                        MyErrorMsgBox(String.Format(My.Resources.Tax_SendInvoice_SomeRowSuccessSomeRowError, doneCount, reqCount - doneCount), Nothing, "")
                End Select
            Catch ex As Exception
                MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod, ""))
            End Try
        Finally
            Loading.Close(SplashScreen)
        End Try
    End Sub

#End Region

#Region "Section Confirmed"
    Private Sub ConfirmedGLM_LayoutChanged() Handles ConfirmedGLM.LayoutChanged
        GridSetting(ConfirmedGridView)
    End Sub
    Private Sub ConfirmedGLM_PropertyChanged() Handles ConfirmedGLM.PropertyChanged
        GridSetting(ConfirmedGridView)
    End Sub
    Private Sub TaxInvoiceConfirmedLoadData()
        ConfirmedGLM.GridMenuVisible = True
        ConfirmedGLM.PrintMenuVisible = True
        ConfirmedGLM.SearchMenuVisible = True
        ConfirmedGLM.RefreshMenuVisible = True
        If ConfirmedGLM.GridInfoObject Is Nothing Then
            ConfirmedGLM.GridInfoObject = New GridInfosManager("TaxInvoiceConfirmed", Nothing).DefaultGridInfo
        End If

        ConfirmedGLM.RestoreDefaultLayout()
        ConfirmedGLM.RestoreDataSource()
    End Sub
    Private Sub ConfirmedGLM_DataSourceChange(ByVal Cmd As CustomCommand, ByRef Cancel As Boolean) Handles ConfirmedGLM.DataSourceChange
        Cmd.Parameters("@StartDate", StartDate,
                        "@EndDate", EndDate)
    End Sub

    Private Sub ConfirmedTab_Shown(sender As Object, e As EventArgs) Handles ConfirmedTab.Shown
        Try
            TaxInvoiceConfirmedLoadData()
        Catch ex As Exception
            MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod, ""))
        End Try
    End Sub
#End Region

    ''' <summary>
    ''' Public entry for opening the detail form of one invoice Id. ViewButtonClick passes the
    ''' cell's EditValue here.
    ''' </summary>
    Public Sub ShowDetailForm(id As Integer)

        TaxInvoiceDetailForm.CustomShow(id)

    End Sub

    ''' <summary>
    ''' Sends the invoices selected in the not-sent grid. Unlike ReSendBtn_Click, no splash screen
    ''' is shown while it waits.
    ''' </summary>
    Private Async Sub SendInvoiceBtn_Click(sender As Object, e As EventArgs) Handles SendInvoiceBtn.Click
        Try
            Dim reqCount = NotSendGridView.SelectedRowsCount
            If reqCount = 0 Then
                MyErrorMsgBox(My.Resources.NoRowSelected, Nothing, "")
                Exit Sub
            End If
            Dim TaxInvoiceService = New TaxInvoiceService(NotSendGridView)
            Dim errCount = 0
            Dim successCount = 0
            Dim doneCount = Await TaxInvoiceService.SendInvoices
            ' This difference is computed for every result, including the negative codes (5
            ' selected and -2 would give 7), but it is used only in Case Else.
            errCount = reqCount - doneCount
            ' A result equal to the selection count means every row was sent. Values from -1 to -4
            ' are status codes, each with its own message. Because reqCount is at least 1 here, it
            ' cannot coincide with a code. Any other value is a partial result: 5 selected with 3
            ' done reports 3 succeeded and 2 failed, and a result of 0 also lands in Case Else.
            Select Case doneCount
                Case reqCount
                    MyMsgBox(My.Resources.Tax_SendInvoice_AllRowsSuccess, MsgBoxStyle.OkOnly, "", Nothing, "")
                Case -1
                    MyErrorMsgBox(My.Resources.Tax_SendInvoice_AllRowshasError, Nothing, "")
                Case -2
                    MyErrorMsgBox(My.Resources.Tax_SendInvoice_CanNotConnectToServer, Nothing, "")
                Case -3
                    MyErrorMsgBox(My.Resources.Tax_SendInvoice_NotGetResponeFromServer, Nothing, "")
                Case -4
                    MyErrorMsgBox(My.Resources.Tax_SendInvoice_ErrorWhileSaveReferencesId, Nothing, "")
                Case Else
                    MyErrorMsgBox(String.Format(My.Resources.Tax_SendInvoice_SomeRowSuccessSomeRowError, doneCount, errCount), Nothing, "")
            End Select
        Catch ex As Exception
            MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod, ""))
        End Try
    End Sub
End Class
