' Declares the fields of a DevExpress XtraForm that is marked as Windows Forms designer-generated.
' The fields hold layout control items, one empty space item, one layout group, a check editor,
' two buttons and a text editor, along with one private Boolean flag kept as form state.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class ShowLockInfoForm
    Inherits DevExpress.XtraEditors.XtraForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Each item is declared WithEvents, so any method with a Handles clause naming it is bound to
    ''' its events. Assigning a new object to the field moves those handlers to that object.
    ''' </summary>
    Friend WithEvents F10Lay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents F11Lay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents F12Lay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents F13Lay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents F14Lay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents F15Lay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents F16Lay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents F17Lay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents F18Lay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents F19Lay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents F20Lay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents F21Lay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents F22Lay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents F23Lay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents F24Lay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents F25Lay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents F26Lay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents F27Lay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents F28Lay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents F29Lay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents F30Lay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents F31Lay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents F32Lay As DevExpress.XtraLayout.LayoutControlItem
    ''' <summary>
    ''' An EmptySpaceItem holds blank space within the layout so that neighbouring items keep their
    ''' positions.
    ''' </summary>
    Friend WithEvents EmptySpaceItem2 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents CheckEdit32 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents F33Lay As DevExpress.XtraLayout.LayoutControlItem
    ''' <summary>
    ''' Because the button is WithEvents, a Click handler is attached through the field rather than
    ''' by an explicit AddHandler call.
    ''' </summary>
    Friend WithEvents SoftwareActivateBTN As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents userNameBox As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LayoutControlGroup4 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem3 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem6 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents DeActiveSoftwareLockBtn As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LayoutControlItem14 As DevExpress.XtraLayout.LayoutControlItem
    ''' <summary>
    ''' A class-level Dim is Private. The flag starts as False until code assigns it.
    ''' </summary>
    Dim ShowActiveMessage As Boolean

End Class
