' Prints an inventory transfer. The report settings come from the caller or from the default grid
' info for a reference name chosen by the inventory's type. The shared PrintInventory checks a buy
' or sell policy by type before building the instance and calling PrintReport. Through
' PrintReportGuidINT, the main print procedure receives the type, and every other command receives
' the inventory serial.
Option Compare Text
Imports PelvaVel
Imports Belroro.net.InventoryCls

Public Class PrintInventorySystem
    Implements PrintReportGuidINT
    Public WithEvents PS As PrintReportSystem
    Public Inventory As InventoryCls
    Public Sub New(_Inventory As InventoryCls, Optional _Gim As GridInfosManager.GridInfosCLS = Nothing)
        Inventory = _Inventory
        If _Gim Is Nothing Then _Gim = InventoryGim(_Inventory.Type)
        PS = New PrintReportSystem(_Gim, Me)
    End Sub
    Public Shared Sub PrintInventory(_Inventory As InventoryCls, Optional Complete As Boolean = False, Optional _Gim As GridInfosManager.GridInfosCLS = Nothing)
        ' Only TransferIn and TransferOut trigger a policy check, and it runs outside the Try, so
        ' its exceptions reach the caller rather than the error box.
        Select Case _Inventory.Type
            Case InventoryTypeCST.TransferIn
                CheckPolicy(UsermanagerCls.PolicyEnum.Invoice_Buy, False)
            Case InventoryTypeCST.TransferOut
                CheckPolicy(UsermanagerCls.PolicyEnum.Invoice_Sell, False)
        End Select

        Try
            Dim Print As New PrintInventorySystem(_Inventory, _Gim)
            Print.PS.PrintReport(Complete, True, 0)
        Catch ex As Exception
            MyMsg.MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, Reflection.MethodBase.GetCurrentMethod(), ""))
        End Try
    End Sub
    Public Shared Function RefrenceName(Type As InvoiceCls.InvoiveTypeCST) As String
        ' Buy maps to "TransferIn" and Sell2 to "TransferOut"; every other value returns Nothing.
        Select Case Type
            Case InvoiceCls.InvoiveTypeCST.Buy : Return "TransferIn"
            Case InvoiceCls.InvoiveTypeCST.Sell2 : Return "TransferOut"
        End Select
        Return Nothing
    End Function
    Public Shared Function InventoryGim(Type As InventoryCls.InventoryTypeCST) As GridInfosManager.GridInfosCLS
        ' The inventory type is converted to the invoice type enum by its underlying value before
        ' the name lookup.
        Return New GridInfosManager(RefrenceName(CType(Type, InvoiceCls.InvoiveTypeCST)), Nothing).DefaultGridInfo()
    End Function
    Public Shared Function InventoryGim(Inventory As InventoryCls) As GridInfosManager.GridInfosCLS
        Return InventoryGim(Inventory.Type)
    End Function
    ''' <summary>
    ''' The report title is left as the report system set it.
    ''' </summary>
    Public Sub AfterReportCreated(Report As CustomReport) Implements PrintReportGuidINT.AfterReportCreated
    End Sub
    Public Sub SetCmdParams(Cmd As PelvaVel.MySqlServer.CustomCommand, RP As ReportPrint) Implements PrintReportGuidINT.SetCmdParams
        ' Case-insensitive under Option Compare Text; the print procedure gets only "type", and
        ' the other commands fall through to @SerialNo.
        If Cmd.Commandtext = RP._GIM.PrintStpName Then
            Cmd.Parameters("type", Inventory.Type)
            Return
        End If
        Cmd.Parameters("@SerialNo", Inventory.InventorySerial)
    End Sub
End Class
