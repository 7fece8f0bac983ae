' Prints one distribution record. The shared PrintDistribution checks the distribution-list policy
' and builds an instance whose report settings come from the caller or from the default grid info
' for "Distribution". It then starts PrintReport, and the report system calls back through
' PrintReportGuidINT to title the report and to pass the distribution serial to its commands. Any
' exception, including one from the policy check, ends in the error message box.
Option Compare Text
Imports PelvaVel

Public Class PrintDistributionSystem
    Implements PrintReportGuidINT

    Public PS As PrintReportSystem
    Public Distribution As DistributionCls

    Public Const RefrenceName As String = "Distribution"
    Public Shared Sub PrintDistribution(Distribution As DistributionCls, Optional Complete As Boolean = False, Optional _Gim As GridInfosManager.GridInfosCLS = Nothing)
        Try
            CheckPolicy(UsermanagerCls.PolicyEnum.DistributionList, False)

            Dim PrintDistribution As New PrintDistributionSystem(Distribution, _Gim)
            PrintDistribution.PS.PrintReport(Complete, True, 0)

        Catch ex As Exception
            MyMsg.MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, Reflection.MethodBase.GetCurrentMethod(), ""))
        End Try

    End Sub
    Public Sub New(Distribution As DistributionCls, Optional _Gim As GridInfosManager.GridInfosCLS = Nothing)
        Me.Distribution = Distribution
        If _Gim Is Nothing Then _Gim = DistributionGim()
        PS = New PrintReportSystem(_Gim, Me)
    End Sub
    Public Shared Function DistributionGim() As GridInfosManager.GridInfosCLS
        Return New GridInfosManager(RefrenceName, Nothing).DefaultGridInfo()
    End Function
    Public Sub AfterReportCreated(Report As CustomReport) Implements PrintReportGuidINT.AfterReportCreated
        Report.Title = PS.Gim.DisplayName
    End Sub
    Public Sub SetCmdParams(Cmd As MySqlServer.CustomCommand, RP As ReportPrint) Implements PrintReportGuidINT.SetCmdParams
        ' The main print procedure gets no parameter here, and every other command receives
        ' @DistributionNo; Option Compare Text makes the name match case-insensitive.
        If Cmd.Commandtext = PS.Gim.PrintStpName Then Return
        Cmd.Parameters("@DistributionNo", Distribution.DistributionSerial)

    End Sub
End Class
