''' <summary>
''' Recycles the product images dropped on it: a copy goes to the recycler folder and the image
''' leaves its product.
''' </summary>
Public Class ProductImageRecycler
    Inherits UserControl

    Private _hovered As Boolean

    Public Sub New()
        BackgroundImage = IconListManager.GetImageWithString("Drop here" & vbCrLf & "to recycle")
        BackgroundImageLayout = ImageLayout.Center
    End Sub

    ''' <summary>
    ''' A product image is being dragged over it.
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

    Protected Overrides Sub OnDragEnter(ByVal e As DragEventArgs)
        MyBase.OnDragEnter(e)
        If Not frmRoot.Instance.IsPreviewMode AndAlso e.Data.GetDataPresent(GetType(ProductImage).FullName) Then
            e.Effect = DragDropEffects.Move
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
        Recycle(TryCast(e.Data.GetData(GetType(ProductImage).FullName), ProductImage))
    End Sub

    ''' <summary>
    ''' Keeps a copy of the image in the recycler folder (RecycleFileFromWeb for the web service and
    ''' Magento, RecycleFile for the destination folder), removes it from its product and reloads
    ''' the product's images. A company preview takes no drop.
    ''' </summary>
    Friend Shared Sub Recycle(ByVal pi As ProductImage)
        If pi Is Nothing OrElse String.IsNullOrEmpty(pi.FileName) OrElse frmRoot.Instance.IsPreviewMode Then Return
        Try
            If frmOptions.GetUseWeb() Then
                frmRoot.RecycleFileFromWeb(pi.FileName)
            ElseIf frmOptions.GetUseMagento() Then
                frmRoot.RecycleFileFromWeb(pi.FullFileName)
            Else
                frmRoot.RecycleFile(pi.FileName)
            End If
            pi.Removed = True
            pi.UpdateDatabase(pi.FileType = SCOrdersWebService.FileType.Image, False)
            frmRoot.Instance.RefreshProductDetails()
        Catch ex As Exception
            MessageBox.Show("Could not recycle the image: " & BRSHelper.CleanUpSoapError(ex.Message), "", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        MyBase.OnPaint(e)
        If Hovered Then ControlPaint.DrawBorder(e.Graphics, ClientRectangle, SystemColors.Highlight, ButtonBorderStyle.Solid)
    End Sub
End Class
