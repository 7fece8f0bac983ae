' A row that takes an incoming cheque out of the cheque account, or out of the in-bank account,
' and records on that cheque where it went. Assigning the cheque copies its amount and its row
' code into this row. Create and edit share one handler. It writes the destination account,
' today's pass date, the reject flags and this row's links onto the cheque, and it refuses to run
' if a returning document already references the row. Deleting writes empty values back to those
' cheque fields. The amount must always be outgoing.
Option Strict On
Imports PelvaVel
Imports PelvaVel.MySqlServer
Imports PelvaVel.MyObjects
Public Class CheckInOutDocRow
    Inherits DocRowCls
    Public IsReject As Boolean
    Public RejectDate As String
    Private _CheckIn As CheckInDocRow
    ''' <summary>
    ''' Setting the cheque keeps Amount and LinkFrom in step with it, and Nothing clears both to 0.
    ''' For example, a cheque with DetailCode 57 sets LinkFrom to 57 and takes the cheque's amount.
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
                LinkFrom = value.DetailCode
            End If

        End Set
    End Property
    Public Sub New(ByVal CheckRow As CheckInDocRow, Optional ByVal IsInBank As Boolean = False)
        ' IIf evaluates both codes and returns an Object, hence the CInt. IsInBank picks the
        ' in-bank cheque account.
        MyBase.New(New AccountCls(CInt(IIf(IsInBank, AppVar.CheckIn_InBankAccoutCode, AppVar.CheckInAccoutCode)), 0))
        IsReject = False
        RejectDate = ""
        CheckIn = CheckRow
        ' This runs after the cheque is assigned, so it checks a row whose amount has already been
        ' taken from the cheque.
        AmountStatus = AmountStatusEnum.AmountOut
    End Sub
    Public Sub New()
        MyBase.New(New AccountCls(AppVar.CheckInAccoutCode, 0))
        IsReject = False
        RejectDate = ""
        AmountStatus = AmountStatusEnum.AmountOut
    End Sub
    Public Sub New(ByVal DetailCode As Integer)
        MyBase.New(DetailCode)
        IsReject = False
        RejectDate = ""
        ' A loaded row uses LinkRtnMain when it is set, and otherwise LinkFrom. Assigning through
        ' the property makes Amount follow the cheque's amount again.
        If LinkRtnMain <> 0 Then
            CheckIn = New CheckInDocRow(LinkRtnMain)
        Else
            CheckIn = New CheckInDocRow(LinkFrom)
        End If
    End Sub
    Public Overrides Function NewRow(ByVal MakeCopy As Boolean) As DocRowCls
        Dim R As New CheckInOutDocRow
        If MakeCopy Then
            Copy(R)
            ' The copy keeps the base fields but not the amount. It also has no cheque until
            ' CheckIn is assigned.
            R.Amount = 0
        End If
        Return R
    End Function
    Public Overrides Function AutoComment() As String
        If IsReject Then
            Return My.Resources.CheckInOutBackToOwner & ToString()
        Else
            Return My.Resources.CheckInOutAutoComment & ToString()
        End If
    End Function

    Public Overrides Function ToString() As String
        ' This needs CheckIn to be set and delegates the text to the cheque.
        Return _CheckIn.ToString
    End Function

    Public Function HasReturnedDoc(Optional ByVal CurCmd As CustomCommand = Nothing) As Boolean
        Dim StSt As String = "select count(*) as ReternedCount from DocLinkSndTBL where FK_FstDocDetail=@DetailCode"
        Dim Cmd As New CustomCommand(StSt, , , CurCmd)
        Cmd.Parameters("@DetailCode", DetailCode)
        ' The count starts at 1, so if the query returns no row, the row is treated as already
        ' returned and the update is refused.
        Dim ReternedCount As Integer = 1
        If Cmd.Read Then ReternedCount = CInt(Cmd.Field("ReternedCount"))
        If ReternedCount > 0 Then
            MyMsgBox(My.Resources.CheckInOutHasReturnDocAndCanNotUpdate, MsgBoxStyle.Exclamation)
            Cmd.Dispose()
            Return True
        End If
        Cmd.Dispose()
        Return False
    End Function
    ''' <summary>
    ''' One handler covers both create and edit. When the destination account equals the cheque's
    ''' Belongto, the move is flagged as a return to its owner.
    ''' </summary>
    Private Sub Me_AfterCreate(ByVal CurrentCMD As CustomCommand) Handles Me.AfterCreate, Me.AfterEdit
        If HasReturnedDoc() Then Throw New NullException
        Dim IsReturnToOwner As Boolean = False
        If SeccondAccount = _CheckIn.Belongto Then
            IsReturnToOwner = True
        End If
        Dim CmdDetail As New CustomCommand("[STPCheckInOutUpdate]", , CommandType.StoredProcedure, CurrentCMD)
        CmdDetail.Parameters("DocDetailCode", _CheckIn.DetailCode, "PassDate", AppVar.TodayDate, "PassMiladiDate", AppVar.TodayMiladiDate, "LastDocDetail", DetailCode, "ToAccountSysCode", SeccondAccount, "LastDocCode", DocCode, "IsReject", IsReject, "RejectDate", RejectDate, "IsReturnToOwner", IsReturnToOwner)
        CmdDetail.Execute(Refresh_Table:=True)
        CmdDetail.Dispose()
    End Sub

    Private Sub Me_BeforeDelete(ByVal CurrentCMD As CustomCommand) Handles Me.BeforeDelete
        Dim CmdDetail As New CustomCommand("[STPCheckInOutUpdate]", , CommandType.StoredProcedure, CurrentCMD)
        ' Each field written on create is reset here, with nulls for the dates and 0 or False for
        ' the links and flags, which undoes this row's mark on the cheque.
        CmdDetail.Parameters("DocDetailCode", _CheckIn.DetailCode, "PassDate", DBNull.Value, "PassMiladiDate", DBNull.Value, "LastDocDetail", 0, "ToAccountSysCode", 0, "LastDocCode", 0, "IsReject", False, "RejectDate", DBNull.Value, "IsReturnToOwner", False)
        CmdDetail.Execute(Refresh_Table:=True)
        CmdDetail.Dispose()
    End Sub

    Public Overrides ReadOnly Property Type() As DocRowTypeCst
        Get
            Return DocRowTypeCst.CheckInOut
        End Get
    End Property

    Public Overrides Property AmountStatus() As DocRowCls.AmountStatusEnum
        Get
            ' An incoming amount makes the row invalid, and the setter accepts only AmountOut.
            If AmountIn > 0 Then Throw New CustomException(My.Resources.AmountStatusIsNotCorrect)
            Return DocRowCls.AmountStatusEnum.AmountOut
        End Get
        Set(ByVal value As DocRowCls.AmountStatusEnum)
            If value <> AmountStatus Then
                Throw New CustomException(My.Resources.AmountStatusIsRongMsg)
            End If
        End Set
    End Property
End Class
