''' <summary>
''' Product image slots against the product web service stand-in.
''' </summary>
<Collection("Settings")>
Public Class ProductImageTests

    ''' <summary>
    ''' A fresh GUID gives each run its own destination folder, so files left by earlier runs cannot
    ''' satisfy the File.Exists checks.
    ''' </summary>
    Private Shared ReadOnly Destination As String = Path.Combine(Path.GetTempPath(), "imagebridge-dest-" & Guid.NewGuid().ToString("N"))

    ''' <summary>
    ''' The web-service back end of the stand-in, a destination folder, and frmRoot (the slots show
    ''' their thumbnails through its icon list).
    ''' </summary>
    Private Shared Sub UseWebService()
        StubServer.UseWebService()
        frmOptions.SetValue("DestinationPath", Destination)
        ' With auto-resize off, a dropped file keeps its own size. The 40 x 30 bitmap is checked
        ' as 40 x 30 later.
        frmOptions.SetValue("AutoResizeOnDrop", False)
        ' A root window is created only if none exists yet, so one already made by another test is
        ' reused.
        If frmRoot.Instance Is Nothing Then frmRoot.Instance = New frmRoot()
    End Sub

    <Fact>
    Public Sub SlotShowsWebServiceImageWithItsSizeIndicator()
        UseWebService()
        Dim img As SCOrdersWebService.ProductImage
        Using ws = BRSHelper.GetWebService()
            img = ws.ListProductImages("MUG-100").First(Function(i) i.IsDefault)
        End Using
        Dim pi As New ProductImage With {.IsDefaultBox = True}
        ' IsDefaultBox is set before ResetState, which loads the slot from the web-service image.
        ' No data row is passed.
        pi.ResetState(Nothing, img, False)

        Assert.Equal("mug-white-front.jpg", pi.FileName)
        Assert.Equal(StubServer.Instance.Url & "/images/MUG-100/mug-white-front.jpg", pi.FullFileName)
        Dim size As Size = Drawing.Image.FromFile(Path.Combine(StubServer.Instance.DataDir, "product-images", "MUG-100", "mug-white-front.jpg")).Size
        Assert.Equal(size, pi.Dimensions)
        ' The image fits the rule with one side on it; it is over a smaller rule and under a bigger one.
        For Each rule In {(size.Width, size.Height + 50, True), (size.Width - 1, size.Height, False), (size.Width + 1, size.Height + 1, False)}
            ' The rule string is "1,width,height,dpi". A first field of 1 turns the rule on.
            frmOptions.SetValue("GalleryImageSizeReq", String.Format("1,{0},{1},72", rule.Item1, rule.Item2))
            ' MeetsSizeRule is read only after this call, so it reflects the rule just stored.
            pi.UpdateIndicatorIfNecessary()
            Assert.Equal(rule.Item3, pi.MeetsSizeRule)
        Next
    End Sub

    <Fact>
    Public Sub SlotShowsImageOfDataRow()
        UseWebService()
        Dim table As New DataTable
        ' Columns added by name alone hold strings, so the row keeps "9", "2" and so on as text.
        ' The ProductImage constructor still yields ImageID 9 and order 2.
        For Each c In {"ImageID", "ProductID", "FileName", "OriginalFileName", "IsDefault", "IsMainDescriptionImage", "IsSupplementImage", "SupplementImageOrder"}
            table.Columns.Add(c)
        Next
        ' IsDefault is DBNull here. The slot reads it as not default, as the next checks show.
        Dim row = table.Rows.Add(9, "MUG-100", "mug-white-box.png", "box.png", DBNull.Value, False, True, 2)
        Dim pi As New ProductImage(row)

        Assert.Equal(9, pi.ImageID)
        Assert.True(pi.IsSupplementImage AndAlso Not pi.IsDefault)
        Assert.Equal(2, pi.SupplementImageOrder)
        ' The dimensions come from the image file the row names, mug-white-box.png of MUG-100.
        Assert.False(pi.Dimensions.IsEmpty)
    End Sub

    ''' <summary>
    ''' A new 40 x 30 PNG file, as dropped from the file manager.
    ''' </summary>
    Private Shared Function DroppedFile() As DataObject
        ' A GUID file name makes each call a new file, so each drop is a file not seen before.
        Dim source = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".png")
        Using bmp As New Bitmap(40, 30)
            bmp.Save(source, Drawing.Imaging.ImageFormat.Png)
        End Using
        ' FileDrop with an array of one path is the form the slot's Drop receives from the file
        ' manager.
        Return New DataObject(DataFormats.FileDrop, New String() {source})
    End Function

    ''' <summary>
    ''' The main window showing sku as picked from the search list; the Instance before is put back.
    ''' </summary>
    Private Shared Sub WithProduct(sku As String, test As Action(Of frmRoot))
        UseWebService()
        ' FTP is turned off so the drop only copies and records, with no upload step.
        frmOptions.SetValue("FTPEnabled", False)
        frmOptions.SetValue("LastSearch", "")
        frmOptions.SetValue("SourcePath", Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), "imagebridge-empty")).FullName)
        Dim before = frmRoot.Instance
        ' The Finally block puts the earlier Instance back even when an assertion in test fails.
        Try
            Using root = FrmRootTests.ShowRoot(sku)
                test(root)
            End Using
        Finally
            frmRoot.Instance = before
        End Try
    End Sub

    <Fact>
    Public Sub DroppedFileIsCopiedAndRecorded()
        Dim drop = DroppedFile()
        ' The source path is kept so its file name can be compared with the stored
        ' OriginalFileName.
        Dim source = CType(drop.GetData(DataFormats.FileDrop), String())(0)
        WithProduct("TEE-200", Sub(root)
                                   Dim pi = root.piMainDesc
                                   pi.Drop(drop)

                                   Assert.True(File.Exists(Path.Combine(Destination, "TEE-200", pi.FileName)))
                                   Assert.True(File.Exists(Path.Combine(StubServer.Instance.DataDir, "product-images", "TEE-200", pi.FileName)))
                                   Using ws = BRSHelper.GetWebService()
                                       ' Single requires exactly one image record for TEE-200
                                       ' after the drop.
                                       Dim stored = ws.ListProductImageInfo("TEE-200").Single()
                                       Assert.Equal(pi.ImageID, stored.ImageID)
                                       Assert.Equal(Path.GetFileName(source), stored.OriginalFileName)
                                       Assert.True(stored.IsMainDescriptionImage AndAlso Not stored.IsDefault)
                                   End Using
                                   ' The dropped 40 x 30 bitmap keeps its size because
                                   ' AutoResizeOnDrop is off.
                                   Assert.Equal(New Size(40, 30), pi.Dimensions)
                               End Sub)
    End Sub

    <Fact>
    Public Sub DropOnAnEmptySlotCountsTheNewImage()
        WithProduct("CAP-200", Sub(root)
                                   ' The counter text switches between "images" for 0 and "image"
                                   ' for 1.
                                   Assert.Equal("0 images in use", root.lblImgCounter.Text)
                                   root.piGallery.Drop(DroppedFile())
                                   Assert.Equal("1 image in use", root.lblImgCounter.Text)
                                   ' Recycling the slot takes its image out of use, so the count
                                   ' drops back to 0.
                                   ProductImageRecycler.Recycle(root.piGallery)
                                   Assert.Equal("0 images in use", root.lblImgCounter.Text)
                               End Sub)
    End Sub

    <Fact>
    Public Sub NoDropIsTakenInCompanyPreviewOrWhenTheCopyFails()
        WithProduct("MUG-300", Sub(root)
                                   Dim products = Path.Combine(StubServer.Instance.DataDir, "products.json")
                                   ' The products file is read before any drop, so the final check
                                   ' can show that neither drop changed it.
                                   Dim before = File.ReadAllText(products)
                                   ' A drop made while the company view is selected is not taken.
                                   ' The main view is selected again before the next drop.
                                   root.rbViewCompany.Checked = True
                                   root.piGallery.Drop(DroppedFile())
                                   root.rbViewMain.Checked = True

                                   ' Without a destination folder CopyFile reports the error; nothing is recorded.
                                   frmOptions.SetValue("DestinationPath", "")
                                   ' With DestinationPath empty, the drop shows exactly one
                                   ' message box.
                                   Assert.Equal(1, MessageBoxes.CloseWhile(Sub() root.piGallery.Drop(DroppedFile())))
                                   Assert.Equal(before, File.ReadAllText(products))
                                   ' The slot stays empty: its FileName is "".
                                   Assert.Equal("", root.piGallery.FileName)
                               End Sub)
    End Sub
End Class
