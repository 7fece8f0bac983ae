' Builds the context menu for a check-in/out document row. The user can view the linked document,
' the check's properties, its change report and the account list. Every viewer targets LinkFrom
' when it is set and falls back to LinkRtnMain. PassNashodAzKharj is the only action here that
' raises ListChanged, and it does so only when DocTemplate.CheckInOutFromPerson returns True. The
' constructor adds the items in display order, gating some of them by policy or link state.
Imports GridInfosManager
Imports CultureInfoEx
Imports Document.BaseDocument
Imports Belroro.net.UsermanagerCls
Imports Belroro.net.FlexibleDetailContextMenu
Class CheckInOutContextMenu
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
            Return Lists
        End Get
    End Property

    Private Sub List(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            CheckInDetailForm.CustomShow(Nothing)
        Catch Ex As Exception
            Global.PelvaVel.MyMsg.MyErrorMsgBox(Ex, "", False, EmailErrMsg(Ex, System.Reflection.MethodBase.GetCurrentMethod(), ""))
        End Try
    End Sub
    ''' <summary>
    ''' Listed only when the user holds Documnet_Delete and LinkRtnTo is 0. No event is raised when
    ''' the call returns False.
    ''' </summary>
    Private Sub PassNashodAzKharj(ByVal sender As Object, ByVal e As System.EventArgs)
        If DocTemplate.CheckInOutFromPerson(DocR.LinkFrom) Then
            RaiseEvent ListChanged()
        End If
    End Sub
    Private Sub ViewLink(ByVal sender As Object, ByVal e As System.EventArgs)
        ' IIf evaluates both arguments and converts LinkFrom to Boolean. If LinkFrom is 0 and
        ' LinkRtnMain is 57, document 57 opens; if LinkFrom is 12, document 12 opens.
        DocShowForm.CustomShow(0, IIf(DocR.LinkFrom, DocR.LinkFrom, DocR.LinkRtnMain))
    End Sub
    Private Sub ViewCheck(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            PropertyViewerFrm.CustomShow(PropertyViewCls.CheckInPropertyData(New CheckInDocRow(IIf(DocR.LinkFrom, DocR.LinkFrom, DocR.LinkRtnMain))))
        Catch Ex As Exception
            Global.PelvaVel.MyMsg.MyErrorMsgBox(Ex, "", False, EmailErrMsg(Ex, System.Reflection.MethodBase.GetCurrentMethod(), ""))
        End Try
    End Sub

    Private Sub ReportCheck(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            ' Uses the same LinkFrom-or-LinkRtnMain choice as ViewLink and passes it after the
            ' CheckDetailCode key text.
            Dim Params = {"CheckDetailCode", IIf(DocR.LinkFrom, DocR.LinkFrom, DocR.LinkRtnMain)}
            GeneralReportForm.CustomShow(New GridInfosManager("otherreport-CheckInReport", Nothing).DefaultGridInfo(), Params)
        Catch Ex As Exception
            Global.PelvaVel.MyMsg.MyErrorMsgBox(Ex, "", False, EmailErrMsg(Ex, System.Reflection.MethodBase.GetCurrentMethod(), ""))
        End Try
    End Sub

    Sub New(ByVal DR As DocRowCls)
        DocR = DR

        ' And does not short-circuit, so CheckPolicy runs even when LinkRtnTo is nonzero.
        If CheckPolicy(PolicyEnum.Documnet_Delete, True) And DocR.LinkRtnTo = 0 Then
            Lists.Add(New ToolStripMenuItem(My.Resources.FlexContextMenuPassNashodKharj, Nothing, AddressOf Me.PassNashodAzKharj))
        End If
        If CheckPolicy(PolicyEnum.Documnet, True) Then
            Lists.Add(New ToolStripMenuItem(My.Resources.FlexContextMenuCheckInOutViewLink, Nothing, AddressOf Me.ViewLink))
        End If
        ' These three items are added without any policy check.
        Lists.Add(New ToolStripMenuItem(My.Resources.FlexContextMenuCheckProperty, Nothing, AddressOf Me.ViewCheck))
        Lists.Add(New ToolStripMenuItem(My.Resources.FlexContextMenuCheckChange, Nothing, AddressOf Me.ReportCheck))
        Lists.Add(New ToolStripMenuItem(My.Resources.FlexContextMenuCheckAccountList, Nothing, AddressOf Me.List))
    End Sub
End Class
