' Builds right-click menus for four kinds of records: warehouse countings, pricings, distributions
' and inventory transfers. Each class implements SpecialMenuInterface, takes a record id in its
' constructor, loads that record once and checks the user's policies. It then fills MenuList with
' ToolStripMenuItems whose handlers open view or edit forms, print, delete or finalize the record.
' DefaultAction always points at the view handler. The delete handlers raise ListChanged only
' after a successful delete, so the host can refresh its grid. The menu is fixed at construction,
' so later policy or record changes are not reflected until a new instance is created.
Imports MSSQL.PelvaVelCommon
Imports PelvaVel
Class WareHouseCountingContextMenu
    Implements SpecialMenuInterface
    Public Event ListChanged() Implements SpecialMenuInterface.ListChanged
    ''' <summary>
    ''' Each read returns a new definition bound to View, so the default action opens the same
    ''' read-only form as the first menu item. It does not look at the policy results computed in
    ''' the constructor.
    ''' </summary>
    Public ReadOnly Property DefaultAction As FlexibleDetailContextMenu.DefaultActionDefinition Implements SpecialMenuInterface.DefaultAction
        Get
            Return New FlexibleDetailContextMenu.DefaultActionDefinition(AddressOf Me.View)
        End Get
    End Property
    ''' <summary>
    ''' Filled only by the constructor; the order of the Add calls is the order the items appear in
    ''' the collection handed out by MenuList.
    ''' </summary>
    Private Lists As New Collection
    Public ReadOnly Property MenuList As Collection Implements SpecialMenuInterface.MenuList
        Get
            Return Lists
        End Get
    End Property

    ''' <summary>
    ''' Opens the list form with no argument. Any exception is shown through MyErrorMsgBox together
    ''' with an error message built from the exception and this method.
    ''' </summary>
    Private Sub List(sender As Object, e As EventArgs)
        Try
            TransferWareHouseList.CustomShow(Nothing)
        Catch ex As Exception
            MyErrorMsgBox(ex, , , PublicTools.EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod))
        End Try
    End Sub

    ''' <summary>
    ''' Loads a fresh copy of the counting instead of using Instance, so the date check sees the
    ''' current stored date. If IsExistsAfterDate reports a record after that date, the user gets an
    ''' error and the edit form never opens.
    ''' </summary>
    Private Sub Edit(sender As Object, e As EventArgs)
        Dim a As New WarehouseCountingCls(CountingId)
        If WarehouseCountingCls.IsExistsAfterDate(a.MiladiDate) Then
            MyErrorMsgBox(My.Resources.WarehouseCountingEditBeforeDateErr)
            Exit Sub
        End If
        WarehouseCountingFrm.CustomShow(CountingId)
    End Sub
    Private Sub View(sender As Object, e As EventArgs)
        ViewWarehouseCounting.CustomShow(CountingId)
    End Sub
    Private Sub Print(sender As Object, e As EventArgs)
        ' Both print handlers pass the Instance loaded in the constructor; the Boolean chooses the
        ' plain print (False) or the complete print (True).
        PrintWarehouseCountingSystem.PrintWarehouseCounting(Instance, False)
    End Sub
    Private Sub PrintComplete(sender As Object, e As EventArgs)
        PrintWarehouseCountingSystem.PrintWarehouseCounting(Instance, True)
    End Sub
    ''' <summary>
    ''' ListChanged is raised only when Delete returns True, so a failed or refused delete leaves
    ''' the host's list untouched.
    ''' </summary>
    Private Sub Delete(sender As Object, e As EventArgs)
        If WarehouseCountingCls.Delete(CountingId) Then
            RaiseEvent ListChanged()
        End If
    End Sub
    ''' <summary>
    ''' Loads the counting again, clears IsTemp on that copy and calls SaveGhatee. Errors are caught
    ''' and shown rather than passed back to the menu.
    ''' </summary>
    Private Sub SabtGhatee(sender As Object, e As EventArgs)
        Try
            Dim I As New WarehouseCountingCls(CountingId) With {.IsTemp = False}
            I.SaveGhatee()
        Catch ex As Exception
            MyErrorMsgBox(ex, , , PublicTools.EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod))
        End Try
    End Sub

    ''' <summary>
    ''' CountingId and Instance are set first in the constructor, because every handler and the
    ''' IsTemp check below read them.
    ''' </summary>
    Private CountingId As Integer
    Private Instance As WarehouseCountingCls

    Public Sub New(ByVal id As Integer)
        Me.CountingId = id
        Instance = New WarehouseCountingCls(id)
        Dim ViewPolicy As Boolean = False
        Dim EditPolicy As Boolean = False
        Dim DeletePolicy As Boolean = False
        ' All three policy results are computed up front, but Edit and Delete only matter when the
        ' view policy is granted.
        ViewPolicy = CheckPolicy(UsermanagerCls.PolicyEnum.StockChecking, True)
        EditPolicy = CheckPolicy(UsermanagerCls.PolicyEnum.StockChecking_Edit, True)
        DeletePolicy = CheckPolicy(UsermanagerCls.PolicyEnum.StockChecking_Delete, True)

        ' Without the view policy, no item is added and MenuList stays empty. For example, a user
        ' with view and delete but not edit gets four items: View, Print, PrintComplete and
        ' Delete.
        If ViewPolicy Then
            Lists.Add(New ToolStripMenuItem(My.Resources.FlexContextMenuWarehouseCountingView, Nothing, New EventHandler(AddressOf Me.View)))
            If EditPolicy Then
                Lists.Add(New ToolStripMenuItem(My.Resources.FlexContextMenuWarehouseCountingChange, Nothing, New EventHandler(AddressOf Me.Edit)))
            End If
            Lists.Add(New ToolStripMenuItem(My.Resources.FlexContextMenuWarehouseCountingPrint, Nothing, New EventHandler(AddressOf Me.Print)))
            Lists.Add(New ToolStripMenuItem(My.Resources.FlexContextMenuWarehouseCountingPrintComplete, Nothing, New EventHandler(AddressOf Me.PrintComplete)))
            If DeletePolicy Then
                Lists.Add(New ToolStripMenuItem(My.Resources.FlexContextMenuWarehouseCountingDelete, Nothing, New EventHandler(AddressOf Me.Delete)))
            End If
            ' The finalize item uses the IsTemp value read at construction. It appears only for a
            ' temporary counting when the user also holds the edit policy. Once SabtGhatee has
            ' run, this menu still shows the item until it is rebuilt.
            If Instance.IsTemp = True Then
                If EditPolicy Then
                    Lists.Add(New ToolStripMenuItem(My.Resources.FlexContextMenuFactorGhatee, Nothing, New EventHandler(AddressOf Me.SabtGhatee)))
                End If
            End If
        End If
    End Sub
