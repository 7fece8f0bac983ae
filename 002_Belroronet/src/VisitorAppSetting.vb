' Declares the controls and state of a settings form that inherits DevExpress XtraForm. The
' controls are layout items that place the editors, three radio buttons, an account lookup with
' its grid view, a warehouse checked list, a GMap.NET map control with latitude and longitude text
' boxes, a category check box and several buttons. All of them are WithEvents fields, so any
' handler declared with Handles on one of them attaches through that field. Four further fields
' hold the current user, a change flag, the company setting and a list of error strings.
Imports System.Threading
Imports Belroro.net.VisitorAndroidService
Imports System.CodeDom.Compiler
Imports GMap.NET
Imports GMap.NET.MapProviders
Imports GMap.NET.WindowsForms
Imports GMap.NET.WindowsForms.Markers
Imports System.Drawing.Bitmap


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class VisitorAppSetting
    Inherits DevExpress.XtraEditors.XtraForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Assigning a new object to a WithEvents field moves its Handles-bound handlers to that
    ''' object, so replace these fields only through the designer code.
    ''' </summary>
    Friend WithEvents LayoutControlItem36 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem37 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem38 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem39 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem40 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem41 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem42 As DevExpress.XtraLayout.LayoutControlItem
    ''' <summary>
    ''' WinForms radio buttons clear each other only when they share a parent container, so moving
    ''' one of these three into another panel lets it be checked together with the others.
    ''' </summary>
    Friend WithEvents OnlyPersonListOPT As System.Windows.Forms.RadioButton
    Friend WithEvents SaveSettingBTN As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents PanelControl2 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents PersonAndSaveUserOPT As System.Windows.Forms.RadioButton
    Friend WithEvents PersonAndUserGuestOPT As System.Windows.Forms.RadioButton
    Friend WithEvents LayoutControlGroup9 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem47 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem43 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents AccountsCmb As DevExpress.XtraEditors.GridLookUpEdit
    ''' <summary>
    ''' The GridView that AccountsCmb uses to show its drop-down rows; columns and filtering of the
    ''' lookup are set on this view, not on the edit.
    ''' </summary>
    Friend WithEvents GridLookUpEdit1View As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents LayoutControlItem45 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents GMC As GMap.NET.WindowsForms.GMapControl
    Friend WithEvents WarehouseChkLst As DevExpress.XtraEditors.CheckedListBoxControl
    Friend WithEvents LayoutControlItem44 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem46 As DevExpress.XtraLayout.LayoutControlItem
    ''' <summary>
    ''' Lets the user drag the boundary between neighbouring layout items at run time.
    ''' </summary>
    Friend WithEvents SplitterItem1 As DevExpress.XtraLayout.SplitterItem
    ''' <summary>
    ''' Holds the latitude as text, so any numeric use needs parsing first and must handle empty or
    ''' non-numeric input.
    ''' </summary>
    Friend WithEvents LatitudeBox As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LayoutControlItem48 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LongitudeBox As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LayoutControlItem49 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents GetPersonAndInvoiceBehesabBTN As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents GetPersonAndInvoiceTempBTN As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LayoutControlItem50 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem51 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents GetInvoiceShopBtn As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents GetShopUsetBTN As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LayoutControlGroup10 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlGroup11 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem52 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem53 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents GoodsCategoryCHK As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents LayoutControlItem54 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents btnSetForSendAllPerson As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnSetForSendAllGoods As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LayoutControlItem55 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem56 As DevExpress.XtraLayout.LayoutControlItem


    Public CurrentUser As UsermanagerCls.Users
    ''' <summary>
    ''' Class-level Dim is Private and starts as False.
    ''' </summary>
    Dim PassChanged As Boolean


    Public CompanySetting As Company

    ''' <summary>
    ''' Declared without New, so it is Nothing until assigned and calling Add before then throws
    ''' NullReferenceException.
    ''' </summary>
    Public SendDataErrList As List(Of String)


End Class
