Option Compare Text

Imports PelvaVel.MyObjects

Public Class SecureLevelComboBox
    Inherits DevExpress.XtraEditors.ComboBoxEdit
    ''' <summary>
    ''' Hiding the text editor means a value can only be picked from the list. Every appearance
    ''' state is right-aligned, and the items are filled last.
    ''' </summary>
    Public Sub New()
        CType(Me.Properties, DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit).TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor

        Me.Properties.Appearance.Options.UseTextOptions = True
        Me.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.Properties.AppearanceDisabled.Options.UseTextOptions = True
        Me.Properties.AppearanceDisabled.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.Properties.AppearanceDropDown.Options.UseTextOptions = True
        Me.Properties.AppearanceDropDown.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.Properties.AppearanceFocused.Options.UseTextOptions = True
        Me.Properties.AppearanceFocused.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far

        FillItems()
    End Sub
    ''' <summary>
    ''' The setter selects the first item whose Value matches. An unknown value falls back to index
    ''' 0. The getter likewise reads item 0 when nothing is selected.
    ''' </summary>
    Public Property Value As Int32
        Set(value As Int32)
            For Each C As ComboItem In Me.Properties.Items
                If C.Value = value Then Me.SelectedItem = C : Exit Property
            Next
            Me.SelectedIndex = 0
        End Set
        Get
            Return If(Me.SelectedItem Is Nothing, Me.Properties.Items(0).value, Me.SelectedItem.value)
        End Get
    End Property

    ''' <summary>
    ''' Adds one item per level, from 0 up to the smaller of the current user's SecureLevel and the
    ''' last resource entry. For example, SecureLevel 1 with four entries gives only levels 0 and 1.
    ''' This way a user cannot offer a level above their own.
    ''' </summary>
    Private Sub FillItems()
        Dim Items = My.Resources.SecurityLevelItems.Split(";")
        For I As Int32 = 0 To If(CurrentUser.SecureLevel < Items.GetUpperBound(0), CurrentUser.SecureLevel, Items.GetUpperBound(0))
            Me.Properties.Items.Add(New ComboItem(I, Items(I)))
        Next
        Value = 0
    End Sub

End Class
