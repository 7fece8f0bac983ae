' Holds the main ribbon form's two timers and its WithEvents monitor objects; the constructor
' builds the designer components first.
Imports System.Data.SqlClient

Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views
Imports System.ServiceModel
Imports PelvaVel
Imports PelvaVel.Servic
Imports DevExpress.XtraBars

Partial Public Class MainForm
    Inherits DevExpress.XtraBars.Ribbon.RibbonForm

    ''' <summary>
    ''' Intervals are in milliseconds: one minute here and three minutes below. Neither timer starts
    ''' until it is enabled.
    ''' </summary>
    Private WithEvents AppTimer As New Timers.Timer(60000)
    Private WithEvents SchaduleTimer As New Timers.Timer(180000)

    Public WithEvents AccountMonitor As New AccountCls(0, "", False)
    Public WithEvents ScaduleMonitor As New Scadule
    Public isFrist As Boolean = True
    Sub New()
        InitializeComponent()
        Try

        Catch ex As Exception
            MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod(), ""))
        End Try
    End Sub
End Class
