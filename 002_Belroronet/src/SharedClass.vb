' Looks up a card's balance when the user presses Enter in the serial box, and provides a grid
' combo editor whose items each carry a display string, an edit value and a grid value. Fill loads
' items and sets DefaultValue, the Get functions map between the three values by scanning the
' items in order, and Validating copies the chosen item's grid value into the focused row of the
' GridView passed to Initialize, so Initialize must run first. Option Compare Text makes string
' comparisons with = and <> ignore case.
Option Compare Text

Imports System.ComponentModel
Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.DXErrorProvider
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports PelvaVel.LanguageModule
Imports PelvaVel.myTools

Partial Public Class FactorForm
    Inherits DevExpress.XtraBars.Ribbon.RibbonForm

    Private Delegate Sub GoodChangedEventHandler()
    Private Delegate Sub GoodChangedNotNullEventHandler()

    Private Async Sub CardSerialBox_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles CardSerialBox.KeyDown
        If e.KeyCode <> Keys.Enter Then Exit Sub
        Dim CardBalance As Decimal = Await (New ManiBon).GetBalance(CardSerialBox.EditValue)
        ' Only a balance of exactly -1 turns off credit use and transaction saving, and the -1 is
        ' still shown in the credit box. Any other value, including 0, turns both on and records
        ' the serial as the CRM ID.
        If CardBalance = -1 Then
            CardCreditBox.EditValue = CardBalance
            CRM.SaveTransaction = False
            UseCreditCHK.Enabled = False
        Else
            CardCreditBox.EditValue = CardBalance
            CRM.SaveTransaction = True
            UseCreditCHK.Enabled = True
            CRM.ID = CardSerialBox.EditValue
        End If

    End Sub

End Class

Friend Structure ItemValues
    Public DisplayValue As String
    Public GridValue As Object
    Public EditValue As Object

    ''' <summary>
    ''' The result is built through the function's implicit return variable: an empty display
    ''' string, with DBNull for both the grid value and the edit value.
    ''' </summary>
    Public Shared Function Null() As ItemValues
        Null.DisplayValue = ""
        Null.GridValue = DBNull.Value
        Null.EditValue = DBNull.Value
    End Function

End Structure

''' <summary>
''' Wraps an ItemValues so the combo can list it. Every IConvertible member returns EditValue
''' through an implicit late-bound conversion, so a call fails if EditValue cannot convert to the
''' requested type.
''' </summary>
Friend Class CMBItem
    Implements IConvertible
    Public Value As ItemValues

    Public Function ToInt16(provider As IFormatProvider) As Short Implements IConvertible.ToInt16
        Return Value.EditValue
    End Function

    Public Overloads Function ToString(provider As IFormatProvider) As String Implements IConvertible.ToString
        Return Value.EditValue
    End Function

    ''' <summary>
    ''' The combo shows an item by its ToString text, so the user sees DisplayValue while the
    ''' IConvertible members expose EditValue.
    ''' </summary>
    Public Overrides Function ToString() As String
        Return Value.DisplayValue
    End Function

    Public Function GetTypeCode() As TypeCode Implements IConvertible.GetTypeCode
        Return Convert.GetTypeCode(Value.EditValue)
    End Function

    Public Function ToBoolean(provider As IFormatProvider) As Boolean Implements IConvertible.ToBoolean
        Return Value.EditValue
    End Function

    Public Function ToByte(provider As IFormatProvider) As Byte Implements IConvertible.ToByte
        Return Value.EditValue
    End Function

    Public Function ToChar(provider As IFormatProvider) As Char Implements IConvertible.ToChar
        Return Value.EditValue
    End Function

    Public Function ToDateTime(provider As IFormatProvider) As Date Implements IConvertible.ToDateTime
        Return Value.EditValue
    End Function

    Public Function ToDecimal(provider As IFormatProvider) As Decimal Implements IConvertible.ToDecimal
        Return Value.EditValue
    End Function

    Public Function ToDouble(provider As IFormatProvider) As Double Implements IConvertible.ToDouble
        Return Value.EditValue
    End Function

    Public Function ToInt32(provider As IFormatProvider) As Integer Implements IConvertible.ToInt32
        Return Value.EditValue
    End Function

    Public Function ToInt64(provider As IFormatProvider) As Long Implements IConvertible.ToInt64
        Return Value.EditValue
    End Function

    Public Function ToSByte(provider As IFormatProvider) As SByte Implements IConvertible.ToSByte
        Return Value.EditValue
    End Function

    Public Function ToSingle(provider As IFormatProvider) As Single Implements IConvertible.ToSingle
        Return Value.EditValue
    End Function

    ''' <summary>
    ''' The requested conversionType is ignored, and EditValue is returned unchanged.
    ''' </summary>
    Public Function ToType(conversionType As Type, provider As IFormatProvider) As Object Implements IConvertible.ToType
        Return Value.EditValue
    End Function

    Public Function ToUInt16(provider As IFormatProvider) As UShort Implements IConvertible.ToUInt16
        Return Value.EditValue
    End Function

    Public Function ToUInt32(provider As IFormatProvider) As UInteger Implements IConvertible.ToUInt32
        Return Value.EditValue
    End Function

    Public Function ToUInt64(provider As IFormatProvider) As ULong Implements IConvertible.ToUInt64
        Return Value.EditValue
    End Function
End Class

