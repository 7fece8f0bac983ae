' Builds the list of print jobs for one grid, each being a layout id with a printer name and flags
' for previewing and picking a printer. Settings are looked up under keys made from
' GIM.RefrenceName, with ByPassDefaultSetting forcing fixed choices. The list is built lazily when
' PrintOrderCollection is read: auto mode takes active layout and printer pairs from a stored
' procedure, and manual mode lets the user choose layouts or uses the first listed one. The form's
' ResetPrintingSetting event clears the list and re-reads the mode flags.
Option Compare Text

Imports System.Reflection
Imports PelvaVel
Imports PelvaVel.myTools
Imports PelvaVel.MySqlServer

Public Class LayoutPrintingSetting

    Private GIM As GridInfosManager.GridInfosCLS
    Private FKID As Integer

    Private ByPassDefaultSetting As Boolean = False
    Public SelectLayouts As Boolean
    Private AutoPrint As Boolean

    Private _PrintOrderCollection As Collection

    ''' <summary>
    ''' In auto mode the list is built once and cached. When SelectLayouts is True, every read
    ''' rebuilds it, so the layout dialog opens again each time. Otherwise the list is kept until
    ''' Reset clears it.
    ''' </summary>
    Public ReadOnly Property PrintOrderCollection
        Get
            If AutoPrint And _PrintOrderCollection Is Nothing Then
                FillAll()
            ElseIf SelectLayouts Or _PrintOrderCollection Is Nothing Then
                FillAll()
            End If
            Return _PrintOrderCollection
        End Get
    End Property

    Private WithEvents FactorSetting As PrintingLayoutSettingFrm = New PrintingLayoutSettingFrm


    Private Sub Reset(ByVal GIM As Belroro.net.GridInfosManager.GridInfosCLS) Handles FactorSetting.ResetPrintingSetting

        ' The form event fires for any grid, so events for other grids are ignored.
        If Not Me.GIM.RefrenceName = GIM.RefrenceName Then Exit Sub

        _PrintOrderCollection = Nothing

        ' Bypass forces AutoPrint off. SelectLayouts is only re-read when AutoPrint is off, and
        ' bypass then forces it on; in auto mode it keeps its earlier value.
        AutoPrint = MySetting.SqlGetSetting("Style." + GIM.RefrenceName + "AutoPrintSystem", False, , GIM.RefrenceName + "AutoPrintSystem") And Not ByPassDefaultSetting
        If Not AutoPrint Then
            SelectLayouts = MySetting.SqlGetSetting("Style." + GIM.RefrenceName + "LayoutShow", False, , GIM.RefrenceName + "LayoutShow") Or ByPassDefaultSetting
        End If

    End Sub

    Public Sub New(ByVal GIM As GridInfosManager.GridInfosCLS, Optional Complete As Boolean = False)
        ByPassDefaultSetting = Complete
        Me.GIM = GIM
        Me.FKID = GIM.Id
        ' Reset must run here so the mode flags are set before the first read of
        ' PrintOrderCollection.
        Reset(GIM)
    End Sub

    Public Function CopyCount() As Integer

        If ByPassDefaultSetting Then
            Return 1
        Else
            Dim CC As Integer = MySetting.SqlGetSetting("Style." + GIM.RefrenceName + "CopyCount", 1, , GIM.RefrenceName + "CopyCount")
            ' A stored count above 3 makes the user confirm a number, with 1 offered. For example,
            ' a stored 5 prompts, while a stored 2 is returned as is.
            If CC > 3 Then CC = MyInputBox(My.Resources.Resources.CopyNumberRequestMsg, 1)
            Return CC
        End If
    End Function

    Private Sub FillAll()

        Try
            ' The new collection is made before filling, so on an error the caller gets an empty
            ' or partly filled list after the message.
            _PrintOrderCollection = New Collection

            If AutoPrint Then
                FillAutoCollection()
            Else
                FillManualCollection()
            End If
        Catch ex As Exception
            MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, MethodBase.GetCurrentMethod, ""))
        End Try

    End Sub

    Private Sub FillManualCollection()
        Dim ShowPreview As Boolean = MySetting.SqlGetSetting("Style." + GIM.RefrenceName + "Preview", False, , GIM.RefrenceName + "Preview") Or ByPassDefaultSetting
        Dim SelectPrinter As Boolean = MySetting.SqlGetSetting("Style." + GIM.RefrenceName + "PrinterShow", False, , GIM.RefrenceName + "PrinterShow") And Not ByPassDefaultSetting
        ' The layout dialog is used only if the feature check also passes. If the dialog returns
        ' Nothing, the list stays empty.
        If SelectLayouts And AppVar.LockInfo.CheckFeature(LockCls.Feature.AutoPrint_PrintLayoutSelect) Then
            Dim SelectedLayouts As Collection = SelectPrintLayoutFrm.CustomShow(GIM)
            If SelectedLayouts Is Nothing Then Exit Sub

            For Each LayOut_Id As Integer In SelectedLayouts
                Dim PO As New Belroro.net.LayoutPrintingSetting.PrintingOrder With {
                  .PrinterName = Nothing,
                  .LayOutId = LayOut_Id,
                  .SelectPrinter = SelectPrinter,
                  .ShowPreview = ShowPreview
                }
                _PrintOrderCollection.Add(PO)
            Next
        Else
            ' Falls back to the first layout listed for the grid, or id 0 when there are none or
            ' the ID is null.
            Dim dt As DataTable = New ReportPrint(GIM, Nothing).PrintLayoutsList
            Dim PO As New Belroro.net.LayoutPrintingSetting.PrintingOrder With {
                  .PrinterName = "",
                  .LayOutId = If(dt.Rows.Count > 0, NullFilter(dt.Rows(0)("ID"), 0), 0),
                  .SelectPrinter = SelectPrinter,
                  .ShowPreview = ShowPreview
                }
            _PrintOrderCollection.Add(PO)
        End If
    End Sub

    Private Sub FillAutoCollection()


        _PrintOrderCollection = New Collection

        Dim CM As New CustomCommand("[STPListPrint_LayOut_Printer]")
        ' Each returned row becomes one job with its own printer name and no preview or printer
        ' prompt.
        CM.Parameters("FKID", FKID, "Activeonly", True)
        Dim dt As DataTable = CM.Fill

        CM.Dispose()

        If dt.Rows.Count > 0 Then

            For Each row As DataRow In dt.Rows
                Dim PO As New Belroro.net.LayoutPrintingSetting.PrintingOrder With {
                  .PrinterName = NullFilter(row("Printername"), ""),
                  .LayOutId = row("Id"),
                  .SelectPrinter = False,
                  .ShowPreview = False
                }
                _PrintOrderCollection.Add(PO)
            Next

        Else

            ' When no active pairs are returned, one job is made for the first listed layout, as
            ' in manual mode.
            Dim dtist = New ReportPrint(GIM, Nothing).PrintLayoutsList

            Dim PO As New Belroro.net.LayoutPrintingSetting.PrintingOrder With {
                  .PrinterName = "",
                  .LayOutId = If(dtist.Rows.Count > 0, NullFilter(dtist.Rows(0)("ID"), 0), 0),
                  .SelectPrinter = False,
                  .ShowPreview = False
                }
            _PrintOrderCollection.Add(PO)

        End If

    End Sub

    Public Class PrintingOrder
        Public PrinterName As String
        Public LayOutId As Integer
        Public SelectPrinter As Boolean
        Public ShowPreview As Boolean
    End Class

End Class
