Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Repository

Public Class EditorHelpers
    ''' <summary>
    ''' Fills a language box: each item's value is the number Language.inf holds (0 English,
    ''' 1 Persian, 2 Arabic), in that order, so the number is also the item's index.
    ''' </summary>
    Public Shared Sub CreateLanguagePrefixImageComboBox(Properties As RepositoryItemImageComboBox, Images As Object)
        If Images IsNot Nothing Then Properties.SmallImages = Images
        Properties.Items.Clear()
        Properties.Items.Add(New ImageComboBoxItem("English", "0", 0))
        Properties.Items.Add(New ImageComboBoxItem("Persian", "1", 1))
        Properties.Items.Add(New ImageComboBoxItem("Arabic", "2", 2))
    End Sub
End Class
