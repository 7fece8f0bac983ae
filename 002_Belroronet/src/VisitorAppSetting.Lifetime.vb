Partial Public Class VisitorAppSetting
    Inherits DevExpress.XtraEditors.XtraForm

    Public Shared MS As New VisitorAndroidService.BelroroService
    ''' <summary>
    ''' IIf evaluates both branches, so BelroroUniKey.HID is read even when the lock Id is used.
    ''' </summary>
    Public HID As String = CStr(IIf(LockCls.SoftwareLockInfo.Id > 0, LockCls.SoftwareLockInfo.Id.ToString(), BelroroUniKey.HID.ToString()))
    ''' <summary>
    ''' Shared, so it is computed once for the type rather than per form. It makes the same choice
    ''' as HID: the software lock Id when positive, else BelroroUniKey.HID.
    ''' </summary>
    Public Shared DongleCode As String = Encryption.Encrypt(CStr(IIf(LockCls.SoftwareLockInfo.Id > 0, LockCls.SoftwareLockInfo.Id.ToString(), BelroroUniKey.HID.ToString())), Encryption.EncryptionKey)

    Public Longitude As Double = 0
    Public Latitude As Double = 0
    Public Overlay As New GMap.NET.WindowsForms.GMapOverlay("1")

    Public AccountCmbPopupWidth As Integer = 400
    Dim Wlist As New List(Of WarehouseList)

    'Required by the Windows Form Designer

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
End Class