Friend Class RepositoryComboBox
    Inherits RepositoryItemComboBox

    ''' <summary>
    ''' Names the column in the grid's focused row that Validating writes. While it is unset or
    ''' empty, Validating does nothing.
    ''' </summary>
    Private GridValueField As String
    Private Grid As GridView

    Public DefaultValue As ItemValues
    Public CanBeNull As Boolean

    Public Sub New()
        DefaultValue = ItemValues.Null
    End Sub

    Public Sub Initialize(ByVal _GridValueField As String, _
                    ByVal _GridView As GridView)
        GridValueField = _GridValueField
        Grid = _GridView
    End Sub

    Private Function GridTable() As DataTable
        Return CType(Grid.DataSource, DataTable)
    End Function

    Public Sub Fill(ByVal DT As DataTable, ByVal DTTitleField As String, ByVal DTValueField As String)
        Items.Clear()
        DefaultValue = ItemValues.Null
        If DT Is Nothing OrElse DT.Rows.Count = 0 Then Exit Sub
        For Each Drrr As DataRow In DT.Rows
            Dim NewItem As New CMBItem
            ' The title column supplies both the display text and the edit value, and DBNull
            ' titles are shown as an empty string. Example: rows (Red, 1) and (Blue, 2) give items
            ' Red/Red/1 and Blue/Blue/2.
            NewItem.Value.DisplayValue = CStr(DataTools.NullFilter(Drrr(DTTitleField), ""))
            NewItem.Value.EditValue = Drrr(DTTitleField)
            NewItem.Value.GridValue = Drrr(DTValueField)
            Items.Add(NewItem)
        Next
        ' The default comes from the first row, and its DisplayValue stays empty. In the example
        ' above, DefaultValue becomes edit value Red and grid value 1.
        DefaultValue.GridValue = Items(0).Value.GridValue
        DefaultValue.EditValue = Items(0).Value.EditValue
    End Sub

    Public Sub Fill(ByVal Values() As ItemValues, Optional ByVal DefaultIndex As Integer = 0)
        Items.Clear()
        DefaultValue = ItemValues.Null
        If Values Is Nothing Then Exit Sub
        For i As Integer = 0 To Values.GetUpperBound(0)
            Dim NewItem As New CMBItem
            NewItem.Value.DisplayValue = Values(i).DisplayValue
            NewItem.Value.EditValue = Values(i).EditValue
            NewItem.Value.GridValue = Values(i).GridValue
            Items.Add(NewItem)
        Next
        ' If DefaultIndex is past the end, the default stays Null. An empty array has upper bound
        ' -1, so the default index 0 fails this test and nothing is read.
        If DefaultIndex <= Values.GetUpperBound(0) Then
            DefaultValue.EditValue = Items(DefaultIndex).Value.EditValue
            DefaultValue.GridValue = Items(DefaultIndex).Value.GridValue
        End If
    End Sub

    ''' <summary>
    ''' Despite its name, this matches the argument against each item's GridValue and returns that
    ''' item's DisplayValue. It returns Nothing when no item matches.
    ''' </summary>
    Public Function GetGridValue(ByVal EditValue As Object) As Object
        For Each itm As CMBItem In Items
            If itm.Value.GridValue = EditValue Then
                Return itm.Value.DisplayValue
            End If
        Next
        Return Nothing
    End Function

    Public Function GetEditValue(ByVal GridValue As Object) As Object
        For Each itm As CMBItem In Items
            If itm.Value.GridValue = GridValue Then
                Return itm.Value.EditValue
            End If
        Next
        Return Nothing
    End Function

    Public Function GetKeyValue(ByVal EditValue As Object) As Object
        For Each itm As CMBItem In Items
            ' The item's edit value is trimmed and upper-cased, but the argument is not trimmed.
            ' Under Option Compare Text, an item " Red " therefore matches "red" but not " red".
            If itm.Value.EditValue.ToString.ToUpper.Trim = EditValue Then
                Return itm.Value.GridValue
            End If
        Next
        Return Nothing
    End Function

    Private Sub RepositoryComboBox_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' On Ctrl+Enter, the first typed character is dropped and the first item whose edit value
        ' contains the rest is selected. Example: "xBlu" becomes "Blu" and selects Blue.
        ' String.Contains is case-sensitive even under Option Compare Text.
        If e.Control = True And e.KeyCode = Keys.Enter Then
            If CType(DataTools.NullFilter(sender.editvalue, DBNull.Value), Object) Is DBNull.Value Then Exit Sub

            Dim Source As String = sender.editvalue.ToString.Remove(0, 1)

            For Each itm As CMBItem In Items
                If itm.Value.EditValue.ToString.Contains(Source) Then
                    sender.editvalue = itm
                    Return
                End If
            Next
        End If

    End Sub

    Private Sub RepositoryComboBox_Validating(sender As Object, e As CancelEventArgs) Handles Me.Validating
        If GridValueField = "" Then Exit Sub
        ' The target is the grid's focused row, so this works only while the edited cell belongs
        ' to that row.
        Dim Drrr As DataRow = Grid.GetDataRow(Grid.FocusedRowHandle)
        Try
            If CType(DataTools.NullFilter(sender.editvalue, DBNull.Value), Object) Is DBNull.Value Then
                Drrr.Item(GridValueField) = DBNull.Value
            Else
                ' A non-null value must be a CMBItem for this late-bound member access to succeed.
                ' Typed text that matches no item throws here, and the catch then cancels
                ' validation so the editor keeps focus.
                Drrr.Item(GridValueField) = sender.editvalue.Value.GridValue
            End If
        Catch ex As Exception
            e.Cancel = True
        End Try
    End Sub

End Class
