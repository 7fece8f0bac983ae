' Attaches a layout context menu and a set of default popup settings to a grid lookup repository
' item, so every editor built from it shares them. The constructor wires five menu items to
' private handlers that save, manage, export and import the popup grid's layout through a
' GridLayoutManagerCTRL. The Enter and Popup events record the editor in use in MainObj, and the
' save, export and customization handlers act on it, so they only work after an editor has been
' entered or opened. LoadLayout connects the layout manager to the popup grid and restores its
' default layout.
Imports System
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports PelvaVel

Namespace Customizer
    Public Class GridLookUpEditRepositoryCustomizer
        Implements IDisposable

        ''' <summary>
        ''' Declared WithEvents, so the Handles clauses on Combo_Enter and Combo_Popup attach when
        ''' the constructor assigns it and detach when Dispose sets it to Nothing.
        ''' </summary>
        Private WithEvents Combo As RepositoryItemGridLookUpEdit
        ''' <summary>
        ''' Field name of the column that each popup sorts by and focuses first.
        ''' </summary>
        Private _DefaultFocuseColumnName As String

        ''' <summary>
        ''' LayoutMenu already exists here because field initializers run before the constructor
        ''' body, and the menu is set on the repository item so every editor created from it gets
        ''' it.
        ''' </summary>
        Public Sub New(ByVal Combo As RepositoryItemGridLookUpEdit, DefaultFocuseColumnName As String)
            'initialize variables 
            Me._DefaultFocuseColumnName = DefaultFocuseColumnName
            Me.Combo = Combo

            'define menu and add items 
            LayoutMenu.Items.Add(My.Resources.SaveLayoutMenuTXT, Nothing, Sub() SaveLayout())
            LayoutMenu.Items.Add(My.Resources.LayoutManagerMenuTXT, Nothing, Sub() ShowLayoutSettingForm())
            LayoutMenu.Items.Add(My.Resources.SaveLayoutToFileMenuTXT, Nothing, Sub() SaveLayoutToFile())
            LayoutMenu.Items.Add(My.Resources.LoadLayoutFromFileMenuTXT, Nothing, Sub() LoadLayoutFromFile())
            LayoutMenu.Items.Add(My.Resources.ShowCustomizationForm, Nothing, Sub() ShowCutomizatonForm())

            ' define new context menu only for repository item(itmus combo) 
            Combo.ContextMenuStrip = LayoutMenu

        End Sub

        Private Sub ShowCutomizatonForm()
            ' Guarded because MainObj stays Nothing until an editor raises Enter or Popup.
            If MainObj IsNot Nothing Then MainObj.Properties.View.ShowCustomization()
        End Sub
        Private Sub SaveLayout()
            Dim MysStream As IO.Stream = Nothing
            Try
                Try
                    Dim MainObj As GridLookUpEdit = Me.MainObj
                    MysStream = New IO.MemoryStream()
                    MainObj.Properties.View.SaveLayoutToStream(MysStream, DevExpress.Utils.OptionsLayoutBase.FullLayout)

                    ' When any layouts exist, the id of the entry at index 1 is passed, otherwise
                    ' 0; the name is always 001 and the stream holds the full layout written just
                    ' above.
                    If LayoutManager.GL.GridLayouts().Count > 0 Then
                        PelvaVel.PackageUpdatesform.GridLayout.AddGridLayoutToDataBase(MysStream, LayoutManager.GL.RefID, "001", True, True, LayoutManager.GL.GridLayouts()(1).id)

                    Else
                        PelvaVel.PackageUpdatesform.GridLayout.AddGridLayoutToDataBase(MysStream, LayoutManager.GL.RefID, "001", True, True, 0)

                    End If
                Catch ex As Exception
                    ' Any failure, including a Nothing MainObj when no editor has been used yet,
                    ' is shown to the user instead of escaping the menu click.
                    MyMsg.MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod, ""))
                End Try
            Finally
                MysStream.Dispose()
            End Try
        End Sub
        Private Sub ShowLayoutSettingForm()
            Try
                LayoutManager.GL.ShowGridSettingForm()
            Catch ex As Exception
                MyMsg.MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod, ""))
            End Try
        End Sub

        Private Sub SaveLayoutToFile()
            Try

                Dim SaveLayoutFileDialog As New SaveFileDialog()
                SaveLayoutFileDialog.FileName = "001"
                ' Both the filter and the default extension use RefID padded to three digits, so a
                ' RefID of 7 offers *.007 files and a typed name of layout becomes layout.007;
                ' whichever extension is picked, the content written is XML.
                SaveLayoutFileDialog.Filter = "Layout file (*." & Format(LayoutManager.GL.RefID, "000") & ")|*." & Format(LayoutManager.GL.RefID, "000") & "|Grid Layout file (*.xml)|*.xml|All files (*.*)|*.*"
                SaveLayoutFileDialog.DefaultExt = Format(LayoutManager.GL.RefID, "000")
                SaveLayoutFileDialog.Title = My.Resources.SaveLayoutToFileMenuTXT
                Dim Res = SaveLayoutFileDialog.ShowDialog()
                If Res = DialogResult.OK Then
                    MainObj.Properties.View.SaveLayoutToXml(SaveLayoutFileDialog.FileName, DevExpress.Utils.OptionsLayoutBase.FullLayout)
                End If

            Catch ex As Exception
                MyMsg.MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod, ""))
            End Try
        End Sub
        Private Sub LoadLayoutFromFile()
            Try

                Using Frm As New LayoutBackupRestoreForm(LayoutBackupRestoreForm.LayoutKind.GridLayout, LayoutManager.GL.RefID)

                    ' The name box is disabled, so the user only picks a path and the box's
                    ' existing text is passed on as the layout name.
                    Frm.NameBox.Enabled = False
                    If Frm.ShowDialog() = DialogResult.OK Then
                        ' Same id choice as SaveLayout: the entry at index 1 when any layouts
                        ' exist, else 0.
                        Dim id As Integer = If(LayoutManager.GL.GridLayouts().Count > 0, LayoutManager.GL.GridLayouts()(1).id, 0)
                        PelvaVel.PackageUpdatesform.GridLayout.AddLayoutFileToDataBase(Frm.PathBox.Text, LayoutManager.GL.RefID, Frm.NameBox.Text, True, True, False, id)
                    End If
                End Using
                ' Runs whether the dialog was confirmed or cancelled, so the popup grid is reset
                ' to the manager's default layout either way.
                LayoutManager.RestoreDefaultLayout()
            Catch ex As Exception
                MyMsg.MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod, ""))
            End Try
        End Sub

        ''' <summary>
        ''' Not called by the constructor, so callers invoke it themselves; the Store options make
        ''' saved layouts carry appearance, data and visual settings, and PopupFilterMode follows
        ''' the program's goods search setting.
        ''' </summary>
        Public Sub SetDefaultSettings()
            'set default settings for repository combo
            Combo.ImmediatePopup = True
            Combo.TextEditStyle = TextEditStyles.Standard
            Combo.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Shortcut.AltDownArrow)
            Combo.AllowNullInput = DevExpress.Utils.DefaultBoolean.True
            Combo.View.OptionsCustomization.AllowFilter = True
            Combo.View.OptionsCustomization.AllowSort = True
            Combo.View.OptionsSelection.MultiSelect = False
            Combo.View.OptionsView.ShowAutoFilterRow = True
            Combo.ShowFooter = True
            Combo.View.OptionsBehavior.AllowIncrementalSearch = True
            Combo.View.OptionsCustomization.AllowGroup = False
            Combo.View.OptionsMenu.EnableColumnMenu = False
            Combo.View.OptionsMenu.EnableFooterMenu = False
            Combo.View.OptionsMenu.EnableGroupPanelMenu = False
            Combo.View.OptionsNavigation.EnterMoveNextColumn = False
            Combo.View.OptionsView.ShowFilterPanelMode = DevExpress.XtraGrid.Views.Base.ShowFilterPanelMode.Default
            Combo.View.OptionsView.ShowFooter = False
            Combo.View.OptionsView.ShowGroupPanel = False
            Combo.View.OptionsView.ShowIndicator = False
            Combo.View.OptionsLayout.StoreAllOptions = True
            Combo.View.OptionsLayout.StoreAppearance = True
            Combo.View.OptionsLayout.StoreDataSettings = True
            Combo.View.OptionsLayout.StoreVisualOptions = True
            Combo.PopupFilterMode = ProgramSetting.Invoice.GoodsSearchMode

            Combo.PopupSizeable = True
            Combo.AcceptEditorTextAsNewValue = DevExpress.Utils.DefaultBoolean.True
            Combo.View.OptionsSelection.EnableAppearanceFocusedCell = False
        End Sub

        ''' <summary>
        ''' Points the shared layout manager at the grid control behind the popup view and at the
        ''' default grid info found for LayoutRefName, then applies that layout.
        ''' </summary>
        Public Sub LoadLayout(ByVal LayoutRefName As String)
            Try
                Dim Import As New GridInfosManager(LayoutRefName, Nothing)
                LayoutManager.GridControl = Combo.View.GridControl
                LayoutManager.GridInfoObject = Import.DefaultGridInfo
                LayoutManager.RestoreDefaultLayout()

            Catch ex As Exception
                MyMsg.MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod, ""))
            End Try
        End Sub

        Private WithEvents LayoutMenu As New ContextMenuStrip
        ''' <summary>
        ''' A repository item can back many editors, so this holds whichever editor most recently
        ''' raised Enter or Popup.
        ''' </summary>
        Public MainObj As GridLookUpEdit = Nothing
        Dim LayoutManager As New GridLayoutManagerCTRL

        Private Sub Combo_Enter(sender As Object, e As EventArgs) Handles Combo.Enter
            MainObj = DirectCast(sender, GridLookUpEdit)
            ' Setting the menu on the popup's grid control lets a right-click inside the open
            ' dropdown show the same commands.
            MainObj.Properties.View.GridControl.ContextMenuStrip = LayoutMenu
        End Sub

        Private Sub Combo_Popup(sender As Object, e As EventArgs) Handles Combo.Popup
            ' The empty Catch drops any error in these steps, so the popup still opens with
            ' whatever settings were applied before the failure.
            Try
                MainObj = DirectCast(sender, GridLookUpEdit)
                ' SortIndex 0 makes the default column the primary ascending sort each time the
                ' popup opens.
                MainObj.Properties.View.Columns.Item(_DefaultFocuseColumnName).SortOrder = DevExpress.Data.ColumnSortOrder.Ascending
                MainObj.Properties.View.Columns.Item(_DefaultFocuseColumnName).SortIndex = 0
                MainObj.Properties.View.FocusedColumn = MainObj.Properties.View.Columns(_DefaultFocuseColumnName)
                ' Clearing the filter on each open stops an earlier search from hiding rows.
                MainObj.Properties.View.ActiveFilterCriteria = Nothing
                MainObj.Properties.View.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.None
            Catch
            End Try
        End Sub


#Region " IDisposable Support "

        ''' <summary>
        ''' The menu and repository item are null-checked and cleared, so later calls skip them; the
        ''' grid control is detached before the repository item is disposed, and the last tracked
        ''' editor is disposed too, so it must not be used afterwards.
        ''' </summary>
        Public Sub Dispose() Implements IDisposable.Dispose

            If LayoutMenu IsNot Nothing Then
                LayoutMenu.Dispose()
                LayoutMenu = Nothing
            End If
            If Combo IsNot Nothing Then
                RemoveHandler Combo.Enter, AddressOf Combo_Enter
                RemoveHandler Combo.Popup, AddressOf Combo_Popup
                Combo.ContextMenuStrip = Nothing
                Combo.View.GridControl = Nothing
                Combo.Dispose()
                Combo = Nothing
            End If

            LayoutManager.Dispose()
            If MainObj IsNot Nothing Then
                MainObj.Dispose()
                MainObj = Nothing
            End If
        End Sub
#End Region

    End Class
End Namespace
