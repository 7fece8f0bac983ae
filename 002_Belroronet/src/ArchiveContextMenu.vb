' Builds a one-item context menu that asks the owning FlexibleDetailContextMenu to show an
' archive, passing the stored archive name through RaiseShowArchive. The menu item and the default
' action both run Archive_click. An empty archive name gives the item the main-list label instead
' of the archive label.
Option Compare Text
Imports GridInfosManager
Imports CultureInfoEx
Imports Document.BaseDocument
Imports Belroro.net.UsermanagerCls
Imports Belroro.net.FlexibleDetailContextMenu
Class ArchiveContextMenu
    Implements SpecialMenuInterface
    Public Event ListChanged() Implements SpecialMenuInterface.ListChanged
    Dim Lists As New Collection
    Dim FlexMenuClas As FlexibleDetailContextMenu
    ''' <summary>
    ''' Passed unchanged to RaiseShowArchive, including when it is empty.
    ''' </summary>
    Dim ArchiveName As String

    ReadOnly Property DefaultAction As DefaultActionDefinition Implements SpecialMenuInterface.DefaultAction
        Get
            Return New DefaultActionDefinition(AddressOf Archive_click)
        End Get
    End Property

    ReadOnly Property MenuList As Collection Implements SpecialMenuInterface.MenuList
        Get
            Return Lists
        End Get
    End Property

    Sub Archive_click(ByVal Sender As Object, ByVal E As EventArgs)
        FlexMenuClas.RaiseShowArchive(ArchiveName)
    End Sub


    Sub New(ByVal FlexClas As FlexibleDetailContextMenu, ByVal ArchiveText As String)
        ArchiveName = ArchiveText
        FlexMenuClas = FlexClas
        ' A Nothing argument also equals "" in Visual Basic string comparison, so it too gets the
        ' main-list label.
        If ArchiveText = "" Then
            Lists.Add(New ToolStripMenuItem(My.Resources.FlexContextMenuMainListMenu, Nothing, AddressOf Archive_click))
        Else
            Lists.Add(New ToolStripMenuItem(My.Resources.FlexContextMenuArchiveMenu, Nothing, AddressOf Archive_click))

        End If
    End Sub
End Class
