Partial Class frmEditImage

    ''' <summary>
    ''' Shows the original image at width x height with the form's rotation, adjustments, square
    ''' padding, crop and watermark applied.
    ''' </summary>
    Private Sub ShowImage(ByVal width As Integer, ByVal height As Integer)

        If (Me.imgOriginal Is Nothing) Then Return

        Dim img As Bitmap
        Try
            ' Large sizes (up to 5000x5000 at 4 bytes a pixel) can fail to allocate. The preview
            ' then keeps its last image.
            img = New Bitmap(width, height, Imaging.PixelFormat.Format32bppArgb)
        Catch
            MessageBox.Show("The selected size is too large, please decrease it.", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return
        End Try

        ' Brightness (100 neutral) shifts every channel by up to half the range, contrast (100
        ' neutral) stretches it about the middle grey, and colour temperature (100 neutral) warms
        ' above 100 (more red, less blue) and cools below it.
        Dim brightness As Single = (Me.trbBrightness.Value - 100) / 200.0F
        Dim contrast As Single = Me.trbContrast.Value / 100.0F
        Dim warmth As Single = (Me.nudColorTemp.Value - 100) / 400.0F
        Dim matrix As New Imaging.ColorMatrix()
        matrix.Matrix00 = contrast * (1 + warmth)
        matrix.Matrix11 = contrast
        matrix.Matrix22 = contrast * (1 - warmth)
        matrix.Matrix40 = 0.5F * (1 - contrast) + brightness
        matrix.Matrix41 = matrix.Matrix40
        matrix.Matrix42 = matrix.Matrix40

        Using g As Graphics = Graphics.FromImage(img), attributes As New Imaging.ImageAttributes()
            g.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
            attributes.SetColorMatrix(matrix)
            attributes.SetWrapMode(Drawing2D.WrapMode.TileFlipXY)
            g.DrawImage(Me.imgOriginal, New Rectangle(0, 0, width, height), 0, 0, Me.imgOriginal.Width, Me.imgOriginal.Height, GraphicsUnit.Pixel, attributes)
        End Using

        ' The rotate indexes are 0 none, 1 90°, 2 180°, 3 270° and 4 the custom angle.
        Select Case Me.cmbRotate.SelectedIndex
            Case 1 : img.RotateFlip(RotateFlipType.Rotate90FlipNone)
            Case 2 : img.RotateFlip(RotateFlipType.Rotate180FlipNone)
            Case 3 : img.RotateFlip(RotateFlipType.Rotate270FlipNone)
            Case 4 : img = Rotate(img, CSng(Me.nudCustomRotate.Value))
        End Select

        ' The shorter side is padded on both ends, transparent or white.
        If Me.cbMakeSquare.Checked AndAlso img.Width <> img.Height Then
            Dim side As Integer = Math.Max(img.Width, img.Height)
            img = Redraw(img, New Size(side, side), New Point((side - img.Width) \ 2, (side - img.Height) \ 2), If(Me.cbMakeSquareWhite.Checked, Color.White, Color.Transparent))
        End If

        ' The selection is in the coordinates of the uncropped preview.
        Dim cropped As Rectangle = Rectangle.Intersect(Me.cropSelection, New Rectangle(Point.Empty, img.Size))
        If Me.isCropped AndAlso cropped.Width > 0 AndAlso cropped.Height > 0 Then
            img = Redraw(img, cropped.Size, New Point(-cropped.X, -cropped.Y), Color.Transparent)
        Else
            cropped = Rectangle.Empty
        End If

        Using mark As Bitmap = Me.GetMark()
            If mark IsNot Nothing Then
                Me.markSize = mark.Size

                ' A mark at a preset stays there when the image or the mark changes size; a
                ' dragged or remembered custom position is kept.
                If Me.isPerfectlyPositioned AndAlso Not Me.cbCustomPos.Checked AndAlso Me.cmbPosition.SelectedIndex >= 0 Then
                    Me.PlaceMark(img.Size)
                    cropped = Rectangle.Empty
                End If

                If Me.isMarking OrElse Me.isMarked Then
                    Using g As Graphics = Graphics.FromImage(img), attributes As New Imaging.ImageAttributes()
                        Dim opacity As New Imaging.ColorMatrix()
                        opacity.Matrix33 = CSng(Me.nudOpacity.Value) / 100.0F
                        attributes.SetColorMatrix(opacity)
                        g.DrawImage(mark, New Rectangle(Me.markLocation.X - cropped.X, Me.markLocation.Y - cropped.Y, mark.Width, mark.Height), 0, 0, mark.Width, mark.Height, GraphicsUnit.Pixel, attributes)
                    End Using
                End If
            End If
        End Using

        ' On the Save tab the preview is encoded with the chosen format and quality, so the size
        ' label tells the real output and the compression loss shows.
        If Not Me.isSaving AndAlso Me.ribbonSavingTab.IsSelected Then
            Using encoded As New IO.MemoryStream
                If CStr(Me.cmbChangeFormat.SelectedItem) = "JPG" Then
                    Dim enc As New Imaging.EncoderParameters(1)
                    enc.Param(0) = New Imaging.EncoderParameter(Imaging.Encoder.Quality, CInt(Me.trbQuality.Value))
                    img.Save(encoded, GetEncoderInfo("image/jpeg"), enc)
                Else
                    ' The format indexes are 0 JPG, 1 GIF, 2 PNG and 3 BMP.
                    img.Save(encoded, {Imaging.ImageFormat.Jpeg, Imaging.ImageFormat.Gif, Imaging.ImageFormat.Png, Imaging.ImageFormat.Bmp}(Math.Max(0, Me.cmbChangeFormat.SelectedIndex)))
                End If
                Me.lblEstimated.Text = "Estimated file size: " & frmRoot.GetFileSize(encoded.Length, True)
                img.Dispose()
                ' A copy of the decoded image, which Mono's picture box draws (a JPEG read from a
                ' stream it leaves blank).
                encoded.Position = 0
                Using decoded As Image = Image.FromStream(encoded)
                    img = New Bitmap(decoded)
                End Using
            End Using
        End If

        ' The old preview is released only once the box shows the new one.
        Dim previous As Image = Me.pbImage.Image
        Me.pbImage.Image = img
        If previous IsNot Nothing Then previous.Dispose()

        Me.btnSave.Enabled = True

    End Sub

    ''' <summary>
    ''' The watermark at nudScale per cent: the mark image, or tbMarkText in fontSelector's font and
    ''' colour with a halo of glowSelector's colour when cbMarkGlow is checked. Nothing when the
    ''' chosen kind has no image or text.
    ''' </summary>
    Private Function GetMark() As Bitmap
        Dim scale As Single = CSng(Me.nudScale.Value) / 100.0F

        If Me.rbMarkImage.Checked Then
            If Me.imgMarkImageCache Is Nothing Then Return Nothing
            Dim size As New Size(Math.Max(1, CInt(Me.imgMarkImageCache.Width * scale)), Math.Max(1, CInt(Me.imgMarkImageCache.Height * scale)))
            Dim res As New Bitmap(size.Width, size.Height, Imaging.PixelFormat.Format32bppArgb)
            Using g As Graphics = Graphics.FromImage(res)
                g.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
                g.DrawImage(Me.imgMarkImageCache, New Rectangle(Point.Empty, size))
            End Using
            Return res
        End If

        Dim text As String = Me.tbMarkText.Text
        If String.IsNullOrEmpty(text) Then Return Nothing

        Dim baseFont As Font = If(Me.fontSelector.Font, Me.Font)
        Using font As New Font(baseFont.FontFamily, baseFont.Size * scale, baseFont.Style, baseFont.Unit)
            ' The halo is about a tenth of the font's height wide.
            Dim glow As Integer = If(Me.cbMarkGlow.Checked, Math.Max(1, font.Height \ 10), 0)
            Dim size As Size
            Using probe As New Bitmap(1, 1), g As Graphics = Graphics.FromImage(probe)
                size = Size.Ceiling(g.MeasureString(text, font))
            End Using

            Dim res As New Bitmap(size.Width + 2 * glow, size.Height + 2 * glow, Imaging.PixelFormat.Format32bppArgb)
            Using g As Graphics = Graphics.FromImage(res)
                g.TextRenderingHint = Drawing.Text.TextRenderingHint.AntiAlias
                ' The dialogs' colours are drawn opaque; nudOpacity sets how much shows.
                If glow > 0 Then
                    Using brush As New SolidBrush(Color.FromArgb(255, Me.glowSelector.Color))
                        For Each offset As Point In {New Point(-1, -1), New Point(0, -1), New Point(1, -1), New Point(-1, 0), New Point(1, 0), New Point(-1, 1), New Point(0, 1), New Point(1, 1)}
                            g.DrawString(text, font, brush, glow + offset.X * glow, glow + offset.Y * glow)
                        Next
                    End Using
                End If
                Using brush As New SolidBrush(Color.FromArgb(255, Me.fontSelector.Color))
                    g.DrawString(text, font, brush, glow, glow)
                End Using
            End Using
            Return res
        End Using
    End Function

    ''' <summary>
    ''' Puts the mark at cmbPosition's preset in an image of the given size, flush with its edges:
    ''' the indexes run row by row, top left (0) to bottom right (8).
    ''' </summary>
    Private Sub PlaceMark(ByVal area As Size)
        Dim column As Integer = Me.cmbPosition.SelectedIndex Mod 3
        Dim row As Integer = Me.cmbPosition.SelectedIndex \ 3
        Me.markLocation = New Point(CInt((area.Width - Me.markSize.Width) * column / 2), CInt((area.Height - Me.markSize.Height) * row / 2))
    End Sub

    ''' <summary>
    ''' The image turned by angle degrees (clockwise) on a canvas that holds all of it, with
    ''' transparent corners. The source is disposed.
    ''' </summary>
    Private Shared Function Rotate(ByVal img As Bitmap, ByVal angle As Single) As Bitmap
        Dim radians As Double = angle * Math.PI / 180
        Dim cos As Double = Math.Abs(Math.Cos(radians))
        Dim sin As Double = Math.Abs(Math.Sin(radians))
        Dim res As New Bitmap(Math.Max(1, CInt(img.Width * cos + img.Height * sin)), Math.Max(1, CInt(img.Width * sin + img.Height * cos)), Imaging.PixelFormat.Format32bppArgb)
        Using g As Graphics = Graphics.FromImage(res)
            g.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
            g.TranslateTransform(res.Width / 2.0F, res.Height / 2.0F)
            g.RotateTransform(angle)
            g.DrawImage(img, -img.Width / 2.0F, -img.Height / 2.0F, img.Width, img.Height)
        End Using
        img.Dispose()
        Return res
    End Function

    ''' <summary>
    ''' The image drawn at offset on a new canvas of the given size filled with background. The
    ''' source is disposed.
    ''' </summary>
    Private Shared Function Redraw(ByVal img As Bitmap, ByVal size As Size, ByVal offset As Point, ByVal background As Color) As Bitmap
        Dim res As New Bitmap(size.Width, size.Height, Imaging.PixelFormat.Format32bppArgb)
        Using g As Graphics = Graphics.FromImage(res)
            g.Clear(background)
            g.DrawImage(img, offset.X, offset.Y, img.Width, img.Height)
        End Using
        img.Dispose()
        Return res
    End Function

    ''' <summary>
    ''' The installed encoder for mimeType (e.g. "image/jpeg"), or Nothing.
    ''' </summary>
    Friend Shared Function GetEncoderInfo(ByVal mimeType As String) As Imaging.ImageCodecInfo
        For Each codec As Imaging.ImageCodecInfo In Imaging.ImageCodecInfo.GetImageEncoders()
            If codec.MimeType = mimeType Then Return codec
        Next
        Return Nothing
    End Function
End Class
