' Prepares the FinancialYear table for the year that follows the close. In NotDeleteDoc mode it
' either adds the next year and deactivates the current one, or reloads the year with Id
' AppVar.YearId + 1. It then sets the opening document date and may move later documents and
' invoices into that year. In DeleteDoc mode it removes every year except Id 1 and rewrites that
' row with the new year's details. All SQL runs through commands built on the caller's command.
Option Compare Text
Imports PelvaVel

Public Class CreateNewFiscalYear
    Inherits FiscalYearHandler
    Dim fiscalYear As FiscalYearCls

    Public Sub New()
    End Sub

    Public Overrides Sub Execute(fiscalYearObj As FiscalYearCls, CMD As PelvaVel.MySqlServer.CustomCommand)
        If fiscalYearObj.CloseKind = FiscalYearCls.CloseKindEnum.NotDeleteDoc Then
            ' A new row is inserted only when the last year is the current one. Otherwise year
            ' AppVar.YearId + 1 is read into newYearInfo; with AppVar.YearId 3, that is year 4.
            If fiscalYearObj.lastYearId = AppVar.YearId Then
                insert(fiscalYearObj.newYearInfo, CMD)
                ' Runs after the insert and clears Active on row AppVar.YearId, while the inserted
                ' row keeps the Active value newYearInfo supplied.
                DeActivePreviousFiscalYear(CMD)
            Else
                fiscalYearObj.newYearInfo = FiscalYearCls.GetFiscalYearById(AppVar.YearId + 1, Nothing)
            End If
            ' The opening document date is the start date of whichever newYearInfo was set above.
            fiscalYearObj.docDate = fiscalYearObj.newYearInfo.StartDateShamsi
            ' Runs only when a year was just inserted and endDate is not "9999/99/99". Rows dated
            ' from the day after endDate up to "9999/99/99" are then reassigned to year
            ' AppVar.YearId + 1; with AppVar.YearId 3, they move to year 4.
            If fiscalYearObj.lastYearId = AppVar.YearId And fiscalYearObj.endDate <> "9999/99/99" Then
                Dim newStartDate As String = LocalSets.MYDate.AddDayToShamsi(fiscalYearObj.endDate, 1)
                FiscalYearCls.UpdateFiscalYearIdInDocAndInvoice(newStartDate, "9999/99/99", AppVar.YearId + 1, CMD)
            End If
        Else
            ' Years other than Id 1 are deleted first, then row 1 is overwritten with the new
            ' year's values and made active.
            DeleteAllFiscalYearExceptFirst(CMD)
            Dim fiscal As FiscalYearInfoViewModel = fiscalYearObj.newYearInfo
            fiscal.Id = 1
            fiscal.Active = True
            UpdateFiscalYear(fiscal, CMD)
        End If
        If successor IsNot Nothing Then
            successor.Execute(fiscalYearObj, CMD)
        End If
    End Sub

    Public Function insert(fiscalYear As FiscalYearInfoViewModel, currentCmd As MySqlServer.CustomCommand) As Boolean
        ' The insert has no column list, so the VALUES order must follow the table's column order.
        ' RegisterDate is always today's date.
        Dim CMD As New MySqlServer.CustomCommand("insert into FinancialYear values (@Id,@Title,@StartDateShamsi,@StartDateMiladi,@EndDateShamsi,@EndDateMiladi,@RegisterDate,@Active)", , CommandType.Text, currentCmd)
        Try
            CMD.Parameters("Id", fiscalYear.Id,
                   "Title", fiscalYear.Title,
                   "StartDateShamsi", fiscalYear.StartDateShamsi,
                   "EndDateShamsi", fiscalYear.EndDateShamsi,
                   "StartDateMiladi", fiscalYear.StartDateMiladi,
                   "EndDateMiladi", fiscalYear.EndDateMiladi,
                   "Active", fiscalYear.Active,
                   "RegisterDate", Date.Today)
            CMD.Execute()
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    Public Function UpdateFiscalYear(fiscalYear As FiscalYearInfoViewModel, currentCmd As MySqlServer.CustomCommand) As Boolean
        ' Overwrites every column of the row with the matching Id, including resetting
        ' RegisterDate to today.
        Dim CMD As New MySqlServer.CustomCommand("update FinancialYear set Title=@Title,StartDateShamsi=@StartDateShamsi,
            StartDateMiladi=@StartDateMiladi,EndDateShamsi=@EndDateShamsi,EndDateMiladi=@EndDateMiladi,
            RegisterDate=@RegisterDate,Active=@Active where Id=@Id", , CommandType.Text, currentCmd)
        Try
            CMD.Parameters("Id", fiscalYear.Id,
                   "Title", fiscalYear.Title,
                   "StartDateShamsi", fiscalYear.StartDateShamsi,
                   "EndDateShamsi", fiscalYear.EndDateShamsi,
                   "StartDateMiladi", fiscalYear.StartDateMiladi,
                   "EndDateMiladi", fiscalYear.EndDateMiladi,
                   "Active", fiscalYear.Active,
                   "RegisterDate", Date.Today)
            CMD.Execute()
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    Public Function DeleteAllFiscalYearExceptFirst(currentCmd As MySqlServer.CustomCommand) As Boolean
        Dim CMD As New MySqlServer.CustomCommand("delete FinancialYear where Id<>1", , CommandType.Text, currentCmd)
        Try
            CMD.Execute()
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    Public Function DeActivePreviousFiscalYear(currentCmd As MySqlServer.CustomCommand) As Boolean
        Dim CMD As New MySqlServer.CustomCommand("update FinancialYear set Active=@Active where Id=@Id", , CommandType.Text, currentCmd)
        Try
            CMD.Parameters("Id", AppVar.YearId, "Active", False)
            CMD.Execute()
        Catch ex As Exception
            Throw ex
        End Try
    End Function
End Class
