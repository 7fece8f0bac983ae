' Gives menu items and ribbons drag-and-drop and saved keyboard shortcuts. CustomMenu starts a
' drag of itself on Shift+left-click, and both classes serve as their own IDataObject, so a drop
' target gets the control itself. CustomRibbonControl turns its BarButtonItem shortcuts into a
' semicolon string and keeps the first such string as a default. It saves user changes in a
' short-term setting named by SettingStr. Active must run first, because it captures that default
' and fills SettingStr.
Option Compare Text
Imports DevExpress.XtraBars
Imports System.Windows.Forms
Imports DevExpress.XtraBars.Ribbon
Imports PelvaVel

Public Class CustomMenu
    Inherits ToolStripMenuItem
    Implements IDataObject

    Sub New()
        MyBase.New()
    End Sub
    ''' <summary>
    ''' Fires the click only when the item is available and enabled, so calling it from code never
    ''' triggers a hidden or disabled item.
    ''' </summary>
    Public Sub OnClick()
        If MyBase.Available And MyBase.Enabled = True Then MyBase.OnClick(Nothing)
    End Sub


    Private Sub CustomMenu_MouseDown(sender As Object, e As MouseEventArgs) Handles Me.MouseDown
        If Not AppVar.LockInfo.CheckFeature(LockCls.Feature.Shortcuts_Menus) Then Exit Sub

        If e.Button = System.Windows.Forms.MouseButtons.Left And My.Computer.Keyboard.ShiftKeyDown Then
            ' Passes itself as the drag data; the IDataObject members below give this same
            ' instance back.
            Me.DoDragDrop(Me, DragDropEffects.All)
        End If

    End Sub

    ''' <summary>
    ''' Any format request returns this item, GetDataPresent always says True and GetFormats gives
    ''' Nothing, so a drop target must ask by format rather than list the formats; SetData calls are
    ''' ignored.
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

