' Shows a stored grid report as an MDI child window and lets the user export its rows into an
' Access database file. CustomShow is the entry point: it reuses an open window for the same
' report Id or builds a new one, loads its layout and data through GridLayoutManagerCTRL1, then
' restores the saved window bounds. The parameter values given to CustomShow are kept in
' DefaultParameterVals and passed on to every data command. Each time the grid gets a new
' DataTable, the form looks for known key columns and wires only the matching context-menu
' lookups. Option Compare Text makes every = and <> string test in this file ignore case.
Option Compare Text
Imports PelvaVel
Imports PelvaVel.MyObjects
Imports System.Reflection
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Menu
Imports DevExpress.Utils.Menu
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid

Public Class MaliatReportForm

    Public ChildFormProperties As New FormTools.ChildFormProperties(Me, FormTools.FormTypeEnum.MdiSizeable, Nothing)

    ''' <summary>
    ''' Builds or reuses the report window for GIM, passing ParVal through as the query parameters.
    ''' </summary>
    Public Shared Sub CustomShow(ByVal GIM As GridInfosManager.GridInfosCLS, Optional ByVal ParVal() As Object = Nothing)
        Dim MyNewForm As New MaliatReportForm
        ' Reports with no stored procedure that are marked for print output go straight to a print
        ' preview on a standalone layout control, so no window is shown.
        If GIM.STPName = "" And GIM.PrintOutPut = True Then
            Dim GL = New GridLayoutManagerCTRL
            MyNewForm.DefaultParameterVals = ParVal
            GL.GridInfoObject = GIM
            GL.ShowPreviewDialog(True)
            Exit Sub
        End If
        Try
            'Check opened forms 
            Try
                Dim CF = CType(AppVar.MainMIDIForm.ActiveMdiChild, MaliatReportForm)
                If Not CF.GridLayoutManagerCTRL1.GridInfoObject.Id = GIM.Id Then Throw New Exception
                ' The active child already shows this report, so the unused new instance is
                ' discarded.
                MyNewForm.Close()
                Exit Sub
            Catch ex As Exception
                Dim cols = GDI.FindForm(My.Application.OpenForms, MyNewForm, True)
                For Each F As MaliatReportForm In cols
                    If F.GridLayoutManagerCTRL1.GridInfoObject.Id = GIM.Id Then
                        F.WindowState = FormWindowState.Normal
                        F.Show()
                        F.Focus()
                        MyNewForm.Close()
                        Exit Sub
                    End If
                Next
            End Try
            ' The parameters and GridInfoObject must be set before the layout and data are
            ' restored, so they are in place if loading raises DataSourceChange, and because
            ' LoadFormSetting builds its key from GridInfoObject.Id.
            MyNewForm.DefaultParameterVals = ParVal
            MyNewForm.GridLayoutManagerCTRL1.GridInfoObject = GIM
            MyNewForm.Text = GIM.DisplayName
            MyNewForm.GridLayoutManagerCTRL1.RestoreDefaultLayout()
            MyNewForm.GridLayoutManagerCTRL1.RestoreDataSource()
            PublicTools.CustomizeGridApearence(MyNewForm.GridControl1)
            ' MdiParent is set before Show so the window opens inside the main MDI form; bounds
            ' are applied only after it is shown.
            MyNewForm.MdiParent = AppVar.MainMIDIForm
            MyNewForm.Show()
            MyNewForm.LoadFormSetting()
            GridLayoutManagerCTRL.FocusFirstCol(MyNewForm.GridView1)
            MyNewForm.Focus()
        Catch ex As MyObjects.UserCanceledException

            MyNewForm.Dispose()
        Catch ex As Exception
            MyNewForm.Dispose()
            MyMsg.MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod, ""))
        End Try
    End Sub
    ''' <summary>
    ''' Applies saved bounds under a key made of the form name followed by the report Id; any error
    ''' is ignored so the window still opens.
    ''' </summary>
    Private Sub LoadFormSetting()
        Try
            Dim KeySuffix = Me.Name & GridLayoutManagerCTRL1.GridInfoObject.Id
            PublicTools.SetFormBounds(Me, KeySuffix)

        Catch ex As Exception

        End Try
    End Sub
    Private Sub SaveFormSetting()
        Try
            Dim KeySuffix = Me.Name & GridLayoutManagerCTRL1.GridInfoObject.Id
            ' Bounds are saved only in Normal state, so maximized or minimized sizes are never
            ' stored. With Name "MaliatReportForm" and Id 12 the key is
            ' "Interface.MaliatReportForm12Bound".
            If Me.WindowState = FormWindowState.Normal Then MySetting.SqlSaveSetting("Interface." & KeySuffix & "Bound", MySetting.ConvertBoundToSrting(Bounds), MySetting.SettingType.UserSetting)

        Catch ex As Exception

        End Try
    End Sub

    Private Sub FactorForm_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        If ProgramSetting.Program.SaveFormOnExit Then Me.SaveFormSetting()
    End Sub

    ''' <summary>
    ''' Each data command gets the parameter values passed to CustomShow; without them the command
    ''' is left untouched and Cancel is never set.
    ''' </summary>
    Private Sub GridLayoutManagerCTRL1_DataSourceChange(ByVal Cmd As PelvaVel.MySqlServer.CustomCommand, ByRef Cancel As Boolean) Handles GridLayoutManagerCTRL1.DataSourceChange
        If Me.DefaultParameterVals IsNot Nothing Then Cmd.Parameters(Me.DefaultParameterVals)
    End Sub

    Private Sub GridLayoutManagerCTRL1_OutputParameterChanged(ByVal ParamName As String, ByVal Value As Object) Handles GridLayoutManagerCTRL1.OutputParameterChanged
        ' Only the "formcaption" output parameter is used: with DisplayName "Sales" and Value "Q1"
        ' the caption becomes "Sales  -  Q1". Other parameters are ignored.
        If LCase(ParamName) = "formcaption" Then
            Me.Text = GridLayoutManagerCTRL1.GridInfoObject.DisplayName & "  -  " & Value
        End If
    End Sub

    Private Sub MaliatReportForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        FLxContext.Grid = GridControl1
    End Sub
    ''' <summary>
    ''' Parameter values from CustomShow, passed to each data command; Nothing means none.
    ''' </summary>
    Dim DefaultParameterVals() As Object
