' Removes documents before the new opening entries are written. In DeleteDoc mode a stored
' procedure receives the close's end date. Otherwise only the opening documents and invoices
' already in year AppVar.YearId + 1 are deleted, so the opening entries built later in the chain
' do not sit beside old ones.
Imports PelvaVel

Public Class DeleteAllDocument
    Inherits FiscalYearHandler

    ''' <summary>
    ''' Set at the start of Execute and read by deleteAllDoc, which has no parameter for it.
    ''' </summary>
    Public endDate As String

    Public Sub New()
    End Sub

    Public Overrides Sub Execute(fiscalYearObj As FiscalYearCls, CMD As PelvaVel.MySqlServer.CustomCommand)
        endDate = fiscalYearObj.endDate
        If fiscalYearObj.CloseKind = FiscalYearCls.CloseKindEnum.DeleteDoc Then
            deleteAllDoc(CMD)
        Else
            deletePreviousOpeningDoc(AppVar.YearId + 1, CMD)
            deletePreviousOpeningInvoice(AppVar.YearId + 1, CMD)
        End If
        If successor IsNot Nothing Then
            successor.Execute(fiscalYearObj, CMD)
        End If
    End Sub

    Public Sub deleteAllDoc(currentCmd As MySqlServer.CustomCommand)
        Dim CMD As New MySqlServer.CustomCommand("CloseFiscalYear_DeleteAllDoc", , CommandType.StoredProcedure, currentCmd)
        Try
            CMD.Parameters("TodayDate", endDate)
            CMD.Execute()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Public Sub deletePreviousOpeningDoc(yearId As Integer, currentCmd As MySqlServer.CustomCommand)
        ' Removes only type-1 documents with a NULL OpeningMoeinCode in the given year; rows with
        ' an OpeningMoeinCode are kept.
        Dim CMD As New MySqlServer.CustomCommand("delete DocTbl where Fk_TypeID = 1 and OpeningMoeinCode is NULL and Fk_YearId = @yearId", , CommandType.Text, currentCmd)
        Try
            CMD.Parameters("yearId", yearId)
            CMD.Execute()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Public Sub deletePreviousOpeningInvoice(yearId As Integer, currentCmd As MySqlServer.CustomCommand)
        ' Deletes only invoices flagged IsFirstRemain in the given year.
        Dim CMD As New MySqlServer.CustomCommand("delete InvoiceTbl where IsFirstRemain = 1 and Fk_YearId = @yearId", , CommandType.Text, currentCmd)
        Try
            CMD.Parameters("yearId", yearId)
            CMD.Execute()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
End Class
