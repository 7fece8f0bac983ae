' Prints one warehouse transfer. PrintTransferWarehouse checks the transfer policy inside the Try,
' so a refusal also goes to the error box. It builds an instance using the caller's grid info or
' the default for "TransferWareHouse" and starts PrintReport. The callbacks title the report with
' the grid info's display name and pass the transfer serial to every command except the print
' procedure.
Option Compare Text
Imports PelvaVel

Public Class PrintTransferWareHouseSystem
    Implements PrintReportGuidINT

    Public PS As PrintReportSystem
    Public Transfer As TransferWareHoseCls


    Public Const RefrenceName As String = "TransferWareHouse"
    Public Shared Sub PrintTransferWarehouse(Transfer As TransferWareHoseCls, Optional Complete As Boolean = False, Optional _Gim As GridInfosManager.GridInfosCLS = Nothing)
        Try
            CheckPolicy(UsermanagerCls.PolicyEnum.TransferWareHouse, False)

            Dim PrintTransferWareHouse As New PrintTransferWareHouseSystem(Transfer, _Gim)
            PrintTransferWareHouse.PS.PrintReport(Complete, True, 0)

        Catch ex As Exception
            MyMsg.MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, Reflection.MethodBase.GetCurrentMethod(), ""))
        End Try

    End Sub
    Public Sub New(Transfer As TransferWareHoseCls, Optional _Gim As GridInfosManager.GridInfosCLS = Nothing)
        Me.Transfer = Transfer
        If _Gim Is Nothing Then _Gim = TransferGim()
        PS = New PrintReportSystem(_Gim, Me)
    End Sub
    Public Shared Function TransferGim() As GridInfosManager.GridInfosCLS
        Return New GridInfosManager(RefrenceName, Nothing).DefaultGridInfo()
    End Function
    Public Sub AfterReportCreated(Report As CustomReport) Implements PrintReportGuidINT.AfterReportCreated
        Report.Title = PS.Gim.DisplayName
    End Sub
    Public Sub SetCmdParams(Cmd As MySqlServer.CustomCommand, RP As ReportPrint) Implements PrintReportGuidINT.SetCmdParams
        ' Skips the print procedure; the case-insensitive match comes from Option Compare Text.
        If Cmd.Commandtext = PS.Gim.PrintStpName Then Return
        Cmd.Parameters("@TransferNo", Transfer.TransferSerial)

    End Sub
End Class