#Region "Flexible Context Menu"
    ''' <summary>
    ''' Context menu for the grid; its code lookups are attached by hand in
    ''' GridControl1_DataSourceChanged rather than through Handles.
    ''' </summary>
    Dim WithEvents FLxContext As New FlexibleDetailContextMenu
    Private Sub FLxContext_GetDetailCode(ByRef Code As Integer)
        ' This lookup has no error trap, unlike the other three, so a value that cannot convert to
        ' Integer (for example DBNull) raises to the caller.
        Code = GridView1.GetFocusedRowCellValue(DetailCodeFieldName)

    End Sub

    Private Sub FLxContext_GetDocumentCode(ByRef Code As Integer)
        ' If the focused cell cannot be read or converted, the assignment is skipped and Code
        ' keeps the caller's value; the same holds for the two lookups below.
        On Error Resume Next
        Code = GridView1.GetFocusedRowCellValue(DocCodeFieldName)

    End Sub

    Private Sub FLxContext_GetAccountCode(ByRef Code As Integer)
        On Error Resume Next
        Code = GridView1.GetFocusedRowCellValue(AccountCodeFieldName)
    End Sub
    Private Sub FLxContext_GetFactorCode(ByRef Code As Integer)
        On Error Resume Next
        Code = GridView1.GetFocusedRowCellValue(InvoiceSerialFieldName)

    End Sub
    ''' <summary>
    ''' Grid column names found in the current DataTable; a non-empty value is what makes the
    ''' matching lookup get attached.
    ''' </summary>
    Dim DetailCodeFieldName As String = ""
    Dim DocCodeFieldName As String = ""
    Dim InvoiceSerialFieldName As String = ""
    Dim AccountCodeFieldName As String = ""
    Private Sub GridControl1_DataSourceChanged(sender As Object, e As EventArgs) Handles GridControl1.DataSourceChanged
        Try
            ' Removing every lookup first keeps repeated data-source changes from stacking
            ' duplicate subscriptions, and a missing table leaves none attached.
            RemoveHandler FLxContext.GetDetailCode, AddressOf FLxContext_GetDetailCode
            RemoveHandler FLxContext.GetFactorCode, AddressOf FLxContext_GetFactorCode
            RemoveHandler FLxContext.GetDocumentCode, AddressOf FLxContext_GetDocumentCode
            RemoveHandler FLxContext.GetAccountCode, AddressOf FLxContext_GetAccountCode

            Dim DT As DataTable = GridControl1.DataSource
            If DT Is Nothing Then Exit Sub
            ' DataTable column lookup can match regardless of case, so ColumnName stores the
            ' table's exact spelling for the grid reads. Later checks override earlier ones:
            ' InvoiceSerial beats invoiceserialno, and AccountSysCode beats FK_AccountSysCode,
            ' which beats accountcode.
            If DT.Columns("detailcode") IsNot Nothing Then DetailCodeFieldName = DT.Columns("detailcode").ColumnName
            If DT.Columns("documentcode") IsNot Nothing Then DocCodeFieldName = DT.Columns("documentcode").ColumnName
            If DT.Columns("invoiceserialno") IsNot Nothing Then InvoiceSerialFieldName = DT.Columns("invoiceserialno").ColumnName 'Added Because of custom Factor
            If DT.Columns("InvoiceSerial") IsNot Nothing Then InvoiceSerialFieldName = DT.Columns("InvoiceSerial").ColumnName 'Added Because of custom Factor
            'New added for document---------
            If DT.Columns("accountcode") IsNot Nothing Then AccountCodeFieldName = DT.Columns("accountcode").ColumnName
            If DT.Columns("FK_AccountSysCode") IsNot Nothing Then AccountCodeFieldName = DT.Columns("FK_AccountSysCode").ColumnName
            If DT.Columns("AccountSysCode") IsNot Nothing Then AccountCodeFieldName = DT.Columns("AccountSysCode").ColumnName

            If DetailCodeFieldName <> "" Then AddHandler FLxContext.GetDetailCode, AddressOf FLxContext_GetDetailCode
            If InvoiceSerialFieldName <> "" Then AddHandler FLxContext.GetFactorCode, AddressOf FLxContext_GetFactorCode
            If DocCodeFieldName <> "" Then AddHandler FLxContext.GetDocumentCode, AddressOf FLxContext_GetDocumentCode
            If AccountCodeFieldName <> "" Then AddHandler FLxContext.GetAccountCode, AddressOf FLxContext_GetAccountCode
        Catch ex As Exception
        End Try
    End Sub
