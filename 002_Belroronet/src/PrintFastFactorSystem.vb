' Prints an invoice from data held in memory rather than from a query, using the "SimpleInvoice"
' grid info unless another is given. The constructor builds one report per layout of the print
' order and caches them by layout id, so it must run before FastPrint, which reads Report and the
' cache. FastPrint packs the invoice into an "Invoice" table and its body into a "Detail" table,
' gives that set to every cached report and prints each one. The reports call back
' AfterReportCreated and SetCmdParams on this instance, while the shared PrintFactor prints
' through PrintFactorSystem.
Option Compare Text

Imports System.Collections.Generic
Imports PelvaVel
Imports PelvaVel.MySqlServer

Public Class PrintFastFactorSystem
    Implements PrintReportGuidINT

    Public WithEvents PS As PrintReportSystem

    Public Invoice As InvoiceCls
    Public PrintSetting As LayoutPrintingSetting
    Public P As LayoutPrintingSetting.PrintingOrder
    Public Report As CustomReport
    Public Gim As GridInfosManager.GridInfosCLS
    Public RP As ReportPrint
    Private _PrintReportGuid As PrintReportGuidINT
    ''' <summary>
    ''' Reports keyed by layout id, filled by EntryReport and reused, so each layout is built once
    ''' per instance.
    ''' </summary>
    Private _Reports As New Dictionary(Of Integer, CustomReport)
    Private _SpecificLayouID As Integer


    Public Sub New(_Invoice As InvoiceCls,
                   Optional _Gim As GridInfosManager.GridInfosCLS = Nothing,
                   Optional Complete As Boolean = False,
                   Optional DontShowStatusDlg As Boolean = False,
                   Optional SpecificLayouID As Integer = 0)

        Invoice = _Invoice
        If _Gim Is Nothing Then _Gim = InvoiceGim()
        PrintSetting = New LayoutPrintingSetting(_Gim, Complete)
        Gim = _Gim
        ' Every ReportPrint built later gets this instance as its callback, so the title and
        ' command parameters come from Invoice.
        _PrintReportGuid = Me

        ' A specific layout turns off layout selection, and EntryReport then maps every entry to
        ' that id.
        If SpecificLayouID > 0 Then PrintSetting.SelectLayouts = False
        _SpecificLayouID = SpecificLayouID
        ' This loop uses the P field. A report is built for each order entry's layout and kept in
        ' _Reports; Report holds the last one, and P is left on the last entry.
        For Each P In PrintSetting.PrintOrderCollection
            Report = EntryReport(P)
        Next
    End Sub

    Public Sub FastPrint(Invoice As InvoiceCls)
        Dim DtInvoice As New DataTable
        With DtInvoice
            ' The columns are added without a type, so they hold strings and each invoice value
            ' below is stored in its string form.
            .Columns.Add("UName")
            .Columns.Add("InvoiceAmount")
            .Columns.Add("CostAmount")
            .Columns.Add("TotalAmount")
            .Columns.Add("Comment")
            .Columns.Add("InvoiceSerialNo")
            .Columns.Add("PaymentDate")
            .Columns.Add("InvoiceDate")
            .Columns.Add("InvoiceNo")
            .Columns.Add("SysDate")
            .Columns.Add("CustomerName")
        End With

        Dim DRv As DataRow
        DRv = DtInvoice.NewRow
        DRv("UName") = Invoice.UserName
        DRv("InvoiceAmount") = Invoice.InvoiceAmount
        DRv("CostAmount") = Invoice.CostAmount
        DRv("TotalAmount") = Invoice.TotalAmount
        DRv("Comment") = Invoice.Comment
        DRv("InvoiceSerialNo") = Invoice.InvoiceSerial
        DRv("PaymentDate") = Invoice.PaymentDate
        DRv("InvoiceDate") = Invoice.InvoiceDate
        DRv("InvoiceNo") = Invoice.InvoiceNo
        DRv("SysDate") = Invoice.SysDate
        DRv("CustomerName") = Invoice.CustomerName
        DtInvoice.Rows.Add(DRv)
        ' AcceptChanges marks the single row as unchanged, leaving one header row in the table.
        DtInvoice.AcceptChanges()
        DtInvoice.TableName = "Invoice"

        Dim DS As DataSet
        DS = New DataSet
        DS.Tables.Add(DtInvoice)

        ' The variable is reused here: the invoice's body table, renamed "Detail", becomes the
        ' second table beside the one-row "Invoice" table.
        DtInvoice = Invoice.InvoiceBody
        DtInvoice.TableName = "Detail"
        DS.Tables.Add(DtInvoice)

        ' Report is the last report the constructor built; the loop below also gives the same set
        ' to every cached report.
        Report.DataSource = DS

        Try
            ' Each entry's report built by the constructor is printed with that entry's printer
            ' settings, CopyCount times each. For example, 2 entries and 3 copies give 6 prints.
            ' The order is read again here, so its entries may differ from the constructor's.
            For Each P In PrintSetting.PrintOrderCollection
                Dim EntryRep As CustomReport = EntryReport(P)
                EntryRep.DataSource = DS
                For index = 1 To PrintSetting.CopyCount()
                    EntryRep.Print(P.PrinterName, P.ShowPreview, P.SelectPrinter, False)
                Next
            Next
        Catch ex As Exception
            MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, Reflection.MethodBase.GetCurrentMethod(), ""))
        End Try
    End Sub

    ''' <summary>
    ''' The report of the entry's layout (or of the specific layout), built on first use and kept.
    ''' </summary>
    Private Function EntryReport(P As LayoutPrintingSetting.PrintingOrder) As CustomReport
        ' With a specific layout, every entry gives the same key. A specific id of 7 with entries
        ' on layouts 3 and 5 builds one report for 7 and reuses it.
        Dim LayoutId As Integer = IIf(_SpecificLayouID = 0, P.LayOutId, _SpecificLayouID)
        If Not _Reports.ContainsKey(LayoutId) Then
            _Reports(LayoutId) = New ReportPrint(Gim, Nothing, _PrintReportGuid, GridLayoutManagerCTRL.PrintModeEnum.GridAutoMode).GetReport(LayoutId, False)
        End If
        Return _Reports(LayoutId)
    End Function

    ''' <summary>
    ''' This is the same policy check as in PrintFactorSystem, and it runs outside the Try, so its
    ''' exceptions reach the caller.
    ''' </summary>
    Public Shared Sub PrintFactor(_Invoice As InvoiceCls, Optional Complete As Boolean = False, Optional _Gim As GridInfosManager.GridInfosCLS = Nothing)

        Select Case _Invoice.Type
            Case InvoiceCls.InvoiveTypeCST.Buy
                CheckPolicy(UsermanagerCls.PolicyEnum.Invoice_Buy, False)
            Case InvoiceCls.InvoiveTypeCST.Sell2
                CheckPolicy(UsermanagerCls.PolicyEnum.Invoice_Sell, False)
            Case InvoiceCls.InvoiveTypeCST.FromBuy
                CheckPolicy(UsermanagerCls.PolicyEnum.Invoice_FromBuy, False)
            Case InvoiceCls.InvoiveTypeCST.FromSell
                CheckPolicy(UsermanagerCls.PolicyEnum.Invoice_FromSell, False)
            Case InvoiceCls.InvoiveTypeCST.TransferIn
                CheckPolicy(UsermanagerCls.PolicyEnum.Invoice_TransferIn, False)
            Case InvoiceCls.InvoiveTypeCST.TransferOut
                CheckPolicy(UsermanagerCls.PolicyEnum.Invoice_TransferOut, False)
        End Select
        Try
            Dim PF = New PrintFactorSystem(_Invoice, _Gim)
            PF.PS.PrintReport(Complete, True, 0)
        Catch ex As Exception
            MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, Reflection.MethodBase.GetCurrentMethod(), ""))
        End Try
    End Sub

    Public Shared Function InvoiceGim() As GridInfosManager.GridInfosCLS
        ' This is the default grid info when the constructor gets none.
        Return New GridInfosManager("SimpleInvoice", Nothing).DefaultGridInfo
    End Function

#Region "PrintReportGuid"
    Public Sub AfterReportCreated(Report As CustomReport) Implements PrintReportGuidINT.AfterReportCreated
        If Invoice.CustomerName <> "" Then Report.Title = Invoice.CustomerName
    End Sub

    Public Sub SetCmdParams(Cmd As CustomCommand, RP As ReportPrint) Implements PrintReportGuidINT.SetCmdParams
        ' Option Compare Text makes this match case-insensitive; the print procedure gets the
        ' type, and any other command gets the serial number.
        If Cmd.Commandtext = RP._GIM.PrintStpName Then
            Cmd.Parameters("type", Invoice.Type)
        Else
            Cmd.Parameters("@SerialNo", Invoice.InvoiceSerial)
        End If
    End Sub
#End Region
End Class
