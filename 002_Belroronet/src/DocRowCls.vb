Option Compare Text
Imports PelvaVel
Imports PelvaVel.MySqlServer
Imports PelvaVel.MyObjects

''' <summary>
''' One row of an accounting document: an account with an amount on one side (AmountIn = debit,
''' AmountOut = credit). The derived rows (bank, cheques, instalments, invoices …) add their own
''' records through AfterCreate, AfterEdit, BeforeEdit and BeforeDelete, which run on the
''' document's save command.
''' </summary>
Public Class DocRowCls

    Public Enum AmountStatusEnum
        AmountIn = 0
        AmountOut = 1
    End Enum

    ''' <summary>
    ''' What a row is, worked out by Type from its account group, side and links. The names after
    ''' PersonVisitor are the names some callers look rows up by; some look up the person (0), bank
    ''' (6) and cash (7) rows by number.
    ''' </summary>
    Public Enum DocRowTypeCst
        Person = 0
        Other = 1
        Transfer = 2
        Cost = 3
        CheckIn = 4
        CheckInOut = 5
        Bank = 6
        Cash = 7
        CheckInOutBack = 8
        CheckOut = 9
        CheckOutOut = 10
        GhestIn = 11
        GhestInOut = 12
        InvoiceSell = 13
        InvoiceBuy = 14
        InvoiceFromSell = 15
        InvoiceFromBuy = 16
        Daramad = 17
        WarehouseCounting = 18
        PersonVisitor = 19
        Amount = Cash
        PaidByCash = Cash
        Expense = Cost
        Profit = Daramad
        Benefit = Daramad
        KasriRow = Person
        ChequeReceipt = Person
        Check = InvoiceSell
        Subject = InvoiceSell
        [Global] = InvoiceFromBuy
        Subject2 = InvoiceFromBuy
        Invoice = InvoiceBuy
        ChequePayment = InvoiceFromSell
    End Enum

    Public Enum RowType
        CheckType = DocRowTypeCst.CheckOut
    End Enum

    ''' <summary>
    ''' Stored in DocDetailTbl.MoreType.
    ''' </summary>
    Public Enum MoreTypeCst
        None = 0
        WarehouseCounting = 1
    End Enum

    ''' <summary>
    ''' A failure while saving one row; DocRow is that row.
    ''' </summary>
    Public Class EXPErrorInDocRowException
        Inherits CustomException
        Private _DocRow As DocRowCls
        Public Sub New(ByVal DocRow As DocRowCls, ByVal Inner As Exception)
            MyBase.New(Inner.Message, Inner)
            _DocRow = DocRow
        End Sub
        Public ReadOnly Property DocRow As DocRowCls
            Get
                Return _DocRow
            End Get
        End Property
    End Class

    Public Event AfterCreate(CurrentCMD As CustomCommand)
    Public Event AfterEdit(CurrentCMD As CustomCommand)
    Public Event BeforeEdit(CurrentCMD As CustomCommand)
    Public Event BeforeDelete(CurrentCMD As CustomCommand)
    Public Event SaveCompleted(Sender As DocRowCls)
    Public Event SaveRollBacked(Sender As DocRowCls)

    Public DetailCode As Integer = 0
    Public DocCode As Integer = 0
    Public Comment As String = Nothing
    ''' <summary>
    ''' The partner account of the row in its document (set by DocumentCls.SetSndAccountField).
    ''' </summary>
    Public SeccondAccount As Integer = 0
    Public MoeinAccountCode As Integer = 0
    Public Cur1Amount As Decimal = 0
    Public Cur2Amount As Decimal = 0
    Public Cur3Amount As Decimal = 0
    Public MarkForDelete As Boolean = False
    ''' <summary>
    ''' Detail code of the row this one settles (a cheque, an instalment …).
    ''' </summary>
    Public LinkFrom As Integer = 0
    ''' <summary>
    ''' Detail code of a row that settles this one.
    ''' </summary>
    Public LinkedTo As Integer = 0
    Public LinkRtnMain As Integer = 0
    Public LinkRtnFrom As Integer = 0
    Public LinkRtnTo As Integer = 0
    Public VisitorSysCode As Integer = 0
    Public IsVisitorAutoDoc As Boolean = False
    Public IsMoeinRow As Boolean = False
    Public _MoreType As MoreTypeCst = MoreTypeCst.None
    Public OwnerDoc As DocumentCls = Nothing
    ''' <summary>
    ''' The control or grid row that edits this row.
    ''' </summary>
    Public DocRowCTRL As Object = Nothing
    ''' <summary>
    ''' True from Create until the document commits or rolls back.
    ''' </summary>
    Protected RecentAdd As Boolean = False
    Protected IsPersonVisitorCTRL As Boolean = False

    Private _Account As AccountCls = Nothing
    Private _AmountIn As Decimal = 0
    Private _AmountOut As Decimal = 0
    Private _AmountStatus As AmountStatusEnum = AmountStatusEnum.AmountIn

    Public Sub New()
    End Sub

    Public Sub New(ByVal Account As AccountCls)
        _Account = Account
    End Sub

    ''' <summary>
    ''' Loads the stored row DetailCode; OLDCMD lets it read inside an open transaction.
    ''' </summary>
    Public Sub New(ByVal DetailCode As Integer, Optional ByVal OLDCMD As CustomCommand = Nothing)
        Me.DetailCode = DetailCode
        LoadDetail(OLDCMD)
    End Sub

    ''' <summary>
    ''' Builds a row from a row of STPGetDocDetailList and its account's row of AccountCls.List.
    ''' </summary>
    Public Sub New(ByVal DetailRow As DataRow, ByVal AccountRow As DataRow)
        FillFromRow(DetailRow)
        If AccountRow IsNot Nothing Then _Account = New AccountCls(AccountRow, MoeinAccountCode, True)
    End Sub

    Public Property MoreType As MoreTypeCst
        Get
            Return _MoreType
        End Get
        Set(value As MoreTypeCst)
            _MoreType = value
        End Set
    End Property

    Public Property Account As AccountCls
        Get
            Return _Account
        End Get
        Set(value As AccountCls)
            _Account = value
        End Set
    End Property

    Public Property AccountCode As Integer
        Get
            If _Account Is Nothing Then Return 0
            Return _Account.AccountCode
        End Get
        Set(value As Integer)
            If value = 0 Then
                _Account = Nothing
            ElseIf _Account Is Nothing OrElse _Account.AccountCode <> value Then
                _Account = New AccountCls(value, 0, True)
            End If
        End Set
    End Property

    ''' <summary>
    ''' The debit amount; setting it puts the sum on the debit side (a negative sum, such as an
    ''' installment's discount for early payment, as its size).
    ''' </summary>
    Public Property AmountIn As Decimal
        Get
            Return _AmountIn
        End Get
        Set(value As Decimal)
            _AmountIn = Math.Abs(value)
            _AmountOut = 0
            _AmountStatus = AmountStatusEnum.AmountIn
        End Set
    End Property

    ''' <summary>
    ''' The credit amount; setting it puts the sum on the credit side, as AmountIn does.
    ''' </summary>
    Public Property AmountOut As Decimal
        Get
            Return _AmountOut
        End Get
        Set(value As Decimal)
            _AmountOut = Math.Abs(value)
            _AmountIn = 0
            _AmountStatus = AmountStatusEnum.AmountOut
        End Set
    End Property

    ''' <summary>
    ''' The side that holds an amount; with no amount, the side last chosen. Changing it moves the
    ''' amount to the other side.
    ''' </summary>
    Public Overridable Property AmountStatus As AmountStatusEnum
        Get
            If _AmountIn > 0 Then Return AmountStatusEnum.AmountIn
            If _AmountOut > 0 Then Return AmountStatusEnum.AmountOut
            Return _AmountStatus
        End Get
        Set(value As AmountStatusEnum)
            Dim Total As Decimal = _AmountIn + _AmountOut
            _AmountStatus = value
            If value = AmountStatusEnum.AmountIn Then
                _AmountIn = Total
                _AmountOut = 0
            Else
                _AmountOut = Total
                _AmountIn = 0
            End If
        End Set
    End Property

    ''' <summary>
    ''' The row's amount, on the side AmountStatus gives. A negative amount is the other side's
    ''' positive one: a cash row on the credit side set to a voucher's remain of -7,000 is 7,000
    ''' on the debit side.
    ''' </summary>
    Public Property Amount As Decimal
        Get
            If AmountStatus = AmountStatusEnum.AmountIn Then Return _AmountIn
            Return _AmountOut
        End Get
        Set(value As Decimal)
            If value < 0 Then
                If AmountStatus = AmountStatusEnum.AmountIn Then AmountOut = -value Else AmountIn = -value
            ElseIf AmountStatus = AmountStatusEnum.AmountIn Then
                _AmountIn = value
                _AmountOut = 0
            Else
                _AmountOut = value
                _AmountIn = 0
            End If
        End Set
    End Property

    Public Overridable ReadOnly Property Type As DocRowTypeCst
        Get
            If _MoreType = MoreTypeCst.WarehouseCounting Then Return DocRowTypeCst.WarehouseCounting
            If IsPersonVisitorCTRL Then Return DocRowTypeCst.PersonVisitor
            If _Account Is Nothing Then Return DocRowTypeCst.Other
            Select Case _Account.Code0
                Case AccountCls.CSTAcountCode0.Person
                    Return DocRowTypeCst.Person
                Case AccountCls.CSTAcountCode0.Cash
                    Return DocRowTypeCst.Cash
                Case AccountCls.CSTAcountCode0.Bank
                    Return DocRowTypeCst.Bank
                Case AccountCls.CSTAcountCode0.Cost
                    Return DocRowTypeCst.Cost
                Case AccountCls.CSTAcountCode0.Daramad
                    Return DocRowTypeCst.Daramad
                Case AccountCls.CSTAcountCode0.InvoiceSell
                    Return DocRowTypeCst.InvoiceSell
                Case AccountCls.CSTAcountCode0.InvoiceBuy
                    Return DocRowTypeCst.InvoiceBuy
                Case AccountCls.CSTAcountCode0.FromSell
                    Return DocRowTypeCst.InvoiceFromSell
                Case AccountCls.CSTAcountCode0.Frombuy
                    Return DocRowTypeCst.InvoiceFromBuy
                Case AccountCls.CSTAcountCode0.Stock
                    If AccountCode = AppVar.TransferInAccount Or AccountCode = AppVar.TransferOutAccount Then Return DocRowTypeCst.Transfer
                Case AccountCls.CSTAcountCode0.ChekIn
                    If AmountStatus = AmountStatusEnum.AmountOut Then Return If(IsPlainUnlinked, DocRowTypeCst.Other, DocRowTypeCst.CheckInOut)
                    If LinkRtnMain <> 0 Then Return DocRowTypeCst.CheckInOutBack
                    Return DocRowTypeCst.CheckIn
                Case AccountCls.CSTAcountCode0.CheckOut
                    If AmountStatus = AmountStatusEnum.AmountIn Then Return If(IsPlainUnlinked, DocRowTypeCst.Other, DocRowTypeCst.CheckOutOut)
                    Return DocRowTypeCst.CheckOut
                Case AccountCls.CSTAcountCode0.GhestIn
                    If AmountStatus = AmountStatusEnum.AmountOut Then Return If(IsPlainUnlinked, DocRowTypeCst.Other, DocRowTypeCst.GhestInOut)
                    Return DocRowTypeCst.GhestIn
            End Select
            Return DocRowTypeCst.Other
        End Get
    End Property

    ''' <summary>
    ''' A plain row that settles no cheque or instalment (such as the rows of the voucher that sends
    ''' a cheque to the bank): it is not a settling row.
    ''' </summary>
    Private ReadOnly Property IsPlainUnlinked As Boolean
        Get
            Return Me.GetType Is GetType(DocRowCls) AndAlso LinkFrom = 0
        End Get
    End Property

    ''' <summary>
    ''' False for rows that a user-defined document may not hold.
    ''' </summary>
    Public Overridable ReadOnly Property CanUseForUserDefine As Boolean
        Get
            Return True
        End Get
    End Property

    ''' <summary>
    ''' The moein account (Accounts.AccountId) saved with the row.
    ''' </summary>
    Public Function GetMoeinAccountID() As Integer
        If MoeinAccountCode <> 0 Then Return MoeinAccountCode
        If _Account IsNot Nothing Then Return _Account.MoeinCode
        Return 0
    End Function

#Region "Load"
    ''' <summary>
    ''' Reloads the stored row.
    ''' </summary>
    Protected Overridable Sub GetInfo()
        LoadDetail(Nothing)
    End Sub

    Private Sub LoadDetail(ByVal OLDCMD As CustomCommand)
        Dim Cmd As New CustomCommand("STPGetDocDetail", Nothing, CommandType.StoredProcedure, OLDCMD)
        Cmd.Parameters("DetailCode", DetailCode)
        Dim tb As DataTable = Cmd.Fill
        Cmd.Dispose()
        If tb.Rows.Count = 0 Then Throw New CustomException(My.Resources.DocNotFoundException)
        FillFromRow(tb.Rows(0))
        _Account = New AccountCls(CInt(tb.Rows(0)("Fk_AccountSyscode")), MoeinAccountCode, True)
    End Sub

    Private Shared Function Col(ByVal R As DataRow, ByVal Name As String, ByVal DefaultValue As Object) As Object
        If Not R.Table.Columns.Contains(Name) Then Return DefaultValue
        Return myTools.NullFilter(R(Name), DefaultValue)
    End Function

    Private Sub FillFromRow(ByVal R As DataRow)
        DetailCode = CInt(Col(R, "Syscode", 0))
        DocCode = CInt(Col(R, "Fk_docSysCode", 0))
        _AmountIn = CDec(Col(R, "AmmountIN", 0))
        _AmountOut = CDec(Col(R, "AmmountOUT", 0))
        _AmountStatus = If(_AmountOut > 0, AmountStatusEnum.AmountOut, AmountStatusEnum.AmountIn)
        SeccondAccount = CInt(Col(R, "SndFk_AccountSyscode", 0))
        Comment = CStr(Col(R, "Comment", ""))
        Cur1Amount = CDec(Col(R, "Cur1Amount", 0))
        Cur2Amount = CDec(Col(R, "Cur2Amount", 0))
        Cur3Amount = CDec(Col(R, "Cur3Amount", 0))
        VisitorSysCode = CInt(Col(R, "FK_VisitorSysCode", 0))
        IsVisitorAutoDoc = CBool(Col(R, "IsVisitorAutoDoc", False))
        MoeinAccountCode = CInt(Col(R, "Fk_AccountId", 0))
        IsMoeinRow = CBool(Col(R, "IsMoeinRow", False))
        _MoreType = CType(CInt(Col(R, "MoreType", 0)), MoreTypeCst)
        LinkFrom = CInt(Col(R, "LinkFrom", 0))
        LinkedTo = CInt(Col(R, "LinkedTo", 0))
        LinkRtnMain = CInt(Col(R, "LinkRtnMain", 0))
        LinkRtnFrom = CInt(Col(R, "LinkRtnFrom", 0))
        LinkRtnTo = CInt(Col(R, "LinkRtnTo", 0))
    End Sub

    ''' <summary>
    ''' The row as the class its type calls for (BankDocRow, CheckInDocRow …), loaded again from
    ''' the database; a new row or one of no special type is returned as it is.
    ''' </summary>
    Public Function Convert() As DocRowCls
        If DetailCode = 0 Or Not Me.GetType Is GetType(DocRowCls) Then Return Me
        Dim R As DocRowCls
        Select Case Type
            Case DocRowTypeCst.Bank
                R = New BankDocRow(DetailCode)
            Case DocRowTypeCst.CheckIn
                ' Rows on the cheque accounts that carry no cheque (the vouchers sending cheques to
                ' the bank and back) stay plain rows.
                Try
                    R = New CheckInDocRow(DetailCode)
                Catch ex As CustomException
                    Return Me
                End Try
            Case DocRowTypeCst.CheckInOut
                R = New CheckInOutDocRow(DetailCode)
            Case DocRowTypeCst.CheckInOutBack
                R = New CheckInOutBackDocRow(DetailCode)
            Case DocRowTypeCst.CheckOut
                R = New CheckOUTDocRow(DetailCode)
            Case DocRowTypeCst.CheckOutOut
                R = New CheckOutOutDocRow(DetailCode)
            Case DocRowTypeCst.GhestIn
                R = New GhestInDocRow(DetailCode)
            Case DocRowTypeCst.GhestInOut
                R = New GhestInOutDocRow(DetailCode)
            Case DocRowTypeCst.InvoiceSell, DocRowTypeCst.InvoiceBuy, DocRowTypeCst.InvoiceFromSell, DocRowTypeCst.InvoiceFromBuy, DocRowTypeCst.Transfer
                R = New InvoiceDocRow(DetailCode)
            Case DocRowTypeCst.WarehouseCounting
                R = New WarehouseCountingDocRow(DetailCode)
            Case Else
                Return Me
        End Select
        R.OwnerDoc = OwnerDoc
        R.DocRowCTRL = DocRowCTRL
        Return R
    End Function
#End Region

#Region "Save"
    Private Function SaveCommand(ByVal Procedure As String, ByVal CurrentCMD As CustomCommand) As CustomCommand
        Dim Cmd As New CustomCommand(Procedure, Nothing, CommandType.StoredProcedure, CurrentCMD)
        Cmd.Parameters("DocCode", DocCode, "AccountCode", AccountCode, "AmountIn", AmountIn, "AmountOut", AmountOut,
                       "SndAccountCode", SeccondAccount, "Comment", If(Comment, ""),
                       "Cur1Amount", Cur1Amount, "Cur2Amount", Cur2Amount, "Cur3Amount", Cur3Amount,
                       "VisitorSysCode", VisitorSysCode, "IsVisitorAutoDoc", IsVisitorAutoDoc,
                       "MoeinAccountID", GetMoeinAccountID, "IsMoeinRow", IsMoeinRow, "MoreType", CInt(_MoreType),
                       "LinkFrom", LinkFrom, "LinkRtnMain", LinkRtnMain, "LinkRtnFrom", LinkRtnFrom)
        Return Cmd
    End Function

    Private Function RowError(ByVal ex As Exception) As Exception
        If TypeOf ex Is NullException Or TypeOf ex Is EXPErrorInDocRowException Then Return ex
        Return New EXPErrorInDocRowException(Me, ex)
    End Function

    ''' <summary>
    ''' Saves the row as new on the document's command; DetailCode is its new key afterwards.
    ''' </summary>
    Public Sub Create(ByVal CurrentCMD As CustomCommand)
        Try
            Dim Cmd As CustomCommand = SaveCommand("STPCreateDocDetail", CurrentCMD)
            Cmd.Parameter("ReturnValue", 0, ParameterDirection.ReturnValue)
            Cmd.Execute(True)
            DetailCode = CInt(Cmd.Parameter("ReturnValue"))
            Cmd.Dispose()
            RecentAdd = True
            RaiseEvent AfterCreate(CurrentCMD)
        Catch ex As Exception
            Throw RowError(ex)
        End Try
    End Sub

    Public Sub Edit(ByVal CurrentCMD As CustomCommand)
        Try
            RaiseEvent BeforeEdit(CurrentCMD)
            Dim Cmd As CustomCommand = SaveCommand("STPEditDocDetail", CurrentCMD)
            Cmd.Parameter("DetailCode", DetailCode)
            Cmd.Execute(True)
            Cmd.Dispose()
            RaiseEvent AfterEdit(CurrentCMD)
        Catch ex As Exception
            Throw RowError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Deletes the stored row (a row marked for delete, on the document's command).
    ''' </summary>
    Public Sub Remove(ByVal CurrentCMD As CustomCommand)
        Try
            RaiseEvent BeforeDelete(CurrentCMD)
            Dim Cmd As New CustomCommand("STPDeleteDocDetail", Nothing, CommandType.StoredProcedure, CurrentCMD)
            Cmd.Parameters("DetailCode", DetailCode)
            Cmd.Execute(True)
            Cmd.Dispose()
        Catch ex As Exception
            Throw RowError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Deletes the stored row as part of deleting its whole document.
    ''' </summary>
    Public Sub Delete(ByVal CurrentCMD As CustomCommand)
        Remove(CurrentCMD)
    End Sub

    ''' <summary>
    ''' The document's save committed.
    ''' </summary>
    Public Sub Completed()
        RaiseEvent SaveCompleted(Me)
        RecentAdd = False
    End Sub

    ''' <summary>
    ''' The document's save rolled back: a row created in it is new again.
    ''' </summary>
    Public Sub RollBacked()
        RaiseEvent SaveRollBacked(Me)
        If RecentAdd Then DetailCode = 0
        RecentAdd = False
    End Sub
#End Region

    ''' <summary>
    ''' Makes the row unsaved, keeping its account, amount and comment.
    ''' </summary>
    Public Sub SetEmpty()
        DetailCode = 0
        DocCode = 0
        LinkedTo = 0
        LinkRtnTo = 0
        MarkForDelete = False
        RecentAdd = False
    End Sub

    ''' <summary>
    ''' Copies the account, side, amount and comments into R.
    ''' </summary>
    Public Overridable Sub Copy(ByVal R As DocRowCls)
        R.Account = Account
        R.MoeinAccountCode = MoeinAccountCode
        R.IsMoeinRow = IsMoeinRow
        If R.AmountStatus <> AmountStatus Then R.AmountStatus = AmountStatus
        R.Amount = Amount
        R.Comment = Comment
        R.Cur1Amount = Cur1Amount
        R.Cur2Amount = Cur2Amount
        R.Cur3Amount = Cur3Amount
    End Sub

    ''' <summary>
    ''' A new row of the same kind on the same account, a copy of this one when MakeCopy is set.
    ''' </summary>
    Public Overridable Function NewRow(ByVal MakeCopy As Boolean) As DocRowCls
        Dim R As New DocRowCls(Account)
        If MakeCopy Then Copy(R)
        Return R
    End Function

    Public Overridable Function AutoComment() As String
        Return ToString()
    End Function

    Public Overrides Function ToString() As String
        If _Account Is Nothing Then Return If(Comment, "")
        Return _Account.Title
    End Function
End Class
