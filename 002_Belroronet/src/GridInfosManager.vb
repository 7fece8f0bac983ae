' Loads the grid layout definitions available under one reference name and shows them as menu
' entries or ribbon buttons; each click raises MenuClicked with the chosen layout. The constructor
' runs FillGridInfos before CreateMenu, because the menu's shape depends on how many layouts
' passed the user's policy checks. The layout list is cached by reference name and each layout's
' details by id. GridInfosCLS reads a layout from the cache, or reads it through a stored
' procedure and then caches it.
Imports DevExpress.XtraBars
Imports DevExpress.XtraBars.Ribbon
Imports PelvaVel.MySqlServer

Public Class GridInfosManager
    ''' <summary>
    ''' The argument is the GridInfosCLS stored in the Tag of the clicked menu item or button.
    ''' </summary>
    Public Event MenuClicked(GridInfoObj As GridInfosCLS)
    Private RefName As String
    ''' <summary>
    ''' Set in FillGridInfos to the DisplayName of the last row read, whether or not that row passed
    ''' the policy check; used only in DefaultGridInfo's error text.
    ''' </summary>
    Private RefDisplayName As String
    Public TAG As Object
    ''' <summary>
    ''' 1-based Collection of the GridInfosCLS that passed the policy check, in the order the
    ''' procedure returns them.
    ''' </summary>
    Public GridInfos As New Collection
    Public ReadOnly Property RefrenceName As String
        Get
            Return RefName
        End Get
    End Property

    Public Sub New(RefrenceName As String, Optional ParentMenu As ToolStripMenuItem = Nothing)
        RefName = RefrenceName
        FillGridInfos()
        CreateMenu(ParentMenu)
    End Sub

    Public Class GridInfosCLS
        Public Id As Integer
        Public STPName As String
        Public RefrenceName As String
        Public DisplayName As String
        Public RemainField As String
        Public Field1Name As String
        Public Field2Name As String
        Public HasPolicy As Boolean
        Public DetailRef As String
        Public RelationColumn As String
        Public PrintOutPut As Boolean
        Public MultiTable As Boolean
        Public TableName As String
        Public PrintStpName As String
        Public Owner As GridInfosManager
        Public UpdateStp As String
        Public DeleteStp As String
        Public InsertStp As String
        Public SysCodeField As String
        Public AutoUpdate As Boolean
        Public TAG As Object

        ''' <summary>
        ''' On a cache hit, every field is copied from the cached view model. On a miss, the row is
        ''' read through STPGetGridInfoRow and stored with CacheFields, so later instances with the
        ''' same id skip the database.
        ''' </summary>
        Public Sub New(Id As Integer, _Owner As GridInfosManager)
            Dim gridInfo = Cache.GetGridInfo(Id)
            If gridInfo IsNot Nothing Then
                Me.Id = Id
                Me.STPName = gridInfo.STPName
                Me.RefrenceName = gridInfo.RefrenceName
                Me.DisplayName = gridInfo.DisplayName
                Me.RemainField = gridInfo.RemainField
                Me.Field1Name = gridInfo.Field1Name
                Me.Field2Name = gridInfo.Field2Name
                Me.HasPolicy = gridInfo.HasPolicy
                Me.DetailRef = gridInfo.DetailRef
                Me.RelationColumn = gridInfo.RelationColumn
                Me.MultiTable = gridInfo.MultiTable
                Me.PrintOutPut = gridInfo.PrintOutPut
                Me.PrintStpName = gridInfo.PrintStpName
                Me.TableName = gridInfo.TableName
                Me.DeleteStp = gridInfo.DeleteStp
                Me.UpdateStp = gridInfo.UpdateStp
                Me.InsertStp = gridInfo.InsertStp
                Me.SysCodeField = gridInfo.SysCodeField
                Me.AutoUpdate = gridInfo.AutoUpdate
            Else
                Dim SELECT_GRID_INFO As New CustomCommand("STPGetGridInfoRow", Nothing, CommandType.StoredProcedure, Nothing, False, False, 0)
                Try
                    SELECT_GRID_INFO.Parameters("@ID", Id)
                    SELECT_GRID_INFO.Read()
                    Me.Id = Id
                    Me.STPName = SELECT_GRID_INFO.Field("StpName", "")
                    Me.RefrenceName = SELECT_GRID_INFO.Field("RefrenceName", Nothing)
                    Me.DisplayName = SELECT_GRID_INFO.Field("DisplayName", "")
                    Me.RemainField = SELECT_GRID_INFO.Field("RemainField", Nothing)
                    Me.Field1Name = SELECT_GRID_INFO.Field("Field1name", Nothing)
                    Me.Field2Name = SELECT_GRID_INFO.Field("Field2name", Nothing)
                    Me.HasPolicy = SELECT_GRID_INFO.Field("canpolicy", False)
                    Me.DetailRef = SELECT_GRID_INFO.Field("detailref", Nothing)
                    Me.RelationColumn = SELECT_GRID_INFO.Field("relationcolumn", Nothing)
                    Me.MultiTable = SELECT_GRID_INFO.Field("multitable", False)
                    PrintOutPut = SELECT_GRID_INFO.Field("PrintOutPut", False)
                    PrintStpName = SELECT_GRID_INFO.Field("printstpname", "")
                    TableName = SELECT_GRID_INFO.Field("tableName", "")
                    ' The three procedure names are read with Nothing as the second argument, and
                    ' Updatable tests them against Nothing.
                    DeleteStp = SELECT_GRID_INFO.Field("DeleteStp", Nothing)
                    UpdateStp = SELECT_GRID_INFO.Field("UpdateStp", Nothing)
                    InsertStp = SELECT_GRID_INFO.Field("InsertStp", Nothing)
                    SysCodeField = SELECT_GRID_INFO.Field("Syscodefield", Nothing)
                    AutoUpdate = SELECT_GRID_INFO.Field("AutoUpdate", False)
                    CacheFields()
                Catch ex As Exception
                    Throw ex
                Finally
                    ' The command is disposed on both the success and failure paths.
                    SELECT_GRID_INFO.Dispose()
                End Try
            End If
            ' Owner is set on both paths, because the cached view model does not carry it.
            Owner = _Owner
        End Sub

        ''' <summary>
        ''' Copies every field except Owner and TAG into a GridInfoViewModel stored under Id.
        ''' </summary>
        Sub CacheFields()
            Dim gridinfo As New GridInfoViewModel
            gridinfo.Id = Me.Id
            gridinfo.STPName = Me.STPName
            gridinfo.RefrenceName = Me.RefrenceName
            gridinfo.DisplayName = Me.DisplayName
            gridinfo.RemainField = Me.RemainField
            gridinfo.Field1Name = Me.Field1Name
            gridinfo.Field2Name = Me.Field2Name
            gridinfo.HasPolicy = Me.HasPolicy
            gridinfo.DetailRef = Me.DetailRef
            gridinfo.RelationColumn = Me.RelationColumn
            gridinfo.PrintOutPut = Me.PrintOutPut
            gridinfo.MultiTable = Me.MultiTable
            gridinfo.TableName = Me.TableName
            gridinfo.PrintStpName = Me.PrintStpName
            gridinfo.UpdateStp = Me.UpdateStp
            gridinfo.DeleteStp = Me.DeleteStp
            gridinfo.InsertStp = Me.InsertStp
            gridinfo.SysCodeField = Me.SysCodeField
            gridinfo.AutoUpdate = Me.AutoUpdate
            Cache.SetGridInfo(gridinfo.Id, gridinfo)
        End Sub

        ''' <summary>
        ''' True when at least one of the delete, update or insert procedure names is set.
        ''' </summary>
        Public Function Updatable() As Boolean
            Return Me.DeleteStp IsNot Nothing Or Me.UpdateStp IsNot Nothing Or Me.InsertStp IsNot Nothing
        End Function
    End Class

    ''' <summary>
    ''' The first layout (index 1) is the default. An empty list throws ExcpLayoutNotFound, with the
    ''' resource message followed by the display name in &lt;&lt; &gt;&gt;.
    ''' </summary>
    Function DefaultGridInfo() As GridInfosCLS
        If GridInfos.Count > 0 Then
            Return GridInfos(1)
        Else
            Throw New ExcpLayoutNotFound(My.Resources.DefaultGridLayoutNotFound & vbCrLf & "<<" & RefDisplayName & ">>")
        End If
    End Function

    Private Sub FillGridInfos()
        Dim DT As DataTable = Cache.GetDataTable("ListGridInfos" & RefrenceName)
        ' The command is created even on a cache hit; it is used only on a miss and is disposed at
        ' the end.
        Dim GetGridInfos As New CustomCommand("ListGridInfos", Nothing, CommandType.StoredProcedure, Nothing, False, False, 0)
        If DT Is Nothing Then
            GetGridInfos.Parameters("@RefName", RefrenceName)
            DT = GetGridInfos.Fill
            Cache.SetDataTable("ListGridInfos" & RefrenceName, DT)
        End If
        ' Clearing the collection first keeps repeated calls from adding duplicate layouts.
        GridInfos.Clear()
        For Each item As DataRow In DT.Rows
            RefDisplayName = item("DisplayName")
            ' Rows with canpolicy false are added without a check; OrElse skips CheckPolicy for
            ' them. The policy id is the GridLists value plus the row's ID.
            If Not item("canpolicy") OrElse CheckPolicy(UsermanagerCls.PolicyEnum.GridLists + item("ID"), True) Then
                GridInfos.Add(New GridInfosCLS(item("ID"), Me))
            End If
        Next
        GetGridInfos.Dispose()
    End Sub

    ''' <summary>
    ''' Does nothing without a parent menu. With one layout, the parent menu itself becomes the
    ''' clickable item and takes the layout's name. With none, it is disabled. With more, it gets
    ''' one submenu per layout.
    ''' </summary>
    Public Sub CreateMenu(Optional ParentMenu As ToolStripMenuItem = Nothing)
        If ParentMenu IsNot Nothing Then
            ParentMenu.DropDownItems.Clear()
            Dim ClickEvent As New EventHandler(AddressOf InvokeMenu)
            If GridInfos.Count = 1 Then
                Dim GIC = DefaultGridInfo()
                ParentMenu.Tag = GIC
                ParentMenu.Text = GIC.DisplayName
                AddHandler ParentMenu.Click, ClickEvent
                ParentMenu.Enabled = True
            ElseIf GridInfos.Count = 0 Then
                ParentMenu.Enabled = False
            Else
                For Each item As GridInfosCLS In GridInfos
                    Dim NewMenu As New CustomMenu
                    NewMenu.Text = item.DisplayName
                    NewMenu.Name = item.DisplayName
                    ' The parent's shortcut moves to the first submenu and is then cleared. With
                    ' parent Ctrl+L and layouts A and B, A gets Ctrl+L and B gets Keys.None.
                    NewMenu.ShortcutKeys = ParentMenu.ShortcutKeys
                    ParentMenu.ShortcutKeys = Keys.None
                    NewMenu.Tag = item
                    ParentMenu.DropDownItems.Add(NewMenu)
                    AddHandler NewMenu.Click, ClickEvent
                Next
                ParentMenu.Enabled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Does nothing when RPG is Nothing. Layouts are added to BSI's dropdown when there are more
    ''' than three. With three or fewer they go straight onto RPG and BSI is hidden. BSI must be
    ''' supplied whenever RPG is, or whenever any layout exists.
    ''' </summary>
    Public Sub CreateBarButtonItem(Optional ByRef BSI As BarSubItem = Nothing, Optional RPG As RibbonPageGroup = Nothing)
        If RPG IsNot Nothing Then
            Dim ClickEvent As New EventHandler(AddressOf InvokeMenu)
            If GridInfos.Count > 3 Then
                For Each item As GridInfosCLS In GridInfos
                    Dim BBI As New BarButtonItem
                    ' Caption and Name both look up the resource key GridInfo_<Id>, for example
                    ' GridInfo_12, with DisplayName passed as the second argument.
                    BBI.Caption = PracticalFunction.GetResourceString(String.Format("GridInfo_{0}", item.Id), item.DisplayName)
                    BBI.Name = PracticalFunction.GetResourceString(String.Format("GridInfo_{0}", item.Id), item.DisplayName)
                    BBI.Tag = item
                    AddHandler BBI.ItemClick, AddressOf item_ItemClick
                    BSI.ItemLinks.Add(BBI)
                Next
            Else
                For Each item As GridInfosCLS In GridInfos
                    BSI.Visibility = BarItemVisibility.Never
                    Dim BBI As New BarButtonItem
                    BBI.Caption = PracticalFunction.GetResourceString(String.Format("GridInfo_{0}", item.Id), item.DisplayName)
                    BBI.Name = PracticalFunction.GetResourceString(String.Format("GridInfo_{0}", item.Id), item.DisplayName)
                    BBI.Tag = item
                    AddHandler BBI.ItemClick, AddressOf item_ItemClick
                    RPG.ItemLinks.Add(BBI)
                Next
            End If
        End If
    End Sub

    ''' <summary>
    ''' Each pass overwrites Name and Tag, so the button ends up bound to the last layout in
    ''' GridInfos. Removing the handler before adding it keeps a single handler across repeated
    ''' calls.
    ''' </summary>
    Public Sub CreateOneButtonItem(ByRef Item As BarButtonItem)
        For Each layout As GridInfosCLS In GridInfos
            Item.Name = layout.DisplayName
            Item.Tag = layout
            RemoveHandler Item.ItemClick, AddressOf item_ItemClick
            AddHandler Item.ItemClick, AddressOf item_ItemClick
        Next
    End Sub

    Private Sub item_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs)
        RaiseEvent MenuClicked(e.Item.Tag)
    End Sub

    Private Sub InvokeMenu(sender As Object, e As EventArgs)
        ' sender.tag is late-bound, so it serves both the parent ToolStripMenuItem and the
        ' CustomMenu submenus.
        RaiseEvent MenuClicked(sender.tag)
    End Sub
End Class
