' A document row that follows an issued CheckOUTDocRow on the AppVar.CheckOutAccoutCode account as
' an incoming amount, taking its amount and its text from that cheque. It is excluded from
' user-defined use.
Imports PelvaVel

Public Class CheckOutOutDocRow
    Inherits DocRowCls
    Private _CheckOut As CheckOUTDocRow
    ''' <summary>
    ''' Setting a cheque also points LinkFrom at its DetailCode, and the DetailCode constructor
    ''' reads that link back to reload the cheque. Clearing it zeroes Amount and LinkFrom.
    ''' </summary>
    Public Property CheckOut As CheckOUTDocRow
        Get
            Return _CheckOut
        End Get
        Set(ByVal value As CheckOUTDocRow)
            If value Is Nothing Then
                _CheckOut = Nothing
                Amount = 0
                LinkFrom = 0
            Else
                _CheckOut = value
                Amount = value.Amount
                LinkFrom=value.DetailCode
            End If
        End Set
    End Property

    Public Sub New(CheckRow As CheckOUTDocRow)
        MyBase.New(New AccountCls(AppVar.CheckOutAccoutCode, 0, False))
        Me.CheckOut = CheckRow
        AmountStatus = AmountStatusEnum.AmountIn
    End Sub
    Public Sub New()
        MyBase.New(New AccountCls(AppVar.CheckOutAccoutCode, 0, False))
        AmountStatus = AmountStatusEnum.AmountIn
    End Sub
    Public Sub New(DetailCode As Integer)
        MyBase.New(DetailCode)
        CheckOut = New CheckOUTDocRow(LinkFrom)
    End Sub
  
    Public Overrides ReadOnly Property CanUseForUserDefine As Boolean

        Get
            Return False
        End Get
    End Property

    Public Overrides Function ToString() As String
        Return CheckOut.ToString()
    End Function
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
