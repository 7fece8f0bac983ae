' Lets the user view and edit the shortcut keys of a CustomMenuStrip through a modal dialog.
' CustomShow builds a tree of the menu items, and selecting a node puts a ShortCutProperty wrapper
' into the PropertyGrid. That wrapper writes edits straight onto the menu item and recolours its
' node. Violet marks items with a shortcut and white those without. The clear and reset buttons
' change the menu and then rebuild the tree, and the menu's shortcuts are saved once the dialog
' closes.
Option Compare Text

Imports System.Windows.Forms
Imports PelvaVel

Public Class MenuShortCutsManagerFrm
    Private _Menu As CustomMenuStrip
    ''' <summary>
    ''' Works on a new form instance rather than Me, so the Using block disposes it after ShowDialog
    ''' returns and SaveUserShortCuts runs after editing ends.
    ''' </summary>
    Public Sub CustomShow(ByVal Menu As CustomMenuStrip)
        Try
            Using Frm As New MenuShortCutsManagerFrm
            Frm.FillNodes(Menu)
            Frm.TreeView1.ExpandAll()
            Frm.CenterToScreen()
            ' The button handlers read _Menu, so it must be set before ShowDialog.
            Frm._Menu = Menu
            Frm.ShowDialog()
            Menu.SaveUserShortCuts()
            End Using
        Catch ex As Exception
            MyMsg.MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod, ""))
        End Try
    End Sub
    ''' <summary>
    ''' Adds only top-level items that are visible and show shortcut keys; their subtrees come from
    ''' FillNode, and these root nodes are not coloured.
    ''' </summary>
    Private Sub FillNodes(ByVal Menu As CustomMenuStrip)
        TreeView1.Nodes.Clear()
        For Each m As ToolStripMenuItem In Menu.Items
            If m.Visible And m.ShowShortcutKeys Then
                Dim Nod As New TreeNode(IIf(m.Text <> "", m.Text, m.ToolTipText), FillNode(m))
                Nod.Tag = m
                TreeView1.Nodes.Add(Nod)
            End If
        Next
    End Sub
    ''' <summary>
    ''' Recursively builds the child nodes of one menu item, skipping separators and other non-menu
    ''' items as well as unavailable ones. The node text falls back to the tooltip when Text is
    ''' empty.
    ''' </summary>
    Private Function FillNode(ByVal Menu As ToolStripMenuItem) As TreeNode()
        Dim Nodes() As TreeNode = {}
        For Each M In Menu.DropDownItems
            If TypeOf M Is ToolStripMenuItem AndAlso M.ShowShortcutKeys AndAlso CType(M, ToolStripMenuItem).Available Then
                Dim Nod As TreeNode
                If M.HasDropDownItems Then
                    Nod = New TreeNode(IIf(M.Text <> "", M.text, M.ToolTipText), FillNode(M))
                Else
                    Nod = New TreeNode(IIf(M.Text <> "", M.text, M.ToolTipText))
                End If
                Nod.Tag = M
                ' Grows the array by one each time: an empty array has upper bound -1, so the
                ' first pass resizes to index 0, giving one element.
                ReDim Preserve Nodes(Nodes.GetUpperBound(0) + 1)
                Nodes(Nodes.GetUpperBound(0)) = Nod
                '------------ Paint Node
                If CType(M, ToolStripMenuItem).ShortcutKeys Then
                    Nod.BackColor = Color.Violet
                Else
                    Nod.BackColor = Color.White
                End If
            End If
        Next
        Return Nodes
    End Function
    ''' <summary>
    ''' Recolours only the root nodes, not their descendants.
    ''' </summary>
    Private Sub PaintNodes()
        For Each Nod As TreeNode In TreeView1.Nodes
            Dim M As ToolStripMenuItem
            M = Nod.Tag
            If M.ShortcutKeys Then
                Nod.BackColor = Color.Violet
            Else
                Nod.BackColor = Color.White
            End If
        Next
    End Sub
    ''' <summary>
    ''' Wraps a node so the PropertyGrid edits the node's menu item directly; the item is taken from
    ''' Node.Tag.
    ''' </summary>
    Private Class ShortCutProperty
        Private _M As ToolStripMenuItem
        Private _Node As TreeNode
        Public Sub New(ByVal Node As TreeNode)
            _M = Node.Tag
            _Node = Node
        End Sub
        <System.ComponentModel.Browsable(True), _
        System.ComponentModel.ReadOnly(False), _
        System.ComponentModel.Bindable(False), _
        System.ComponentModel.DesignOnly(False)>
        Public Property کلید() As Keys
            Get
                Return _M.ShortcutKeys
            End Get
            Set(ByVal value As Keys)
                ' If the menu item rejects the key combination, an error message is shown and the
                ' node colour stays unchanged.
                Try
                    _M.ShortcutKeys = value
                    If value Then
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
    Private Sub TreeView1_AfterSelect(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TreeView1.AfterSelect
        If Not e.Action = TreeViewAction.Collapse Or Not e.Action = TreeViewAction.Expand Or e.Action Then
            If Not e.Node Is Nothing Then
                PropertyGrid1.SelectedObject = New ShortCutProperty(e.Node)
                ' Items that open submenus are shown but cannot be edited.
                PropertyGrid1.Enabled = Not DirectCast(e.Node.Tag, ToolStripMenuItem).HasDropDownItems
                TextBox1.Text = e.Node.Text
            End If
        End If
    End Sub
    Private Sub DeleteAllBtn_Click(sender As Object, e As EventArgs) Handles DeleteAllBtn.Click
        Try
            _Menu.ClearAllShortCuts()
            ' Rebuilds the tree so the node colours match the cleared shortcuts; the tree is left
            ' collapsed.
            FillNodes(_Menu)
        Catch ex As Exception
            MyMsg.MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod, ""))
        End Try
    End Sub

    Private Sub SetDefaultBtn_Click(sender As Object, e As EventArgs) Handles SetDefaultBtn.Click
        Try
            _Menu.SetDefault()
            FillNodes(_Menu)
            TreeView1.ExpandAll()
        Catch ex As Exception
            MyMsg.MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod, ""))
        End Try
    End Sub

    Private Sub ColapsAllBtn_Click(sender As Object, e As EventArgs) Handles ColapsAllBtn.Click
        TreeView1.CollapseAll()
    End Sub

    Private Sub ExpandAllBtn_Click(sender As Object, e As EventArgs) Handles ExpandAllBtn.Click
        TreeView1.ExpandAll()
    End Sub
End Class
