' Shows a modal dialog for adding or editing a user group: its name, a tree of access policies
' with tri-state check boxes, and two day limits for editing documents and invoices. CustomShow
' fills the shared fields _GroupId and CurrentPolicys, builds the tree and shows the form. Clicks
' and the Space key change check states down the tree. OK copies each node's state back into
' CurrentPolicys by policy ID, then Save writes the group, its policies and the limits through
' UsermanagerCls.
Option Compare Text
Imports DevExpress.XtraTreeList
Imports DevExpress.XtraTreeList.Nodes
Imports PelvaVel
Class AddEditGroupForm
    Dim _GroupId As Integer
    ''' <summary>
    ''' One entry per policy node. The tree is built from this array, and OkBtn_Click writes the
    ''' edited check states back into it before Save reads it.
    ''' </summary>
    Public CurrentPolicys As UsermanagerCls.Policys()

    Public Sub New()
        InitializeComponent()
    End Sub

    '0) GroupId

    '1) GroupId=Value ---> Edit Group
    '2) GroupId=0     ---> Add Group

    Public Shared Function CustomShow(ByVal Group As UsermanagerCls.Groups) As Boolean
        Using FrmGroup As New AddEditGroupForm
            Dim groupId As Integer = Group.GroupId
            FrmGroup.GroupNameBox.Text = Group.GroupName
            Try
                FrmGroup._GroupId = groupId
                ' Both the policy list and GetLimitedDay use _GroupId, so it must be set before
                ' loadPolicyTree runs.
                FrmGroup.CurrentPolicys = UsermanagerCls.PolicysTable(groupId)
                FrmGroup.loadPolicyTree()
                FrmGroup.ShowDialog()
                ' Only the OK path sets DialogResult.OK, and it does so after Save succeeds;
                ' Cancel, closing the window or a failed save all make this return False.
                Return FrmGroup.DialogResult = DialogResult.OK
            Catch ex As Exception
                MyMsg.MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, Reflection.MethodBase.GetCurrentMethod, ""))
                Return False
            End Try
        End Using
    End Function
    Private Function Save() As Boolean
        Try
            If _GroupId = 0 Then
                ' AddGroup's return value replaces the zero, so AddPolicy and SaveLimitedDayEdit
                ' below use the new group's ID.
                _GroupId = UsermanagerCls.AddGroup(GroupNameBox.Text)
            Else
                UsermanagerCls.EditGroup(_GroupId, GroupNameBox.Text)
                ' Clears the group's stored policies so AddPolicy then writes the whole current
                ' array afresh.
                UsermanagerCls.RemoveAllPolicy(_GroupId)
            End If
            UsermanagerCls.AddPolicy(_GroupId, CurrentPolicys)


            UsermanagerCls.SaveLimitedDayEdit(_GroupId, DocLimitEditDayBox.EditValue, InvoiceLimitEditDayBox.EditValue)
            Return True
        Catch ex As Exception
            MyMsg.MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, Reflection.MethodBase.GetCurrentMethod, ""))
            Return False
        End Try
    End Function
    Private Sub loadPolicyTree()
        Try
            With PolicysTree
                .Nodes.Clear()
                ' Column 0 holds the visible name, column 1 the hidden policy ID that lookups
                ' search by, and column 2 the hidden check state.
                .Columns.Add() ''show
                .Columns(0).Caption = My.Resources.NoveDastrasi
                .Columns(0).VisibleIndex = 0
                .Columns(0).FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
                .Columns.Add() '' ID
                .Columns(1).Caption = "PID"
                .Columns(1).VisibleIndex = -1
                .Columns.Add() '' Check
                .Columns(2).Caption = "Check"
                .Columns(2).VisibleIndex = -1
                .BeginUnboundLoad()
                Dim node1 As TreeListNode = Nothing
                ' The root "all" node has ID 0, so policies whose ParentID is 0 hang under it.
                node1 = .AppendNode(New Object() {My.Resources.Hameh, 0, CheckState.Unchecked}, node1)
                node1.StateImageIndex = 0
                Dim ParentNode As TreeListNode = Nothing
                For Each Policy In CurrentPolicys
                    ' The lookup only finds nodes already added, so a parent must come before its
                    ' children in CurrentPolicys.
                    ParentNode = .FindNodeByFieldValue("PID", Policy.ParentID)
                    Dim Value As CheckState
                    ' Stored values 0, 1 and 2 map to Unchecked, Checked and Indeterminate.
                    Select Case Policy.PolicyValue
                        Case 0 : Value = CheckState.Unchecked
                        Case 1 : Value = CheckState.Checked
                        Case 2 : Value = CheckState.Indeterminate
                    End Select
                    Dim node2 As TreeListNode = .AppendNode(New Object() {Policy.PolicyName, Policy.PolicyID, Value}, ParentNode)
                Next
                node1.Expanded = True
                .EndUnboundLoad()
            End With
            GetLimitedDay()
        Catch ex As Exception
            MyMsg.MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, Reflection.MethodBase.GetCurrentMethod, ""))
        End Try
    End Sub
    Public Sub GetLimitedDay()
        ' The setting is stored per group as "doc;invoice". When it is missing, the default "0;0"
        ' gives zero for both boxes.
        Dim res As String = MySetting.SqlGetSetting("Program.LimitedDayEdit" & _GroupId, "0;0", MySetting.SettingType.Program, Nothing)

        Dim Data = res.Split(";")
        DocLimitEditDayBox.EditValue = Data(0)
        InvoiceLimitEditDayBox.EditValue = Data(1)

    End Sub


