' Converts an amount between a main currency and three other currencies, using rates read from a
' linked CurrencyRateEditCtrl, inside a drop-down popup. When the drop-down opens, captions, rates
' and editability are copied from the rate control, the main amount is loaded from AmountBox, and
' AmountBox is bound to the main-currency box. Pressing a currency box's button derives the main
' amount from that currency, and CalAll then refreshes the other boxes. On close, the three
' amounts are written back to the DocRow and AmountBox's first binding is removed, so
' CurrencyRateControl and AmountBox must be set before the drop-down opens.
Imports System.ComponentModel
Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports Belroro.net.ListFormCls

Public Class CurrencyChangeBottonCtrl
    Public Property CurrencyRateControl() As CurrencyRateEditCtrl
        Set(ByVal value As CurrencyRateEditCtrl)
            CurrencyRateCtrl = value
        End Set
        Get
            Return CurrencyRateCtrl
        End Get
    End Property
    Public Property AmountBox() As TextEdit
    Public Property MainCurrencyAmount() As Decimal
        Set(ByVal Value As Decimal)
            _MainCurrencyAmount = Value
            MainCurRepBox.EditValue = Value
        End Set
        Get
            Return _MainCurrencyAmount
        End Get
    End Property
    ''' <summary>
    ''' Shows the row's amounts as absolute values, so a stored -50 appears as 50.
    ''' </summary>
    Public WriteOnly Property DocRow() As DocRowCls
        Set(ByVal Value As DocRowCls)
            _DocRow = Value
            Cur1RepBox.EditValue = Math.Abs(Value.Cur1Amount)
            Cur2RepBox.EditValue = Math.Abs(Value.Cur2Amount)
            Cur3RepBox.EditValue = Math.Abs(Value.Cur3Amount)
        End Set
    End Property

    ''' <summary>
    ''' True only while CalAll runs; the Finally block resets it even when a calculation throws.
    ''' </summary>
    Private CalMode As Boolean
    Private CurrencyRateCtrl As CurrencyRateEditCtrl
    Private _MainCurrencyAmount As Decimal
    Private _DocRow As DocRowCls
    ''' <summary>
    ''' Cached from the rate control each time the drop-down opens; a main amount converts to
    ''' currency N as amount * PartNRate / BaseNRate.
    ''' </summary>
    Private Cur1BaseRate As Decimal
    Private Cur2BaseRate As Decimal
    Private Cur3BaseRate As Decimal
    Private Cur1Part2Rate As Decimal
    Private Cur2Part2Rate As Decimal
    Private Cur3Part2Rate As Decimal
    ''' <summary>
    ''' DoNotCal names the box the user just edited (1 to 3) so its typed value is kept; 0
    ''' recalculates all three boxes. Any exception zeroes all three boxes.
    ''' </summary>
    Private Sub CalAll(ByVal DoNotCal As Integer)
        Try
            CalMode = True
            ' Converts from the main amount as amount * Part2Rate / BaseRate, e.g. 100 * 3 / 2 =
            ' 150. A zero base rate sets only that box to 0.
            If DoNotCal <> 1 Then Cur1RepBox.EditValue = If(Cur1BaseRate <> 0, _MainCurrencyAmount * Cur1Part2Rate / Cur1BaseRate, 0D)
            If DoNotCal <> 2 Then Cur2RepBox.EditValue = If(Cur2BaseRate <> 0, _MainCurrencyAmount * Cur2Part2Rate / Cur2BaseRate, 0D)
            If DoNotCal <> 3 Then Cur3RepBox.EditValue = If(Cur3BaseRate <> 0, _MainCurrencyAmount * Cur3Part2Rate / Cur3BaseRate, 0D)
            ' Mirrors the result back into the form's amount field when one is set.
            If AmountBox IsNot Nothing Then AmountBox.EditValue = _MainCurrencyAmount
        Catch ex As Exception
            Cur1RepBox.EditValue = 0
            Cur2RepBox.EditValue = 0
            Cur3RepBox.EditValue = 0
        Finally
            CalMode = False
        End Try
    End Sub

    Private Sub DropDownButton1_ShowDropDownControl(ByVal sender As Object, ByVal e As ShowDropDownControlEventArgs) Handles DropDownButton1.ShowDropDownControl
        Try
            Cur1RepBox.Caption = CurrencyRateCtrl.Rate1LBL2.Text
            Cur2RepBox.Caption = CurrencyRateCtrl.Rate2LBL2.Text
            Cur3RepBox.Caption = CurrencyRateCtrl.Rate3LBL2.Text
            ' Editing needs both an editable rate control and a writable AmountBox; if AmountBox
            ' is Nothing this throws and the catch cancels the drop-down.
            Dim Editable As Boolean = CurrencyRateCtrl.Editable And Not AmountBox.Properties.ReadOnly
            MainCurRepItem.ReadOnly = Not Editable
            Cur1RepEditBox.ReadOnly = Not Editable
            Cur2RepEditBox.ReadOnly = Not Editable
            Cur3RepEditBox.ReadOnly = Not Editable
            Cur1BaseRate = CurrencyRateCtrl.CurrencyBaseRate1
            Cur2BaseRate = CurrencyRateCtrl.CurrencyBaseRate2
            Cur3BaseRate = CurrencyRateCtrl.CurrencyBaseRate3
            Cur1Part2Rate = CurrencyRateCtrl.CurrencyPart2Rate1
            Cur2Part2Rate = CurrencyRateCtrl.CurrencyPart2Rate2
            Cur3Part2Rate = CurrencyRateCtrl.CurrencyPart2Rate3
            ' A value that cannot convert to Decimal throws here, and e.Allow = False keeps the
            ' popup from opening.
            MainCurrencyAmount = CDec(AmountBox.EditValue)
            ' Pushes main-box edits into AmountBox while the popup is open; PopupMenu1_CloseUp
            ' removes this binding.
            AmountBox.DataBindings.Add(New Binding("EditValue", MainCurRepBox, "EditValue"))
            ' Stored row amounts replace any computed values; CalAll is not called here.
            If _DocRow IsNot Nothing Then
                Cur1RepBox.EditValue = Math.Abs(_DocRow.Cur1Amount)
                Cur2RepBox.EditValue = Math.Abs(_DocRow.Cur2Amount)
                Cur3RepBox.EditValue = Math.Abs(_DocRow.Cur3Amount)
            End If
        Catch ex As Exception
            e.Allow = False
        End Try
    End Sub

    Private Sub MainCurRepButtonEdit_ButtonPressed(ByVal sender As Object, ByVal e As ButtonPressedEventArgs) Handles MainCurRepItem.ButtonPressed
        CalAll(0)
    End Sub

    Private Sub Cur1RepItem_ButtonPressed(ByVal sender As Object, ByVal e As ButtonPressedEventArgs) Handles Cur1RepItem.ButtonPressed
        ' Inverse of CalAll's formula, e.g. 150 * 2 / 3 = 100. A zero Part2Rate leaves the main
        ' amount unchanged, and CalAll(1) then refreshes boxes 2 and 3 from it.
        If Cur1Part2Rate <> 0 Then MainCurrencyAmount = Cur1RepBox.EditValue * Cur1BaseRate / Cur1Part2Rate
        CalAll(1)
    End Sub

    Private Sub Cur2RepItem_ButtonPressed(ByVal sender As Object, ByVal e As ButtonPressedEventArgs) Handles Cur2RepItem.ButtonPressed
        If Cur2Part2Rate <> 0 Then MainCurrencyAmount = Cur2RepBox.EditValue * Cur2BaseRate / Cur2Part2Rate
        CalAll(2)
    End Sub

    Private Sub Cur3RepItem_ButtonPressed(ByVal sender As Object, ByVal e As ButtonPressedEventArgs) Handles Cur3RepItem.ButtonPressed
        If Cur3Part2Rate <> 0 Then MainCurrencyAmount = Cur3RepBox.EditValue * Cur3BaseRate / Cur3Part2Rate
        CalAll(3)
    End Sub

    Private Sub CurrencyChangeBottonCtrl_Load(sender As Object, e As EventArgs) Handles Me.Load
        PopupMenu1.MenuCaption = My.Resources.CurrencyExchange
    End Sub

    Private Sub MainCurRepBox_EditValueChanged(sender As Object, e As EventArgs) Handles MainCurRepBox.EditValueChanged
    End Sub

    ''' <summary>
    ''' Writes the popup's three amounts back to the row.
    ''' </summary>
    Private Sub PopupMenu1_CloseUp(sender As Object, e As EventArgs) Handles PopupMenu1.CloseUp
        If _DocRow IsNot Nothing Then
            _DocRow.Cur1Amount = Cur1RepBox.EditValue
            _DocRow.Cur2Amount = Cur2RepBox.EditValue
            _DocRow.Cur3Amount = Cur3RepBox.EditValue
        End If
        ' Removes index 0, relying on the binding added when the drop-down opened being first.
        AmountBox.DataBindings.RemoveAt(0)
    End Sub

    Public Sub New()
        InitializeComponent()
        ' At run time the control is shown only when the MultiCurrency feature check passes; in
        ' the designer it stays visible.
        If Not LicenseManager.UsageMode = LicenseUsageMode.Designtime Then Visible = AppVar.LockInfo.CheckFeature(LockCls.Feature.MultiCurrency)
    End Sub

End Class
