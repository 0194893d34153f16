' Composes several product images into one group photo: each image gets a thumbnail with a check
' box in the ribbon, and each checked image is drawn inside its own rectangle on a white canvas of
' the chosen width and height. AutoArrange lays those rectangles out as a grid, the mouse handlers
' let the user move or resize one, and ShowImage rebuilds the canvas bitmap whenever size, format,
' quality, tab or checks change. On the editing tab the overlays are painted live over a blank
' bitmap. On the saving tab they are baked into the bitmap and run through the chosen encoder to
' preview the result and its size. Saving redraws the overlays at bitmap scale into a fresh bitmap
' and writes it under a free file name.
Imports Telerik.WinControls.UI
Imports System.Drawing.Imaging
Imports System.IO

Public Class frmBundlePhoto

#Region " Constructors "

    ''' <summary>
    ''' Turns each entry of images into one Widget plus a thumbnail panel placed left to right after
    ''' btnAuto with 8-pixel gaps. Each Widget keeps the full image for drawing and the check box
    ''' whose changes call CheckBoxes_Checked.
    ''' </summary>
    Public Sub New(ByVal products As Dictionary(Of String, String()), ByVal images As Dictionary(Of String, Image), ByVal imagesNames As Dictionary(Of String, String))
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        Me.Font = SystemFonts.MessageBoxFont
        kitID = frmRoot.Instance.ProductID
        Me.products = products
        Me.images = images
        Me.imagesNames = imagesNames
        imgFilename = "Group photo - " & kitID
        Dim offset As Integer = 1
        Dim margin As Integer = 8
        Dim nextLeft As Integer = btnAuto.Right + margin * 2
        Dim max As Integer = 0
        Dim imageKeys As New List(Of String)
        For Each id As String In images.Keys
            imageKeys.Add(id)
        Next
        ' Reversing the key list puts the dictionary's last key leftmost; widgets is filled in
        ' this same order, which is also the order in which AutoArrange hands out grid cells.
        imageKeys.Reverse()
        For Each id As String In imageKeys
            Dim item As New Widget
            Dim img As Image = images(id)
            Dim name As String = imagesNames(id)
            ' The thumbnail is looked up in IconListManager's image list at the index AddFileIcon
            ' returns for the image's name; the panel takes that thumbnail's size.
            Dim thumbnail As Image = IconListManager.ImageList.Images(IconListManager.AddFileIcon(name, False, Nothing, False, Nothing, Nothing))
            Dim panel As New Panel
            Dim pb As New PictureBox
            Dim cb As New CheckBox
            panel.Size = thumbnail.Size
            pb.Dock = DockStyle.Fill
            pb.Image = thumbnail
            pb.Tag = id
            pb.Parent = panel
            cb.AutoSize = True
            cb.Checked = True
            cb.Parent = panel
            ' The check box sits in the panel's top-right corner, inset by offset (1 px).
            cb.Location = New Point(panel.Width - cb.Width - offset, offset)
            cb.Tag = id
            cb.BringToFront()
            AddHandler cb.CheckedChanged, AddressOf CheckBoxes_Checked
            panel.Location = New Point(nextLeft, margin)
            panel.Parent = ribbonCreateTab.ContentPanel
            nextLeft += panel.Width + margin
            ' max tracks the lowest panel bottom so the ribbon can be resized to fit the thumbnail
            ' row.
            max = Math.Max(panel.Bottom, max)
            checkBoxes.Add(id, cb)
            item.ProductID = id
            item.Image = img
            item.Thumbnail = thumbnail
            item.CheckBox = cb
            widgets.Add(item)
        Next
        ' The ribbon grows by the absolute gap between the content panel height and max plus
        ' margin; e.g. a 100-px panel with thumbnails ending at 120 grows by 28.
        ribbon.Height += Math.Abs(ribbonCreateTab.ContentPanel.Height - (max + margin))
        ribbonCreateTab.IsSelected = True

        Dim bundleWidth As Integer = 0
        Dim bundleHeight As Integer = 0
        ' The stored size is a 'width|height' string such as '800|600'. Any failure (no setting, a
        ' non-numeric part, no '|') is swallowed, leaving the unparsed dimension at 0.
        Try
            Dim size As String = frmOptions.GetBundlePhotoSize
            Dim bits() As String = size.Split("|"c)
            bundleWidth = bits(0)
            bundleHeight = bits(1)
        Catch
        End Try
        ' A dimension at or below the spin editor's minimum, including the 0 left by a failed
        ' parse, falls back to 450.
        If bundleWidth <= nudWidth.Minimum Then bundleWidth = originalWidth
        If bundleHeight <= nudHeight.Minimum Then bundleHeight = originalHeight
        ' Setting the spin editors raises their change handler, but ShowImage returns early until
        ' isLoading is cleared below.
        nudWidth.Value = bundleWidth
        nudHeight.Value = bundleHeight

        ' Selecting the first format when none is set keeps SelectedItem non-null for the format
        ' lookups in ShowImage and btnSave_Click.
        If cmbChangeFormat.SelectedIndex < 0 Then
            cmbChangeFormat.SelectedIndex = 0
        End If
        ' From here on ShowImage renders; the canvas is built before AutoArrange so the repaint it
        ' triggers has a bitmap to map coordinates against.
        isLoading = False
        ShowImage()
        AutoArrange()
        Me.Visible = True
        ribbonCreateTab.Text = frmRoot.Instance.lblProductName.Text
    End Sub

#End Region

    Private products As Dictionary(Of String, String())
    Private images As Dictionary(Of String, Image)
    Private imagesNames As Dictionary(Of String, String)
    ''' <summary>
    ''' Check box per image id; ShowImage counts the checked ones to enable Save.
    ''' </summary>
    Private checkBoxes As New Dictionary(Of String, CheckBox)
    Private kitID As String
    ''' <summary>
    ''' True during construction so the change events raised while controls are set up do not
    ''' render.
    ''' </summary>
    Private isLoading As Boolean = True
    ''' <summary>
    ''' Set while btnSave_Click runs; it stops ShowImage from baking and encoding the preview and
    ''' lets PaintOverlays draw even on the saving tab.
    ''' </summary>
    Private isSaving As Boolean = False

    'Settings
    Private originalWidth As Integer = 450
    ''' <summary>
    ''' Default canvas size in pixels, used when no valid size is stored and as the target of the
    ''' reset button.
    ''' </summary>
    Private originalHeight As Integer = 450
    Private cropAntOffset As Integer
    ''' <summary>
    ''' Selections smaller than this on either side are discarded on mouse up.
    ''' </summary>
    Private minimumCropLength As Integer = 16
    ''' <summary>
    ''' Distance in bitmap pixels from a selection corner within which hovering picks a corner
    ''' resize handle instead of Move.
    ''' </summary>
    Private resizeTreshold As Integer = 16
    ''' <summary>
    ''' Each corner handle is drawn as two bars handleLength long and handleThickness wide.
    ''' </summary>
    Private handleLength As Integer = 16
    Private handleThickness As Integer = 4

    ''' <summary>
    ''' Chosen by hover in SetCursorAndOrResizeHandle and read by the drag handlers; reset to None
    ''' on mouse up.
    ''' </summary>
    Private resizeMoveHandle As ImageHandler = ImageHandler.None
    Private widgets As New List(Of Widget)
    ''' <summary>
    ''' Widget under the pointer at mouse down; cleared on every mouse up.
    ''' </summary>
    Private currentWidget As Widget = Nothing
    ''' <summary>
    ''' Cleared after a manual move or resize so check or size changes no longer re-lay the grid;
    ''' btnAuto turns it back on.
    ''' </summary>
    Private shouldAutoRearrange As Boolean = True
    ''' <summary>
    ''' Base of the saved file name; btnSave_Click may strip a trailing parenthesised part from it.
    ''' </summary>
    Private imgFilename As String

    Private Sub frmBundlePhoto_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Mono shrinks the auto-sized button bar to nothing, as its buttons are anchored to its
        ' bottom; it keeps the designer's height.
        pnlEdit.MinimumSize = New Size(0, 34)

        ' Only the quality value from the watermark preferences is used here; the other out values
        ' are discarded.
        Dim quality As Integer = 100
        Dim useImage As Boolean = True
        Dim imagePath As String = Nothing
        Dim markText As String = Nothing
        Dim position As String = ""
        Dim opacity As Integer = 100
        Dim scale As Integer = 100
        Dim glow As Boolean = False
        Dim glowColor As Integer = &HFFFFFF
        Dim markTextFont As Font = Nothing
        Dim fontColor As Integer = 0
        Dim resizeTo As String = Nothing
        Dim alwaysOverwrite As Boolean = False
        frmOptions.GetWatermakingPrefs(useImage, imagePath, markText,
                            position, opacity, scale, glow,
                            glowColor, markTextFont, fontColor, quality,
                            resizeTo, alwaysOverwrite)
        ' Both quality controls are set; the lockSlider logic below keeps them from echoing each
        ' other.
        trbQuality.Value = quality
        rseQuality.Value = quality

    End Sub

    ''' <summary>
    ''' Guards against the two quality controls updating each other endlessly.
    ''' </summary>
    Private lockSlider As Boolean = False

    ''' <summary>
    ''' The slider is the one place that redraws: it copies its value into the spin editor under the
    ''' lock, so the spin editor's handler returns at once, then rebuilds the preview with the new
    ''' JPEG quality.
    ''' </summary>
    Private Sub trbQuality_ValueChanged(sender As Object, e As EventArgs) Handles trbQuality.ValueChanged
        If lockSlider = True Then
            Exit Sub
        End If
        lockSlider = True
        rseQuality.Value = trbQuality.Value
        lockSlider = False
        ShowImage()
    End Sub

    ''' <summary>
    ''' The spin editor moves the slider, whose handler redraws.
    ''' </summary>
    Private Sub rseQuality_ValueChanged(sender As Object, e As EventArgs) Handles rseQuality.ValueChanged
        If lockSlider = True Then
            Exit Sub
        End If
        ' Because lockSlider is set only by the slider handler, this line is skipped whenever the
        ' change came from the slider itself.
        trbQuality.Value = CInt(rseQuality.Value)
    End Sub

    Private Sub cmbChangeFormat_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbChangeFormat.SelectedIndexChanged
        ' The quality controls are enabled only for JPG, the one format saved with a quality
        ' parameter.
        lblQuality.Enabled = CStr(cmbChangeFormat.SelectedItem) = "JPG"
        trbQuality.Enabled = lblQuality.Enabled
        rseQuality.Enabled = lblQuality.Enabled
        lblQualityPerCent.Enabled = lblQuality.Enabled
        ShowImage()
    End Sub

    ''' <summary>
    ''' A check change alters which widgets are painted and, while auto layout is on, the grid.
    ''' </summary>
    Private Sub CheckBoxes_Checked(ByVal sender As System.Object, ByVal e As EventArgs)
        ShowImage()
        AutoArrange()
    End Sub

    ''' <summary>
    ''' Handles value and text changes of both editors. While a typed number is still below the
    ''' minimum (e.g. '4' on the way to '450'), nothing is redrawn; non-numeric text is not rejected
    ''' here, the current Value is used instead.
    ''' </summary>
    Private Sub nudWidth_ValueChanged(sender As Object, e As EventArgs) Handles nudHeight.ValueChanged, nudHeight.TextChanged, nudWidth.ValueChanged, nudWidth.TextChanged
        If IsNumeric(nudWidth.Text) AndAlso CInt(nudWidth.Text) < nudWidth.Minimum Then
            Exit Sub
        End If
        If IsNumeric(nudHeight.Text) AndAlso CInt(nudHeight.Text) < nudHeight.Minimum Then
            Exit Sub
        End If
        ' This overload skips the explicit Refresh; assigning pbImage.Image already invalidates
        ' the control.
        ShowImage(nudWidth.Value, nudHeight.Value)
        btnResizeReset.Visible = nudWidth.Value <> originalWidth OrElse nudHeight.Value <> originalHeight
        AutoArrange()
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Any error while saving is shown in a message box and the form stays open; isSaving is reset
    ''' so previews resume.
    ''' </summary>
    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        Try
            Me.isSaving = True
            Try
                ' The size is stored as 'width|height', the format the constructor parses; failing
                ' to store it does not stop the save.
                frmOptions.SetValue("BundlePhotoSize", $"{nudWidth.Value}|{nudHeight.Value}")
            Catch
            End Try
            Dim ext As String = CStr(cmbChangeFormat.SelectedItem)
            ext = ext.ToLowerInvariant
            Dim format As ImageFormat
            Select Case ext.ToUpperInvariant
                Case "JPG"
                    format = ImageFormat.Jpeg
                Case "GIF"
                    format = ImageFormat.Gif
                Case "PNG"
                    format = ImageFormat.Png
                Case "BMP"
                    format = ImageFormat.Bmp
                Case Else
                    format = ImageFormat.Jpeg
            End Select
            ' The target folder comes from the explorer list's Tag, falling back to the configured
            ' source path when that is empty.
            Dim dir As String = CStr(frmRoot.Instance.lvExpl.lvExpl.Tag)
            Dim filename As String = String.Empty
            Dim destPath As String = String.Empty

            If String.IsNullOrEmpty(dir) Then
                dir = frmOptions.GetSourcePath
            End If

            ' A trailing parenthesised part is removed, e.g. 'Group photo - K1 (2)' becomes 'Group
            ' photo - K1', so the counter below does not stack suffixes.
            If imgFilename.EndsWith(")") AndAlso imgFilename.Contains("(") Then
                Dim pos As Integer = imgFilename.LastIndexOf("(")
                imgFilename = imgFilename.Substring(0, pos)
                imgFilename = imgFilename.Trim
            End If
            ' Picks the first free name: 'name.jpg', then 'name (1).jpg', 'name (2).jpg' and so
            ' on.
            Dim num As Integer = 0
            Do While num <= Int32.MaxValue
                If num = 0 Then
                    filename = $"{imgFilename}.{ext}"
                Else
                    filename = $"{imgFilename} ({num}).{ext}"
                End If
                destPath = IO.Path.Combine(dir, filename)
                If Not IO.File.Exists(destPath) Then Exit Do
                num = num + 1
            Loop
            ' Works on a new bitmap of the same size so the on-screen bitmap stays untouched.
            ' Overlays are drawn without adorners and in bitmap pixels.
            Using img As New Bitmap(pbImage.Image.Width, pbImage.Image.Height, PixelFormat.Format32bppArgb)
                Using g As Graphics = Graphics.FromImage(img)
                    ' Clearing to white matters because a new 32-bit ARGB bitmap starts fully
                    ' transparent, which PNG and GIF would keep.
                    g.Clear(Color.White)
                    PaintOverlays(g, False)
                End Using
                ' JPG is saved with the slider's value as encoder quality; the other formats use
                ' the ImageFormat chosen above.
                If ext.ToUpperInvariant = "JPG" Then
                    Dim codecParams As EncoderParameters = New EncoderParameters(1)
                    codecParams.Param(0) = New EncoderParameter(Encoder.Quality, trbQuality.Value)
                    img.Save(destPath, frmEditImage.GetEncoderInfo("image/jpeg"), codecParams)
                Else
                    img.Save(destPath, format)
                End If
                ' After writing, the file is opened in the zoom viewer and the form closes;
                ' isSaving stays set, so no further previews are rendered.
                frmRoot.Instance.ShowImageZoom(destPath, ImageZoomSource.LocalFolder, -1, False, SCOrdersWebService.FileType.Image)
                Me.Visible = False
                Me.Close()
            End Using
        Catch ex As Exception
            Me.isSaving = False
            Me.Cursor = Cursors.Default
            MessageBox.Show("Could not save the group image: " & ex.Message, "Imagebridge", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds the canvas at the editors' size and repaints at once.
    ''' </summary>
    Private Sub ShowImage()
        ShowImage(nudWidth.Value, nudHeight.Value)
        pbImage.Refresh()
    End Sub

    ''' <summary>
    ''' Replaces pbImage.Image with a fresh white width-by-height bitmap. On the editing tab the
    ''' bitmap stays blank and the overlays come from pbImage_Paint; on the saving tab they are
    ''' drawn into it and the bitmap is swapped for its encoded-and-decoded form.
    ''' </summary>
    Private Sub ShowImage(ByVal width As Integer, ByVal height As Integer)
        If isLoading Then
            Return
        End If
        ' The previous bitmap is disposed here, so nothing else may keep using it.
        If pbImage.Image IsNot Nothing Then
            pbImage.Image.Dispose()
            pbImage.Image = Nothing
        End If
        If pbImage.Dock <> DockStyle.Fill Then
            pbImage.Dock = DockStyle.Fill
        End If
        ' A canvas that fits the panel is shown at 1:1 and centred; otherwise Zoom scales it down.
        ' FromBoxToImage assumes exactly these two cases by capping its scale at 1.
        If width <= pnlImage.ClientSize.Width AndAlso height <= pnlImage.ClientSize.Height Then
            If pbImage.SizeMode <> PictureBoxSizeMode.CenterImage Then
                pbImage.SizeMode = PictureBoxSizeMode.CenterImage
            End If
        Else
            If pbImage.SizeMode <> PictureBoxSizeMode.Zoom Then
                pbImage.SizeMode = PictureBoxSizeMode.Zoom
            End If
        End If
        Dim definitiveImage As Bitmap
        ' A too-large size makes the Bitmap constructor throw; the box is then left without an
        ' image and PaintOverlays draws nothing.
        Try
            definitiveImage = New Bitmap(width, height, PixelFormat.Format32bppArgb)
        Catch ex As Exception
            MessageBox.Show("The selected size is too large, please decrease it.", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return
        End Try
        Using g As Graphics = Graphics.FromImage(definitiveImage)
            g.FillRectangle(Brushes.White, 0, 0, definitiveImage.Width, definitiveImage.Height)
        End Using
        pbImage.Image = definitiveImage
        Using g As Graphics = Graphics.FromImage(definitiveImage)
            If Not isSaving AndAlso ribbonSavingTab.IsSelected Then
                PaintOverlays(g, False)
            End If
        End Using
        ' Baking the overlays and encoding to memory gives the estimate label the real output
        ' size. Decoding the stream back makes the preview show the format's compression, e.g.
        ' JPEG artifacts at low quality.
        If Not isSaving AndAlso ribbonSavingTab.IsSelected Then
            ' The stream is not disposed: GDI+ needs the stream an image was loaded from to stay
            ' open for that image's lifetime.
            Dim actualResult As New MemoryStream
            Dim ext As String = CStr(cmbChangeFormat.SelectedItem)
            ext = ext.ToLowerInvariant
            Dim format As ImageFormat
            ' JPG is not listed because the encoder-parameter branch below handles it.
            Select Case ext.ToUpperInvariant
                Case "GIF"
                    format = ImageFormat.Gif
                Case "PNG"
                    format = ImageFormat.Png
                Case "BMP"
                    format = ImageFormat.Bmp
                Case Else
                    format = ImageFormat.Jpeg
            End Select
            If ext.ToUpperInvariant = "JPG" Then
                Dim codecParams As EncoderParameters = New EncoderParameters(1)
                codecParams.Param(0) = New EncoderParameter(Encoder.Quality, trbQuality.Value)
                definitiveImage.Save(actualResult, frmEditImage.GetEncoderInfo("image/jpeg"), codecParams)
            Else
                definitiveImage.Save(actualResult, format)
            End If
            lblEstimated.Text = $"Estimated file size: {frmRoot.GetFileSize(actualResult.Length, True)}"
            actualResult.Position = 0
            definitiveImage.Dispose()
            definitiveImage = Bitmap.FromStream(actualResult)
        End If
        pbImage.Image = definitiveImage
        ' Save is enabled only while at least one image is checked.
        Dim numFiles As Integer = 0
        For Each ch As CheckBox In checkBoxes.Values
            If ch.Checked Then
                numFiles += 1
            End If
        Next
        btnSave.Enabled = numFiles > 0
    End Sub

    Private Function GetPointed(ByVal p As Point) As Widget
        Return GetPointed(p.X, p.Y)
    End Function

    ''' <summary>
    ''' Returns the first checked widget, in widgets order, whose selection in bitmap pixels
    ''' contains the point after it is mapped from the control. Returns Nothing when none does,
    ''' including for widgets whose selection was emptied.
    ''' </summary>
    Private Function GetPointed(ByVal x As Integer, ByVal y As Integer) As Widget
        For Each w As Widget In GetSelected()
            Dim pos As Point = FromBoxToImage(New Point(x, y))
            If w.Selection.Contains(pos) Then
                Return w
            End If
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' Checked widgets in widgets order; this order decides grid cells in AutoArrange, paint order
    ''' and hit-test priority.
    ''' </summary>
    Private Function GetSelected() As List(Of Widget)
        Dim res As New List(Of Widget)
        For Each w As Widget In widgets
            If w.Checked Then
                res.Add(w)
            End If
        Next
        Return res
    End Function

    ''' <summary>
    ''' Gives each checked widget one cell of a grid over the canvas in bitmap pixels, each cell
    ''' inset by 8 px. Does nothing after a manual edit until btnAuto re-enables it, or when no
    ''' image is checked.
    ''' </summary>
    Private Sub AutoArrange()
        If Me.shouldAutoRearrange = False Then Return
        Dim bw As Integer = nudWidth.Value
        Dim bh As Integer = nudHeight.Value
        Dim columns As Integer = 0
        Dim rows As Integer = 0
        Dim swap As Integer
        Dim margin As Integer = 8
        Dim selected As List(Of Widget) = GetSelected()
        Dim rcts As New List(Of RectangleF)
        If selected.Count = 0 Then Return
        ' One image takes the whole canvas minus the margin, e.g. 8,8,434,434 on 450x450.
        If selected.Count = 1 Then
            columns = 1
            rows = 1
            Dim rct As New RectangleF(0, 0, bw, bh)
            rct.Inflate(-margin, -margin)
            rcts.Add(rct)
        Else
            'Padding with last
            Dim workingCount As Integer = selected.Count
            Dim oddCount As Boolean = False
            If workingCount Mod 2 <> 0 Then
                workingCount += 1
                oddCount = True
            End If
            ' This always yields two rows of count/2 columns, and a canvas wider than tall swaps
            ' them to two columns. E.g. 5 images make 6 cells: 3 columns by 2 rows, or 2 by 3 on a
            ' landscape canvas.
            columns = workingCount / 2
            rows = workingCount / columns
            If bw > bh Then 'Swap
                swap = columns
                columns = rows
                rows = swap
            End If
            Dim w As Single = CSng(bw) / columns
            Dim h As Single = CSng(bh) / rows
            ' last is the index of the cell that gets doubled: the second-to-last cell when
            ' padding was added.
            Dim last As Integer = columns * rows - 1
            Dim i As Integer = 0
            If oddCount Then
                last -= 1
            End If
            ' With 3 images on 450x450 the cells are 225x225. i=0 and i=1 fill the top row, and
            ' i=2 at row 1, column 0 is doubled to 450 wide, giving 8,233,434,209 after the inset.
            ' The inner loop then stops, leaving exactly as many rectangles as images.
            For r As Integer = 0 To rows - 1
                For c As Integer = 0 To columns - 1
                    Dim rct As New RectangleF
                    rct.X = c * w
                    rct.Y = r * h
                    rct.Width = w
                    rct.Height = h
                    Dim isLastAndOdd As Boolean = If(i = last, oddCount, False)
                    If isLastAndOdd Then 'Extend last
                        rct.Width = rct.Width * 2
                    End If
                    rct.Inflate(-margin, -margin)
                    rcts.Add(rct)
                    i += 1
                    If isLastAndOdd Then Exit For
                Next
            Next
        End If
        For i As Integer = 0 To selected.Count - 1
            Dim w As Widget = selected(i)
            Dim rct As RectangleF = rcts(i)
            ' Rectangle.Ceiling rounds each field up, so fractional cell sizes such as 150.5
            ' become 151.
            w.Selection = Rectangle.Ceiling(rct)
        Next
        pbImage.Refresh()
    End Sub

    ''' <summary>
    ''' Setting the editors fires nudWidth_ValueChanged, which redraws and hides this button.
    ''' </summary>
    Private Sub btnResizeReset_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnResizeReset.Click
        nudWidth.Value = originalWidth
        nudHeight.Value = originalHeight
    End Sub

    ''' <summary>
    ''' The panel size decides between CenterImage and Zoom, so the canvas is rebuilt on resize.
    ''' </summary>
    Private Sub frmBundlePhoto_SizeChanged(sender As Object, e As EventArgs) Handles Me.SizeChanged
        ShowImage()
    End Sub

    ''' <summary>
    ''' Switching to or from the saving tab changes whether overlays are baked into the bitmap, so
    ''' the canvas is rebuilt.
    ''' </summary>
    Private Sub ribbon_TabSelected(sender As Object, args As Telerik.WinControls.UI.TabEventArgs) Handles ribbon.TabSelected
        ShowImage()
    End Sub

#Region " Mouse management "

    ''' <summary>
    ''' Mouse position in control coordinates at the press, then after each drag step; drag deltas
    ''' are measured from it.
    ''' </summary>
    Private lastMousePos As Point

    ''' <summary>
    ''' Editing is off on the saving tab. The handle was already chosen by hover; a press outside
    ''' every checked widget leaves currentWidget Nothing, so the drag is ignored.
    ''' </summary>
    Private Sub pbImage_MouseDown(sender As Object, e As MouseEventArgs) Handles pbImage.MouseDown
        If ribbonSavingTab.IsSelected Then Exit Sub
        If e.Button = MouseButtons.Left Then
            lastMousePos = e.Location
            currentWidget = GetPointed(e.X, e.Y)
            If Me.resizeMoveHandle = ImageHandler.None Then
                pbImage.Refresh()
            End If
        End If
    End Sub

    ''' <summary>
    ''' While the left button drags a widget, computes the rectangle in progress into Selecting;
    ''' otherwise it only updates the hover cursor and handle.
    ''' </summary>
    Private Sub pbImage_MouseMove(sender As Object, e As MouseEventArgs) Handles pbImage.MouseMove
        If ribbonSavingTab.IsSelected Then Exit Sub
        If currentWidget IsNot Nothing AndAlso e.Button = MouseButtons.Left Then
            ' WinForms captures the mouse for the control while the button is held after a press
            ' on it, so this is the drag case.
            If pbImage.Capture Then
                ' Rubber-band rectangle between the press point and the current point in control
                ' coordinates; it is used as is only when no handle is active.
                Dim r As New Rectangle(Math.Min(Me.lastMousePos.X, e.X),
                                       Math.Min(Me.lastMousePos.Y, e.Y),
                                       Math.Abs(Me.lastMousePos.X - e.X),
                                       Math.Abs(Me.lastMousePos.Y - e.Y))
                If Me.resizeMoveHandle <> ImageHandler.None Then 'Resize or move
                    ' The first drag step starts from the committed Selection and empties it, so
                    ' painting and later steps use Selecting; later steps continue from Selecting.
                    If currentWidget.Selecting.IsEmpty Then
                        r = currentWidget.Selection
                        currentWidget.Selection = Rectangle.Empty
                    Else
                        r = currentWidget.Selecting
                        currentWidget.Selecting = Rectangle.Empty
                    End If
                    Dim curImgPos As Point = FromBoxToImage(e.Location)
                    Dim lastImgPos As Point = FromBoxToImage(Me.lastMousePos)
                    ' The delta is taken in bitmap pixels, so it is scaled up when the preview is
                    ' zoomed out; e.g. at scale 0.5 a 10-px mouse move becomes 20 px.
                    Dim mouseDiff As New Point(curImgPos.X - lastImgPos.X, curImgPos.Y - lastImgPos.Y)
                    ' Move shifts the rectangle; each corner handle moves its own corner and keeps
                    ' the opposite one fixed. E.g. BottomRight with a delta of (10, -5) adds 10 to
                    ' Width and takes 5 from Height.
                    Select Case Me.resizeMoveHandle
                        Case ImageHandler.Move
                            r.X = r.X + mouseDiff.X
                            r.Y = r.Y + mouseDiff.Y
                        Case ImageHandler.TopLeft
                            r.X += mouseDiff.X
                            r.Y += mouseDiff.Y
                            r.Width -= mouseDiff.X
                            r.Height -= mouseDiff.Y
                        Case ImageHandler.TopRight
                            r.Y += mouseDiff.Y
                            r.Width += mouseDiff.X
                            r.Height -= mouseDiff.Y
                        Case ImageHandler.BottomLeft
                            r.X += mouseDiff.X
                            r.Width -= mouseDiff.X
                            r.Height += mouseDiff.Y
                        Case ImageHandler.BottomRight
                            r.Width += mouseDiff.X
                            r.Height += mouseDiff.Y
                    End Select
                    ' When a corner is pulled past the opposite edge, a size goes negative, so the
                    ' handle switches to the mirrored corner and further motion keeps following
                    ' the pointer. Both sizes negative flips diagonally, width alone flips
                    ' left/right, height alone flips top/bottom.
                    If r.Width < 0 AndAlso r.Height < 0 Then 'Mirror
                        If Me.resizeMoveHandle = ImageHandler.TopLeft Then
                            Me.resizeMoveHandle = ImageHandler.BottomRight
                        ElseIf Me.resizeMoveHandle = ImageHandler.BottomRight Then
                            Me.resizeMoveHandle = ImageHandler.TopLeft
                        ElseIf Me.resizeMoveHandle = ImageHandler.TopRight Then
                            Me.resizeMoveHandle = ImageHandler.BottomLeft
                        ElseIf Me.resizeMoveHandle = ImageHandler.BottomLeft Then
                            Me.resizeMoveHandle = ImageHandler.TopRight
                        End If
                    ElseIf r.Width < 0 AndAlso r.Height >= 0 Then
                        If Me.resizeMoveHandle = ImageHandler.TopLeft Then
                            Me.resizeMoveHandle = ImageHandler.TopRight
                        ElseIf Me.resizeMoveHandle = ImageHandler.BottomRight Then
                            Me.resizeMoveHandle = ImageHandler.BottomLeft
                        ElseIf Me.resizeMoveHandle = ImageHandler.TopRight Then
                            Me.resizeMoveHandle = ImageHandler.TopLeft
                        ElseIf Me.resizeMoveHandle = ImageHandler.BottomLeft Then
                            Me.resizeMoveHandle = ImageHandler.BottomRight
                        End If
                    ElseIf r.Width >= 0 AndAlso r.Height < 0 Then
                        If Me.resizeMoveHandle = ImageHandler.TopLeft Then
                            Me.resizeMoveHandle = ImageHandler.BottomLeft
                        ElseIf Me.resizeMoveHandle = ImageHandler.BottomRight Then
                            Me.resizeMoveHandle = ImageHandler.TopRight
                        ElseIf Me.resizeMoveHandle = ImageHandler.TopRight Then
                            Me.resizeMoveHandle = ImageHandler.BottomRight
                        ElseIf Me.resizeMoveHandle = ImageHandler.BottomLeft Then
                            Me.resizeMoveHandle = ImageHandler.TopLeft
                        End If
                    End If
                    ' Negative sizes are then normalised, e.g. X 100 with Width -20 becomes X 80,
                    ' Width 20.
                    If r.Width < 0 Then
                        r.X = r.X + r.Width
                        r.Width = -r.Width
                    End If
                    If r.Height < 0 Then
                        r.Y = r.Y + r.Height
                        r.Height = -r.Height
                    End If
                    ' Storing the current position makes the next delta incremental.
                    Me.lastMousePos = e.Location
                End If
                Dim imageDimension As Size = pbImage.Image.Size
                Dim remainderX As Integer
                Dim remainderY As Integer
                Dim minX As Integer = 0
                Dim minY As Integer = 0
                ' Left/top clamp: a move keeps the size, so the rectangle is just pushed back to
                ' 0; a resize trims the overhang, e.g. TopLeft at X -5, Width 100 gives X 0, Width
                ' 95.
                If r.X < minX Then
                    remainderX = r.X - minX
                    r.X = minX
                    If Me.resizeMoveHandle <> ImageHandler.Move Then
                        r.Width += remainderX
                    End If
                End If
                If r.Y < minY Then
                    remainderY = r.Y - minY
                    r.Y = minY
                    If Me.resizeMoveHandle <> ImageHandler.Move Then
                        r.Height += remainderY
                    End If
                End If
                ' Right/bottom overflow: with a handle the rectangle is shifted back inside and
                ' keeps its size; a rubber band without a handle is trimmed instead.
                If Me.resizeMoveHandle <> ImageHandler.None Then
                    If r.X + r.Width - imageDimension.Width - minX > 0 Then
                        r.X = imageDimension.Width - r.Width + minX
                    End If
                    If r.Y + r.Height - imageDimension.Height - minY > 0 Then
                        r.Y = imageDimension.Height - r.Height + minY
                    End If
                Else
                    If r.X + r.Width - imageDimension.Width - minX > 0 Then
                        r.Width = imageDimension.Width - r.X + minX
                    End If
                    If r.Y + r.Height - imageDimension.Height - minY > 0 Then
                        r.Height = imageDimension.Height - r.Y + minY
                    End If
                End If
                ' Selecting holds the rectangle in progress; Selection stays empty until mouse up.
                currentWidget.Selecting = r
                pbImage.Refresh()
            End If
        Else
            ' Without a drag, hover only updates the cursor and the handle that the next press
            ' will use.
            SetCursorAndOrResizeHandle(e.Location, False)
        End If
        ' Pending window messages are processed before this handler returns.
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Commits the drag: repeats the last delta step, clamps the rectangle to the canvas, stores
    ''' the result as Selection and switches off auto layout.
    ''' </summary>
    Private Sub pbImage_MouseUp(sender As Object, e As MouseEventArgs) Handles pbImage.MouseUp
        If ribbonSavingTab.IsSelected Then Exit Sub
        If currentWidget IsNot Nothing AndAlso e.Button = MouseButtons.Left Then
            If pbImage.Capture Then
                Dim r As New Rectangle(Math.Min(Me.lastMousePos.X, e.X),
                                       Math.Min(Me.lastMousePos.Y, e.Y),
                                       Math.Abs(Me.lastMousePos.X - e.X),
                                       Math.Abs(Me.lastMousePos.Y - e.Y))
                If Me.resizeMoveHandle <> ImageHandler.None Then 'Resize or move
                    If currentWidget.Selecting.IsEmpty Then
                        r = currentWidget.Selection
                        currentWidget.Selection = Rectangle.Empty
                    Else
                        r = currentWidget.Selecting
                        currentWidget.Selecting = Rectangle.Empty
                    End If
                    ' lastMousePos already holds the last move point, so this delta covers only
                    ' the step since the last move event.
                    Dim curImgPos As Point = FromBoxToImage(e.Location)
                    Dim lastImgPos As Point = FromBoxToImage(Me.lastMousePos)
                    Dim mouseDiff As New Point(curImgPos.X - lastImgPos.X, curImgPos.Y - lastImgPos.Y)
                    Select Case Me.resizeMoveHandle
                        Case ImageHandler.Move
                            r.X = r.X + mouseDiff.X
                            r.Y = r.Y + mouseDiff.Y
                        Case ImageHandler.TopLeft
                            r.X += mouseDiff.X
                            r.Y += mouseDiff.Y
                            r.Width -= mouseDiff.X
                            r.Height -= mouseDiff.Y
                        Case ImageHandler.TopRight
                            r.Y += mouseDiff.Y
                            r.Width += mouseDiff.X
                            r.Height -= mouseDiff.Y
                        Case ImageHandler.BottomLeft
                            r.X += mouseDiff.X
                            r.Width -= mouseDiff.X
                            r.Height += mouseDiff.Y
                        Case ImageHandler.BottomRight
                            r.Width += mouseDiff.X
                            r.Height += mouseDiff.Y
                    End Select
                End If
                Dim imageDimension As Size = pbImage.Image.Size
                Dim remainderX As Integer
                Dim remainderY As Integer
                Dim minX As Integer = 0
                Dim minY As Integer = 0
                ' Unlike the move handler, there is no mirroring or normalising here, and every
                ' overflow, for moves too, is trimmed rather than shifted.
                If r.X < minX Then
                    remainderX = r.X - minX
                    r.X = minX
                    r.Width += remainderX
                End If
                If r.Y < minY Then
                    remainderY = r.Y - minY
                    r.Y = minY
                    r.Height += remainderY
                End If
                If r.X + r.Width - imageDimension.Width - minX > 0 Then
                    r.Width = imageDimension.Width - r.X + minX
                End If
                If r.Y + r.Height - imageDimension.Height - minY > 0 Then
                    r.Height = imageDimension.Height - r.Y + minY
                End If
                ' A rectangle under 16 px on either side is dropped; the widget then has no
                ' Selection, and GetPointed cannot hit it until AutoArrange runs again.
                If r.Width < Me.minimumCropLength OrElse r.Height < Me.minimumCropLength Then
                    r = Rectangle.Empty
                End If
                currentWidget.Selection = r
                ' Assigning Nothing sets Selecting to the empty Rectangle, so painting falls back
                ' to Selection.
                currentWidget.Selecting = Nothing
                pbImage.Cursor = Cursors.Default
                Me.resizeMoveHandle = ImageHandler.None
                ' The manual layout is kept from here on; check or size changes no longer re-run
                ' AutoArrange until btnAuto is pressed.
                Me.shouldAutoRearrange = False
                pbImage.Refresh()
            End If
        End If
        ' Cleared on any mouse up, so a later move without a press does not drag.
        currentWidget = Nothing
    End Sub

#End Region

#Region " Pointed object informations "

    ''' <summary>
    ''' Picks the handle and cursor for the point under the pointer: a corner handle within
    ''' resizeTreshold pixels of a corner of the pointed selection, Move elsewhere inside it, None
    ''' outside. It is skipped during a drag so the active handle does not change mid-drag. The one
    ''' call here passes onlyCursor False, so the handle is stored too.
    ''' </summary>
    Private Sub SetCursorAndOrResizeHandle(ByVal mousePos As Point, ByVal onlyCursor As Boolean)
        If pbImage.Capture Then
            Exit Sub
        End If
        Dim handle As ImageHandler = ImageHandler.None
        Dim cursor As Cursor = Cursors.Default
        Dim isActualMove As Boolean = False
        If pbImage.Image Is Nothing Then
            Exit Sub
        End If
        Dim collageStartingX As Integer = (pbImage.Width - pbImage.Image.Width) / 2
        Dim collageStartingY As Integer = (pbImage.Height - pbImage.Image.Height) / 2
        Dim pointedCollage As Widget = GetPointed(mousePos)
        Dim imagePos As Point = FromBoxToImage(mousePos)
        Dim currentlyResized As Rectangle = Rectangle.Empty
        If pointedCollage IsNot Nothing Then
            currentlyResized = pointedCollage.Selection
            isActualMove = currentlyResized.Contains(imagePos)
        End If
        handle = ImageHandler.None
        If isActualMove Then
            handle = ImageHandler.Move
            cursor = Cursors.SizeAll
            ' The corner test uses bitmap pixels relative to the selection. E.g. with selection
            ' 8,8,209,209 and the pointer at image point 20,215, the local point is 12,207; 207 is
            ' at least 193 and 12 is at most 16, so the handle is BottomLeft. Edges away from
            ' corners stay Move.
            Dim localPos As Point = imagePos
            localPos.Offset(0 - currentlyResized.X, 0 - currentlyResized.Y)
            If localPos.Y <= Me.resizeTreshold Then
                If localPos.X <= Me.resizeTreshold Then
                    handle = ImageHandler.TopLeft
                    cursor = Cursors.SizeNWSE
                ElseIf localPos.X >= (currentlyResized.Width - Me.resizeTreshold) Then
                    handle = ImageHandler.TopRight
                    cursor = Cursors.SizeNESW
                End If
            ElseIf localPos.Y >= (currentlyResized.Height - Me.resizeTreshold) Then
                If localPos.X <= Me.resizeTreshold Then
                    handle = ImageHandler.BottomLeft
                    cursor = Cursors.SizeNESW
                ElseIf localPos.X >= (currentlyResized.Width - Me.resizeTreshold) Then
                    handle = ImageHandler.BottomRight
                    cursor = Cursors.SizeNWSE
                End If
            End If
        End If
        pbImage.Cursor = cursor
        If Not onlyCursor Then
            Me.resizeMoveHandle = handle
        End If
    End Sub

#End Region

#Region " From/to image point util "

    ''' <summary>
    ''' Maps a control point to bitmap pixels by subtracting the centring offset, then dividing by
    ''' the zoom scale, which is capped at 1 to match CenterImage. E.g. a 900x600 bitmap in a
    ''' 450x400 box has scale 0.5, shown size 450x300 and offset 0,50, so control point 100,150
    ''' becomes 100,100 and then 200,200. With no image the point comes back unchanged.
    ''' </summary>
    Private Function FromBoxToImage(ByVal p As Point) As Point
        If pbImage.Image IsNot Nothing Then
            Dim imgDim As Size = pbImage.Image.Size
            Dim boxDim As Size = imgDim
            Dim scale As Decimal = Math.Min(1, Math.Min(CDec(pbImage.ClientRectangle.Width) / imgDim.Width, CDec(pbImage.ClientRectangle.Height) / imgDim.Height))
            If scale < 1 Then
                boxDim.Width = imgDim.Width * scale
                boxDim.Height = imgDim.Height * scale
            End If
            Dim offX As Integer = (pbImage.Width - boxDim.Width) / 2
            Dim offY As Integer = (pbImage.Height - boxDim.Height) / 2
            p.Offset(0 - offX, 0 - offY)
            If scale < 1 Then
                p.X = p.X / scale
                p.Y = p.Y / scale
            End If
        End If
        Return p
    End Function

    Private Function FromImageToBox(ByVal p As Point) As Point
        Return p
    End Function

    ''' <summary>
    ''' Despite the shared name, this overload goes the other way: it scales a rectangle in bitmap
    ''' pixels down and adds the centring offset to get control coordinates. With the figures above,
    ''' 200,200,100,100 becomes 100,150,50,50.
    ''' </summary>
    Private Function FromBoxToImage(ByVal r As Rectangle) As Rectangle
        If pbImage.Image IsNot Nothing Then
            Dim imgDim As Size = pbImage.Image.Size
            Dim boxDim As Size = imgDim
            Dim scale As Single = Math.Min(1, Math.Min(CSng(pbImage.ClientRectangle.Width) / imgDim.Width, CSng(pbImage.ClientRectangle.Height) / imgDim.Height))
            If scale < 1 Then
                boxDim.Width = imgDim.Width * scale
                boxDim.Height = imgDim.Height * scale
            End If
            Dim offX As Integer = (pbImage.Width - boxDim.Width) / 2
            Dim offY As Integer = (pbImage.Height - boxDim.Height) / 2
            If scale < 1 Then
                r.X = r.X * scale
                r.Y = r.Y * scale
                r.Width = r.Width * scale
                r.Height = r.Height * scale
            End If
            r.Offset(offX, offY)
        End If
        Return r
    End Function

    Private Function FromImageToBox(ByVal r As Rectangle) As Rectangle
        Return r
    End Function

    ''' <summary>
    ''' Centring offset of the shown bitmap inside the control, computed as in FromBoxToImage;
    ''' Point.Empty when there is no image.
    ''' </summary>
    Private Function GetBoxOffset() As Point
        If pbImage.Image IsNot Nothing Then
            Dim imgDim As Size = pbImage.Image.Size
            Dim boxDim As Size = imgDim
            Dim scale As Single = Math.Min(1, Math.Min(CSng(pbImage.ClientRectangle.Width) / imgDim.Width, CSng(pbImage.ClientRectangle.Height) / imgDim.Height))
            If scale < 1 Then
                boxDim.Width = imgDim.Width * scale
                boxDim.Height = imgDim.Height * scale
            End If
            Dim offX As Integer = (pbImage.Width - boxDim.Width) / 2
            Dim offY As Integer = (pbImage.Height - boxDim.Height) / 2
            Return New Point(offX, offY)
        Else
            Return Point.Empty
        End If
    End Function

