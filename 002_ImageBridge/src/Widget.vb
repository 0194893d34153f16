''' <summary>
''' One item image of a bundle photo: its product, image and thumbnail, the check box that puts
''' it in the photo, and where it is placed (Selection) or being dragged to (Selecting).
''' </summary>
Public Class Widget
    Public ProductID As String
    Public Image As Image
    Public Thumbnail As Image
    Public CheckBox As CheckBox
    Public Selection As Rectangle
    Public Selecting As Rectangle

    Public ReadOnly Property Checked() As Boolean
        Get
            Return CheckBox.Checked
        End Get
    End Property
End Class
