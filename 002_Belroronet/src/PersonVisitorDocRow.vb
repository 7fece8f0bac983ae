' Extends the document row class so a person-account document detail carries a visitor code and a
' set of invoice payments. Loading by detail code reads the visitor code through a stored
' procedure. After create or edit, the visitor code is written back and each checked row of
' InvoicePaymentList becomes an invoice-payment record, all on the caller's command. Before edit,
' a procedure runs against the detail's invoice payments.
Imports PelvaVel
Imports PelvaVel.MySqlServer
Imports PelvaVel.MyObjects

Public Class PersonVisitorDocRow
	Inherits DocRowCls
	Public VisitorSysCode As Integer
	''' <summary>
	''' Must be assigned before create or edit, with "checked", "InvoiceSerialNo", "Fee" and "Error"
	''' columns.
	''' </summary>
	Public InvoicePaymentList As DataTable
	Sub New(DocRowCode As Integer)
		MyBase.New(DocRowCode)
		VisitorSysCode = 0
		GetInfo()
	End Sub
	Sub New(PersonAcc As PersonAccount)
		MyBase.New(PersonAcc)
		VisitorSysCode = 0
		IsPersonVisitorCTRL = True
	End Sub
	Sub New()
		MyBase.New(New AccountCls(AccountCls.CSTAcountCode0.Person, "", False))
		VisitorSysCode = 0
	End Sub
#Region "MyDoc"

	Protected Overrides Sub GetInfo()
		'ReadReservationSysCode
		Dim cmd As New CustomCommand("[STPGetVisitorCodeInDocRow]", Nothing, CommandType.StoredProcedure, Nothing, False, False, 0)
		cmd.Parameters("DetailCode", DetailCode)
		' No row found for the detail means the row cannot be loaded, so it throws after releasing
		' the command.
		If Not cmd.Read Then
			cmd.Dispose()
			Throw New CustomException(My.Resources.BankRowNotFound)
		End If
		With cmd
			VisitorSysCode = .Field("FK_VisitorSysCode", Nothing)
		End With
		cmd.Dispose()
	End Sub

	Private Sub Me_AfterCreate(CurrentCMD As CustomCommand) Handles MyBase.AfterEdit, MyBase.AfterCreate
		' Runs on CurrentCMD, so the update joins the same operation as the base create or edit.
		Dim cmd As New CustomCommand("STPUpdateVisitorCodeCulomnDocDetail", Nothing, CommandType.StoredProcedure, CurrentCMD, False, False, 0)
		cmd.Parameters("DocDetailsyscode", DetailCode,
					   "VisitorSysCode", VisitorSysCode)
		cmd.Execute(True)
		cmd.Dispose()
	End Sub
	Private Sub Me_BeforeEdit(CurrentCMD As CustomCommand) Handles MyBase.BeforeEdit
		Dim cmd As New CustomCommand("STPUpdateInvoicePaymentTBL", Nothing, CommandType.StoredProcedure, CurrentCMD, False, False, 0)
		cmd.Parameters("DocDetailsyscode", DetailCode)
		cmd.Execute(True)
		cmd.Dispose()
	End Sub
	Private Sub CreateDetailInvoicePayment(CurrentCMD As CustomCommand) Handles MyBase.AfterCreate, MyBase.AfterEdit
		Dim FRow As DataRow = Nothing
		For Each FRow In InvoicePaymentList.Rows
			If FRow.Item("checked") Then
				CreateARowDetail(FRow, CurrentCMD)
			End If
		Next
		' Each checked row is attempted first, and any failure marked in CreateARowDetail is
		' raised here as one exception.
		If InvoicePaymentList.HasErrors Then Throw New CustomException(My.Resources.EXCCreateBody)
	End Sub
	Private Sub CreateARowDetail(ByVal DR As DataRow, ByVal CurrentCMD As CustomCommand)
		Dim cmd As New CustomCommand("STPCreateInvoicePayment", Nothing, CommandType.StoredProcedure, CurrentCMD, False, False, 0)
		Try
			cmd.Parameters(
						   "InvoiceSerialNo", DR.Item("InvoiceSerialNo"),
						   "DocDetailSysCode", Me.DetailCode,
							"Fee", DR.Item("Fee"))
			Dim RowCode As Integer = CInt(DR.Item("Fee"))

			cmd.Execute(True)
		Catch ex As Exception
			' The message is kept on the row so the caller can show which invoice failed.
			DR.Item("Error") = ex.Message
			DR.RowError = ex.Message
		Finally
			cmd.Dispose()
		End Try

	End Sub

	Private Sub Me_BeforeDelete(CurrentCMD As CustomCommand) Handles MyBase.BeforeDelete
	End Sub
#End Region
	Public Overrides Function NewRow(MakeCopy As Boolean) As DocRowCls
		' The new row gets the same account, and other values are copied only when MakeCopy is
		' True.
		Dim PersonCustomerRow As New PersonVisitorDocRow
		PersonCustomerRow.Account = Account
		If MakeCopy Then Copy(PersonCustomerRow)
		Return PersonCustomerRow
	End Function
	Public Overrides Function AutoComment() As String
		Return Me.ToString
	End Function
End Class
