' Declares designer-created controls and private state for a DevExpress XtraForm built as a
' partial class. The controls include two layout groups (ImageTab and TemporaryGroupTab), a grid
' with its view and columns, buttons, and layout items. Seven private fields hold service objects
' and a DataTable. WithEvents on the control fields lets their events be wired with Handles
' clauses.
Imports System.ServiceModel

Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Views.Grid

Imports PelvaVel
Imports BelroroSetting

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class eShopSettingForm
    Inherits DevExpress.XtraEditors.XtraForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' LayoutControlGroup items act as tab or group containers inside a DevExpress LayoutControl,
    ''' so the LayoutControlItem fields position the buttons and grid within these groups.
    ''' </summary>
    Friend WithEvents ImageTab As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem15 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem16 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents EmptySpaceItem7 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents btnImageListRefresh As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LayoutControlItem17 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents TemporaryGroupTab As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents btnTemporaryGroupHelp As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnRefreshTemporaryGroup As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnAddTemporaryGroup As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents TemporaryGroupGrid As DevExpress.XtraGrid.GridControl
    ''' <summary>
    ''' The GridView is the view that TemporaryGroupGrid displays, and the GridColumn fields below
    ''' belong to this view.
    ''' </summary>
    Friend WithEvents TemporaryGroupView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents GridColumn34 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn35 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn36 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn37 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn38 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn39 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn41 As DevExpress.XtraGrid.Columns.GridColumn
    ''' <summary>
    ''' A RepositoryItemButtonEdit is a repository editor that a grid column can use to draw buttons
    ''' inside its cells. Its ButtonClick event can be handled through this WithEvents field.
    ''' </summary>
    Friend WithEvents btnTemporaryGroupOperation As DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
    Friend WithEvents LayoutControlItem18 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem19 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem20 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem21 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents EmptySpaceItem4 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents btnImageHelp As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LayoutControlItem22 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents btneShopSettingHelp As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LayoutControlItem23 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents EmptySpaceItem5 As DevExpress.XtraLayout.EmptySpaceItem
    ''' <summary>
    ''' A SplitterItem lets the user drag to resize the layout items on either side of it at run
    ''' time.
    ''' </summary>
    Friend WithEvents SplitterItem1 As DevExpress.XtraLayout.SplitterItem
    Friend WithEvents DiscountCoupenBtn As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LayoutControlItem10 As DevExpress.XtraLayout.LayoutControlItem

    ''' <summary>
    ''' None of these fields is initialized here, so each stays Nothing until it is assigned, and
    ''' calling a member on it before then throws a NullReferenceException.
    ''' </summary>
    Private eshopService As EShopService
    Private eshopSliderService As eShopSliderService
    Private eshopImageService As eShopImageService
    Private eshopProductService As eShopProductSectionService
    Private imageDt As DataTable
    ''' <summary>
    ''' This field is typed as the IAutoSync interface, so any object implementing it can be
    ''' assigned.
    ''' </summary>
    Private service As IAutoSync
    Private eShopTempGroupService As eShopTemporaryGroupService

End Class
