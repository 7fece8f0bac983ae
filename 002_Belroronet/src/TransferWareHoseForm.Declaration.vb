Imports System.Data.SqlClient
Imports PelvaVel.BelroroConnection
Imports CommonTools
Imports Newtonsoft.Json
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports PelvaVel.MoaddianHesabdari
Imports PosInterface.IPosInterface
Imports DevExpress.XtraGrid.Views.Base
Imports PelvaVel.Codes.BaseInformations
Imports System.Data.SqlTypes
Imports DevExpress.XtraToolbox
Imports BelroroSetting

Partial Public Class TransferWareHoseForm
    Inherits DevExpress.XtraEditors.XtraForm
    Implements IMDIChildWithDefaultRibbonPageWhenMerged

End Class
