''' <summary>
''' A control that edits one row of a document in DocumentForm and the simple document forms
''' (DocRowCTRL, BankDocRowCTRL, the cheque and instalment row controls …).
''' </summary>
Public Interface DocControl
    Event AccountChanged(Sender As DocControl)
    Event BeforChangingSize(Sender As DocControl)
    Event AmountChanged(Sender As DocControl)
    Event AmountStatusChanged(Sender As DocControl)
    Event CtrlRemoved(Sender As DocControl)
    Event CtrlSizeChanged(Sender As DocControl)
    Event BalanceMe(Sender As DocControl)
    Event FocusLost(Sender As DocControl)

    Property AmountValue As Decimal
    Property DocumentRow As DocRowCls
    Property IsExpanded As Boolean
    Property RowAmountStatus As DocRowCls.AmountStatusEnum
    Property RowComment As String
    Property RowNumber As Integer
    Property Removable As Boolean
    ReadOnly Property ExpandedHeight As Integer
    WriteOnly Property CurrencyControl As CurrencyRateEditCtrl
    WriteOnly Property ViewMode As Boolean

    Sub Initialize(DocRow As DocRowCls, ViewModeVar As Boolean, RowNo As Integer)
    Sub LoadValues()
    Sub SaveValues()
    Function IsItValidate() As Boolean
    Function ToString() As String
End Interface
