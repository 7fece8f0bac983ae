Imports System.Data.SqlClient
Imports System.Net.Mail
Imports System.Runtime.InteropServices
Imports System.Text.RegularExpressions
Imports DevExpress.Data.Filtering
Imports DevExpress.Data.Helpers
Imports DevExpress.XtraCharts
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraVerticalGrid.Events
Imports DevExpress.XtraVerticalGrid.Rows
Imports DevExpress.XtraWaitForm
Imports NLog
Imports DevExpress.Utils.Editors
Imports DevExpress.XtraEditors.Mask

Partial Public Class InventoryForm
    Inherits DevExpress.XtraBars.Ribbon.RibbonForm
    Implements PelvaVel.IMDIChildWithDefaultRibbonPageWhenMerged

    ''' <summary>
    ''' Holds the form's non-visual components so they can be disposed together with the form.
    ''' </summary>
    Private components As System.ComponentModel.IContainer
    Friend WithEvents Field3Box As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Field4Box As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Field5Box As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Field1Lay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents Field2Lay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents Field3Lay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents Field4Lay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents Field5Lay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents SplitterItem2 As DevExpress.XtraLayout.SplitterItem
    Friend WithEvents SplitterItem1 As DevExpress.XtraLayout.SplitterItem
    Friend WithEvents InvoiceSerialBox As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents TransferSerialBox As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents LayoutControlItem1 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem3 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents GoodsInfoLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents InvoiceDateBox As DevExpress.XtraEditors.TextEdit
    Friend WithEvents InvoiceKindBox As DevExpress.XtraEditors.TextEdit
    Friend WithEvents InvoiceTotalQTY As DevExpress.XtraEditors.TextEdit
    Friend WithEvents InvoiceTotalWeight As DevExpress.XtraEditors.TextEdit
    Friend WithEvents InvoiceInformation As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents InvoiceKindBoxLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents InvoiceTotalQTYLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents InvoiceTotalWeightLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents InvoiceDateBoxLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents AccountsCmb As DevExpress.XtraEditors.GridLookUpEdit
    Friend WithEvents GridLookUpEdit1View As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents AccountsCmbLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents CustomerNameBox As DevExpress.XtraEditors.TextEdit
    Friend WithEvents CustomerNameBoxLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents TransferDate As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TransferWeight As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TransferItems As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TransferInformation As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents TransferDateLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents TransferWeightLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents TransferItemsLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents PrintInvoiceBTN As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarcodePrintCHK As DevExpress.XtraBars.BarCheckItem

    ''' <summary>
    ''' This defaults to False, so the inventory number is refreshed unless code sets this flag
    ''' first.
    ''' </summary>
    Dim DontRefreshInventoryNo As Boolean

#Region "Variables"
    ''' <summary>
    ''' Important group of controll for focus
    ''' </summary>
    Private Const KalaFocuseGroup As String = "_goodcode__barcode__goodsyscode_"
    ''' <summary>
    ''' The value is written in the same underscore-wrapped form as KalaFocuseGroup. When a name is
    ''' searched for as "_name_", the wrapping stops one name from matching inside another.
    ''' </summary>
    Private Const FocusException As String = "_rowno_"
    Private _CurrentGood As GoodCls
    Public OldGoodTitle As String
    ''' <summary>
    ''' When focuse on other cell in grid do not focuse next cell on next row
    ''' </summary>
    Private NotFocusNextCol As Boolean
    ''' <summary>
    ''' Do not show autosuggest in case username
    ''' when insert by barcode and enter key pressed
    ''' Add tis variable to forms
    ''' </summary>
    Private MustShowEditor As Boolean
    ''' <summary>
    ''' This starts as False and stays False until code sets it.
    ''' </summary>
    Private EditMode As Boolean
    ''' <summary>
    ''' Raises when a good code changed
    ''' </summary>
    Public Event GoodChanged As GoodChangedEventHandler
    ''' <summary>
    ''' Raises when a good code exists and its quntity is not null
    ''' </summary>
    Public Event GoodChangedNotNull As GoodChangedNotNullEventHandler
    'This fields are fill by comboeditor when one item is selected

    ''' <summary>
    ''' Group of function to add default last row to form and grid
    ''' </summary>
    Dim LastGoodCode As Integer

    ''' <summary>
    ''' This starts at 0 until a document number is stored.
    ''' </summary>
    Private _OldInventoryNo As Integer
    ''' <summary>
    ''' This variable is set to true when title info panel is largethen grid
    ''' </summary>
    Dim NoOtherGridAvailable As Boolean

    ''' <summary>
    ''' Keep first controll focus after save
    ''' </summary>
    ''' <remarks></remarks>
    Dim FirstControlFocusAfterInventorySave As Control

#End Region

#Region "Property"
    ''' <summary>
    ''' This defaults to False and keeps its last value between events until code resets it.
    ''' </summary>
    Dim ControlKeyPressed As Boolean
    ''' <summary>
    ''' This is 0 until assigned, so any popup sizing based on it must not divide by it or use it as
    ''' a width before it is set.
    ''' </summary>
    Dim GoodCmbPopupWidth As Integer

    ''' <summary>
    ''' Typed Object, so it may hold Nothing or a value that is not a Date. Check the type before
    ''' converting it.
    ''' </summary>
    Public DateExpire As Object
    ''' <summary>
    ''' The numeric fields below start at 0 and Serial starts as Nothing. Callers should set them
    ''' before relying on them.
    ''' </summary>
    Public WareHouse As Integer
    Public SizeGood As Integer
    Public ColorGood As Integer
    Public Serial As String
    ''' <summary>
    ''' Defines Existens inventory cash to set price by doche
    ''' </summary>
    Public InventoryCheck As Boolean

#End Region

End Class
