' Holds one visit record, filled either from a data row plus an invoice serial or from a service
' Visits object, and writes it to the database through the STPCreateVisit stored procedure. Save
' inserts only while ID is 0. Create runs the procedure inside a transaction, reads the new ID
' from its return value and commits, or rolls back and rethrows on any failure.
Imports PelvaVel.MySqlServer

Public Class AndroidVisitCLS
    ''' <summary>
    ''' ID 0 marks a record not yet stored; Create replaces it with the procedure's return value.
    ''' </summary>
    Public ID As Integer = 0

    Public AccountSysCode As Integer
    Public VisitorSysCode As Integer
    Public InvoiceSerialNo As Integer
    Public ShamsiDate As String
    Public MiladiDate As Date
    Public Visits_Comment As String
    Public Visits_Status As Integer
    Public Visits_Long As String
    Public Visits_Lat As String

    Public CategoryId As Integer

    Public Sub New()
        ID = 0
    End Sub

    Public Sub New(ByVal DR As DataRow, ByVal InvoiceSerial As Integer)
        ID = 0
        ID = 0
        AccountSysCode = DR("AccountSysCode")
        VisitorSysCode = DR("VisitorAccountSysCode")
        InvoiceSerialNo = InvoiceSerial
        ShamsiDate = DR("Visits_DateTime")
        ' A null MiladiDate falls back to AppVar.TodayMiladiDate and a null CategoryId to 0, while
        ' the other columns are assigned directly, so a null in them raises a cast error.
        MiladiDate = PelvaVel.myTools.DataTools.NullFilter(DR("MiladiDate"), AppVar.TodayMiladiDate)
        Visits_Comment = DR("Visits_Comment")
        Visits_Status = DR("Visits_Status")
        Visits_Long = DR("Visits_Long")
        Visits_Lat = DR("Visits_Lat")
        CategoryId = PelvaVel.myTools.DataTools.NullFilter(DR("CategoryId"), 0)
    End Sub

    Public Sub New(ByVal Visit As VisitorAndroidService.Visits)
        ID = 0
        ID = 0
        AccountSysCode = Visit.AccountSysCode
        VisitorSysCode = Visit.VisitorAccountSysCode
        ' Unlike the row constructor, this one takes no serial and always sets it to 0.
        InvoiceSerialNo = 0
        ShamsiDate = Visit.Visits_DateTime
        MiladiDate = Visit.MiladiDate
        Visits_Comment = Visit.Visits_Comment
        Visits_Status = Visit.Visits_Status
        Visits_Long = Visit.Visits_Long
        Visits_Lat = Visit.Visits_Lat
        CategoryId = Visit.CategoryId
    End Sub

    Public Sub Save()
        ' Once Create has set a nonzero ID, further calls to Save do nothing.
        If ID = 0 Then
            Create()
        End If
    End Sub

    Public Sub Create()
        Dim CMD As New CustomCommand("[STPCreateVisit]", Nothing, CommandType.StoredProcedure, Nothing, False, False, 0)
        CMD.BeginTrans()
        Try
            ' Names and values alternate in pairs, so each name must stay directly before its
            ' value.
            Dim parameter() As Object = {"@Fk_AccountSysCode", AccountSysCode,
                "@Fk_VisitorSysCode", VisitorSysCode,
                "@Fk_InvoiceSerialNo", InvoiceSerialNo,
                "@ShamsiDate", ShamsiDate,
                "@MiladiDate", MiladiDate,
                "@Visits_Comment", Visits_Comment,
                "@Visits_Status", Visits_Status,
                "@Visits_Long", Visits_Long,
                "@Visits_Lat", Visits_Lat,
                "@CategoryId", CategoryId
            }


            CMD.Parameters(parameter)

            ' After Execute this parameter holds the procedure's return value, which is read back
            ' as the new ID.
            CMD.Parameter("ID", 0, ParameterDirection.ReturnValue)
            CMD.Execute(True)
            ID = CMD.Parameter("ID")

            CMD.Commit()
        Catch ex As Exception
            ' The failure is rethrown after the rollback, and the Finally block disposes the
            ' command on both paths.
            CMD.RollBack("")
            Throw ex
        Finally
            CMD.Dispose()
        End Try
    End Sub
End Class
