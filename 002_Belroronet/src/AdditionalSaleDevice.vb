' Formats invoice totals, amounts and item counts into 20-character label-and-value lines and
' sends them to a customer display on a serial port. Each format helper right-aligns the value by
' padding with spaces after the label. ShowInCustomerDisplay pads every passed line to 20
' characters, pads the whole text to 40, and writes it at 9600 baud to the COM port numbered in
' the invoice settings.
Imports BelroroSetting
Imports System.IO.Ports
Public Class AdditionalSaleDevice


    Public Shared Function InvoiceTotalStringFormat(ByVal Total As Decimal) As String
        Dim G As String = Total.ToString("#,##0")
        Dim TotalStr As String = "Total : "
        ' For example, 1234567 gives "1,234,567" (9 characters); with the 8-character label that
        ' is 17, so 3 spaces are inserted. At 20 or more, "*****" is returned instead.
        If TotalStr.Length + G.Length < 20 Then
            Return TotalStr + Space(20 - TotalStr.Length - G.Length) + G
        Else
            Return "*****"
        End If
    End Function
    Public Shared Function InvoiceAmountGetStringFormat(ByVal Total As Decimal) As String
        Dim G As String = Total.ToString("#,##0")
        Dim TotalStr As String = "+ : "
        Return TotalStr + Space(20 - TotalStr.Length - G.Length) + G
    End Function
    Public Shared Function InvoiceAmountRemainStringFormat(ByVal Total As Decimal) As String
        Dim G As String = Total.ToString("#,##0")
        Dim TotalStr As String = "- : "
        Return TotalStr + Space(20 - TotalStr.Length - G.Length) + G
    End Function
    Public Shared Function InvoiceItemStringFormat(ByVal Items As Single) As String
        Dim G As String = Items.ToString
        Dim TotalStr As String = "Items : "
        Return TotalStr + Space(20 - TotalStr.Length - G.Length) + G
    End Function

    Public Shared Sub ShowInCustomerDisplay(ByVal ParamArray T() As String)
        Try
            Dim MyS As String = ""
            Dim ComName As String = "COM" + ProgramSetting.Invoice.CustomerComNo.ToString
            Using myport As SerialPort = My.Computer.Ports.OpenSerialPort(ComName, 9600)
                For Each S In T
                    ' Padding each string to 20 characters makes it fill one display line, so the
                    ' first argument lands on the first line and the second on the next.
                    MyS = MyS & S & Space(20 - S.Length)
                Next
                myport.Write(MyS + Space(40 - MyS.Length))
            End Using
        Catch ex As Exception
        End Try
    End Sub

    Public Shared Sub ShowThankYou()
        ShowInCustomerDisplay("Thank you . . . ", ".")
    End Sub
    Public Shared Sub ShowBelroro()
        ShowInCustomerDisplay("Hesabdary Belroro ..", ".")
    End Sub

End Class
