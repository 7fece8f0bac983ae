' Builds the context menu for a returned check-in document row, with every action keyed on the
' row's LinkRtnMain code. The constructor fills Lists in display order and adds the link viewer
' only under the Documnet policy. DefaultAction applies the same gate, so the default action
' exists only when the menu also shows it. Nothing in this file raises ListChanged.
Imports GridInfosManager
Imports CultureInfoEx
Imports Document.BaseDocument
Imports Belroro.net.UsermanagerCls
Imports Belroro.net.FlexibleDetailContextMenu
Class CheckInOutBackContextMenu
    Implements SpecialMenuInterface
    Public Event ListChanged() Implements SpecialMenuInterface.ListChanged
    Dim Lists As New Collection
    Dim DocR As DocRowCls

    ReadOnly Property DefaultAction As DefaultActionDefinition Implements SpecialMenuInterface.DefaultAction
        Get
            ' The default action is ViewLink, gated by the Documnet policy like its menu item.
            If CheckPolicy(PolicyEnum.Documnet, True) Then Return New DefaultActionDefinition(AddressOf ViewLink)
            Return Nothing
        End Get
    End Property

    ReadOnly Property MenuList As Collection Implements SpecialMenuInterface.MenuList
        Get
            ' Returns the collection built in the constructor rather than a copy, so a caller's
            ' changes show up in later reads.
            Return Lists
        End Get
    End Property

    ''' <summary>
    ''' Opens the check-in list form, passing Nothing. Like ViewCheck and ReportCheck, it catches
    ''' errors and shows them with an error mail text built from the exception and this method.
    ''' </summary>
    Private Sub List(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            CheckInDetailForm.CustomShow(Nothing)
        Catch Ex As Exception
            Global.PelvaVel.MyMsg.MyErrorMsgBox(Ex, "", False, EmailErrMsg(Ex, System.Reflection.MethodBase.GetCurrentMethod(), ""))
        End Try
    End Sub
    Private Sub ViewLink(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Not wrapped in Try, so a failure here propagates to whatever raised the click.
        DocShowForm.CustomShow(0, DocR.LinkRtnMain)
    End Sub
    Private Sub ViewCheck(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            PropertyViewerFrm.CustomShow(PropertyViewCls.CheckInPropertyData(New CheckInDocRow(DocR.LinkRtnMain)))
        Catch Ex As Exception
            Global.PelvaVel.MyMsg.MyErrorMsgBox(Ex, "", False, EmailErrMsg(Ex, System.Reflection.MethodBase.GetCurrentMethod(), ""))
        End Try
    End Sub

    Private Sub ReportCheck(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            ' The report receives the key text CheckDetailCode followed by the linked code. A new
            ' GridInfosManager is built on each click.
            Dim Params = {"CheckDetailCode", DocR.LinkRtnMain}
            GeneralReportForm.CustomShow(New GridInfosManager("otherreport-CheckInReport", Nothing).DefaultGridInfo(), Params)
        Catch Ex As Exception
            Global.PelvaVel.MyMsg.MyErrorMsgBox(Ex, "", False, EmailErrMsg(Ex, System.Reflection.MethodBase.GetCurrentMethod(), ""))
        End Try
    End Sub

    Sub New(ByVal DR As DocRowCls)
        DocR = DR
        If CheckPolicy(PolicyEnum.Documnet, True) Then
            Lists.Add(New ToolStripMenuItem(My.Resources.FlexContextMenuCheckInOutViewLink, Nothing, AddressOf Me.ViewLink))
        End If
        Lists.Add(New ToolStripMenuItem(My.Resources.FlexContextMenuCheckProperty, Nothing, AddressOf Me.ViewCheck))
        Lists.Add(New ToolStripMenuItem(My.Resources.FlexContextMenuCheckChange, Nothing, AddressOf Me.ReportCheck))
        Lists.Add(New ToolStripMenuItem(My.Resources.FlexContextMenuCheckAccountList, Nothing, AddressOf Me.List))
    End Sub
End Class
