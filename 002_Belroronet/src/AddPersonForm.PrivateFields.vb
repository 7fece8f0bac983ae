' Holds WithEvents fields for this XtraForm: a grid column, a progress-bar editor and an
' AutoUpdateTable created with each form instance.
Partial Public Class AddPersonForm
    Inherits DevExpress.XtraEditors.XtraForm

    Private WithEvents GridColumn9 As DevExpress.XtraGrid.Columns.GridColumn
    Private WithEvents RepositoryItemProgressBar2 As DevExpress.XtraEditors.Repository.RepositoryItemProgressBar

    Private WithEvents Group1AU As New AutoUpdateTable()
End Class
