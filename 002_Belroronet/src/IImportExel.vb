Imports DevExpress.XtraGrid

''' <summary>
''' A kind of row that ExelImportForm reads from a sheet: it names the form, builds the grid
''' table the sheet fills, and imports each row into its destination.
''' </summary>
Public Interface IImportExel
    ReadOnly Property title As String
    ReadOnly Property list As System.Collections.IList
    ReadOnly Property message As String
    ReadOnly Property IdTypes As List(Of IdType)
    Property SelectedTypeId As Integer
    Sub MapFromRow(row As DataRow)
    Function GetDataTable() As DataTable
    Sub SetGridView(gridControl As GridControl)
    Function ImportDataIntoDestination(dr As DataRow, Optional showException As Boolean = False) As Boolean
    Function AddRowMainDataTable(mainDt As DataTable) As Boolean
End Interface
