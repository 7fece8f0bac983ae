''' <summary>
''' A group of context-menu items that FlexibleDetailContextMenu shows for one kind of row, with
''' the action a double-click runs.
''' </summary>
Public Interface SpecialMenuInterface
    Event ListChanged()
    ReadOnly Property DefaultAction As FlexibleDetailContextMenu.DefaultActionDefinition
    ReadOnly Property MenuList As Collection
End Interface