End Class
''' <summary>
''' Same pattern as the counting menu, keyed by a pricing code and the Pricing policies, with no
''' finalize item and no date check before editing.
''' </summary>
Class PricingContextMenu
    Implements SpecialMenuInterface
    Public Event ListChanged() Implements SpecialMenuInterface.ListChanged
    Public ReadOnly Property DefaultAction As FlexibleDetailContextMenu.DefaultActionDefinition Implements SpecialMenuInterface.DefaultAction
        Get
            Return New FlexibleDetailContextMenu.DefaultActionDefinition(AddressOf Me.PricingView)
        End Get
    End Property
    Private Lists As New Collection
    Public ReadOnly Property MenuList As Collection Implements SpecialMenuInterface.MenuList
        Get
            Return Lists
        End Get
    End Property

    ''' <summary>
    ''' Opens the pricing list form with no argument, reporting any exception through MyErrorMsgBox.
    ''' </summary>
    Private Sub List(sender As Object, e As EventArgs)
        Try
            PricingList.CustomShow(Nothing)
        Catch ex As Exception
            MyErrorMsgBox(ex, , , PublicTools.EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod))
        End Try
    End Sub

    Private Sub PricingEdit(sender As Object, e As EventArgs)
        PricingForm.CustomShow(PricingCode)
    End Sub
    Private Sub PricingView(sender As Object, e As EventArgs)
        ViewPricing.CustomShow(PricingCode)
    End Sub
    ''' <summary>
    ''' Printing uses the PricingCls loaded once in the constructor; True asks for the complete
    ''' print.
    ''' </summary>
    Private Sub PricingPrint(sender As Object, e As EventArgs)
        PrintPricingSystem.PrintPricing(Pricing, False)
    End Sub
    Private Sub PricingPrintComplete(sender As Object, e As EventArgs)
        PrintPricingSystem.PrintPricing(Pricing, True)
    End Sub
    ''' <summary>
    ''' ListChanged is raised only when DeletePricing returns True.
    ''' </summary>
    Private Sub PricingDelete(sender As Object, e As EventArgs)
        If PricingCls.DeletePricing(PricingCode) Then
            RaiseEvent ListChanged()
        End If
    End Sub

    Private PricingCode As Integer
    Private Pricing As PricingCls

    ''' <summary>
    ''' Stores the code and loads the pricing before the policy checks, so the print handlers
    ''' already have a loaded record. For example, with view and edit but no delete, the list holds
    ''' View, Change, Print and PrintComplete.
    ''' </summary>
    Public Sub New(ByVal PC As Integer)
        PricingCode = PC
        Pricing = New PricingCls(PC)
        Dim ViewPolicy As Boolean = False
        Dim EditPolicy As Boolean = False
        Dim DeletePolicy As Boolean = False
        ViewPolicy = CheckPolicy(UsermanagerCls.PolicyEnum.Pricing, True)
        EditPolicy = CheckPolicy(UsermanagerCls.PolicyEnum.Pricing_Edit, True)
        DeletePolicy = CheckPolicy(UsermanagerCls.PolicyEnum.Pricing_Delete, True)

        If ViewPolicy Then
            Lists.Add(New ToolStripMenuItem(My.Resources.FlexContextMenuPricingView, Nothing, New EventHandler(AddressOf Me.PricingView)))
            If EditPolicy Then
                Lists.Add(New ToolStripMenuItem(My.Resources.FlexContextMenuPricingChange, Nothing, New EventHandler(AddressOf Me.PricingEdit)))
            End If
            Lists.Add(New ToolStripMenuItem(My.Resources.FlexContextMenuPricingPrint, Nothing, New EventHandler(AddressOf Me.PricingPrint)))
            Lists.Add(New ToolStripMenuItem(My.Resources.FlexContextMenuPricingPrintComplete, Nothing, New EventHandler(AddressOf Me.PricingPrintComplete)))
            If DeletePolicy Then
                Lists.Add(New ToolStripMenuItem(My.Resources.FlexContextMenuPricingDelete, Nothing, New EventHandler(AddressOf Me.PricingDelete)))
            End If
        End If
    End Sub
End Class
''' <summary>
''' Same pattern again for distributions, gated by the DistributionList policies.
''' </summary>
Class DistributionContextMenu
    Implements SpecialMenuInterface
    Public Event ListChanged() Implements SpecialMenuInterface.ListChanged
    Public ReadOnly Property DefaultAction As FlexibleDetailContextMenu.DefaultActionDefinition Implements SpecialMenuInterface.DefaultAction
        Get
            Return New FlexibleDetailContextMenu.DefaultActionDefinition(AddressOf Me.DistributionView)
        End Get
    End Property
    Private Lists As New Collection
    Public ReadOnly Property MenuList As Collection Implements SpecialMenuInterface.MenuList
        Get
            Return Lists
        End Get
    End Property

    ''' <summary>
    ''' Wraps the call in Try so any exception is shown via MyErrorMsgBox and does not escape the
    ''' click handler.
    ''' </summary>
    Private Sub List(sender As Object, e As EventArgs)
        Try
            PricingList.CustomShow(Nothing)
        Catch ex As Exception
            MyErrorMsgBox(ex, , , PublicTools.EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod))
        End Try
    End Sub

    Private Sub DistributionEdit(sender As Object, e As EventArgs)
        DistributionForm.CustomShow(DistributionCode)
    End Sub
    Private Sub DistributionView(sender As Object, e As EventArgs)
        ViewDistribution.CustomShow(DistributionCode)
    End Sub
    Private Sub DistributionPrint(sender As Object, e As EventArgs)
        PrintDistributionSystem.PrintDistribution(Distribution, False)
    End Sub
    Private Sub DistributionPrintComplete(sender As Object, e As EventArgs)
        PrintDistributionSystem.PrintDistribution(Distribution, True)
    End Sub
    ''' <summary>
    ''' ListChanged is raised only when DeleteDistribution returns True.
    ''' </summary>
    Private Sub DistributionDelete(sender As Object, e As EventArgs)
        If DistributionCls.DeleteDistribution(DistributionCode) Then
            RaiseEvent ListChanged()
        End If
    End Sub

    Private DistributionCode As Integer
    Private Distribution As DistributionCls

    ''' <summary>
    ''' The loaded Distribution is the object both print handlers pass on; the view policy gates
    ''' every item.
    ''' </summary>
    Public Sub New(ByVal PC As Integer)
        DistributionCode = PC
        Distribution = New DistributionCls(PC)
        Dim ViewPolicy As Boolean = False
        Dim EditPolicy As Boolean = False
        Dim DeletePolicy As Boolean = False
        ViewPolicy = CheckPolicy(UsermanagerCls.PolicyEnum.DistributionList, True)
        EditPolicy = CheckPolicy(UsermanagerCls.PolicyEnum.DistributionList_Edit, True)
        DeletePolicy = CheckPolicy(UsermanagerCls.PolicyEnum.DistributionList_Delete, True)

        If ViewPolicy Then
            Lists.Add(New ToolStripMenuItem(My.Resources.FlexContextMenuDistributionView, Nothing, New EventHandler(AddressOf Me.DistributionView)))
            If EditPolicy Then
                Lists.Add(New ToolStripMenuItem(My.Resources.FlexContextMenuDistributionChange, Nothing, New EventHandler(AddressOf Me.DistributionEdit)))
            End If
            Lists.Add(New ToolStripMenuItem(My.Resources.FlexContextMenuDistributionPrint, Nothing, New EventHandler(AddressOf Me.DistributionPrint)))
            Lists.Add(New ToolStripMenuItem(My.Resources.FlexContextMenuDistributionPrintComplete, Nothing, New EventHandler(AddressOf Me.DistributionPrintComplete)))
            If DeletePolicy Then
                Lists.Add(New ToolStripMenuItem(My.Resources.FlexContextMenuDistributionDelete, Nothing, New EventHandler(AddressOf Me.DistributionDelete)))
            End If
        End If
    End Sub
End Class
''' <summary>
''' Inventory menu whose policies and item texts depend on the record's Type, while the handlers are
''' shared by both transfer directions.
''' </summary>
Class InventoryContextMenu
    Implements SpecialMenuInterface
    Public Event ListChanged() Implements SpecialMenuInterface.ListChanged
    Public ReadOnly Property DefaultAction As FlexibleDetailContextMenu.DefaultActionDefinition Implements SpecialMenuInterface.DefaultAction
        Get
            Return New FlexibleDetailContextMenu.DefaultActionDefinition(AddressOf Me.InventoryView)
        End Get
    End Property
    Private Lists As New Collection
    Public ReadOnly Property MenuList As Collection Implements SpecialMenuInterface.MenuList
        Get
            Return Lists
        End Get
    End Property

    Private Sub List(sender As Object, e As EventArgs)
        Try
            TransferWareHouseList.CustomShow(Nothing)
        Catch ex As Exception
            MyErrorMsgBox(ex, , , PublicTools.EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod))
        End Try
    End Sub

    Private Sub InventoryEdit(sender As Object, e As EventArgs)
        InventoryForm.CustomShow(InventoryCode)
    End Sub
    Private Sub InventoryView(sender As Object, e As EventArgs)
        ViewInventoryForm.CustomShow(InventoryCode)
    End Sub
    Private Sub InventoryPrint(sender As Object, e As EventArgs)
        PrintInventorySystem.PrintInventory(Inventory, False)
    End Sub
    Private Sub InventoryPrintComplete(sender As Object, e As EventArgs)
        PrintInventorySystem.PrintInventory(Inventory, True)
    End Sub
    ''' <summary>
    ''' ListChanged is raised only when DeleteInventory returns True.
    ''' </summary>
    Private Sub InventoryDelete(sender As Object, e As EventArgs)
        If InventoryCls.DeleteInventory(InventoryCode) Then
            RaiseEvent ListChanged()
        End If
    End Sub
    ''' <summary>
    ''' Loads a fresh copy of the inventory, sets IsTemp to False on it and calls SaveGhatee; errors
    ''' are caught and shown.
    ''' </summary>
    Private Sub SabtGhatee(sender As Object, e As EventArgs)
        Try
            Dim I As New InventoryCls(InventoryCode) With {.IsTemp = False}
            I.SaveGhatee()
        Catch ex As Exception
            MyErrorMsgBox(ex, , , PublicTools.EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod))
        End Try
    End Sub

    Private InventoryCode As Integer
    Private Inventory As InventoryCls

    ''' <summary>
    ''' The record must be loaded before the Select Case, because its Type picks which policy family
    ''' and resource strings are used.
    ''' </summary>
    Public Sub New(ByVal TC As Integer)

        InventoryCode = TC
        Inventory = New InventoryCls(TC)
        Dim ViewPolicy As Boolean = False
        Dim EditPolicy As Boolean = False
        Dim DeletePolicy As Boolean = False
        Dim AddPolicy As Boolean = False
        ' Only TransferIn and TransferOut are handled; any other Type value leaves every policy
        ' False and MenuList empty.
        Select Case Inventory.Type
            Case InventoryCls.InventoryTypeCST.TransferIn
                ViewPolicy = CheckPolicy(UsermanagerCls.PolicyEnum.Inventory_TransferIn, True)
                EditPolicy = CheckPolicy(UsermanagerCls.PolicyEnum.Inventory_TransferIn_Edit, True)
                DeletePolicy = CheckPolicy(UsermanagerCls.PolicyEnum.Inventory_TransferIn_Delete, True)
                AddPolicy = CheckPolicy(UsermanagerCls.PolicyEnum.Inventory_TransferIn_Add, True)
                If ViewPolicy Then
                    Lists.Add(New ToolStripMenuItem(My.Resources.FlexContextMenuInventoryInView, Nothing, New EventHandler(AddressOf Me.InventoryView)))
                    If EditPolicy Then
                        Lists.Add(New ToolStripMenuItem(My.Resources.FlexContextMenuInventoryInChange, Nothing, New EventHandler(AddressOf Me.InventoryEdit)))
                    End If
                    Lists.Add(New ToolStripMenuItem(My.Resources.FlexContextMenuInventoryInPrint, Nothing, New EventHandler(AddressOf Me.InventoryPrint)))
                    Lists.Add(New ToolStripMenuItem(My.Resources.FlexContextMenuInventoryInPrintComplete, Nothing, New EventHandler(AddressOf Me.InventoryPrintComplete)))
                    If DeletePolicy Then
                        Lists.Add(New ToolStripMenuItem(My.Resources.FlexContextMenuInventoryInDelete, Nothing, New EventHandler(AddressOf Me.InventoryDelete)))
                    End If
                    ' And on Booleans evaluates both sides, and together with the nested check it
                    ' needs three things: a temporary record, the Add policy and the Edit policy.
                    ' For example, a temporary transfer with Add but no Edit shows no finalize
                    ' item.
                    If Inventory.IsTemp And AddPolicy Then
                        If EditPolicy Then
                            Lists.Add(New ToolStripMenuItem(My.Resources.FlexContextMenuFactorGhatee, Nothing, New EventHandler(AddressOf Me.SabtGhatee)))
                        End If
                    End If
                End If
            ' Mirrors the TransferIn branch with the TransferOut policies and resource strings;
            ' the same handlers serve both branches.
            Case InventoryCls.InventoryTypeCST.TransferOut
                ViewPolicy = CheckPolicy(UsermanagerCls.PolicyEnum.Inventory_TransferOut, True)
                EditPolicy = CheckPolicy(UsermanagerCls.PolicyEnum.Inventory_TransferOut_Edit, True)
                DeletePolicy = CheckPolicy(UsermanagerCls.PolicyEnum.Inventory_TransferOut_Delete, True)
                AddPolicy = CheckPolicy(UsermanagerCls.PolicyEnum.Inventory_TransferOut_Add, True)
                If ViewPolicy Then
                    Lists.Add(New ToolStripMenuItem(My.Resources.FlexContextMenuInventoryOutView, Nothing, New EventHandler(AddressOf Me.InventoryView)))
                    If EditPolicy Then
                        Lists.Add(New ToolStripMenuItem(My.Resources.FlexContextMenuInventoryOutChange, Nothing, New EventHandler(AddressOf Me.InventoryEdit)))
                    End If
                    Lists.Add(New ToolStripMenuItem(My.Resources.FlexContextMenuInventoryOutPrint, Nothing, New EventHandler(AddressOf Me.InventoryPrint)))
                    Lists.Add(New ToolStripMenuItem(My.Resources.FlexContextMenuInventoryOutPrintComplete, Nothing, New EventHandler(AddressOf Me.InventoryPrintComplete)))
                    If DeletePolicy Then
                        Lists.Add(New ToolStripMenuItem(My.Resources.FlexContextMenuInventoryOutDelete, Nothing, New EventHandler(AddressOf Me.InventoryDelete)))
                    End If
                    If Inventory.IsTemp And AddPolicy Then
                        If EditPolicy Then
                            Lists.Add(New ToolStripMenuItem(My.Resources.FlexContextMenuFactorGhatee, Nothing, New EventHandler(AddressOf Me.SabtGhatee)))
                        End If
                    End If
                End If
        End Select
    End Sub
End Class
