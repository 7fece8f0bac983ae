' Builds the right-click menus for grid rows that stand for accounting documents, invoices and
' received checks. Each class implements SpecialMenuInterface. Its constructor fills a Collection
' of ToolStripMenuItem objects according to the user's policies and licence features. MenuList
' hands that collection to the host, and DefaultAction names the handler the host can run as the
' row's default action. After a handler's call reports success, ListChanged is raised so the host
' can refresh. Handlers act only on the codes and objects stored at construction, and no state is
' shared between the classes.
Option Compare Text
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.BandedGrid.ViewInfo
Imports DevExpress.XtraGrid.Views.Base.ViewInfo
Imports DevExpress.XtraGrid.Views.Grid.ViewInfo
Imports PelvaVel
Imports PelvaVel.myTools

''' <summary>
''' Menu for one document, identified by the DocCode given to the constructor; every handler passes
''' 0 as the second code argument.
''' </summary>
Friend Class DocumnetContextMenu
    Implements SpecialMenuInterface
    ''' <summary>
    ''' Items show in the order they are added in the constructor, so reordering the Add calls
    ''' reorders the menu.
    ''' </summary>
    Private Lists As New Collection
    Private DocCode As Integer
    Public Event ListChanged() Implements SpecialMenuInterface.ListChanged
    ''' <summary>
    ''' Only DocDetailView and DocEdit read this flag; DocView, delete and print ignore it.
    ''' </summary>
    Private _Nonmodal As Boolean
    Public Property NonModalDocs As Boolean
        Get
            Return _Nonmodal
        End Get
        Set(value As Boolean)
            _Nonmodal = value
        End Set
    End Property

    ''' <summary>
    ''' A new delegate to DocView is returned on each read. It is offered even when the constructor
    ''' added no items because the user lacks the Documnet policy.
    ''' </summary>
    Public ReadOnly Property DefaultAction As FlexibleDetailContextMenu.DefaultActionDefinition Implements SpecialMenuInterface.DefaultAction
        Get
            Return New FlexibleDetailContextMenu.DefaultActionDefinition(AddressOf DocView)
        End Get
    End Property

    Public ReadOnly Property MenuList As Collection Implements SpecialMenuInterface.MenuList
        Get
            Return Lists
        End Get
    End Property
    ''' <summary>
    ''' Without the Documnet policy the list stays empty. Edit needs either the row-edit or the
    ''' limited-edit policy, and delete needs its own policy. The two print items are always added
    ''' but are disabled when the lock lacks the DocPrint feature, so they stay visible and greyed
    ''' out.
    ''' </summary>
    Sub New(DocC As Integer)
        DocCode = DocC
        If PublicTools.CheckPolicy(UsermanagerCls.PolicyEnum.Documnet) Then
            Lists.Add(New ToolStripMenuItem(My.Resources.FlexContextMenuDocView, Nothing, AddressOf DocView))
            Lists.Add(New ToolStripMenuItem(My.Resources.FlexContextMenuDocDetailView, Nothing, AddressOf DocDetailView))
            ' Or (not OrElse) evaluates both CheckPolicy calls even when the first is already
            ' True.
            If PublicTools.CheckPolicy(UsermanagerCls.PolicyEnum.Documnet_RowEdit) Or
                PublicTools.CheckPolicy(UsermanagerCls.PolicyEnum.Document_EditLimited) Then

                Lists.Add(New ToolStripMenuItem(My.Resources.FlexContextMenuDocEdit, Nothing, AddressOf DocEdit))
            End If
            If PublicTools.CheckPolicy(UsermanagerCls.PolicyEnum.Documnet_Delete) Then
                Lists.Add(New ToolStripMenuItem(My.Resources.FlexContextMenuDocDelete, Nothing, AddressOf DocDelete))
            End If
            Dim DocP As New ToolStripMenuItem(My.Resources.FlexContextMenuDocPrint, Nothing, AddressOf DocPrint)
            DocP.Enabled = AppVar.LockInfo.CheckFeature(LockCls.Feature.DocPrint)
            Lists.Add(DocP)
            ' DocP now points to a second, new item, so the Enabled value set next does not touch
            ' the item already added.
            DocP = New ToolStripMenuItem(My.Resources.FlexContextMenuDocPrintComplete, Nothing, AddressOf DocPrintComplete)
            DocP.Enabled = AppVar.LockInfo.CheckFeature(LockCls.Feature.DocPrint)
            Lists.Add(DocP)


        End If
    End Sub
    ''' <summary>
    ''' Opens the document through DocShowForm, unlike DocDetailView, and does not use NonModalDocs.
    ''' </summary>
    Private Sub DocView(sender As System.Object, e As System.EventArgs)

        DocShowForm.CustomShow(DocCode, 0)

    End Sub

    Private Sub DocDetailView(sender As System.Object, e As System.EventArgs)
        DocTemplate.ViewDoc(DocCode, 0, _Nonmodal)
    End Sub
    Private Sub DocEdit(sender As System.Object, e As System.EventArgs)
        ' ListChanged fires only when EditDoc returns True, so the host refreshes only after a
        ' reported change.
        If DocTemplate.EditDoc(DocCode, 0, _Nonmodal) Then
            RaiseEvent ListChanged()
        End If
    End Sub
    Private Sub DocDelete(sender As System.Object, e As System.EventArgs)
        ' As with edit, a False result from DeleteDoc leaves the host's list untouched.
        If DocTemplate.DeleteDoc(DocCode, 0) Then
            RaiseEvent ListChanged()
        End If
    End Sub
    Private Sub DocPrint(sender As System.Object, e As System.EventArgs)
        ' The same call as DocPrintComplete except for the last Boolean, which is True only for
        ' the complete print.
        PrintDocumentSystem.PrintDocument(New DocumentCls(DocCode, 0), Nothing, False)
    End Sub
    Private Sub DocPrintComplete(sender As System.Object, e As System.EventArgs)
        PrintDocumentSystem.PrintDocument(New DocumentCls(DocCode, 0), Nothing, True)
    End Sub