#End Region

    ''' <summary>
    ''' Live painting draws the overlays with adorners in control coordinates over the blank canvas.
    ''' </summary>
    Private Sub pbImage_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles pbImage.Paint
        PaintOverlays(e.Graphics, True)
    End Sub

    ''' <summary>
    ''' Draws each checked widget's image inside its rectangle, using Selection and falling back to
    ''' Selecting during a drag. With paintAdorners the rectangle is mapped to the control and
    ''' outlines and handles are added; without it, the rectangle stays in bitmap pixels for baking
    ''' or saving. On the saving tab the live paint exits at once, because the overlays are already
    ''' baked into the bitmap.
    ''' </summary>
    Private Sub PaintOverlays(ByVal gfx As Graphics, ByVal paintAdorners As Boolean)
        If Not Me.isSaving AndAlso ribbonSavingTab.IsSelected AndAlso paintAdorners Then
            Exit Sub
        End If
        If pbImage.Image IsNot Nothing Then
            gfx.SmoothingMode = Drawing.Drawing2D.SmoothingMode.AntiAlias
            gfx.InterpolationMode = Drawing.Drawing2D.InterpolationMode.HighQualityBicubic
            gfx.TextRenderingHint = Drawing.Text.TextRenderingHint.AntiAliasGridFit
            Dim selectedColor As Color = Color.FromArgb(&H33, &H99, &HFF)
            Dim offset As Point = GetBoxOffset()
            Dim offX As Integer = offset.X
            Dim offY As Integer = offset.Y
            If paintAdorners = False Then
                offX = 0
                offY = 0
            End If
            For Each w As Widget In GetSelected()
                Dim current As Rectangle = w.Selection
                Dim selecting As Rectangle = w.Selecting
                Dim s As Rectangle = current
                If s.IsEmpty Then
                    s = selecting
                End If
                If paintAdorners Then
                    s = FromBoxToImage(s)
                End If
                ' The image is fitted, with its aspect ratio kept, inside the square of the
                ' rectangle's shorter side and centred. E.g. an 800x400 image in a 434x209
                ' rectangle gets side 209 and ratio 2, so it is drawn 209x104 (104.5 rounds to
                ' even), offset by 112 and 52 px.
                Dim fw As Integer = Math.Min(s.Width, s.Height)
                Dim fh As Integer = Math.Min(s.Width, s.Height)
                Dim wratio As Single = w.Image.Width / w.Image.Height
                If w.Image.Width > w.Image.Height Then
                    fh = fw / wratio
                Else
                    fw = fw * wratio
                End If
                gfx.DrawImage(w.Image, s.X + (s.Width - fw) \ 2, s.Y + (s.Height - fh) \ 2, fw, fh)
                If paintAdorners AndAlso Not isSaving AndAlso Not ribbonSavingTab.IsSelected Then
                    Using dashPen As New Pen(Color.White, 1)
                        Using outlinePen As New Pen(selectedColor)
                            dashPen.DashStyle = Drawing.Drawing2D.DashStyle.Dash
                            dashPen.DashPattern = {3, 3}
                            dashPen.DashOffset = cropAntOffset
                            gfx.DrawRectangle(outlinePen, s)
                            gfx.DrawRectangle(dashPen, s)
                        End Using
                    End Using
                    ' Handles appear only on rectangles at least 32 px on both sides. Width and
                    ' height grow by one because DrawRectangle covers one pixel past Width and
                    ' Height, so the right and bottom bars line up with the outline.
                    If s.Width >= 32 AndAlso s.Height >= 32 Then
                        s.Width += 1
                        s.Height += 1
                        ' Each corner gets an L of two light-gray bars, one vertical and one
                        ' horizontal.
                        Dim r As New Rectangle(s.X, s.Y, Me.handleThickness, Me.handleLength)
                        gfx.FillRectangle(Brushes.LightGray, r)
                        r = New Rectangle(s.X, s.Y, Me.handleLength, Me.handleThickness)
                        gfx.FillRectangle(Brushes.LightGray, r)
                        r = New Rectangle(s.Right - Me.handleThickness, s.Y, Me.handleThickness, Me.handleLength)
                        gfx.FillRectangle(Brushes.LightGray, r)
                        r = New Rectangle(s.Right - Me.handleLength, s.Y, Me.handleLength, Me.handleThickness)
                        gfx.FillRectangle(Brushes.LightGray, r)
                        r = New Rectangle(s.X, s.Bottom - Me.handleLength, Me.handleThickness, Me.handleLength)
                        gfx.FillRectangle(Brushes.LightGray, r)
                        r = New Rectangle(s.X, s.Bottom - Me.handleThickness, Me.handleLength, Me.handleThickness)
                        gfx.FillRectangle(Brushes.LightGray, r)
                        r = New Rectangle(s.Right - Me.handleThickness, s.Bottom - Me.handleLength, Me.handleThickness, Me.handleLength)
                        gfx.FillRectangle(Brushes.LightGray, r)
                        r = New Rectangle(s.Right - Me.handleLength, s.Bottom - Me.handleThickness, Me.handleLength, Me.handleThickness)
                        gfx.FillRectangle(Brushes.LightGray, r)
                    End If
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Returns a new path that holds just the rectangle r.
    ''' </summary>
    Public Function GetAsLine(ByVal r As Rectangle) As Drawing2D.GraphicsPath
        Dim res As New Drawing2D.GraphicsPath
        res.AddRectangle(r)
        Return res
    End Function

    ''' <summary>
    ''' Re-enables automatic layout and at once replaces any manual arrangement with the grid.
    ''' </summary>
    Private Sub btnAuto_Click(sender As Object, e As EventArgs) Handles btnAuto.Click
        shouldAutoRearrange = True
        AutoArrange()
    End Sub

End Class
