' Declarations for one part of a partial ribbon form class: layout items, a time editor and a
' ribbon button, plus private flags, cached values, public fields and two public events for the
' rest of the class to use. The class also implements an interface for MDI children that merge
' into a default ribbon page.
#Region "Imports"

Imports CommonTools
Imports System.ComponentModel
Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports DevExpress.XtraBars.Ribbon
Imports DevExpress.XtraVerticalGrid.Events
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.Data
Imports DevExpress.XtraGrid.Views.Grid.ViewInfo
Imports DevExpress.XtraEditors.Repository

#End Region

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class WarehouseCountingFrm
    Inherits DevExpress.XtraBars.Ribbon.RibbonForm
    Implements IMDIChildWithDefaultRibbonPageWhenMerged

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents AdditionalAmountLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents TimeTXT As DevExpress.XtraEditors.TimeEdit
    Friend WithEvents TimeLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents SetZeroRemainBtn As DevExpress.XtraBars.BarButtonItem

    ''' <summary>
    ''' Boolean fields like this start as False, and Integer fields start as 0, until other code
    ''' assigns them.
    ''' </summary>
    Private DontRefreshInventoryNo As Boolean

    ''' <summary>
    ''' Each name is wrapped in underscores, so testing whether this text contains "_name_" matches
    ''' a whole entry rather than part of a longer name.
    ''' </summary>
    Private Const KalaFocuseGroup As String = "_goodcode__barcode__goodsyscode_"
    Private Const FocusException As String = "_rowno_"

    Private _CurrentGood As GoodCls

    Public OldGoodTitle As String

    Private NotFocusNextCol As Boolean
    Private MustShowEditor As Boolean


    Private EditMode As Boolean

    Public Event GoodChanged As GoodChangedEventHandler
    Public Event GoodChangedNotNull As GoodChangedNotNullEventHandler

    Private LastGoodCode As Integer


    Private _OldId As Integer
    Private NoOtherGridAvailable As Boolean

    Private FirstControlFocusAfterInventorySave As Control
    Private ControlKeyPressed As Boolean

    Private GoodCmbPopupWidth As Integer

    ''' <summary>
    ''' Only DateExpire is Object, while WareHouse, SizeGood and ColorGood all take the trailing As
    ''' Integer.
    ''' </summary>
    Public DateExpire As Object, WareHouse, SizeGood, ColorGood As Integer
    Public Serial As String
    Public InventoryCheck As Boolean

End Class