End Class

''' <summary>
''' Menu for one invoice row, identified by a factor code and a detail code. The constructor loads
''' the invoice once to decide which items the user may see.
''' </summary>
Friend Class FactorContextMenu
    Implements SpecialMenuInterface
    Public Event ListChanged() Implements SpecialMenuInterface.ListChanged
    Private Lists As New Collection
    Private DetailCode As Integer
    Private FactorCode As Integer
    ''' <summary>
    ''' Filled in the constructor and used by both print handlers and the permission checks;
    ''' SabtGhatee and InvoiceChangeStatus build their own InvoiceCls instead.
    ''' </summary>
    Private Invoice As InvoiceCls


    ''' <summary>
    ''' FactorView is the default action even when canView is False and no view item was added to
    ''' the menu.
    ''' </summary>
    Public ReadOnly Property DefaultAction As FlexibleDetailContextMenu.DefaultActionDefinition Implements SpecialMenuInterface.DefaultAction
        Get
            Return New FlexibleDetailContextMenu.DefaultActionDefinition(AddressOf FactorView)
        End Get
    End Property

    Public ReadOnly Property MenuList As Collection Implements SpecialMenuInterface.MenuList
        Get
            Return Lists
        End Get
    End Property

    ''' <summary>
    ''' Opens the invoice list form; any exception is shown to the user together with error-mail
    ''' text built from the current method.
    ''' </summary>
    Private Sub List(sender As System.Object, e As System.EventArgs)
        Try
            FactorListForm.CustomShow()

        Catch ex As Exception
            MyErrorMsgBox(ex, email:=PublicTools.EmailErrMsg(ex, System.Reflection.MethodInfo.GetCurrentMethod(), ""))
        End Try

    End Sub

    Private Sub FactorEdit(sender As System.Object, e As System.EventArgs)

        FactorForm.CustomShow(FactorCode, DetailCode)
    End Sub
    Private Sub FactorView(sender As System.Object, e As System.EventArgs)

        ViewFactorForm.CustomShow(FactorCode, DetailCode)
    End Sub

    Private Sub FactorPrint(sender As System.Object, e As System.EventArgs)
        ' Prints the instance created in the constructor rather than building a new InvoiceCls;
        ' the Boolean is True only in FactorPrintComplete.
        PrintFactorSystem.PrintFactor(Invoice, False, Nothing)
    End Sub
    Private Sub FactorPrintComplete(sender As System.Object, e As System.EventArgs)
        PrintFactorSystem.PrintFactor(Invoice, True, Nothing)
    End Sub
    Private Sub FactorDelete(sender As System.Object, e As System.EventArgs)
        ' The host is told to refresh only when DeleteInvoice returns True.
        If InvoiceCls.DeleteInvoice(FactorCode, DetailCode) Then
            RaiseEvent ListChanged()
        End If
    End Sub

    ''' <summary>
    ''' Refuses when a warehouse count exists after the invoice's date, so no count is made stale by
    ''' this change. Otherwise it clears Amani and posts the invoice. If the invoice already carries
    ''' an accounting link (FK_AccountSysCode &gt; 0), it goes through InvoiceToAccount; otherwise
    ''' DocInvoiceInterface handles it. Either path raises ListChanged only when it returns True.
    ''' </summary>
    Private Sub SabtGhatee(ByVal sender As System.Object, ByVal e As EventArgs)
        Try
            Dim f As New InvoiceCls(FactorCode, DetailCode)

            If WarehouseCountingCls.IsExistsAfterDate(f.DateAndTime) Then
                MyErrorMsgBox(My.Resources.InvoiceBeforeWarehouseCountingEditErr)
                Exit Sub
            End If
            ' Cleared on this local copy before it is handed on, so the called method sees the
            ' invoice as no longer Amani.
            f.Amani = False
            If f.FK_AccountSysCode > 0 Then
                If DocTemplate.InvoiceToAccount(f, True) Then
                    RaiseEvent ListChanged()
                End If
            Else
                If DocTemplate.DocInvoiceInterface(f) Then
                    RaiseEvent ListChanged()
                End If

            End If
        Catch ex As Exception
            MyErrorMsgBox(ex, email:=PublicTools.EmailErrMsg(ex, System.Reflection.MethodInfo.GetCurrentMethod(), ""))
        End Try

    End Sub
    ''' <summary>
    ''' Loads the invoice again from its codes and opens the status dialog; no ListChanged is raised
    ''' here.
    ''' </summary>
    Private Sub InvoiceChangeStatus(ByVal sender As System.Object, ByVal e As EventArgs)
        Try
            Dim f As New InvoiceCls(FactorCode, DetailCode)

            InvoiceStatus.CustomeShow(f)

        Catch ex As Exception
            MyErrorMsgBox(ex, email:=PublicTools.EmailErrMsg(ex, System.Reflection.MethodInfo.GetCurrentMethod(), ""))
        End Try

    End Sub


    ''' <summary>
    ''' Movaghat is tested before Amani, so an invoice flagged both uses the Movaghat policies. For
    ''' ordinary invoices the Type picks the policy set, and edit also passes SysDate and
    ''' InvoiceLimitEditDay to CheckEditPolicyAndEditLimitDay. A Type not listed in the Select
    ''' leaves all three flags False, and then only the account-list item is added.
    ''' </summary>
    Sub New(DRc As Integer, FC As Integer)
        DetailCode = DRc
        FactorCode = FC
        Invoice = New InvoiceCls(FC, DRc)
        Dim canView = False
        Dim canEdit = False
        Dim canDelete = False
        If Invoice.Movaghat Then
            canView = (PublicTools.CheckPolicy(UsermanagerCls.PolicyEnum.Invoice_Movaghat))
            canEdit = (PublicTools.CheckPolicy(UsermanagerCls.PolicyEnum.Invoice_Movaghat_Edit))
            canDelete = (PublicTools.CheckPolicy(UsermanagerCls.PolicyEnum.Invoice_Movaghat_Delete))
        ElseIf Invoice.Amani Then
            canView = (PublicTools.CheckPolicy(UsermanagerCls.PolicyEnum.Invoice_Amani))
            canEdit = (PublicTools.CheckPolicy(UsermanagerCls.PolicyEnum.Invoice_Amani_Edit))
            canDelete = (PublicTools.CheckPolicy(UsermanagerCls.PolicyEnum.Invoice_Amani_Delete))
        Else
            Select Case Invoice.Type
                Case InvoiceCls.InvoiveTypeCST.Buy
                    canView = (PublicTools.CheckPolicy(UsermanagerCls.PolicyEnum.Invoice_Buy))
                    canEdit = (PublicTools.CheckEditPolicyAndEditLimitDay(UsermanagerCls.PolicyEnum.Invoice_Buy_Edit, UsermanagerCls.PolicyEnum.Invoice_Buy_EditLimited, Invoice.SysDate, ProgramSetting.Invoice.InvoiceLimitEditDay))
                    canDelete = (PublicTools.CheckPolicy(UsermanagerCls.PolicyEnum.Invoice_Buy_Delete))
                Case InvoiceCls.InvoiveTypeCST.FromBuy
                    canView = (PublicTools.CheckPolicy(UsermanagerCls.PolicyEnum.Invoice_FromBuy))
                    canEdit = (PublicTools.CheckEditPolicyAndEditLimitDay(UsermanagerCls.PolicyEnum.Invoice_FromBuy_Edit, UsermanagerCls.PolicyEnum.Invoice_FromBuy_EditLimited, Invoice.SysDate, ProgramSetting.Invoice.InvoiceLimitEditDay))
                    canDelete = (PublicTools.CheckPolicy(UsermanagerCls.PolicyEnum.Invoice_FromBuy_Delete))
                Case InvoiceCls.InvoiveTypeCST.FromSell
                    canView = (PublicTools.CheckPolicy(UsermanagerCls.PolicyEnum.Invoice_FromSell))
                    canEdit = (PublicTools.CheckEditPolicyAndEditLimitDay(UsermanagerCls.PolicyEnum.Invoice_FromSell_Edit, UsermanagerCls.PolicyEnum.Invoice_FromSell_EditLimited, Invoice.SysDate, ProgramSetting.Invoice.InvoiceLimitEditDay))
                    canDelete = (PublicTools.CheckPolicy(UsermanagerCls.PolicyEnum.Invoice_FromSell_Delete))
                Case InvoiceCls.InvoiveTypeCST.Sell2
                    canView = (PublicTools.CheckPolicy(UsermanagerCls.PolicyEnum.Invoice_Sell))
                    canEdit = (PublicTools.CheckEditPolicyAndEditLimitDay(UsermanagerCls.PolicyEnum.Invoice_Sell_Edit, UsermanagerCls.PolicyEnum.Invoice_Sell_EditLimited, Invoice.SysDate, ProgramSetting.Invoice.InvoiceLimitEditDay))
                    canDelete = (PublicTools.CheckPolicy(UsermanagerCls.PolicyEnum.Invoice_Sell_Delete))
                Case InvoiceCls.InvoiveTypeCST.TransferIn
                    canView = (PublicTools.CheckPolicy(UsermanagerCls.PolicyEnum.Invoice_TransferIn))
                    canEdit = (PublicTools.CheckEditPolicyAndEditLimitDay(UsermanagerCls.PolicyEnum.Invoice_TransferIn_Edit, UsermanagerCls.PolicyEnum.Invoice_TransferIn_EditLimited, Invoice.SysDate, ProgramSetting.Invoice.InvoiceLimitEditDay))
                    canDelete = (PublicTools.CheckPolicy(UsermanagerCls.PolicyEnum.Invoice_TransferIn_Delete))
                Case InvoiceCls.InvoiveTypeCST.TransferOut
                    canView = (PublicTools.CheckPolicy(UsermanagerCls.PolicyEnum.Invoice_TransferOut))
                    canEdit = (PublicTools.CheckEditPolicyAndEditLimitDay(UsermanagerCls.PolicyEnum.Invoice_TransferOut_Edit, UsermanagerCls.PolicyEnum.Invoice_TransferOut_EditLimited, Invoice.SysDate, ProgramSetting.Invoice.InvoiceLimitEditDay))
                    canDelete = (PublicTools.CheckPolicy(UsermanagerCls.PolicyEnum.Invoice_TransferOut_Delete))
            End Select
        End If
        ' Print and complete print need only view rights. Edit and delete need their own flags and
        ' appear only inside the view branch.
        If canView Then
            Lists.Add(New ToolStripMenuItem(My.Resources.FlexContextMenuFactorView, Nothing, AddressOf FactorView))
            If canEdit Then
                Lists.Add(New ToolStripMenuItem(My.Resources.FlexContextMenuFactorChange, Nothing, AddressOf FactorEdit))
            End If
            Lists.Add(New ToolStripMenuItem(My.Resources.FlexContextMenuFactorPrint, Nothing, AddressOf FactorPrint))
            Lists.Add(New ToolStripMenuItem(My.Resources.FlexContextMenuFactorPrintComplete, Nothing, AddressOf FactorPrintComplete))
            If canDelete Then
                Lists.Add(New ToolStripMenuItem(My.Resources.FlexContextMenuFactorDelete, Nothing, AddressOf FactorDelete))
            End If
            ' With the FactorMovaghat_Amani feature and no linked document (FK_DocsysCode = 0),
            ' the finalise item is offered only to users who can edit. In every other case the
            ' status-change item is added instead. For example, the feature is on and
            ' FK_DocsysCode is 5, or the feature is off: both give the status-change item.
            If AppVar.LockInfo.CheckFeature(LockCls.Feature.FactorMovaghat_Amani) AndAlso Invoice.FK_DocsysCode = 0 Then
                If canEdit Then
                    Lists.Add(New ToolStripMenuItem(My.Resources.FlexContextMenuFactorGhatee, Nothing, AddressOf SabtGhatee))
                End If
            Else
                Lists.Add(New ToolStripMenuItem(My.Resources.FlexContextMenuFactorStatusChange, Nothing, AddressOf InvoiceChangeStatus))
            End If

        End If
        ' Added for every user, even when canView is False.
        Lists.Add(New ToolStripMenuItem(My.Resources.FlexContextMenuFactorsAccountList, Nothing, AddressOf List))

    End Sub
