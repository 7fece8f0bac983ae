' Drives a network card-payment terminal and records each attempt in the database. The
' constructors load the terminal settings and prepare only the client for the terminal type chosen
' by SelectPosCheckOPt. PosPayment sends the scaled amount to that same client and, on success,
' writes the reference number into the bank row. Its Finally block then logs the outcome through a
' stored procedure whose return value lands in ID. UpdateTransactionDocCode later uses that key to
' rewrite the logged row, so it must follow a PosPayment whose log succeeded.
Imports PosInterface
Imports PelvaVel.myTools.DataTools
Public Class POS


    ''' <summary>
    ''' Key returned by the logging stored procedure for the last attempt. It stays 0 until a log
    ''' succeeds, and a failed log leaves the previous value in place.
    ''' </summary>
    Public ID As Integer = 0
    Dim MpcPos As PcPos = New PcPos
    ''' <summary>
    ''' The result objects are fields rather than locals so the Finally block in PosPayment can
    ''' still read them after the Try has returned or thrown.
    ''' </summary>
    Dim AsanPaymentResult As PosInterface.PaymentResult
    Dim SamanKishPcPos As New SSP1126.PcPos.BaseClasses.PcPosFactory
    Dim SamanKishResult As New SSP1126.PcPos.Infrastructure.PosResult
    Dim BehPardakhtConInfo As New POS_PC_v3.Transaction.Connection()
    Dim BehPardakhtTXN As POS_PC_v3.Transaction
    Dim BehPardakhtResult As New POS_PC_v3.Result()

    Dim _Port As Integer
    Public Property Port() As Integer
        Get
            Return _Port
        End Get
        Set
            _Port = Value
        End Set
    End Property

    Dim _IP As String
    Public Property IP() As String
        Get
            Return _IP
        End Get
        Set
            _IP = Value
        End Set
    End Property

    ''' <summary>
    ''' Stored as Double but exposed as String, so Visual Basic converts on each get and set. Every
    ''' amount sent or logged is AmountIn * Ratio; for example, an AmountIn of 1000 with a Ratio of
    ''' 10 sends "10000".
    ''' </summary>
    Dim _Ratio As Double
    Public Property Ratio() As String
        Get
            Return _Ratio
        End Get
        Set
            _Ratio = Value
        End Set
    End Property

    Dim _BankCode As Integer
    Public Property BanckCode() As Integer
        Get
            Return _BankCode
        End Get
        Set
            _BankCode = Value
        End Set
    End Property

    Dim _Invoice As InvoiceCls = Nothing
    Public Property Invoice() As InvoiceCls
        Get
            Return _Invoice
        End Get
        Set
            _Invoice = Value
        End Set
    End Property

    Dim _Comment As String
    Public Property Comment() As String
        Get
            Return _Comment
        End Get
        Set
            _Comment = Value
        End Set
    End Property

    ''' <summary>
    ''' Same setup as the parameterless constructor, plus the invoice whose serial, number and
    ''' customer name are logged with each payment.
    ''' </summary>
    Sub New(ByVal invoiceA As InvoiceCls)
        BanckCode = ProgramSetting.Invoice.PosBankCode
        Port = ProgramSetting.Invoice.PosPort
        IP = ProgramSetting.Invoice.PosIP
        Ratio = ProgramSetting.Invoice.PosRatio
        ' Only the branch matching the current setting is initialised. PosPayment reads the
        ' setting again, so it relies on the same value still being in force; the POS_PC_v3
        ' transaction object exists only if its branch ran here.
        Select Case ProgramSetting.Invoice.SelectPosCheckOPt
            Case ProgramSetting.Invoice.SelectPosOPT.AsanPardakht
                MpcPos.InitLAN(IP, Port)
            Case ProgramSetting.Invoice.SelectPosOPT.SamanKish
                SamanKishPcPos.SetLan(IP)
                SamanKishPcPos.Initialization(Nothing)
            Case ProgramSetting.Invoice.SelectPosOPT.BehPardakht
                BehPardakhtConInfo.CommunicationType = "TCP/IP"
                BehPardakhtConInfo.POS_PORTtcp = Port
                BehPardakhtConInfo.POS_IP = IP
                BehPardakhtConInfo.PC_PORT_ReadTimeout = 180000
                BehPardakhtTXN = New POS_PC_v3.Transaction(BehPardakhtConInfo)
        End Select
        Invoice = invoiceA
    End Sub

    ''' <summary>
    ''' Leaves Invoice as Nothing, so PosPayment logs invoice serial and number 0 with an empty
    ''' customer name.
    ''' </summary>
    Sub New()
        BanckCode = ProgramSetting.Invoice.PosBankCode
        Port = ProgramSetting.Invoice.PosPort
        IP = ProgramSetting.Invoice.PosIP
        Ratio = ProgramSetting.Invoice.PosRatio
        Select Case ProgramSetting.Invoice.SelectPosCheckOPt
            Case ProgramSetting.Invoice.SelectPosOPT.AsanPardakht
                MpcPos.InitLAN(IP, Port)
            Case ProgramSetting.Invoice.SelectPosOPT.SamanKish
                SamanKishPcPos.SetLan(IP)
                SamanKishPcPos.Initialization(Nothing)
            Case ProgramSetting.Invoice.SelectPosOPT.BehPardakht
                BehPardakhtConInfo.CommunicationType = "TCP/IP"
                BehPardakhtConInfo.POS_PORTtcp = Port
                BehPardakhtConInfo.POS_IP = IP
                BehPardakhtConInfo.PC_PORT_ReadTimeout = 180000
                BehPardakhtTXN = New POS_PC_v3.Transaction(BehPardakhtConInfo)
        End Select
    End Sub

    ''' <summary>
    ''' BankRow is ByRef and its Number is overwritten with the terminal's reference number only
    ''' when the payment succeeds. On failure it is left untouched.
    ''' </summary>
    Public Function PosPayment(ByRef BankRow As BankDocRow) As Boolean
        Dim InvoiceSerial As Integer = 0
        Dim InvoiceNo As Integer = 0
        Dim CustomerName As String = ""
        ' Defaults cover the case of no invoice, so the logging step always has values to send.
        If Invoice IsNot Nothing Then
            InvoiceSerial = Invoice.InvoiceSerial
            InvoiceNo = Invoice.InvoiceNo
            CustomerName = Invoice.CustomerName
        End If

        Try

            ' Each branch returns from inside the Try, and the Finally block below still runs
            ' afterwards to log the attempt.
            Select Case ProgramSetting.Invoice.SelectPosCheckOPt
                Case ProgramSetting.Invoice.SelectPosOPT.AsanPardakht

                    AsanPaymentResult = MpcPos.DoSyncPayment((BankRow.AmountIn * Ratio).ToString, BankRow.DocCode.ToString, BankRow.DetailCode.ToString, Date.Now)
                    ' For this client an ErrorCode of 0 is the only success value; any other code
                    ' returns False, but the result is still logged.
                    If AsanPaymentResult.ErrorCode = 0 Then
                        BankRow.Number = AsanPaymentResult.RRN
                        Return True
                    Else
                        Return False
                    End If

                Case ProgramSetting.Invoice.SelectPosOPT.SamanKish

                    SamanKishResult = SamanKishPcPos.PcStarterPurchase((BankRow.AmountIn * Ratio).ToString)
                    If SamanKishResult.ResponseCode = 0 Then
                        BankRow.Number = SamanKishResult.RRN
                        Return True
                    Else
                        Return False
                    End If

                Case ProgramSetting.Invoice.SelectPosOPT.BehPardakht
                    BehPardakhtResult = BehPardakhtTXN.Debits_Goods_And_Service(BankRow.DocCode, (BankRow.AmountIn * Ratio).ToString())
                    ' This client reports success as ReturnCode 100, not 0 as in the other two
                    ' branches.
                    If BehPardakhtResult.ReturnCode = 100 Then
                        BankRow.Number = BehPardakhtResult.TraceNumber
                        Return True
                    Else
                        Return False
                    End If

            End Select

        Catch ex As Exception
            ' The call threw, so no result came back: the record below gets the error and the
            ' time of the attempt instead.
            AsanPaymentResult = New PosInterface.PaymentResult With {.ErrorCode = -1, .ErrorMsg = ex.Message, .DateTime = Date.Now}
            SamanKishResult = New SSP1126.PcPos.Infrastructure.PosResult With {.ResponseCode = -1, .ResponseDescription = ex.Message, .CreatedDateTime = Date.Now}
            ' The Finally block runs after this Return too, so a thrown terminal call is still
            ' written to the log, with code -1 and the exception message.
            Return False
        Finally


            ' Logs every attempt, successful or not, to a stored procedure chosen by terminal
            ' type. A logging error is caught and ignored, so it never changes the Boolean already
            ' being returned.
            Select Case ProgramSetting.Invoice.SelectPosCheckOPt
                Case ProgramSetting.Invoice.SelectPosOPT.AsanPardakht
                    Using cmd As New PelvaVel.MySqlServer.CustomCommand("STPCreatePosTransaction", Nothing, CommandType.StoredProcedure, Nothing, False, False, 0)
                        Try
                            ' Parameters go as alternating name/value pairs. Optional result
                            ' fields pass through NullFilter with a default, so a missing value is
                            ' sent as "" or 0.
                            cmd.Parameters("InvoiceSerial", InvoiceSerial, "InvoiceNo", InvoiceNo, "Amount", (BankRow.AmountIn * Ratio), "ErrCode", AsanPaymentResult.ErrorCode, "ErrMsg", AsanPaymentResult.ErrorMsg.ToString,
                                               "SysDate", AsanPaymentResult.DateTime, "CardNumber", NullFilter(AsanPaymentResult.CardNumber, ""), "MerchantId", AsanPaymentResult.MerchantId, "RRN", AsanPaymentResult.RRN, "Stan", AsanPaymentResult.Stan,
                                               "TerminalId", AsanPaymentResult.TerminalId, "TranType", AsanPaymentResult.TranType.ToString, "CustomerName", CustomerName, "DocCode", NullFilter(BankRow.DocCode, 0), "DetailCode", NullFilter(BankRow.DetailCode, 0))
                            ' Registers the procedure's return value; after Execute it holds the
                            ' new row's key, which is then read into ID.
                            cmd.Parameter("SysCode", 0, ParameterDirection.ReturnValue)
                            cmd.Execute(True)
                            ID = cmd.Parameter("syscode")
                        Catch ex As Exception

                        End Try
                    End Using

                Case ProgramSetting.Invoice.SelectPosOPT.SamanKish
                    Using cmd As New PelvaVel.MySqlServer.CustomCommand("STPCreatePosTransactionSamanKish", Nothing, CommandType.StoredProcedure, Nothing, False, False, 0)
                        Try
                            cmd.Parameters("InvoiceSerial", InvoiceSerial, "InvoiceNo", InvoiceNo, "Amount", (BankRow.AmountIn * Ratio), "ErrCode", SamanKishResult.ResponseCode, "ErrMsg", SamanKishResult.ResponseDescription.ToString,
                                               "SysDate", SamanKishResult.CreatedDateTime, "CardNumber", NullFilter(SamanKishResult.CardNumberMask, ""), "MerchantId", NullFilter(SamanKishResult.Id, ""), "RRN", NullFilter(SamanKishResult.RRN, ""), "Stan", NullFilter(SamanKishResult.SerialId, ""),
                                               "TerminalId", NullFilter(SamanKishResult.TerminalId, ""), "TranType", NullFilter(SamanKishResult.TraceNumber, ""), "CustomerName", CustomerName, "DocCode", NullFilter(BankRow.DocCode, 0), "DetailCode", NullFilter(BankRow.DetailCode, 0))
                            cmd.Parameter("SysCode", 0, ParameterDirection.ReturnValue)
                            cmd.Execute(True)
                            ID = cmd.Parameter("syscode")
                        Catch ex As Exception

                        End Try
                    End Using
                Case ProgramSetting.Invoice.SelectPosOPT.BehPardakht
                    Using cmd As New PelvaVel.MySqlServer.CustomCommand("STPCreatePosBehPardakht", Nothing, CommandType.StoredProcedure, Nothing, False, False, 0)
                        Try
                            ' This result type carries no message text, so ErrMsg is taken from a
                            ' resource string chosen by whether ReturnCode is 100.
                            cmd.Parameters("InvoiceSerial", InvoiceSerial, "InvoiceNo", InvoiceNo, "Amount", (BankRow.AmountIn * Ratio), "ErrCode", BehPardakhtResult.ReturnCode,
                                               "ErrMsg", IIf(BehPardakhtResult.ReturnCode = 100, My.Resources.PosTransactionSuccessfulMSG, My.Resources.PosTransactionNotSuccessfulMSG), "ShamsiDate", BehPardakhtResult.TransactionDate, "CardNumber", NullFilter(BehPardakhtResult.PAN, ""), "MerchantId", NullFilter(BehPardakhtResult.PcID, ""),
                                               "RRN", NullFilter(BehPardakhtResult.TraceNumber, ""), "Stan", NullFilter(BehPardakhtResult.SerialTransaction, ""), "TerminalId", NullFilter(BehPardakhtResult.TerminalNo, ""), "TranType", NullFilter(BehPardakhtResult.TraceNumber, ""),
                                               "CustomerName", CustomerName, "DocCode", NullFilter(BankRow.DocCode, 0), "DetailCode", NullFilter(BankRow.DetailCode, 0))
                            cmd.Parameter("SysCode", 0, ParameterDirection.ReturnValue)
                            cmd.Execute(True)
                            ID = cmd.Parameter("syscode")
                        Catch ex As Exception

                        End Try
                    End Using
            End Select

        End Try
    End Function
    ''' <summary>
    ''' Needs the ID left by a logged PosPayment and reads Invoice, so it expects an invoice to have
    ''' been given. It returns False when ID is 0, True after the update runs, and falls through to
    ''' the default False if the update throws.
    ''' </summary>
    Public Function UpdateTransactionDocCode(ByRef BankRow As BankDocRow) As Boolean
        If ID = 0 Then
            Return False
        End If
        ' The values are built straight into the SQL text. Invoice fields go through NullFilter so
        ' a missing serial or number is written as 0.
        Using cmd As New PelvaVel.MySqlServer.CustomCommand($"update PosTransactionTBL set DocCode={BankRow.DocCode},DetailCode={BankRow.DetailCode},InvoiceSerial={NullFilter(Invoice.InvoiceSerial, 0)},InvoiceNo={NullFilter(Invoice.InvoiceNo, 0)} where SysCode={ID}", Nothing, CommandType.Text, Nothing, False, False, 0)
            Try
                cmd.Execute(False)
                Return True
            Catch ex As Exception

            End Try

        End Using
    End Function

End Class
