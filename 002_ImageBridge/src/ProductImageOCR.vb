''' <summary>
''' Reads the text of the image files dropped on it (see frmOCRFiles).
''' </summary>
Public Class ProductImageOCR
    Inherits UserControl

    Private _hovered As Boolean

    Public Sub New()
        BackgroundImage = IconListManager.GetImageWithString("Drop files" & vbCrLf & "to OCR")
        BackgroundImageLayout = ImageLayout.Center
    End Sub

    ''' <summary>
    ''' Files are being dragged over it.
    ''' </summary>
    Public Property Hovered As Boolean
        Get
            Return _hovered
        End Get
        Set(ByVal value As Boolean)
            _hovered = value
            Invalidate()
        End Set
    End Property

    ''' <summary>
    ''' The files among files that can be read: existing images and PDF files (the kinds the OCR
    ''' file dialog offers).
    ''' </summary>
    Public Shared Function GetAcceptedFiles(ByVal files As String()) As String()
        Dim kinds As String() = {".JPG", ".JPEG", ".BMP", ".GIF", ".PNG", ".PDF"}
        Return files.Where(Function(f) kinds.Contains(IO.Path.GetExtension(f).ToUpperInvariant()) AndAlso IO.File.Exists(f)).ToArray()
    End Function

    Protected Overrides Sub OnDragEnter(ByVal e As DragEventArgs)
        MyBase.OnDragEnter(e)
        If Not String.IsNullOrEmpty(frmRoot.Instance.ProductID) AndAlso GetAcceptedFiles(ProductImage.GetDroppedFiles(e.Data)).Length > 0 Then
            e.Effect = DragDropEffects.Copy
            Hovered = True
        End If
    End Sub

    Protected Overrides Sub OnDragLeave(ByVal e As EventArgs)
        MyBase.OnDragLeave(e)
        Hovered = False
    End Sub

    Protected Overrides Sub OnDragDrop(ByVal e As DragEventArgs)
        MyBase.OnDragDrop(e)
        Hovered = False
        frmOCRFiles.ProcessFiles(GetAcceptedFiles(ProductImage.GetDroppedFiles(e.Data)), frmRoot.Instance.ProductID)
    End Sub

    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        MyBase.OnPaint(e)
        If Hovered Then ControlPaint.DrawBorder(e.Graphics, ClientRectangle, SystemColors.Highlight, ButtonBorderStyle.Solid)
    End Sub
End Class
