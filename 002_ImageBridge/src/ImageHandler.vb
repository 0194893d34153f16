''' <summary>
''' The part of a selection the mouse holds: the whole of it, one of its corners, or nothing.
''' </summary>
Public Enum ImageHandler
    None
    Move
    TopLeft
    TopRight
    BottomLeft
    BottomRight
End Enum
