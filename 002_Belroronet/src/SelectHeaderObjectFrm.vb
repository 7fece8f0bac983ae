' Modal dialog where the user chooses which panels are accessible, orders them and checks or
' unchecks each one, then stores the result as two settings strings. CustomShow passes both
' collections to a new form, Initialize fills the two lists, and the buttons move items between
' the lists or reorder them. Settings are written only when the dialog closes with OK.
Imports DevExpress.XtraEditors.Controls
Imports PelvaVel
Imports PelvaVel.MySetting
Public Class SelectHeaderObjectFrm
    Private _AllObjectsCollection As Collection
    Private _AccessiblesCollection As Collection
    ''' <summary>
    ''' Each accessible item starts checked when its value's tabstop flag is set.
    ''' </summary>
    Private Sub Initialize()
        For Each CI As MyObjects.ComboItem In Me._AllObjectsCollection
            AllItemsListBox.Items.Add(CI)
        Next
        For Each CI As MyObjects.ComboItem In _AccessiblesCollection
            AddToAccessibleList(GiveMeCLI(CI))
        Next
    End Sub

    ''' <summary>
    ''' Any result other than OK, including closing the window, returns Cancel and saves nothing.
    ''' Saving happens inside the Using block, so the lists are read before the form is disposed.
    ''' </summary>
    Public Shared Function CustomShow(AllObjectsCollection As Collection, AccessiblesCollection As Collection, NormalKey As String, ExpandKey As String) As DialogResult
        Using f As New SelectHeaderObjectFrm

        f._AllObjectsCollection = AllObjectsCollection
        f._AccessiblesCollection = AccessiblesCollection
        f.Initialize()
        f.CenterToScreen()
        f.ShowDialog()

        If f.DialogResult = DialogResult.OK Then
            f.SaveSettings(NormalKey, ExpandKey)
            Return DialogResult.OK
        End If
        Return DialogResult.Cancel
        End Using
    End Function
    ''' <summary>
    ''' ExpandKey gets the panel name of each item left in the available list. NormalKey gets each
    ''' accessible item's panel name followed by True or False for its check state, in list order,
    ''' for example "P1;True;P2;False;".
    ''' </summary>
    Private Sub SaveSettings(NormalKey As String, ExpandKey As String)
        Dim NormalsPanels As String = ""
        Dim ExpandsPanels As String = ""
        For Each CI As MyObjects.ComboItem In AllItemsListBox.Items
            ExpandsPanels += CI.Value.panel.name + ";"
        Next
        For Each CI As DevExpress.XtraEditors.Controls.CheckedListBoxItem In Lists.Items
            NormalsPanels += CI.Value.value.panel.name + ";" + (CI.CheckState = CheckState.Checked).ToString + ";"
        Next

        SqlSaveSetting(NormalKey, NormalsPanels, SettingType.General)
        SqlSaveSetting(ExpandKey, ExpandsPanels, SettingType.General)
    End Sub
    ''' <summary>
    ''' Remembers the panel's Visible value when the panel is assigned, and puts that value back on
    ''' every read.
    ''' </summary>
    Private Class PanelItem
        Public Property Panel As Panel
            Get
                _Panel.Visible = _Visibility
                Return _Panel
            End Get
            Set(ByVal value As Panel)
                _Panel = value
                _Visibility = value.Visible
            End Set
        End Property

        Public Sub New(_Panel As Panel)
            Me.Panel = _Panel
        End Sub

        Private _Panel As Panel
        Private _Visibility As Boolean
    End Class

    Private Function GiveMeCLI(C As MyObjects.ComboItem, Optional CheckStatus As CheckState = CheckState.Indeterminate) As CheckedListBoxItem
        Dim CLI As New CheckedListBoxItem(C)
        ' Indeterminate is the "not given" default: the state then comes from tabstop, and
        ' otherwise the passed state is used unchanged.
        If CheckStatus = CheckState.Indeterminate Then
            If C.Value.tabstop Then
                CLI.CheckState = CheckState.Checked
            Else
                CLI.CheckState = CheckState.Unchecked
            End If
        Else
            CLI.CheckState = CheckStatus
        End If
        Return CLI
    End Function

    Private Sub AddToAccessibleList(Cli As CheckedListBoxItem)
        Lists.Items.Add(Cli)
    End Sub

    Private Sub Lists_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Lists.SelectedIndexChanged
        ' A selection of -1 leaves Up enabled; the click handlers check the index themselves.
        UpBtn.Enabled = Not Lists.SelectedIndex = 0
        DownBtn.Enabled = Not Lists.SelectedIndex = Lists.Items.Count - 1
    End Sub

    Private Sub UpBtn_Click(sender As Object, e As EventArgs) Handles UpBtn.Click
        Dim SLI = Lists.SelectedIndex
        If SLI > 0 Then
            Dim Cl As Collection = New Collection
            For i As Integer = 0 To Lists.Items.Count - 1
                ' Adds the pair swapped and skips i past both. With A,B,C and C selected (2), i=1
                ' adds C then B, which gives A,C,B with index 1 selected.
                If i = SLI - 1 Then
                    Cl.Add(Lists.Items(i + 1))
                    Cl.Add(Lists.Items(i))
                    i += 1
                Else
                    Cl.Add(Lists.Items(i))
                End If
            Next
            ' The list is rebuilt from the copy to apply the new order, and then the selection
            ' follows the moved item.
            Lists.Items.Clear()
            For Each CI In Cl
                Lists.Items.Add(CI)
            Next
            Lists.SelectedIndex = SLI - 1
        End If
    End Sub
    Private Sub DownBtn_Click(sender As Object, e As EventArgs) Handles DownBtn.Click
        Dim SLI = Lists.SelectedIndex
        If SLI >= 0 And SLI < Me.Lists.Items.Count - 1 Then
            Dim Cl As Collection = New Collection
            For i As Integer = 0 To Lists.Items.Count - 1
                ' With A,B,C and A selected, this gives B,A,C with index 1 selected.
                If i = SLI Then
                    Cl.Add(Lists.Items(i + 1))
                    Cl.Add(Lists.Items(i))
                    i += 1
                Else
                    Cl.Add(Lists.Items(i))
                End If
            Next
            Lists.Items.Clear()
            For Each CI In Cl
                Lists.Items.Add(CI)
            Next
            Lists.SelectedIndex = SLI + 1
        End If
    End Sub
    Private Sub MoveInBtn_Click(sender As Object, e As EventArgs) Handles MoveInBtn.Click
        If AllItemsListBox.SelectedItems.Count > 0 Then
            ' Selected items are collected first and removed afterwards, so SelectedItems doesn't
            ' change while it is being enumerated.
            Dim Cl As New Collection
            For Each Si As MyObjects.ComboItem In AllItemsListBox.SelectedItems
                AddToAccessibleList(GiveMeCLI(Si))
                Cl.Add(Si)
            Next
            For Each Si As MyObjects.ComboItem In Cl
                AllItemsListBox.Items.Remove(Si)
            Next
        End If
    End Sub

    Private Sub MoveOutBtn_Click(sender As Object, e As EventArgs) Handles MoveOutBtn.Click
        If Not Lists.SelectedValue Is Nothing Then
            AllItemsListBox.Items.Add(Lists.SelectedValue)
            Dim SLI As Integer = Lists.SelectedIndex
            Dim Cl As New Collection
            For i As Integer = 0 To Lists.Items.Count - 1
                If Not i = SLI Then
                    Cl.Add(Lists.Items(i))
                End If
            Next
            Lists.Items.Clear()
            For Each CI In Cl
                Lists.Items.Add(CI)
            Next
            ' When the last item was removed, the old index is past the end, so it steps back one.
            ' An emptied list gives -1, which means no selection.
            If SLI > Lists.Items.Count - 1 Then SLI -= +1
            Lists.SelectedIndex = SLI
        End If
    End Sub
End Class
