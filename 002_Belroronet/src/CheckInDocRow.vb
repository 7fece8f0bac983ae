' An incoming cheque row: the cheque's serial, dates, bank and owner details, and its current
' status with links to the rows and documents that last moved it. Shared helpers list banks and
' inquiry statuses. They also move a cheque into a bank or back, creating or reversing a separate
' document and deleting it if the status procedure fails. Creating a row stores the cheque as
' Receive and points its last links at itself. Editing updates only the descriptive fields, and
' deleting is refused once a bank document is recorded. The amount must always be incoming.
Option Compare Text
Imports PelvaVel
Imports PelvaVel.MySqlServer
Imports PelvaVel.MyObjects
Public Class CheckInDocRow
    Inherits DocRowCls

    ''' <summary>
    ''' Returns every row of the bank list table, sorted by bank name.
    ''' </summary>
    Public Shared Function BankList() As DataTable
        Dim Cmd As New CustomCommand("select * from InfoBankListForCheckInTBL order by bankname")
        Dim tb As DataTable = Cmd.Fill
        Cmd.Dispose()
        Return tb
    End Function
    Public Shared Function SayadiInquiryStatusList() As DataTable
        Dim Cmd As New CustomCommand("select ID,Title,Comment from CheckInCreditStatusTBL")
        Dim tb As DataTable = Cmd.Fill
        Cmd.Dispose()
        Return tb
    End Function

    ''' <summary>
    ''' SerialNo, CheckDate and ACCNo together form the key that IsDuplicate checks.
    ''' </summary>
    Public SerialNo As Long
    Public CheckComment As String
    Public BankName As String
    Public BankAccountCode As Integer
    Public CheckDate As String
    Public CheckMiladiDate As Date
    Public Belongto As Integer
    Public ACCNo As String
    Public SayadiCode As String
    Public IsTransferred As Boolean
    Public SayadiInquiryStatusCode As Integer
    Public IsReject As Boolean
    Public RejectDate As String
    Public RejectMiladiDate As Date
    Public PassDate As String
    Public PassMiladiDate As Date
    Public BeHesabDate As String
    Public BeHesabMiladiDate As Date
    Public LastDocDetail As Integer
    ''' <summary>
    ''' Set to Receive when the row is created and read back as an integer by GetInfo. GetLastStatus
    ''' turns it into display text.
    ''' </summary>
    Public StatusID As Status
    Public ToAccountSysCode As Integer
    Public LastDocCode As Integer
    Public LockedRow As Boolean
    ''' <summary>
    ''' A non-zero value means the cheque has been moved into a bank, and Me_BeforeDelete then
    ''' refuses deletion.
    ''' </summary>
    Public BehesabDocCode As Integer
    ''' <summary>
    ''' GetInfo casts the stored StatusID integer straight to this enum, so the member order defines
    ''' the stored numbers: None 0, Receive 1, and so on up to Delete 8.
    ''' </summary>
    Enum Status
        None
        Receive
        KharjCheck
        InBank
        Pass
        NotPass
        ReturnKharjCheck
        ReturnToOwner
        Delete
    End Enum
    ''' <summary>
    ''' Declaring the row as incoming is the only value the AmountStatus setter accepts here.
    ''' </summary>
    Public Sub New()
        MyBase.New(New AccountCls(AppVar.CheckInAccoutCode, 0))
        SerialNo = 0
        CheckComment = ""
        BankName = ""
        BankAccountCode = 0
        CheckDate = ""
        CheckMiladiDate = Nothing
        ACCNo = ""
        SayadiCode = ""
        IsTransferred = False
        SayadiInquiryStatusCode = 0
        IsReject = False
        RejectDate = ""
        RejectMiladiDate = Nothing
        PassDate = ""
        PassMiladiDate = Nothing
        BeHesabDate = ""
        BeHesabMiladiDate = Nothing
        StatusID = Status.None
        ToAccountSysCode = 0
        LockedRow = False
        BehesabDocCode = 0
        AmountStatus = AmountStatusEnum.AmountIn
    End Sub
    ''' <summary>
    ''' After the base load, the fields are reset and then filled by GetInfo, which throws if the
    ''' cheque detail is missing.
    ''' </summary>
    Public Sub New(ByVal DetailSysCode As Integer)
        MyBase.New(DetailSysCode)
        SerialNo = 0
        CheckComment = ""
        BankName = ""
        BankAccountCode = 0
        CheckDate = ""
        CheckMiladiDate = Nothing
        ACCNo = ""
        SayadiCode = ""
        IsTransferred = False
        SayadiInquiryStatusCode = 0
        IsReject = False
        RejectDate = ""
        RejectMiladiDate = Nothing
        PassDate = ""
        PassMiladiDate = Nothing
        BeHesabDate = ""
        BeHesabMiladiDate = Nothing
        StatusID = Status.None
        ToAccountSysCode = 0
        LockedRow = False
        BehesabDocCode = 0
        GetInfo()
    End Sub
    ''' <summary>
    ''' The procedure signals an existing cheque with a return value of 1. The user is warned with
    ''' the serial number, and True is returned so the caller can abort.
    ''' </summary>
    Public Function IsDuplicate(Optional ByVal CurCmd As CustomCommand = Nothing) As Boolean
        Dim Cmd As New CustomCommand("[STPIsCheckInExist]", , CommandType.StoredProcedure, CurCmd)
        Cmd.Parameters("@SerialNo", SerialNo, "@CheckDate", CheckDate, "@ACCNo", ACCNo)
        Cmd.Parameter("ReturnValue", 0, ParameterDirection.ReturnValue)
        Cmd.Execute(False)
        If Cmd.Parameter("ReturnValue") = 1 Then
            MyMsgBox(String.Format(My.Resources.DuplicateCheckMsg, SerialNo), MsgBoxStyle.Exclamation)
            Cmd.Dispose()
            Return True
        End If
        Cmd.Dispose()
        Return False
    End Function
    ''' <summary>
    ''' The IsReject parameter shadows the field, so this call changes only the stored data and
    ''' never the field on this object. The command is disposed on both the success path and the
    ''' failure path.
    ''' </summary>
    Public Sub SaveReject(ByVal ShamsiDate As String, ByVal IsReject As Boolean)
        Dim stp As New CustomCommand("[STPCheckInOutReject]", , CommandType.StoredProcedure)
        Try
            stp.Parameters("@LinkFrom", DetailCode, "ShamsiDate", ShamsiDate, "IsReject", IsReject)
            stp.Execute(False)
            stp.Dispose()
            MyMsgBox(My.Resources.SuccecfulAction, , , , )
        Catch ex As Exception
            stp.Dispose()
            Throw
        End Try
    End Sub
    Public Function GetSayadiInquryColor() As String
        ' The inquiry codes 1 to 5 map to colour resources. For example, code 3 gives the orange
        ' colour, and any other code gives an empty string.
        Select Case SayadiInquiryStatusCode
            Case 1
                Return My.Resources.ColorWhit
            Case 2
                Return My.Resources.ColorYellow
            Case 3
                Return My.Resources.ColorOrange
            Case 4
                Return My.Resources.ColorBrown
            Case 5
                Return My.Resources.ColorRed
            Case Else
                Return ""
        End Select

    End Function

    Public Function GetLastStatus() As String
        ' None, and any value outside the enum, produce an empty string.
        Select Case StatusID
            Case Status.Receive
                Return My.Resources.ChechInStatus1Receive
            Case Status.KharjCheck
                Return My.Resources.ChechInStatus2KharjCheck
            Case Status.InBank
                Return My.Resources.ChechInStatus3InBank
            Case Status.Pass
                Return My.Resources.ChechInStatus4Pass
            Case Status.NotPass
                Return My.Resources.ChechInStatus5NotPass
            Case Status.ReturnKharjCheck
                Return My.Resources.ChechInStatus6ReturnKharjCheck
            Case Status.ReturnToOwner
                Return My.Resources.ChechInStatus7ReturnToOwner
            Case Status.Delete
                Return My.Resources.ChechInStatus8Delete
            Case Else
                Return ""
        End Select
    End Function

    Private Sub Me_AfterCreate(ByVal CurrentCMD As CustomCommand) Handles Me.AfterCreate

        ' Throwing stops the create when another cheque already has the same serial, date and
        ' account number.
        If IsDuplicate(CurrentCMD) = True Then
            Throw New NullException
        End If
        Dim CmdDetail As New CustomCommand("STPCreateCheckIn", , CommandType.StoredProcedure, CurrentCMD)
        '---------------------------------------------------------
        CmdDetail.Parameters("DocDetailCode", DetailCode, "SerialNo", SerialNo, "comment", CheckComment, "BankName", BankName, "CheckDate", CheckDate, "ACCNo", ACCNo, "Belongto", Belongto, "SayadiCode", SayadiCode, "SayadiInquiryStatusCode", SayadiInquiryStatusCode, "IsTransferred", IsTransferred, "LastDocDetail", DetailCode, "StatusID", CInt(Status.Receive), "LastDocCode", DocCode)
        CmdDetail.Execute(Refresh_Table:=True)
        CmdDetail.Dispose()
    End Sub
    ''' <summary>
    ''' Status, pass, reject and link fields are left out, so editing the cheque does not undo
    ''' movements recorded by other rows.
    ''' </summary>
    Private Sub Me_AfterEdit(ByVal CurrentCMD As CustomCommand) Handles Me.AfterEdit
        Dim CmdDetail As New CustomCommand("STPEditCheckIn", , CommandType.StoredProcedure, CurrentCMD)
        '---------------------------------------------------------
        CmdDetail.Parameters("DocDetailCode", DetailCode, "SerialNo", SerialNo, "Comment", CheckComment, "BankName", BankName, "CheckDate", CheckDate, "ACCNo", ACCNo, "Belongto", Belongto, "SayadiCode", SayadiCode, "SayadiInquiryStatusCode", SayadiInquiryStatusCode, "IsTransferred", IsTransferred)
        CmdDetail.Execute(Refresh_Table:=True)
        CmdDetail.Dispose()
    End Sub
    Private Sub Me_BeforeDelete(ByVal CurrentCMD As CustomCommand) Handles Me.BeforeDelete
        ' Once the cheque has a bank document, deleting the receiving row is refused.
        If BehesabDocCode > 0 Then
            Throw New Exception(My.Resources.CheckIn_BehesabCheckCanNotDeleteErr)
        End If
    End Sub

    Public Overloads Overrides Function NewRow(ByVal MakeCopy As Boolean) As DocRowCls
        Dim R As New CheckInDocRow
        If MakeCopy Then
            Copy(R)
        End If

        Return R
    End Function
    ''' <summary>
    ''' Only the descriptive fields are copied. SerialNo and CheckDate keep their constructor
    ''' defaults of 0 and empty, so the copy does not match the original in IsDuplicate until they
    ''' are filled in.
    ''' </summary>
    Public Overrides Sub Copy(ByVal R As DocRowCls)
        MyBase.Copy(R)
        Dim ChDocR As CheckInDocRow = DirectCast(R, CheckInDocRow)
        ChDocR.CheckComment = CheckComment
        ChDocR.BankName = BankName
        ChDocR.ACCNo = ACCNo
        ChDocR.SayadiCode = SayadiCode
        ChDocR.SayadiInquiryStatusCode = SayadiInquiryStatusCode
        ChDocR.IsTransferred = IsTransferred

    End Sub
    Public Shared Sub CheckInToTempBankUnPass(ByVal CheckCode As Integer)
        ' The reversing document is created before the status change. If the procedure then fails,
        ' that document is deleted so no stray document remains. The error is then passed on to the
        ' caller.
        Dim BehesabCode As Integer = DocTemplate.CheckInBackFromBehesabDoc(CheckCode)
        Dim stp As New CustomCommand("STPCheckInUnPass", , CommandType.StoredProcedure)

        Try
            stp.Parameters("CheckCode", CheckCode)
            stp.Execute(False)
        Catch ex As Exception
            ' A zero code means no reversing document was made, so there is nothing to delete.
            If BehesabCode <> 0 Then
                Dim BehesabDoc As New DocumentCls(BehesabCode)
                BehesabDoc.DeleteDoc()
            End If
            Throw
        Finally
            stp.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' The Finally block disposes the command even when the detail is not found and the exception
    ''' is thrown.
    ''' </summary>
    Protected Overrides Sub GetInfo()
        Dim Cmd1 As New CustomCommand("StpGetCheckIn", , CommandType.StoredProcedure)
        Try
        Cmd1.Parameters("detailcode", Me.DetailCode)
        If Cmd1.Read = False Then
            Throw New CustomException(My.Resources.CheckNotFoundException)
        End If
        With Cmd1
            DetailCode = CInt(.Field("fk_docsyscode"))
            SerialNo = CLng(.Field("serialno", 0))
            CheckComment = CStr(.Field("comment", ""))
            BankName = CStr(.Field("bankname", ""))
            BankAccountCode = CInt(.Field("bankaccountcode", 0))
            CheckDate = CStr(.Field("checkdate"))
            CheckMiladiDate = CDate(.Field("CheckMiladiDate"))
            ACCNo = CStr(.Field("accno", ""))
            Belongto = CInt(.Field("Belongto", 0))
            SayadiCode = CStr(.Field("SayadiCode", 0))
            SayadiInquiryStatusCode = CInt(.Field("FK_SayadiInquiryStatus", 0))
            IsTransferred = CBool(.Field("IsTransferred", 0))
            IsReject = CBool(.Field("IsReject", False))
            PassDate = CStr(.Field("PassDate"))
            PassMiladiDate = CDate(.Field("PassMiladiDate"))
            RejectDate = CStr(.Field("RejectDate"))
            RejectMiladiDate = CDate(.Field("RejectMiladiDate"))
            BeHesabDate = CStr(.Field("BeHesabDate"))
            BeHesabMiladiDate = CDate(.Field("BeHesabMiladiDate"))
            ToAccountSysCode = CInt(.Field("ToAccountSysCode", 0))
            LastDocDetail = CInt(.Field("LastDocDetail", 0))
            ' The stored number is cast directly to Status; see the numbering on the enum.
            StatusID = CType(.Field("StatusID", 0), Status)
            LastDocCode = CInt(.Field("LastDocCode", 0))
            BehesabDocCode = CInt(.Field("BehesabDocCode", 0))
        End With
        Finally
        Cmd1.Dispose()
        End Try
    End Sub
    Public Overrides Function AutoComment() As String
        Return My.Resources.CheckInAutoComment & ToString()
    End Function
    Public Overrides Function ToString() As String
        ' In Gregorian mode, the stored CheckDate string is converted with CCDate and shown as a
        ' short date. Otherwise it is shown as stored.
        If LocalSets.MYDate.MiladiDate Then
            Return String.Format(My.Resources.CheckToStringFormat, SerialNo, LocalSets.MYDate.CCDate(CheckDate).ToString("d"), BankName, ACCNo)
        Else
            Return String.Format(My.Resources.CheckToStringFormat, SerialNo, CheckDate, BankName, ACCNo)
        End If
    End Function

    ''' <summary>
    ''' The defaults pass CheckCode 0 and OnlyThis False to the procedure, which decides what those
    ''' values select.
    ''' </summary>
    Public Shared Function CheckListForOut(Optional ByVal CheckCode As Integer = 0, Optional ByVal OnlyThis As Boolean = False) As DataTable
        Dim CMD As New CustomCommand("STPListCheckInForOut", , CommandType.StoredProcedure)
        CMD.Parameters("CheckCode", CheckCode, "OnlyThis", OnlyThis)
        Dim tb As DataTable = CMD.Fill()
        CMD.Dispose()
        Return tb
    End Function

    Public Shared Sub CheckInToBank(ByVal CheckCode As Integer, ByVal BankCode As Integer, ByVal MiladiDate As Date, ByVal ShamsiDate As String, Optional IgnorDuplicate As Boolean = False)
        ' The bank document is created before the status update. If the procedure throws, that
        ' document is deleted and the error is passed on.
        Dim BehesabCode As Integer = DocTemplate.CheckInBehesabDoc(CheckCode, ShamsiDate, BankCode)

        Dim Cmd As New CustomCommand("StpCheckInToBank", , CommandType.StoredProcedure)
        Cmd.Parameters("docDetailCode", CheckCode, "BankAccountCode", BankCode, "IgnorDuplicate", IgnorDuplicate, "BehesabDate", ShamsiDate, "BeHesabMiladiDate", MiladiDate, "BehesabDocCode", BehesabCode)
        Try
            Cmd.Execute(Refresh_Table:=True)
        Catch ex As Exception
            Dim BehesabDoc As New DocumentCls(BehesabCode)
            BehesabDoc.DeleteDoc()
            Throw ex
        Finally
            Cmd.Dispose()
        End Try

    End Sub

    Public Overrides Property AmountStatus() As DocRowCls.AmountStatusEnum
        Get
            ' Any outgoing amount makes the row invalid, so reading the status throws instead of
            ' reporting AmountOut.
            If AmountOut > 0 Then Throw New CustomException(My.Resources.AmountStatusIsNotCorrect)
            Return DocRowCls.AmountStatusEnum.AmountIn
        End Get
        Set(ByVal value As DocRowCls.AmountStatusEnum)
            ' The comparison goes through the getter, so AmountIn is the only value that can be
            ' set, and even that throws while AmountOut is above 0.
            If value <> AmountStatus Then
                Throw New CustomException(My.Resources.AmountStatusIsRongMsg)
            End If
        End Set
    End Property


End Class
