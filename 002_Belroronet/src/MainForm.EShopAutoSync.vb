' Runs the eShop automatic sync on a background worker thread, at most once per configured
' interval. The handler compares the stored last-sync time with the current minute. Once the
' interval has passed, it builds a fixed list of sync engines, stores the new sync time in the
' general settings and hands the list to a GalnenoAutoSync. The worker blocks until that sync
' ends, and any exception is logged rather than passed on.
Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging
Imports System.Windows.Forms.VisualStyles.VisualStyleElement
Imports System.Windows.Forms.VisualStyles.VisualStyleElement.DatePicker
Imports System.Windows.Forms.VisualStyles.VisualStyleElement.StartPanel
Imports System.Windows.Forms.VisualStyles.VisualStyleElement.Tab
Imports System.Windows.Forms.VisualStyles.VisualStyleElement.Taskband
Imports System.Windows.Forms.VisualStyles.VisualStyleElement.TextBox
Imports System.Windows.Forms.VisualStyles.VisualStyleElement.Window
Imports CommonTools
Imports CommonTools.DateEventArgs
Imports DevExpress.DashboardCommon
Imports DevExpress.DataAccess.Sql
Imports DevExpress.XtraCharts
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraLayout.Utils
Imports Belroro.CashRegister
Imports Belroro.CashRegister.TSE
Imports Belroro.net.Sync
Imports Belroro.net.Sync.GalnenoServer
Imports Belroro.net.SyncUtils
Imports PelvaVel
Imports PelvaVel.MainCenter
Imports PelvaVel.MySetting
Imports Microsoft.VisualBasic.Devices
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq
Imports NLog
Imports Elnotec.Net.PluginCommand
Imports Elnotec.Net.PrinterCommand
Imports SSP1126.PcPos
Imports SSP1126.PcPos.Models
Imports SSP1126.PcPos.Tools

Partial Public Class MainForm
	Inherits DevExpress.XtraBars.Ribbon.RibbonForm

	''' <summary>
	''' DoWork waits for the sync to finish, so the worker reports completion only after the
	''' sync ends.
	''' </summary>
	Private Sub bgwEshopAutoSync_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles bgwEshopAutoSync.DoWork

		Try
			'----syncAutomaticaly
			Dim LastAutoSyncDateTime As Date = System.Convert.ToDateTime(MySetting.SqlGetSetting("eShop.LastAutoSyncDateTime", "2024-01-01 00:00", MySetting.SettingType.General, Nothing))
			' Interval in minutes, 15 when the setting is absent.
			Dim AutoSyncTime As Integer = System.Convert.ToInt32(MySetting.SqlGetSetting("eShop.AutoSyncTime", 15, MySetting.SettingType.General, Nothing))
			' Formatting to minutes and converting back drops the seconds, so 10:14:59 becomes
			' 10:14.
			Dim NowTime As Date = Date.Now.ToString("yyyy-MM-dd HH:mm", System.Globalization.CultureInfo.GetCultureInfo("en-us", "en"))

			' DateDiff counts minute boundaries. With a last sync at 10:00 and an interval of 15,
			' 10:14 gives 14 and is skipped, while 10:15 gives 15 and syncs.
			If DateDiff(DateInterval.Minute, LastAutoSyncDateTime, NowTime) >= AutoSyncTime Then
				Dim engineList As List(Of ISyncEngine) = New List(Of ISyncEngine)()
				engineList.Add(New Sync_StockGroup1())
				engineList.Add(New Sync_StockGroup2())
				engineList.Add(New Sync_StockGroup3())
				engineList.Add(New Sync_GoodCategory())
				engineList.Add(New Sync_StockRange())
				engineList.Add(New Sync_Stock())
				engineList.Add(New Sync_GoodImage())
				engineList.Add(New Sync_Person())
				engineList.Add(New Sync_InvoiceDetail())
				engineList.Add(New Sync_InvoiceStatus())

				Dim sync As IAutoSync = New GalnenoAutoSync(engineList)

				Dim lastsyncdate_en As Date = Date.Now.ToString("yyyy-MM-dd HH:mm", System.Globalization.CultureInfo.GetCultureInfo("en-us", "en"))
				' The time is saved before the sync runs. A sync that fails or runs long still
				' pushes the next attempt out by a full interval.
				MySetting.SqlSaveSetting("eShop.LastAutoSyncDateTime", lastsyncdate_en, MySetting.SettingType.General)

				' Waiting on the task here makes its exceptions surface in this Try block.
				sync.Sync().GetAwaiter().GetResult()

			End If
		Catch ex As Exception
			' Because the exception is swallowed, the worker's completion arguments carry no
			' error.
			LogManager.GetCurrentClassLogger().Error(ex, "eShop auto sync failed.")
		End Try

	End Sub
End Class
