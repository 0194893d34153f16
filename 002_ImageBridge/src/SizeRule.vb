''' <summary>
''' Holds a target box and checks whether an image size already fits inside it while touching it on
''' at least one side.
''' </summary>
Friend Class SizeRule
    Public Enabled As Boolean
    Public Width As Integer
    Public Height As Integer
    Public Dpi As Integer

    Public Function GetBiggerSide() As Integer
        If Me.Width > Me.Height Then Return Me.Width
        Return Me.Height
    End Function

    Public Function Complies(s As Size) As Boolean
        Return Complies(s.Width, s.Height)
    End Function

    Public Function Complies(w As Integer, h As Integer) As Boolean
        Dim rule As New Rectangle(0, 0, Me.Width, Me.Height)
        Dim pict As New Rectangle(0, 0, w, h) 'no sense in resizing to larger than the original

        ' True only when the picture fits inside the box and meets it on a side: with 800x600,
        ' 800x400 passes but 400x300 fails.
        Return rule.Contains(pict) AndAlso (rule.Width = w OrElse rule.Height = h)
    End Function

    Public Shared Function GetBiggerSide(w As Integer, h As Integer) As Integer
        If w > h Then Return w
        Return h
    End Function
End Class