End Class

''' <summary>
''' Menu for a received-check row. DocR is the grid's document row, and CheckInDocR is the check
''' record loaded from DocR.DetailCode in the constructor.
''' </summary>
Friend Class CheckInContextMenu
    Implements SpecialMenuInterface


    Public Event ListChanged() Implements SpecialMenuInterface.ListChanged
    Private Lists As New Collection
    Private DocR As DocRowCls
    Private CheckInDocR As CheckInDocRow
    Private _Nonmodal As Boolean
    Public Property NonModalDocs As Boolean
        Get
            Return _Nonmodal
        End Get
        Set(value As Boolean)
            _Nonmodal = value
        End Set
    End Property
    ''' <summary>
    ''' Double-click opens the linked document only when LinkedTo &gt; 0 and the user holds the
    ''' Documnet policy, as the link item asks. Otherwise no default action is offered.
    ''' </summary>
    Public ReadOnly Property DefaultAction As FlexibleDetailContextMenu.DefaultActionDefinition Implements SpecialMenuInterface.DefaultAction
        Get
            If DocR.LinkedTo > 0 AndAlso CheckPolicy(UsermanagerCls.PolicyEnum.Documnet, True) Then
                Return New FlexibleDetailContextMenu.DefaultActionDefinition(AddressOf ViewLink)
            End If
            Return Nothing
        End Get
    End Property

    Public ReadOnly Property MenuList As Collection Implements SpecialMenuInterface.MenuList
        Get
            Return Lists
        End Get
    End Property

    ''' <summary>
    ''' Passes 0 and a one-element array holding this check's detail code.
    ''' </summary>
    Private Sub Kharj(sender As System.Object, e As System.EventArgs)
        If DocTemplate.CheckInOutToPerson(0, Me.NonModalDocs, {DocR.DetailCode}) Then
            RaiseEvent ListChanged()
        End If
    End Sub
    Private Sub RejectAndReturnToOwner(sender As System.Object, e As System.EventArgs)
        ' The same call as ReturnToOwner; only the final Boolean, True here, marks the check as
        ' rejected on return.
        If DocTemplate.CheckInOutToOwnerNotPass(Me.NonModalDocs, DocR.DetailCode, True) Then
            RaiseEvent ListChanged()
        End If
    End Sub
    Private Sub ReturnToOwner(sender As System.Object, e As System.EventArgs)
        If DocTemplate.CheckInOutToOwnerNotPass(Me.NonModalDocs, DocR.DetailCode, False) Then
            RaiseEvent ListChanged()
        End If
    End Sub
    ''' <summary>
    ''' Asks for a reject date, offering today's date first, then sets IsReject and saves it with
    ''' that date.
    ''' </summary>
    Private Sub SaveReject(sender As System.Object, e As System.EventArgs)
        Try
            CheckInDocR.RejectDate = MyInputDateBox(My.Resources.CheckInRejectDate, AppVar.TodayMiladiDate)

            ' A result of "0" ends the handler before IsReject is set or anything is saved,
            ' although RejectDate on the object already holds "0".
            If CheckInDocR.RejectDate = "0" Then Exit Sub
            CheckInDocR.IsReject = True
            CheckInDocR.SaveReject(CheckInDocR.RejectDate, True)

        Catch ex As Exception
            MyErrorMsgBox(ex, email:=PublicTools.EmailErrMsg(ex, System.Reflection.MethodInfo.GetCurrentMethod(), ""))

        End Try

    End Sub
    Private Sub UpdatePassDate(sender As System.Object, e As System.EventArgs)
        If DocTemplate.CheckInUpdatePassDate({DocR.DetailCode}) Then
            RaiseEvent ListChanged()
        End If
    End Sub
    ''' <summary>
    ''' Clears the reject flag but saves the existing RejectDate with it, passing False.
    ''' </summary>
    Private Sub UnReject(sender As System.Object, e As System.EventArgs)
        Try
            CheckInDocR.IsReject = False
            CheckInDocR.SaveReject(CheckInDocR.RejectDate, False)

        Catch ex As Exception
            MyErrorMsgBox(ex, email:=PublicTools.EmailErrMsg(ex, System.Reflection.MethodInfo.GetCurrentMethod(), ""))

        End Try

    End Sub
    Private Sub PassDarKharej(sender As System.Object, e As System.EventArgs)
        ' The first array element is 0 and the second is the check's detail code.
        If DocTemplate.CheckInOutToCash(Me.NonModalDocs, {0, DocR.DetailCode}) Then
            RaiseEvent ListChanged()
        End If
    End Sub

    Private Sub ViewLink(sender As System.Object, e As System.EventArgs)

        ' The linked document is chosen by the second argument, while DocumnetContextMenu.DocView
        ' passes its code first and 0 second.
        DocShowForm.CustomShow(0, DocR.LinkedTo)
    End Sub
    Private Sub PassNashodAzKharj(sender As System.Object, e As System.EventArgs)
        If DocTemplate.CheckInOutFromPerson(DocR.DetailCode) Then
            RaiseEvent ListChanged()

        End If
    End Sub

    Private Sub ViewCheck(ByVal sender As System.Object, ByVal e As EventArgs)

        Try
            ' Reads a fresh CheckInDocRow from the detail code instead of reusing CheckInDocR.
            My.Forms.PropertyViewerFrm.CustomShow(PropertyViewCls.CheckInPropertyData(New CheckInDocRow(DocR.DetailCode)))


        Catch ex As Exception
            MyErrorMsgBox(ex, email:=PublicTools.EmailErrMsg(ex, System.Reflection.MethodInfo.GetCurrentMethod(), ""))
        End Try
    End Sub
    Private Sub ReportCheck(ByVal sender As System.Object, ByVal e As EventArgs)

        Try
            ' Report parameters are given as a flat name/value pair, here the check detail code.
            Dim Oarr() As Object =
                   {"CheckDetailCode", DocR.DetailCode}
            ' The report layout comes from the default grid info saved under this key.
            Dim GI = New GridInfosManager("otherreport-CheckInReport").DefaultGridInfo
            GeneralReportForm.CustomShow(GI, Oarr)

        Catch ex As Exception
            MyErrorMsgBox(ex, email:=PublicTools.EmailErrMsg(ex, System.Reflection.MethodInfo.GetCurrentMethod(), ""))
        End Try
    End Sub

    Private Sub List(sender As System.Object, e As System.EventArgs)
        Try
            CheckInDetailForm.CustomShow()

        Catch ex As Exception
            MyErrorMsgBox(ex, email:=PublicTools.EmailErrMsg(ex, System.Reflection.MethodInfo.GetCurrentMethod(), ""))
        End Try
    End Sub
    ''' <summary>
    ''' A row with LinkedTo &gt; 0 gets undo, view-link and pass-date items under the Documnet
    ''' policy. An unlinked row gets out-going items under Documnet_Add, plus either the reject pair
    ''' or the un-reject pair depending on IsReject. Property view, report and list items are added
    ''' in every case.
    ''' </summary>
    Sub New(DR As DocRowCls)
        DocR = DR
        CheckInDocR = New CheckInDocRow(DocR.DetailCode)
        If DocR.LinkedTo > 0 Then
            If CheckPolicy(UsermanagerCls.PolicyEnum.Documnet) Then
                Lists.Add(New ToolStripMenuItem(My.Resources.FlexContextMenuPassNashodKharj, Nothing, AddressOf PassNashodAzKharj))
                Lists.Add(New ToolStripMenuItem(My.Resources.FlexContextMenuCheckViewLink, Nothing, AddressOf ViewLink))
                Lists.Add(New ToolStripMenuItem(My.Resources.FlexContextMenuCheckInUpdatePassDate, Nothing, AddressOf UpdatePassDate))
            End If
        Else
            If CheckPolicy(UsermanagerCls.PolicyEnum.Documnet_Add) Then
                Lists.Add(New ToolStripMenuItem(My.Resources.FlexContextMenuCheckKharj, Nothing, AddressOf Kharj))
                Lists.Add(New ToolStripMenuItem(My.Resources.FlexContextMenuPassDarKharej, Nothing, AddressOf PassDarKharej))
                ' NullFilter turns a missing IsReject into False, so a check never marked counts
                ' as not rejected and gets the reject items.
                If Not DataTools.NullFilter(val:=CheckInDocR.IsReject, replaceval:=False) Then

                    Lists.Add(New ToolStripMenuItem(My.Resources.FlexContextMenuCheckInNoMoney, Nothing, AddressOf SaveReject))
                    Lists.Add(New ToolStripMenuItem(My.Resources.FlexContextMenuCheckInNoMoneyAndReturn, Nothing, AddressOf RejectAndReturnToOwner))
                Else
                    Lists.Add(New ToolStripMenuItem(My.Resources.FlexContextMenuReturnUnReject, Nothing, AddressOf UnReject))
                    Lists.Add(New ToolStripMenuItem(My.Resources.FlexContextMenuReturnToOwner, Nothing, AddressOf ReturnToOwner))
                End If
            End If
        End If
        ' The property viewer needs no policy, unlike the action items above.
        Lists.Add(New ToolStripMenuItem(My.Resources.FlexContextMenuCheckProperty, Nothing, AddressOf ViewCheck))

        Lists.Add(New ToolStripMenuItem(My.Resources.FlexContextMenuCheckChange, Nothing, AddressOf ReportCheck))

        ' The list item is last in the menu for every check row.
        Lists.Add(New ToolStripMenuItem(My.Resources.FlexContextMenuCheckAccountList, Nothing, AddressOf List))
    End Sub
End Class
