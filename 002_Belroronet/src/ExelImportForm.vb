' Runs a modal Excel import. The user picks a workbook, and its "Sheet1" is read into a table.
' Those rows are copied by position into a table that the import model supplies. The rows shown in
' the grid are then handed one at a time to the model on a background worker. CustomShow builds
' the form, gives it the model and shows it. Load binds the model's table to the grid, either
' directly or through the type combo when the model offers id types. Saving counts successes and
' failures and reports progress as a row count. When the run completes, it sets AnySuccess and
' closes the form, and CustomShow returns that value.
Imports PelvaVel
Imports PelvaVel.MyMsg

Public Class ExelImportForm
    Private ImportModel As IImportExel
    ''' <summary>
    ''' WithEvents lets the DoWork, ProgressChanged and RunWorkerCompleted handlers below receive
    ''' this worker's events. The worker is only created in Load, so SaveBtn relies on Load having
    ''' run.
    ''' </summary>
    Private WithEvents worker As System.ComponentModel.BackgroundWorker
    ''' <summary>
    ''' Holds the table bound to GridControl1. LoadData creates it from the model, and LoadExcelData
    ''' fills it in place, so the grid keeps showing the same instance.
    ''' </summary>
    Private excelData As DataTable
    Public Property AnySuccess As Boolean = False
    ''' <summary>
    ''' Both counters are reset at the start of each DoWork run and read in RunWorkerCompleted to
    ''' build the summary.
    ''' </summary>
    Private SuccessCount As Integer
    Private NotSuccessCount As Integer

    ''' <summary>
    ''' If an exception is caught, it is reported and the function falls through, returning the
    ''' Boolean default False.
    ''' </summary>
    Public Shared Function CustomShow(ByVal model As IImportExel) As Boolean
        Dim Form As New ExelImportForm()
        Try
            Form.ImportModel = model
            Form.LoadFormSetting()
            Form.ShowDialog()
            Form.Dispose()
            Return Form.AnySuccess
        Catch ex As Exception
            MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod(), ""))
        End Try
    End Function

    Private Sub New()
        InitializeComponent()
    End Sub


#Region "Setting"


    Private Sub LoadFormSetting()
        Try
            Dim FormName = Me.Name
            SetFormBounds(Me, FormName)
        Catch ex As Exception

        End Try
    End Sub
#End Region

    ''' <summary>
    ''' شناسایی نام فایل اکسل
    ''' </summary>
    Private Sub OpenFileDialogBtn_Click(sender As Object, e As EventArgs) Handles OpenFileDialogBtn.Click
        Dim frm = Loading.Show(Me)
        Try
            ' Rows are cleared before the file dialog opens, so cancelling the dialog still leaves
            ' the grid empty.
            excelData.Rows.Clear()
            ImportData()
        Catch ex As Exception
            MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod(), ""))
        Finally
            Loading.Close(frm)
        End Try
    End Sub

    ''' <summary>
    ''' Copies by column position, not by name. Example: sheet columns Code, Name, Price and a
    ''' two-column model table give Code into column 0, Name into column 1, and Price is dropped.
    ''' </summary>
    Public Function LoadExcelData(ByVal filePath As String) As DataTable
        Dim ds As DataTable = ReadExcelFile(filePath)
        Dim row As DataRow
        Dim newRow As DataRow
        Dim i As Object
        ' A workbook with no "Sheet1", or with only a header row, adds nothing.
        If ds.Rows.Count > 0 Then
            For Each row In ds.Rows
                newRow = excelData.NewRow()
                For i = 0 To excelData.Columns.Count - 1 Step 1
                    newRow(i) = row(i)
                Next
                excelData.Rows.Add(newRow)
            Next
        End If

        ' Returns the same instance it filled, so the assignment in ImportData keeps the grid
        ' binding intact.
        Return excelData
    End Function

    Public Function ReadExcelFile(ByVal StrPath As String)
        Dim Ds As New DataTable
        ' The sheet is read with ExcelDataReader, since OleDb's Excel driver cannot be had here.
        Try
            ' FileShare.ReadWrite allows the workbook to be read while another program has it open
            ' for writing.
            Using stream = IO.File.Open(StrPath, IO.FileMode.Open, IO.FileAccess.Read, IO.FileShare.ReadWrite)
                Using reader = ExcelDataReader.ExcelReaderFactory.CreateReader(stream)
                    ' Each result set is a worksheet. Sheets are skipped until one named "Sheet1"
                    ' is found, and Exit Do stops the walk after that sheet.
                    Do
                        If reader.Name = "Sheet1" Then
                            ' The first sheet row holds the column headers, so it is never imported as data.
                            Dim HasHeader As Boolean = False
                            While reader.Read()
                                If Not HasHeader Then
                                    For c As Integer = 0 To reader.FieldCount - 1
                                        ' An empty header cell, or one repeating an earlier name,
                                        ' becomes "F" plus its 1-based column number. Example:
                                        ' headers Name, empty, Name give Name, F2, F3.
                                        Dim ColName As String = If(reader.GetValue(c) Is Nothing, "F" & (c + 1), reader.GetValue(c).ToString)
                                        If Ds.Columns.Contains(ColName) Then ColName = "F" & (c + 1)
                                        Ds.Columns.Add(ColName, GetType(Object))
                                    Next
                                    HasHeader = True
                                Else
                                    Dim Row As DataRow = Ds.NewRow
                                    ' Limiting to the smaller count drops cells past the header
                                    ' width. Columns the row lacks keep the new row's default
                                    ' value.
                                    For c As Integer = 0 To Math.Min(reader.FieldCount, Ds.Columns.Count) - 1
                                        ' Null cells are stored as DBNull.Value so the DataTable
                                        ' accepts them.
                                        Row(c) = If(reader.GetValue(c), DBNull.Value)
                                    Next
                                    Ds.Rows.Add(Row)
                                End If
                            End While
                            Exit Do
                        End If
                    Loop While reader.NextResult()
                End Using
            End Using
        Catch
            ' Read errors are only shown, and the partly built table is returned instead of being
            ' raised to the caller.
            MsgBox(ErrorToString)
        End Try
        Return Ds
    End Function

    ''' <summary>
    ''' Creates one T per row in row order and lets each instance fill itself through MapFromRow.
    ''' </summary>
    Public Function MapToModels(Of T As {IImportExel, New})(dataTable As DataTable) As List(Of T)
        Dim models As New List(Of T)
        For Each row As DataRow In dataTable.Rows
            Dim model As New T()
            model.MapFromRow(row)
            models.Add(model)
        Next

        Return models
    End Function

    Public Sub ImportData()

        Dim openFileDialog As New OpenFileDialog()
        openFileDialog.Filter = "Excel Files|*.xlsx;*.xls"
        If openFileDialog.ShowDialog() = DialogResult.OK Then
            Try
                Me.FileAdressTXT.Text = openFileDialog.FileName
                ' Errors from reading the file are shown here rather than reaching the caller's
                ' catch.
                excelData = LoadExcelData(openFileDialog.FileName)
            Catch ex As Exception
                MessageBox.Show("Error loading data: " & ex.Message)
            End Try
        End If
    End Sub

    Private Sub ExelImportForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Text = ImportModel.title

        OrderAlarmLbl.Text = My.Resources.Exel_Alarm_Order
        FirstRowAlarmLbl.Text = My.Resources.Exel_Alarm_FirstRow
        ObjectMessageLbl.Text = ImportModel.message

        ' When id types exist, setting TypeCMB.EditValue raises EditValueChanged, which stores the
        ' id and calls LoadData. Otherwise LoadData is called directly.
        If ImportModel.IdTypes.Count > 0 Then
            TypeLay.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Always
            SetIdTypes()
            TypeCMB.EditValue = ImportModel.SelectedTypeId
        Else
            TypeLay.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
            LoadData()
        End If

        worker = New System.ComponentModel.BackgroundWorker()
        ' Progress reporting must be enabled, or ReportProgress in DoWork would throw.
        worker.WorkerReportsProgress = True
        worker.WorkerSupportsCancellation = True
    End Sub

    Private Sub SetIdTypes()
        With TypeCMB.Properties
            ' Title is the visible column. Id is hidden and serves as the ValueMember read back in
            ' TypeCMB_EditValueChanged.
            .Columns.Add(New DevExpress.XtraEditors.Controls.LookUpColumnInfo("Title", "", 55, DevExpress.Utils.FormatType.None, String.Empty, True, DevExpress.Utils.HorzAlignment.Far))
            .Columns.Add(New DevExpress.XtraEditors.Controls.LookUpColumnInfo("Id", "", 10, DevExpress.Utils.FormatType.None, String.Empty, False, DevExpress.Utils.HorzAlignment.Default))
            .ShowFooter = False
            .ShowFooter = False

            .DisplayMember = "Title"
            .ValueMember = "Id"
            .DataSource = ImportModel.IdTypes
        End With
    End Sub

    Private Sub LoadData()
        ' Replacing excelData here discards any rows imported from an earlier file.
        excelData = ImportModel.GetDataTable()
        ImportModel.SetGridView(GridControl1)
        GridControl1.DataSource = excelData
    End Sub

    Private Sub SaveBtn_Click(sender As Object, e As EventArgs) Handles SaveBtn.Click
        ' Calling RunWorkerAsync on a busy worker throws InvalidOperationException, so a second
        ' click is turned away here.
        If worker.IsBusy Then
            MessageBox.Show("Operation is already in progress.", "Warning", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return
        End If

        ' اطمینان از وجود داده‌ها در GridView
        Dim dataTable As DataTable = TryCast(GridControl1.DataSource, DataTable)
        ' With no table or no rows, nothing starts and no message is shown.
        If dataTable IsNot Nothing AndAlso dataTable.Rows.Count > 0 Then
            ' Maximum is the row count rather than 100, because DoWork reports the number of
            ' processed rows. Example: with 250 rows, the bar stands at 100 of 250 after 100 rows.
            ProgressBar1.Properties.Maximum = dataTable.Rows.Count
            ProgressBar1.Position = 0
            ' شروع انجام عملیات در پس‌زمینه
            worker.RunWorkerAsync()
        End If
    End Sub

    Private Sub worker_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles worker.DoWork
        ' Runs on the worker thread. Each grid row goes to the model together with ShowErrorCHK's
        ' state, and a False return counts as a failure.
        Dim dataTable As DataTable = TryCast(GridControl1.DataSource, DataTable)
        SuccessCount = 0
        NotSuccessCount = 0
        Dim progress As Integer = 0
        For Each row As DataRow In dataTable.Rows
            ' انجام عملیات ذخیره در پایگاه داده
            If ImportModel.ImportDataIntoDestination(row, ShowErrorCHK.Checked) Then
                SuccessCount += 1
            Else
                NotSuccessCount += 1
            End If

            ' افزایش مقدار پیشرفت و گزارش آن به رابط کاربری
            progress += 1
            worker.ReportProgress(progress)
        Next
    End Sub

    Private Sub worker_ProgressChanged(ByVal sender As Object, ByVal e As System.ComponentModel.ProgressChangedEventArgs) Handles worker.ProgressChanged
        ' ProgressPercentage carries the processed-row count here, matching the Maximum set in
        ' SaveBtn_Click.
        ProgressBar1.Position = e.ProgressPercentage
    End Sub

    Private Sub worker_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles worker.RunWorkerCompleted
        ' پایان عملیات ذخیره‌سازی
        If e.Cancelled Then
            MyMsgBox("Operation was cancelled.", MsgBoxStyle.OkOnly, "", Nothing, "")
        ElseIf e.Error IsNot Nothing Then
            MyErrorMsgBox(String.Format("An error occurred: {0}", e.Error.Message), Nothing, "")
        Else
            Dim msg As New System.Text.StringBuilder
            ' Only non-zero counts get a line, so the message can be empty when no rows were
            ' processed.
            If SuccessCount > 0 Then
                msg.AppendLine(String.Format(My.Resources.Exel_SuccessRow_Msg, SuccessCount))
            End If
            If NotSuccessCount > 0 Then
                msg.AppendLine(String.Format(My.Resources.Exel_NotSuccessRow_Msg, NotSuccessCount))
            End If
            MyMsgBox(msg.ToString, MsgBoxStyle.OkOnly, "", Nothing, "")
            ' Set for any run that ends without error or cancellation, whatever the counts. Close
            ' then ends the ShowDialog call in CustomShow.
            AnySuccess = True
            Close()
        End If
    End Sub

#Region "Setting"

    Private Sub ExelImportForm_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Try
            Dim ExelSettingName = Me.Name
            ' Bounds are saved only in the Normal state, so maximized or minimized sizes are not
            ' stored. Exceptions are swallowed so a failed save never blocks closing.
            If Me.WindowState = FormWindowState.Normal Then
                MySetting.SqlSaveSetting("Interface." & ExelSettingName & "Bound", MySetting.ConvertBoundToSrting(Me.Bounds), MySetting.SettingType.System)
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub TypeCMB_EditValueChanged(sender As Object, e As EventArgs) Handles TypeCMB.EditValueChanged
        ' Choosing a type stores its id on the model and reloads the grid, dropping any rows
        ' already imported.
        ImportModel.SelectedTypeId = CInt(Me.TypeCMB.EditValue)
        LoadData()
    End Sub
#End Region
End Class
