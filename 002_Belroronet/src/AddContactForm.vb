' A dialog for adding, editing or viewing a single contact, chosen by FormMode. FormStartUpSetting
' reads FormMode and Contact, so both need setting before it runs. It builds the phone tree with
' one root node per phone type, fills the lookups and, in edit or read mode, loads the existing
' contact. Phone numbers live as child nodes under their type node, and the drag, edit and delete
' handlers limit changes to those children. On save, AddContact or EditContact builds a fresh
' ContactCLS from the controls and the tree children, stores it in Contact and closes with OK.
' Coordinates pass through Lat/Lng to and from the map dialog, and bounds and layout are saved on
' close.
Option Compare Text
Imports DevExpress.XtraEditors
Imports DevExpress.XtraTreeList
Imports System.data.SqlClient
Imports PelvaVel
Imports PelvaVel.myTools
Imports DevExpress.XtraEditors.DXErrorProvider
Imports DevExpress.XtraEditors.Controls
Imports System.IO
Imports DevExpress.XtraTreeList.Nodes
Imports System.ComponentModel

Friend Class AddContactForm
  ''' <summary>
  ''' Set by CalcNodeDragImageIndex while a node is dragged and read by DragDrop to reject drops
  ''' onto phone-number rows.
  ''' </summary>
  Private DragDropIsValid As Boolean = False
  ''' <summary>
  ''' Backing field for FormMode; a new form starts in AddMode.
  ''' </summary>
  Private fMode As Integer = Mode.AddMode
  ''' <summary>
  ''' Values are 0, 1 and 2; BeforeDragNode compares FormMode against the literal 2, which is
  ''' ReadMode.
  ''' </summary>
  Public Enum Mode
    AddMode
    EditMode
    ReadMode
  End Enum
  ''' <summary>
  ''' In edit and read modes this supplies the data to show and its ContactID; after a successful
  ''' save it is replaced by the contact built from the form.
  ''' </summary>
  Public Contact As New ContactCLS(0, True)
  Public Property FormMode() As Mode
    Get
      Return fMode
    End Get
    Set(ByVal value As Mode)
      fMode = value
    End Set
  End Property
  ''' <summary>
  ''' Only the province list is filled here; the city list follows from OstanCMB_EditValueChanged
  ''' once a province is chosen.
  ''' </summary>
  Private Sub FillOstanAndCity()
    OstanCMB.Properties.DataSource = ContactCLS.OstanList()
  End Sub
  Private Sub FillZone()
    ZoneCMB.Properties.DataSource = ContactCLS.ZoneList()
  End Sub

  Public Sub FormStartUpSetting()
    ' The same type list feeds both the tree's root nodes and the type combo, so their Code values
    ' match.
    Dim List() As TelTypeCLS = TelBook.TelTypesList()
    With TelsTree

      '-------------Making new TelNo Format in Tree--------------
      .BeginUnboundLoad()
      ' Nodes and columns are cleared first so a second call does not duplicate the type rows or
      ' columns.
      .Nodes.Clear()
      .Columns.Clear()
      .Columns.Add()
      .Columns(0).Caption = ""
      .Columns(0).FieldName = "Title"
      .Columns(0).VisibleIndex = 0
      .Columns(0).OptionsColumn.AllowEdit = True
      .Columns(0).OptionsColumn.AllowMove = False
      .Columns(0).OptionsColumn.AllowSort = False
      .Columns(0).OptionsColumn.ShowInCustomizationForm = False
      .Columns(0).OptionsColumn.AllowMoveToCustomizationForm = False

      .Columns.Add()
      .Columns(1).Caption = ""
      .Columns(1).FieldName = "Code"
      ' Hidden column holding the type code; FindNodeByFieldValue("Code", ...) uses it to find the
      ' parent type node for a number.
      .Columns(1).VisibleIndex = -1

      .Columns.Add()
      .Columns(2).Caption = ""
      .Columns(2).FieldName = "Name"
      .Columns(2).VisibleIndex = 1

      .OptionsView.ShowColumns = False
      .OptionsView.ShowHorzLines = False
      .OptionsView.ShowVertLines = False
      .OptionsView.EnableAppearanceEvenRow = False
      .OptionsView.EnableAppearanceOddRow = False
      .OptionsMenu.EnableColumnMenu = False
      .OptionsMenu.EnableFooterMenu = False

      .OptionsBehavior.DragNodes = True
      .OptionsBehavior.Editable = True
      .OptionsBehavior.ImmediateEditor = False
      .OptionsBehavior.CanCloneNodesOnDrop = False
      .OptionsBehavior.AutoChangeParent = True

      ' ParentNode stays Nothing, so every phone type becomes a root node at level 0; image 3
      ' marks types, image 2 marks numbers.
      Dim ParentNode As TreeListNode = Nothing
      For Each Type As TelTypeCLS In List
        Dim nod As TreeListNode = .AppendNode(New System.Object() {Type.Type, Type.Code, ""}, ParentNode)
        nod.ImageIndex = 3
        nod.SelectImageIndex = 3
      Next
      .EndUnboundLoad()
      '--------Fill TelKind ComboBox ------------------------------------

      TelTypeCMB.Properties.Columns.AddRange(New LookUpColumnInfo() {New DevExpress.XtraEditors.Controls.LookUpColumnInfo("Type", "انتخاب نوع", 52, DevExpress.Utils.FormatType.None, "", True, DevExpress.Utils.HorzAlignment.Near), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("Code", "Code", 24, DevExpress.Utils.FormatType.Numeric, "", False, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None)})
      TelTypeCMB.Properties.DataSource = List
      TelTypeCMB.Properties.DisplayMember = "Type"
      TelTypeCMB.Properties.ValueMember = "Code"
      TelTypeCMB.Properties.NullText = My.Resources.Resources.SelectKind


    End With
    ' Edit and read modes fill the lookups before LoadEditingContactData, so the loaded province
    ' and zone values can match items in the data sources.
    If FormMode = Mode.EditMode Then

      FillOstanAndCity()
      FillZone()

      LoadEditingContactData()

      Me.Text = My.Resources.Resources.AddContactForm_EditModeCaption
      AddBtn.Text = My.Resources.Resources.AddBtn_Edit
    ElseIf FormMode = Mode.AddMode Then

      FillOstanAndCity()
      FillZone()

      Me.Text = My.Resources.Resources.AddContactForm_AddModeCaption
      AddBtn.Text = My.Resources.Resources.AddBtn_Add
    ElseIf FormMode = Mode.ReadMode Then

      FillOstanAndCity()
      FillZone()

      LoadEditingContactData()

      Me.Text = My.Resources.Resources.AddContactForm_ReadModeCaption
      AddBtn.Visible = False
      AddTelBtn.Visible = False
      DeleteTelBTN.Visible = False
      ' Read mode also hides the save and phone buttons; BeforeDragNode and the Delete key handler
      ' check the mode separately.
      Me.TelsTree.OptionsBehavior.Editable = False
      Me.NameBox.Properties.ReadOnly = True
      Me.AddressBox.Properties.ReadOnly = True
      Me.CommentBox.Properties.ReadOnly = True
      Me.AccessBox.Properties.ReadOnly = True

    End If
    ' The map button is enabled only when the license lock grants the map feature.
    MapBTN.Enabled = AppVar.LockInfo.CheckFeature(LockCls.Feature.Map)
  End Sub

  ''' <summary>
  ''' Loads the contact's stored picture through a stored procedure inside a transaction. A null
  ''' result clears the picture box. Any error rolls the transaction back and is rethrown, and the
  ''' command is disposed either way.
  ''' </summary>
  Private Sub GetImage(ID As Integer)
    Dim Command As New MySqlServer.CustomCommand("STPGetContactImage", Nothing, CommandType.StoredProcedure, Nothing, False, False, 0)
    Command.BeginTrans()
    Try
      Command.Parameters("ContactID", ID)
      Dim imageBytes As Byte() = CType(Command.ExecuteScalar(), Byte())
      If imageBytes Is Nothing Then
        PictureBox.Image = Nothing
      Else
        Dim ms As MemoryStream = New MemoryStream
        Dim mbuffer As Byte() = ms.GetBuffer
        ms.Write(imageBytes, 0, imageBytes.Length)
        ms.Position = 0
        Dim myBmp As Bitmap = New Bitmap(ms)
        PictureBox.Image = myBmp
      End If
    Catch ex As Exception
      Command.RollBack("")
      Throw ex
    Finally
      Command.Dispose()
    End Try
  End Sub

  ''' <summary>
  ''' Copies the Contact fields into the controls. An owner ID above zero selects the second access
  ''' option (owned by a user), otherwise the first. Lat/Lng are taken over so the map dialog and
  ''' save keep the stored position.
  ''' </summary>
  Private Sub LoadEditingContactData()
    With Me.Contact
      NameBox.Text = .Name
      AddressBox.Text = .Address
      ' Province and zone are set only when nonzero, so a zero leaves the combo at its current
      ' value, whereas a zero city is written as DBNull to clear it.
      If .Ostan <> 0 Then
        OstanCMB.EditValue = IIf(.Ostan = 0, DBNull.Value, .Ostan)
      End If
      If .Zone <> 0 Then
        ZoneCMB.EditValue = IIf(.Zone = 0, DBNull.Value, .Zone)
      End If
      CityCMB.EditValue = IIf(.City = 0, DBNull.Value, .City)
      CommentBox.Text = .Comment
      If .OwnerUserID > 0 Then
        AccessBox.SelectedIndex = 1
      Else
        AccessBox.SelectedIndex = 0
      End If
      CompanyBox.Text = .Company
      TelegramIDBox.Text = .TelegramID
      TelegramMobileBox.Text = .TelegramMobile
      GetImage(.ContactID)
      Lat = .Latitude
      Lng = .Longitude

      If .NoItems Is Nothing Then Return
      ' Each stored number is appended under the root whose hidden Code equals its KindCode, e.g.
      ' KindCode 2 goes under the type row with Code 2.
      For Each No As TelNosCLS In .NoItems
        '-----Detect Parrent Node---------
        Dim KindCode As Integer = No.KindCode
        Dim ParentNode As TreeListNode = TelsTree.FindNodeByFieldValue("Code", KindCode)
        Dim nod As TreeListNode = TelsTree.AppendNode(New System.Object() {No.Title, KindCode, No.Item}, ParentNode)
        nod.ImageIndex = 2
        nod.SelectImageIndex = 2
      Next

    End With
  End Sub

  ''' <summary>
  ''' Adds the typed number under the type selected in TelTypeCMB; a blank number is ignored. The
  ''' tree is expanded so the new row shows, and focus returns to the type combo for the next entry.
  ''' </summary>
  Private Sub AddTelBtn_Click(sender As Object, e As EventArgs) Handles AddTelBtn.Click
    If TelNoBox.Text.Trim = String.Empty Then Return
    Dim KindCode As Integer = TelTypeCMB.GetColumnValue("Code")
    Dim ParentNode As TreeListNode = TelsTree.FindNodeByFieldValue("Code", KindCode)
    Dim nod As TreeListNode = TelsTree.AppendNode(New System.Object() {TitleBox.Text.Trim, KindCode, TelNoBox.Text.Trim}, ParentNode)
    nod.ImageIndex = 2
    nod.SelectImageIndex = 2
    nod.TreeList.ExpandAll()
    TelTypeCMB.Focus()
  End Sub

  Private Sub TelsTree_BeforeDragNode(sender As Object, e As BeforeDragNodeEventArgs) Handles TelsTree.BeforeDragNode
    ' Root type rows can never be dragged, and nothing can be dragged in read mode.
    If e.Node.Level = 0 Or Me.FormMode = 2 Then e.CanDrag = False
  End Sub

  ''' <summary>
  ''' e.Node is the node under the cursor; a drop counts as valid only over a level-0 type row, so
  ''' numbers can be moved between types but not nested under other numbers.
  ''' </summary>
  Private Sub TelsTree_CalcNodeDragImageIndex(sender As Object, e As CalcNodeDragImageIndexEventArgs) Handles TelsTree.CalcNodeDragImageIndex
    ' When dragging the child node
    If e.Node.Level = 0 Then
      DragDropIsValid = True
    Else
      DragDropIsValid = False
    End If
  End Sub

  Private Sub TelsTree_DragDrop(sender As Object, e As DragEventArgs) Handles TelsTree.DragDrop
    If Not DragDropIsValid Then
      e.Effect = DragDropEffects.None
    End If
  End Sub

  ''' <summary>
  ''' Type rows are headings, so their text cannot be edited; only number rows open an editor.
  ''' </summary>
  Private Sub TelsTree_ShowingEditor(sender As Object, e As CancelEventArgs) Handles TelsTree.ShowingEditor
    If TelsTree.FocusedNode.Level = 0 Then
      e.Cancel = True
    End If
  End Sub

  Private Sub DeleteTelBTN_Click(sender As Object, e As EventArgs) Handles DeleteTelBTN.Click
    Try
      DeleteNode()
    Catch ex As Exception
      XtraMessageBox.Show(ex.ToString, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
    End Try
  End Sub

  ''' <summary>
  ''' A name is required. Save runs only in add or edit mode; on any exception the error is shown
  ''' and the form stays open with its data intact.
  ''' </summary>
  Private Sub AddBtn_Click(sender As Object, e As EventArgs) Handles AddBtn.Click
    If Me.NameBox.Text.Trim = String.Empty Then
      MyMsgBox(My.Resources.Resources.ErrNamvaredNashodeh, MsgBoxStyle.Exclamation, "", Nothing, "")
      Exit Sub
    End If
    Try
      If fMode = Mode.AddMode Then
        Contact = AddContact()
      ElseIf fMode = Mode.EditMode Then
        Contact = EditContact()
      End If
      Me.DialogResult = Windows.Forms.DialogResult.OK
      Me.Close()
    Catch ex As Exception
      MyErrorMsgBox(ex.ToString, Nothing, "")
    End Try
  End Sub

  Private Sub TelsTree_KeyUp(sender As Object, e As KeyEventArgs) Handles TelsTree.KeyUp
    If e.KeyData = Keys.Delete And FormMode <> Mode.ReadMode Then
      DeleteNode()
    End If
  End Sub

  ''' <summary>
  ''' Builds a new contact (ID 0) from the controls. NullFilter turns an empty combo value into 0,
  ''' matching how LoadEditingContactData treats 0 as no selection.
  ''' </summary>
  Private Function AddContact() As ContactCLS
    Cursor.Current = Cursors.WaitCursor

    Dim C As New ContactCLS(0, True)

    With C
      .Name = Me.NameBox.Text.Trim()
      .Ostan = CInt(DataTools.NullFilter(OstanCMB.EditValue, 0))
      .City = CInt(DataTools.NullFilter(CityCMB.EditValue, 0))
      .Zone = CInt(DataTools.NullFilter(ZoneCMB.EditValue, 0))
      .Address = Me.AddressBox.Text.Trim()
      .Comment = CommentBox.Text.Trim
      .Company = Me.CompanyBox.Text.Trim
      .TelegramID = TelegramIDBox.Text.Trim
      .TelegramMobile = TelegramMobileBox.Text.Trim
      .Image = Image()
      .Longitude = Lng
      .Latitude = Lat

      ' Choosing the second access option makes the current user the owner; the first stores owner
      ' 0.
      If AccessBox.SelectedIndex > 0 Then
        .OwnerUserID = AppVar.CurrentUser.UID
      Else
        .OwnerUserID = 0
      End If

      ' Only level-2 rows are collected, and the array grows by one per number. For example, two
      ' types with two and one numbers give an array of three. With no numbers at all, NoItems
      ' stays Nothing.
      Dim n As Integer = 0
      Dim NoArray() As TelNosCLS = Nothing

      For Each Level1 As TreeListNode In TelsTree.Nodes
        For Each level2 As TreeListNode In Level1.Nodes
          ReDim Preserve NoArray(n)
          Dim No As New TelNosCLS
          No.Item = CStr(level2("Name"))
          No.Title = CStr(level2("Title"))
          No.KindCode = CInt(level2("Code"))
          NoArray(n) = No
          n = n + 1
        Next
      Next
      .NoItems = NoArray
    End With
    Return C
  End Function

  ''' <summary>
  ''' Same as AddContact, but the new object keeps the edited contact's ContactID so the save
  ''' targets the existing record.
  ''' </summary>
  Private Function EditContact() As ContactCLS
    Cursor.Current = Cursors.WaitCursor

    Dim C As New ContactCLS(Me.Contact.ContactID, False)

    With C
      .Name = Me.NameBox.Text.Trim()
      .Address = Me.AddressBox.Text.Trim()
      .Ostan = CInt(DataTools.NullFilter(OstanCMB.EditValue, 0))
      .City = CInt(DataTools.NullFilter(CityCMB.EditValue, 0))
      .Zone = CInt(DataTools.NullFilter(ZoneCMB.EditValue, 0))
      .Comment = CommentBox.Text.Trim
      .Company = Me.CompanyBox.Text.Trim
      .TelegramID = TelegramIDBox.Text.Trim
      .TelegramMobile = TelegramMobileBox.Text.Trim
      .Image = Image()
      .Latitude = Lat
      .Longitude = Lng
      If AccessBox.SelectedIndex > 0 Then
        .OwnerUserID = AppVar.CurrentUser.UID
      Else
        .OwnerUserID = 0
      End If

      Dim n As Integer = 0
      Dim NoArray() As TelNosCLS = Nothing

      .NoItems = Nothing

      For Each Level1 As TreeListNode In TelsTree.Nodes
        For Each level2 As TreeListNode In Level1.Nodes
          ReDim Preserve NoArray(n)
          Dim No As New TelNosCLS
          No.Item = CStr(level2("Name"))
          No.Title = CStr(level2("Title"))
          No.KindCode = CInt(level2("Code"))
          NoArray(n) = No
          n = n + 1
        Next
      Next
      .NoItems = NoArray
    End With
    Return C
  End Function

  ''' <summary>
  ''' Re-encodes the shown picture in its original format into bytes for saving; returns Nothing
  ''' when there is no picture.
  ''' </summary>
  Function Image() As Byte()
    If Me.PictureBox.Image IsNot Nothing Then
      Dim m As New IO.MemoryStream
      PictureBox.Image.Save(m, PictureBox.Image.RawFormat)
      Dim pic() As Byte = m.ToArray
      Return pic
    End If
    Return Nothing
  End Function

  ''' <summary>
  ''' Only number rows (level 1) can be removed, and only after confirmation; the dialog's default
  ''' button is No.
  ''' </summary>
  Private Sub DeleteNode()
    With TelsTree
      If .FocusedNode.Level.Equals(1) Then
        If XtraMessageBox.Show(My.Resources.Resources.DeleteMSG, Me.Text, MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = DialogResult.Yes Then
          .Nodes.Remove(.FocusedNode)
        End If
      End If
    End With
  End Sub

  Private Sub CancelBtn_Click(sender As Object, e As EventArgs) Handles CancelBtn.Click
    Me.DialogResult = Windows.Forms.DialogResult.Cancel
    Me.Close()
  End Sub

  Private Sub TelNoBox_Enter(sender As Object, e As EventArgs) Handles TelNoBox.Enter
    TelNoBox.SelectAll()
  End Sub

  ''' <summary>
  ''' Shift+Enter anywhere on the form acts like pressing the save button.
  ''' </summary>
  Private Sub Form_KeyPress(sender As Object, e As KeyPressEventArgs) Handles MyBase.KeyPress
    If Asc(e.KeyChar) = 13 And My.Computer.Keyboard.ShiftKeyDown Then
      Me.InvokeOnClick(AddBtn, New EventArgs)
    End If
  End Sub

  ''' <summary>
  ''' Restores saved bounds and layout and preselects the first phone type so AddTelBtn always has a
  ''' kind code.
  ''' </summary>
  Private Sub AddContactForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
    Dim FormName As String = Me.Name
    SetFormBounds(Me, FormName)

    TelTypeCMB.ItemIndex = 0
    TelsTree.ExpandAll()
    RestoreFormLayoutFromDataBase(ContactLayout, Me.Name)

  End Sub

  ''' <summary>
  ''' Each province change reloads the city list for that province and records its ID in OstanID.
  ''' </summary>
  Private Sub OstanCMB_EditValueChanged(sender As Object, e As EventArgs) Handles OstanCMB.EditValueChanged
    OstanID = Convert.ToInt32(OstanCMB.EditValue)
    CityCMB.Properties.DataSource = ContactCLS.CityList(OstanID)
  End Sub

  ''' <summary>
  ''' Delete clears the province or city combo; sender is used late-bound, so the handler serves
  ''' both controls.
  ''' </summary>
  Private Sub OstanCMB_KeyUp(sender As Object, e As KeyEventArgs) Handles OstanCMB.KeyUp, CityCMB.KeyUp
    If e.KeyCode = Keys.Delete Then
      sender.EditValue = Nothing
    End If
  End Sub
  Private Sub ZoneCMB_KeyUp(sender As Object, e As KeyEventArgs) Handles ZoneCMB.KeyUp
    If e.KeyCode = Keys.Delete Then
      sender.EditValue = Nothing
    End If
  End Sub

  ''' <summary>
  ''' Closes the dialog with Cancel, the same as CancelBtn.
  ''' </summary>
  Private Sub BarButtonItem5_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs)
    Me.DialogResult = Windows.Forms.DialogResult.Cancel
    Me.Close()
  End Sub
  Public OstanID As Integer
  ''' <summary>
  ''' Coordinates carried between the loaded contact, the map dialog and the saved contact.
  ''' </summary>
  Public Lng As Double
  Public Lat As Double

  Private Sub AddContactForm_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
    Dim FormName As String = Me.Name
    ' Bounds are saved only in the normal window state, so a maximized or minimized size does not
    ' overwrite the stored one.
    If Me.WindowState = FormWindowState.Normal Then
      MySetting.SqlSaveSetting("Interface." & FormName & "Bound", MySetting.ConvertBoundToSrting(Me.Bounds), MySetting.SettingType.General)
    End If

    AddFormLayoutToDataBase(ContactLayout, Me.Name)
  End Sub

  ''' <summary>
  ''' Opens the map at the current coordinates; they are copied back only when the map dialog
  ''' returns OK.
  ''' </summary>
  Private Sub MapBTN_Click(sender As Object, e As EventArgs) Handles MapBTN.Click
    Dim MapForm As New ContactLocationForm
    MapForm.Longitude = Lng
    MapForm.Latitude = Lat
    MapForm.ShowDialog()
    If MapForm.DialogResult = Windows.Forms.DialogResult.OK Then
      Lat = MapForm.Latitude
      Lng = MapForm.Longitude
    End If
    MapForm.Dispose()
  End Sub

End Class
