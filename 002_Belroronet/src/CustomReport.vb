' Wraps a DevExpress XtraReport loaded from a saved layout stream and fills its Date, Time and
' User text controls when constructed. Callers can then attach a DataSet, a grid or a default
' "Info" table before calling Print. The constructor and ErasePage both hook p_StartPrint, so the
' printer paper size follows the report's page bounds. Print builds the document first and returns
' quietly when it has no pages.
Option Compare Text

Imports System.IO
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraReports.UI

Public Class CustomReport
    Public WithEvents Report As XtraReport

    ''' <summary>
    ''' Reads and writes the flag on whatever Report currently is, so after ErasePage it applies to
    ''' the blank replacement.
    ''' </summary>
    Public Property ShowPrintStatusDialog() As Boolean
        Get
            Return Report.PrintingSystem.ShowPrintStatusDialog
        End Get
        Set(ByVal value As Boolean)
            Report.PrintingSystem.ShowPrintStatusDialog = value
        End Set
    End Property

    ''' <summary>
    ''' Embeds the grid in the "Detail" band at a fixed 642x258 size. When more than one row is
    ''' selected, it prints a copy holding only those rows instead of the live grid. Each assignment
    ''' adds another container at (0,0).
    ''' </summary>
    Public WriteOnly Property Grid As DevExpress.XtraGrid.GridControl
        Set(ByVal value As DevExpress.XtraGrid.GridControl)
            If value Is Nothing Then Return

            Dim nGrid As DevExpress.XtraGrid.GridControl = value
            Dim gv As DevExpress.XtraGrid.Views.Grid.GridView = value.MainView
            If gv.SelectedRowsCount > 1 Then
                nGrid = New DevExpress.XtraGrid.GridControl
                Dim ngv As New DevExpress.XtraGrid.Views.Grid.GridView(nGrid)
                ' Gives the new view the source view's columns and settings, so the copy looks
                ' like the original grid.
                ngv.Assign(gv, False)
                nGrid.MainView = ngv
                Dim dt As New DataTable()
                ' Clone copies the columns but no rows, so only selected rows are added, in
                ' selection order. Selecting rows 2 and 5 yields a two-row table. Handles with no
                ' data row, such as group rows, are skipped.
                dt = CType(value.DataSource, DataTable).Clone
                Dim selectedIndices = gv.GetSelectedRows()
                For Each selectedIndex In selectedIndices
                    Dim selectedRow As DataRow = gv.GetDataRow(selectedIndex)
                    If selectedRow IsNot Nothing Then dt.Rows.Add(selectedRow.ItemArray)
                Next

                nGrid.DataSource = dt
            End If
            Dim container As DevExpress.XtraReports.UI.WinControlContainer = New DevExpress.XtraReports.UI.WinControlContainer
            container.Location = New System.Drawing.Point(0, 0)
            container.Name = "WinControlContainer1"
            container.Size = New System.Drawing.Size(642, 258)
            container.WinControl = nGrid
            Report.Bands("Detail").Controls.Add(container)
        End Set
    End Property
    Public Property Title
        Get
            Return _Title
        End Get
        Set(ByVal Value)
            _Title = Value
        End Set
    End Property
    Dim _Title As String
    Public Property DataSource As DataSet
        Get
            Return Report.DataSource
        End Get
        Set(ByVal Value As DataSet)
            Report.DataSource = Value
        End Set
    End Property

    Public Sub Print(Optional ByVal PrinterName As String = Nothing, Optional ByVal PreView As Boolean = False,
                     Optional ByVal Dialog As Boolean = False, Optional NoshowDialog As Boolean = False)
        Try
            Report.CreateDocument()
            ' PageCount is only known after CreateDocument, so an empty report prints nothing and
            ' shows no preview.
            If Report.PrintingSystem.Document.PageCount = 0 Then Exit Sub

            Report.PrintingSystem.Document.Name = Title

            ' A non-empty printer name wins. Otherwise Dialog beats PreView, and PreView with
            ' NoshowDialog opens a non-modal preview instead of a modal one.
            If PrinterName IsNot Nothing AndAlso PrinterName <> "" Then
                Report.Print(PrinterName)
            Else
                If Dialog Then
                    Report.PrintDialog()
                ElseIf PreView Then
                    If NoshowDialog Then
                        Report.ShowPreview()
                    Else
                        Report.ShowPreviewDialog()
                    End If
                Else
                    Report.Print()
                End If
            End If
        Catch ex As Exception
            ' Errors are shown to the user rather than rethrown, so callers cannot tell that
            ' printing failed.
            PelvaVel.MyMsg.MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, System.Reflection.MethodInfo.GetCurrentMethod, ""))
        End Try
    End Sub

    Public Sub RunDesignerDialog()
        Report.ShowDesignerDialog()
    End Sub

    Public Sub SaveStream(ByVal Stream As Stream)
        Report.SaveLayout(Stream)
    End Sub

    ''' <summary>
    ''' Missing Date, Time or User controls are tolerated because SetReportText ignores errors.
    ''' </summary>
    Public Sub New(ByVal stream As Stream)
        Report = XtraReport.FromStream(stream, True)
        SetReportText("Date", AppVar.TodayDate)
        SetReportText("Time", Format(Date.Now, "t"))
        SetReportText("User", AppVar.CurrentUser.UName)
        Report.PrintingSystem.ShowMarginsWarning = False
        AddHandler Report.PrintingSystem.StartPrint, AddressOf p_StartPrint
    End Sub

    ''' <summary>
    ''' Replaces Report with a blank report that keeps the paper kind and size and the StartPrint
    ''' hook. Any data source on the old report is lost.
    ''' </summary>
    Public Sub ErasePage()
        Dim r As XtraReport = New XtraReport
        r.PaperKind = Report.PaperKind
        r.PageSize = Report.PageSize
        r.Bands.Add(New DetailBand)
        r.Bands(0).Controls.Add(New XRLabel)
        r.PrintingSystem.ShowMarginsWarning = False
        AddHandler r.PrintingSystem.StartPrint, AddressOf p_StartPrint
        Report = r
    End Sub

    Public Sub AddPrintInfo(ByVal PrintLayId As Integer)
        Using Cmd As New PelvaVel.MySqlServer.CustomCommand("[STPGetPrintInfoDefault]", Nothing, CommandType.StoredProcedure, Nothing, False, False, 0)
            Dim InfoTable As DataTable
            Try
                ' The cache key is the procedure name plus the layout id, so layout 7 gives
                ' "STPGetPrintInfoDefault7". Copies go in and out because a DataTable can belong
                ' to only one DataSet.
                Dim CTable As DataTable = Cache.GetDataTable("STPGetPrintInfoDefault" & PrintLayId)
                If CTable IsNot Nothing Then
                    InfoTable = CTable.Copy
                Else
                    Cmd.Parameters("@LayId", PrintLayId, "@UserId", AppVar.CurrentUser.UID)
                    InfoTable = Cmd.Fill
                    Cache.SetDataTable("STPGetPrintInfoDefault" & PrintLayId, InfoTable.Copy)
                End If
                InfoTable.TableName = "Info"
                Dim CurrentDataSource As DataSet
                ' Failures, including adding a second "Info" table, are swallowed by the empty
                ' Catch.
                If Report.DataSource Is Nothing Then CurrentDataSource = New DataSet Else CurrentDataSource = Report.DataSource
                CurrentDataSource.Tables.Add(InfoTable)
                DataSource = CurrentDataSource
            Catch ex As Exception

            End Try
        End Using
    End Sub

    Public Sub SetReportText(ControlName As String, Value As String)
        ' Makes a missing control a no-op instead of an error.
        On Error Resume Next
        Report.FindControl(ControlName, True).Text = Value
    End Sub

    Private Sub p_StartPrint(sender As Object, e As PrintDocumentEventArgs)
        ' In landscape, width and height are swapped. Bounds of 1169x827 give a paper of 827 wide
        ' by 1169 high.
        If CType(sender, PrintingSystemBase).PageSettings.Landscape Then
            e.PrintDocument.DefaultPageSettings.PaperSize = New Drawing.Printing.PaperSize("", CType(sender, PrintingSystemBase).PageBounds.Size.Height, CType(sender, PrintingSystemBase).PageBounds.Size.Width)
        Else
            e.PrintDocument.DefaultPageSettings.PaperSize = New Drawing.Printing.PaperSize("", CType(sender, PrintingSystemBase).PageBounds.Size.Width, CType(sender, PrintingSystemBase).PageBounds.Size.Height)
        End If
    End Sub

End Class
