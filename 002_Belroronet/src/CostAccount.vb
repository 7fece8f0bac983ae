' Loads, creates and edits a cost account on top of the AccountCls base by calling stored
' procedures through MySqlServer.CustomCommand. The account-code constructor reads the cost row at
' once through GetInfo. The AfterCreate and AfterEdit handlers write the cost-specific fields when
' the base class raises those events, passing on the command object the event supplies. Two shared
' functions return the two lists of cost groups.
Imports PelvaVel

Public Class CostAccount
    Inherits AccountCls
    Public Comment As String = ""
    Public GroupName1 As String = ""
    Public GroupName2 As String = ""
    Public GroupId1, GroupId2 As Integer

    Sub New()
        MyBase.New(CSTAcountCode0.Cost, "", False)
    End Sub

    ''' <summary>
    ''' Builds an existing account from its code and fills the cost fields straight away, so a
    ''' missing cost row makes construction throw.
    ''' </summary>
    Sub New(Acc As Integer)
        MyBase.New(Acc, 0, False)

        GetInfo()

    End Sub

    ''' <summary>
    ''' Copies the returned row into the fields. With no row, the command is disposed before
    ''' throwing, because the Dispose after the If would otherwise be skipped.
    ''' </summary>
    Protected Overrides Sub GetInfo()
        Dim MyCls As New MySqlServer.CustomCommand("STPGetCost", Nothing, CommandType.StoredProcedure, Nothing, False, False, 0)
        MyCls.Parameters("AccountCode", AccountCode)
        If MyCls.Read() Then

            AccountCode = CInt(MyCls.Field("FK_AccountSysCode", Nothing))
            Comment = CStr(MyCls.Field("Comment", ""))
            GroupName1 = CStr(MyCls.Field("GroupName1", ""))
            GroupName2 = CStr(MyCls.Field("GroupName2", ""))
            GroupId1 = CInt(MyCls.Field("GroupId1", 0))
            GroupId2 = CInt(MyCls.Field("GroupId2", 0))

        Else
            MyCls.Dispose()
            Throw New MyObjects.CustomException(My.Resources.CostNotFoundException)
        End If
        MyCls.Dispose()
    End Sub


    Public Shared Function GroupList1() As DataTable
        Dim MyCls As New MySqlServer.CustomCommand("StpListCostGroup1", Nothing, CommandType.StoredProcedure, Nothing, False, False, 0)
        Dim MyDt = MyCls.Fill()
        MyCls.Dispose()
        Return MyDt
    End Function
    Public Shared Function GroupList2()
        Dim MyCls As New MySqlServer.CustomCommand("StpListCostGroup2", Nothing, CommandType.StoredProcedure, Nothing, False, False, 0)
        Dim MyDt = MyCls.Fill()
        MyCls.Dispose()
        Return MyDt
    End Function

    Private Sub CostAccount_AfterCreate(CurrentCMD As PelvaVel.MySqlServer.CustomCommand) Handles Me.AfterCreate
        ' Hands CurrentCMD to the new command, so the cost insert is tied to the command the event
        ' supplied rather than a separate one.
        Dim MyCls As New MySqlServer.CustomCommand("STPCreateCost", Nothing, CommandType.StoredProcedure, CurrentCMD, False, False, 0)
        MyCls.Parameters("AccountCode", AccountCode, "GroupId1", GroupId1, "GroupId2", GroupId2, "Comment", Comment)
        MyCls.Execute(True)
        MyCls.Dispose()
    End Sub

    Private Sub CostAccount_AfterEdit(CurrentCMD As PelvaVel.MySqlServer.CustomCommand) Handles Me.AfterEdit
        Dim MyCls As New MySqlServer.CustomCommand("STPEditCost", Nothing, CommandType.StoredProcedure, CurrentCMD, False, False, 0)
        MyCls.Parameters("AccountCode", AccountCode, "GroupId1", GroupId1, "GroupId2", GroupId2, "comment", Comment)
        MyCls.Execute(True)
        MyCls.Dispose()
    End Sub


    Private Sub CostAccount_BeforeDelete(CurrentCMD As PelvaVel.MySqlServer.CustomCommand) Handles Me.BeforeDelete


    End Sub
End Class
