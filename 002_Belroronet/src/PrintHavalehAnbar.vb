Option Compare Text
Imports PelvaVel

''' <summary>
''' Prints the warehouse release slip (havaleh) of the documents the caller has just queued in
''' InvoiceSerialForHavaleh, through the layouts saved under "HavalehAnbar".
''' </summary>
Public Class PrintHavalehAnbar
    Implements PrintReportGuidINT

    Public PS As PrintReportSystem

    Public Const RefrenceName As String = "HavalehAnbar"

    Public Shared Sub PrintHavaleh(Optional _Gim As GridInfosManager.GridInfosCLS = Nothing)
        Try
            Dim Print As New PrintHavalehAnbar(_Gim)
            Print.PS.PrintReport(False, True, 0)
        Catch ex As Exception
            MyMsg.MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, Reflection.MethodBase.GetCurrentMethod(), ""))
        End Try
    End Sub

    Public Sub New(Optional _Gim As GridInfosManager.GridInfosCLS = Nothing)
        If _Gim Is Nothing Then _Gim = HavalehGim()
        PS = New PrintReportSystem(_Gim, Me)
    End Sub

    Public Shared Function HavalehGim() As GridInfosManager.GridInfosCLS
        Return New GridInfosManager(RefrenceName, Nothing).DefaultGridInfo()
    End Function

    Public Sub AfterReportCreated(Report As CustomReport) Implements PrintReportGuidINT.AfterReportCreated
        Report.Title = PS.Gim.DisplayName
    End Sub

    ''' <summary>
    ''' The report reads the queued serials itself, so no parameter is added.
    ''' </summary>
    Public Sub SetCmdParams(Cmd As MySqlServer.CustomCommand, RP As ReportPrint) Implements PrintReportGuidINT.SetCmdParams
    End Sub

End Class
