' Declares five timers and an encrypted lock identifier, and opens the form as an MDI child only
' after the Android feature check and the dongle code check both pass. The cursor object is
' released in Finally on every exit path.
Option Compare Text

Imports System.Timers
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraEditors.Controls

Imports DevExpress.XtraVerticalGrid.Rows
Imports Belroro.net.LockCls
Imports CoreLogic
Partial Public Class VisitorAppSetting
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' WithEvents lets Elapsed handlers attach through Handles clauses; System.Timers raises
    ''' Elapsed on a thread-pool thread.
    ''' </summary>
    Private WithEvents InvoiceTimer As New Timers.Timer

    Private WithEvents GPSTimer As New Timers.Timer

    Private WithEvents LocationTimer As New Timers.Timer

    Private WithEvents StockTimer As New Timers.Timer

    Private WithEvents PersonTimer As New Timers.Timer



    ''' <summary>
    ''' Uses the software lock id when it is positive, otherwise the hardware key id.
    ''' </summary>
    Public Shared Property DongleCodeEncrypt As String
        Get
            ' IIf evaluates both arguments, so BelroroUniKey.Hid is read even when the lock id is
            ' positive and chosen. The result is computed on every read, not stored.
            Return Encrypt(IIf(SoftwareLockInfo.Id > 0, SoftwareLockInfo.Id.ToString, BelroroUniKey.Hid.ToString), EncryptionKey)
        End Get
        Set(ByVal value As String)

        End Set
    End Property


    Public Shared Sub CustomShow()
        Dim mc As New PelvaVel.MouseCursor
        Try
            If Not AppVar.LockInfo.CheckFeature(LockCls.Feature.Android) Then
                MyMsgBox(My.Resources.Resources.AndroidUnActive)
                Exit Sub
            End If
            ' Only the first element of the validation result is checked; any value other than
            ' "-1" lets the form open.
            If MS.DongleCode_Validate(DongleCode)(0) = "-1" Then
                MyMsgBox(My.Resources.Resources.NotValidDongleCode)
                Exit Sub
            End If

            Dim Obj As VisitorAppSetting = Nothing
            Obj = New VisitorAppSetting
            Obj.MdiParent = AppVar.MainMIDIForm

            Obj.Show()

        Catch ex As Exception
            MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod))
        Finally
            ' Finally also runs on both early Exit Sub paths, so the cursor object is released
            ' there too.
            mc.Release()
        End Try
    End Sub

End Class
