' Prints one pricing record. PrintPricing checks the pricing policy inside the Try and builds an
' instance whose grid info comes from the caller or from the default for "Pricing". It then calls
' PrintReport, which calls back to set the report title and to give non-print commands the pricing
' serial.
Option Compare Text
Imports PelvaVel

Public Class PrintPricingSystem
    Implements PrintReportGuidINT

    Public PS As PrintReportSystem
    Public Pricing As PricingCls

    Public Const RefrenceName As String = "Pricing"
    Public Shared Sub PrintPricing(Pricing As PricingCls, Optional Complete As Boolean = False, Optional _Gim As GridInfosManager.GridInfosCLS = Nothing)
        Try
            CheckPolicy(UsermanagerCls.PolicyEnum.Pricing, False)

            Dim PrintPricing As New PrintPricingSystem(Pricing, _Gim)
            PrintPricing.PS.PrintReport(Complete, True, 0)

        Catch ex As Exception
            MyMsg.MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, Reflection.MethodBase.GetCurrentMethod(), ""))
        End Try

    End Sub
    Public Sub New(Pricing As PricingCls, Optional _Gim As GridInfosManager.GridInfosCLS = Nothing)
        Me.Pricing = Pricing
        If _Gim Is Nothing Then _Gim = PricingGim()
        PS = New PrintReportSystem(_Gim, Me)
    End Sub
    Public Shared Function PricingGim() As GridInfosManager.GridInfosCLS
        Return New GridInfosManager(RefrenceName, Nothing).DefaultGridInfo()
    End Function
    Public Sub AfterReportCreated(Report As CustomReport) Implements PrintReportGuidINT.AfterReportCreated
        Report.Title = PS.Gim.DisplayName
    End Sub
    Public Sub SetCmdParams(Cmd As MySqlServer.CustomCommand, RP As ReportPrint) Implements PrintReportGuidINT.SetCmdParams
        ' The print procedure itself gets nothing, and all other commands get @PricingNo; the
        ' match ignores case.
        If Cmd.Commandtext = PS.Gim.PrintStpName Then Return
        Cmd.Parameters("@PricingNo", Pricing.PricingSerial)

    End Sub
End Class
