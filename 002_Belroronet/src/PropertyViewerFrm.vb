''' <summary>
''' Shows the facts of one thing (a person, a contact, a cheque, an instalment …) as the rows of
''' caption and value that PropertyViewCls makes.
''' </summary>
Public Class PropertyViewerFrm
    Inherits DevExpress.XtraEditors.XtraForm

    Friend PropertyGrid As New DevExpress.XtraGrid.GridControl With {.Dock = DockStyle.Fill}
    Friend PropertyView As New DevExpress.XtraGrid.Views.Grid.GridView

    Public Sub New()
        PropertyGrid.MainView = PropertyView
        PropertyGrid.ViewCollection.Add(PropertyView)
        Dim CaptionCol As New DevExpress.XtraGrid.Columns.GridColumn With {.FieldName = "Caption", .Caption = "", .Visible = True}
        Dim ValueCol As New DevExpress.XtraGrid.Columns.GridColumn With {.FieldName = "Value", .Caption = "", .Visible = True}
        PropertyView.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {CaptionCol, ValueCol})
        PropertyView.OptionsBehavior.Editable = False
        Controls.Add(PropertyGrid)
        Size = New Size(460, 360)
        StartPosition = FormStartPosition.CenterScreen
    End Sub

    ''' <summary>Shows Rows (PropertyViewCls.PropertyDataStr items) in a window of their own.</summary>
    Public Shared Sub CustomShow(Rows As ArrayList)
        Dim Frm As New PropertyViewerFrm
        Frm.PropertyGrid.DataSource = Rows
        Frm.Show()
    End Sub
End Class
