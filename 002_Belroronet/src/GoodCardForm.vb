' Designer-managed half of a DevExpress form that declares grid columns, a layout splitter and a
' refresh button as WithEvents fields, so that Handles clauses in the class can attach to their
' events, plus private fields holding a service object and an integer code.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class GoodCardForm
    Inherits DevExpress.XtraEditors.XtraForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents GridColumn53 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn54 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn55 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents SplitterItem1 As DevExpress.XtraLayout.SplitterItem
    Friend WithEvents RefreshBtn As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LayoutControlItem12 As DevExpress.XtraLayout.LayoutControlItem

    Private detailService As GoodCardService
    Private goodCode As Integer

End Class
