''' <summary>
''' An MDI child whose ribbon merges into the main window's: the main window selects the page it
''' names when the child becomes active.
''' </summary>
Public Interface IMDIChildWithDefaultRibbonPageWhenMerged
    Function DefaultRibbonPage() As DevExpress.XtraBars.Ribbon.RibbonPage
End Interface
