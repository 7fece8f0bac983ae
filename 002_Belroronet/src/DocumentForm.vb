' Creates, edits or views one accounting document as a stack of row controls, one per document
' row, under a header with date, codes, comment, project and currency rates. CustomShow builds the
' form, copies the document's rates and opens it as a modal dialog or as an MDI child. The private
' constructor then runs InitializeMe, which makes a control for each row and links each row and
' control to the other. Row controls raise events that keep the remaining balance, numbering and
' panel height current. The save buttons copy row and header values back into the document before
' calling its Save.
Option Compare Text
Imports Belroro.net.DocRowCls
Imports System.Windows.Forms
Imports PelvaVel.MyFitur
Imports Belroro.net.ProgramSetting
Imports PelvaVel.DataBaseTools
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports DevExpress.XtraLayout.Utils
Imports Belroro.net.PublicTools
Imports PelvaVel.MyMsg
Imports PelvaVel.MySetting
Imports PelvaVel.MyInput
Imports PelvaVel.myTools
Imports PelvaVel.myTools.DataTools

Public Class DocumentForm
    Public ChildFormProperties As FormTools.ChildFormProperties
    ''' <summary>
    ''' Row controls in display order. Numbering follows this order and indexing is 1-based, so
    ''' DocRowCTRLs(DocRowCTRLs.Count) is the last row. Each key is the string form of the random
    ''' Single that AddRow also stores in the control's Tag, so CtrlRemoved can find the entry again
    ''' from the control alone.
    ''' </summary>
    Private DocRowCTRLs As Collection = New Collection
    Private Doc As DocumentCls
    ''' <summary>
    ''' Set by the constructor before InitializeMe runs, because every row control is initialised
    ''' with it and the focus target depends on it.
    ''' </summary>
    Private ViewMode As Boolean
    Private NoArrange As Boolean
    Private ObjectToFocus As Control = Nothing
    ''' <summary>
    ''' True when the form runs as a non-modal MDI child. This decides whether saving can reopen a
    ''' blank form and how the simple-form switch hands over.
    ''' </summary>
    Private _NotShowModal As Boolean
    Private DocCtrlMargin As Integer
    ''' <summary>
    ''' Controls automatic mirroring between the two rows of a two-row document. When False,
    ''' changing one row's amount or in/out status also updates the other row. Once set to True it
    ''' is never reset on this form, so removing rows back down to two does not turn mirroring on
    ''' again.
    ''' </summary>
    Private DontChangeDocRowStatus As Boolean
    ''' <summary>
    ''' When True, the ProjectID setter keeps the given value even on a new document instead of
    ''' using the program default.
    ''' </summary>
    Private IsPassCheckDoc As Boolean
    Private Sub InitializeMe()


        ' Mirroring starts on only when the loaded document has exactly two rows. Any other count,
        ' including zero, starts with it off.
        Me.DontChangeDocRowStatus = Doc.DocRows.Count <> 2

        Me.NoArrange = True

        Me.VScroll = True

        Me.CommentBox.EditValue = Doc.Comment

        Me.DateBox.ShamsiDate = Doc.DocDate
        Me.StrCodeBox.EditValue = Doc.StrCode
        Me.NumCodeBox.EditValue = Doc.NumCode
        ' The project list is loaded before ProjectID is assigned, so the combo already has its
        ' data source when the value arrives.
        LoadProjectCmbData()
        ' Goes through the ProjectID setter. A new document gets the program's default project,
        ' not Doc.ProjectID, unless IsPassCheckDoc is set.
        Me.ProjectID = Doc.ProjectID
        ' Rates are copied here only for a saved document (DocCode > 0). CustomShow copies them
        ' again for every document through SetCurrencyBaseRate.
        If Doc.DocCode > 0 Then
            Me.CurrencyRateEditCtrl1.CurrencyBaseRate1 = Doc.CurBaseRate1
            Me.CurrencyRateEditCtrl1.CurrencyBaseRate2 = Doc.CurBaseRate2
            Me.CurrencyRateEditCtrl1.CurrencyBaseRate3 = Doc.CurBaseRate3

            Me.CurrencyRateEditCtrl1.CurrencyPart2Rate1 = Doc.CurRate1Part2
            Me.CurrencyRateEditCtrl1.CurrencyPart2Rate2 = Doc.CurRate2Part2
            Me.CurrencyRateEditCtrl1.CurrencyPart2Rate3 = Doc.CurRate3Part2
        End If

        ' For each row, AddRow runs before AddToMe so that SetFrameHeight in AddToMe already
        ' counts the new control. Setting DocRow.DocRowCTRL gives the document side a way back to
        ' the control, which DocRowControl_AccountChanged relies on.
        For Each DocRow As DocRowCls In Doc.DocRows
            Dim DC As DocControl = GetAControl(DocRow)
            DC.Initialize(DocRow, ViewMode, 0)
            AddRow(DC)
            Me.AddHandl(DC)
            DocRow.DocRowCTRL = DC
            AddToMe(DC)
        Next

        ' Numbers rows 1..n in collection order once all of them are added.
        ReNumber()
        ' Picks the control that DocumentForm_Shown will focus. A saved document opens with every
        ' row expanded; in view mode Cancel gets focus, in edit mode the last row or, with no
        ' rows, the save button.
        If Doc.DocCode > 0 Then
            ExpandAll()
            If ViewMode Then
                ObjectToFocus = Me.CancelBtn
                Me.Text = String.Format(My.Resources.DocFormViewCaption, Doc.DocCode, Doc.DocDate)
            Else
                If DocRowCTRLs.Count > 0 Then
                    ObjectToFocus = DocRowCTRLs(DocRowCTRLs.Count)
                Else
                    ObjectToFocus = Me.SabtBtn
                End If
                Me.Text = String.Format(My.Resources.DocFormEditCaption, Doc.DocCode, Doc.DocDate)
            End If
        Else
            Me.Text = My.Resources.DocFormCreateCaption
            ' For a new document, focus goes to the first row that is already expanded. If none is
            ' expanded, the last row is expanded and focused instead. With no rows, ObjectToFocus
            ' stays Nothing.
            For Each DC As DocControl In DocRowCTRLs
                If DC.IsExpanded Then
                    ObjectToFocus = DC
                    Exit For
                End If
            Next
            If ObjectToFocus Is Nothing And DocRowCTRLs.Count > 0 Then
                ObjectToFocus = DocRowCTRLs(DocRowCTRLs.Count)
                Dim DC As DocControl = ObjectToFocus
                DC.IsExpanded = True
            End If
        End If

    End Sub
    ''' <summary>
    ''' Puts a row control into the panel, resizes the panel and docks the control at the top. The
    ''' control must already be in DocRowCTRLs so that the height total includes it.
    ''' </summary>
    Private Sub AddToMe(DC As DocControl)


        Me.DocControlPanel.Controls.Add(DC)

        SetFrameHeight()


        CType(DC, Control).Dock = DockStyle.Top

        Me.DocControlPanel.Controls.SetChildIndex(DC, Me.DocControlPanel.Controls.Count - 1)
        ' Index 0 is the front of the z-order. Docking is laid out by z-order, so this fixes where
        ' the new row sits among the rows docked Top.
        Me.DocControlPanel.Controls.SetChildIndex(DC, 0)
        ' All rows share the form's single currency rate editor.
        DC.CurrencyControl = CurrencyRateEditCtrl1
        FormCustomiser1.ControlFocus()
    End Sub
    ''' <summary>
    ''' The getter maps an empty combo to 0. In the setter, a new document (DocCode = 0) that is not
    ''' a pass-check document ignores the value and uses ProgramSetting.Doc.ProjectDefaultID. For
    ''' example, a value of 5 with a default of 0 leaves the combo empty. Otherwise a value of 0 is
    ''' stored as DBNull, which clears the combo.
    ''' </summary>
    Public Property ProjectID As Integer
        Get
            Return NullFilter(Me.ProjectCmb.EditValue, 0)
        End Get
        Set(value As Integer)
            If Doc.DocCode = 0 And Not IsPassCheckDoc Then
                Me.ProjectCmb.EditValue = IIf(ProgramSetting.Doc.ProjectDefaultID = 0, DBNull.Value, ProgramSetting.Doc.ProjectDefaultID)
            Else
                Me.ProjectCmb.EditValue = IIf(value = 0, DBNull.Value, value)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Sets the panel height to the sum of every row control's height so the outer panel can scroll
    ''' over all rows. For example, rows of 120, 40 and 40 pixels give a panel 200 pixels high.
    ''' </summary>
    Private Function SetFrameHeight() As Integer

        Dim TotalHeigth As Integer = 0
        For Each DocRCTRL As DocControl In DocRowCTRLs
            TotalHeigth += CType(DocRCTRL, Control).Size.Height
        Next
        Me.DocControlPanel.Size = New Size(Me.DocControlPanel.Size.Width, TotalHeigth)
    End Function
    Public Sub ColapsAll()
        For Each DC As DocControl In DocRowCTRLs
            DC.IsExpanded = False
        Next
    End Sub
    Public Sub ExpandAll()
        For Each DC As DocControl In DocRowCTRLs
            DC.IsExpanded = True
        Next
    End Sub
    ''' <summary>
    ''' Routes every row control event to this form. FocusLost is hooked only if the auto-close menu
    ''' is checked when the row is created, so toggling that menu later does not change rows that
    ''' already exist.
    ''' </summary>
    Private Sub AddHandl(DC As DocControl)

        AddHandler DC.AccountChanged, AddressOf DocRowControl_AccountChanged
        AddHandler DC.AmountChanged, AddressOf DocRowControl_AmountChanged
        AddHandler DC.AmountStatusChanged, AddressOf DocRowControl_AmountStatusChanged
        AddHandler DC.CtrlRemoved, AddressOf DocRowControl_CtrlRemoved
        AddHandler DC.CtrlSizeChanged, AddressOf DocRowControl_CtrlSizeChanged
        AddHandler DC.CtrlSizeChanged, AddressOf DocRowControl_CtrlSizeChanged
        AddHandler DC.BalanceMe, AddressOf BalanceCtrl
        If بستهشدنخودکارردیفهاToolStripMenuItem.Checked Then AddHandler DC.FocusLost, AddressOf ControlFocusLost
    End Sub
    ''' <summary>
    ''' Auto-close behaviour: a row collapses when it loses focus.
    ''' </summary>
    Private Shared Sub ControlFocusLost(sender As Object)
        CType(sender, DocControl).IsExpanded = False
    End Sub
    ''' <summary>
    ''' Chooses the row control class. A row with no account, or a Moein row, gets DocRowUpCTRL.
    ''' Otherwise the row's Type selects a specialised control, and any other type gets the plain
    ''' DocRowCTRL.
    ''' </summary>
    Private Shared Function GetAControl(DocRow As DocRowCls) As Object

        If DocRow.Account Is Nothing Then
            Return New DocRowUpCTRL
        End If
        Select Case True
            Case DocRow.IsMoeinRow
                Return New DocRowUpCTRL
        End Select

        Select Case DocRow.Type
            Case DocRowTypeCst.Bank
                Return New BankDocRowCTRL
            Case DocRowTypeCst.CheckInOut
                Return New CheckInOUTDocRowCTRL
            Case DocRowTypeCst.CheckIn
                Return New CheckInDocRowCTRL
            Case DocRowTypeCst.CheckInOutBack
                Return New CheckInOUTRtnDocRowCTRL
            Case DocRowTypeCst.CheckOut
                Return New CheckOUTDocRowCTRL
            Case DocRowTypeCst.GhestIn
                Return New GhestInDocRowCTRL
            Case DocRowTypeCst.GhestInOut
                Return New GhestInOUTDocRowCTRL
            Case DocRowTypeCst.PersonVisitor
                Return New PersonVisitorDocRowCTRL

        End Select
        Return New DocRowCTRL
    End Function

    ''' <summary>
    ''' There are three display paths. View mode opens a non-modal MDI child. NotShowModal also
    ''' opens an MDI child, unless FindForm locates an already open match; then the new form is
    ''' closed, the existing one is focused and the result is False. Otherwise the form is shown
    ''' modally, and the result is True only when it closes with OK. The non-modal paths and any
    ''' caught exception return False.
    ''' </summary>
    Public Shared Function CustomShow(Optional DocVar As DocumentCls = Nothing, Optional ViewMode As Boolean = False,
                                        Optional NotShowModal As Boolean = False, Optional IsPassCheck As Boolean = False) As Boolean
        Try
            If DocVar Is Nothing Then DocVar = New DocumentCls
            Dim frm As New DocumentForm(DocVar, ViewMode, IsPassCheck)


            ' Rates are taken from the document in every mode, whether the document is new or
            ' saved.
            SetCurrencyBaseRate(frm, DocVar)

            If ViewMode Then
                frm.MdiParent = AppVar.MainMIDIForm
                frm.ChildFormProperties = New FormTools.ChildFormProperties(frm, FormTools.FormTypeEnum.MdiSizeable, Nothing)
                frm.Show()
            ElseIf NotShowModal Then
                If Not IsFormActive(frm) Then
                    Dim [Of] As Form = PelvaVel.GDI.FindForm(My.Application.OpenForms, frm, False)
                    If [Of] IsNot Nothing Then
                        frm.Close()
                        [Of].Focus()
                        Return False
                    Else
                        frm._NotShowModal = True
                        frm.ChildFormProperties = New FormTools.ChildFormProperties(frm, FormTools.FormTypeEnum.MdiSizeable, Nothing)
                        frm.MdiParent = AppVar.MainMIDIForm
                        frm.Show()
                    End If
                Else
                    frm._NotShowModal = True
                    frm.ChildFormProperties = New FormTools.ChildFormProperties(frm, FormTools.FormTypeEnum.MdiSizeable, Nothing)
                    frm.MdiParent = AppVar.MainMIDIForm
                    frm.Show()
                End If
            Else
                SetFormBounds(frm, frm.Name)
                ' Only the modal dialog anchors the main panel left, right and top.
                frm.MainPanel.Anchor = AnchorStyles.Left Or AnchorStyles.Right Or AnchorStyles.Top
                frm.ShowDialog(AppVar.MainMIDIForm)
                Dim DlgOK As Boolean = frm.DialogResult = DialogResult.OK
                ' The dialog result is read before Dispose, because the form is not used after
                ' that.
                frm.Dispose()
                Return DlgOK
            End If

            ' Reached only by the non-modal paths, since the modal path has already returned.
            My.Forms.MainForm.MaximizeChild(frm)
            ' The header fields' Leave handlers clear TabStop. Restoring it here lets Tab move
            ' through the header once before tabbing stays among the rows.
            frm.DateBox.TabStop = True
            frm.CommentBox.TabStop = True
            frm.NumCodeBox.TabStop = True
            frm.StrCodeBox.TabStop = True
            frm.DateBox.Focus()
        Catch ex As Exception
            MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod, ""))
        End Try
    End Function

    Public Shared Sub SetCurrencyBaseRate(ByRef F As DocumentForm, Doc As DocumentCls)
        F.CurrencyRateEditCtrl1.CurrencyBaseRate1 = Doc.CurBaseRate1
        F.CurrencyRateEditCtrl1.CurrencyBaseRate2 = Doc.CurBaseRate2
        F.CurrencyRateEditCtrl1.CurrencyBaseRate3 = Doc.CurBaseRate3

        F.CurrencyRateEditCtrl1.CurrencyPart2Rate1 = Doc.CurRate1Part2
        F.CurrencyRateEditCtrl1.CurrencyPart2Rate2 = Doc.CurRate2Part2
        F.CurrencyRateEditCtrl1.CurrencyPart2Rate3 = Doc.CurRate3Part2
    End Sub

    ''' <summary>
    ''' Final save. IsTemp is cleared first, then validation runs. Row controls write their values
    ''' into their rows before the header fields are copied and Doc.Save is called. Any failure in
    ''' SaveDocument leaves the form open.
    ''' </summary>
    Private Sub SabtBtn_Click(sender As Object, e As EventArgs) Handles SabtBtn.Click
        Try
            Doc.IsTemp = False
            If Not IsValidate() Then Exit Sub
            SaveDocRows()
            Doc.Comment = Me.CommentBox.EditValue
            Doc.DocDate = Me.DateBox.ShamsiDate
            Doc.DocMiladiDate = Me.DateBox.MiladiDate
            Doc.StrCode = Me.StrCodeBox.EditValue
            Doc.NumCode = Me.NumCodeBox.EditValue
            Doc.CurBaseRate1 = CurrencyRateEditCtrl1.CurrencyBaseRate1
            Doc.CurBaseRate2 = CurrencyRateEditCtrl1.CurrencyBaseRate2
            Doc.CurBaseRate3 = CurrencyRateEditCtrl1.CurrencyBaseRate3

            Doc.CurRate1Part2 = CurrencyRateEditCtrl1.CurrencyPart2Rate1
            Doc.CurRate2Part2 = CurrencyRateEditCtrl1.CurrencyPart2Rate2
            Doc.CurRate3Part2 = CurrencyRateEditCtrl1.CurrencyPart2Rate3
            Doc.ProjectID = Me.ProjectID
            If Not SaveDocument() Then Exit Sub
            ' OK is set before printing and closing so that a modal caller sees a successful save.
            Me.DialogResult = DialogResult.OK

            If Me.PrintActivateChk.Checked Then PrintDocumentSystem.PrintDocument(Doc, Nothing, False)

            If Me.SMSActivatedCHK.Checked Then Doc.SendSMS()
            Me.Close()

            ' After a non-modal save with the repeat option checked, a fresh blank document form
            ' opens in its place.
            If Me._NotShowModal = True And Me.ایجادسندجدیدبعدازثبتToolStripMenuItem.Checked Then
                CustomShow(, , True)
            End If
        Catch ex As Exception
            MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod, ""))
        End Try
    End Sub
    ''' <summary>
    ''' Each row control writes its edited values back into its document row. This must run before
    ''' SaveDocument.
    ''' </summary>
    Private Sub SaveDocRows()

        For Each DC As DocControl In DocRowCTRLs
            DC.SaveValues()
        Next
    End Sub
    ''' <summary>
    ''' Checks run in this order: the remaining balance must be exactly zero; every row must pass
    ''' its own validation; there must be at least one row; a zero amount needs confirmation; and a
    ''' negative amount is refused. Any failure returns False.
    ''' </summary>
    Private Function IsValidate() As Boolean
        ' AmountBox holds total in minus total out. For example, 100 in and 100 out give 0, which
        ' passes, while 100 in and 60 out give 40, which is refused.
        If CDec(AmountBox.EditValue) <> 0 Then
            MyMsgBox(My.Resources.DocRemainNotZeroErr, MsgBoxStyle.OkOnly, "", Nothing, "")
            Return False
        End If
        For Each DC As DocControl In DocRowCTRLs
            If Not DC.IsItValidate() Then Return False
        Next
        Dim ZeroChk As Boolean = False
        If DocRowCTRLs.Count = 0 Then
            MyErrorMsgBox(My.Resources.DocHasNotRowsErr, Nothing, "")
            Return False
        Else
            For Each DC As DocControl In DocRowCTRLs
                ' Only the first zero-amount row asks for confirmation. After a Yes, ZeroChk lets
                ' every later zero row pass silently, but a negative row is refused every time.
                If ZeroChk = False And DC.AmountValue = 0 Then
                    If MyMsgBox(My.Resources.AmountIsZerroWarning, MsgBoxStyle.Critical Or
                                   MsgBoxStyle.YesNo Or MsgBoxStyle.DefaultButton2, "", Nothing, "") <> MsgBoxResult.Yes Then
                        AmountBox.Focus()
                        Return False
                    End If
                    ZeroChk = True
                End If
                If DC.AmountValue < 0 Then
                    MyMsgBox(My.Resources.AmountIsNegativeWarning, MsgBoxStyle.Critical, "", Nothing, "")
                    AmountBox.Focus()
                    Return False

                End If
            Next
            Return True
        End If
    End Function

    Private Sub CancelBtn_Click(sender As Object, e As EventArgs) Handles CancelBtn.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()

    End Sub

    ''' <summary>
    ''' Copies the header comment onto every row.
    ''' </summary>
    Private Sub ApplyBtn_Click(sender As Object, e As EventArgs)
        For Each DC As DocControl In DocRowCTRLs
            DC.RowComment = Me.CommentBox.EditValue
        Next
    End Sub

    ''' <summary>
    ''' Private, so forms are built only through CustomShow. IsPassCheckDoc and ViewMode must be set
    ''' before InitializeMe, because the ProjectID setter and the row initialisation read them.
    ''' </summary>
    Private Sub New(DocVar As DocumentCls, ViewModeVar As Boolean, Optional IsPassCheck As Boolean = False)
        Me.IsPassCheckDoc = IsPassCheck
        InitializeComponent()

        ViewMode = ViewModeVar

        If ViewMode Then
            SabtBtn.Visible = False
            ردیفجدیدToolStripMenuItem.Visible = False
            Me.PrintActivateChk.Visible = False
            Me.SMSActivatedCHK.Visible = False
            Me.DocTypeList.Visible = False
        End If

        Doc = DocVar

        InitializeMe()
    End Sub

    ''' <summary>
    ''' Remaining balance is inflow minus outflow over all rows. For example, 500 in and 300 out
    ''' give 200. Writing AmountBox raises its EditValueChanged handler, which shows the remainder
    ''' line whenever the value is non-zero.
    ''' </summary>
    Private Sub SetRemain()
        Dim DocRemain As Decimal = 0
        For Each DocRowCTRL As DocControl In DocRowCTRLs

            DocRemain += IIf(DocRowCTRL.RowAmountStatus = DocRowCls.AmountStatusEnum.AmountIn, DocRowCTRL.AmountValue,
                                -DocRowCTRL.AmountValue)


        Next
        AmountBox.EditValue = DocRemain
    End Sub
    ''' <summary>
    ''' Asks for confirmation before saving a document with no rows, then calls Doc.Save(True). It
    ''' returns True only on success. Every failure path, including the early Exit Function, returns
    ''' False.
    ''' </summary>
    Public Function SaveDocument() As Boolean
        Try
            If Doc.DocRows.Count = 0 Then
                If MyMsgBox(My.Resources.DocHasNoRowException, MsgBoxStyle.YesNo, "", Nothing, "") = MsgBoxResult.No Then
                    Return False
                End If
            End If
            Doc.Save(True)
            Return True
        Catch ex As DocRowCls.EXPErrorInDocRowException

            ' A row-level save error focuses the control that belongs to the failing row. The
            ' match is by reference.
            For Each DC As DocControl In DocRowCTRLs
                If DC.DocumentRow Is ex.DocRow Then
                    CType(DC, Control).Focus()
                    Exit For
                End If
            Next

            ' SQL error number 50202 gets its own message about a row that is already linked,
            ' instead of the general not-saved message.
            If TypeOf ex.InnerException Is System.Data.SqlClient.SqlException _
                     AndAlso CType(ex.InnerException, System.Data.SqlClient.SqlException).Number = 50202 Then
                MyMsgBox(My.Resources.RowLinkedBefore, MsgBoxStyle.Exclamation, "", Nothing, "")
                Exit Function
            End If
            MyMsgBox(My.Resources.NotSaved, MsgBoxStyle.Critical, ex.DocRow.ToString & vbCrLf & ex.Message, Nothing, "")
        Catch ex As Exception
            MyErrorMsgBox(ex, My.Resources.NotSaved, False, "")
        End Try
    End Function
    ''' <summary>
    ''' The key is the string form of a random Single, also kept in Tag. Collection keys must be
    ''' unique, so Add would throw if Rnd repeated a value already in use.
    ''' </summary>
    Public Sub AddRow(Ctrl As DocControl)
        Dim i As Single = Rnd()
        CType(Ctrl, Control).Tag = i
        Me.DocRowCTRLs.Add(Ctrl, i)
    End Sub
    ''' <summary>
    ''' Adds the row to the document and to the form in the same order as InitializeMe. It also
    ''' expands, focuses and scrolls to the new control.
    ''' </summary>
    Private Function AddDocRow(DocRow As DocRowCls) As DocControl


        Doc.AddRow(DocRow)
        Dim a As DocControl = GetAControl(DocRow)
        a.Initialize(DocRow, ViewMode, 0)
        AddRow(a)
        AddToMe(a)
        ReNumber()
        AddHandl(a)

        DocRow.DocRowCTRL = a
        a.IsExpanded = True

        a.CurrencyControl = CurrencyRateEditCtrl1
        CType(a, Control).Focus()
        MainPanel.ScrollControlIntoView(a)

        ' Prefills a new row with the size of the current remainder. For example, a remainder of
        ' -250 gives an amount of 250, so the row can balance the document once its in/out status
        ' is set.
        If a.AmountValue = 0 Then a.AmountValue = Math.Abs(AmountBox.EditValue)
        Return a
    End Function
    ''' <summary>
    ''' Numbers rows from 1 in collection order. It is called after every add and remove so the
    ''' numbers stay contiguous.
    ''' </summary>
    Public Sub ReNumber()
        Dim C As Integer = 0
        For Each DC As DocControl In DocRowCTRLs
            C += 1
            DC.RowNumber = C
        Next
    End Sub


    ''' <summary>
    ''' The remainder line is shown only while the document is unbalanced.
    ''' </summary>
    Private Sub AmountBox_EditValueChanged(sender As Object, e As EventArgs) Handles AmountBox.EditValueChanged
        Me.RemainLay.Visibility = IIf(CDec(AmountBox.EditValue) <> 0, LayoutVisibility.Always, LayoutVisibility.Never)
    End Sub

    Private Sub اشخاصToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles اشخاصToolStripMenuItem.Click
        Try
            AddDocRow(New DocRowCls(New PersonAccount))
        Catch ex As Exception
            MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod, ""))
        End Try
    End Sub

    Private Sub هزینهToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles هزینهToolStripMenuItem.Click
        Try


            AddDocRow(New DocRowCls(New CostAccount))
        Catch ex As Exception
            MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod, ""))
        End Try
    End Sub

    ''' <summary>
    ''' Reuses the account of the last bank row already in the document. Errors while scanning are
    ''' ignored, and the code stays 0, so no account is set.
    ''' </summary>
    Private Sub بانکToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles بانکToolStripMenuItem.Click

        Dim BankCode As Long = 0
        Try
            For Each DC As DocControl In DocRowCTRLs
                If TypeOf DC Is BankDocRowCTRL Then BankCode = CType(DC, BankDocRowCTRL).AccountCode
            Next
        Catch ex As Exception

        End Try

        Try
            Dim BankDC As BankDocRowCTRL = AddDocRow(New BankDocRow)

            If BankCode > 0 Then BankDC.AccountCode = BankCode

        Catch ex As Exception
            MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod, ""))
        End Try

    End Sub

    ''' <summary>
    ''' Cash row on the program's fixed cash account.
    ''' </summary>
    Private Sub صندوقToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles صندوقToolStripMenuItem.Click
        Try
            AddDocRow(New DocRowCls(New AccountCls(AppVar.CashAccoutCode, 0, False)))

        Catch ex As Exception
            MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod, ""))
        End Try
    End Sub

    ''' <summary>
    ''' A new received-check row starts dated today. If another received-check row exists, bank
    ''' name, comment, account number, date and number are copied from the last one, which
    ''' overwrites today's date.
    ''' </summary>
    Private Sub چکدریافتیToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles چکدریافتیToolStripMenuItem.Click
        Dim LastCDC As CheckInDocRowCTRL = Nothing
        Try
            For Each DC As DocControl In DocRowCTRLs
                If TypeOf DC Is CheckInDocRowCTRL Then LastCDC = CType(DC, CheckInDocRowCTRL)
            Next
        Catch ex As Exception

        End Try
        Try
            Dim Ck As CheckInDocRow = New CheckInDocRow
            Ck.CheckDate = AppVar.TodayDate
            Dim CDC As CheckInDocRowCTRL = AddDocRow(Ck)

            If LastCDC IsNot Nothing Then
                CDC.BanksName.Text = LastCDC.BanksName.Text
                CDC.CheckCommentBox.EditValue = LastCDC.CheckCommentBox.EditValue
                CDC.HesabNoBox.EditValue = LastCDC.HesabNoBox.EditValue
                CDC.DateBox.ShamsiDate = LastCDC.DateBox.ShamsiDate
                CDC.NumberBox.EditValue = LastCDC.NumberBox.EditValue

            End If
        Catch ex As Exception
            MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod, ""))
        End Try
    End Sub

    ''' <summary>
    ''' A new paid-check row takes the last paid-check row's account and the next check number. For
    ''' example, after number 1045 the new row gets 1046; with no number nothing is copied.
    ''' </summary>
    Private Sub چکپرداختیToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles چکپرداختیToolStripMenuItem1.Click
        Dim LastCDC As CheckOUTDocRowCTRL = Nothing
        Try
            For Each DC As DocControl In DocRowCTRLs
                If TypeOf DC Is CheckOUTDocRowCTRL Then LastCDC = CType(DC, CheckOUTDocRowCTRL)
            Next
        Catch ex As Exception

        End Try
        Try
            Dim Ck As CheckOUTDocRow = New CheckOUTDocRow
            Ck.CheckDate = AppVar.TodayDate
            Dim CDC As CheckOUTDocRowCTRL = AddDocRow(Ck)
            If LastCDC IsNot Nothing Then
                If LastCDC.AccountCode > 0 Then CDC.AccountCode = LastCDC.AccountCode

                If NullFilter(LastCDC.NumberBox.EditValue, 0) > 0 Then
                    CDC.NumberBox.EditValue = LastCDC.NumberBox.EditValue + 1
                End If
            End If
        Catch ex As Exception
            MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod, ""))
        End Try
    End Sub

    Private Sub خرجچکToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles خرجچکToolStripMenuItem1.Click
        Try
            AddDocRow(New CheckInOutDocRow)
        Catch ex As Exception
            MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod, ""))
        End Try
    End Sub

    ''' <summary>
    ''' Installment receipt row, dated today.
    ''' </summary>
    Private Sub دریافتToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles دریافتToolStripMenuItem.Click
        Try
            Dim Gh As New GhestInDocRow
            Gh.GhestDate = AppVar.TodayDate
            AddDocRow(Gh)
        Catch ex As Exception
            MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod, ""))
        End Try
    End Sub

    Private Sub وصولToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles تسویهToolStripMenuItem.Click
        Try
            Dim Gh As New GhestInOutDocRow
            AddDocRow(Gh)
        Catch ex As Exception
            MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod, ""))
        End Try
    End Sub

    ''' <summary>
    ''' With exactly two rows and mirroring still allowed, the other row takes the same amount, so
    ''' typing 1,000 in one row puts 1,000 in the other. Any change made while mirroring is not
    ''' allowed sets DontChangeDocRowStatus permanently.
    ''' </summary>
    Private Sub DocRowControl_AmountChanged(Sender As Object)

        If DocRowCTRLs.Count = 2 And Not DontChangeDocRowStatus Then
            For Each D As Object In DocRowCTRLs
                If Not Sender.Equals(D) Then D.AmountValue = Sender.AmountValue
            Next
        Else
            DontChangeDocRowStatus = True
        End If
        SetRemain()
    End Sub

    ''' <summary>
    ''' Acts only on plain DocRowCTRL senders. When the document has exactly one person row, every
    ''' received-check, paid-check and installment-receipt row is assigned the sender's account code
    ''' through its control.
    ''' </summary>
    Private Sub DocRowControl_AccountChanged(Sender As Object)
        If TypeOf Sender Is DocRowCTRL Then
            Dim Persons As New Collection, CheckIns As New Collection, CheckOUTs As New Collection, GhestIns As New Collection
            Doc.GetSpecialDocRow(DocRowCls.DocRowTypeCst.Person, Persons)
            Doc.GetSpecialDocRow(DocRowCls.DocRowTypeCst.CheckIn, CheckIns)
            Doc.GetSpecialDocRow(DocRowCls.DocRowTypeCst.CheckOut, CheckOUTs)
            Doc.GetSpecialDocRow(DocRowCls.DocRowTypeCst.GhestIn, GhestIns)
            If Persons.Count = 1 Then
                For Each RR As DocRowCls In CheckIns
                    RR.DocRowCTRL.BelongtoAccountCode = CType(Sender, DocRowCTRL).AccountCode
                Next
                For Each RR As DocRowCls In CheckOUTs
                    RR.DocRowCTRL.BelongtoAccountCode = CType(Sender, DocRowCTRL).AccountCode
                Next

                For Each RR As DocRowCls In GhestIns
                    RR.DocRowCTRL.BelongtoAccountCode = CType(Sender, DocRowCTRL).AccountCode
                Next
            End If
        End If
    End Sub
    ''' <summary>
    ''' Same rule as DocRowControl_AmountChanged, applied to the in/out status. The other row gets
    ''' Tools.NotStatus of the sender's status.
    ''' </summary>
    Private Sub DocRowControl_AmountStatusChanged(Sender As Object)

        If DocRowCTRLs.Count = 2 And Not DontChangeDocRowStatus Then
            For Each D As Object In DocRowCTRLs
                If Not Sender.Equals(D) Then D.rowAmountStatus = Tools.NotStatus(Sender.rowAmountStatus)
            Next
        Else
            DontChangeDocRowStatus = True
        End If

        SetRemain()
    End Sub

    ''' <summary>
    ''' A row with DetailCode 0 is removed from the document. Any other row stays in the document
    ''' with MarkForDelete set. The control leaves the collection by its Tag key and leaves the
    ''' panel, and then height, remainder and numbering are recomputed.
    ''' </summary>
    Private Sub DocRowControl_CtrlRemoved(Sender As Object)
        If CType(Sender, DocControl).DocumentRow.DetailCode = 0 Then
            Doc.RemoveRow(CType(Sender, DocControl).DocumentRow)
        Else
            CType(Sender, DocControl).DocumentRow.MarkForDelete = True
        End If
        Me.DocRowCTRLs.Remove(CType(Sender, Control).Tag.ToString)
        Me.DocControlPanel.Controls.Remove(Sender)

        SetFrameHeight()
        SetRemain()
        ReNumber()
    End Sub
    Private Sub DocRowControl_CtrlSizeChanged(Sender As Object)
        Me.SetFrameHeight()
    End Sub

    Private Sub جمعکردنهمهردیفهاToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles جمعکردنهمهردیفهاToolStripMenuItem.Click
        Me.NoArrange = True
        Me.ColapsAll()
    End Sub

    Private Sub بازکردنهمهردیفهاToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles بازکردنهمهردیفهاToolStripMenuItem.Click
        Me.NoArrange = True
        Me.ExpandAll()

    End Sub

    ''' <summary>
    ''' Focus and the first remainder calculation are deferred to Shown, after InitializeMe has
    ''' built every row.
    ''' </summary>
    Private Sub DocumentForm_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        If ObjectToFocus IsNot Nothing Then ObjectToFocus.Focus()
        SetRemain()
    End Sub

    ''' <summary>
    ''' User settings are saved only when Program.SaveFormOnExit is set. The layout of
    ''' LayoutControl1 is stored on every close.
    ''' </summary>
    Private Sub Form_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        If Program.SaveFormOnExit Then SaveFormSetting()
        FormLayout.AddFormLayoutToDataBase(LayoutControl1, "DocumentFrm")
    End Sub
    ''' <summary>
    ''' Features the program's lock does not allow disable the print, SMS and project controls, and
    ''' a disabled checkbox is never checked from stored settings. Load runs after the constructor,
    ''' so rows created in InitializeMe saw the auto-close menu's designer state, not the stored
    ''' one. Any exception silently skips the remaining steps.
    ''' </summary>
    Private Sub LoadFormSetting()
        Try
            Dim FormName As String = Me.Name
            SetFormBounds(Me, FormName)

            Me.PrintActivateChk.Enabled = AppVar.LockInfo.CheckFeature(LockCls.Feature.DocPrint)
            Me.PrintActivateChk.Checked = SqlGetSetting("Interface." & FormName & "PrintActive", False, SettingType.Common, FormName & "PrintActive") And Me.PrintActivateChk.Enabled
            Me.SMSActivatedCHK.Enabled = AppVar.LockInfo.CheckFeature(LockCls.Feature.SMS)
            ProjectCmb.Enabled = AppVar.LockInfo.CheckFeature(LockCls.Feature.Project)
            Me.SMSActivatedCHK.Checked = SqlGetSetting("Interface." & FormName & "DocSMSactive", False, SettingType.Common, Nothing) And Me.SMSActivatedCHK.Enabled
            Me.ایجادسندجدیدبعدازثبتToolStripMenuItem.Checked = SqlGetSetting("Interface." & FormName & "RepeatDoc", False, SettingType.Common, FormName & "RepeatDoc")
            Me.بستهشدنخودکارردیفهاToolStripMenuItem.Checked = SqlGetSetting("Interface." & FormName & "AutoClose", False, SettingType.Common, FormName & "AutoClose")


            FormLayout.RestoreFormLayoutFromDataBase(LayoutControl1, "DocumentFrm")

            FillOtherDocMenu()
            Me.MenuStrip1.Active()
        Catch ex As Exception
        End Try

    End Sub
    ''' <summary>
    ''' Adds one menu entry per account from DocableAccounts. Its Tag carries AccountSysCode0, which
    ''' OtherAccountClick turns into a new row.
    ''' </summary>
    Private Sub FillOtherDocMenu()
        Dim F As DataTable = AccountUpCls.DocableAccounts
        For Each row As DataRow In F.Rows
            Dim A As New ToolStripMenuItem(CStr(row("Title")))
            A.Tag = row("AccountSysCode0")
            AddHandler A.Click, AddressOf OtherAccountClick
            Me.بیشترToolStripMenuItem.DropDownItems.Add(A)
        Next
    End Sub
    Private Sub SaveFormSetting()
        Try

            Dim FormName As String = Me.Name
            ' Bounds are stored only in the Normal window state, so a maximized or minimized size
            ' never replaces the saved one.
            If Me.WindowState = FormWindowState.Normal Then SqlSaveSetting("Interface." & FormName & "Bound", ConvertBoundToSrting(Me.Bounds), SettingType.Common)
            SqlSaveSetting("Interface." & FormName & "PrintActive", PrintActivateChk.Checked, SettingType.Common)
            SqlSaveSetting("Interface." & FormName & "DocSMSactive", SMSActivatedCHK.Checked, SettingType.Common)

            SqlSaveSetting("Interface." & FormName & "RepeatDoc", ایجادسندجدیدبعدازثبتToolStripMenuItem.Checked, SettingType.Common)
            SqlSaveSetting("Interface." & FormName & "AutoClose", بستهشدنخودکارردیفهاToolStripMenuItem.Checked, SettingType.Common)

        Catch ex As Exception

        End Try

    End Sub
    Private Sub OtherAccountClick(sender As Object, e As EventArgs)
        Try
            ' The Tag value is converted to Integer and then to the CSTAcountCode0 enum to build
            ' the row's account.
            AddDocRow(New DocRowCls(New AccountCls(CType(CInt(sender.tag), AccountCls.CSTAcountCode0), "", False)))
        Catch ex As Exception
            MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod, ""))
        End Try
    End Sub

    Private Sub DocumentForm_Load(sender As Object, e As EventArgs) Handles Me.Load
        LoadFormSetting()
        Me.Refresh()
    End Sub

    Private Sub PrintLayoutsManagerM_Click(sender As Object, e As EventArgs) Handles PrintLayoutsManagerM.Click

        Try
            Dim GridLayoutManagerCTRL As New GridLayoutManagerCTRL
            GridLayoutManagerCTRL.GridInfoObject = PrintDocumentSystem.DocumentGim
            AddHandler GridLayoutManagerCTRL.RP.ReportIsCreating, AddressOf RP_ReportIsCreating
            GridLayoutManagerCTRL.ShowPrintLayoutManagerForm()

        Catch ex As Exception
            MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod, ""))
        End Try
    End Sub
    ''' <summary>
    ''' Supplies a document to the layout manager's report. Cancelling the prompt throws
    ''' NullException. A positive code loads DocumentCls(code, 0), and a negative code loads
    ''' DocumentCls(0, -code), so -12 gives (0, 12). Zero or a failed load falls back to an empty
    ''' document. The local Doc hides the form's field, so the document being edited is not touched.
    ''' </summary>
    Private Sub RP_ReportIsCreating(sender As ReportPrint)

        Dim DocCode = MyInputBox(My.Resources.GetDocumentCode, 0, Nothing, Nothing, Nothing)
        If DocCode Is Nothing Then Throw New PelvaVel.MyObjects.NullException

        Dim Doc As DocumentCls = Nothing
        Try

            If DocCode <> 0 Then Doc = New DocumentCls(CInt(IIf(DocCode > 0, DocCode, 0)), CInt(IIf(DocCode > 0, 0, -DocCode)))

        Catch ex As Exception
            MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod, ""))
        End Try
        If Doc Is Nothing Then Doc = New DocumentCls
        sender._PrintReportGuid = New PrintDocumentSystem(Doc, sender._GIM)
    End Sub
    Private Sub SelectPrintLayoutM_Click(sender As Object, e As EventArgs) Handles SelectPrintLayoutM.Click
        PrintingLayoutSettingFrm.CustomShow(PrintDocumentSystem.DocumentGim.Id)
    End Sub


    Private Sub ردیفسودToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ردیفسودToolStripMenuItem.Click
        Try
            Dim R As New DocRowCls(New AccountCls(AppVar.GhestInBenefitAccoutCode, 0, False))
            AddDocRow(R)
        Catch ex As Exception
            MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod, ""))
        End Try
    End Sub

    ''' <summary>
    ''' Makes the sender row absorb the whole remainder. First the sender's own contribution is
    ''' removed from AmountBox. For example, a sender of 100 out with a remainder of 300 gives 400,
    ''' so the sender becomes 400 out and the balance reaches 0. A negative or zero result makes the
    ''' row inflow. Errors are ignored.
    ''' </summary>
    Private Sub BalanceCtrl(Sender As DocControl)
        Try

            Dim RemainAmount As Decimal = AmountBox.EditValue
            If Sender.RowAmountStatus = DocRowCls.AmountStatusEnum.AmountOut Then
                RemainAmount += Sender.AmountValue
            Else
                RemainAmount -= Sender.AmountValue
            End If

            Sender.AmountValue = Math.Abs(RemainAmount)

            Sender.RowAmountStatus = IIf(RemainAmount > 0, DocRowCls.AmountStatusEnum.AmountOut, DocRowCls.AmountStatusEnum.AmountIn)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub Form_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Me.KeyPress
        ' Shift+Enter triggers the final save, and Ctrl+A, which arrives as character code 1,
        ' triggers the temporary save.
        If Asc(e.KeyChar) = Keys.Enter And My.Computer.Keyboard.ShiftKeyDown Then
            Me.InvokeOnClick(SabtBtn, New EventArgs)
        End If
        If Asc(e.KeyChar) = 1 And My.Computer.Keyboard.CtrlKeyDown Then
            Me.InvokeOnClick(Tempbtn, New EventArgs)
        End If
    End Sub

    Private Sub CommentBox_KeyDown(sender As Object, e As KeyEventArgs) Handles CommentBox.KeyDown
        ' Ctrl+Delete clears the header comment.
        If e.KeyCode = Keys.Delete And e.Control Then CommentBox.EditValue = Nothing
    End Sub

    ''' <summary>
    ''' Adds a free row on a DocRowUpCTRL. If the last such row has an account, its heading and
    ''' account code are copied onto the new row.
    ''' </summary>
    Private Sub متفرقهToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles متفرقهToolStripMenuItem.Click
        Dim LastUP As DocRowUpCTRL = Nothing
        Try
            For Each DC As DocControl In DocRowCTRLs
                If TypeOf DC Is DocRowUpCTRL Then LastUP = CType(DC, DocRowUpCTRL)
            Next
            Dim UPDC As DocRowUpCTRL = AddDocRow(New DocRowCls)

            If LastUP IsNot Nothing Then
                If LastUP.AccountCode > 0 Then
                    UPDC.SarFaslCmb.EditValue = LastUP.SarFaslCmb.EditValue
                    UPDC.AccountCode = LastUP.AccountCode
                End If

            End If
        Catch ex As Exception
            MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod, ""))
        End Try
    End Sub

    Private Sub Panel1_SizeChanged(sender As Object, e As EventArgs)


    End Sub

    ''' <summary>
    ''' Enter on the quick list adds a row of the selected kind. Indexes 0-10 map to the menu
    ''' handlers, so this order must match the list's items. Any other index does nothing.
    ''' </summary>
    Private Sub DocTypeList_KeyPress(sender As Object, e As KeyPressEventArgs) Handles DocTypeList.KeyPress
        If e.KeyChar = vbCr Then
            e.Handled = True
            Select Case DocTypeList.SelectedIndex
                Case 0 : اشخاصToolStripMenuItem_Click(Nothing, Nothing)
                Case 1 : صندوقToolStripMenuItem_Click(Nothing, Nothing)
                Case 2 : چکدریافتیToolStripMenuItem_Click(Nothing, Nothing)
                Case 3 : چکپرداختیToolStripMenuItem1_Click(Nothing, Nothing)
                Case 4 : خرجچکToolStripMenuItem1_Click(Nothing, Nothing)
                Case 5 : بانکToolStripMenuItem_Click(Nothing, Nothing)
                Case 6 : هزینهToolStripMenuItem_Click(Nothing, Nothing)
                Case 7 : دریافتToolStripMenuItem_Click(Nothing, Nothing)
                Case 8 : وصولToolStripMenuItem_Click(Nothing, Nothing)
                Case 9 : ردیفسودToolStripMenuItem_Click(Nothing, Nothing)
                Case 10 : متفرقهToolStripMenuItem_Click(Nothing, Nothing)
            End Select
        End If
    End Sub

    ''' <summary>
    ''' The focused control inside the active container decides the source text. When the comment
    ''' box's inner editor has focus, the header comment is used. When a row control has focus, its
    ''' comment is used and also copied to the header. Otherwise nothing happens. The text is then
    ''' copied to every row, and errors are ignored.
    ''' </summary>
    Private Sub کپیشرحردیفبرایهمهسندToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles کپیشرحردیفبرایهمهسندToolStripMenuItem.Click
        Dim ActiveControl As Object = CType(Me.ActiveControl, ContainerControl).ActiveControl
        Try
            Dim txt As String = Nothing
            If CommentBox Is ActiveControl.parent Then
                txt = Me.CommentBox.EditValue
            ElseIf TypeOf ActiveControl Is DocControl Then
                txt = CType(ActiveControl, DocControl).RowComment
                Me.CommentBox.EditValue = txt
            Else : Exit Sub
            End If

            For Each DC As DocControl In DocRowCTRLs
                DC.RowComment = txt
            Next

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Clears every row comment and the header comment.
    ''' </summary>
    Private Sub اعمالشرحاتوماتیکبرایهمهردیفهاToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles اعمالشرحاتوماتیکبرایهمهردیفهاToolStripMenuItem.Click
        For Each DC As DocControl In DocRowCTRLs
            DC.RowComment = Nothing
        Next
        Me.CommentBox.EditValue = Nothing
    End Sub

    ''' <summary>
    ''' Hands the document to the first simple form, in this fixed order, whose CheckDoc accepts it.
    ''' If none accepts it, nothing happens. A non-modal form opens the simple form and closes
    ''' itself. A modal form hides itself, shows the simple form and passes its result on as this
    ''' form's DialogResult, so the original caller still receives OK or Cancel.
    ''' </summary>
    Private Sub استفادهازسیستمراحتسندToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles استفادهازسیستمراحتسندToolStripMenuItem.Click

        If _NotShowModal Then
            If DocSimpleCheckinForm.CheckDoc(Doc) Then
                DocSimpleCheckinForm.CustomShow(Doc, ViewMode, True)
                Me.Close()
            ElseIf DocSimpleCheckOUTForm.CheckDoc(Doc) Then
                DocSimpleCheckOUTForm.CustomShow(Doc, ViewMode, True)
                Me.Close()
            ElseIf DocSimpleCashCostForm.CheckDoc(Doc) Then
                DocSimpleCashCostForm.CustomShow(Doc, ViewMode, True)
                Me.Close()
            ElseIf DocSimpleCashPersonForm.CheckDoc(Doc) Then
                DocSimpleCashPersonForm.CustomShow(Doc, ViewMode, True)
                Me.Close()
            ElseIf DocSimpleInvoiceOutForm.CheckDoc(Doc) Then
                DocSimpleInvoiceOutForm.CustomShow(Doc, ViewMode, True)
                Me.Close()

            ElseIf DocSimpleCashBankForm.CheckDoc(Doc) Then
                DocSimpleCashBankForm.CustomShow(Doc, ViewMode, True)
                Me.Close()
            ElseIf DocSimplePersonGroupForm.CheckDoc(Doc) Then
                DocSimplePersonGroupForm.CustomShow(Doc, ViewMode, True)
                Me.Close()
            End If
        Else
            If DocSimpleCheckinForm.CheckDoc(Doc) Then
                Hide()
                Dim R As Boolean = DocSimpleCheckinForm.CustomShow(Doc, True, ViewMode)
                DialogResult = IIf(R, DialogResult.OK, DialogResult.Cancel)
                Me.Close()
            ElseIf DocSimpleCheckOUTForm.CheckDoc(Doc) Then
                Hide()
                Dim R As Boolean = DocSimpleCheckOUTForm.CustomShow(Doc, True, ViewMode)
                DialogResult = IIf(R, DialogResult.OK, DialogResult.Cancel)
                Me.Close()

            ElseIf DocSimpleCashCostForm.CheckDoc(Doc) Then
                Hide()
                Dim R As Boolean = DocSimpleCashCostForm.CustomShow(Doc, True, ViewMode)
                DialogResult = IIf(R, DialogResult.OK, DialogResult.Cancel)
                Me.Close()
            ElseIf DocSimpleCashPersonForm.CheckDoc(Doc) Then
                Hide()
                Dim R As Boolean = DocSimpleCashPersonForm.CustomShow(Doc, True, ViewMode)
                DialogResult = IIf(R, DialogResult.OK, DialogResult.Cancel)
                Me.Close()
            ElseIf DocSimpleInvoiceOutForm.CheckDoc(Doc) Then
                Hide()
                Dim R As Boolean = DocSimpleInvoiceOutForm.CustomShow(Doc, True, ViewMode)
                DialogResult = IIf(R, DialogResult.OK, DialogResult.Cancel)
                Me.Close()
            ElseIf DocSimpleCashBankForm.CheckDoc(Doc) Then
                Hide()
                Dim R As Boolean = DocSimpleCashBankForm.CustomShow(Doc, True, ViewMode)
                DialogResult = IIf(R, DialogResult.OK, DialogResult.Cancel)
                Me.Close()
            ElseIf DocSimplePersonGroupForm.CheckDoc(Doc) Then
                Hide()
                Dim R As Boolean = DocSimplePersonGroupForm.CustomShow(Doc, True, ViewMode)
                DialogResult = IIf(R, DialogResult.OK, DialogResult.Cancel)
                Me.Close()
            End If
        End If
    End Sub

    Private Sub اشخاصبازاریابToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles اشخاصبازاریابToolStripMenuItem.Click
        Try
            AddDocRow(New PersonVisitorDocRow(New PersonAccount))
        Catch ex As Exception
            MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod, ""))
        End Try
    End Sub

    ''' <summary>
    ''' These four Leave handlers take each header field out of the tab order after it is first
    ''' left. CustomShow turns them back on only for non-modal forms.
    ''' </summary>
    Private Sub DateBox_Leave(sender As Object, e As EventArgs) Handles DateBox.Leave
        DateBox.TabStop = False
    End Sub

    Private Sub CommentBox_Leave(sender As Object, e As EventArgs) Handles CommentBox.Leave
        CommentBox.TabStop = False
    End Sub

    Private Sub NumCodeBox_Leave(sender As Object, e As EventArgs) Handles NumCodeBox.Leave
        NumCodeBox.TabStop = False
    End Sub

    Private Sub StrCodeBox_Leave(sender As Object, e As EventArgs) Handles StrCodeBox.Leave
        StrCodeBox.TabStop = False
    End Sub
    Private Sub LoadProjectCmbData()
        ProjectCmb.Properties.DataSource = ProjectFrm.ActiveProjectList(False)
    End Sub

    ''' <summary>
    ''' Same sequence as SabtBtn_Click, but with IsTemp set. Reading the combo through NullFilter
    ''' gives the same value as the ProjectID getter, 0 when empty.
    ''' </summary>
    Private Sub Tempbtn_Click(sender As Object, e As EventArgs) Handles Tempbtn.Click
        Try
            Doc.IsTemp = True

            If Not IsValidate() Then Exit Sub

            SaveDocRows()
            Doc.Comment = Me.CommentBox.EditValue
            Doc.DocDate = Me.DateBox.ShamsiDate
            Doc.DocMiladiDate = Me.DateBox.MiladiDate
            Doc.StrCode = Me.StrCodeBox.EditValue
            Doc.NumCode = Me.NumCodeBox.EditValue
            Doc.CurBaseRate1 = CurrencyRateEditCtrl1.CurrencyBaseRate1
            Doc.CurBaseRate2 = CurrencyRateEditCtrl1.CurrencyBaseRate2
            Doc.CurBaseRate3 = CurrencyRateEditCtrl1.CurrencyBaseRate3

            Doc.CurRate1Part2 = CurrencyRateEditCtrl1.CurrencyPart2Rate1
            Doc.CurRate2Part2 = CurrencyRateEditCtrl1.CurrencyPart2Rate2
            Doc.CurRate3Part2 = CurrencyRateEditCtrl1.CurrencyPart2Rate3
            Doc.ProjectID = DataTools.NullFilter(ProjectCmb.EditValue, 0)

            If Not SaveDocument() Then Exit Sub
            Me.DialogResult = DialogResult.OK

            If Me.PrintActivateChk.Checked Then
                PrintDocumentSystem.PrintDocument(Doc, Nothing, False)
            End If

            If Me.SMSActivatedCHK.Checked Then
                Doc.SendSMS()
            End If
            Me.Close()

            If Me._NotShowModal = True And Me.ایجادسندجدیدبعدازثبتToolStripMenuItem.Checked Then
                CustomShow(, , True)
            End If
        Catch ex As Exception
            MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod, ""))
        End Try
    End Sub

    Private Sub ProjectCmb_KeyUp(sender As Object, e As KeyEventArgs) Handles ProjectCmb.KeyUp
        ' Delete empties the combo, which makes ProjectID read as 0.
        If e.KeyCode = Keys.Delete Then sender.EditValue = Nothing
    End Sub
End Class
