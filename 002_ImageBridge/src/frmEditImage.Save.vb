' Writes the edited picture to its destination and also lays out and sizes the preview. The Save
' handler first settles any pending crop or watermark through the ShowImage overloads, which
' redraw pbImage from imgOriginal. It then stores the watermark and quality preferences and picks
' an encoder from cmbChangeFormat. Next it writes a clone of pbImage.Image either to a
' product-image backend (web service, store API or SQL table) or to a numbered file in the browsed
' folder. Finally it reopens the result in the zoom view and closes. pnlImage_Layout keeps the
' redrawn picture centred whenever it is smaller than the panel.
Imports System.Drawing.Imaging
Imports System.IO

Partial Class frmEditImage
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Every redraw before the first save sees isSaving set, so the image written to disk is the
    ''' final rendered state. Any exception inside the outer Try is shown to the user and leaves the
    ''' form open.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click

        If (Me.isCropping = True) Then

            ' An empty or zero-sized selection is read as "no crop". The image is saved uncropped
            ' instead of being rejected.
            If (Me.cropSelection.Size.IsEmpty = True OrElse Me.cropSelection.Width <= 0 OrElse Me.cropSelection.Height <= 0) Then
                Me.isCropping = False
                Me.isCropped = False
                Me.isSaving = True
                Me.ShowImage()
            Else

                ' Returning here stops before any preference or file is written, so the user can
                ' adjust the selection and press Save again.
                If (Me.cropSelection.Width < Me.minimumCropLength OrElse Me.cropSelection.Height < Me.minimumCropLength) Then
                    MessageBox.Show("The selected crop region is too small.", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Return
                End If

                Me.isCropping = False
                Me.isCropped = True
                Me.isSaving = True
                Me.ShowImage()

            End If

        ElseIf Me.ribbonSavingTab.IsSelected Then
            ' The Save tab shows the encoded preview, so the image is drawn again without it.
            Me.isSaving = True
            Me.ShowImage()
        End If

        ' A watermark still being placed is committed, so the redraw that follows burns it into
        ' pbImage.Image.
        If (Me.isMarking = True) Then
            Me.isMarking = False
            Me.isMarked = True
            Me.ShowImage()
        End If

        Me.ShowImage()

        ' Save watermarking preferences

        If True Then
            Try

                ' size stays Size.Empty unless the custom resize entry (index 4) is chosen. Only
                ' then are the spinner values stored with the preferences.
                Dim size As Size = Size.Empty
                Dim replace As Boolean = rbSaveOverwriteAlways.Checked
                If (Me.cmbResizeImage.SelectedIndex = 4) Then
                    size = New Size(Convert.ToInt32(nudWidth.Value),
                                    Convert.ToInt32(nudHeight.Value))
                End If

                If Me.isMarked Then

                    Dim pos As String = String.Empty
                    Dim strCustomPos As String = String.Empty


                    ' x and Y are the watermark's centre in image pixels. The quadrant letters
                    ' below come from comparing that centre with the image midpoint.
                    Dim x As Integer = markLocation.X + CInt(markSize.Width / 2)
                    Dim Y As Integer = markLocation.Y + CInt(markSize.Height / 2)
                    Dim middleX As Integer = CInt(pbImage.Image.Width / 2)
                    Dim middleY As Integer = CInt(pbImage.Image.Height / 2)

                    Dim w As New Integer
                    Dim h As New Integer


                    ' The custom-position string stores the offset from the nearest edges.
                    ' Example: in an 800x600 image, an 80x60 mark at (700,500) has its centre at
                    ' (740,530), against a midpoint of (400,300). That gives "B" with
                    ' h=600-500-60=40, then "R" with w=800-700-80=20, so pos becomes "20;40;BR". A
                    ' centre exactly on a midline gives "C" with offset 0.
                    If cbCustomPos.Enabled = True AndAlso cbCustomPos.Checked = True Then

                        If (Y < middleY) Then
                            strCustomPos &= "T"

                            h = markLocation.Y
                        ElseIf (Y = middleY) Then
                            strCustomPos &= "C"

                            h = 0
                        Else
                            strCustomPos &= "B"

                            h = pbImage.Image.Height - markLocation.Y - Me.markSize.Height
                        End If

                        If (x < middleX) Then
                            strCustomPos &= "L"

                            w = markLocation.X
                        ElseIf (x = middleX) Then
                            strCustomPos &= "C"

                            w = 0
                        Else
                            strCustomPos &= "R"

                            w = pbImage.Image.Width - markLocation.X - Me.markSize.Width
                        End If

                    Else
                        ' Preset positions carry zero offsets and a trailing ";@" marker. Example:
                        ' index 4 produces "0;0;CC;@".
                        w = 0
                        h = 0

                        Select Case Me.cmbPosition.SelectedIndex
                            Case 0 : strCustomPos = "TL"
                            Case 1 : strCustomPos = "TC"
                            Case 2 : strCustomPos = "TR"
                            Case 3 : strCustomPos = "CL"
                            Case 4 : strCustomPos = "CC"
                            Case 5 : strCustomPos = "CR"
                            Case 6 : strCustomPos = "BL"
                            Case 7 : strCustomPos = "BC"
                            Case 8 : strCustomPos = "BR"
                        End Select

                        strCustomPos &= ";@"
                    End If


                    pos = w & ";" & h & ";" & strCustomPos

                    frmOptions.SetWatermakingPrefs(Me.rbMarkImage.Checked, Me.tbMarkImage.Text,
                                                   Me.tbMarkText.Text, pos,
                                                   Convert.ToInt32(Me.nudOpacity.Value),
                                                   Convert.ToInt32(Me.nudScale.Value), Me.cbMarkGlow.Checked,
                                                   Me.glowSelector.Color.ToArgb(), Me.fontSelector.Font,
                                                   Me.fontSelector.Color.ToArgb(), Me.trbQuality.Value, size,
                                                   replace)

                Else
                    'just save changed quality
                    frmOptions.SetWatermakingPrefsCore(Me.trbQuality.Value, size, replace)
                End If



            Catch
            End Try
        End If


        ' Set the format to save
        Dim imgChangeFormat As String = Me.imgExt

        ' The selected item replaces the default imgExt. It also becomes the file extension, so an
        ' item outside the four cases is encoded as JPEG while keeping its own extension.
        imgChangeFormat = CStr(Me.cmbChangeFormat.SelectedItem)
        imgChangeFormat = imgChangeFormat.ToLowerInvariant()

        Dim imgFormat As ImageFormat
        Select Case imgChangeFormat.ToUpperInvariant()
            Case "JPG"
                imgFormat = ImageFormat.Jpeg
            Case "GIF"
                imgFormat = ImageFormat.Gif
            Case "PNG"
                imgFormat = ImageFormat.Png
            Case "BMP"
                imgFormat = ImageFormat.Bmp
            Case Else
                imgFormat = ImageFormat.Jpeg
        End Select

        ' AppStarting shows a busy pointer that still lets the form respond. Both the success and
        ' failure paths reset it.
        Me.Cursor = Cursors.AppStarting

        Try

            Dim fromRoot As Boolean = False

            Select Case Me.source

                ' Product images are first written to a temp file so that each backend can read
                ' the encoded bytes back from disk.
                Case ImageZoomSource.BRS

                    ' Get the temp file name; use the format to save in
                    Dim strPath As String = ShipBridge.ExtensibilityCSharp.FileUtils.GenerateTempFileName()
                    ' Only the extension changes, so the temp name matches the chosen format.
                    ' Example: a generated ".tmp" name becomes ".png" when PNG is selected.
                    strPath = Path.ChangeExtension(strPath, imgChangeFormat)

                    ' Remember the size, because saving seems to modify the size
                    Dim size As Size = Me.pbImage.Image.Size

                    Dim imgFilename As String
                    ' Saving a clone leaves the displayed image untouched, and the Using disposes
                    ' the copy once the file is written.
                    Using img As Bitmap = DirectCast(Me.pbImage.Image.Clone(), Bitmap)

                        ' The original's DPI is copied onto the resized bitmap so the saved file
                        ' keeps it. Mono reads 0 from a file that states none, and refuses 0.
                        If Me.imgOriginal.HorizontalResolution > 0 AndAlso Me.imgOriginal.VerticalResolution > 0 Then img.SetResolution(Me.imgOriginal.HorizontalResolution, Me.imgOriginal.VerticalResolution)

                        ' Only JPEG uses the quality slider, passed as an Encoder.Quality
                        ' parameter through GetEncoderInfo. The other formats use default encoder
                        ' settings.
                        If (imgChangeFormat.ToUpperInvariant() = "JPG") Then

                            Dim enc As New EncoderParameters(1)
                            enc.Param(0) = New EncoderParameter(Encoder.Quality, CInt(Me.trbQuality.Value))
                            img.Save(strPath, GetEncoderInfo("image/jpeg"), enc)

                        Else

                            img.Save(strPath, imgFormat)

                        End If

                    End Using

                    ' Exactly one backend receives the image, chosen in this order: web service,
                    ' then store API, then the SQL table.
                    If frmOptions.GetUseWeb() Then

                        Using client As SCOrdersWebService.SCService = BRSHelper.GetWebService()

                            ' Update the image bytes in EvnoLia
                            Dim content As Byte() = IO.File.ReadAllBytes(strPath)
                            ' The stored file name can change after the upload, so it is fetched
                            ' again. If GetImageInfoDetails throws, GetImageDetails is tried
                            ' instead.
                            client.UpdateImageBytes(Me.imageId, content, SCOrdersWebService.FileType.Image)

                            ' Try to get the updated filename
                            Try : strPath = client.GetImageInfoDetails(Me.imageId).FileName
                            Catch : strPath = client.GetImageDetails(Me.imageId).FileName
                            End Try

                        End Using

                    ElseIf frmOptions.GetUseMagento() Then

                        Dim sessionId As String = Magento.Session
                        Dim content = IO.File.ReadAllBytes(strPath)

                        ' Get the new product image
                        Dim data As ShipBridge.Magento.ProductImageFile.Data = Nothing
                        Dim root As String = "/media/catalog/product"
                        ' The store identifies an image by its path below the catalog root.
                        ' Example: ".../media/catalog/product/a/b/x.jpg" yields "/a/b/x.jpg".
                        Dim imageUrl As String = urlOriginal.Substring(urlOriginal.IndexOf(root) + root.Length)
                        Dim image As ShipBridge.Magento.ProductImageFile = Nothing

                        Dim img As ShipBridge.Magento.ProductImage
                        ' The existing image's label, types and position are read before removal,
                        ' so the replacement keeps the same slot settings.
                        img = ShipBridge.Magento.ProductImage.Info(Magento.Url, sessionId, productId, imageUrl)

                        data.content = Convert.ToBase64String(content)
                        ' The MIME type follows imgChangeFormat, the format the bytes were saved
                        ' in. Formats other than JPG, GIF and PNG leave mime unset.
                        Select Case imgChangeFormat.ToUpperInvariant()
                            Case "JPG"
                                data.mime = "image/jpeg"
                            Case "GIF"
                                data.mime = "image/gif"
                            Case "PNG"
                                data.mime = "image/png"
                        End Select

                        image = New ShipBridge.Magento.ProductImageFile
                        image.file = data
                        image.label = img.label
                        image.exclude = "disabled"
                        ' types is read by late-bound property access, and the result is cast to a
                        ' String array.
                        image.types = DirectCast(img.GetType().InvokeMember("types", System.Reflection.BindingFlags.GetProperty, Nothing, img, Nothing), String())
                        image.position = img.position

                        ' Remove the current product image
                        Dim removed As Boolean = ShipBridge.Magento.ProductImage.Remove(Magento.Url, sessionId, productId, imageUrl)

                        ' Create the new product image
                        Dim label As String = ShipBridge.Magento.ProductImage.Create(Magento.Url, sessionId, productId,
                                                                                     image)
                        ' The new image is shown by its store address, as its slot shows it.
                        strPath = ShipBridge.Magento.ProductImage.Info(Magento.Url, sessionId, productId, label).url

                    Else
                        ' Copy image to all pictures - magento copy
                        strPath = frmRoot.CopyFile(strPath, "")
                        ' Only the bare file name is stored, since the copied file sits in the
                        ' shared pictures location returned by CopyFile.
                        strPath = Path.GetFileName(strPath)

                        Dim connection As SqlClient.SqlConnection = frmRoot.EnsureConnection()
                        Try
                            ' The three updates run one after another on the same connection.
                            ' Width and height come from the size captured before the file was
                            ' written.
                            Dim cmd As New SqlClient.SqlCommand("UPDATE bvc_ProductImage SET [FileName]=@FileName WHERE ImageID=" & imageId, connection)
                            cmd.Parameters.AddWithValue("@FileName", strPath)
                            cmd.ExecuteNonQuery()

                            cmd = New SqlClient.SqlCommand("UPDATE bvc_ProductImage SET [Width]='" & size.Width & "' WHERE ImageID=" & imageId, connection)
                            cmd.ExecuteNonQuery()
                            cmd = New SqlClient.SqlCommand("UPDATE bvc_ProductImage SET [Height]='" & size.Height & "' WHERE ImageID=" & imageId, connection)
                            cmd.ExecuteNonQuery()
                        Catch ex As Exception
                            ' The connection is closed on failure and the exception is rethrown.
                            ' The outer Catch then shows it and keeps the form open.
                            connection.Close()
                            Throw ex
                        End Try

                    End If

                    ' The web service and Magento are shown by URL; SQL Server by local file
                    ' name.
                    If frmOptions.GetUseWeb() OrElse frmOptions.GetUseMagento() Then imgFilename = frmRoot.GetUrl(strPath, productId) Else imgFilename = frmRoot.GetFileName(strPath, productId)
                    ' The editor is hidden before the zoom view is shown, so the two windows do
                    ' not overlap.
                    Me.Visible = False
                    ' The saved image may keep its address: its slot's tile and the zoom are read anew.
                    IconListManager.RemoveFileIcon(imgFilename)
                    frmRoot.Instance.strImageZoomUri = Nothing
                    frmRoot.Instance.ShowImageZoom(imgFilename, ImageZoomSource.BRS, imageId, False, SCOrdersWebService.FileType.Image)

                Case ImageZoomSource.Ftp, ImageZoomSource.LocalFolder, ImageZoomSource.Web

                    ' The explorer list's Tag holds the folder being browsed. When it is empty,
                    ' the configured source path is used instead.
                    Dim dir As String = CStr(frmRoot.Instance.lvExpl.lvExpl.Tag)
                    Dim filename As String = String.Empty
                    Dim savePath As String = String.Empty

                    ' If no directory is specified, default to Options -> Path
                    If String.IsNullOrEmpty(dir) Then dir = frmOptions.GetSourcePath()

                    ' The original is overwritten only for a local-folder image (the only source
                    ' offered the overwrite choice) with one of its options checked. Otherwise the
                    ' first free numbered name in dir is used.
                    If Me.source = ImageZoomSource.LocalFolder AndAlso (rbSaveOverwrite.Checked = True OrElse rbSaveOverwriteAlways.Checked = True) Then
                        savePath = Me.urlOriginal
                    Else
                        ' A trailing " (n)" is stripped first, so repeated saves do not stack
                        ' suffixes. Example: "photo (2)" with PNG becomes "photo", then
                        ' "photo.png", "photo (1).png", … are tried until one does not exist. This
                        ' changes the imgFilename field itself.
                        If (Me.imgFilename.EndsWith(")") AndAlso Me.imgFilename.Contains("(")) Then
                            Dim start As Integer = Me.imgFilename.LastIndexOf("(")
                            Me.imgFilename = Me.imgFilename.Substring(0, start)
                            Me.imgFilename = Me.imgFilename.Trim()
                        End If

                        Dim index As Integer = 0
                        Do
                            If (index = 0) Then
                                filename = String.Format("{0}.{1}", Me.imgFilename, imgChangeFormat)
                            Else
                                filename = String.Format("{0} ({1}).{2}", Me.imgFilename, index, imgChangeFormat)
                            End If
                            savePath = Path.Combine(dir, filename)
                            If (File.Exists(savePath) = False) Then Exit Do
                            index += 1
                        Loop While index <= Integer.MaxValue
                    End If


                    ' This mirrors the backend branch: a clone keeps the original's resolution
                    ' when it has one, and only JPEG uses the quality setting.
                    Using img As Bitmap = DirectCast(Me.pbImage.Image.Clone(), Bitmap)

                        If Me.imgOriginal.HorizontalResolution > 0 AndAlso Me.imgOriginal.VerticalResolution > 0 Then img.SetResolution(Me.imgOriginal.HorizontalResolution, Me.imgOriginal.VerticalResolution)

                        If (imgChangeFormat.ToUpperInvariant() = "JPG") Then

                            Dim enc As New EncoderParameters(1)
                            enc.Param(0) = New EncoderParameter(Encoder.Quality, CInt(Me.trbQuality.Value))
                            img.Save(savePath, GetEncoderInfo("image/jpeg"), enc)

                        Else

                            img.Save(savePath, imgFormat)

                        End If

                    End Using


                    ' The saved file is shown as a local file whatever the source was; an overwritten
                    ' one keeps its path, so its tile and the zoom are read anew.
                    IconListManager.RemoveFileIcon(savePath)
                    frmRoot.Instance.strImageZoomUri = Nothing
                    frmRoot.Instance.ShowImageZoom(savePath, ImageZoomSource.LocalFolder, -1, False, SCOrdersWebService.FileType.Image)

            End Select

            ' Reached only after a successful save.
            Me.Visible = False

            ' The main window's product details are refreshed only if they show the same product
            ' whose image was replaced.
            If Me.source = ImageZoomSource.BRS Then
                ' Refresh product details
                If frmRoot.Instance.ProductID = productId Then
                    frmRoot.Instance.RefreshProductDetails()
                End If
            End If

            Me.Cursor = Cursors.Default

            Me.Close()

        Catch ex As Exception

            ' Clearing isSaving lets the next redraw show the editing view again while the form
            ' stays open for another try.
            Me.isSaving = False

            Me.Cursor = Cursors.Default
            MessageBox.Show("Could not save the new image: " & ex.Message, "Imagebridge", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

        End Try

    End Sub

    ''' <summary>
    ''' Centres pbImage inside pnlImage while it is not docked. Example: an 800-pixel-wide panel
    ''' with a 600-pixel-wide picture gives X=(800-600)/2=100. When only one side is smaller, the
    ''' other coordinate keeps its current value. When neither side is smaller, the picture is
    ''' pinned at the top-left so that scrolling starts at its origin.
    ''' </summary>
    Private Sub pnlImage_Layout(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LayoutEventArgs) Handles pnlImage.Layout

        If (Me.pbImage.Dock = DockStyle.None) Then
            If (Me.pbImage.Width < Me.pnlImage.ClientSize.Width OrElse Me.pbImage.Height < Me.pnlImage.ClientSize.Height) Then

                Dim ptPicLocation As Point = Me.pbImage.Location

                If (Me.pbImage.Width < Me.pnlImage.ClientSize.Width) Then
                    ptPicLocation.X = Me.pnlImage.ClientSize.Width - Me.pbImage.Width
                    ptPicLocation.X = CInt(ptPicLocation.X / 2)
                End If

                If (Me.pbImage.Height < Me.pnlImage.ClientSize.Height) Then
                    ptPicLocation.Y = Me.pnlImage.ClientSize.Height - Me.pbImage.Height
                    ptPicLocation.Y = CInt(ptPicLocation.Y / 2)
                End If

                Me.pbImage.Location = ptPicLocation

            Else
                Me.pbImage.Location = Point.Empty
            End If
        End If

    End Sub

    ''' <summary>
    ''' Turns the resize choice into target pixel dimensions and hands them to the ShowImage(width,
    ''' height) overload. It does nothing until an original image is loaded.
    ''' </summary>
    Private Sub ShowImage()

        If (Me.imgOriginal Is Nothing) Then Return

        Dim width As Single = Me.imgOriginal.Width
        Dim height As Single = Me.imgOriginal.Height

        ' The custom-size controls are enabled only for the Custom entry, so the preset scales are
        ' never overridden by spinner values.
        Me.cbRetainAspect.Enabled = (Me.cmbResizeImage.SelectedIndex = 4)
        Me.nudWidth.Enabled = Me.cbRetainAspect.Enabled
        Me.nudHeight.Enabled = Me.cbRetainAspect.Enabled
        Me.btnResizeReset.Enabled = Me.cbRetainAspect.Enabled

        Select Case Me.cmbResizeImage.SelectedIndex
            Case 0 ' 100%
                ' Nothing required

            Case 1 ' 50%
                width *= 0.5F
                height *= 0.5F

            Case 2 ' 200%
                width *= 2.0F
                height *= 2.0F

            Case 3 ' 75%
                width *= 0.75F
                height *= 0.75F

            Case 4 ' Custom
                width = Convert.ToSingle(Me.nudWidth.Value)
                height = Convert.ToSingle(Me.nudHeight.Value)

        End Select

        ' CInt rounds to the nearest integer, with halves going to the even value. Example: 75% of
        ' a 1001x750 image is 750.75x562.5, which is passed as 751x562.
        Me.ShowImage(CInt(width), CInt(height))

    End Sub


End Class
