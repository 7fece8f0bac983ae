' A document row on the AppVar.GhestInAccoutCode account, always an incoming amount, that carries
' a serial number, comment, date, Belongto and BenefitPer. The base class's AfterCreate and
' AfterEdit events save these through STPCreateGhestIn and STPEditGhestIn within the caller's
' command. The DetailCode constructor reloads them through StpGetGhestIn.
Imports PelvaVel
Imports PelvaVel.LocalSets

Public Class GhestInDocRow
    Inherits DocRowCls
    Public SerialNo As Integer
    Public GhestComment As String
    Public GhestDate As String
    Public Belongto As Integer
    Public BenefitPer As Decimal
    Public Sub New()
        MyBase.New(New AccountCls(AppVar.GhestInAccoutCode, 0, False))
        SerialNo = 0
        GhestComment = ""
        GhestDate = ""
        BenefitPer = 0
        AmountStatus = AmountStatusEnum.AmountIn
    End Sub


    Public Sub New(DetailSysCode As Integer)
        MyBase.New(DetailSysCode)
        SerialNo = 0
        GhestComment = ""
        GhestDate = ""
        BenefitPer = 0
        GetInfo()
    End Sub
    ''' <summary>
    ''' Create and edit pass the same six values to their procedures, so a new field has to be added
    ''' to both.
    ''' </summary>
    Private Sub Me_AfterCreate(CurrentCMD As MySqlServer.CustomCommand) Handles MyBase.AfterCreate
        Dim CMD As New MySqlServer.CustomCommand("STPCreateGhestIn", Nothing, CommandType.StoredProcedure, CurrentCMD, False, False, 0)
        CMD.Parameters("DocDetailCode", DetailCode,
                     "comment", GhestComment,
                     "Date", GhestDate,
                     "SerialNo", SerialNo,
                     "Belongto", Belongto,
                     "Benefit", BenefitPer
                     )
        CMD.Execute(True)
        CMD.Dispose()
    End Sub
    Private Sub Me_AfterEdit(CurrentCMD As MySqlServer.CustomCommand) Handles MyBase.AfterEdit
        Dim CMD As New MySqlServer.CustomCommand("STPEditGhestIn", Nothing, CommandType.StoredProcedure, CurrentCMD, False, False, 0)
        CMD.Parameters("DocDetailCode", DetailCode,
                     "comment", GhestComment,
                     "Date", GhestDate,
                     "SerialNo", SerialNo,
                     "Belongto", Belongto,
                     "Benefit", BenefitPer
                     )
        CMD.Execute(True)
        CMD.Dispose()
    End Sub
    Private Sub Me_BeforeDelete(CurrentCMD As MySqlServer.CustomCommand) Handles MyBase.BeforeDelete

    End Sub
    Public Overrides Function NewRow(MakeCopy As Boolean) As DocRowCls
        Dim r As New GhestInDocRow()
        If MakeCopy Then Copy(r)
        Return r
    End Function
    ''' <summary>
    ''' This is declared Overloads, not Overrides. NewRow's call with a GhestInDocRow picks this
    ''' version, but a call through a DocRowCls reference reaches only the base Copy. Beyond the
    ''' base fields, only GhestComment is copied.
    ''' </summary>
    Public Overloads Sub Copy(R As GhestInDocRow)
        MyBase.Copy(R)
        R.GhestComment = Me.GhestComment

    End Sub
    ''' <summary>
    ''' Throws GhestNotFoundException after disposing the command when StpGetGhestIn returns no row.
    ''' </summary>
    Protected Overrides Sub GetInfo()
        Dim CMD As New MySqlServer.CustomCommand("StpGetGhestIn", Nothing, CommandType.StoredProcedure, Nothing, False, False, 0)
        CMD.Parameters("detailcode", DetailCode)
        If Not CMD.Read() Then
            CMD.Dispose()
            Throw New MyObjects.CustomException(My.Resources.Resources.GhestNotFoundException)
        End If
        With CMD
            SerialNo = .Field("serialno", 0)
            GhestComment = .Field("comment", "")
            GhestDate = .Field("date", Nothing)
            Belongto = .Field("Belongto", Nothing)
            BenefitPer = .Field("Benefit", 0)
        End With
        CMD.Dispose()
    End Sub
    Public Overrides Function AutoComment() As String
        Return My.Resources.Resources.GhestInAutoComment & Me.ToString()
    End Function
    ''' <summary>
    ''' The date is converted through MYDate.CCDate only when MYDate.MiladiDate is on; otherwise the
    ''' stored text is shown.
    ''' </summary>
    Public Overrides Function ToString() As String
        If MYDate.MiladiDate Then
            Return String.Format(My.Resources.Resources.GhestInTostring, SerialNo, MYDate.CCDate(GhestDate).ToString("d"))
        Else
            Return String.Format(My.Resources.Resources.GhestInTostring, SerialNo, GhestDate)
        End If

    End Function
    ''' <summary>
    ''' Returns the STPListGhestInForOut table for Code and OnlyThis, which default to 0 and False.
    ''' The result is assigned through the function name.
    ''' </summary>
    Public Shared Function GhestListForOut(Optional DetailCode As Integer = 0, Optional OnlyThis As Boolean = False) As DataTable
        Dim CMD As New MySqlServer.CustomCommand("[STPListGhestInForOut]", Nothing, CommandType.StoredProcedure, Nothing, False, False, 0)
        CMD.Parameters("Code", DetailCode, "OnlyThis", OnlyThis)
        GhestListForOut = CMD.Fill()
        CMD.Dispose()
    End Function

    ''' <summary>
    ''' Only AmountIn is accepted; an outgoing amount makes the getter throw, and the setter rejects
    ''' any other value.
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
