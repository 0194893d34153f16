''' <summary>
''' One product image slot (gallery, main description, thumbnail, base or small image, a
''' supplement or an "other" image): shows the image, takes dropped images and can be dragged
''' (as format GetType(ProductImage).FullName).
''' </summary>
''' <remarks>
''' The *Box flags name the slot's role; IsDefault, IsMainDescriptionImage, IsSupplementImage,
''' SupplementImageOrder, IsBaseImage, IsSmallImage and IsThumbnail are the roles of the image it
''' shows (an empty slot takes those of its role, ready for a dropped image).
''' </remarks>
Public Class ProductImage
    Inherits UserControl

    ''' <summary>
    ''' A Magento image's own address (Magento images have no ImageID).
    ''' </summary>
    Private magentoUrl As String
    Private isMissing As Boolean
    Private _hovered As Boolean
    Private _imageSource As Image
    ''' <summary>
    ''' Where a left button went down; Empty once the drag started or the button came up.
    ''' </summary>
    Private dragBox As Rectangle

    Public Sub New()
        DoubleBuffered = True
        ResizeRedraw = True
        Size = New Size(76, 76)
        ImageID = -1
        SupplementBoxOrder = -1
    End Sub

    Public Sub New(ByVal img As SCOrdersWebService.ProductImageInfo)
        Me.New()
        ResetStateInfo(Nothing, img, False)
    End Sub

    Public Sub New(ByVal img As SCOrdersWebService.ProductImage)
        Me.New()
        ResetState(Nothing, img, False)
    End Sub

    Public Sub New(ByVal row As DataRow)
        Me.New()
        ResetState(row, Nothing, False)
    End Sub

#Region " Properties "

    ''' <summary>
    ''' The text under the image: its size in pixels.
    ''' </summary>
    Public Property Caption As String
    Public Property CompanyImages As Object
    ''' <summary>
    ''' The slot's title, e.g. "Gallery Photo".
    ''' </summary>
    Public Property Description As String
    Public Property Dimensions As Size
    Public Property Dpi As SizeF
    Public Property FileName As String
    Public Property FileType As SCOrdersWebService.FileType
    Public Property ImageID As Integer
    Public Property IncludeInListing As Boolean
    Public Property IsBaseImage As Boolean
    Public Property IsBaseImageBox As Boolean
    Public Property IsDefault As Boolean
    Public Property IsDefaultBox As Boolean
    ''' <summary>
    ''' The image is both the default (gallery) and the main description image.
    ''' </summary>
    Public Property IsDualDefaultMain As Boolean
    Public Property IsMainDescriptionBox As Boolean
    Public Property IsMainDescriptionImage As Boolean
    Public Property IsSmallImage As Boolean
    Public Property IsSmallImageBox As Boolean
    Public Property IsSupplementBox As Boolean
    Public Property IsSupplementImage As Boolean
    Public Property IsThumbnail As Boolean
    Public Property IsThumbnailBox As Boolean
    Public Property OriginalFilename As String
    Public Property OriginalImageFileName As String
    Public Property OriginalImageID As Integer
    Public Property ProductID As String
    ''' <summary>
    ''' Set before UpdateDatabase to take the image off its product.
    ''' </summary>
    Public Property Removed As Boolean
    ''' <summary>
    ''' Shows the image without title, size and indicator, and takes no drops ("other" images).
    ''' </summary>
    Public Property ShowImageOnly As Boolean
    Public Property SupplementBoxOrder As Integer
    Public Property SupplementImageOrder As Integer

    ''' <summary>
    ''' Whether the image meets the size rule of the slot's role; Nothing without a rule or image.
    ''' </summary>
    Friend Property MeetsSizeRule As Boolean?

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
    ''' The thumbnail shown.
    ''' </summary>
    Public Property ImageSource As Image
        Get
            Return _imageSource
        End Get
        Set(ByVal value As Image)
            _imageSource = value
            Invalidate()
        End Set
    End Property

    ''' <summary>
    ''' The image's address on the web image root.
    ''' </summary>
    Public ReadOnly Property FullFileName() As String
        Get
            If Not String.IsNullOrEmpty(magentoUrl) Then Return magentoUrl
            If String.IsNullOrEmpty(FileName) Then Return ""
            Return frmRoot.GetUrl(FileName, ProductID)
        End Get
    End Property

#End Region

#Region " State "

    Public Sub ResetState(ByVal row As DataRow, ByVal img As SCOrdersWebService.ProductImage, ByVal isDualRole As Boolean)
        Reset(row, img, isDualRole)
    End Sub

    Public Sub ResetStateInfo(ByVal row As DataRow, ByVal img As SCOrdersWebService.ProductImageInfo, ByVal isDualRole As Boolean)
        Reset(row, img, isDualRole)
    End Sub

    ''' <summary>
    ''' Shows the row's image, else the web-service image (ProductImage or ProductImageInfo, which
    ''' Fill reads alike), else an empty slot.
    ''' </summary>
    Private Sub Reset(ByVal row As DataRow, ByVal img As Object, ByVal isDualRole As Boolean)
        Clear()
        If row IsNot Nothing Then
            Fill(row)
        ElseIf img IsNot Nothing Then
            Fill(img)
        End If
        IsDualDefaultMain = isDualRole
        LoadImage()
    End Sub

    Public Sub ResetStateMagento(ByVal row As DataRow, ByVal img As ShipBridge.Magento.ProductImage, ByVal product As ShipBridge.Magento.Product, ByVal isDualRole As Boolean)
        Clear()
        If img IsNot Nothing Then
            ' A Magento image is known by its file path under the catalogue and its types.
            ProductID = If(product IsNot Nothing, product.product_id, frmRoot.Instance.ProductID)
            FileName = img.file
            OriginalFilename = IO.Path.GetFileName(img.file)
            magentoUrl = img.url
            Dim types As String() = If(img.types, New String() {})
            IsBaseImage = types.Contains("image")
            IsSmallImage = types.Contains("small_image")
            IsThumbnail = types.Contains("thumbnail")
            IsSupplementImage = Not (IsBaseImage OrElse IsSmallImage OrElse IsThumbnail)
            SupplementImageOrder = CInt(Val(img.position))
        End If
        IsDualDefaultMain = isDualRole
        LoadImage()
    End Sub

    Public Sub ResetStateInfoMagento(ByVal row As DataRow, ByVal img As ShipBridge.Magento.ProductImage, ByVal product As ShipBridge.Magento.Product, ByVal isDualRole As Boolean)
        ResetStateMagento(row, img, product, isDualRole)
    End Sub

    ''' <summary>
    ''' Empty: no image, the image roles of the slot's role.
    ''' </summary>
    Private Sub Clear()
        ImageID = -1
        ProductID = Nothing
        FileName = ""
        OriginalFilename = Nothing
        magentoUrl = Nothing
        FileType = SCOrdersWebService.FileType.Image
        Removed = False
        TakeRole()
    End Sub

    ''' <summary>
    ''' From a web-service image (ProductImage and ProductImageInfo have the same members).
    ''' </summary>
    Private Sub Fill(ByVal img As Object)
        ImageID = img.ImageID
        ProductID = img.ProductID
        FileName = img.FileName
        OriginalFilename = img.OriginalFileName
        FileType = img.FileType
        IsDefault = img.IsDefault
        IsMainDescriptionImage = img.IsMainDescriptionImage
        IsSupplementImage = img.IsSupplementImage
        SupplementImageOrder = img.SupplementImageOrder
    End Sub

    ''' <summary>
    ''' From a bvc_ProductImage row (null flags count as False).
    ''' </summary>
    Private Sub Fill(ByVal row As DataRow)
        ImageID = CInt(row("ImageID"))
        ProductID = frmRoot.GetString(row("ProductID"))
        FileName = frmRoot.GetString(row("FileName"))
        OriginalFilename = frmRoot.GetString(row("OriginalFileName"))
        If FileName.ToUpperInvariant().EndsWith(".PDF") Then FileType = SCOrdersWebService.FileType.PDF
        IsDefault = Not IsDBNull(row("IsDefault")) AndAlso CBool(row("IsDefault"))
        IsMainDescriptionImage = Not IsDBNull(row("IsMainDescriptionImage")) AndAlso CBool(row("IsMainDescriptionImage"))
        IsSupplementImage = Not IsDBNull(row("IsSupplementImage")) AndAlso CBool(row("IsSupplementImage"))
        SupplementImageOrder = CInt(Val(frmRoot.GetString(row("SupplementImageOrder"))))
    End Sub

    Private Sub TakeRole()
        IsDefault = IsDefaultBox
        IsMainDescriptionImage = IsMainDescriptionBox
        IsSupplementImage = IsSupplementBox
        SupplementImageOrder = If(IsSupplementBox, SupplementBoxOrder, 0)
        IsBaseImage = IsBaseImageBox
        IsSmallImage = IsSmallImageBox
        IsThumbnail = IsThumbnailBox
    End Sub

    ''' <summary>
    ''' The image stops filling the slot's role and keeps its others.
    ''' </summary>
    Private Sub DropRole()
        If IsDefaultBox Then IsDefault = False
        If IsMainDescriptionBox Then IsMainDescriptionImage = False
        If IsSupplementBox Then IsSupplementImage = False : SupplementImageOrder = 0
    End Sub

    ''' <summary>
    ''' Where the image is read from: its address with the web service or Magento, else its copy in
    ''' the destination folder.
    ''' </summary>
    Private Function ImagePath() As String
        If frmOptions.GetUseWeb() OrElse frmOptions.GetUseMagento() Then Return FullFileName
        Return frmRoot.GetFileName(FileName, ProductID)
    End Function

    ''' <summary>
    ''' Shows the image's thumbnail (the web service makes it), its size and the size indicator.
    ''' </summary>
    Private Sub LoadImage()
        isMissing = False
        Dimensions = Size.Empty
        Dpi = SizeF.Empty
        If String.IsNullOrEmpty(FileName) Then
            ImageSource = If(ShowImageOnly, IconListManager.GetNoImage(), IconListManager.GetDropHereImage())
        Else
            Dim path As String = ImagePath()
            ImageSource = IconListManager.GetFileIcon(path, False, isMissing, Nothing, frmOptions.GetUseWeb(), FileName, ProductID)
            Dimensions = IconListManager.GetOriginalImageDimensions(path)
            Dpi = IconListManager.GetOriginalImageDPI(path)
        End If
        Caption = If(Dimensions.IsEmpty, "", String.Format("{0} x {1}", Dimensions.Width, Dimensions.Height))
        UpdateIndicatorIfNecessary()
    End Sub

    ''' <summary>
    ''' The size rule of the slot's role (gallery, main description or supplement); a disabled
    ''' rule for other slots.
    ''' </summary>
    Private Function GetSizeRule() As SizeRule
        If IsDefaultBox Then Return frmImageSizeReq.GetGalleryImageSizeReq()
        If IsMainDescriptionBox Then Return frmImageSizeReq.GetMainImageSizeReq()
        If IsSupplementBox Then Return frmImageSizeReq.GetSupplementSizeReq()
        Return New SizeRule
    End Function

    ''' <summary>
    ''' Shows again whether the image meets its size rule (after the rules changed).
    ''' </summary>
    Public Sub UpdateIndicatorIfNecessary()
        Dim rule As SizeRule = GetSizeRule()
        If rule.Enabled AndAlso Not Dimensions.IsEmpty Then
            MeetsSizeRule = rule.Complies(Dimensions)
        Else
            MeetsSizeRule = Nothing
        End If
        Invalidate()
    End Sub

#End Region

#Region " Back end "

    ''' <summary>
    ''' Records the image for its product through the active back end: a new image (isNew, its file
    ''' sent along where the back end keeps files; then shown), a change of its file name and roles,
    ''' or with Removed its removal. isImage tells an image from a PDF.
    ''' </summary>
    Public Sub UpdateDatabase(ByVal isImage As Boolean, ByVal isNew As Boolean)
        FileType = If(isImage, SCOrdersWebService.FileType.Image, SCOrdersWebService.FileType.PDF)
        If frmOptions.GetUseWeb() Then
            Using ws As SCOrdersWebService.SCService = BRSHelper.GetWebService()
                If Removed Then
                    ws.RemoveProductImage(ImageID)
                    Return
                End If
                Dim info As New SCOrdersWebService.ProductImageInfo With {.ImageID = If(isNew, -1, ImageID), .ProductID = ProductID,
                    .FileName = FileName, .OriginalFileName = OriginalFilename, .FileType = FileType, .IsDefault = IsDefault,
                    .IsMainDescriptionImage = IsMainDescriptionImage, .IsSupplementImage = IsSupplementImage, .SupplementImageOrder = SupplementImageOrder}
                ImageID = ws.SaveProductImage(info)
                If isNew Then
                    ws.UpdateImageBytes(ImageID, IO.File.ReadAllBytes(frmRoot.GetFileName(FileName, ProductID)), FileType)
                    ' The service names the file after its format.
                    FileName = ws.GetImageInfoDetails(ImageID).FileName
                End If
            End Using
        ElseIf frmOptions.GetUseMagento() Then
            ' Magento moves the types of a new image off the product's other images itself.
            If Removed Then
                ShipBridge.Magento.ProductImage.Remove(Magento.Url, Magento.Session, ProductID, FileName)
            ElseIf isNew Then
                Dim data As ShipBridge.Magento.ProductImageFile.Data
                data.content = Convert.ToBase64String(IO.File.ReadAllBytes(frmRoot.GetFileName(FileName, ProductID)))
                data.mime = If(isImage, "image/" & IO.Path.GetExtension(FileName).TrimStart("."c).ToLowerInvariant().Replace("jpg", "jpeg"), "application/pdf")
                Dim types As New List(Of String)
                If IsBaseImage Then types.Add("image")
                If IsSmallImage Then types.Add("small_image")
                If IsThumbnail Then types.Add("thumbnail")
                Dim file As New ShipBridge.Magento.ProductImageFile With {.file = data, .label = OriginalFilename,
                    .types = types.ToArray(), .position = CStr(SupplementImageOrder)}
                FileName = ShipBridge.Magento.ProductImage.Create(Magento.Url, Magento.Session, ProductID, file)
                magentoUrl = ShipBridge.Magento.ProductImage.Info(Magento.Url, Magento.Session, ProductID, FileName).url
            End If
        Else
            Using conn As SqlClient.SqlConnection = frmRoot.EnsureConnection()
                Dim cmd As New SqlClient.SqlCommand("", conn)
                cmd.Parameters.AddWithValue("@ImageID", ImageID)
                If Removed Then
                    cmd.CommandText = "DELETE FROM bvc_ProductImage WHERE ImageID=@ImageID"
                    cmd.ExecuteNonQuery()
                    Return
                End If
                cmd.Parameters.AddWithValue("@ProductID", ProductID)
                cmd.Parameters.AddWithValue("@FileName", FileName)
                cmd.Parameters.AddWithValue("@OriginalFileName", If(OriginalFilename, ""))
                cmd.Parameters.AddWithValue("@IsDefault", IsDefault)
                cmd.Parameters.AddWithValue("@IsMainDescriptionImage", IsMainDescriptionImage)
                cmd.Parameters.AddWithValue("@IsSupplementImage", IsSupplementImage)
                cmd.Parameters.AddWithValue("@SupplementImageOrder", SupplementImageOrder)
                If isNew Then
                    cmd.CommandText = "INSERT INTO bvc_ProductImage (ProductID, FileName, OriginalFileName, IsDefault, IsMainDescriptionImage, IsSupplementImage, SupplementImageOrder) " &
                        "VALUES (@ProductID, @FileName, @OriginalFileName, @IsDefault, @IsMainDescriptionImage, @IsSupplementImage, @SupplementImageOrder); SELECT CAST(SCOPE_IDENTITY() AS int)"
                    ImageID = CInt(cmd.ExecuteScalar())
                Else
                    cmd.CommandText = "UPDATE bvc_ProductImage SET ProductID=@ProductID, FileName=@FileName, OriginalFileName=@OriginalFileName, IsDefault=@IsDefault, " &
                        "IsMainDescriptionImage=@IsMainDescriptionImage, IsSupplementImage=@IsSupplementImage, SupplementImageOrder=@SupplementImageOrder WHERE ImageID=@ImageID"
                    cmd.ExecuteNonQuery()
                End If
            End Using
        End If
        If isNew Then LoadImage()
    End Sub

