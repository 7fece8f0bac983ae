' Declares part of the GoodsListDocOB user control: an invoice field whose events the class can
' handle, and a private goods-changed event.
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraEditors
Imports System.Runtime.Caching
Imports System.Web
Imports DevExpress.XtraRichEdit.Import.OpenXml
Imports CommonTools
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraVerticalGrid.Rows
Imports DevExpress.XtraVerticalGrid
Partial Public Class GoodsListDocOB
    Inherits DevExpress.XtraEditors.XtraUserControl

    ''' <summary>
    ''' Because this is WithEvents, assigning a new InvoiceCls moves any Handles _Invoice handlers
    ''' to that object.
    ''' </summary>
    Private WithEvents _Invoice As InvoiceCls

    ''' <summary>
    ''' Being Private, only this class can raise or subscribe to it.
    ''' </summary>
    Private Event GoodChanged As GoodChangedEventHandler
End Class
