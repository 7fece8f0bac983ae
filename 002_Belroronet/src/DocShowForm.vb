' Displays one DocumentCls in an MDI child form. CustomShow loads the document, wires the grid
' layout manager for report-file printing and shows the form. The grid's DataSourceChange handler
' passes the document code as the DocC parameter and refills the header boxes. The Document field
' is shared by the edit, delete, lock, print and merge handlers, and EditBtn replaces it with a
' freshly loaded instance. The DocViewLC layout is restored on Load and bounds after Show, and
' both are saved on closing when the program setting asks for it.
Imports PelvaVel
Imports PelvaVel.MyMsg
Imports PelvaVel.MyObjects

Public Class DocShowForm
    Public ChildFormProperties As New FormTools.ChildFormProperties(Me, FormTools.FormTypeEnum.MdiSizeable)
    Private _Nonmodal As Boolean
    ''' <summary>
    ''' Forwarded to DocTemplate.EditDoc and ViewDoc. Nothing in this form sets it, so it stays
    ''' False unless set from outside.
    ''' </summary>
    Public Property NonModalDocs As Boolean
        Get
            Return _Nonmodal
        End Get
        Set(ByVal value As Boolean)
            _Nonmodal = value
        End Set
    End Property


    ''' <summary>
    ''' Assigned in CustomShow before the data source is restored, because the DataSourceChange
    ''' handler and FillDocBoxes both read it.
    ''' </summary>
    Private Document As DocumentCls
    ''' <summary>
    ''' Declared WithEvents so GetDetailCode is handled below; its Grid is attached in CustomShow.
    ''' </summary>
    Private WithEvents ContMenu As New FlexibleDetailContextMenu

    Private Sub ReturnBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReturnBtn.Click
        Me.Close()
    End Sub

    Private Sub DocShowForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Load runs inside Frm.Show, after CustomShow has wired the grid, so the default grid
        ' layout is applied first and then the saved DocViewLC layout.
        GridLayoutManagerCTRL1.RestoreDefaultLayout()
        FormLayout.RestoreFormLayoutFromDataBase(DocViewLC, Me.Name)

    End Sub
    ''' <summary>
    ''' DocC and DetailC both go to the DocumentCls constructor. Any failure from loading through
    ''' showing disposes the half-built form.
    ''' </summary>
    Public Shared Sub CustomShow(ByVal DocC As Integer, ByVal DetailC As Integer)
        Dim Frm As DocShowForm = Nothing
        Try
            Dim Doc As New DocumentCls(DocC, DetailC)
            Frm = New DocShowForm
            Frm.Document = Doc

            Frm.GridLayoutManagerCTRL1.PrintMode = GridLayoutManagerCTRL.PrintModeEnum.ReportFileMode
            Frm.GridLayoutManagerCTRL1.GridInfoObject = PrintDocumentSystem.DocumentGim
            ' The print object is built from the same document and the DocumentGim grid info
            ' assigned on the line above.
            Frm.GridLayoutManagerCTRL1.RP._PrintReportGuid = New PrintDocumentSystem(Doc, Frm.GridLayoutManagerCTRL1.GridInfoObject)

            Frm.MdiParent = AppVar.MainMIDIForm
            Frm.GridLayoutManagerCTRL1.RestoreDataSource()
            Frm.ContMenu.Grid = Frm.MainGrid
            PublicTools.CustomizeGridApearence(Frm.MainGrid)
            Frm.Show()
            ' Runs after Show, so the saved bounds replace whatever position Show gave the form.
            Frm.LoadFormSetting()
            Frm.Focus()
        Catch ex As Exception
            ' The form is disposed; a user cancel shows no message, other errors are reported.
            If Frm IsNot Nothing Then
                Frm.Dispose()
            End If
            If Not TypeOf ex Is UserCanceledException Then
                MyErrorMsgBox(ex, "", , PublicTools.EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod))
            End If
        End Try

    End Sub
    Private Sub FillDocBoxes()
        ' With MiladiDate set, DocDate is converted through CCDate and both dates use the short
        ' "d" format. Otherwise DocDate is shown as stored and SysDate goes through DateString.
        If LocalSets.MYDate.MiladiDate Then
            DateBox.Text = LocalSets.MYDate.CCDate(Document.DocDate).ToString("d")
            SystemDateBox.Text = Document.SysDate.ToString("d")
        Else
            DateBox.Text = Document.DocDate
            SystemDateBox.Text = LocalSets.MYDate.DateString(Document.SysDate, LocalSets.MYDate.DateStringType.ShortDate_Text)
        End If
        CommentBox.Text = Document.Comment
        UserBox.Text = Document.UserName
        ' Uses a 12-hour clock with a designator, so 14:05:09 shows as 02:05:09 followed by the PM
        ' designator.
        TimeBox.Text = Format(Document.SysDate, "hh:mm:ss tt")
        DocNoLbl.Text = Document.DocCode
        LockChk.Checked = Document.Lock
        StrCodeBox.Text = Document.StrCode
        NumCodeBox.Text = Document.NumCode
        ProjectBox.EditValue = Document.ProjectName
        CurrencyRateEditCtrl1.CurrencyBaseRate1 = Document.CurBaseRate1
        CurrencyRateEditCtrl1.CurrencyBaseRate2 = Document.CurBaseRate2
        CurrencyRateEditCtrl1.CurrencyBaseRate3 = Document.CurBaseRate3


        CurrencyRateEditCtrl1.CurrencyPart2Rate1 = Document.CurRate1Part2
        CurrencyRateEditCtrl1.CurrencyPart2Rate2 = Document.CurRate2Part2
        CurrencyRateEditCtrl1.CurrencyPart2Rate3 = Document.CurRate3Part2
        ' And, not AndAlso, so both the policy check and the security-level check always run; the
        ' button shows only when both are True.
        EditBtn.Visible = PublicTools.CheckPolicy(UsermanagerCls.PolicyEnum.Documnet_RowEdit) And Document.CheckModifyPersmisionForSecurityLevel
        DeleteBTN.Visible = PublicTools.CheckPolicy(UsermanagerCls.PolicyEnum.Documnet_Delete) And Document.CheckModifyPersmisionForSecurityLevel

        ' Visibility depends only on the head-edit policy. Setting Checked earlier also enables or
        ' disables Edit and Delete through CheckedChanged.
        LockChk.Visible = PublicTools.CheckPolicy(UsermanagerCls.PolicyEnum.Document_HeadEdit)
    End Sub

    Private Sub GridLayoutManagerCTRL1_DataSourceChange(ByVal Cmd As MySqlServer.CustomCommand, ByRef Cancel As Boolean) Handles GridLayoutManagerCTRL1.DataSourceChange
        Cmd.Parameters("DocC", Document.DocCode)
        FillDocBoxes()
    End Sub
    Private Sub EditBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EditBtn.Click
        ' The document and grid are reloaded only when EditDoc returns True. The reload uses the
        ' code-only constructor, so no detail code is kept.
        If DocTemplate.EditDoc(Me.Document.DocCode, 0, NonModalDocs) Then
            Me.Document = New DocumentCls(Me.Document.DocCode)
            GridLayoutManagerCTRL1.RefreshData()
        End If
    End Sub


    Private Sub DeleteBTN_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteBTN.Click
        ' A successful delete closes the form through the return handler.
        If DocTemplate.DeleteDoc(Me.Document.DocCode) Then
            ReturnBtn_Click(Nothing, Nothing)
        End If

    End Sub

    Private Sub DetailViewBTN_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ViewDetail.Click
        DocTemplate.ViewDoc(Document, NonModalDocs)

    End Sub
    Private Sub ContMenu_GetDetailCode(ByRef Code As Integer) Handles ContMenu.GetDetailCode
        Try
            ' CInt fails on a missing or DBNull cell, and the empty catch then leaves Code as the
            ' caller passed it.
            Code = CInt(GridView1.GetFocusedRowCellValue("DetailCode"))
        Catch ex As Exception
        End Try
    End Sub
    Private Sub Form_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        If ProgramSetting.Program.SaveFormOnExit Then
            SaveFormSetting()
        End If


    End Sub


    Private Sub LoadFormSetting()
        Try
            Dim FrmName As String = Me.Name
            PublicTools.SetFormBounds(Me, FrmName)
            MenuStrip1.Active()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Bounds are stored under "Interface." &amp; form name &amp; "Bound" only in Normal state, so
    ''' maximized or minimized sizes never overwrite them. All errors here are swallowed.
    ''' </summary>
    Private Sub SaveFormSetting()
        Try
            Dim FrmName As String = Me.Name
            If Me.WindowState = FormWindowState.Normal Then
                MySetting.SqlSaveSetting("Interface." & FrmName & "Bound", MySetting.ConvertBoundToSrting(Me.Bounds))
            End If
            FormLayout.AddFormLayoutToDataBase(DocViewLC, Me.Name)

        Catch ex As Exception
        End Try
    End Sub

    Private Sub PrintBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintBtn.Click
        PrintDocumentSystem.PrintDocument(Document)
    End Sub

    Private Sub چاپToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles چاپToolStripMenuItem.Click
        ' Reuses the print button's handler.
        PrintBtn_Click(Nothing, Nothing)
    End Sub

    Private Sub SelectPrintLayoutM_Click(sender As Object, e As EventArgs) Handles SelectPrintLayoutM.Click
        PrintingLayoutSettingFrm.CustomShow(GridLayoutManagerCTRL1.RefObj.Id)
    End Sub

    Private Sub PrintLayoutsManagerM_Click(sender As Object, e As EventArgs) Handles PrintLayoutsManagerM.Click
        GridLayoutManagerCTRL1.ShowPrintLayoutManagerForm()
    End Sub

    Private Sub LockChk_Click(sender As Object, e As EventArgs) Handles LockChk.Click
        Try
            ' The lock is persisted first and the in-memory flag updated only after SetLock
            ' succeeds. On failure the checkbox is flipped back, and CheckedChanged then restores
            ' the Edit and Delete states.
            Document.SetLock(LockChk.Checked)
            Document.Lock = LockChk.Checked
        Catch ex As Exception
            MyErrorMsgBox(ex, , , PublicTools.EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod))
            LockChk.Checked = Not LockChk.Checked
        End Try

    End Sub

    Private Sub LockChk_CheckedChanged(sender As Object, e As EventArgs) Handles LockChk.CheckedChanged
        ' A locked document disables editing and deletion.
        DeleteBTN.Enabled = Not LockChk.Checked
        EditBtn.Enabled = Not LockChk.Checked
    End Sub

    Private Sub ادغامدرسنددیگرToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ادغامدرسنددیگرToolStripMenuItem.Click
        CombineDocumentForm.CustomShow(Document.DocCode)

        ' The reload only tests whether the document still exists after combining; the Document
        ' field is not replaced. A not-found document closes the form silently, and other errors
        ' are reported before closing.
        Try
            Dim tDoc As New DocumentCls(Document.DocCode)
        Catch ex As DocumentCls.EXPDocumentNotFoundException
            Me.InvokeOnClick(ReturnBtn, New EventArgs)

        Catch ex As Exception
            MyErrorMsgBox(ex, , , PublicTools.EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod))
            Me.InvokeOnClick(ReturnBtn, New EventArgs)
        End Try


    End Sub
End Class
