' Lets the user view and edit the keyboard shortcuts of a ribbon's button items in a modal dialog.
' CustomShow builds a fresh form and fills a flat tree with one node per BarButtonItem, and each
' node's Tag holds its item. Selecting a node wraps it in ShortCutProperty, so edits in the
' property grid go straight onto the item and recolor the node. The two buttons clear or reset
' shortcuts through the stored _Ribbon and rebuild the tree. After the dialog closes, the ribbon
' saves the user's shortcuts.
Imports System.ComponentModel
Imports DevExpress.XtraBars
Imports PelvaVel

Public Class RibbonShortCutsManagerFrm
    Private _Ribbon As CustomRibbonControl
    ''' <summary>
    ''' Works on a new dialog instance rather than Me. _Ribbon must be set before ShowDialog because
    ''' the button handlers read it. SaveUserShortCuts runs after the dialog is disposed, however it
    ''' was closed.
    ''' </summary>
    Public Shadows Sub CustomShow(Ribbon As CustomRibbonControl)
        Try
            Using X As New RibbonShortCutsManagerFrm
            X.FillNodes(Ribbon)
            X.TreeView1.ExpandAll()
            X.CenterToScreen()
            X._Ribbon = Ribbon
            X.ShowDialog()
            End Using
            Ribbon.SaveUserShortCuts()
        Catch ex As Exception
            MyMsg.MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod(), ""))
        End Try
    End Sub
    ''' <summary>
    ''' Nodes are added only at root level. Violet marks an item whose shortcut differs from
    ''' BarShortcut.Empty, and white marks one without a shortcut.
    ''' </summary>
    Private Sub FillNodes(Ribbon As CustomRibbonControl)
        TreeView1.Nodes.Clear()
        Dim TheParentNodes() As TreeNode = {}
        For Each Item In Ribbon.Items
            If TypeOf Item Is BarButtonItem Then
                Dim Node As New TreeNode(Item.Caption)
                Node.Tag = Item
                TreeView1.Nodes.Add(Node)
                If CType(Item.ItemShortcut, BarShortcut) <> BarShortcut.Empty Then
                    Node.BackColor = Color.Violet
                Else
                    Node.BackColor = Color.White
                End If
            End If
        Next
    End Sub
    ''' <summary>
    ''' Casts each root node's Tag to BarButtonItem, relying on FillNodes having stored one there.
    ''' </summary>
    Private Sub PaintNodes()
        For Each Node As TreeNode In TreeView1.Nodes
            Dim BBtn As BarButtonItem = Node.Tag
            If BBtn.ItemShortcut IsNot Nothing Then
                Node.BackColor = Color.Violet
            Else
                Node.BackColor = Color.White
            End If
        Next
    End Sub

    Private Sub TreeView1_AfterSelect(sender As Object, e As TreeViewEventArgs) Handles TreeView1.AfterSelect
        If e.Action <> TreeViewAction.Collapse Or e.Action <> TreeViewAction.Expand Or e.Action <> 0 Then
            If e.Node IsNot Nothing Then
                ' A new wrapper is made on each selection, and grid edits write to the item held
                ' in that node's Tag.
                PropertyGrid1.SelectedObject = New ShortCutProperty(e.Node)
                TextBox1.Text = e.Node.Text
            End If
        End If
    End Sub

    ''' <summary>
    ''' Exposes one Keys-typed property to the PropertyGrid, reading and writing the wrapped item's
    ''' ItemShortcut.
    ''' </summary>
    Private Class ShortCutProperty
        Public Sub New(Node As TreeNode)
            _M = Node.Tag
            _Node = Node
        End Sub
        Private _M As BarButtonItem
        Private _Node As TreeNode


        <Browsable(True), [ReadOnly](False), Bindable(False), DesignOnlyAttribute(False)>
        Public Property کلید As System.Windows.Forms.Keys
            Get
                Return _M.ItemShortcut.Key
            End Get
            Set(ByVal value As System.Windows.Forms.Keys)
                Try
                    ' A value of 0 turns the node white and any other key turns it violet. If
                    ' building the shortcut throws, a message is shown and the item keeps its
                    ' previous shortcut.
                    _M.ItemShortcut = New BarShortcut(value)
                    If value <> 0 Then
                        _Node.BackColor = Color.Violet
                    Else
                        _Node.BackColor = Color.White
                    End If
                Catch ex As Exception
                    MyMsg.MyErrorMsgBox(My.Resources.InvalidPropertyValueMsg, Nothing, "")
                End Try
            End Set
        End Property
    End Class

    Private Sub DeleteAllBtn_Click(sender As Object, e As EventArgs) Handles DeleteAllBtn.Click
        Try
            ' Each button item is also reset to Empty, and then the tree is rebuilt so every node
            ' shows white.
            _Ribbon.ClearAllShortCuts()
            For Each Item In _Ribbon.Items
                If TypeOf Item Is BarButtonItem Then
                    Item.ItemShortcut = BarShortcut.Empty
                End If
            Next
            FillNodes(_Ribbon)
        Catch ex As Exception
            MyMsg.MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod(), ""))
        End Try
    End Sub

    Private Sub SetDefaultBtn_Click(sender As Object, e As EventArgs) Handles SetDefaultBtn.Click
        Try
            ' The tree is rebuilt so its colors reflect whatever shortcuts SetDefault restored.
            _Ribbon.SetDefault()
            FillNodes(_Ribbon)
            TreeView1.ExpandAll()
        Catch ex As Exception
            MyMsg.MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod(), ""))
        End Try
    End Sub

    Private Sub ColapsAllBtn_Click(sender As Object, e As EventArgs)
        Me.TreeView1.CollapseAll()
    End Sub

    Private Sub ExpandAllBtn_Click(sender As Object, e As EventArgs)
        Me.TreeView1.ExpandAll()
    End Sub
End Class
