' Builds a context menu, on demand, for whatever record sits under a DevExpress grid or behind a
' ToolStripMenuItem, and runs that record's default action on double-click or Enter. Each time a
' menu opens, the codes are zeroed and then requested from the host through the ByRef Get...Code
' events, and FillMenu builds from the first code kind, in a fixed priority, that holds a usable
' value. Each builder adds SpecialMenuInterface groups through AddContextMenu, which appends their
' items and records each group's default action with a rank; after sorting, the first action
' becomes DefaultAction. ActiveMenu, set by the opening and double-click handlers, decides whether
' items go to ContMenu or to MenuItem's drop-down.
Option Compare Text

Public Class FlexibleDetailContextMenu
    ''' <summary>
    ''' Rank given to each group's default action; FillMenu sorts the recorded actions with
    ''' DefaultActionSort and takes the first element.
    ''' </summary>
    Public Enum DefaultActionOrder
        Low
        Med
        High
    End Enum
    ''' <summary>
    ''' Values of DetailCode at or below zero; Archive (-2) selects the archive branch in FillMenu,
    ''' which is tried only after every positive code kind.
    ''' </summary>
    Public Enum DetailCodeValueEnum
        Archive = -2
        BeforDate = -1
        Null = 0
    End Enum
    Public Delegate Sub DefaultActionDefinition(ByVal S As Object, ByVal E As EventArgs)
    ''' <summary>
    ''' Nothing until a fill records at least one group; FillMenu sets it to the first sorted
    ''' action, and the double-click handler invokes it.
    ''' </summary>
    Friend DefaultAction As DefaultActionDefinition = Nothing
    ''' <summary>
    ''' Holds one DefaultActionCls per group added during the current fill and is replaced by a new
    ''' list at the start of each fill.
    ''' </summary>
    Friend DefaultGridActions As ArrayList
    ''' <summary>
    ''' Pairs a group's default action with the rank used when sorting DefaultGridActions.
    ''' </summary>
    Public Class DefaultActionCls
        Public Action As DefaultActionDefinition
        Public Order As DefaultActionOrder
        Public Sub New(ByVal ActionVar As DefaultActionDefinition, ByVal OrderVar As DefaultActionOrder)
            Action = ActionVar
            Order = OrderVar
        End Sub
    End Class
    Public Event ListChanged()
    ''' <summary>
    ''' Each Get...Code event passes a field ByRef so the host's handler can write the code for the
    ''' current row; with no handler the field keeps the zero set by ClearLocalVariable.
    ''' </summary>
    Public Event GetDetailCode(ByRef Code As Integer)
    ''' <summary>
    ''' AN starts as Nothing in FillMenu and is passed on unchanged if no handler sets it.
    ''' </summary>
    Public Event GetArchiveName(ByRef AN As String)
    Public Event ShowArchive(ByVal AN As String)
    Public Event GetFactorCode(ByRef Code As Integer)
    Public Event GetDocumentCode(ByRef Code As Integer)
    Public Event GetAccountCode(ByRef Code As Integer)
    Public Event GetTransferCode(ByRef Code As Integer)
    Public Event GetWarehouseCountingCode(ByRef Code As Integer)
    Public Event GetPricingCode(ByRef Code As Integer)
    Public Event GetInventoryCode(ByRef Code As Integer)
    Public Event GetDistributionCode(ByRef Code As Integer)
    ''' <summary>
    ''' When assigned, its drop-down is refilled from the same codes each time it opens, instead of
    ''' the grid menu.
    ''' </summary>
    Public WithEvents MenuItem As ToolStripMenuItem = Nothing
    Private WithEvents ContMenu As New ContextMenuStrip
    Private WithEvents _Grid As DevExpress.XtraGrid.GridControl

    ''' <summary>
    ''' Either ContMenu or MenuItem; it must be set before FillMenu runs, because AddToMenu,
    ''' ClearMenu and MenuCount call Equals on it.
    ''' </summary>
    Private ActiveMenu As Object

    Private DetailCode As Integer
    Private DocCode As Integer
    Private FactorCode As Integer
    Private AccountCode As Integer
    Private TransferCode As Integer
    Private WarehouseCountingCode As Integer
    Private PricingCode As Integer
    Private InventoryCode As Integer
    Private DistributionCode As Integer

    ''' <summary>
    ''' FactorDefaultOrder is High here and is set to High again in FillMenuByFactor; SelectedMenu
    ''' uses it for invoice and transfer rows in place of the order it receives.
    ''' </summary>
    Private FactorDefaultOrder As DefaultActionOrder = DefaultActionOrder.High
    Private DocDefaultOrder As DefaultActionOrder = DefaultActionOrder.Med
    Private AccountDefaultOrder As DefaultActionOrder = DefaultActionOrder.Med
    Private TransferDefaultOrder As DefaultActionOrder = DefaultActionOrder.Med
    Private PricingDefaultOrder As DefaultActionOrder = DefaultActionOrder.Med
    Private InventoryDefaultOrder As DefaultActionOrder = DefaultActionOrder.Med
    Private DistributionDefaultOrder As DefaultActionOrder = DefaultActionOrder.Med
    ''' <summary>
    ''' Zeroing every code first keeps a code the host does not supply for this row from carrying
    ''' over from the previous fill.
    ''' </summary>
    Private Function ClearLocalVariable() As Integer
        DetailCode = 0
        FactorCode = 0
        DocCode = 0
        AccountCode = 0
        TransferCode = 0
        WarehouseCountingCode = 0
        PricingCode = 0
        InventoryCode = 0
        DistributionCode = 0
    End Function
    ''' <summary>
    ''' Only collects the codes; which one is used is decided by the branch order in FillMenu, not
    ''' by the order of these events.
    ''' </summary>
    Private Function FillLocalVariable() As Integer
        RaiseEvent GetDetailCode(DetailCode)
        RaiseEvent GetFactorCode(FactorCode)
        RaiseEvent GetDocumentCode(DocCode)
        RaiseEvent GetAccountCode(AccountCode)
        RaiseEvent GetTransferCode(TransferCode)
        RaiseEvent GetWarehouseCountingCode(WarehouseCountingCode)
        RaiseEvent GetPricingCode(PricingCode)
        RaiseEvent GetInventoryCode(InventoryCode)
        RaiseEvent GetDistributionCode(DistributionCode)
    End Function

    ''' <summary>
    ''' Events can only be raised inside their declaring class, so this gives other objects, such as
    ''' the ArchiveContextMenu that receives Me, a way to raise ShowArchive.
    ''' </summary>
    Public Sub RaiseShowArchive(ByVal AN As String)
        RaiseEvent ShowArchive(AN)
    End Sub

    ''' <summary>
    ''' Target of the AddHandler in AddContextMenu, so ListChanged from any group is re-raised by
    ''' this class.
    ''' </summary>
    Public Sub RaiseListchanged()
        RaiseEvent ListChanged()
    End Sub

    ''' <summary>
    ''' DocCode must already hold the code of the loaded document, as FillMenuByDoc ensures.
    ''' </summary>
    Private Sub AddDocMenu()
        AddContextMenu(New DocumnetContextMenu(DocCode), DocDefaultOrder)
    End Sub

    ''' <summary>
    ''' Assigning the grid also hooks its DoubleClick and KeyPress through the WithEvents field, and
    ''' replaces any ContextMenuStrip it had.
    ''' </summary>
    Public WriteOnly Property Grid() As DevExpress.XtraGrid.GridControl
        Set(ByVal value As DevExpress.XtraGrid.GridControl)
            ContMenu.Items.Clear()
            ' Placeholder item; FillMenu clears it in ContMenu_Opening before the strip is shown.
            ContMenu.Items.Add("")
            value.ContextMenuStrip = ContMenu
            _Grid = value
        End Set
    End Property

    ''' <summary>
    ''' Builds an invoice menu: the invoice's own document menu when it has one, then its
    ''' distribution group (Med) and its account group (Low) when those codes are positive.
    ''' </summary>
    Private Overloads Sub FillMenuByFactor()
        Dim D As DocRowCls = Nothing
        Dim D2 As DocRowCls = Nothing

        Dim FactorO As New InvoiceCls(FactorCode, DetailCode)

        ' DetailCode is overwritten with the invoice's document link, so from here on it no longer
        ' holds what the host supplied.
        DetailCode = FactorO.FK_DocsysCode

        If DetailCode > 0 Then
            Try
                FactorDefaultOrder = DefaultActionOrder.High
                FillMenuByDoc()
            Catch ex As Exception
                Call ClearMenu()
                AddContextMenu(New FactorContextMenu(DetailCode, FactorCode), DefaultActionOrder.High)

            End Try
        Else
            AddContextMenu(New FactorContextMenu(DetailCode, FactorCode), DefaultActionOrder.High)
        End If


        If FactorO.DistributionSerial > 0 Then
            AddContextMenu(New DistributionContextMenu(FactorO.DistributionSerial), DefaultActionOrder.Med)
        End If

        If FactorO.FK_AccountSysCode > 0 Then
            AddContextMenu(New AccountContextMenu(FactorO.FK_AccountSysCode), DefaultActionOrder.Low)

        End If
    End Sub
    ''' <summary>
    ''' Loads the document, adds its menu, then adds menus for the row matching DetailCode, its
    ''' counterpart row and the matched row's account.
    ''' </summary>
    Private Overloads Sub FillMenuByDoc()
        Dim D As DocRowCls = Nothing
        Dim D2 As DocRowCls = Nothing

        Dim DocO As New DocumentCls(DocCode, DetailCode)
        ' Taking DocCode from the loaded document lets a fill that started with only DetailCode
        ' still build the document menu.
        DocCode = DocO.DocCode
        AddDocMenu()


        FindDocRows(DocO, DetailCode, D, D2)

        ' The matched row ranks Med and its counterpart High; invoice or transfer rows ignore
        ' these and use FactorDefaultOrder.
        SelectedMenu(D, DefaultActionOrder.Med)
        SelectedMenu(D2, DefaultActionOrder.High)

        ' The account group is added only for the matched row, never for the counterpart.
        If D IsNot Nothing Then
            AddContextMenu(New AccountContextMenu(D.AccountCode), DefaultActionOrder.Low)
        End If
    End Sub
    Private Overloads Sub FillMenuByAccount()
        AddContextMenu(New AccountContextMenu(AccountCode), DefaultActionOrder.High)
    End Sub
    Private Overloads Sub FillMenuByATransfer()
        AddContextMenu(New TransferWareHouseContextMenu(TransferCode), DefaultActionOrder.High)

    End Sub
    Private Overloads Sub FillMenuByWarehouseCounting()
        Dim WarehouseCountingO As New WarehouseCountingCls(WarehouseCountingCode)
        ' The incoming document is preferred; the outgoing one is used only when there is no
        ' incoming one, and DetailCode becomes 0 when neither exists.
        If WarehouseCountingO.DocSysCodeIn > 0 Then
            DetailCode = WarehouseCountingO.DocSysCodeIn
        ElseIf WarehouseCountingO.DocSysCodeOut > 0 Then
            DetailCode = WarehouseCountingO.DocSysCodeOut
        Else
            DetailCode = 0
        End If
        ' With a document, its menus come first and the counting group is appended after a
        ' separator.
        If DetailCode > 0 Then FillMenuByDoc()
        AddContextMenu(New WareHouseCountingContextMenu(WarehouseCountingCode), DefaultActionOrder.High)

    End Sub
    ''' <summary>
    ''' The pricing group (High) always comes first; an account group (Low) follows only when the
    ''' pricing record has a positive account code.
    ''' </summary>
    Private Overloads Sub FillMenuByPricing()
        AddContextMenu(New PricingContextMenu(PricingCode), DefaultActionOrder.High)
        Dim PricingO As New PricingCls(PricingCode)
        If PricingO.AccountSysCode > 0 Then AddContextMenu(New AccountContextMenu(PricingO.AccountSysCode), DefaultActionOrder.Low)
    End Sub
    Private Overloads Sub FillMenuByDistribution()
        AddContextMenu(New DistributionContextMenu(DistributionCode), DefaultActionOrder.High)

    End Sub
    Private Overloads Sub FillMenuByAInventory()
        AddContextMenu(New InventoryContextMenu(InventoryCode), DefaultActionOrder.High)
        Dim InventoryO As New InventoryCls(InventoryCode)
        If InventoryO.FK_AccountSysCode > 0 Then AddContextMenu(New AccountContextMenu(InventoryO.FK_AccountSysCode), DefaultActionOrder.Low)

    End Sub
    ''' <summary>
    ''' Routes an item to whichever menu is being filled, as chosen by ActiveMenu.
    ''' </summary>
    Private Sub AddToMenu(ByVal Item As ToolStripItem)
        If ActiveMenu.Equals(ContMenu) Then
            ContMenu.Items.Add(Item)
        Else
            MenuItem.DropDownItems.Add(Item)
        End If
    End Sub
    Private Sub ClearMenu()
        ' A cleared menu drops the default actions its groups added.
        DefaultGridActions = New ArrayList
        If ActiveMenu.Equals(ContMenu) Then
            ContMenu.Items.Clear()
        Else
            MenuItem.DropDownItems.Clear()
        End If
    End Sub
    ''' <summary>
    ''' Used by AddContextMenu to decide whether a separator is needed before a new group.
    ''' </summary>
    Private Function MenuCount() As Integer
        If ActiveMenu.Equals(ContMenu) Then
            Return ContMenu.Items.Count
        Else
            Return MenuItem.DropDownItems.Count
        End If

    End Function
    ''' <summary>
    ''' Sets Dr1 to the first row whose DetailCode equals DetailC, then Dr2 to the only row whose
    ''' AccountCode equals Dr1.SeccondAccount. Example: account codes 10, 20, 30 with SeccondAccount
    ''' 20 give Dr2 the row with 20; codes 10, 20, 20 leave Dr2 Nothing. Callers must pass Dr1 and
    ''' Dr2 as Nothing.
    ''' </summary>
    Public Sub FindDocRows(ByVal Doc As DocumentCls, ByVal DetailC As Integer, ByRef Dr1 As DocRowCls, ByRef Dr2 As DocRowCls)
        ' A zero detail code matches nothing, so both rows stay Nothing.
        If DetailC = 0 Then Exit Sub
        For Each DR As DocRowCls In Doc.DocRows
            If DR.DetailCode = DetailC Then
                Dr1 = DR
                Exit For
            End If
        Next
        If Dr1 Is Nothing Then Exit Sub
        For Each DR As DocRowCls In Doc.DocRows
            If DR.AccountCode = Dr1.SeccondAccount Then
                ' A second match makes the counterpart ambiguous, so Dr2 is reset and the search
                ' stops.
                If Dr2 IsNot Nothing Then
                    Dr2 = Nothing
                    Exit Sub
                End If
                Dr2 = DR
            End If
        Next

    End Sub
    ''' <summary>
    ''' Adds the group matching the row's type; a Nothing row or a type not listed adds nothing.
    ''' </summary>
    Private Sub SelectedMenu(ByVal DocR As DocRowCls, ByVal ActionOrder As DefaultActionOrder)
        If DocR Is Nothing Then Exit Sub
        Select Case DocR.Type
            ' Invoice and transfer rows open the factor group by the row's DetailCode with factor
            ' code 0, ranked by FactorDefaultOrder.
            Case DocRowCls.DocRowTypeCst.InvoiceSell, DocRowCls.DocRowTypeCst.InvoiceBuy, DocRowCls.DocRowTypeCst.InvoiceFromSell, DocRowCls.DocRowTypeCst.InvoiceFromBuy, DocRowCls.DocRowTypeCst.Transfer
                AddContextMenu(New FactorContextMenu(DocR.DetailCode, 0), FactorDefaultOrder)
                Exit Sub

            Case DocRowCls.DocRowTypeCst.CheckIn
                AddContextMenu(New CheckInContextMenu(DocR), ActionOrder)
            Case DocRowCls.DocRowTypeCst.CheckInOut
                AddContextMenu(New CheckInOutContextMenu(DocR), ActionOrder)
            Case DocRowCls.DocRowTypeCst.CheckInOutBack
                AddContextMenu(New CheckInOutBackContextMenu(DocR), ActionOrder)
            Case DocRowCls.DocRowTypeCst.CheckOut
                AddContextMenu(New CheckOutContextMenu(DocR), ActionOrder)
            Case DocRowCls.DocRowTypeCst.CheckOutOut
                AddContextMenu(New CheckOutOutContextMenu(DocR), ActionOrder)
            Case DocRowCls.DocRowTypeCst.GhestIn
                AddContextMenu(New GhestInContextMenu(DocR), ActionOrder)
            Case DocRowCls.DocRowTypeCst.GhestInOut
                AddContextMenu(New GhestInOutContextMenu(DocR), ActionOrder)

        End Select
    End Sub
    ''' <summary>
    ''' Each group is a new object per fill, so its ListChanged handler is attached once and its
    ''' items are copied into the active menu.
    ''' </summary>
    Private Sub AddContextMenu(ByVal Menu As SpecialMenuInterface, ByVal ActionOrder As DefaultActionOrder)
        AddHandler Menu.ListChanged, AddressOf RaiseListchanged
        ' A separator goes between groups but never before the first.
        If MenuCount() > 0 Then AddToMenu(New ToolStripSeparator())
        For Each item As ToolStripItem In Menu.MenuList
            AddToMenu(item)
        Next
        ' Records every group's default action, even when the group supplied no items.
        DefaultGridActions.Add(New DefaultActionCls(Menu.DefaultAction, ActionOrder))
    End Sub
    ''' <summary>
    ''' If the fill leaves ContMenu empty, the opening is cancelled so no empty strip appears.
    ''' </summary>
    Private Sub ContMenu_Opening(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ContMenu.Opening
        If e Is Nothing Then Exit Sub
        ActiveMenu = ContMenu
        FillMenu()

        If ContMenu.Items.Count = 0 Then
            e.Cancel = True
        End If
    End Sub

    Private Sub MenuItem_DropDownOpening(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem.DropDownOpening
        ActiveMenu = MenuItem

        FillMenu()
    End Sub

    ''' <summary>
    ''' Fills ContMenu without showing it only to work out DefaultAction, then runs that action with
    ''' Nothing for both arguments.
    ''' </summary>
    Private Sub _GridView_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _Grid.DoubleClick
        ActiveMenu = ContMenu

        FillMenu()

        If DefaultAction IsNot Nothing Then
            DefaultAction.Invoke(Nothing, Nothing)
        End If
    End Sub

    Private Sub _Grid_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles _Grid.KeyPress

        ' Enter is handled as a double-click.
        If e.KeyChar = vbCr Then

            _GridView_DoubleClick(Nothing, Nothing)
        End If
    End Sub
    ''' <summary>
    ''' Tries the code kinds in this priority: detail or document, factor, pricing, inventory,
    ''' transfer, warehouse counting, distribution, archive, account. The first positive one builds
    ''' the menu and returns. Example: DetailCode 0, DocCode 0, FactorCode 15, AccountCode 7 build
    ''' the factor menu only; if that branch throws, the menu is cleared and the later kinds are
    ''' tried, so the account branch would then run.
    ''' </summary>
    Private Sub FillMenu()
        Try

            Call ClearMenu()
            DefaultAction = Nothing
            DefaultGridActions = New ArrayList


            ClearLocalVariable()
            FillLocalVariable()
            Try

                ' Both codes lead here because FillMenuByDoc can load the document from either.
                If DetailCode > 0 Or DocCode > 0 Then
                    FillMenuByDoc()
                    DefaultGridActions.Sort(New DefaultActionSort)
                    If DefaultGridActions.Count > 0 Then DefaultAction = DefaultGridActions(0).action
                    Exit Sub
                End If
            Catch ex As Exception
                Call ClearMenu()

            End Try

            Try

                If FactorCode > 0 Then
                    FillMenuByFactor()
                    DefaultGridActions.Sort(New DefaultActionSort)
                    If DefaultGridActions.Count > 0 Then DefaultAction = DefaultGridActions(0).action
                    Exit Sub
                End If
            Catch ex As Exception
                Call ClearMenu()

            End Try


            Try


                If PricingCode > 0 Then
                    FillMenuByPricing()
                    DefaultGridActions.Sort(New DefaultActionSort)
                    If DefaultGridActions.Count > 0 Then DefaultAction = DefaultGridActions(0).action
                    Exit Sub
                End If
            Catch ex As Exception
                Call ClearMenu()

            End Try


            Try

                If InventoryCode > 0 Then
                    FillMenuByAInventory()
                    DefaultGridActions.Sort(New DefaultActionSort)
                    If DefaultGridActions.Count > 0 Then DefaultAction = DefaultGridActions(0).action
                    Exit Sub
                End If
            Catch ex As Exception
                Call ClearMenu()

            End Try


            Try

                If TransferCode > 0 Then
                    FillMenuByATransfer()
                    DefaultGridActions.Sort(New DefaultActionSort)
                    If DefaultGridActions.Count > 0 Then DefaultAction = DefaultGridActions(0).action
                    Exit Sub
                End If
            Catch ex As Exception
                Call ClearMenu()

            End Try

            Try

                If WarehouseCountingCode > 0 Then
                    FillMenuByWarehouseCounting()
                    DefaultGridActions.Sort(New DefaultActionSort)
                    If DefaultGridActions.Count > 0 Then DefaultAction = DefaultGridActions(0).action
                    Exit Sub
                End If
            Catch ex As Exception
                Call ClearMenu()

            End Try

            Try

                If DistributionCode > 0 Then
                    FillMenuByDistribution()
                    DefaultGridActions.Sort(New DefaultActionSort)
                    If DefaultGridActions.Count > 0 Then DefaultAction = DefaultGridActions(0).action
                    Exit Sub
                End If
            Catch ex As Exception
                Call ClearMenu()

            End Try

            Try

                ' Archive is tested by DetailCode's negative marker value, which the earlier
                ' DetailCode > 0 test never catches.
                If DetailCode = DetailCodeValueEnum.Archive Then
                    Dim AN As String = Nothing
                    RaiseEvent GetArchiveName(AN)
                    AddContextMenu(New ArchiveContextMenu(Me, AN), DefaultActionOrder.High)
                    DefaultGridActions.Sort(New DefaultActionSort)
                    If DefaultGridActions.Count > 0 Then DefaultAction = DefaultGridActions(0).action
                    Exit Sub
                End If
            Catch ex As Exception
                Call ClearMenu()

            End Try


            Try

                ' Account is the last choice, so a row that also carries any earlier code never
                ' gets an account-only menu.
                If AccountCode > 0 Then
                    FillMenuByAccount()
                    DefaultGridActions.Sort(New DefaultActionSort)
                    If DefaultGridActions.Count > 0 Then DefaultAction = DefaultGridActions(0).action
                    Exit Sub
                End If
            Catch ex As Exception
                Call ClearMenu()

            End Try

        Catch ex As Exception
        End Try
    End Sub
End Class
