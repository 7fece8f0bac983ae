' Prints one document in the same way as the other print classes. The shared PrintDocument checks
' the document policy and the DocPrint lock feature, then builds an instance with caller-supplied
' or default "DocViewer" grid info and starts PrintReport. Callbacks through PrintReportGuidINT
' set the report title and pass the document code to the report's commands.
Option Compare Text
Imports PelvaVel

Public Class PrintDocumentSystem
    Implements PrintReportGuidINT

    Public PS As PrintReportSystem
    Public Document As DocumentCls

    Public Const RefrenceName As String = "DocViewer"
    Public Shared Sub PrintDocument(Doc As DocumentCls, Optional _Gim As GridInfosManager.GridInfosCLS = Nothing, Optional Complete As Boolean = False)
        Try
            CheckPolicy(UsermanagerCls.PolicyEnum.Documnet, False)
            ' If the lock does not enable document printing, nothing is printed and no message is
            ' shown here.
            If AppVar.LockInfo.CheckFeature(LockCls.Feature.DocPrint) = False Then Return
            Dim PrintDocument As New PrintDocumentSystem(Doc, _Gim)
            PrintDocument.PS.PrintReport(Complete, True, 0)

        Catch ex As Exception
            MyMsg.MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, Reflection.MethodBase.GetCurrentMethod(), ""))
        End Try

    End Sub
    Public Sub New(Doc As DocumentCls, Optional _Gim As GridInfosManager.GridInfosCLS = Nothing)
        Document = Doc
        If _Gim Is Nothing Then _Gim = DocumentGim()
        PS = New PrintReportSystem(_Gim, Me)
    End Sub
    Public Shared Function DocumentGim() As GridInfosManager.GridInfosCLS
        Return New GridInfosManager(RefrenceName, Nothing).DefaultGridInfo()
    End Function
    Public Sub AfterReportCreated(Report As CustomReport) Implements PrintReportGuidINT.AfterReportCreated
        Report.Title = PS.Gim.DisplayName
    End Sub
    Public Sub SetCmdParams(Cmd As MySqlServer.CustomCommand, RP As ReportPrint) Implements PrintReportGuidINT.SetCmdParams
        ' The main print procedure is skipped, and all other commands receive @doccode; the
        ' comparison ignores case under Option Compare Text.
        If Cmd.Commandtext = PS.Gim.PrintStpName Then Return
        Cmd.Parameters("@doccode", Document.DocCode)

    End Sub
End Class
