' Declares the controls of a DevExpress XtraForm and the fields the form keeps. The controls are a
' tree-list lookup editor with a tree and a column, text editors, a grid lookup editor with a grid
' view, and a lookup editor, plus the layout items and group that place them. WithEvents lets
' handlers in the other partial parts attach through Handles clauses.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AddKalaForm
    Inherits DevExpress.XtraEditors.XtraForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents LayoutControlItem8 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents CategoryCMB As DevExpress.XtraEditors.TreeListLookUpEdit
    Friend WithEvents TreeListLookUpEdit1TreeList As DevExpress.XtraTreeList.TreeList
    Friend WithEvents CategoryLay As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem10 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents TreeListColumn1 As DevExpress.XtraTreeList.Columns.TreeListColumn
    Friend WithEvents LocatedTXT As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Field5Txt As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Field4Txt As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Field4BoxLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents Field5BoxLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LocatedBoxLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents SellerCmb As DevExpress.XtraEditors.GridLookUpEdit
    Friend WithEvents GridView6 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents SellerBoxLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents IdTaxGovTXT As DevExpress.XtraEditors.TextEdit
    Friend WithEvents IdTaxGovLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents TaxUnitCmb As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents TaxUnitLay As DevExpress.XtraLayout.LayoutControlItem

    ''' <summary>
    ''' Only code in AddKalaForm's partial parts can read or replace this field.
    ''' </summary>
    Private _CurrentGood As GoodCls
    ''' <summary>
    ''' These are public fields, so any caller can replace them at any time, even with Nothing.
    ''' </summary>
    Public PersonLC As Customizer.GridLookUpEditCustomizer
    Public LC As Customizer.GridLookUpEditRepositoryCustomizer
    Public LC2 As Customizer.GridLookUpEditRepositoryCustomizer

End Class
