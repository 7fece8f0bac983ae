' Prints one warehouse counting record. The report settings come from the caller or from the
' default grid info for the name that RefrenceName returns. The policy check in
' PrintWarehouseCounting runs before the Try, so its exceptions reach the caller. Unlike the other
' print classes here, SetCmdParams passes the counting's Id only to the main print procedure and
' leaves every other command untouched.
Option Compare Text
Imports PelvaVel

Public Class PrintWarehouseCountingSystem
    Implements PrintReportGuidINT

    Public WithEvents PS As PrintReportSystem
    Public WarehouseCounting As WarehouseCountingCls
    Public Sub New(_warehouseCounting As WarehouseCountingCls, Optional _Gim As GridInfosManager.GridInfosCLS = Nothing)
        Me.WarehouseCounting = _warehouseCounting
        If _Gim Is Nothing Then _Gim = WarehouseCountingGim()
        PS = New PrintReportSystem(_Gim, Me)
    End Sub


    Public Shared Sub PrintWarehouseCounting(_WarehouseCounting As WarehouseCountingCls, Optional Complete As Boolean = False, Optional _Gim As GridInfosManager.GridInfosCLS = Nothing)
        CheckPolicy(UsermanagerCls.PolicyEnum.StockChecking, False)
        Try
            Dim Print As New PrintWarehouseCountingSystem(_WarehouseCounting, _Gim)
            Print.PS.PrintReport(Complete, True, 0)
        Catch ex As Exception
            MyMsg.MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, Reflection.MethodBase.GetCurrentMethod(), ""))
        End Try
    End Sub
    Public Shared Function RefrenceName() As String
        Return "WarehouseCouting"
    End Function
    Public Shared Function WarehouseCountingGim() As GridInfosManager.GridInfosCLS
        Return New GridInfosManager(RefrenceName, Nothing).DefaultGridInfo()
    End Function
    ''' <summary>
    ''' The argument is ignored, and the result is the same default grid info as the parameterless
    ''' overload.
    ''' </summary>
    Public Shared Function WarehouseCountingGim(WarehouseCounting As WarehouseCountingCls) As GridInfosManager.GridInfosCLS
        Return WarehouseCountingGim()
    End Function
    ''' <summary>
    ''' The report title is left as the report system set it.
    ''' </summary>
    Public Sub AfterReportCreated(Report As CustomReport) Implements PrintReportGuidINT.AfterReportCreated
    End Sub
    Public Sub SetCmdParams(Cmd As MySqlServer.CustomCommand, RP As ReportPrint) Implements PrintReportGuidINT.SetCmdParams
        ' Other commands return unchanged; only the print procedure, matched case-insensitively,
        ' gets @SerialNo set to the record's Id.
        If Cmd.Commandtext <> RP._GIM.PrintStpName Then Return
        Cmd.Parameters("@SerialNo", WarehouseCounting.Id)
    End Sub
End Class
