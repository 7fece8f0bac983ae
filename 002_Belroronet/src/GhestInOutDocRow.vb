' A document row that pays out a GhestInDocRow on the same AppVar.GhestInAccoutCode account as an
' outgoing amount, taking its amount, link and text from that row. A row loaded by detail code
' rebuilds the GhestInDocRow from LinkFrom.
Imports PelvaVel

Public Class GhestInOutDocRow
    Inherits DocRowCls
    Private _GhestIn As GhestInDocRow
    ''' <summary>
    ''' The value is stored first, then Amount and LinkFrom follow it; both are zeroed when it is
    ''' cleared.
    ''' </summary>
    Public Property GhestIn As GhestInDocRow
        Get
            Return _GhestIn
        End Get
        Set(ByVal value As GhestInDocRow)
            _GhestIn  = value
            If value Is Nothing Then
                Amount = 0
                LinkFrom = 0
            Else
                Amount = value.Amount
                LinkFrom = value.DetailCode
            End If
        End Set
    End Property

    Public Sub New(GhestRow As GhestInDocRow)
        MyBase.New(New AccountCls(AppVar.GhestInAccoutCode, 0, False))
        Me.GhestIn = GhestRow
        AmountStatus = AmountStatusEnum.AmountOut
    End Sub
    Public Sub New()
        MyBase.New(New AccountCls(AppVar.GhestInAccoutCode, 0, False))
        AmountStatus = AmountStatusEnum.AmountOut
    End Sub
    Public Sub New(DetailCode As Integer)
        MyBase.New(DetailCode)
        GhestIn = New GhestInDocRow(LinkFrom)
    End Sub
    ''' <summary>
    ''' A copy starts with Amount 0, so it needs its own amount.
    ''' </summary>
    Public Overrides Function NewRow(MakeCopy As Boolean) As DocRowCls
        Dim r As New GhestInOutDocRow()
        If MakeCopy Then
            Copy(r)
            r.Amount = 0
        End If
        Return r
    End Function
    Public Overrides Function AutoComment() As String
        Return My.Resources.Resources.GhestInOutAutoComment & Me.ToString()
    End Function
    ''' <summary>
    ''' Gives an empty string when no GhestIn is attached.
    ''' </summary>
    Public Overrides Function ToString() As String
        If GhestIn Is Nothing Then Return String.Empty
        Return GhestIn.ToString()
    End Function
    Public Overrides ReadOnly Property Type As DocRowTypeCst
        Get
            Return DocRowTypeCst.GhestInOut
        End Get
    End Property
    ''' <summary>
    ''' Only AmountOut is accepted; an incoming amount makes the getter throw.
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
