Imports System.Windows.Forms
Imports BelroroSetting.Control
Partial Public Class AllProgramSettingForm
    Inherits DevExpress.XtraEditors.XtraForm

    'Required by the Windows Form Designer

    Private PrinterPlugInsCollection As New Collection

    Private PlugInsCollection_01 As New Collection
    Private CheckInLays As New Dictionary(Of Integer, Integer)
    ''' <summary>
    ''' WithEvents lets Handles clauses subscribe to this checker's events, which is created with an
    ''' empty array.
    ''' </summary>
    Private WithEvents AU As New AutoUpdateTable(New String() {})

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Components stays Nothing when the designer adds none, and is released only when
        ' disposing is True.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' Base cleanup runs either way.
        MyBase.Dispose(disposing)
    End Sub
End Class
