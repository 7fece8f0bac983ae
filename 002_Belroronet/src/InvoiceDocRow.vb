' Ties one accounting document row to an invoice, so that the row's direction, account and amount
' follow the invoice's type and totals. Assigning an invoice through the Invoice property computes
' those values and flags the invoice for saving. The base class's lifecycle events then save the
' invoice on the same command after the row is created or edited, mark it completed when the save
' finishes, and clear its link if a new row is rolled back. Deletion is refused unless
' InvoiceCls.DontInformForInvoiceDocDelete is set. The row's text comes from a stored procedure,
' with per-type resource formats as a fallback.
Imports PelvaVel

Public Class InvoiceDocRow
    Inherits DocRowCls

    ''' <summary>
    ''' Set only by the Invoice setter, so a row loaded by DetailCode alone never re-saves its
    ''' invoice in AfterCreate or AfterEdit.
    ''' </summary>
    Private InvoiceMustSave As Boolean
    Private _Invoice As InvoiceCls = Nothing
    Public Property Invoice() As InvoiceCls
        Get
            ' Built from DetailCode on first read when no invoice was assigned; this path leaves
            ' InvoiceMustSave False.
            If _Invoice Is Nothing Then
                _Invoice = New InvoiceCls(0, DetailCode)
            End If
            Return _Invoice
        End Get
        Set(ByVal value As InvoiceCls)
            _Invoice = value
            InvoiceMustSave = True
            ' Sell2, FromBuy and TransferOut post as AmountOut, while Buy, FromSell and TransferIn
            ' post as AmountIn; any other type leaves AmountStatus and AccountCode as they were.
            Select Case _Invoice.Type
                Case InvoiceCls.InvoiveTypeCST.Sell2
                    AmountStatus = DocRowCls.AmountStatusEnum.AmountOut
                    AccountCode = AppVar.InvoiceSellAccountCode
                Case InvoiceCls.InvoiveTypeCST.Buy
                    AmountStatus = DocRowCls.AmountStatusEnum.AmountIn
                    AccountCode = AppVar.InvoiceBuyAccountCode
                Case InvoiceCls.InvoiveTypeCST.FromSell
                    AmountStatus = DocRowCls.AmountStatusEnum.AmountIn
                    AccountCode = AppVar.InvoiceFromSellAccountCode
                Case InvoiceCls.InvoiveTypeCST.FromBuy
                    AmountStatus = DocRowCls.AmountStatusEnum.AmountOut
                    AccountCode = AppVar.InvoiceFromBuyAccountCode
                Case InvoiceCls.InvoiveTypeCST.TransferIn
                    AmountStatus = DocRowCls.AmountStatusEnum.AmountIn
                    AccountCode = AppVar.TransferInAccount
                Case InvoiceCls.InvoiveTypeCST.TransferOut
                    AmountStatus = DocRowCls.AmountStatusEnum.AmountOut
                    AccountCode = AppVar.TransferOutAccount
            End Select
            ' Example: TotalAmount 1000, InvoiceAmountMaliat 90, InvoiceAmountAvarez 10 and
            ' discount 50 give 950; with a currency, BaseRate 2 and CurRateDef 1 scale each term,
            ' giving 1900.
            If Invoice.CurrencyID <> 0 Then
                Amount = (_Invoice.TotalAmount * _Invoice.BaseRate / _Invoice.CurRateDef) - (Invoice.InvoiceAmountMaliat * _Invoice.BaseRate / _Invoice.CurRateDef) - (Invoice.InvoiceAmountAvarez * _Invoice.BaseRate / _Invoice.CurRateDef) + (Invoice.InvoiceTotalDiscountAmount * _Invoice.BaseRate / _Invoice.CurRateDef)
            Else
                Amount = (_Invoice.TotalAmount - Invoice.InvoiceAmountMaliat - Invoice.InvoiceAmountAvarez) + (Invoice.InvoiceTotalDiscountAmount)
            End If
        End Set
    End Property
    ''' <summary>
    ''' Goes through the property setter so that the account, direction and amount are derived and
    ''' the invoice is saved with the row.
    ''' </summary>
    Public Sub New(ByVal InvoiceVar As InvoiceCls)
        _Invoice = Nothing
        Me.Invoice = InvoiceVar
    End Sub
    ''' <summary>
    ''' For an existing row; the invoice is loaded only when Invoice is first read.
    ''' </summary>
    Public Sub New(ByVal DetailCode As Integer)
        MyBase.New(DetailCode)
        _Invoice = Nothing
    End Sub
    ''' <summary>
    ''' DetailCode exists only after the base insert, so it is written into the invoice's key here,
    ''' and the invoice is saved on the same command as the row.
    ''' </summary>
    Private Sub InvoiceDocRow_AfterCreate(ByVal CurrentCMD As PelvaVel.MySqlServer.CustomCommand) Handles Me.AfterCreate
        If Not InvoiceMustSave Then Return
        Invoice.FK_DocsysCode = Me.DetailCode
        Invoice.Save(CurrentCMD, False)
    End Sub
    Private Sub InvoiceDocRow_AfterEdit(ByVal CurrentCMD As PelvaVel.MySqlServer.CustomCommand) Handles Me.AfterEdit
        If Not InvoiceMustSave Then Return
        Invoice.Save(CurrentCMD, False)
    End Sub

    ''' <summary>
    ''' Throwing here aborts the row delete unless the shared flag allows it.
    ''' </summary>
    Private Sub InvoiceDocRow_BeforeDelete(ByVal CurrentCMD As PelvaVel.MySqlServer.CustomCommand) Handles Me.BeforeDelete
        If Not InvoiceCls.DontInformForInvoiceDocDelete Then Throw New Exception(My.Resources.InvoiceDeletewithDocMsg)
    End Sub
    Overrides ReadOnly Property CanUseForUserDefine As Boolean
        Get
            Return False
        End Get
    End Property
    Private Sub InvoiceDocRow_SaveCompleted(Sender As DocRowCls) Handles Me.SaveCompleted
        Invoice.Completed()
    End Sub
    ''' <summary>
    ''' A rolled-back insert leaves no saved row, so the key assigned in AfterCreate is reset to 0.
    ''' </summary>
    Private Sub InvoiceDocRow_SaveRollBacked(Sender As DocRowCls) Handles Me.SaveRollBacked
        If RecentAdd Then
            Invoice.FK_DocsysCode = 0
        End If
    End Sub
    Public Overrides Function AutoComment() As String
        Return Me.ToString
    End Function
    ''' <summary>
    ''' Placeholders filled below: {0} invoice number, {1} invoice date, {2} payment date, {3}
    ''' DocCode, {4} date difference between invoice and payment.
    ''' </summary>
    Overrides Function ToString() As String
        Dim StrFormat = ""
        Dim InvoiceNo As Integer = 0
        Try
            Dim CMD As New MySqlServer.CustomCommand("STPGetInvoiceDocRowToString", Nothing, CommandType.StoredProcedure)
            With CMD
                Try
                    .Parameters("@InvoiceType", Invoice.Type, "@InvoiceSysCode", Invoice.InvoiceSerial)
                    .Parameter("@OutPutTXT", "", 4000, ParameterDirection.Output)
                    .Execute()
                    StrFormat = .Parameter("@OutPutTXT")
                Catch ex As Exception
                    ' Rethrown so the outer handler replaces any procedure failure with the
                    ' resource format for the invoice type.
                    Throw ex
                Finally
                    .Dispose()
                End Try
            End With

        Catch ex As Exception
            Select Case Invoice.Type
                Case InvoiceCls.InvoiveTypeCST.Buy
                    StrFormat = My.Resources.BuyInvoiceDocRowToString
                Case InvoiceCls.InvoiveTypeCST.FromBuy
                    StrFormat = My.Resources.FromBuyInvoiceDocRowToString
                Case InvoiceCls.InvoiveTypeCST.FromSell
                    StrFormat = My.Resources.FromSellInvoiceDocRowToString
                Case InvoiceCls.InvoiveTypeCST.Sell2
                    StrFormat = My.Resources.SellInvoiceDocRowToString
                Case InvoiceCls.InvoiveTypeCST.TransferIn
                    StrFormat = My.Resources.TransferInInvoiceDocRowToString
                Case InvoiceCls.InvoiveTypeCST.TransferOut
                    StrFormat = My.Resources.TransferOutInvoiceDocRowToString
            End Select
        End Try

        ' Each type's setting chooses InvoiceNo or InvoiceSerial; both transfer types share the
        ' Transfer setting.
        Select Case Invoice.Type
            Case InvoiceCls.InvoiveTypeCST.Buy
                InvoiceNo = IIf(ProgramSetting.Invoice.Buy.UserInvoiceNoForDoc, Invoice.InvoiceNo, Invoice.InvoiceSerial)
            Case InvoiceCls.InvoiveTypeCST.FromBuy
                InvoiceNo = IIf(ProgramSetting.Invoice.FromBuy.UserInvoiceNoForDoc, Invoice.InvoiceNo, Invoice.InvoiceSerial)
            Case InvoiceCls.InvoiveTypeCST.FromSell
                InvoiceNo = IIf(ProgramSetting.Invoice.FromSell.UserInvoiceNoForDoc, Invoice.InvoiceNo, Invoice.InvoiceSerial)
            Case InvoiceCls.InvoiveTypeCST.Sell2
                InvoiceNo = IIf(ProgramSetting.Invoice.Sell.UserInvoiceNoForDoc, Invoice.InvoiceNo, Invoice.InvoiceSerial)
            Case InvoiceCls.InvoiveTypeCST.TransferIn
                InvoiceNo = IIf(ProgramSetting.Invoice.Transfer.UserInvoiceNoForDoc, Invoice.InvoiceNo, Invoice.InvoiceSerial)
            Case InvoiceCls.InvoiveTypeCST.TransferOut
                InvoiceNo = IIf(ProgramSetting.Invoice.Transfer.UserInvoiceNoForDoc, Invoice.InvoiceNo, Invoice.InvoiceSerial)
        End Select
        ' The date shows as InvoiceMiladiDate in short format when MiladiDate is on, otherwise as
        ' InvoiceDate unchanged.
        Return String.Format(StrFormat, InvoiceNo, IIf(LocalSets.MYDate.MiladiDate, Me.Invoice.InvoiceMiladiDate.ToString("d"), Me.Invoice.InvoiceDate), Me.Invoice.PaymentDate, DocCode, LocalSets.MYDate.DifferentDate(LocalSets.MYDate.CCDate(Me.Invoice.InvoiceDate), LocalSets.MYDate.CCDate(Me.Invoice.PaymentDate)))
    End Function
End Class