Public Class CustomRibbonControl
    Inherits RibbonControl
    Implements IDataObject

    ''' <summary>
    ''' Shortcut string taken on the first SetDefault call; it stays Nothing until then.
    ''' </summary>
    Private DefaultMenuStr As String
    Public SettingStr As String
    Sub New()
        MyBase.New()
        DefaultMenuStr = Nothing

    End Sub

    Public Sub OnClick()
        MyBase.OnClick(Nothing)

    End Sub

    ''' <summary>
    ''' The first call stores the current shortcuts as the default, and later calls restore it. An
    ''' empty set is held as " " so the field stays non-Nothing; restoring " " clears every
    ''' shortcut, because SetMenuStr finds no caption/key pair in it.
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
    ''' Writes ";Caption;Key;" for each BarButtonItem that has a shortcut, then trims the last
    ''' semicolon: Save with K1 and Open with K2 give ";Save;K1;;Open;K2". With no shortcuts the
    ''' result is " ". After an error the message is shown and the text built so far is returned.
    ''' </summary>
    Private Function GetMenuStr() As String
        Dim AnswerStr As String = ""
        Try
            For Each subitem As Object In Me.Items

                If TypeOf subitem Is BarButtonItem Then
                    If CType(subitem.ItemShortcut, BarShortcut) <> BarShortcut.Empty Then
                        AnswerStr = AnswerStr & ";" & subitem.Caption & ";" & subitem.ItemShortcut.key & ";"
                    End If
                End If

            Next
            If AnswerStr.EndsWith(";") Then AnswerStr = AnswerStr.Remove(AnswerStr.Length - 1, 1)

        Catch ex As Exception
            MyMsg.MyErrorMsgBox(ex, My.Resources.ErrInCreateUserMenus, False, "")
        End Try
        If AnswerStr = "" Then AnswerStr = " "
        Return AnswerStr
    End Function

    Public Sub ClearAllShortCuts()
        For Each subitem As Object In Me.Items
            If TypeOf subitem Is BarButtonItem Then
                subitem.ItemShortcut = BarShortcut.Empty
            End If
        Next
    End Sub
    Private Sub SetMenuStr(MenuStr As String)
        Try
            ' An empty string, which is the load default when nothing is saved, keeps the current
            ' shortcuts; any other string clears them all first.
            If MenuStr <> "" Then
                ClearAllShortCuts()
                Dim TmpSplit() As String = MenuStr.Split(";")
                ' Together with the index + 1 below, each pass moves 3 places, one per stored
                ' field. ";Save;K1;;Open;K2" splits into "",Save,K1,"",Open,K2: index 0 reads
                ' parts 1 and 2, index 3 reads parts 4 and 5, and then 6 exceeds the limit of 3.
                For index As Integer = 0 To TmpSplit.Length - 3 Step 2
                    For Each subitem As Object In Me.Items
                        ' Option Compare Text makes caption matching ignore case, and every item
                        ' with that caption gets the key.
                        If TypeOf subitem Is BarButtonItem And subitem.Caption = TmpSplit(index + 1) Then

                            ' The stored key goes straight to BarShortcut, so keys without a
                            ' modifier are kept as well.
                            subitem.ItemShortcut = New BarShortcut(CType(Val(TmpSplit(index + 2)), Keys))
                        End If
                    Next
                    index = index + 1
                Next
            End If
        Catch EX As Exception
            MyMsg.MyErrorMsgBox(EX, My.Resources.ErrInCreateUserShortCuts, False, "")
        End Try
    End Sub

    Public Sub SaveUserShortCuts()
        If Not AppVar.LockInfo.CheckFeature(LockCls.Feature.Shortcuts_Menus) Then Exit Sub
        MySetting.SqlSaveSetting(SettingStr, GetMenuStr(), MySetting.SettingType.ShortTerm)
    End Sub
    Public Sub LoadUserShortCuts()
        SetMenuStr(MySetting.SqlGetSetting(SettingStr, "", MySetting.SettingType.ShortTerm, Nothing))
    End Sub
    Public Sub Active()

        ' Runs before loading: the first call keeps the shortcuts present at that moment as the
        ' default, and later calls reset to that default before the saved shortcuts are applied.
        SetDefault()

        Try
            ' IIf evaluates both branches, so FindForm.Name is read even when SettingStr is
            ' already set; if that throws, the empty Catch leaves SettingStr as it was, possibly
            ' Nothing.
            SettingStr = IIf(SettingStr Is Nothing, "Style.MenuShortcuts." & FindForm.Name & Me.Name, SettingStr)
        Catch
        End Try
        ' When CheckVersion("1.1.12", True) is false, the older key names built from Parent.Name
        ' are passed as the last argument of SqlGetSetting for SettingStr; the returned values are
        ' discarded.
        If Not AppVar.CheckVersion("1.1.12", True) Then
            If MySetting.SqlGetSetting("MenuShortcuts." & Parent.Name & Me.Name, Nothing, MySetting.SettingType.ShortTerm, Nothing) IsNot Nothing Then
                MySetting.SqlGetSetting(SettingStr, Nothing, MySetting.SettingType.ShortTerm, "MenuShortcuts." & Parent.Name & Me.Name)
            Else
                MySetting.SqlGetSetting(SettingStr, "", MySetting.SettingType.ShortTerm, Parent.Name & Me.Name)

            End If
        End If
        LoadUserShortCuts()
    End Sub

    ''' <summary>
    ''' Active runs first so that SettingStr is filled; with no key, or with the feature off, the
    ''' manager form is not opened.
    ''' </summary>
    Public Sub Image_Click(sender As Object, e As EventArgs)
        Active()
        If SettingStr Is Nothing Then Exit Sub
        If Not AppVar.LockInfo.CheckFeature(LockCls.Feature.Shortcuts_Menus) Then Exit Sub
        RibbonShortCutsManagerFrm.CustomShow(Me)
    End Sub


    Private Sub CustomMenuStrip_HandleCreated(sender As Object, e As EventArgs) Handles Me.HandleCreated

    End Sub


#Region "MADMASSEG"
    Private Sub CustomMenu_MouseDown(sender As Object, e As MouseEventArgs) Handles Me.MouseDown
        If SettingStr Is Nothing Then Exit Sub
        If Not AppVar.LockInfo.CheckFeature(LockCls.Feature.Shortcuts_Menus) Then Exit Sub

    End Sub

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
#End Region
End Class
