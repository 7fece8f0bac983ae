''' <summary>
''' How the signed-in user runs the program: the emergency user may only manage users.
''' </summary>
Public Enum AppMode
    Normal
    Emergency
    SuperAdmin
End Enum
