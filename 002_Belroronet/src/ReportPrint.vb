' Builds a CustomReport from a stored print layout and binds it either to the grid control or to a
' DataSet filled from stored procedures. GetReport drives the sequence: it raises
' ReportIsCreating, loads the layout bytes through the cache-first GetPrintLayoutStream, and then
' lets SetDataSources choose the data. It finally raises AfterReportCreated. The class handles its
' own AfterReportCreated and ReportDataSourceChange events and forwards them to the optional
' PrintReportGuidINT, which can adjust the report or set parameters on each command before it
' runs.
Option Compare Text
Imports DevExpress
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Grid
Imports PelvaVel
Imports PelvaVel.MyMsg
Imports PelvaVel.MyObjects
Imports PelvaVel.MySqlServer

Public Class ReportPrint
    Public Event AfterReportCreated(Report As CustomReport)
    Public Event ReportDataSourceChange(Sender As ReportPrint, CMD As CustomCommand)
    Delegate Sub DelegateReportDataSourceChange(Sender As ReportPrint, CMD As CustomCommand)
    Public _GIM As GridInfosManager.GridInfosCLS
    Public Grid As DevExpress.XtraGrid.GridControl
    Public RefId As Integer
    Public Event ReportIsCreating(Sender As ReportPrint)
    ''' <summary>
    ''' Chooses between the grid's own data and the print procedure; ReportFileMode also forces a
    ''' DataSet binding in GetReport.
    ''' </summary>
    Public ReportPrintingMode As GridLayoutManagerCTRL.PrintModeEnum
    Public _PrintReportGuid As PrintReportGuidINT
    Sub New(GIM As GridInfosManager.GridInfosCLS, GC As DevExpress.XtraGrid.GridControl, Optional PrintReportGuid As PrintReportGuidINT = Nothing, Optional _PrintingMode As GridLayoutManagerCTRL.PrintModeEnum = GridLayoutManagerCTRL.PrintModeEnum.GridAutoMode)
        RefId = GIM.Id
        Grid = GC
        _GIM = GIM
        _PrintReportGuid = PrintReportGuid
        ReportPrintingMode = _PrintingMode
    End Sub
    Function PrintLayoutsList(Optional DontSort As Boolean = False, Optional ForceLoad As Boolean = False) As DataTable
        Dim Table As DataTable = PackageUpdatesform.GridLayout.PrintLayoutsList(RefId, DontSort, ForceLoad)
        Dim RemoveCollection As New List(Of DataRow)
        ' Rows to drop are collected first and removed afterwards, because removing from Rows
        ' inside its own For Each would break the enumeration. A row is dropped when canpolicy is
        ' set and the user lacks the policy at PrintLayoutsLists + id.
        For Each MyRow As DataRow In Table.Rows
            If MyRow.Item("canpolicy") And Not PublicTools.CheckPolicy(UsermanagerCls.PolicyEnum.PrintLayoutsLists + MyRow.Item("id")) Then
                RemoveCollection.Add(MyRow)
            End If
        Next
        For Each row As DataRow In RemoveCollection
            Table.Rows.Remove(row)
        Next
        Table.AcceptChanges()
        Return Table
    End Function
    Private Sub SetDataSources(Report As CustomReport)
        Dim DS As New DataSet
        Dim Cmd As CustomCommand = Nothing
        Try
        ' In multi-table mode, the master procedure returns one row per table holding a procedure
        ' name and a table name. Each procedure is filled into a table under that name, so the
        ' report sees one DataSet table per row.
        If _GIM.MultiTable Then
            Dim ShTable As DataTable
            Cmd = New CustomCommand(_GIM.PrintStpName, Nothing, CommandType.StoredProcedure)
            RaiseEvent ReportDataSourceChange(Me, Cmd)
            ShTable = Cmd.SmartFill
            For Each row As DataRow In ShTable.Rows
                Dim NewCMD As CustomCommand = New CustomCommand(row.Item("stpname"), Nothing, CommandType.StoredProcedure)
                Try
                    ' Raised before each fill so the handler can set that procedure's parameters.
                    RaiseEvent ReportDataSourceChange(Me, NewCMD)
                    Dim NewTable As DataTable = NewCMD.SmartFill()
                    NewTable.TableName = row.Item("tablename")
                    DS.Tables.Add(NewTable)
                Finally
                    NewCMD.Dispose()
                End Try
            Next

        ElseIf (_GIM.PrintStpName = "" Or ReportPrintingMode = GridLayoutManagerCTRL.PrintModeEnum.ReportFileMode) And Grid IsNot Nothing AndAlso Grid.DataSource IsNot Nothing Then
            Dim Grd As DataTable = Grid.DataSource
            ' A DataTable can belong to only one DataSet, so it is detached from its current owner
            ' before being added to DS.
            If Grd.DataSet IsNot Nothing Then
                Grd.DataSet.Tables.Clear()
            End If

            Grd.TableName = _GIM.TableName
            DS.Tables.Add(Grd)

        Else

            Cmd = New CustomCommand(_GIM.PrintStpName, Nothing, CommandType.StoredProcedure)
            RaiseEvent ReportDataSourceChange(Me, Cmd)
            Dim Tdt = Cmd.SmartFill()
            Tdt.TableName = _GIM.TableName
            DS.Tables.Add(Tdt)

        End If

        ' Cmd is disposed in the Finally block on every path, while the per-row commands are
        ' disposed inside the loop.
        Report.DataSource = DS
        Finally
            If Cmd IsNot Nothing Then Cmd.Dispose()
        End Try
    End Sub
    Function GetReport(Optional LayoutId As Integer = 0, Optional NoGrid As Boolean = False) As CustomReport
        Try
            RaiseEvent ReportIsCreating(Me)
            ' LayoutId defaults to 0, and an id with no stored layout makes GetPrintLayoutStream
            ' throw, which lands in the Catch below.
            Dim Report As CustomReport = CreatePrintReport(GetPrintLayoutStream(LayoutId, RefId))
            Report.Title = AppVar.MainMIDIForm.Text


            ' Reports marked for print output, or printed in ReportFileMode, get a filled DataSet.
            ' All other reports are attached to the grid unless NoGrid is set.
            If (_GIM IsNot Nothing AndAlso (_GIM.PrintOutPut Or ReportPrintingMode = GridLayoutManagerCTRL.PrintModeEnum.ReportFileMode)) And Report IsNot Nothing Then
                SetDataSources(Report)
            Else
                If Not NoGrid AndAlso Report IsNot Nothing Then
                    Report.Grid = Grid
                End If
            End If
            RaiseEvent AfterReportCreated(Report)
            Report.AddPrintInfo(LayoutId)
            Return Report
        Catch ex As Exception
            ' Errors are shown with the grid id attached, and the caller receives Nothing instead
            ' of an exception.
            MyErrorMsgBox(ex, , , PublicTools.EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod, String.Format("Grid Id : {0}", RefId)))
            Return Nothing
        End Try

    End Function
    Shared Function GetPrintLayoutStream(LayoutID As Integer, RefId As Integer) As Byte()
        Dim Cmd As CustomCommand
        Cmd = New CustomCommand("GetPrintLayoutByID", Nothing, CommandType.StoredProcedure)
        Try

        ' Same cache-first lookup as the grid layout, keyed only by LayoutID. The parameters are
        ' passed by name, so their order does not matter.
        Dim CachedReport = Cache.GetByte("GetPrintLayoutByID" & LayoutID)
        Dim LayoutStream As Byte()
        If CachedReport IsNot Nothing Then
            LayoutStream = CachedReport
        Else
            Cmd.Parameters("@LayoutID", LayoutID, "@FKID", RefId)
            LayoutStream = Cmd.ExecuteScalar
            Cache.SetByte("GetPrintLayoutByID" & LayoutID, LayoutStream)
        End If

        If LayoutStream Is Nothing Then
            Dim SqlConnectionException As New CustomException(My.Resources.ErrLayoutIdNotFound)
            Throw SqlConnectionException
        End If

            Return LayoutStream
        Finally
            Cmd.Dispose()
        End Try
    End Function
    Private Function CreatePrintReport(Layout() As Byte) As CustomReport
        Dim LayoutStream As System.IO.Stream = New System.IO.MemoryStream(Layout)
        Return New CustomReport(LayoutStream)
    End Function
    ''' <summary>
    ''' Handling its own event lets the guide object adjust every report without the caller wiring
    ''' it up. Other subscribers still receive the event as well.
    ''' </summary>
    Private Sub ReportPrint_AfterReportCreated(Report As CustomReport) Handles Me.AfterReportCreated
        If _PrintReportGuid IsNot Nothing Then
            _PrintReportGuid.AfterReportCreated(Report)
        End If
    End Sub
    Private Sub ReportPrint_ReportDataSourceChange(Sender As ReportPrint, CMD As CustomCommand) Handles Me.ReportDataSourceChange
        If _PrintReportGuid IsNot Nothing Then
            _PrintReportGuid.SetCmdParams(CMD, Me)
        End If
    End Sub

End Class
