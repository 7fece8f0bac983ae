' A document row that takes an incoming cheque back onto the AppVar.CheckInAccoutCode account,
' always as an incoming amount. The attached CheckInDocRow supplies the row's amount and its text.
' Saving the row updates that cheque's record in CheckInTBL to point at this row and its document.
' Deleting the row hands the cheque back to the row named by LinkRtnFrom through
' STPCheckInOutUpdate.
Imports PelvaVel

Public Class CheckInOutBackDocRow
    Inherits DocRowCls
    Private _CheckIn As CheckInDocRow
    ''' <summary>
    ''' Setting a cheque copies its Amount into this row, and clearing it zeroes both Amount and
    ''' LinkFrom. LinkFrom is not set from the cheque here.
    ''' </summary>
    Public Property CheckIn As CheckInDocRow
        Get
            Return _CheckIn
        End Get
        Set(ByVal value As CheckInDocRow)
            If value Is Nothing Then
                _CheckIn = Nothing
                Amount = 0
                LinkFrom = 0
            Else
                _CheckIn = value
                Amount = value.Amount
            End If
        End Set
    End Property

    Public Sub New(CheckRow As CheckInDocRow)
        MyBase.New(New AccountCls(AppVar.CheckInAccoutCode, 0, False))
        Me.CheckIn = CheckRow
        AmountStatus = AmountStatusEnum.AmountIn
    End Sub
    Public Sub New()
        MyBase.New(New AccountCls(AppVar.CheckInAccoutCode, 0, False))
        AmountStatus = AmountStatusEnum.AmountIn
    End Sub
    ''' <summary>
    ''' A row loaded by detail code rebuilds its cheque from LinkRtnMain.
    ''' </summary>
    Public Sub New(DetailCode As Integer)
        MyBase.New(DetailCode)
        CheckIn = New CheckInDocRow(LinkRtnMain)
    End Sub
    ''' <summary>
    ''' A copied row keeps the base fields but starts with Amount 0.
    ''' </summary>
    Public Overrides Function NewRow(MakeCopy As Boolean) As DocRowCls
        Dim r As New CheckInOutBackDocRow()
        If MakeCopy Then
            Copy(r)
            r.Amount = 0
        End If
        Return r
    End Function
    Public Overrides Function AutoComment() As String
        Return My.Resources.Resources.CheckInOutBackAutoComment & ToString()
    End Function
    Public Overrides Function ToString() As String
        Return CheckIn.ToString()
    End Function
    Public Overrides ReadOnly Property Type As DocRowTypeCst
        Get
            Return DocRowTypeCst.CheckInOutBack
        End Get
    End Property


    ''' <summary>
    ''' Runs on AfterCreate and AfterEdit inside the caller's command. It sets the cheque found by
    ''' CheckIn.DetailCode to status 6, moves it to this row's SeccondAccount, records this row and
    ''' document as its last ones, and clears both pass dates. CheckIn must be set before saving.
    ''' </summary>
    Private Sub Me_BeforeDelete(CurrentCMD As MySqlServer.CustomCommand) Handles MyBase.AfterCreate, MyBase.AfterEdit
        Dim CMD As New MySqlServer.CustomCommand("update CheckInTBL set StatusID=6 ,ToAccountSysCode=@AccountCode,LastDocDetail=@LastDocDetail,LastDocCode=@LastDocCode,PassDate=@PassDate,PassMiladiDate=@PassMiladiDate  where FK_DocSysCode=@DetailCode", Nothing, CommandType.Text, CurrentCMD, False, False, 0)
        'Change Check Status and pass date
        CMD.Parameters("DetailCode", CheckIn.DetailCode, "AccountCode", SeccondAccount, "LastDocDetail", DetailCode, "LastDocCode", DocCode,
                        "PassDate", System.DBNull.Value, "PassMiladiDate", System.DBNull.Value)
        CMD.Execute(True)
        CMD.Dispose()
    End Sub
    ''' <summary>
    ''' Gives the cheque back to the row it was paid back from (LinkRtnFrom), as that row's save
    ''' writes it: its payee, its row and document, today's pass date.
    ''' </summary>
    Private Sub Me_BeforeRemove(CurrentCMD As MySqlServer.CustomCommand) Handles MyBase.BeforeDelete
        ' Spend is the row the cheque was paid back from, and its SeccondAccount becomes the
        ' payee. IsReturnToOwner is true when that account equals the cheque's Belongto.
        Dim Spend As New DocRowCls(LinkRtnFrom, CurrentCMD)
        Dim CMD As New MySqlServer.CustomCommand("[STPCheckInOutUpdate]", Nothing, CommandType.StoredProcedure, CurrentCMD)
        CMD.Parameters("DocDetailCode", CheckIn.DetailCode, "PassDate", AppVar.TodayDate, "PassMiladiDate", AppVar.TodayMiladiDate, "LastDocDetail", LinkRtnFrom, "ToAccountSysCode", Spend.SeccondAccount, "LastDocCode", Spend.DocCode, "IsReject", CheckIn.IsReject, "RejectDate", CheckIn.RejectDate, "IsReturnToOwner", Spend.SeccondAccount = CheckIn.Belongto)
        CMD.Execute(True)
        CMD.Dispose()
    End Sub
    ''' <summary>
    ''' Only AmountIn is valid. Reading throws if an outgoing amount is present, and the setter
    ''' throws for any other value, so the constructors' assignment acts as a check rather than a
    ''' change.
    ''' </summary>
    Public Overrides Property AmountStatus As AmountStatusEnum
        Get
            If AmountOut > 0 Then
                Throw New MyObjects.CustomException(My.Resources.Resources.AmountStatusIsNotCorrect)
            Else
                Return AmountStatusEnum.AmountIn
            End If
        End Get
        Set
            If Not Value = AmountStatus Then
                Throw New MyObjects.CustomException(My.Resources.Resources.AmountStatusIsRongMsg)
            End If
        End Set
    End Property

End Class
