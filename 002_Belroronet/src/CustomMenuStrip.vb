Option Compare Text

Imports PelvaVel

''' <summary>
''' Option Compare Text makes every string comparison in this class case-insensitive, including the
''' menu text and owner text matching in FindMenuInMenu. So a saved "open" entry still finds a menu
''' item whose text is "Open".
''' </summary>
Public Class CustomMenuStrip
    Inherits MenuStrip
    Implements IDataObject

    ''' <summary>
    ''' Setting key under which the user's shortcut layout is saved and loaded. Active fills it from
    ''' the form and strip names when it is still Nothing. While it is Nothing, both the picture-box
    ''' click and Ctrl+click do nothing.
    ''' </summary>
    Public SettingStr As String

    ''' <summary>
    ''' Snapshot of the shortcuts as they were when SetDefault first ran. Nothing means no snapshot
    ''' has been taken yet. It is never the empty string, because GetMenuStr returns " " when it
    ''' finds no shortcuts.
    ''' </summary>
    Private DefaultMenuStr As String = Nothing
    Public Overloads Sub OnClick()
        OnClick(Nothing)
    End Sub

    ''' <summary>
    ''' The first call only records the current shortcuts. Every later call restores that snapshot
    ''' through SetMenuStr. Active calls this before loading the user's settings, so the snapshot
    ''' holds the designer-assigned keys.
    ''' </summary>
    Public Sub SetDefault()

        If DefaultMenuStr Is Nothing Then
            DefaultMenuStr = GetMenuStr()
            If DefaultMenuStr = "" Then DefaultMenuStr = " "
        Else
            SetMenuStr(DefaultMenuStr)
        End If
    End Sub
    ''' <summary>
    ''' Walks the drop-down tree depth-first. Only leaf items with a shortcut are appended, by
    ''' growing the ByRef array one slot at a time. An item that has a submenu is searched but never
    ''' collected itself, even if it has a shortcut.
    ''' </summary>
    Private Sub FindShortcuts(ByVal Menu As ToolStripMenuItem, ByRef SubMenus() As ToolStripMenuItem)
        For Each Item In Menu.DropDownItems
            If TypeOf Item Is ToolStripMenuItem Then
                If CType(Item, ToolStripMenuItem).HasDropDownItems Then
                    FindShortcuts(Item, SubMenus)
                ElseIf CType(Item, ToolStripMenuItem).ShortcutKeys <> Keys.None Then
                    ' For the starting array declared as (-1), GetUpperBound is -1, so the first
                    ' ReDim makes a one-element array.
                    ReDim Preserve SubMenus(SubMenus.GetUpperBound(0) + 1)
                    SubMenus(SubMenus.GetUpperBound(0)) = Item
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Builds one record per shortcut item in the form ";Text;OwnerText;Keys;". For example, two
    ''' items A under B with key value 1 and C under D with key value 2 give ";A;B;1;;C;D;2" once
    ''' the trailing ";" is cut off. Any exception is shown to the user, and whatever text was built
    ''' up to that point is still returned.
    ''' </summary>
    Private Function GetMenuStr() As String
        Dim MenuStr = ""
        Try
            Dim ShortCutItems(-1) As ToolStripMenuItem
            For Each Item As ToolStripMenuItem In Me.Items
                FindShortcuts(Item, ShortCutItems)
            Next

            For Each Item As ToolStripMenuItem In ShortCutItems
                MenuStr = MenuStr & ";" & Item.Text & ";" & Item.OwnerItem.Text & ";" & CInt(Item.ShortcutKeys) & ";"
            Next
            If MenuStr.EndsWith(";") Then MenuStr = MenuStr.Remove(MenuStr.Length - 1, 1)

        Catch ex As Exception
            MyMsg.MyErrorMsgBox(ex, My.Resources.ErrInCreateUserMenus, False, "")
        End Try
        ' " " stands for "no shortcuts" so that SetMenuStr, which ignores only "", still clears
        ' all shortcuts when this layout is restored.
        If MenuStr = "" Then MenuStr = " "
        Return MenuStr
    End Function
    Public Sub ClearAllShortCuts()
        For Each Item As ToolStripMenuItem In Me.Items
            ClearShortCuts(Item)
        Next
    End Sub
    ''' <summary>
    ''' Sets ShortcutKeys to None on every leaf item under Menu at any depth. Items that have
    ''' submenus keep their own keys.
    ''' </summary>
    Public Sub ClearShortCuts(ByVal Menu As ToolStripMenuItem)
        For Each Item In Menu.DropDownItems
            If TypeOf Item Is ToolStripMenuItem Then
                If CType(Item, ToolStripMenuItem).HasDropDownItems Then
                    ClearShortCuts(Item)
                Else
                    CType(Item, ToolStripMenuItem).ShortcutKeys = Keys.None
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Parses the GetMenuStr format. After the split, each record takes four slots (an empty slot,
    ''' the text, the owner text and the key value), so the loop steps by 4. For ";A;B;1;;C;D;2" the
    ''' length is 8 and ul1 is 7, so the loop visits index 0 and index 4. For " " the length is 1
    ''' and ul1 is -1, so nothing is assigned but all shortcuts are still cleared. An empty string
    ''' changes nothing.
    ''' </summary>
    Private Sub SetMenuStr(ByVal MenuStr As String)
        Try
            If MenuStr <> "" Then
                ClearAllShortCuts()
                Dim array() As String = MenuStr.Split(";"c)
                Dim mod2 = array.Length Mod 4
                Dim ul1 As Int32 = IIf(mod2 = 0, array.Length \ 4 * 4 - 1, (array.Length - 1) \ 4 * 4 - 1)
                For index = 0 To ul1 Step 3 + 1
                    ' Records whose text and owner pair no longer matches any item are skipped
                    ' silently. Val turns a non-numeric key field into 0.
                    Dim C As ToolStripMenuItem = FindMenu("", array(index + 1), array(index + 2))
                    If C IsNot Nothing Then
                        C.ShortcutKeys = CInt(Val(array(index + 3)))
                    End If
                Next
            End If
        Catch ex As Exception
            MyMsg.MyErrorMsgBox(ex, My.Resources.ErrInCreateUserShortCuts, False, "")
        End Try
    End Sub

    ''' <summary>
    ''' Searches depth-first, so a match inside a submenu is returned before the item that owns that
    ''' submenu. When several items share the same text and owner text, the first one in menu order
    ''' wins. Item is late-bound through Object. The Name argument is not read.
    ''' </summary>
    Private Shared Function FindMenuInMenu(ByVal Name As String, ByVal Text As String, ByVal OwnerText As String, ByVal Menu As ToolStripMenuItem) As ToolStripMenuItem
        For Each Item As Object In Menu.DropDownItems
            If TypeOf Item Is ToolStripMenuItem Then
                If Item.HasDropDownItems Then
                    Dim ret = FindMenuInMenu(Name, Text, OwnerText, Item)
                    If ret IsNot Nothing Then Return ret
                End If
                If (Item.OwnerItem IsNot Nothing) AndAlso Item.Text = Text And Item.OwnerItem.Text = OwnerText Then Return Item
            End If
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' Tries each top-level menu in order and returns the first match found, or Nothing.
    ''' </summary>
    Private Function FindMenu(ByVal Name As String, ByVal Text As String, ByVal OwnerText As String) As ToolStripMenuItem
        For Each Menu As ToolStripMenuItem In Me.Items
            Dim Ret = FindMenuInMenu(Name, Text, OwnerText, Menu)
            If Ret IsNot Nothing Then Return Ret
        Next
        Return Nothing
    End Function


    ''' <summary>
    ''' Saving happens only when the Shortcuts_Menus feature is enabled. Loading has no such check.
    ''' </summary>
    Public Sub SaveUserShortCuts()
        If LockInfo.CheckFeature(LockCls.Feature.Shortcuts_Menus) Then
            MySetting.SqlSaveSetting(SettingStr, GetMenuStr, MySetting.SettingType.User)
        End If
    End Sub
    Public Sub LoadUserShortCuts()
        ' When no setting is stored, the default "" reaches SetMenuStr, and the current shortcuts
        ' are left as they are.
        SetMenuStr(MySetting.SqlGetSetting(SettingStr, "", MySetting.SettingType.User, Nothing))
    End Sub

    ''' <summary>
    ''' The order matters. The default snapshot is taken first, then the setting key is fixed, and
    ''' only then is the user layout loaded over the defaults.
    ''' </summary>
    Public Sub Active()
        SetDefault()
        Try
            ' IIf evaluates both branches, so FindForm.Name is read even when SettingStr is
            ' already set. If there is no form, the exception is swallowed and SettingStr keeps
            ' its value.
            SettingStr = IIf(SettingStr Is Nothing, "Style.MenuShortcuts." & Me.FindForm.Name & Me.Name, SettingStr)
        Catch
        End Try

        ' Runs only when CheckVersion("1.1.12", True) returns False. The last argument of each
        ' SqlGetSetting call names an older key built from the parent and strip names.
        If Not CheckVersion("1.1.12", True) Then

            If MySetting.SqlGetSetting("MenuShortcuts." & Me.Parent.Name & Me.Name, Nothing, MySetting.SettingType.User, Nothing) IsNot Nothing Then
                MySetting.SqlGetSetting(SettingStr, Nothing, MySetting.SettingType.User, "MenuShortcuts." & Me.Parent.Name & Me.Name)
            Else
                MySetting.SqlGetSetting(SettingStr, "", MySetting.SettingType.User, Me.Parent.Name & Me.Name)
            End If
        End If
        LoadUserShortCuts()
    End Sub

    Private Sub Image_Click(sender As Object, e As EventArgs)

        If SettingStr Is Nothing Then Exit Sub
        If LockInfo.CheckFeature(LockCls.Feature.Shortcuts_Menus) = False Then Exit Sub

        MenuShortCutsManagerFrm.CustomShow(Me)
    End Sub
    ''' <summary>
    ''' Adds a 10×10 clickable icon at the top-left of the parent control, which opens the shortcut
    ''' manager. This is skipped in the designer. The code needs Parent to be set when the handle is
    ''' created.
    ''' </summary>
    Private Sub CustomMenuStrip_HandleCreated(sender As Object, e As EventArgs) Handles Me.HandleCreated
        If Me.DesignMode Then Exit Sub

        Dim pb As PictureBox
        pb = New PictureBox
        pb.Image = My.Resources.menuimage
        pb.Size = New Size(10, 10)
        pb.Location = New Point(3, 3)
        Me.Parent.Controls.Add(pb)
        pb.Visible = True
        pb.BringToFront()
        pb.SizeMode = PictureBoxSizeMode.StretchImage

        AddHandler pb.Click, AddressOf Image_Click
        pb.Cursor = Cursors.Hand
    End Sub

    Private Sub CustomMenu_MouseDown(sender As Object, e As MouseEventArgs) Handles Me.MouseDown
        If SettingStr Is Nothing Then Exit Sub
        If LockInfo.CheckFeature(LockCls.Feature.Shortcuts_Menus) = False Then Exit Sub

        ' Ctrl + left click on the strip is the other way to open the shortcut manager. It is
        ' gated by the same checks as the icon.
        If e.Button = MouseButtons.Left And My.Computer.Keyboard.CtrlKeyDown Then
            MenuShortCutsManagerFrm.CustomShow(Me)
        End If
    End Sub

    ''' <summary>
    ''' Whatever format is requested, the strip itself is returned, and GetDataPresent reports every
    ''' format as present.
    ''' </summary>
    Public Function GetData(format As String) As Object Implements IDataObject.GetData
        Return Me
    End Function

    Public Function GetData(format As String, autoConvert As Boolean) As Object Implements IDataObject.GetData
        Return Me
    End Function

    Public Function GetData(format As Type) As Object Implements IDataObject.GetData
        Return Me
    End Function

    Public Function GetDataPresent(format As String) As Boolean Implements IDataObject.GetDataPresent
        Return True
    End Function

    Public Function GetDataPresent(format As String, autoConvert As Boolean) As Boolean Implements IDataObject.GetDataPresent
        Return True
    End Function

    Public Function GetDataPresent(format As Type) As Boolean Implements IDataObject.GetDataPresent
        Return True
    End Function

    Public Function GetFormats() As String() Implements IDataObject.GetFormats
        Return Nothing
    End Function

    Public Function GetFormats(autoConvert As Boolean) As String() Implements IDataObject.GetFormats
        Return Nothing
    End Function

    Public Sub SetData(data As Object) Implements IDataObject.SetData

    End Sub

    Public Sub SetData(format As String, autoConvert As Boolean, data As Object) Implements IDataObject.SetData

    End Sub

    Public Sub SetData(format As String, data As Object) Implements IDataObject.SetData

    End Sub

    Public Sub SetData(format As Type, data As Object) Implements IDataObject.SetData

    End Sub
End Class
