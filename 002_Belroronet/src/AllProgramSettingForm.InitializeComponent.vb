Imports System.Reflection
Imports System.Text.RegularExpressions
Imports DevExpress.XtraLayout

''' <summary>
''' The form's designer pieces hold only the declarations of its controls; their own
''' InitializeComponent is not among the files. This one makes every declared control and puts
''' each editor, under a caption made from its name, on the tab that its name says it belongs to;
''' option buttons of one choice share a panel, and the admin-only and feature groups that the code
''' enables hold the editors of their part.
''' </summary>
Partial Class AllProgramSettingForm

    ' Tab caption, the group that holds the whole tab (Nothing: the tab's own layout), the names.
    Private Shared ReadOnly SettingPages As String()() = {
        New String() {"Documents", Nothing, "Doc|AshCredit|GozarAz|Complex|PersonDetail|Kharj|Project"},
        New String() {"Invoices", "InvoiceAdminOnly", "Factor|Invoi|Barcode|Tarazo|Mojoodi|Kala|Pos|Bank[12]|Person(Code|Name|AccountCode)OPT|Remain|Quantity|Customer|SndUnit|Promotion|Visitor|Gheimat|GoodSearch|Inventory|WareHouse|Fifo|Avg|LastFee|Benefit|CartTakhfif|SaveAccount|IPBox|PortBox|Pardakht|SamanKish|Ratio"},
        New String() {"Cheques", Nothing, "CheckIn|Banks|CheckOut|Ghest(In|Days)"},
        New String() {"Cash", "CashAdminOnly", "UserCash"},
        New String() {"Numbers and prices", Nothing, "FloatBox|PerBox|CurBox|SalePrice"},
        New String() {"Currency", "CurrencyMainLayout", "Currency|Rate"},
        New String() {"SMS", Nothing, "SMS|Sms|BirthDay|Internet|CustomerClub|Automatic|SenderNo|APICode|SecurityCode|MemoEdit1|CheckEdit1"},
        New String() {"Schedules", Nothing, "^Scd"},
        New String() {"Users", "ShortCutsAdminPanel", "Copy|UsersList|ListBoxControl1|UsersFrom"},
        New String() {"Program", "ProgAdminOnlyPanel", "."}}

    ' Groups inside a tab that the code enables on their own, and the names they hold.
    Private Shared ReadOnly SettingGroups As String()() = {
        New String() {"AshkhasCreditOptPNL", "AshCredit"},
        New String() {"TarazoCodeTypePNL", "TarazooUse"},
        New String() {"TarazooPNL", "Tarazo"},
        New String() {"ExteraCurrencysPNL", "^(Snd|Thd)|BaseRate[23]"}}

    ' Option buttons that make one choice.
    Private Shared ReadOnly OptionSets As String() = {
        "MiladiOPT ShamsiOPT", "TarazooUseBarcodeOPT TarazooUseSystemCodeOPT", "BarcodeAutoOpt BarcodeKalaOpt BarcodeTarazoOpt",
        "PersonCodeOPT PersonNameOPT PersonAccountCodeOPT", "DetailRemainOPT TotalRemainOPT",
        "AshCreditMandehOPT AshCreditMandehCheckiOPT AshCreditMandehCheckiAndGhestiOPT", "FifoOPT AvgOPT LastFeeOPT",
        "InternetOPT CustomerClubOPT", "SamanKishOPT AsanPardakhtOPT BehPardakhtOPT",
        "GoodSearchDefaultOpt GoodSearchBeginWithOpt GoodSearchContainsOpt"}

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        components = New System.ComponentModel.Container
        Dim Me_ As Type = GetType(AllProgramSettingForm)
        Dim Declared As New List(Of PropertyInfo)
        ' Each WithEvents field is reached through its property, so setting it joins its Handles clauses.
        For Each F As FieldInfo In Me_.GetFields(BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.DeclaredOnly)
            Dim A = F.GetCustomAttribute(Of System.Runtime.CompilerServices.AccessedThroughPropertyAttribute)()
            If A Is Nothing OrElse F.FieldType.IsAbstract OrElse F.FieldType.GetConstructor(Type.EmptyTypes) Is Nothing Then Continue For
            Dim P As PropertyInfo = Me_.GetProperty(A.PropertyName, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public)
            If P.GetValue(Me) IsNot Nothing Then Continue For
            P.SetValue(Me, Activator.CreateInstance(F.FieldType))
            If TypeOf P.GetValue(Me) Is System.ComponentModel.Component Then components.Add(P.GetValue(Me))
            Declared.Add(P)
        Next
        Declared.Sort(Function(a, b) String.CompareOrdinal(a.Name, b.Name))

        SuspendLayout()
        Text = "Program settings"
        ClientSize = New Size(760, 560)
        StartPosition = FormStartPosition.CenterScreen
        Dim Bottom As New FlowLayoutPanel With {.Dock = DockStyle.Bottom, .Height = 36, .FlowDirection = FlowDirection.RightToLeft}
        SaveBtn.Text = "Save" : CancelBtn.Text = "Cancel"
        CancelBtn.DialogResult = DialogResult.Cancel
        Bottom.Controls.AddRange(New Control() {CancelBtn, SaveBtn})
        MainTb.Dock = DockStyle.Fill
        Controls.Add(MainTb)
        Controls.Add(Bottom)

        ' The cash accounts of the users: one row a user, the account from the cash accounts list.
        GridColumn1.FieldName = "UserName" : GridColumn1.Caption = "User" : GridColumn1.Visible = True
        GridColumn1.OptionsColumn.AllowEdit = False
        GridColumn2.FieldName = "CashAcc" : GridColumn2.Caption = "Cash account" : GridColumn2.Visible = True
        GridColumn2.ColumnEdit = CashAccountsCmb
        CashAccountsCmb.DisplayMember = "Title" : CashAccountsCmb.ValueMember = "AccountSysCode"
        UserCashAccGridControl.RepositoryItems.Add(CashAccountsCmb)
        UserCashAccGrid.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {GridColumn1, GridColumn2})
        UserCashAccGridControl.MainView = UserCashAccGrid
        UserCashAccGridControl.ViewCollection.Add(UserCashAccGrid)
        OldDBGrid.MainView = DBGridView
        OldDBGrid.ViewCollection.Add(DBGridView)
        ' The lookups show a row's title and give its key, which the code saves as a number.
        For Each L As DevExpress.XtraEditors.LookUpEdit In {BanksNameCMB, PosBankCMB, Bank1InvoieCMB, Bank2InvoieCMB, CartTakhfifAccountCMB}
            L.Properties.DisplayMember = "Title" : L.Properties.ValueMember = "AccountSysCode"
        Next
        For Each L As DevExpress.XtraEditors.LookUpEdit In {ProjectCMB, FirstCurrencySignCMB, SndCurrencySignCMB, ThdCurrencySignCMB}
            L.Properties.DisplayMember = "Title" : L.Properties.ValueMember = "ID"
        Next
        WareHouseDefaultCMB.Properties.DisplayMember = "Title" : WareHouseDefaultCMB.Properties.ValueMember = "SysCode"
        CostFactorCMB.Properties.DisplayMember = "Title" : CostFactorCMB.Properties.ValueMember = "SysCode"

        Dim Tabs() As DevExpress.XtraTab.XtraTabPage = {XtraTabPage1, XtraTabPage2, XtraTabPage3, XtraTabPage4, XtraTabPage5, XtraTabPage6, XtraTabPage7, XtraTabPage8, XtraTabPage9, XtraTabPage10}
        Dim Layouts() As LayoutControl = {LayoutControl1, FactorLayoutControl, ReceiveCheckLayoutControl, CashLayoutControl, NumbersLayoutControl, LayoutControl2, SMSLayoutControl, ScaduleLayoutControl, LayoutControl3, ProgramLayoutControl}
        Dim Roots(SettingPages.Length - 1) As LayoutControlGroup
        For i As Integer = 0 To SettingPages.Length - 1
            Tabs(i).Text = SettingPages(i)(0)
            Layouts(i).Dock = DockStyle.Fill
            Tabs(i).Controls.Add(Layouts(i))
            MainTb.TabPages.Add(Tabs(i))
            Roots(i) = Layouts(i).Root
            If SettingPages(i)(1) IsNot Nothing Then
                Roots(i) = Me_.GetProperty(SettingPages(i)(1), BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(Me)
                Roots(i).GroupBordersVisible = False
                Layouts(i).Root.AddItem(Roots(i))
            End If
        Next

        Dim Placed As New HashSet(Of String)
        For Each OptionSet As String In OptionSets
            Dim Names() As String = OptionSet.Split(" "c)
            Dim Panel As New FlowLayoutPanel With {.AutoSize = True, .WrapContents = False}
            For Each Name As String In Names
                Dim Opt As Control = Me_.GetProperty(Name, BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(Me)
                Opt.Text = Caption(Name) : Opt.AutoSize = True
                Panel.Controls.Add(Opt)
                Placed.Add(Name)
            Next
            PlaceItem(Names(0), "", Panel, Roots)
        Next
        For Each P As PropertyInfo In Declared
            Dim C As Control = TryCast(P.GetValue(Me), Control)
            If C Is Nothing OrElse Placed.Contains(P.Name) OrElse TypeOf C Is LayoutControl OrElse TypeOf C Is DevExpress.XtraTab.XtraTabPage OrElse
               TypeOf C Is DevExpress.XtraTab.XtraTabControl OrElse TypeOf C Is DevExpress.XtraEditors.PanelControl OrElse TypeOf C Is Label OrElse
               C Is SaveBtn OrElse C Is CancelBtn Then Continue For
            If TypeOf C Is ButtonBase OrElse TypeOf C Is DevExpress.XtraEditors.CheckEdit Then
                C.Text = Caption(P.Name)
                PlaceItem(P.Name, "", C, Roots)
            Else
                PlaceItem(P.Name, Caption(P.Name), C, Roots)
            End If
        Next
        For Each L As LayoutControl In Layouts
            L.Root.Size = New Size(700, StackItems(L.Root, 700))
        Next
        ResumeLayout(False)
    End Sub

    ''' <summary>Puts the items of G one under another, Width wide; returns their height.</summary>
    Private Shared Function StackItems(G As LayoutGroup, Width As Integer) As Integer
        Dim Y As Integer = 0
        ' The items are read from a copy of the list. Each is placed at the left edge, full width,
        ' directly under the one before it.
        For Each Item As BaseLayoutItem In G.Items.ToList()
            ' Plain editors, such as a text box or a check edit, keep this default height of 30.
            Dim Height As Integer = 30
            If TypeOf Item Is LayoutGroup Then
                ' A nested group is stacked at the same width. It takes its children's total
                ' height, plus 30 when its border is shown. For example, a bordered group with
                ' three plain items is 90 + 30 = 120 high.
                Height = StackItems(Item, Width) + If(CType(Item, LayoutGroup).GroupBordersVisible, 30, 0)
            ElseIf TypeOf Item Is LayoutControlItem Then
                Dim C As Control = CType(Item, LayoutControlItem).Control
                If TypeOf C Is FlowLayoutPanel Then
                    ' An option-button panel takes the height it needs for its own buttons, plus
                    ' 8.
                    Height = C.GetPreferredSize(Size.Empty).Height + 8
                ElseIf TypeOf C Is DevExpress.XtraEditors.MemoEdit OrElse TypeOf C Is ListControl OrElse TypeOf C Is CheckedListBox OrElse
                       TypeOf C Is DevExpress.XtraGrid.GridControl OrElse TypeOf C Is ListBox Then
                    ' Memos, lists and grids get a fixed 140 so that several rows show.
                    Height = 140
                End If
            End If
            Item.Location = New Point(0, Y)
            Item.Size = New Size(Width, Height)
            ' Heights of 30, 140 and 30 put the items at 0, 30 and 170, and the function returns
            ' 200.
            Y += Height
        Next
        Return Y
    End Function

    Private Sub PlaceItem(Name As String, ItemText As String, C As Control, Roots() As LayoutControlGroup)
        ' The first tab whose pattern matches anywhere in the name wins, so the order of
        ' SettingPages decides ties. DocSmsTxt lands on Documents, not SMS. The last pattern, ".",
        ' takes any name that no earlier pattern matched.
        Dim Page As Integer = Array.FindIndex(SettingPages, Function(p) Regex.IsMatch(Name, p(2)))
        Dim Group As LayoutControlGroup = Roots(Page)
        ' Only the first matching group is used. That is why TarazooUse names go to
        ' TarazoCodeTypePNL rather than TarazooPNL.
        For Each G As String() In SettingGroups
            If Regex.IsMatch(Name, G(1)) Then
                Dim Sub_ As LayoutControlGroup = GetType(AllProgramSettingForm).GetProperty(G(0), BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(Me)
                ' A group with no parent has not been placed yet. It is added once, to the tab of
                ' the first name that reaches it, and later names join it there.
                If Sub_.Parent Is Nothing Then
                    ' AshkhasCreditOptPNL becomes AshkhasCreditOpt. Caption then strips Opt, which
                    ' gives "Ashkhas Credit".
                    Sub_.Text = Caption(G(0).Replace("PNL", ""))
                    Group.AddItem(Sub_)
                End If
                Group = Sub_
                Exit For
            End If
        Next
        Dim Item As LayoutControlItem = Group.AddItem(ItemText, C)
        ' An empty caption hides the item's label. Buttons, check edits and option panels carry
        ' their caption in their own text instead.
        Item.TextVisible = ItemText <> ""
    End Sub

    ''' <summary>A caption from a control's name: MaxMojoodiAlarmchk gives "Max Mojoodi Alarm".</summary>
    Private Shared Function Caption(Name As String) As String
        ' Only one suffix is removed, and only at the end. MaxMojoodiAlarmchk becomes
        ' MaxMojoodiAlarm.
        Name = Regex.Replace(Name, "(Box|BOX|Btn|BTN|Chk|CHK|chk|CMB|Cmb|OPT|Opt|Txt|TXT|txt|LBL)$", "")
        ' A space is inserted only after a lowercase letter or a digit, so runs of capitals stay
        ' together. CRMAutorizeCode gives "CRMAutorize Code".
        Return Regex.Replace(Regex.Replace(Name, "^(te|btn|txt|chk)(?=[A-Z])", ""), "(?<=[a-z0-9])(?=[A-Z])", " ")
    End Function
End Class