#End Region
    Private Sub معکوسکردنانتخابهاToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles معکوسکردنانتخابهاToolStripMenuItem.Click
        ' RowCount covers only rows the view currently shows, so filtered-out rows keep their
        ' selection.
        For i = 0 To Me.GridView1.RowCount - 1
            Me.GridView1.InvertRowSelection(i)
        Next
    End Sub

    Private Sub حذفموقتانتخابهاToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles حذفموقتانتخابهاToolStripMenuItem.Click
        ' Removes the selected rows from the grid's bound data.
        Me.GridView1.DeleteSelectedRows()
    End Sub

    Private Sub کپیدرحافظهToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles کپیدرحافظهToolStripMenuItem.Click
        Me.GridView1.CopyToClipboard()

    End Sub

    Private Sub انتخابفایلاکسسToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles انتخابفایلاکسسToolStripMenuItem.Click

        ' The chosen path is kept only in Label1.Text, which the export handler reads as its
        ' target file.
        OpenFileDialog1.Filter = "Text files(*.mdb)|*.mdb"
        If OpenFileDialog1.ShowDialog() = DialogResult.OK Then
            Label1.Text = OpenFileDialog1.FileName
        End If

    End Sub

    ''' <summary>
    ''' Writes each visible grid row into the chosen Access file through the Jet OLE DB provider.
    ''' </summary>
    Private Sub ساختفایلاکسسToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ساختفایلاکسسToolStripMenuItem.Click

        Try

            ' Stops with a message if no file has been chosen, before any connection is made.
            If Me.Label1.Text = vbNullString Then
                MessageBox.Show("لطفا مسیر فایل اکسس را انتخاب نمایید")
                Exit Sub
            End If
            Dim str As String = Me.Label1.Text
            Using cn_Acc As New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & str)

            For i = 0 To GridView1.RowCount - 1
                ' Rows with Type 1 or 3 go to Foroush_Detail; any other Type, including DBNull,
                ' goes to Kharid_Detail.
                If Not IsDBNull(GridView1.GetRowCellValue(i, "Type")) AndAlso (GridView1.GetRowCellValue(i, "Type") = 1 OrElse GridView1.GetRowCellValue(i, "Type") = 3) Then
                    ' OLE DB binds parameters by position, not by name, so the AddWithValue calls
                    ' must stay in the same order as the VALUES placeholders; the grid's Tajmiee
                    ' value lands in the Sarjam column.
                    Using cmd1 As New OleDb.OleDbCommand("INSERT INTO Foroush_Detail(KalaKhadamatName,KalaCode,BargashtType,Price,MaliatArzeshAfzoodeh,AvarezArzeshAfzoodeh,HCKharidarTypeCode,KharidarPostCode,KharidarTell,KharidarAddress,KharidarName,KharidarLastNameSherkatName,KharidarEconomicNO,KharidarNationalCode,HCKharidarType1Code,StateCode,CityCode,Sarjam)Values(@KalaKhadamatName,@KalaCode,@BargashtType,@Price,@MaliatArzeshAfzoodeh,@AvarezArzeshAfzoodeh,@HCKharidarTypeCode,@KharidarPostCode,@KharidarTell,@KharidarAddress,@KharidarName,@KharidarLastNameSherkatName,@KharidarEconomicNO,@KharidarNationalCode,@HCKharidarType1Code,@StateCode,@CityCode,@Tajmiee)", cn_Acc)
                    cmd1.Parameters.AddWithValue("KalaKhadamatName", GridView1.GetRowCellValue(i, "KalaKhadamatName"))
                    cmd1.Parameters.AddWithValue("KalaCode", GridView1.GetRowCellValue(i, "KalaCode"))
                    cmd1.Parameters.AddWithValue("BargashtType", GridView1.GetRowCellValue(i, "BargashtType"))
                    cmd1.Parameters.AddWithValue("Price", GridView1.GetRowCellValue(i, "Price"))
                    cmd1.Parameters.AddWithValue("MaliatArzeshAfzoodeh", GridView1.GetRowCellValue(i, "MaliatArzeshAfzoodeh"))
                    cmd1.Parameters.AddWithValue("AvarezArzeshAfzoodeh", GridView1.GetRowCellValue(i, "AvarezArzeshAfzoodeh"))
                    cmd1.Parameters.AddWithValue("HCKharidarTypeCode", GridView1.GetRowCellValue(i, "HCKharidarTypeCode"))
                    cmd1.Parameters.AddWithValue("KharidarPostCode", GridView1.GetRowCellValue(i, "KharidarPostCode"))
                    cmd1.Parameters.AddWithValue("KharidarTell", GridView1.GetRowCellValue(i, "KharidarTell"))
                    cmd1.Parameters.AddWithValue("KharidarAddress", GridView1.GetRowCellValue(i, "KharidarAddress"))
                    cmd1.Parameters.AddWithValue("KharidarName", GridView1.GetRowCellValue(i, "KharidarName"))
                    cmd1.Parameters.AddWithValue("KharidarLastNameSherkatName", GridView1.GetRowCellValue(i, "KharidarLastNameSherkatName"))
                    cmd1.Parameters.AddWithValue("KharidarEconomicNO", GridView1.GetRowCellValue(i, "KharidarEconomicNO"))
                    cmd1.Parameters.AddWithValue("KharidarNationalCode", GridView1.GetRowCellValue(i, "KharidarNationalCode"))
                    cmd1.Parameters.AddWithValue("HCKharidarType1Code", GridView1.GetRowCellValue(i, "HCKharidarType1Code"))
                    cmd1.Parameters.AddWithValue("StateCode", GridView1.GetRowCellValue(i, "StateCode"))
                    cmd1.Parameters.AddWithValue("CityCode", GridView1.GetRowCellValue(i, "CityCode"))
                    cmd1.Parameters.AddWithValue("Tajmiee", GridView1.GetRowCellValue(i, "Tajmiee"))


                    ' The connection is opened and closed around each single insert, with no
                    ' transaction, so a failure partway leaves earlier rows already written.
                    cn_Acc.Open()
                    cmd1.ExecuteNonQuery()
                    cn_Acc.Close()
                    End Using
                Else
                    Using cmd1 As New OleDb.OleDbCommand("INSERT INTO Kharid_Detail(KalaKhadamatName,KalaCode,BargashtType,Price,MaliatArzeshAfzoodeh,AvarezArzeshAfzoodeh,HCForoushandeTypeCode,ForoushandePostCode,ForoushandeTell,ForoushandeAddress,ForoushandeName,ForoushandeLastNameSherkatName,ForoushandeEconomicNO,ForoushandeNationalCode,HCForoushandeType1Code,StateCode,CityCode,Sarjam)Values(@KalaKhadamatName,@KalaCode,@BargashtType,@Price,@MaliatArzeshAfzoodeh,@AvarezArzeshAfzoodeh,@HCForoushandeTypeCode,@ForoushandePostCode,@ForoushandeTell,@ForoushandeAddress,@ForoushandeName,@ForoushandeLastNameSherkatName,@ForoushandeEconomicNO,@ForoushandeNationalCode,@HCForoushandeType1Code,@StateCode,@CityCode,@Tajmiee)", cn_Acc)
                    cmd1.Parameters.AddWithValue("KalaKhadamatName", GridView1.GetRowCellValue(i, "KalaKhadamatName"))
                    cmd1.Parameters.AddWithValue("KalaCode", GridView1.GetRowCellValue(i, "KalaCode"))
                    cmd1.Parameters.AddWithValue("BargashtType", GridView1.GetRowCellValue(i, "BargashtType"))
                    cmd1.Parameters.AddWithValue("Price", GridView1.GetRowCellValue(i, "Price"))
                    cmd1.Parameters.AddWithValue("MaliatArzeshAfzoodeh", GridView1.GetRowCellValue(i, "MaliatArzeshAfzoodeh"))
                    cmd1.Parameters.AddWithValue("AvarezArzeshAfzoodeh", GridView1.GetRowCellValue(i, "AvarezArzeshAfzoodeh"))
                    ' The same grid columns named Kharidar* feed the Foroushande* columns of the
                    ' Kharid_Detail table.
                    cmd1.Parameters.AddWithValue("HCForoushandeTypeCode", GridView1.GetRowCellValue(i, "HCKharidarTypeCode"))
                    cmd1.Parameters.AddWithValue("ForoushandePostCode", GridView1.GetRowCellValue(i, "KharidarPostCode"))
                    cmd1.Parameters.AddWithValue("ForoushandeTell", GridView1.GetRowCellValue(i, "KharidarTell"))
                    cmd1.Parameters.AddWithValue("ForoushandeAddress", GridView1.GetRowCellValue(i, "KharidarAddress"))
                    cmd1.Parameters.AddWithValue("ForoushandeName", GridView1.GetRowCellValue(i, "KharidarName"))
                    cmd1.Parameters.AddWithValue("ForoushandeLastNameSherkatName", GridView1.GetRowCellValue(i, "KharidarLastNameSherkatName"))
                    cmd1.Parameters.AddWithValue("ForoushandeEconomicNO", GridView1.GetRowCellValue(i, "KharidarEconomicNO"))
                    cmd1.Parameters.AddWithValue("ForoushandeNationalCode", GridView1.GetRowCellValue(i, "KharidarNationalCode"))
                    cmd1.Parameters.AddWithValue("HCForoushandeType1Code", GridView1.GetRowCellValue(i, "HCKharidarType1Code"))
                    cmd1.Parameters.AddWithValue("StateCode", GridView1.GetRowCellValue(i, "StateCode"))
                    cmd1.Parameters.AddWithValue("CityCode", GridView1.GetRowCellValue(i, "CityCode"))
                    cmd1.Parameters.AddWithValue("Tajmiee", GridView1.GetRowCellValue(i, "Tajmiee"))

                    cn_Acc.Open()
                    cmd1.ExecuteNonQuery()
                    cn_Acc.Close()
                    End Using

                End If
            Next
            End Using
            MessageBox.Show("عملیات با موفقیت انجام شد")
        Catch ex As Exception
            ' Any failure, including a bad path or a missing table, shows the error box instead of
            ' the success message.
            MyMsg.MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod, ""))

            Exit Sub
        End Try
    End Sub

End Class
