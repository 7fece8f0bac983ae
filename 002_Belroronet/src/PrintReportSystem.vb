' Runs the print loop shared by the print classes. For each entry of the grid info's print order
' it builds a report through ReportPrint, passing the callback object given at construction. It
' then prints that report CopyCount times with the entry's printer settings.
Imports PelvaVel

Public Class PrintReportSystem
    Public Gim As GridInfosManager.GridInfosCLS
    Dim PR As ReportPrint
    Dim _PrintReportGuid As PrintReportGuidINT

    Sub New(_Gim As GridInfosManager.GridInfosCLS, Optional PrintreportGuid As PrintReportGuidINT = Nothing)
        Gim = _Gim
        _PrintReportGuid = PrintreportGuid
    End Sub

    Public Sub PrintReport(Optional Complete As Boolean = False, Optional DontShowStatusDlg As Boolean = False, Optional SpecificLayouID As Integer = 0)
        Dim Report As CustomReport
        Try
            Dim Printsetting = New LayoutPrintingSetting(Gim, Complete)
            ' A specific layout turns off layout selection and replaces the entry's own layout for
            ' every entry.
            If SpecificLayouID > 0 Then
                Printsetting.SelectLayouts = False
            End If
            For Each P As LayoutPrintingSetting.PrintingOrder In Printsetting.PrintOrderCollection
                Report = New ReportPrint(Gim, Nothing, _PrintReportGuid, GridLayoutManagerCTRL.PrintModeEnum.GridAutoMode).GetReport(IIf(SpecificLayouID = 0, P.LayOutId, SpecificLayouID), False)
                ' A missing report ends the whole run, so later entries are not printed.
                If Report Is Nothing Then Exit Sub
                Report.ShowPrintStatusDialog = Not DontShowStatusDlg
                For index = 1 To Printsetting.CopyCount()
                    Report.Print(P.PrinterName, P.ShowPreview, P.SelectPrinter, False)
                Next

            Next
        Catch ex As Exception
            MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, Reflection.MethodBase.GetCurrentMethod(), ""))
        End Try

    End Sub
End Class
