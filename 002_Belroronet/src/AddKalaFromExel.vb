''' <summary>
''' Reads the rows of an invoice from an Excel sheet the user picks: column 0 the good's code,
''' column 1 the quantity and column 2 the fee. The sheet's first row holds the titles.
''' </summary>
Public Class AddKalaFromExel

    ''' <summary>
    ''' Nothing when the user picks no file.
    ''' </summary>
    Public Shared Function ImportInvoiceFromExel() As DataTable
        Using Dlg As New OpenFileDialog
            Dlg.Filter = "Excel|*.xlsx;*.xls"
            If Dlg.ShowDialog <> DialogResult.OK Then Return Nothing
            Return ReadSheet(Dlg.FileName)
        End Using
    End Function

    Public Shared Function ReadSheet(ByVal FileName As String) As DataTable
        Dim DT As New DataTable
        Using stream = IO.File.Open(FileName, IO.FileMode.Open, IO.FileAccess.Read, IO.FileShare.ReadWrite)
            Using reader = ExcelDataReader.ExcelReaderFactory.CreateReader(stream)
                Dim HasHeader As Boolean = False
                While reader.Read()
                    If Not HasHeader Then
                        For c As Integer = 0 To Math.Max(reader.FieldCount, 3) - 1
                            DT.Columns.Add("F" & (c + 1), GetType(Object))
                        Next
                        HasHeader = True
                    Else
                        Dim Row As DataRow = DT.NewRow
                        For c As Integer = 0 To Math.Min(reader.FieldCount, DT.Columns.Count) - 1
                            Row(c) = If(reader.GetValue(c), DBNull.Value)
                        Next
                        DT.Rows.Add(Row)
                    End If
                End While
            End Using
        End Using
        Return DT
    End Function

End Class
