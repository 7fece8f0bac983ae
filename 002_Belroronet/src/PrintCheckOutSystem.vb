' Prints a check-out document through PrintReportSystem and supplies its data. PrintCheck builds
' an instance around the check row, and the constructor falls back to the default grid info named
' by RefrenceName when none is given. PrintReport then calls back AfterReportCreated to set the
' title and SetCmdParams to pass the row's DetailCode. SetDataSources is a separate shared path
' that fills a report directly from the same stored procedure.
Imports PelvaVel
Imports PelvaVel.MySqlServer

Public Class PrintCheckOutSystem
    Implements PrintReportGuidINT
    Public PS As PrintReportSystem
    Public _Check As CheckOUTDocRow
    Public Const RefrenceName As String = "CheckOut"

    Public Shared Sub PrintCheck(Check As CheckOUTDocRow, Optional _Gim As GridInfosManager.GridInfosCLS = Nothing, Optional Complete As Boolean = False)
        Try
            Dim PF = New PrintCheckOutSystem(Check, _Gim)

            ' Complete is passed through, True hides the print status dialog, and 0 means no
            ' specific layout, so each print-order entry uses its own layout.
            PF.PS.PrintReport(Complete, True, 0)
        Catch ex As Exception
            MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, Reflection.MethodBase.GetCurrentMethod(), ""))
        End Try
    End Sub

    Public Sub New(Check As CheckOUTDocRow, Optional _Gim As GridInfosManager.GridInfosCLS = Nothing)
        _Check = Check
        If _Gim Is Nothing Then _Gim = CheckOutGim()
        PS = New PrintReportSystem(_Gim, Me)
    End Sub

    Public Shared Sub SetDataSources(Report As CustomReport, DetailCode As Integer)
        Try
            Dim DS As New DataSet
            Dim Cmd As New CustomCommand("[STPGetCheckOut_Print]", Nothing, CommandType.StoredProcedure, Nothing, False, False, 0)
            Dim Dt As DataTable
            Try
                Cmd.Parameters("@DetailCode", DetailCode)
                Dt = Cmd.Fill
            Finally
                Cmd.Dispose()
            End Try
            ' The table takes the same name as the grid info in CheckOutGim, because both come
            ' from RefrenceName.
            Dt.TableName = RefrenceName
            DS.Tables.Add(Dt)
            Report.DataSource = DS
        Catch ex As Exception
            MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, Reflection.MethodBase.GetCurrentMethod(), ""))
        End Try
    End Sub

    Public Shared Function CheckOutGim() As GridInfosManager.GridInfosCLS
        Return New GridInfosManager(RefrenceName, Nothing).DefaultGridInfo
    End Function

#Region "PrintReportGuid"
    Public Sub AfterReportCreated(Report As CustomReport) Implements PrintReportGuidINT.AfterReportCreated
        Report.Title = PS.Gim.DisplayName
    End Sub

    Public Sub SetCmdParams(Cmd As CustomCommand, RP As ReportPrint) Implements PrintReportGuidINT.SetCmdParams
        Cmd.Parameters("@DetailCode", _Check.DetailCode)
    End Sub
#End Region

End Class
