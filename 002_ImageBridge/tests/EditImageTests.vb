''' <summary>
''' frmEditImage on a generated picture: its controls change the preview (pbImage), Save writes the
''' edited image.
''' </summary>
Public Class EditImageTests

    ''' <summary>
    ''' A 200 x 100 picture of random pixels, said to be dir/pic.png of a local folder; the stored
    ''' watermark is the text "MARK" at the bottom right.
    ''' </summary>
    Private Shared Function Open(dir As String, Optional crop As Boolean = False) As frmEditImage
        frmOptions.SetWatermakingPrefs(False, "", "MARK", "0;0;BR;@", 100, 100, True, Color.White.ToArgb(), New Font(FontFamily.GenericSansSerif, 20), Color.Black.ToArgb(), 90, Size.Empty, False)
        Dim img As New Bitmap(200, 100)
        Dim random As New Random(1)
        For x = 0 To 199
            For y = 0 To 99
                img.SetPixel(x, y, Color.FromArgb(random.Next(256), random.Next(256), random.Next(256)))
            Next
        Next
        Return New frmEditImage(img, Path.Combine(dir, "pic.png"), ImageZoomSource.LocalFolder, -1, "", crop, False)
    End Function

    ''' <summary>Calls a control's protected On... method, so its event reaches the form.</summary>
    Private Shared Sub Raise(control As Control, name As String, e As EventArgs)
        GetType(Control).GetMethod(name, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(control, {e})
    End Sub

    ''' <summary>Pumps messages while the main form's zoom loads the saved image (at most 10 s).</summary>
    Private Shared Sub AwaitZoom()
        Dim deadline = Date.Now.AddSeconds(10)
        Do While frmRoot.Instance.imgImageZoom Is Nothing AndAlso Date.Now < deadline
            Application.DoEvents()
        Loop
    End Sub

    <Fact>
    Public Sub ResizeAndRotateChangeTheSize()
        Using form = Open(Path.GetTempPath())
            form.cmbResizeImage.SelectedIndex = 1
            Assert.Equal(New Size(100, 50), form.pbImage.Image.Size)
            form.cmbResizeImage.SelectedIndex = 4
            form.nudWidth.Value = 80
            Assert.Equal(New Size(80, 40), form.pbImage.Image.Size)
            form.cmbRotate.SelectedIndex = 1
            Assert.Equal(New Size(40, 80), form.pbImage.Image.Size)
        End Using
    End Sub

    <Fact>
    Public Sub TextWatermarkChangesThePixelsWhereItIsPlaced()
        Using form = Open(Path.GetTempPath())
            Dim before = New Bitmap(form.pbImage.Image)
            form.cbMark.Checked = True
            Dim after = DirectCast(form.pbImage.Image, Bitmap)
            Dim changed = Function(x As Integer, y As Integer) before.GetPixel(x, y) <> after.GetPixel(x, y)
            ' The bottom right corner (mark text is wider than 20 px and taller than 10) changes, the top left does not.
            Assert.Contains(True, From x In Enumerable.Range(180, 20) From y In Enumerable.Range(90, 10) Select changed(x, y))
            Assert.DoesNotContain(True, From x In Enumerable.Range(0, 100) From y In Enumerable.Range(0, 50) Select changed(x, y))
        End Using
    End Sub

    ''' <summary>
    ''' Two saves of a cropped local-folder image as JPG, at qualities 90 and 10: new files in the
    ''' folder the main form shows, the crop's size, the lower quality smaller.
    ''' </summary>
    <Fact>
    Public Sub SaveWritesTheCroppedImageToItsFolder()
        Dim dir = Path.Combine(Path.GetTempPath(), "editimage-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(dir)
        If frmRoot.Instance Is Nothing Then frmRoot.Instance = New frmRoot()
        frmRoot.Instance.lvExpl.lvExpl.Tag = dir
        For Each quality In {90, 10}
            Using form = Open(dir, crop:=True)
                Raise(form.pbImage, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, 20, 10, 0))
                Raise(form.pbImage, "OnMouseMove", New MouseEventArgs(MouseButtons.Left, 1, 140, 70, 0))
                Raise(form.pbImage, "OnMouseUp", New MouseEventArgs(MouseButtons.Left, 1, 140, 70, 0))
                form.cmbChangeFormat.SelectedIndex = 0
                form.rbSaveNew.Checked = True
                form.trbQuality.Value = quality
                Raise(form.btnSave, "OnClick", EventArgs.Empty)
            End Using
            AwaitZoom()
        Next
        Using img = Image.FromFile(Path.Combine(dir, "pic.jpg"))
            Assert.Equal(New Size(120, 60), img.Size)
        End Using
        Assert.True(New FileInfo(Path.Combine(dir, "pic (1).jpg")).Length < New FileInfo(Path.Combine(dir, "pic.jpg")).Length)
    End Sub

    ''' <summary>
    ''' Save of a product image at half size writes it back to its back end: the web service's file
    ''' (PEN-100's image 12), or a new Magento gallery image in place of the old one (product 3's).
    ''' </summary>
    <Fact>
    Public Sub SaveWritesAProductImageBackToItsBackEnd()
        Dim url = StubServer.Instance.Url, data = StubServer.Instance.DataDir
        If frmRoot.Instance Is Nothing Then frmRoot.Instance = New frmRoot()
        For Each isMagento In {False, True}
            Dim settings As New Dictionary(Of String, Object) From {{"UseWeb", Not isMagento}, {"UseMagento", isMagento}, {"WebImageRoot", url & "/images"},
                {"WebServiceURL", url & If(isMagento, "/magento/api/xmlrpc", "/SCService.asmx")}, {"TeamName", "demo"}, {"BRSUsername", "shop"}, {"BRSPassword", "shop"}}
            For Each setting In settings
                frmOptions.SetValue(setting.Key, setting.Value)
            Next
            Dim file = Path.Combine(data, If(isMagento, "magento/media/g/r/green-tee.jpg", "product-images/PEN-100/pen-blue.jpg"))
            Dim img As New Bitmap(file)
            Dim size = img.Size
            ' The web service product's slot draws its tile (kept by address) as ProductImage.LoadImage does.
            Dim address = url & "/images/PEN-100/pen-blue.jpg"
            If Not isMagento Then IconListManager.GetFileIcon(address, False, Nothing, Nothing, True, "pen-blue.jpg", "PEN-100")
            Using form As New frmEditImage(New Bitmap(img), If(isMagento, url & "/magento/media/catalog/product/g/r/green-tee.jpg", address), ImageZoomSource.BRS, 12, If(isMagento, "3", "PEN-100"), False, False)
                img.Dispose()
                form.cmbResizeImage.SelectedIndex = 1
                Raise(form.btnSave, "OnClick", EventArgs.Empty)
            End Using
            Dim zoomed = frmRoot.Instance.strImageZoomUri
            AwaitZoom()
            If isMagento Then
                Dim front = ShipBridge.Magento.ProductImage.List(Magento.Url, Magento.Session, New Object() {"3"}).Single(Function(i) i.label = "Front")
                file = Path.Combine(data, "magento/media" & front.file)
                Assert.Equal(front.url, zoomed) ' the zoom shows the new image, to be edited again
            End If
            Using saved = Image.FromFile(file)
                Assert.Equal(New Size(size.Width \ 2, size.Height \ 2), saved.Size)
            End Using
            If isMagento Then Continue For
            ' The saved image keeps its address; the slot shows it, not the tile drawn before.
            IconListManager.GetFileIcon(address, False, Nothing, Nothing, True, "pen-blue.jpg", "PEN-100")
            Assert.Equal(New Size(size.Width \ 2, size.Height \ 2), IconListManager.GetOriginalImageDimensions(address))
        Next
    End Sub

End Class
