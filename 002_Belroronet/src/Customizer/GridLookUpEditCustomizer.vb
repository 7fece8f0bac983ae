' Attaches extra behaviour to a DevExpress GridLookUpEdit. One context menu, shared by the editor
' and its popup grid, offers saving and loading layouts, the layout manager and the column
' customization form. Keystrokes typed in the editor open the popup and are passed into it,
' Shift+Backspace clears the bound DataTable's row filter, and each popup opening focuses the
' auto-filter row in a chosen column. LoadLayout binds a GridLayoutManagerCTRL to the popup grid,
' and the menu's layout actions then work through that manager. Dispose detaches the handlers and
' disposes the editor as well as the menu and manager.
Imports System.ComponentModel
Imports System.Windows.Forms
Imports DevExpress.Utils
Imports DevExpress.Utils.Menu
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Base
Imports PelvaVel

Namespace Customizer

Public Class GridLookUpEditCustomizer
    Implements IDisposable
    ''' <summary>
    ''' The editor and its popup grid get the same menu instance, so every menu action behaves the
    ''' same whichever one was right-clicked. PopUpAutoSize is only stored here; it takes effect in
    ''' SetDefaultSettings and on resize.
    ''' </summary>
    Sub New(Combo As GridLookUpEdit, DefaultFocuseColumnName As String, Optional PopUpAutoSize As Boolean = False)
        Me.Combo = Combo
        Me._DefaultFocuseColumnName = DefaultFocuseColumnName
        LayoutMenu.Items.Add(My.Resources.SaveLayoutMenuTXT, Nothing, Sub() SaveLayout())
        LayoutMenu.Items.Add(My.Resources.LayoutManagerMenuTXT, Nothing, Sub() ShowLayoutSettingForm())
        ' A "-" item becomes a separator between the database actions and the file actions.
        LayoutMenu.Items.Add("-")
        LayoutMenu.Items.Add(My.Resources.SaveLayoutToFileMenuTXT, Nothing, Sub() SaveLayoutToFile())
        LayoutMenu.Items.Add(My.Resources.LoadLayoutFromFileMenuTXT, Nothing, Sub() LoadLayoutFromFile())
        LayoutMenu.Items.Add(My.Resources.ShowCustomizationForm, Nothing, Sub() ShowCutomizatonForm())
        Combo.Properties.View.GridControl.ContextMenuStrip = LayoutMenu
        Combo.ContextMenuStrip = LayoutMenu
        AutoSize = PopUpAutoSize
    End Sub
    Private WithEvents Combo As GridLookUpEdit
    Private WithEvents LayoutMenu As New ContextMenuStrip
    Private _DefaultFocuseColumnName As String
    Private LayoutManager As New GridLayoutManagerCTRL

    ''' <summary>
    ''' The check is against the whole KeyData, so it matches Shift+Backspace only when Ctrl and Alt
    ''' are not held.
    ''' </summary>
    Private Const ClearKey = Keys.Back Or Keys.Shift
    Private AutoSize As Boolean
    ''' <summary>
    ''' The default grid info found for LayoutRefName is handed to the manager, and the manager then
    ''' applies its default layout. Any failure is reported through MyErrorMsgBox and is not
    ''' rethrown.
    ''' </summary>
    Public Sub LoadLayout(LayoutRefName As String)
        Try
            Dim glob As New GridInfosManager(LayoutRefName, Nothing)
            LayoutManager.GridControl = Combo.Properties.View.GridControl
            LayoutManager.GridInfoObject = glob.DefaultGridInfo
            LayoutManager.RestoreDefaultLayout()
        Catch ex As Exception
            MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, Reflection.MethodBase.GetCurrentMethod, ""))
        End Try
    End Sub
    Private Sub ShowLayoutSettingForm()
        LayoutManager.GL.ShowGridSettingForm()
    End Sub
    Private Sub SaveLayoutToFile()
        Try
            ' The extension comes from RefID padded to three digits, so RefID 7 gives the filter
            ' "*.007" and the default extension "007".
            Dim SD As New SaveFileDialog() With {.FileName = "001",
            .Filter = "Layout file (*." & Format(LayoutManager.GL.RefID, "000") & ")|*." & Format(LayoutManager.GL.RefID, "000") & "|Grid Layout file (*.xml)|*.xml|All files (*.*)|*.*",
                                             .DefaultExt = Format(LayoutManager.GL.RefID, "000"),
                                             .Title = My.Resources.SaveLayoutToFileMenuTXT}
            Dim res As DialogResult = SD.ShowDialog()
            If res = DialogResult.OK Then
                ' This writes the view's full layout straight to the chosen file and bypasses the
                ' layout manager.
                Combo.Properties.View.SaveLayoutToXml(SD.FileName, OptionsLayoutBase.FullLayout)
            End If
        Catch ex As Exception
            MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, Reflection.MethodBase.GetCurrentMethod, ""))
        End Try
    End Sub
    Private Sub LoadLayoutFromFile()
        Try
            Using L As New LayoutBackupRestoreForm(LayoutBackupRestoreForm.LayoutKind.GridLayout, LayoutManager.GL.RefID)
            ' The name box is locked, so the user only chooses a file path.
            L.NameBox.Enabled() = False
            If L.ShowDialog = DialogResult.OK Then
                ' If stored layouts exist, the id of the entry at index 1 is passed on; otherwise
                ' 0 is passed.
                Dim pk1 As Integer = If(LayoutManager.GL.GridLayouts.Count > 0, LayoutManager.GL.GridLayouts()(1).id, 0)
                PackageUpdatesform.GridLayout.AddLayoutFileToDataBase(L.PathBox.Text, LayoutManager.GL.RefID, L.NameBox.Text, True, True, False, pk1)
            End If
            End Using
            ' The default layout is restored after the dialog closes, whether or not a file was
            ' imported.
            LayoutManager.RestoreDefaultLayout()
        Catch ex As Exception
            MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, Reflection.MethodBase.GetCurrentMethod, ""))
        End Try
    End Sub
    Private Sub ShowCutomizatonForm()
        Combo.Properties.View.ShowCustomization()
    End Sub
    Private Sub SaveLayout()
        Try
            ' When layouts exist, the entry at index 1 is overwritten, the same entry
            ' LoadLayoutFromFile targets. Otherwise a new layout is saved under id 0 with
            ' different flags.
            If LayoutManager.GL.GridLayouts.Count > 0 Then
                LayoutManager.GL.SaveCurrentLayout("001", False, False, True, LayoutManager.GL.GridLayouts()(1).id)
            Else
                LayoutManager.GL.SaveCurrentLayout("001", True, True, False, 0)
            End If
        Catch ex As Exception
            MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, Reflection.MethodBase.GetCurrentMethod, ""))
        End Try
    End Sub
    ''' <summary>
    ''' Call this after construction. The Store* options make layout saves include appearance and
    ''' data settings as well as column layout.
    ''' </summary>
    Public Sub SetDefaultSettings()
        With Combo.Properties
            .ImmediatePopup = True
            .TextEditStyle = TextEditStyles.Standard
            .CloseUpKey = New KeyShortcut(Shortcut.AltDownArrow)
            .AllowNullInput = DefaultBoolean.True

            .View.OptionsCustomization.AllowFilter = True
            .View.OptionsCustomization.AllowSort = True
            .View.OptionsSelection.MultiSelect = False
            .View.OptionsView.ShowAutoFilterRow = True
            .ShowFooter = True
            .View.OptionsBehavior.AllowIncrementalSearch = True
            .View.OptionsCustomization.AllowGroup = False

            .View.OptionsMenu.EnableColumnMenu = False
            .View.OptionsMenu.EnableFooterMenu = False
            .View.OptionsMenu.EnableGroupPanelMenu = False
            .View.OptionsNavigation.EnterMoveNextColumn = False
            .View.OptionsView.ShowFilterPanelMode = ShowFilterPanelMode.Default
            .View.OptionsView.ShowFooter = False
            .View.OptionsView.ShowGroupPanel = False
            .View.OptionsView.ShowIndicator = False
            .View.OptionsLayout.StoreAllOptions = True
            .View.OptionsLayout.StoreAppearance = True
            .View.OptionsLayout.StoreDataSettings = True
            .View.OptionsLayout.StoreVisualOptions = True

            .NullText = String.Empty
            .PopupSizeable = True
        End With
        ' The popup's minimum width follows the editor's width.
        If AutoSize Then
            ResizePopUp()
        End If
    End Sub
    Private Sub Combo_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Combo.KeyPress
        Dim sendValue As Object = Nothing
        ' Asc of Enter is 13, the value of Keys.Enter, so every character except Enter opens the
        ' popup and is forwarded there. Marking it handled keeps the editor's own text from
        ' receiving it.
        If Asc(e.KeyChar) <> Keys.Enter Then
            Combo.ShowPopup()
            Combo.SendKey(sendValue, e)
            e.Handled = True
        End If
    End Sub
    Private Sub Combo_KeyDown(sender As Object, e As KeyEventArgs) Handles Combo.KeyDown
        If e.KeyData = ClearKey Then
            UnFilterCMB()
            ' Suppressing the key press stops the Backspace from also deleting a character.
            e.SuppressKeyPress = True
        End If
        ' Pressing Delete with a modifier key clears the selected value.
        If e.KeyCode = Keys.Delete And e.Modifiers Then
            Combo.EditValue = Nothing
        End If
    End Sub
    Public Sub UnFilterCMB()
        ' The DataSource must be a DataTable, or the DirectCast throws.
        DirectCast(Combo.Properties.DataSource, DataTable).DefaultView.RowFilter = ""
        ' The text is set to "." and then to "", so the final assignment always changes the text,
        ' even when it was already empty.
        Combo.Text = "."
        Combo.Text = ""
    End Sub
    Private Sub Combo_Popup(sender As Object, e As EventArgs) Handles Combo.Popup
        ' Focusing the auto-filter row in the default column lets the forwarded keystrokes land in
        ' that column's filter cell.
        Combo.Properties.View.FocusedRowHandle = GridControl.AutoFilterRowHandle
        Combo.Properties.View.FocusedColumn = Combo.Properties.View.Columns(_DefaultFocuseColumnName)

    End Sub
    Private Sub Combo_Resize(sender As Object, e As EventArgs) Handles Combo.Resize
        ' Errors while resizing are silently ignored.
        Try
            If AutoSize Then
                ResizePopUp()
            End If
        Catch ex As Exception
        End Try
    End Sub
    Private Sub ResizePopUp()
        ' The height is fixed at 200 pixels and only the width follows the editor.
        Combo.Properties.PopupFormMinSize = New Size(Combo.Width, 200)
    End Sub
    Private Sub Combo_QueryPopUp(sender As Object, e As CancelEventArgs) Handles Combo.QueryPopUp

    End Sub
    ''' <summary>
    ''' Disposing the customizer also disposes the editor it was given, so the editor must not be
    ''' used afterwards.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        If LayoutMenu IsNot Nothing Then
            LayoutMenu.Dispose()
            LayoutMenu = Nothing
        End If
        If Combo IsNot Nothing Then
            RemoveHandler Combo.KeyPress, AddressOf Combo_KeyPress
            RemoveHandler Combo.KeyDown, AddressOf Combo_KeyDown
            RemoveHandler Combo.Popup, AddressOf Combo_Popup
            Combo.ContextMenuStrip = Nothing
            Combo.Properties.DataSource = Nothing
            Combo.Dispose()
            Combo = Nothing
        End If
        LayoutManager.Dispose()
    End Sub
End Class

End Namespace
