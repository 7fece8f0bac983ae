' Maps imported spreadsheet rows of person balances into a list of account-and-amount pairs, in
' one of two modes chosen by SelectedTypeId. Mode 1 keys rows by a "Code" column and mode 2 by an
' "AccountSysCode" column. GetDataTable, SetGridView, MapFromRow and ImportDataIntoDestination all
' branch on that value, so it should be set before any of them is called; the constructor defaults
' it to 1. Rows accepted by ImportDataIntoDestination accumulate in DestinationList, which the
' list property exposes and AddRowMainDataTable copies into a caller's table.
Imports System.Net.Configuration
Imports DevExpress.Utils
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Grid

''' <summary>
''' Pairs an import mode's numeric id with its display title for selection lists.
''' </summary>
Public Class IdType
    Public Property Id As Integer
    Public Property Title As String
End Class
Public Class PersonRemainExel
  Implements IImportExel

  Public Property Code As Integer
  Public Property AccountSysCode As Integer
  Public Property Amount As Decimal

  ''' <summary>
  ''' Created lazily on the first import call and never cleared here, so repeated imports append to
  ''' the same entries.
  ''' </summary>
  Private DestinationList As List(Of PersonRemainModel)

  Public ReadOnly Property title  As String Implements IImportExel.title
    Get
      Return My.Resources.Exel_PersonAmount_FormTitle
    End Get
  End Property

  Public ReadOnly Property list As System.Collections.IList Implements IImportExel.list
    Get
      Return DestinationList
    End Get
  End Property
  Public ReadOnly Property message As String Implements IImportExel.message
    Get
      Return My.Resources.Exel_PersonAmount_Message
    End Get
  End Property
  ''' <summary>
  ''' Filled once by FillTypes with ids 1 and 2; these are the values SelectedTypeId is compared
  ''' against.
  ''' </summary>
  Private _IdTypes As List(Of IdType)
  Public ReadOnly Property IdTypes As List(Of IdType) Implements IImportExel.IdTypes
    Get
      Return _IdTypes
    End Get
  End Property

  Public Property SelectedTypeId As Integer Implements IImportExel.SelectedTypeId
  Public Sub New()

    FillTypes()

  End Sub
  Public Sub FillTypes()
    _IdTypes = New List(Of IdType)

    _IdTypes.Add(New IdType With {.Id = 1, .Title = My.Resources.Exel_PersonAmount_Type_1})
    _IdTypes.Add(New IdType With {.Id = 2, .Title = My.Resources.Exel_PersonAmount_Type_2})

    ' Any value other than 1 is treated as the second mode by every branch below.
    SelectedTypeId = 1 'Default

  End Sub

  ''' <summary>
  ''' Copies one row's key and amount into this object's properties; only the key column for the
  ''' current mode is read, and the other key property keeps its previous value.
  ''' </summary>
  Public Sub MapFromRow(row As DataRow) Implements IImportExel.MapFromRow
    If SelectedTypeId = 1 Then
      Code = row("Code")
    Else
      AccountSysCode = row("AccountSysCode")
    End If
        Amount = row("Amount")

  End Sub

  Public Function GetDataTable() As DataTable Implements IImportExel.GetDataTable
    Dim dt As New DataTable
    ' Column types come from the property types, so the key column is Integer and Amount is
    ' Decimal, matching what MapFromRow reads into.
    If SelectedTypeId = 1 Then
      dt.Columns.Add("Code", Code.GetType)
    Else
      dt.Columns.Add("AccountSysCode", AccountSysCode.GetType)
    End If

    dt.Columns.Add("Amount", Amount.GetType)
    Return dt
  End Function

  Public Sub SetGridView(gridControl As GridControl) Implements IImportExel.SetGridView
    ' Disposing and clearing first keeps an old view from lingering in the collection when the
    ' grid is rebuilt for a different mode.
    If Not gridControl.MainView Is Nothing Then gridControl.MainView.Dispose()
    gridControl.ViewCollection.Clear()

    Dim gv As New GridView(gridControl)
    gridControl.MainView = gv
    gridControl.ViewCollection.Add(gv)

    gv.OptionsView.ShowGroupPanel = False
    gv.OptionsView.ShowFooter = True
    gv.Columns.Clear()

    Dim Col1 As DevExpress.XtraGrid.Columns.GridColumn
    If SelectedTypeId = 1 Then
      Col1 = gv.Columns.AddVisible("Code", My.Resources.Exel_PersonAmount_Col_A)
    Else
      Col1 = gv.Columns.AddVisible("AccountSysCode", My.Resources.Exel_PersonAmount_Col_A_2)
    End If
    Dim Col2 As DevExpress.XtraGrid.Columns.GridColumn = gv.Columns.AddVisible("Amount", My.Resources.Exel_PersonAmount_Col_B)

    ' The key column shows a row count in the footer while Amount shows a currency-formatted
    ' total.
    Col1.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
    Col1.DisplayFormat.FormatString = "n"
    Col1.SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Count

    Col2.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
    Col2.DisplayFormat.FormatString = "c"
    Col2.SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
  End Sub

  ''' <summary>
  ''' Passes the first column to PersonAccount in a constructor position chosen by mode; for
  ''' example, in mode 1 a row (123, 50.00) is kept only if the resulting AccountCode is above zero,
  ''' storing that code with amount 50.00.
  ''' </summary>
  Public Function ImportDataIntoDestination(dr As DataRow, Optional showException As Boolean = False) As Boolean Implements IImportExel.ImportDataIntoDestination
    If DestinationList Is Nothing Then DestinationList = New List(Of PersonRemainModel)

    Try

      Dim mPac As PersonAccount
      If SelectedTypeId = 1 Then
        mPac = New PersonAccount(0, dr(0), True)
      Else
        mPac = New PersonAccount(dr(0), 0, True)
      End If

      If mPac.AccountCode > 0 Then
        DestinationList.Add(
      New PersonRemainModel With {.AccountSysCode = mPac.AccountCode, .Amount = dr("Amount")}
        )
        Return True
      Else
        Return False
      End If
    Catch ex As Exception
      ' Errors are shown only when requested; either way the row counts as not imported.
      If showException Then PelvaVel.MyMsg.MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod(), ""))
      Return False
    End Try
  End Function

  Public Function AddRowMainDataTable(mainDt As DataTable) As Boolean Implements IImportExel.AddRowMainDataTable
    Try
      If DestinationList.Count > 0 Then
        ' Each collected entry becomes one new row in the caller's table; an exception is reported
        ' and ends the loop at the failing item.
        For Each mItem As PersonRemainModel In DestinationList
          Dim dr As DataRow = mainDt.NewRow
          dr("AccountSysCode") = mItem.AccountSysCode
          dr("Ammount") = mItem.Amount

          mainDt.Rows.Add(dr)
        Next
      End If
    Catch ex As Exception
      PelvaVel.MyMsg.MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod(), ""))
    End Try
  End Function
End Class


''' <summary>
''' One resolved account code with its imported amount, as collected during import.
''' </summary>
Public Class PersonRemainModel
  Public Property AccountSysCode As Integer
  Public Property Amount As Decimal

End Class
