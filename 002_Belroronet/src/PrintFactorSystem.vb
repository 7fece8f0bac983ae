' Prints an invoice through PrintReportSystem and picks the grid info by invoice type and flags.
' PrintFactor runs the policy check for the type, then builds an instance and prints it. When no
' grid info is given, the constructor resolves one through InvoiceGim and RefrenceName. During
' printing the report calls back AfterReportCreated and SetCmdParams on this instance, and both
' read the stored Invoice. Option Compare Text makes the string comparisons in this file
' case-insensitive.
Option Compare Text

Imports PelvaVel
Imports PelvaVel.MySqlServer

Public Class PrintFactorSystem
    Implements PrintReportGuidINT
    Public WithEvents PS As PrintReportSystem
    Public Invoice As InvoiceCls

    Public Sub New(_Invoice As InvoiceCls, Optional _Gim As GridInfosManager.GridInfosCLS = Nothing)
        Invoice = _Invoice
        If _Gim Is Nothing Then _Gim = InvoiceGim(_Invoice.Type, _Invoice.Amani, _Invoice.Movaghat)
        PS = New PrintReportSystem(_Gim, Me)
    End Sub

    Public Shared Sub PrintFactor(_Invoice As InvoiceCls, Optional Complete As Boolean = False, Optional _Gim As GridInfosManager.GridInfosCLS = Nothing)

        ' The policy check runs outside the Try, so anything it throws reaches the caller instead
        ' of the error box; types not listed here skip the check.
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

            ' True hides the status dialog, and 0 lets each print-order entry use its own layout.
            PF.PS.PrintReport(Complete, True, 0)
        Catch ex As Exception
            MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, Reflection.MethodBase.GetCurrentMethod(), ""))
        End Try
    End Sub

    Public Shared Function RefrenceName(Type As InvoiceCls.InvoiveTypeCST, Optional Amani As Boolean = False, Optional Movaghat As Boolean = False) As String

        Select Case Type
            Case InvoiceCls.InvoiveTypeCST.Sell2
                ' Amani is tested first, so Sell2 with both Amani and Movaghat true gives
                ' "InvoiceSellAmani".
                If Amani Then
                    Return "InvoiceSellAmani"
                ElseIf Movaghat Then
                    Return "InvoiceSellMovaghat"
                Else
                    Return "InvoiceSell"
                End If
            Case InvoiceCls.InvoiveTypeCST.Buy
                Return "InvoiceBuy"
            Case InvoiceCls.InvoiveTypeCST.FromBuy
                Return "InvoiceFromBuy"
            Case InvoiceCls.InvoiveTypeCST.FromSell
                Return "InvoiceFromSell"
            Case InvoiceCls.InvoiveTypeCST.TransferIn
                Return "InvoiceTransferIn"
            Case InvoiceCls.InvoiveTypeCST.TransferOut
                Return "InvoiceTransferOut"
            ' Any other type falls back to the plain sell name.
            Case Else
                Return "InvoiceSell"
        End Select
    End Function

    Public Shared Function InvoiceGim(Type As InvoiceCls.InvoiveTypeCST, Optional Amani As Boolean = False, Optional Movaghat As Boolean = False) As GridInfosManager.GridInfosCLS
        Return New GridInfosManager(RefrenceName(Type, Amani, Movaghat), Nothing).DefaultGridInfo
    End Function
    Public Shared Function InvoiceGim(Invoice As InvoiceCls) As GridInfosManager.GridInfosCLS
        Return InvoiceGim(Invoice.Type, Invoice.Amani, Invoice.Movaghat)
    End Function

#Region "PrintReportGuid"
    Public Sub AfterReportCreated(Report As CustomReport) Implements PrintReportGuidINT.AfterReportCreated
        ' An empty customer name leaves the report's existing title in place.
        If Invoice.CustomerName <> "" Then Report.Title = Invoice.CustomerName
    End Sub

    Public Sub SetCmdParams(Cmd As CustomCommand, RP As ReportPrint) Implements PrintReportGuidINT.SetCmdParams
        ' The command whose text matches the grid info's print procedure name gets the invoice
        ' type under "type"; every other command gets the serial number as "@SerialNo".
        If Cmd.Commandtext = RP._GIM.PrintStpName Then
            Cmd.Parameters("type", Invoice.Type)
        Else
            Cmd.Parameters("@SerialNo", Invoice.InvoiceSerial)
        End If
    End Sub
#End Region
End Class