#Region "EditPolicys"
    ''' <summary>
    ''' The node image shows its stored check state: index 0 for unchecked, 1 for checked, and 2 for
    ''' anything else (indeterminate).
    ''' </summary>
    Private Sub PolicysTree_GetStateImage(ByVal sender As Object, ByVal e As DevExpress.XtraTreeList.GetStateImageEventArgs) Handles PolicysTree.GetStateImage
        Try
            Dim CheckState As CheckState = e.Node.GetValue("Check")
            If CheckState = System.Windows.Forms.CheckState.Unchecked Then
                e.NodeImageIndex = 0
            ElseIf CheckState = System.Windows.Forms.CheckState.Checked Then
                e.NodeImageIndex = 1
            Else
                e.NodeImageIndex = 2
            End If
        Catch ex As Exception
            MyMsg.MyErrorMsgBox(ex.ToString, Nothing, "")
        End Try
    End Sub
    Private Sub PolicysTree_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles PolicysTree.KeyDown
        Try
            If e.KeyData = Keys.Space Then
                SetCheckedNode(PolicysTree.FocusedNode)
            End If
        Catch ex As Exception
            MyMsg.MyMsgBox(ex.ToString, MsgBoxStyle.Critical, "", My.Resources.ErrTilte, "")
        End Try
    End Sub
    ''' <summary>
    ''' Only a left click that lands on the state image toggles a node; clicks on the text just
    ''' select it.
    ''' </summary>
    Private Sub PolicysTree_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles PolicysTree.MouseDown
        Try
            If e.Button = Windows.Forms.MouseButtons.Left Then
                Dim TreeInfo As TreeListHitInfo = PolicysTree.CalcHitInfo(New Point(e.X, e.Y))
                If TreeInfo.HitInfoType = HitInfoType.StateImage Then
                    SetCheckedNode(TreeInfo.Node)
                End If
            End If
        Catch ex As Exception
            MyMsg.MyMsgBox(ex.ToString, MsgBoxStyle.Critical, "", My.Resources.ErrTilte, "")
        End Try
    End Sub
    ''' <summary>
    ''' A checked node becomes unchecked, and an unchecked or indeterminate node becomes checked.
    ''' The same state is then pushed to all of its descendants. BeginUpdate/EndUpdate wrap the
    ''' changes so the tree repaints once.
    ''' </summary>
    Private Sub SetCheckedNode(ByVal node As TreeListNode)
        Dim ch As CheckState = CType(node.GetValue("Check"), CheckState)
        If ch = CheckState.Indeterminate Or ch = CheckState.Unchecked Then
            ch = CheckState.Checked
        Else
            ch = CheckState.Unchecked
        End If
        PolicysTree.BeginUpdate()
        node("Check") = ch
        SetCheckedChildNodes(node, ch)
        SetCheckedParentNodes(node, ch)
        PolicysTree.EndUpdate()
    End Sub
    ''' <summary>
    ''' Depth-first: each child gets the state, then its own children. Checking a parent with two
    ''' children that each have one child sets all four.
    ''' </summary>
    Private Sub SetCheckedChildNodes(ByVal node As TreeListNode, ByVal check As CheckState)
        For num As Integer = 0 To node.Nodes.Count - 1
            node.Nodes(num)("Check") = check
            SetCheckedChildNodes(node.Nodes(num), check)
        Next num
    End Sub
    ''' <summary>
    ''' Recurses through each ancestor and stops at a node with no parent.
    ''' </summary>
    Private Sub SetCheckedParentNodes(ByVal node As TreeListNode, ByVal check As CheckState)
        If Not node.ParentNode Is Nothing Then
            Dim b As Boolean = False
            For index As Integer = 0 To node.ParentNode.Nodes.Count - 1
                If Not check.Equals(node.ParentNode.Nodes(index)("Check")) Then
                    b = Not b
                    Exit For
                End If
            Next
            SetCheckedParentNodes(node.ParentNode, check)
        End If
    End Sub
#End Region

    Private Sub OkBtn_Click(sender As System.Object, e As System.EventArgs) Handles OkBtn.Click
        Try
            ' An empty name keeps the dialog open and puts the cursor back on the name box.
            If GroupNameBox.Text = String.Empty Then
                GroupNameBox.Focus()

                Exit Sub
            End If
            Dim Item As TreeListNode

            With PolicysTree
                For i = 0 To CurrentPolicys.Length - 1
                    Item = .FindNodeByFieldValue("PID", CurrentPolicys(i).PolicyID)
                    ' Copies each node's CheckState into PolicyValue, using the same 0/1/2 codes
                    ' that loadPolicyTree read.
                    CurrentPolicys(i).PolicyValue = Item.GetValue("Check")
                Next
            End With
            If Not Save() Then Exit Sub
            DialogResult = Windows.Forms.DialogResult.OK
            Close()
        Catch ex As Exception
            MyMsg.MyMsgBox(ex.ToString, MsgBoxStyle.Critical, "", My.Resources.ErrTilte, "")
        End Try
    End Sub

    Private Sub CancelBtn_Click(sender As System.Object, e As System.EventArgs) Handles CancelBtn.Click
        Close()
    End Sub

    Private Sub Form_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Me.KeyPress
        ' Character 13 is Enter. Shift+Enter acts like clicking OK, while Enter alone does nothing
        ' here.
        If Asc(e.KeyChar) = 13 And My.Computer.Keyboard.ShiftKeyDown Then InvokeOnClick(OkBtn, New EventArgs)
    End Sub

End Class
