Partial Public Class WebPageViewer

    ''' <summary>
    ''' Hooks the images of the loaded page that are not yet in Attached: a click on one shows it in the
    ''' main window's zoom pane, from where it can be dragged onto a product image or edited. Without a
    ''' page (before the first one, or under Mono, whose WebBrowser has no HTML engine) there is nothing
    ''' to hook.
    ''' </summary>
    Private Sub ProcessImages()
        If WebBrowser1.Document Is Nothing Then Return
        For Each img As HtmlElement In WebBrowser1.Document.Images
            If Attached.Contains(img) Then Continue For
            AddHandler img.Click, AddressOf Image_Click
            Attached.Add(img)
        Next
    End Sub

    Private Sub Image_Click(ByVal sender As Object, ByVal e As HtmlElementEventArgs)
        Dim src As String = DirectCast(sender, HtmlElement).GetAttribute("src")
        e.ReturnValue = False
        If Not String.IsNullOrEmpty(src) Then frmRoot.Instance.ShowImageZoom(src, ImageZoomSource.Web, 0)
    End Sub
End Class
