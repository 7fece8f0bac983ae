' Shows one tax invoice's details inside the main MDI window. CustomShow creates and sizes the
' form, then RefreshForm builds a TaxInvoiceDetailService for the given id and fills the text
' boxes and three grids from its infoModel. Each grid's DataSourceChange handler reads that shared
' detailService for its query parameter, so it must be assigned before any grid restores its data
' source. The inquiry button sends the invoice for inquiry and reloads the form for some result
' codes.
Imports DevExpress.XtraSplashScreen


Public Class TaxInvoiceDetailForm

    ''' <summary>
    ''' Show Form
    ''' </summary>
    Public Shared Function CustomShow(id As Integer) As Boolean
        Try
            Dim fm As New TaxInvoiceDetailForm
            fm.MdiParent = AppVar.MainMIDIForm
            fm.Show()
            Call SetFormBounds(fm, fm.Name)
            Call MainForm.MaximizeChild(fm)
            ' Data loads only after the form is shown, so if loading throws, the form stays open
            ' while the method returns False.
            Call fm.RefreshForm(id)
            Return True
        Catch ex As Exception
            MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod(), ""))
        End Try
    End Function

    ''' <summary>
    ''' Shared by all three grid parameter handlers and the inquiry button; it is replaced on every
    ''' RefreshForm.
    ''' </summary>
    Dim detailService As TaxInvoiceDetailService
    Public Sub RefreshForm(id As Integer)
        ' A new service is built on every call, so after an inquiry the reloaded values come from
        ' a fresh instance.
        detailService = New TaxInvoiceDetailService(id)
        Call SetFileds()
        ' The grids load after detailService is assigned because their DataSourceChange handlers
        ' read infoModel.
        Call ErrorListLoadData()
        Call GoodsListLoadData()
        Call LogListLoadData()
        ' The window title is the resource format string filled with the invoice serial number.
        Me.Text = String.Format(My.Resources.Tax_InvoiceInfo_Title, detailService.infoModel.InvoiceSerialNo)
    End Sub

    Private Sub TaxInvoiceDetailForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
    End Sub

#Region "SetFileds"
    Public Sub SetFileds()
        IdBox.Text = detailService.infoModel.Id
        InvoiceSerialNoBox.Text = detailService.infoModel.InvoiceSerialNo
        TaxIdBox.Text = detailService.infoModel.TaxId
        TypeTitleBox.Text = detailService.infoModel.TypeTitle
        InNoBox.Text = detailService.infoModel.InNo
        IrTaxIdBox.Text = detailService.infoModel.IrTaxId
        PatternTitleBox.Text = detailService.infoModel.PatternTitle
        IssueTitleBox.Text = detailService.infoModel.IssueTitle
        SettlementTitleBox.Text = detailService.infoModel.SettlementTitle
        InvoiceUidBox.Text = detailService.infoModel.InvoiceUid
        RefrenceIdBox.Text = detailService.infoModel.RefrenceId
        StatusBox.Text = detailService.infoModel.Status
        UserNameBox.Text = detailService.infoModel.UserName
        CreateDateBox.Text = detailService.infoModel.CreateDate
        UpdateDateBox.Text = detailService.infoModel.UpdateDate
        CreateDateShamsiBox.Text = detailService.infoModel.CreateDateShamsi
        UpdateDateShamsiBox.Text = detailService.infoModel.UpdateDateShamsi
        Title_FilaNameBox.Text = detailService.infoModel.Title_FilaName
        Seller_MeliCodeBox.Text = detailService.infoModel.Seller_MeliCode
        Seller_EconomicCodeBox.Text = detailService.infoModel.Seller_EconomicCode
        Memory_IdBox.Text = detailService.infoModel.Memory_Id
        Seller_ZipCodeBox.Text = detailService.infoModel.Seller_ZipCode
    End Sub
#End Region

    Private Sub ErrorListLoadData()
        ErrorListGLM.GridMenuVisible = True
        ErrorListGLM.PrintMenuVisible = True
        ErrorListGLM.SearchMenuVisible = True
        ErrorListGLM.RefreshMenuVisible = True
        ' The three LoadData methods share one pattern and differ only in the grid definition key
        ' and the parameter their handler adds.
        ErrorListGLM.GridInfoObject = New GridInfosManager("TaxInvoiceErrorList", Nothing).DefaultGridInfo
        ErrorListGLM.RestoreDefaultLayout()
        ErrorListGLM.RestoreDataSource()
    End Sub

    Private Sub ErrorListGLM_DataSourceChange(Cmd As PelvaVel.MySqlServer.CustomCommand, ByRef Cancel As Boolean) Handles ErrorListGLM.DataSourceChange
        ' The error list is filtered by the invoice's numeric Id.
        Cmd.Parameters("@TaxInvoiceId", detailService.infoModel.Id)
    End Sub

    Private Sub GoodsListLoadData()
        DetailGLM.GridMenuVisible = True
        DetailGLM.PrintMenuVisible = True
        DetailGLM.SearchMenuVisible = True
        DetailGLM.RefreshMenuVisible = True
        DetailGLM.GridInfoObject = New GridInfosManager("TaxInvoiceDetail", Nothing).DefaultGridInfo
        DetailGLM.RestoreDefaultLayout()
        DetailGLM.RestoreDataSource()
    End Sub

    Private Sub DetailGLM_DataSourceChange(Cmd As PelvaVel.MySqlServer.CustomCommand, ByRef Cancel As Boolean) Handles DetailGLM.DataSourceChange
        ' Unlike the other two grids, the goods list is filtered by the serial number, not the Id.
        Cmd.Parameters("@InvoiceSeial", detailService.infoModel.InvoiceSerialNo)
    End Sub

    Private Sub LogListLoadData()
        LogGLM.GridMenuVisible = True
        LogGLM.PrintMenuVisible = True
        LogGLM.SearchMenuVisible = True
        LogGLM.RefreshMenuVisible = True
        LogGLM.GridInfoObject = New GridInfosManager("TaxInvoiceLog", Nothing).DefaultGridInfo
        LogGLM.RestoreDefaultLayout()
        LogGLM.RestoreDataSource()
    End Sub

    Private Sub LogGLM_DataSourceChange(Cmd As PelvaVel.MySqlServer.CustomCommand, ByRef Cancel As Boolean) Handles LogGLM.DataSourceChange
        ' The log list also filters by Id, but under the parameter name @Id.
        Cmd.Parameters("@Id", detailService.infoModel.Id)
    End Sub


    Private Sub InqueryInvoiceBtn_Click(sender As Object, e As EventArgs) Handles InqueryInvoiceBtn.Click
        Dim Wd = Loading.Show(Me)
        Try
            Dim TxInvServ As New TaxInvoiceService
            ' Result codes are 0 (error), 1 (confirmed) and -1 (pending). Any other value shows no
            ' message and leaves the form unchanged.
            Dim result As Integer = TxInvServ.InquirySingleInvoice(detailService)

            Select Case result
                Case 0
                    ' Reloads before showing the message so the fields and grids reflect the
                    ' inquiry outcome.
                    Call RefreshForm(detailService.infoModel.Id)
                    Call MyMsgBox(String.Format(My.Resources.Tax_InquiryError_Msg, 1), MsgBoxStyle.OkOnly, "", Nothing, "")
                Case 1
                    Call RefreshForm(detailService.infoModel.Id)
                    Call MyMsgBox(String.Format(My.Resources.Tax_InquiryConfirm_Msg, 1), MsgBoxStyle.OkOnly, "", Nothing, "")
                Case -1
                    ' A pending result does not reload the form, because nothing has been settled
                    ' yet.
                    Call MyMsgBox(String.Format(My.Resources.Tax_InquiryPending_Msg, -1), MsgBoxStyle.OkOnly, "", Nothing, "")
            End Select
        Catch ex As Exception
            Call MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod(), ""))
        Finally
            ' Runs in Finally so the loading indicator closes even when the inquiry throws.
            Loading.Close(Wd)
        End Try
    End Sub
End Class
