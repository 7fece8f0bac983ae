' Filters DevExpress combo lists by wildcard: when the edit value contains "*", the combo's items
' are cached once in static state and replaced by those whose display value matches the pattern.
' Clearing the "*" restores the full list. Only one combo owns the cache at a time. Other handlers
' open the popup on Down, close the grid editor on Escape, and enable the last-inventory ribbon
' buttons once that number is set.
Option Compare Text
Imports Belroro.net.DataTransferring
Imports AsDocument

Partial Public Class InventoryForm
    Inherits DevExpress.XtraBars.Ribbon.RibbonForm
    Implements IMDIChildWithDefaultRibbonPageWhenMerged

    Private WithEvents Look As DevExpress.XtraEditors.LookUpEdit
    Private Property OldInventoryNo As Integer
        Get
            Return _OldInventoryNo
        End Get
        Set(value As Integer)
            _OldInventoryNo = value
            ' Any assigned number, including zero, enables all four buttons; nothing here disables
            ' them again.
            PrintLastInvRbBTN.Enabled = True
            PrintPreviewLastInvRbBTN.Enabled = True
            LastInventoryPreviewRbBTN.Enabled = True
            EditLastInventoryRbBTN.Enabled = True
        End Set
    End Property
    Private Sub ComboEditor_KeyDown(sender As Object, e As KeyEventArgs)
        If e.KeyData = Keys.Down Then
            Try
                ' Late-bound call, so senders without a popup throw and the error is ignored.
                sender.showpopup()
            Catch ex As Exception
            End Try
        End If
    End Sub
    Private Sub SerialCmbEditor_EditValueChanged(sender As Object, e As EventArgs)
        Static comboboxSource As DevExpress.XtraEditors.ComboBoxEdit = Nothing
        Static Values As Collection = Nothing

        With CType(sender, DevExpress.XtraEditors.ComboBoxEdit)
            ' If a different combo raises the event, the cached list belongs to another control,
            ' so that control gets its full list back, the cache is dropped and this combo starts fresh.
            If Not comboboxSource Is Nothing And Not ReferenceEquals(comboboxSource, sender) Then
                comboboxSource.Properties.Items.Clear()
                For Each cached In Values
                    comboboxSource.Properties.Items.Add(cached)
                Next
                comboboxSource = Nothing
                Values = Nothing
            End If
            ' With no cache, an empty combo or a value without "*" needs no filtering.
            If comboboxSource Is Nothing And .Properties.Items.Count = 0 Then
                Return
            ElseIf comboboxSource Is Nothing AndAlso Not Convert.ToString(.EditValue).Contains("*") Then
                Return
            End If
            Dim str As String = Convert.ToString(.EditValue)
            If str.Contains("*") Then
                If comboboxSource Is Nothing Then
                    comboboxSource = sender
                    Values = New Collection
                    For Each item In .Properties.Items
                        Values.Add(item)
                    Next
                End If
                .Properties.Items.Clear()
                For Each va In Values
                    ' Option Compare Text makes Like case-insensitive, so "ab*" keeps "ABC1" but
                    ' drops "xab".
                    If CStr(va.value.displayvalue.ToString) Like str Then
                        .Properties.Items.Add(va)
                    End If
                Next
            Else
                ' Reaching here means this combo owns the cache, so its full list comes back while
                ' the cache is kept.
                .Properties.Items.Clear()
                For Each va In Values
                    .Properties.Items.Add(va)
                Next
            End If
        End With
    End Sub
    Private Sub ComboKeyPressed(s As Object, e As KeyPressEventArgs)
        ' Escape closes the grid's open editor.
        If e.KeyChar = ChrW(Keys.Escape) Then
            MainGridView.FocusedColumn.View.HideEditor()
        End If
    End Sub

End Class
