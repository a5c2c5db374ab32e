''' <summary>
''' How the sheet tree is used: Manage changes saved sheets through the context menu, Open picks one
''' by a double click.
''' </summary>
Public Enum ManageMode
    Manage
    Open
End Enum
