' Stand-in for the Krypton Toolkit's context menu classes and enums, written for ScreenDoc from its
' callers: the menu classes hold what the designer sets, and nothing in ScreenDoc opens the menu.
Public Class KryptonContextMenu
    Inherits Component

    Public Property Tag As Object
End Class

Public MustInherit Class KryptonContextMenuItemBase
    Inherits Component
End Class

Public Class KryptonContextMenuHeading
    Inherits KryptonContextMenuItemBase

    Public Property ExtraText As String
    Public Property ImageTransparentColor As Color
    Public Property Text As String
End Class

Public Class KryptonContextMenuItems
    Inherits KryptonContextMenuItemBase

    Public ReadOnly Property Items As New List(Of KryptonContextMenuItemBase)
End Class

Public Class KryptonContextMenuItem
    Inherits KryptonContextMenuItemBase

    Public Property Checked As Boolean
    Public Property CheckState As CheckState
    Public Property ImageTransparentColor As Color
    Public Property Text As String
End Class

Public Enum VisualOrientation
    Top
    Left
    Right
End Enum

Public Enum PaletteButtonSpecStyle
    ArrowDown
    FormMin
End Enum

Public Enum PaletteButtonOrientation
    FixedTop
End Enum

Public Enum HeaderStyle
    Secondary
End Enum

Public Enum LabelStyle
    BoldPanel
End Enum
