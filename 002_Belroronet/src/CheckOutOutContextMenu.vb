' Builds a two-item context menu for a check-out row that shows the check's properties and the
' check-out list. It has no default action, and nothing in this file raises ListChanged.
Imports GridInfosManager
Imports CultureInfoEx
Imports Document.BaseDocument
Imports Belroro.net.UsermanagerCls
Imports Belroro.net.FlexibleDetailContextMenu
Class CheckOutOutContextMenu
    Implements SpecialMenuInterface
    Public Event ListChanged() Implements SpecialMenuInterface.ListChanged
    Dim Lists As New Collection
    Dim DocR As DocRowCls

    ReadOnly Property DefaultAction As DefaultActionDefinition Implements SpecialMenuInterface.DefaultAction
        Get
            ' Always Nothing, so this menu offers no default action.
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
            CheckOutDetailForm.CustomShow(Nothing)
        Catch Ex As Exception
            Global.PelvaVel.MyMsg.MyErrorMsgBox(Ex, "", False, EmailErrMsg(Ex, System.Reflection.MethodBase.GetCurrentMethod(), ""))
        End Try
    End Sub
    Private Sub ViewCheck(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            ' The properties come from the row's LinkFrom code rather than its own DetailCode,
            ' which is what CheckOutContextMenu uses.
            PropertyViewerFrm.CustomShow(PropertyViewCls.CheckOutPropertyData(New CheckOUTDocRow(DocR.LinkFrom)))
        Catch Ex As Exception
            Global.PelvaVel.MyMsg.MyErrorMsgBox(Ex, "", False, EmailErrMsg(Ex, System.Reflection.MethodBase.GetCurrentMethod(), ""))
        End Try
    End Sub
    Sub New(ByVal DR As DocRowCls)
        DocR = DR
        ' Both items are added with no policy or feature check, in this display order.
        Lists.Add(New ToolStripMenuItem(My.Resources.FlexContextMenuCheckProperty, Nothing, AddressOf Me.ViewCheck))
        Lists.Add(New ToolStripMenuItem(My.Resources.FlexContextMenuCheckAccountList, Nothing, AddressOf Me.List))
    End Sub
End Class
