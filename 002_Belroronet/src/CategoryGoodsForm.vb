' Manages a tree of goods categories: one category list feeds both the tree view and the parent
' picker. Selecting a node loads that category into the title, parent and image editors. Save adds
' a new category, Edit rewrites the selected one, and Delete removes it after confirmation; each
' reloads the list afterwards. Form bounds and layout are restored on load and stored again on
' closing under the form's name.
Imports DevExpress.XtraEditors
Imports PelvaVel
Imports PelvaVel.myTools.DataTools

Public Class CategoryGoodsForm
    Private CurrentID As Integer = 0
    ''' <summary>
    ''' Treats a parent of 0 as root. Setting 0 empties the picker, and reading goes through
    ''' NullFilter with 0 as the fallback.
    ''' </summary>
    Property ParentID() As Integer
        Get
            Return NullFilter(CategoryCMB.EditValue, 0)
        End Get
        Set(ByVal value As Integer)
            CategoryCMB.EditValue = IIf(value = 0, Nothing, value)
        End Set
    End Property
    Private Sub CategoryGoodsForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        LoadData()
        SetFormBounds(Me, Name)
        FormLayout.RestoreFormLayoutFromDataBase(MainLayout, Name)
    End Sub
    Private Sub CategoryCMB_KeyUp(sender As Object, e As KeyEventArgs) Handles CategoryCMB.KeyUp
        ' Pressing Delete in the picker clears it, which returns the category to root.
        If e.KeyCode = Keys.Delete Then
            sender.EditValue = Nothing
        End If
    End Sub
    ''' <summary>
    ''' Binds the same table to the tree and the picker, so both show identical categories after
    ''' every change.
    ''' </summary>
    Sub LoadData()
        Dim dt = GoodsCatCLS.CategoryList()
        CategoryTreeList.DataSource = dt
        CategoryTreeList.ExpandAll()
        CategoryCMB.Properties.DataSource = dt
    End Sub
    Function ValidImage() As Boolean
        If CategoryPE.Image Is Nothing Then ' Not Contain Image
            Return True
        Else
            ' The image must be square and at most 400 pixels per side, so 300x300 passes and
            ' 400x300 fails.
            If (CategoryPE.Image.Height = CategoryPE.Image.Width) And (CategoryPE.Image.Height <= 400) Then ' is Valid Image
                Return True
            Else
                XtraMessageBox.Show(My.Resources.CategoryImageSizaErr, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
                Return False
            End If
        End If
    End Function
    Function ValidLevel() As Boolean
        If ParentID = 0 Then ' IS i'm Root
            Return True
        Else
            ' Only parents whose level is below 3 may take children, which caps the depth of the
            ' tree.
            If GoodsCatCLS.GetLevel(ParentID) < 3 Then 'Parent is Valid
                Return True
            Else
                XtraMessageBox.Show(My.Resources.CategoryLevelErr, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
                Return False
            End If
        End If
    End Function
    Private Sub Savebtn_Click(sender As Object, e As EventArgs) Handles Savebtn.Click
        ' Uses non-short-circuit And, so both checks run and each can show its own error.
        If ValidImage() And ValidLevel() Then
            If CategoryValidation.Validate Then
                Dim G As New GoodsCatCLS
                G.Title = TitleTXT.Text
                G.PID = ParentID
                G.Img = CategoryPE.Image
                G.Save()
                LoadData()
            End If
        End If
    End Sub

    Private Sub CategoryTreeList_FocusedNodeChanged(sender As Object, e As DevExpress.XtraTreeList.FocusedNodeChangedEventArgs) Handles CategoryTreeList.FocusedNodeChanged
        If e.Node Is Nothing Then
            CurrentID = 0
            Return
        End If
        ' A nonzero ID loads the stored category into the editors.
        CurrentID = e.Node.GetValue("ID")
        If CurrentID > 0 Then
            Dim G As New GoodsCatCLS(CurrentID)
            TitleTXT.Text = G.Title
            ParentID = G.PID
            CategoryPE.Image = G.Img
        End If
    End Sub

    Private Sub CategoryGoodsForm_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        MySetting.SqlSaveSetting("Interface." & Me.Name & "Bound", MySetting.ConvertBoundToSrting(Me.Bounds), MySetting.SettingType.General)
        FormLayout.AddFormLayoutToDataBase(MainLayout, Name)
    End Sub

    ''' <summary>
    ''' Walks up from the chosen parent through stored PIDs. For category 5 with parent 9, where 9's
    ''' PID is 5, it returns True and blocks a cycle. The seen set ends the walk if stored parents
    ''' already loop.
    ''' </summary>
    Private Function IsOwnOrDescendant(ByVal id As Integer) As Boolean
        Dim p As Integer = ParentID
        Dim seen As New HashSet(Of Integer)
        While p <> 0 AndAlso seen.Add(p)
            If p = id Then Return True
            p = New GoodsCatCLS(p).PID
        End While
        Return False
    End Function

    Private Sub EditBTN_Click(sender As Object, e As EventArgs) Handles EditBTN.Click
        ' Inside the parentheses, And runs all three validations so every error message appears.
        If CurrentID > 0 AndAlso Not IsOwnOrDescendant(CurrentID) AndAlso (ValidImage() And CategoryValidation.Validate() And ValidLevel()) Then
            Dim G As New GoodsCatCLS(CurrentID)
            G.ID = CurrentID
            G.Title = TitleTXT.EditValue
            G.PID = ParentID
            G.Img = CategoryPE.Image
            G.Save()
            LoadData()
        End If
    End Sub

    Private Sub DeleteBTN_Click(sender As Object, e As EventArgs) Handles DeleteBTN.Click
        If CurrentID > 0 Then
            Dim G As New GoodsCatCLS(CurrentID)
            ' The No button is the default, so accidental Enter does not delete.
            If XtraMessageBox.Show(My.Resources.DeleteMSG & " " & G.Title, Me.Text, MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = DialogResult.Yes Then
                G.Delete()
                LoadData()
            End If
        End If
    End Sub
End Class
