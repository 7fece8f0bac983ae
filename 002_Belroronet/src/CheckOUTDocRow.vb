' A document row for an issued cheque, booked on the AppVar.CheckOutAccoutCode account as an
' outgoing amount. Its public fields hold the cheque's serial, comment, bank account code, date
' and Belongto. The base class's AfterCreate and AfterEdit events write these through
' STPCreateCheckOut or STPEditCheckOut inside the caller's command. The DetailCode constructor
' reads them back through StpGetCheckOut, and creation first refuses a serial that is already
' recorded for the same bank account.
Option Compare Text
Imports PelvaVel
Imports PelvaVel.LocalSets
Imports PelvaVel.MyMsg

Public Class CheckOUTDocRow
    Inherits DocRowCls
    ''' <summary>
    ''' SerialNo together with BankCode is what IsDuplicate checks.
    ''' </summary>
    Public SerialNo As Int64
    Public CheckComment As String
    Public BankCode As Integer
    Public CheckDate As String
    Public Belongto As Integer

    ''' <summary>
    ''' Loads the cheque fields from the database, and GetInfo throws if no cheque exists for this
    ''' detail code.
    ''' </summary>
    Public Sub New(DetailSysCode As Integer)
        MyBase.New(DetailSysCode)
        SerialNo = 0
        CheckComment = ""
        CheckDate = ""
        GetInfo()
    End Sub
    Public Sub New()
        MyBase.New(New AccountCls(AppVar.CheckOutAccoutCode, 0, False))
        SerialNo = 0
        CheckComment = ""
        CheckDate = ""
        AmountStatus = AmountStatusEnum.AmountOut
    End Sub
    Public Overrides Function NewRow(MakeCopy As Boolean) As DocRowCls
        Dim r As New CheckOUTDocRow()
        If MakeCopy Then Copy(r)
        Return r
    End Function
    ''' <summary>
    ''' Only CheckComment and BankCode are carried over; SerialNo, CheckDate and Belongto stay at
    ''' the new row's defaults. R must be a CheckOUTDocRow, or DirectCast throws.
    ''' </summary>
    Public Overrides Sub Copy(R As DocRowCls)
        MyBase.Copy(R)
        Dim R2 As CheckOUTDocRow = DirectCast(R, CheckOUTDocRow)
        R2.CheckComment = CheckComment
        R2.BankCode = BankCode
    End Sub
    ''' <summary>
    ''' Asks STPIsCheckOutExist whether this serial is already recorded for this bank account. A
    ''' return value of 1 shows the message and gives True; any other value falls through to the
    ''' Function's default of False.
    ''' </summary>
    Public Function IsDuplicate(Optional CurCmd As MySqlServer.CustomCommand = Nothing) As Boolean
        Dim CMD As New MySqlServer.CustomCommand("[STPIsCheckOutExist]", Nothing, CommandType.StoredProcedure, CurCmd, False, False, 0)
        CMD.Parameters("@SerialNo", SerialNo, "@BankAccountCode", BankCode)
        CMD.Parameter("ReturnValue", 0, ParameterDirection.ReturnValue)
        CMD.Execute(False)
        If CMD.Parameter("ReturnValue") = 1 Then
            MyMsgBox(String.Format(My.Resources.Resources.DuplicateCheckMsg, SerialNo), MsgBoxStyle.Exclamation, "", Nothing, "")
            CMD.Dispose()
            Return True
        End If
        CMD.Dispose()
    End Function

    Private Sub ME_AfterCreate(CurrentCMD As MySqlServer.CustomCommand) Handles MyBase.AfterCreate
        ' A duplicate stops creation before STPCreateCheckOut runs, and the user has already seen
        ' the message from IsDuplicate.
        If IsDuplicate(CurrentCMD) Then
            Throw New MyObjects.NullException()
        End If
        Dim CMD As New MySqlServer.CustomCommand("STPCreateCheckOut", Nothing, CommandType.StoredProcedure, CurrentCMD, False, False, 0)
        CMD.Parameters("DocDetailCode", DetailCode,
                     "SerialNo", SerialNo,
                     "comment", CheckComment,
                     "CheckDate", CheckDate,
                     "BankAccountCode", BankCode,
                     "Belongto", Belongto
                     )
        CMD.Execute(True)
        CMD.Dispose()
    End Sub
    Private Sub Me_AfterEdit(CurrentCMD As MySqlServer.CustomCommand) Handles MyBase.AfterEdit
        Dim CMD As New MySqlServer.CustomCommand("STPEditCheckOut", Nothing, CommandType.StoredProcedure, CurrentCMD, False, False, 0)
        CMD.Parameters("DocDetailCode", DetailCode,
                     "SerialNo", SerialNo,
                     "Comment", CheckComment,
                     "CheckDate", CheckDate,
                     "BankAccountCode", BankCode,
                     "Belongto", Belongto
                     )
        CMD.Execute(True)
        CMD.Dispose()
    End Sub
    Private Sub Me_BeforeDelete(CurrentCMD As MySqlServer.CustomCommand) Handles MyBase.BeforeDelete

    End Sub
    ''' <summary>
    ''' Also reloads DetailCode from fk_docsyscode. An unknown detail code disposes the command and
    ''' throws CheckNotFoundException.
    ''' </summary>
    Private Sub GetInfo()
        Dim CMD As New MySqlServer.CustomCommand("StpGetCheckOut", Nothing, CommandType.StoredProcedure, Nothing, False, False, 0)
        CMD.Parameters("detailcode", DetailCode)
        If Not CMD.Read() Then
            CMD.Dispose()
            Throw New MyObjects.CustomException(My.Resources.Resources.CheckNotFoundException)
        End If
        With CMD
            DetailCode = .Field("fk_docsyscode", Nothing)
            SerialNo = .Field("serialno", 0)
            CheckComment = .Field("comment", "")
            BankCode = .Field("FK_BankAccount", 0)
            CheckDate = .Field("checkdate", Nothing)
            Belongto = .Field("Belongto", 0)
        End With
        CMD.Dispose()
    End Sub
    Public Overrides Function AutoComment() As String
        Return My.Resources.Resources.CheckOutAutoComment & Me.ToString()
    End Function
    ''' <summary>
    ''' When MYDate.MiladiDate is on, the stored CheckDate is converted through MYDate.CCDate and
    ''' shown as a short date; otherwise it is shown as stored. Each call loads the BankAccount to
    ''' get its title and account number.
    ''' </summary>
    Public Overrides Function ToString() As String
        Dim CurBank As New BankAccount(BankCode)
        If MYDate.MiladiDate Then
            Return String.Format(My.Resources.Resources.CheckToStringFormat, SerialNo, MYDate.CCDate(CheckDate).ToString("d"), CurBank.Title, CurBank.AccountNo)
        End If
        Return String.Format(My.Resources.Resources.CheckToStringFormat, SerialNo, CheckDate, CurBank.Title, CurBank.AccountNo)
    End Function
    ''' <summary>
    ''' The mirror of the incoming rows: only AmountOut is accepted, and any incoming amount makes
    ''' the getter throw.
    ''' </summary>
    Public Overrides Property AmountStatus As AmountStatusEnum
        Get
            If AmountIn > 0 Then
                Throw New MyObjects.CustomException(My.Resources.Resources.AmountStatusIsNotCorrect)
            Else
                Return AmountStatusEnum.AmountOut
            End If
        End Get
        Set
            If Not Value = AmountStatus Then
                Throw New MyObjects.CustomException(My.Resources.Resources.AmountStatusIsRongMsg)
            End If
        End Set
    End Property

End Class