#End Region

#Region " Drag and drop "

    ''' <summary>
    ''' The files or addresses dropped: shell file names, or the Tags of list view items dragged
    ''' from the image source lists (local path, web address or ftp:// path).
    ''' </summary>
    Friend Shared Function GetDroppedFiles(ByVal data As IDataObject) As String()
        If data.GetDataPresent(DataFormats.FileDrop) Then Return CType(data.GetData(DataFormats.FileDrop), String())
        Dim items = TryCast(data.GetData(GetType(ListView.SelectedListViewItemCollection)), ListView.SelectedListViewItemCollection)
        If items Is Nothing Then Return New String() {}
        Return items.Cast(Of ListViewItem)().Select(Function(i) CStr(i.Tag)).Where(Function(s) Not String.IsNullOrEmpty(s)).ToArray()
    End Function

    Protected Overrides Sub OnDragEnter(ByVal e As DragEventArgs)
        MyBase.OnDragEnter(e)
        If Not ShowImageOnly AndAlso Not frmRoot.Instance.IsPreviewMode AndAlso GetDroppedFiles(e.Data).Length > 0 Then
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
        Drop(e.Data)
    End Sub

    ''' <summary>
    ''' Takes the first dropped file as the slot's image: fetched when it is not local, resized to
    ''' the slot's rule where the options say so, copied to the destination folder (frmRoot.CopyFile)
    ''' and recorded for the product, whose images are then shown anew. A failed copy (CopyFile
    ''' reports it and gives back the source) stops the drop. An image that held the slot keeps its
    ''' other roles (an image left with none shows among the other photos). A company preview takes
    ''' no drop.
    ''' </summary>
    Friend Sub Drop(ByVal data As IDataObject)
        Dim files As String() = GetDroppedFiles(data)
        If ShowImageOnly OrElse frmRoot.Instance.IsPreviewMode OrElse files.Length = 0 Then Return
        If String.IsNullOrEmpty(ProductID) Then ProductID = If(TryCast(Tag, String), frmRoot.Instance.ProductID)
        If String.IsNullOrEmpty(ProductID) Then Return
        Try
            Cursor.Current = Cursors.WaitCursor
            Dim source As String = Fetch(files(0))
            If frmOptions.GetAutoResizeOnDrop() AndAlso Not source.ToUpperInvariant().EndsWith(".PDF") Then source = ResizeToRule(source)
            Dim copy As String = frmRoot.CopyFile(ProductID, source, "", False)
            If copy = source Then Return

            If ImageID > 0 Then
                DropRole()
                UpdateDatabase(FileType = SCOrdersWebService.FileType.Image, False)
            End If
            OriginalImageID = ImageID
            OriginalImageFileName = FileName
            TakeRole()
            ImageID = -1
            magentoUrl = Nothing
            FileName = IO.Path.GetFileName(copy)
            OriginalFilename = IO.Path.GetFileName(files(0))
            UpdateDatabase(Not copy.ToUpperInvariant().EndsWith(".PDF"), True)
            frmRoot.Instance.RefreshProductDetails()
        Catch ex As Exception
            MessageBox.Show("Could not store the image: " & BRSHelper.CleanUpSoapError(ex.Message), Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Finally
            Cursor.Current = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' A local copy of source: source itself when it is a local file, else a temporary file
    ''' downloaded from the web or the FTP server.
    ''' </summary>
    Private Shared Function Fetch(ByVal source As String) As String
        If IO.File.Exists(source) Then Return source
        Dim temp As String = IO.Path.ChangeExtension(ShipBridge.ExtensibilityCSharp.FileUtils.GenerateTempFileName(), IO.Path.GetExtension(New Uri(source).LocalPath))
        If source.StartsWith("ftp:", StringComparison.OrdinalIgnoreCase) Then
            Dim ftp As FTPClient.FTPConnection = ThumbnailListView.GetFtp()
            Try
                Using fs As IO.Stream = IO.File.Create(temp)
                    ftp.GetStream(IO.Path.GetFileName(source), fs, FTPClient.FTPFileTransferType.Image)
                End Using
            Finally
                ftp.Close()
            End Try
        Else
            Using web As New Net.WebClient
                web.DownloadFile(source, temp)
            End Using
        End If
        Return temp
    End Function

    ''' <summary>
    ''' fileName scaled down (never up) to fit the slot's size rule at its dpi, e.g. 1600 x 900 into
    ''' 800 x 600 gives 800 x 450, and with AutoResizeSquare centred on a white square of its bigger
    ''' side; saved as a temporary file of the same type. Without an enabled rule, fileName itself.
    ''' </summary>
    Private Function ResizeToRule(ByVal fileName As String) As String
        Dim rule As SizeRule = GetSizeRule()
        If Not rule.Enabled Then Return fileName
        Dim square As Boolean = frmOptions.GetAutoResizeSquare()
        Using img As Image = Image.FromStream(New IO.MemoryStream(IO.File.ReadAllBytes(fileName)))
            Dim scale As Double = Math.Min(1, Math.Min(rule.Width / img.Width, rule.Height / img.Height))
            Dim w As Integer = CInt(img.Width * scale), h As Integer = CInt(img.Height * scale)
            Dim side As Integer = SizeRule.GetBiggerSide(w, h)
            If scale = 1 AndAlso (Not square OrElse w = h) Then Return fileName
            Using bmp As New Bitmap(If(square, side, w), If(square, side, h))
                If rule.Dpi > 0 Then bmp.SetResolution(rule.Dpi, rule.Dpi)
                Using g As Graphics = Graphics.FromImage(bmp)
                    g.Clear(Color.White)
                    g.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
                    g.DrawImage(img, (bmp.Width - w) \ 2, (bmp.Height - h) \ 2, w, h)
                End Using
                Dim temp As String = IO.Path.ChangeExtension(ShipBridge.ExtensibilityCSharp.FileUtils.GenerateTempFileName(), IO.Path.GetExtension(fileName))
                bmp.Save(temp, img.RawFormat)
                Return temp
            End Using
        End Using
    End Function

#End Region

#Region " Mouse and painting "

    Protected Overrides Sub OnMouseEnter(ByVal e As EventArgs)
        MyBase.OnMouseEnter(e)
        Hovered = True
    End Sub

    Protected Overrides Sub OnMouseLeave(ByVal e As EventArgs)
        MyBase.OnMouseLeave(e)
        Hovered = False
    End Sub

    Protected Overrides Sub OnMouseDown(ByVal e As MouseEventArgs)
        MyBase.OnMouseDown(e)
        If e.Button <> MouseButtons.Left OrElse String.IsNullOrEmpty(FileName) Then Return
        Dim ds As Size = SystemInformation.DragSize
        dragBox = New Rectangle(e.X - ds.Width \ 2, e.Y - ds.Height \ 2, ds.Width, ds.Height)
    End Sub

    ''' <summary>
    ''' Moving the pressed mouse out of the drag box drags the slot (to the recycler or a local
    ''' folder list).
    ''' </summary>
    Protected Overrides Sub OnMouseMove(ByVal e As MouseEventArgs)
        MyBase.OnMouseMove(e)
        If dragBox.IsEmpty OrElse dragBox.Contains(e.Location) Then Return
        dragBox = Rectangle.Empty
        DoDragDrop(New DataObject(GetType(ProductImage).FullName, Me), DragDropEffects.Copy Or DragDropEffects.Move)
    End Sub

    ''' <summary>
    ''' A click shows the image in the zoom pane.
    ''' </summary>
    Protected Overrides Sub OnMouseUp(ByVal e As MouseEventArgs)
        MyBase.OnMouseUp(e)
        If dragBox.IsEmpty Then Return
        dragBox = Rectangle.Empty
        frmRoot.Instance.ShowImageZoom(ImagePath(), ImageZoomSource.BRS, ImageID, isMissing, FileType)
    End Sub

    ''' <summary>
    ''' Title on top, the thumbnail in the middle, the size under it in green when it meets the
    ''' rule, red when not; a highlighted frame while hovered.
    ''' </summary>
    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        MyBase.OnPaint(e)
        Dim area As Rectangle = ClientRectangle
        If Not ShowImageOnly Then
            Dim line As Integer = Font.Height
            Dim sizeColor As Color = If(MeetsSizeRule Is Nothing, SystemColors.GrayText, If(MeetsSizeRule.Value, Color.Green, Color.Red))
            TextRenderer.DrawText(e.Graphics, Description, Font, New Rectangle(0, 0, Width, line), ForeColor)
            TextRenderer.DrawText(e.Graphics, Caption, Font, New Rectangle(0, Height - line, Width, line), sizeColor)
            area = Rectangle.FromLTRB(0, line, Width, Height - line)
        End If
        If ImageSource IsNot Nothing Then
            e.Graphics.DrawImage(ImageSource, area.X + (area.Width - ImageSource.Width) \ 2, area.Y + (area.Height - ImageSource.Height) \ 2, ImageSource.Width, ImageSource.Height)
        End If
        If Hovered Then ControlPaint.DrawBorder(e.Graphics, ClientRectangle, SystemColors.Highlight, ButtonBorderStyle.Solid)
    End Sub

#End Region
End Class
