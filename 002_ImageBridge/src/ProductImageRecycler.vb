''' <summary>
''' Recycles the product images dropped on it.
''' </summary>
Public Class ProductImageRecycler
    Inherits UserControl

    Public Property Hovered As Boolean
End Class
