''' <summary>
''' Dialog of checkable bank names. The caller reads BankList after it closes, but only when
''' DialogResult is OK.
''' </summary>
Friend Class CheckOutBankFilterForm 

    Private GDt As DataTable = New DataTable

    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()  
        ' Add any initialization after the InitializeComponent() call.


    End Sub

 
    ''' <summary>
    ''' The grid customiser checks for OK before it builds a filter from the checked names.
    ''' </summary>
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub
End Class
