' Builds the context menu for a check-out document row: viewing the document it is linked to,
' printing the check in two variants, its properties and the check-out list. Link viewing exists
' only when LinkedTo is positive and the Documnet policy passes. DefaultAction checks the same two
' conditions, so the default matches the menu. The print items are always listed but are enabled
' only when the lock information grants the CheckPrint feature.
Imports GridInfosManager
Imports CultureInfoEx
Imports Document.BaseDocument
Imports Belroro.net.UsermanagerCls
Imports Belroro.net.FlexibleDetailContextMenu
Class CheckOutContextMenu
    Implements SpecialMenuInterface
    Public Event ListChanged() Implements SpecialMenuInterface.ListChanged
    Dim Lists As New Collection
    Dim DocR As DocRowCls

    ReadOnly Property DefaultAction As DefaultActionDefinition Implements SpecialMenuInterface.DefaultAction
        Get
            ' AndAlso skips the policy check when LinkedTo is 0 or negative, and there is then no
            ' default action.
            If DocR.LinkedTo > 0 AndAlso CheckPolicy(PolicyEnum.Documnet, True) Then
                Return New DefaultActionDefinition(AddressOf ViewLink)
            End If
            Return Nothing
        End Get
    End Property

    ''' <summary>
    ''' Opens the check-out list form, passing Nothing. Errors are reported through the shared error
    ''' box rather than rethrown.
    ''' </summary>
    Private Sub List(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            CheckOutDetailForm.CustomShow(Nothing)
        Catch Ex As Exception
            Global.PelvaVel.MyMsg.MyErrorMsgBox(Ex, "", False, EmailErrMsg(Ex, System.Reflection.MethodBase.GetCurrentMethod(), ""))
        End Try
    End Sub

    ReadOnly Property MenuList As Collection Implements SpecialMenuInterface.MenuList
        Get
            Return Lists
        End Get
    End Property

    Private Sub ViewLink(ByVal sender As Object, ByVal e As System.EventArgs)
        DocShowForm.CustomShow(0, DocR.LinkedTo)
    End Sub
    ''' <summary>
    ''' Prints from DocR.Convert. The only difference from PrintCheckOutComplete is the final False
    ''' instead of True.
    ''' </summary>
    Private Sub PrintCheckOut(ByVal sender As Object, ByVal e As System.EventArgs)
        PrintCheckOutSystem.PrintCheck(DocR.Convert, Nothing, False)
    End Sub
    Private Sub PrintCheckOutComplete(ByVal sender As Object, ByVal e As System.EventArgs)
        PrintCheckOutSystem.PrintCheck(DocR.Convert, Nothing, True)
    End Sub
    Private Sub ViewCheck(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            ' Properties are loaded by DetailCode, unlike ViewLink, which uses LinkedTo.
            PropertyViewerFrm.CustomShow(PropertyViewCls.CheckOutPropertyData(New CheckOUTDocRow(DocR.DetailCode)))
        Catch Ex As Exception
            Global.PelvaVel.MyMsg.MyErrorMsgBox(Ex, "", False, EmailErrMsg(Ex, System.Reflection.MethodBase.GetCurrentMethod(), ""))
        End Try
    End Sub
    Sub New(ByVal DR As DocRowCls)
        DocR = DR
        If DocR.LinkedTo > 0 Then
            If CheckPolicy(PolicyEnum.Documnet, True) Then
                Lists.Add(New ToolStripMenuItem(My.Resources.FlexContextMenuCheckViewLink, Nothing, AddressOf ViewLink))
            End If
        End If
        ' The item stays in the menu when the feature is missing; only Enabled changes, so it
        ' shows as disabled.
        Dim NewMenuItem = New ToolStripMenuItem(My.Resources.FlexContextMenuCheckPrint, Nothing, AddressOf Me.PrintCheckOut) : NewMenuItem.Enabled = AppVar.LockInfo.CheckFeature(LockCls.Feature.CheckPrint) : Lists.Add(NewMenuItem)
        NewMenuItem = New ToolStripMenuItem(My.Resources.FlexContextMenuCheckPrintComplete, Nothing, AddressOf Me.PrintCheckOutComplete) : NewMenuItem.Enabled = AppVar.LockInfo.CheckFeature(LockCls.Feature.CheckPrint) : Lists.Add(NewMenuItem)
        Lists.Add(New ToolStripMenuItem(My.Resources.FlexContextMenuCheckProperty, Nothing, AddressOf Me.ViewCheck))
        Lists.Add(New ToolStripMenuItem(My.Resources.FlexContextMenuCheckAccountList, Nothing, AddressOf Me.List))
    End Sub
End Class
