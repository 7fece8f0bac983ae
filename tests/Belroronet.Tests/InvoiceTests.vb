Imports Belroro.net
Imports PelvaVel
Imports PelvaVel.MySqlServer

''' <summary>
''' Invoices (Belroronet) against the SQL Server stand-in, on the default connection that
''' LocalSetting.inf of the test folder names.
''' </summary>
Public Class InvoiceTests

    Public Sub New()
        CustomCommand.R_DefaultConnection = BelroroSqlSetting.GetDefaultConnection(False)
    End Sub

    ''' <summary>
    ''' The invoice form caps each cost row at its kind's percent of the goods total; the percent
    ''' comes from the cost kind, and a kind that is not there gives 0.
    ''' </summary>
    <Fact>
    Public Sub CostCapPercentIsTheCostKindsPercent()
        Dim Title As String = "cost kind " & Guid.NewGuid().ToString("N")
        Using Cmd As New CustomCommand("insert into InvoiceCostTbl (Title, Sign, CostPersent) values (@Title, 1, 7.5)", Nothing, CommandType.Text)
            Cmd.Parameters("Title", Title)
            Cmd.Execute()
        End Using
        Dim Code As Integer
        Using Cmd As New CustomCommand("select SysCode from InvoiceCostTbl where Title = @Title", Nothing, CommandType.Text)
            Cmd.Parameters("Title", Title)
            Code = CInt(Cmd.ExecuteScalar())
        End Using
        Try
            Assert.Equal(7.5, InvoiceBenefitAndCost.GetPercent(Code))
            Assert.Equal(0.0, InvoiceBenefitAndCost.GetPercent(Code + 100000))
        Finally
            Using Cmd As New CustomCommand("delete from InvoiceCostTbl where SysCode = @Code", Nothing, CommandType.Text)
                Cmd.Parameters("Code", Code)
                Cmd.Execute()
            End Using
        End Try
    End Sub
End Class
