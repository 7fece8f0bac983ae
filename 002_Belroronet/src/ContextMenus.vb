' Three context menus implement SpecialMenuInterface: two for installment documents and one for
' warehouse transfers. Each constructor captures a document row or transfer code and fills a
' Collection of ToolStripMenuItem entries, choosing them by user policy checks, and MenuList hands
' that same collection to the caller. DefaultAction gives the double-click handler, and it is
' worked out again on every read. Handlers either open a form or call a document or transfer
' operation, and the operations that report success with True raise ListChanged only then, so the
' host can refresh its list.
Imports DevExpress.XtraBars
Imports DevExpress.XtraGrid.Menu
Imports Belroro.net.GridInfosManager
Imports PelvaVel

Class GhestInContextMenu
    Implements SpecialMenuInterface
    ''' <summary> Executes when a list updates. </summary>
    Public Event ListChanged() Implements SpecialMenuInterface.ListChanged
    ''' <summary>
    ''' Filled only by the constructor, so the menu's contents are fixed when it is built; later
    ''' policy changes do not alter it.
    ''' </summary>
    Private Lists As New Collection
    Dim DocR As DocRowCls
    ''' <summary>
    ''' Read only by Kharj, which passes it to GhestInOutToPerson, so it must be set before that
    ''' item is clicked; it stays False until then.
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
    Public ReadOnly Property DefaultAction As FlexibleDetailContextMenu.DefaultActionDefinition Implements SpecialMenuInterface.DefaultAction
        Get
            ' Offers the link view only when the row has a linked document and the Documnet policy
            ' passes, matching the constructor's ViewLink item; otherwise the host gets Nothing.
            If DocR.LinkedTo > 0 AndAlso PublicTools.CheckPolicy(UsermanagerCls.PolicyEnum.Documnet, True) Then
                Return New FlexibleDetailContextMenu.DefaultActionDefinition(AddressOf ViewLink)
            End If
            Return Nothing
        End Get
    End Property

    ''' <summary>
    ''' Opens the installment list with no argument; any exception is shown in the error box
    ''' together with the text built by EmailErrMsg for this method.
    ''' </summary>
    Private Sub List(ByVal sender As Object, ByVal e As EventArgs)
        Try
            GhestInDetailForm.CustomShow(Nothing)
        Catch ex As Exception
            MyMsg.MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod, ""))
        End Try
    End Sub

    Public ReadOnly Property MenuList As Collection Implements SpecialMenuInterface.MenuList
        Get
            Return Lists
        End Get
    End Property

    Private Sub Kharj(ByVal sender As Object, ByVal e As EventArgs)
        ' Passes the row's second account, the non-modal flag and the detail code, and signals a
        ' refresh only when the template reports success.
        If DocTemplate.GhestInOutToPerson(DocR.SeccondAccount, NonModalDocs, DocR.DetailCode) Then
            RaiseEvent ListChanged()
        End If
    End Sub

    Private Sub PassDarKharej(ByVal sender As Object, ByVal e As EventArgs)
        ' Passes False and 0 along with the detail code; ListChanged follows only a True result.
        If DocTemplate.GhestInOutToCash(False, 0, DocR.DetailCode) Then
            RaiseEvent ListChanged()
        End If
    End Sub
    Private Sub PassPro(ByVal sender As Object, ByVal e As EventArgs)
        ' Same argument pattern as PassDarKharej but through GhestInOutPro.
        If DocTemplate.GhestInOutPro(False, 0, DocR.DetailCode) Then
            RaiseEvent ListChanged()
        End If
    End Sub

    Private Sub ViewLink(ByVal sender As Object, ByVal e As EventArgs)
        ' Shows the document whose code is in LinkedTo, the same value the constructor tests
        ' before adding this item.
        DocShowForm.CustomShow(0, DocR.LinkedTo)
    End Sub

    Private Sub ViewGhest(ByVal sender As Object, ByVal e As EventArgs)
        Try
            PropertyViewerFrm.CustomShow(PropertyViewCls.GhestInPropertyData(New GhestInDocRow(DocR.DetailCode)))
        Catch ex As Exception
            MyMsg.MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod, ""))
        End Try
    End Sub

    ''' <summary>
    ''' An already linked row (LinkedTo = 15, Documnet granted) gets View Link plus the account
    ''' list, and an unlinked row (LinkedTo = 0, Documnet_Add granted) gets the three posting
    ''' actions plus the account list; the account list is added in every case.
    ''' </summary>
    Public Sub New(DR As DocRowCls)
        MyBase.New()
        Me.DocR = DR
        If DocR.LinkedTo > 0 Then
            If PublicTools.CheckPolicy(UsermanagerCls.PolicyEnum.Documnet, True) Then
                Lists.Add(New ToolStripMenuItem(My.Resources.FlexContextMenuGhestViewLink, Nothing, AddressOf ViewLink))
            End If

        Else
            If PublicTools.CheckPolicy(UsermanagerCls.PolicyEnum.Documnet_Add, True) Then
                Lists.Add(New ToolStripMenuItem(My.Resources.FlexContextMenuGhestKharj, Nothing, AddressOf Kharj))
                Lists.Add(New ToolStripMenuItem(My.Resources.FlexContextMenuGhestDarKharej, Nothing, AddressOf PassDarKharej))
                Lists.Add(New ToolStripMenuItem(My.Resources.FlexContextMenuGhestPro, Nothing, AddressOf PassPro))
            End If

        End If


        Lists.Add(New ToolStripMenuItem(My.Resources.FlexContextMenuGhestAccountList, Nothing, AddressOf List))

    End Sub
End Class

''' <summary>
''' Menu for the linked side of an installment, keyed on LinkFrom rather than LinkedTo, with delete,
''' link view and installment view actions.
''' </summary>
Class GhestInOutContextMenu
    Implements SpecialMenuInterface
    ''' <summary> Executes when a list updates. </summary>
    Public Event ListChanged() Implements SpecialMenuInterface.ListChanged
    Private Lists As New Collection
    Dim DocR As DocRowCls
    ''' <summary>
    ''' The link view, offered only with the Documnet policy, as in the constructor.
    ''' </summary>
    Public ReadOnly Property DefaultAction As FlexibleDetailContextMenu.DefaultActionDefinition Implements SpecialMenuInterface.DefaultAction
        Get
            ' Unlike the first menu, this does not test whether LinkFrom is set; only the Documnet
            ' policy decides.
            If Not PublicTools.CheckPolicy(UsermanagerCls.PolicyEnum.Documnet, True) Then Return Nothing
            Return New FlexibleDetailContextMenu.DefaultActionDefinition(AddressOf ViewLink)
        End Get
    End Property

    Public ReadOnly Property MenuList As Collection Implements SpecialMenuInterface.MenuList
        Get
            Return Lists
        End Get
    End Property

    Private Sub PassNashodAzKharj(ByVal sender As Object, ByVal e As EventArgs)
        ' Deletes the document by its detail code; the host is told to refresh only when DeleteDoc
        ' returns True.
        If DocTemplate.DeleteDoc(0, DocR.DetailCode, "", True) Then
            RaiseEvent ListChanged()
        End If
    End Sub
    Private Sub ViewLink(ByVal sender As Object, ByVal e As EventArgs)
        ' Both view handlers use LinkFrom, so they show the source document rather than this row.
        DocShowForm.CustomShow(0, DocR.LinkFrom)
    End Sub

    Private Sub ViewGhest(ByVal sender As Object, ByVal e As EventArgs)
        Try
            PropertyViewerFrm.CustomShow(PropertyViewCls.GhestInPropertyData(New GhestInDocRow(DocR.LinkFrom)))
        Catch ex As Exception
            MyMsg.MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod, ""))
        End Try
    End Sub

    Private Sub List(ByVal sender As Object, ByVal e As EventArgs)
        Try
            GhestInDetailForm.CustomShow(Nothing)
        Catch ex As Exception
            MyMsg.MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod, ""))
        End Try
    End Sub

    Public Sub New(DR As DocRowCls)
        MyBase.New()
        Me.DocR = DR

        ' Documnet_Add is checked only inside Documnet, so a user holding Add without Documnet
        ' sees just the account list.
        If PublicTools.CheckPolicy(UsermanagerCls.PolicyEnum.Documnet, True) Then
            If PublicTools.CheckPolicy(UsermanagerCls.PolicyEnum.Documnet_Add, True) Then
                Lists.Add(New ToolStripMenuItem(My.Resources.FlexContextMenuGhestNashodKharj, Nothing, AddressOf PassNashodAzKharj))
            End If

            Lists.Add(New ToolStripMenuItem(My.Resources.FlexContextMenuGhestInOutViewLink, Nothing, AddressOf ViewLink))
            Lists.Add(New ToolStripMenuItem(My.Resources.FlexContextMenuGhestViewLink, Nothing, AddressOf ViewGhest))
        End If
        Lists.Add(New ToolStripMenuItem(My.Resources.FlexContextMenuGhestAccountList, Nothing, AddressOf List))

    End Sub

End Class

''' <summary>
''' Menu for one warehouse transfer offering view, edit, print, delete and finalize actions, all
''' keyed on the transfer code.
''' </summary>
Class TransferWareHouseContextMenu
    Implements SpecialMenuInterface
    ''' <summary> Executes when a list updates. </summary>
    Public Event ListChanged() Implements SpecialMenuInterface.ListChanged
    Private Lists As New Collection
    Dim TransferCode As Integer
    ''' <summary>
    ''' Loaded once in the constructor; the print handlers and the ISMovaghat test use this
    ''' snapshot, so later changes to the stored transfer are not reflected in it.
    ''' </summary>
    Dim Transfer As TransferWareHoseCls
    Public ReadOnly Property DefaultAction As FlexibleDetailContextMenu.DefaultActionDefinition Implements SpecialMenuInterface.DefaultAction
        Get
            ' Always returns the view action, with no policy check, even when the constructor
            ' added no items.
            Return New FlexibleDetailContextMenu.DefaultActionDefinition(AddressOf TransferWareHouseView)
        End Get
    End Property

    Public ReadOnly Property MenuList As Collection Implements SpecialMenuInterface.MenuList
        Get
            Return Lists
        End Get
    End Property

    Private Sub List(ByVal sender As Object, ByVal e As EventArgs)
        Try
            TransferWareHouseList.CustomShow(Nothing)
        Catch ex As Exception
            MyMsg.MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod, ""))
        End Try
    End Sub
    Private Sub TransferWareHouseEdit(ByVal sender As Object, ByVal e As EventArgs)
        TransferWareHoseForm.CustomShow(TransferCode)
    End Sub
    Private Sub TransferWareHouseView(ByVal sender As Object, ByVal e As EventArgs)
        ViewTransferWareHouse.CustomShow(TransferCode)
    End Sub
    Private Sub TransferWareHousePrint(ByVal sender As Object, ByVal e As EventArgs)
        ' The second argument is False here and True in the complete print, which is the only
        ' difference between the two items.
        PrintTransferWareHouseSystem.PrintTransferWarehouse(Transfer, False, Nothing)
    End Sub
    Private Sub TransferWareHousePrintComplete(ByVal sender As Object, ByVal e As EventArgs)
        PrintTransferWareHouseSystem.PrintTransferWarehouse(Transfer, True, Nothing)
    End Sub
    Private Sub TransferWareHouseDelete(ByVal sender As Object, ByVal e As EventArgs)
        ' ListChanged is raised only when DeleteTransfer reports success.
        If TransferWareHoseCls.DeleteTransfer(TransferCode) Then
            RaiseEvent ListChanged()
        End If
    End Sub
    Private Sub SabtGhatee(ByVal sender As Object, ByVal e As EventArgs)
        Try
            ' A fresh instance is loaded at click time instead of reusing Transfer, so the date
            ' checked and the record saved are current.
            Dim Tr As New TransferWareHoseCls(TransferCode)


            ' A warehouse count recorded after the transfer's date blocks finalizing; the message
            ' is shown and the method exits before anything is changed.
            If WarehouseCountingCls.IsExistsAfterDate(Tr.DateAndTime) Then
                MyMsg.MyErrorMsgBox(My.Resources.TransferWarehouseBeforeWarehousecountingEditErr, Nothing, "")
                Exit Sub
            End If
            ' Clearing the provisional flag before SaveGhatee is what makes the save final.
            Tr.ISMovaghat = False
            Tr.SaveGhatee()
        Catch ex As Exception
            MyMsg.MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod, ""))
        End Try


    End Sub



    Public Sub New(TC As Integer)
        MyBase.New()
        Me.TransferCode = TC
        Me.Transfer = New TransferWareHoseCls(TC)
        Dim v, c, d As Boolean
        v = False
        c = False
        d = False
        ' Each policy is read once here; view gates every item, while edit and delete gate only
        ' their own entries.
        v = PublicTools.CheckPolicy(UsermanagerCls.PolicyEnum.TransferWareHouse, True)
        c = PublicTools.CheckPolicy(UsermanagerCls.PolicyEnum.TransferWareHouse_Edit, True)
        d = PublicTools.CheckPolicy(UsermanagerCls.PolicyEnum.TransferWareHouse_Delete, True)
        ' Without view rights the collection stays empty. With view and edit, no delete, and a
        ' provisional transfer, the menu is View, Change, Print, Print Complete and Finalize, five
        ' items.
        If v Then
            Lists.Add(New ToolStripMenuItem(My.Resources.FlexContextMenuTransferView, Nothing, AddressOf TransferWareHouseView))
            If c Then Lists.Add(New ToolStripMenuItem(My.Resources.FlexContextMenuTransferChange, Nothing, AddressOf TransferWareHouseEdit))
            Lists.Add(New ToolStripMenuItem(My.Resources.FlexContextMenuTransferPrint, Nothing, AddressOf TransferWareHousePrint))
            Lists.Add(New ToolStripMenuItem(My.Resources.FlexContextMenuTransferPrintComplete, Nothing, AddressOf TransferWareHousePrintComplete))
            If d Then Lists.Add(New ToolStripMenuItem(My.Resources.FlexContextMenuTransferDelete, Nothing, AddressOf TransferWareHouseDelete))
            ' The finalize entry appears only for a provisional transfer and only with edit
            ' rights, using the flag of the snapshot loaded above.
            If Transfer.ISMovaghat Then
                If c Then Lists.Add(New ToolStripMenuItem(My.Resources.FlexContextMenuFactorGhatee, Nothing, AddressOf SabtGhatee))
            End If
        End If

    End Sub


End Class
