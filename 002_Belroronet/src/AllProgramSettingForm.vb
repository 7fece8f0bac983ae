Imports CommonSqlServer.ComSql
Imports PublicClasses
Imports System.ServiceModel
Imports CommonTools
Imports Forms = System.Windows.Forms
Imports System.Math
Imports DevExpress.Utils
Imports Belroro.Modules
Imports Belroro.clsInit
Imports Belroro.ConfigEntity
Imports Belroro.SMS.Interfaces
Imports QuaneRel
Imports Belroro.ShortCuts
Imports Newtonsoft.Json
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraEditors
Imports System.ServiceModel.Description

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class AllProgramSettingForm
    Inherits DevExpress.XtraEditors.XtraForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' A TimeEdit keeps a full DateTime in EditValue, but the user edits only its time-of-day part,
    ''' so any date portion of the value is not chosen by the user.
    ''' </summary>
    Friend WithEvents teFirstBackUp As DevExpress.XtraEditors.TimeEdit
    ''' <summary>
    ''' A LayoutControlItem hosts one control inside the LayoutControl and sets its caption and
    ''' size. Because the field is declared WithEvents, any Handles clause on it is bound again
    ''' whenever the field is reassigned.
    ''' </summary>
    Friend WithEvents LayoutControlItem119 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem121 As DevExpress.XtraLayout.LayoutControlItem
    ''' <summary>
    ''' Read Checked for a plain Boolean. CheckedChanged fires on every toggle, including toggles
    ''' made from code while settings are loaded.
    ''' </summary>
    Friend WithEvents chkFirstBackUpDelete As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkSecondBackUpDelete As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents LayoutControlItem122 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem127 As DevExpress.XtraLayout.LayoutControlItem
    ''' <summary>
    ''' Both day counts are Decimal and round like CheckOutDaysToDateBox, so CInt(2.5) gives 2.
    ''' </summary>
    Friend WithEvents txtSecondBackDelDay As DevExpress.XtraEditors.SpinEdit
    ''' <summary>
    ''' Set Value or EditValue from code and the SpinEdit does not clamp it to its MinValue and
    ''' MaxValue, so read the value back before relying on that range.
    ''' </summary>
    Friend WithEvents txtFirstBackDelDay As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents LayoutControlItem128 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem174 As DevExpress.XtraLayout.LayoutControlItem
    ''' <summary>
    ''' A SimpleLabelItem draws text straight into the layout and holds no control, so there is no
    ''' EditValue to read from it.
    ''' </summary>
    Friend WithEvents SimpleLabelItem19 As DevExpress.XtraLayout.SimpleLabelItem
    ''' <summary>
    ''' SelectedPath means something only after ShowDialog returns DialogResult.OK. On Cancel it
    ''' keeps its previous value.
    ''' </summary>
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    ''' <summary>
    ''' A LookUpEdit's EditValue is the ValueMember field of the chosen row, not its display text.
    ''' It holds whatever was last assigned until the user picks a row.
    ''' </summary>
    Friend WithEvents ProjectCMB As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents ProjectLay As DevExpress.XtraLayout.LayoutControlItem
    ''' <summary>
    ''' Through WithEvents, a Click handler written with Handles btnDefaultFormLayout.Click is
    ''' attached as soon as the field is assigned.
    ''' </summary>
    Friend WithEvents btnDefaultFormLayout As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LayoutControlItem175 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents DeleteDocAndInvoiceLogBtn As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleLabelItem20 As DevExpress.XtraLayout.SimpleLabelItem
    Friend WithEvents LayoutControlItem179 As DevExpress.XtraLayout.LayoutControlItem
    ''' <summary>
    ''' With AllowGrayed on, a CheckEdit has a third, indeterminate state in which EditValue can be
    ''' Nothing. Checked is True only in the checked state.
    ''' </summary>
    Friend WithEvents StayVisitor2AfterSaveChk As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents StayVisitor1AfterSaveChk As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents NotSelectVisitor2ErrorChk As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents NotSelectVisitor1ErrorChk As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents LayoutControlItem180 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem181 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem182 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem183 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents Bank1InvoiceGetFollowNoChk As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents Bank2InvoiceGetFollowNoChk As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents LayoutControlItem184 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem185 As DevExpress.XtraLayout.LayoutControlItem

End Class
