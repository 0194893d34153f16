' Sets up an image editing form from a source image, its URL and identifiers, then lets the user
' crop, watermark, resize and rotate it with each change redrawn through ShowImage. The
' constructor stores the image, takes a file name and upper-case extension from the URL, and seeds
' the format, resize and rotate controls. It then reads saved watermark, quality and save
' preferences from frmOptions.GetWatermakingPrefs and turns the stored position string into a
' combo index and a mark location. The handlers below update the crop and mark flags or the size
' boxes before redrawing.
Imports Telerik.WinControls
Imports Telerik.WinControls.Primitives

Partial Friend Class frmEditImage
    Inherits System.Windows.Forms.Form

    ' declare variables
    Private imgRatio As Single = 1.0F
    ''' <summary>
    ''' Guards nudWidth_ValueChanged against re-entry, because writing the paired size box raises
    ''' ValueChanged and TextChanged again and the two boxes would otherwise keep recomputing each
    ''' other.
    ''' </summary>
    Private alreadyCalled As Boolean = False

    ' declare variables

    ' save variables

    ' crop variables
    Private isCropping As Boolean = False
    Private isCropped As Boolean = False
    Private cropSelectionZoomRatio As Single = 1
    Private minimumCropLength As Integer = 16
    Private cropSelection As Rectangle = New Rectangle
    Private cropSelecting As Rectangle = New Rectangle

    ' resize variables
    Private resizeMoveHandle As ImageHandler = ImageHandler.None
    Private resizeTreshold As Integer = 16

    Private handleLength As Integer = 16
    Private handleThickness As Integer = 4

    Private isCroppingMode As Boolean = False

    ' watermark variables
    Private isWatermarkMode As Boolean = False
    Private isMarking As Boolean = False
    Private isMarked As Boolean = False
    Private markLocation As Point = New Point
    Private markSize As Size = New Size
    Private saveNewMarkLocation As Boolean = True

    Private isLoading As Boolean = True
    Private isSaving As Boolean = False

    Private hasSuggestedCrop As Boolean = False
    Private hasSuggestedMark As Boolean = False
    Private isPerfectlyPositioned As Boolean = False
    Private lockSlider As Boolean = False

    Public Sub New(ByVal img As Image, ByVal url As String, ByVal source As ImageZoomSource, ByVal imageId As Integer, ByVal productId As String, ByVal isCroppingMode As Boolean, ByVal isWatermarkMode As Boolean)

        MyBase.New()

        ' The Me.InitializeComponent call is required for Windows Form Designer support.
        Me.InitializeComponent()
        ' Cleared straight after InitializeComponent, so it is already False while the constructor
        ' assigns the control values below.
        Me.isLoading = False

        Me.ribbonEditTab.IsSelected = True
        Me.isCroppingMode = isCroppingMode
        Me.isWatermarkMode = isWatermarkMode

        ' initialize the dotted pen
        Me.dottedPen = New System.Drawing.Pen(Color.White, 1.0F)
        Me.dottedPen.DashStyle = Drawing2D.DashStyle.Dash

        Me.Font = SystemFonts.MessageBoxFont
        MyBase.Icon = My.Resources.core

        Me.urlOriginal = url

        ' save variables
        Me.source = source
        Me.imageId = imageId
        Me.productId = productId

        ' set image
        Me.imgOriginal = img

        ' The boxes' 5000 limit bounds resizing; they still take a larger original's size.
        Me.nudWidth.Maximum = Math.Max(Me.nudWidth.Maximum, CDec(img.Width))
        Me.nudHeight.Maximum = Math.Max(Me.nudHeight.Maximum, CDec(img.Height))
        ' These assignments raise ValueChanged, but the handler returns early unless
        ' cmbResizeImage is on index 4.
        Me.nudWidth.Value = CDec(img.Width)
        Me.nudHeight.Value = CDec(img.Height)
        ' VB's / operator divides in floating point, so an 800x600 image gives 0.75 rather than 0.
        ' Later code multiplies a width by this value, or divides a height by it, to keep the
        ' aspect ratio.
        Me.imgRatio = CSng(img.Height / img.Width)

        Try

            If Not IO.Path.IsPathRooted(url) Then
                url = New Uri(url).LocalPath
            End If

            Me.imgFilename = IO.Path.GetFileNameWithoutExtension(url)

            Me.imgExt = IO.Path.GetExtension(url)
            ' Turns ".jpg" into "JPG" so it can match the items of cmbChangeFormat by IndexOf.
            Me.imgExt = Me.imgExt.Replace(".", "")
            Me.imgExt = Me.imgExt.ToUpper()

        Catch

        End Try

        If String.IsNullOrEmpty(Me.imgExt) Then
            Me.imgExt = "JPG"
        End If

        Me.cmbChangeFormat.SelectedIndex = Me.cmbChangeFormat.Items.IndexOf(Me.imgExt)

        ' IndexOf returns -1 for a format that is not in the list. The first item is then selected
        ' and imgExt is made to agree with it.
        If Me.cmbChangeFormat.SelectedIndex < 0 Then
            Me.cmbChangeFormat.SelectedIndex = 0

            Me.imgExt = CStr(Me.cmbChangeFormat.SelectedItem)
        End If

        If (Me.cmbResizeImage.SelectedIndex < 0) Then
            Me.cmbResizeImage.SelectedIndex = 0
        End If

        Me.cmbRotate.SelectedIndex = 0

        ' Checking cbCrop raises cbCrop_CheckedChanged, which sets isCropping and redraws.
        If (Me.isCroppingMode) Then
            ribbonCropTab.IsSelected = True
            cbCrop.Checked = True
        End If


        Dim tempLoc As Point = New Point


        ' The whole preference block sits in one Try, so a failure anywhere in it leaves the
        ' remaining controls with the values they already had.
        Try ''watermark section!

            Dim useImage As Boolean = True
            Dim imagePath As String = Nothing
            Dim markText As String = Nothing
            Dim position As String = ""
            Dim imgOpacity As Integer = 100
            Dim imgScale As Integer = 100
            Dim glow As Boolean = True
            Dim glowColor As Integer = 16777215
            Dim fontColor As Integer = 0
            Dim markTextFont As Font = Nothing
            Dim resizeto As String = Nothing
            Dim resizeSize As Size = Size.Empty
            Dim quality As Integer = 100
            Dim AllwaysOverwrite As Boolean = Me.rbSaveOverwriteAlways.Checked

            Global.ImageBridge.frmOptions.GetWatermakingPrefs(useImage, imagePath, markText, position, imgOpacity, imgScale, _
                                                              glow, glowColor, markTextFont, fontColor, quality, resizeto, AllwaysOverwrite)


            Me.trbQuality.Value = quality
            Me.rseQuality.Value = CDec(quality)

            Try


                ' resizeto holds "W,H", so "1024,768" gives 1024x768. Selecting index 4 turns on
                ' custom resizing before nudWidth is set, so the width handler runs and can derive
                ' the height. A malformed string throws in Split indexing or CInt, and the inner
                ' Catch swallows it.
                If Not String.IsNullOrEmpty(resizeto) Then

                    Dim xy() As String = resizeto.Split(","c)

                    resizeSize.Width = CInt(xy(0))
                    resizeSize.Height = CInt(xy(1))

                    If Not resizeSize.IsEmpty Then
                        Me.cmbResizeImage.SelectedIndex = 4

                        Me.nudWidth.Value = resizeSize.Width

                    End If

                End If
            Catch

            End Try

            ' rbSaveNew is the inverse of the always-overwrite preference, and the one-time
            ' overwrite option always starts unchecked.
            Me.rbSaveNew.Checked = Not AllwaysOverwrite
            Me.rbSaveOverwrite.Checked = False
            Me.rbSaveOverwriteAlways.Checked = AllwaysOverwrite

            ' The save-mode choices are hidden for every source except LocalFolder.
            If Not Me.source = ImageZoomSource.LocalFolder Then


                Me.rbSaveNew.Visible = False
                Me.rbSaveOverwrite.Visible = False
                Me.rbSaveOverwriteAlways.Visible = False

            End If

            Me.rbMarkImage.Checked = useImage
            Me.rbMarkText.Checked = Not useImage

            ' If the mark image path is missing or unreadable, the cache and the path text box
            ' keep their previous values.
            Try
                Me.imgMarkImageCache = Image.FromFile(imagePath)
                Me.tbMarkImage.Text = imagePath

            Catch
            End Try

            Me.tbMarkText.Text = markText

            ' Defaults to index 4, the same index that the "CC" code selects below.
            If (Me.cmbPosition.SelectedIndex < 0) Then
                Me.cmbPosition.SelectedIndex = 4
            End If

            Me.nudOpacity.Value = CDec(imgOpacity)
            Me.nudScale.Value = CDec(imgScale)

            Me.cbMarkGlow.Checked = glow
            Me.glowSelector.Color = Color.FromArgb(glowColor)

            Me.fontSelector.Font = markTextFont
            Me.fontSelector.Color = Color.FromArgb(fontColor)

            Try

                ' position is "tx;ty;CODE". tx and ty are offsets from the chosen edges, and the
                ' code picks the corner, edge or centre. For example, "10;20;BR" on an 800x600
                ' image with a 100x50 mark gives x2 = 800-100-10 = 690 and y2 = 600-50-20 = 530.
                ' The centred coordinates x1 and y1 ignore the offsets.
                Dim xy() As String = position.Split(";"c)

                Dim tx As Integer = CInt(xy(0))
                Dim ty As Integer = CInt(xy(1))
                Dim x1 As Integer = CInt(Me.pbImage.Image.Width / 2 - Me.markSize.Width / 2)
                Dim y1 As Integer = CInt(Me.pbImage.Image.Height / 2 - Me.markSize.Height / 2)
                Dim x2 As Integer = Me.pbImage.Image.Width - Me.markSize.Width - tx
                Dim y2 As Integer = Me.pbImage.Image.Height - Me.markSize.Height - ty

                Select Case xy(2)

                    Case "TL"

                        Me.cmbPosition.SelectedIndex = 0
                        tempLoc.X = tx
                        tempLoc.Y = ty

                    Case "TC"
                        Me.cmbPosition.SelectedIndex = 1
                        tempLoc.X = x1
                        tempLoc.Y = ty

                    Case "TR"
                        Me.cmbPosition.SelectedIndex = 2
                        tempLoc.X = x2
                        tempLoc.Y = ty

                    Case "CL"
                        Me.cmbPosition.SelectedIndex = 3
                        tempLoc.X = tx
                        tempLoc.Y = y1

                    Case "CC"
                        Me.cmbPosition.SelectedIndex = 4
                        tempLoc.X = x1
                        tempLoc.Y = y1

                    Case "CR"
                        Me.cmbPosition.SelectedIndex = 5
                        tempLoc.X = x2
                        tempLoc.Y = y1


                    Case "BL"
                        Me.cmbPosition.SelectedIndex = 6
                        tempLoc.X = tx
                        tempLoc.Y = y2


                    Case "BC"
                        Me.cmbPosition.SelectedIndex = 7
                        tempLoc.X = x1
                        tempLoc.Y = y2

                    Case "BR"
                        Me.cmbPosition.SelectedIndex = 8
                        tempLoc.X = x2
                        tempLoc.Y = y2

                End Select

                ' A trailing "@" also ends up in the third field, for example "BR@", which matches
                ' no Case. The current markLocation is then kept, and otherwise cbCustomPos is
                ' checked.
                If position.EndsWith("@") Then
                    tempLoc = Me.markLocation

                Else
                    Me.cbCustomPos.Checked = True

                End If


            Catch

            End Try

            ' A location is kept only if it falls inside the original image. Contains excludes the
            ' right and bottom edges, so X = 800 on an 800-wide image is rejected, and so is a
            ' negative x2 from a mark wider than the image.
            Dim fullSizeRect As Rectangle = New Rectangle(0, 0, imgOriginal.Width, imgOriginal.Height)

            If fullSizeRect.Contains(tempLoc) Then
                Me.markLocation = tempLoc
            End If


        Catch

        End Try

        ' Checking cbMark raises cbMark_CheckedChanged, which sets isMarking and redraws.
        If (Me.isWatermarkMode) Then
            Me.cbMark.Checked = True

            ribbonWatermarkTab.IsSelected = True
        End If

        ' Final redraw once every control reflects the loaded preferences.
        Me.ShowImage()

    End Sub

    ''' <summary>
    ''' Toggling crop resets isCropped, so any earlier crop state is discarded before the redraw.
    ''' </summary>
    Private Sub cbCrop_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cbCrop.CheckedChanged
        Me.isCropping = Me.cbCrop.Checked
        Me.isCropped = False

        Me.ShowImage()
    End Sub

    ''' <summary>
    ''' Same pattern as cropping: toggling the watermark resets isMarked before the redraw.
    ''' </summary>
    Private Sub cbMark_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cbMark.CheckedChanged
        Me.isMarking = Me.cbMark.Checked
        Me.isMarked = False

        Me.ShowImage()
    End Sub

    Private Sub cmbResizeImage_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cmbResizeImage.SelectedIndexChanged
        Me.ShowImage()

        ' The reset button appears only while either size box differs from the original
        ' dimensions.
        Me.btnResizeReset.Visible = (Me.nudWidth.Value <> CDec(Me.imgOriginal.Width) OrElse Me.nudHeight.Value <> CDec(Me.imgOriginal.Height))
    End Sub

    ''' <summary>
    ''' One handler serves the rotate combo and the custom-angle box. Index 4 is the custom-angle
    ''' choice, and the box and its label appear only for it.
    ''' </summary>
    Private Sub cmbRotate_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cmbRotate.SelectedIndexChanged, nudCustomRotate.ValueChanged, nudCustomRotate.Leave
        ' toggle visibility
        Me.nudCustomRotate.Visible = (Me.cmbRotate.SelectedIndex = 4)
        Me.lblCustomRotate.Visible = (Me.cmbRotate.SelectedIndex = 4)

        Me.ShowImage()
    End Sub

    Private Sub nudWidth_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles nudWidth.ValueChanged, nudHeight.ValueChanged, nudHeight.TextChanged, nudWidth.TextChanged
        ' Size edits matter only in custom resize mode (index 4). alreadyCalled stops the nested
        ' event raised when this handler writes the other box.
        If (Me.alreadyCalled) OrElse (Not Me.cmbResizeImage.SelectedIndex = 4) Then
            Return
        End If

        Me.alreadyCalled = True

        Dim cntl As Control = CType(sender, Control)

        ' A disabled sender skips the recalculation, but the reset button is still updated below.
        If cntl.Enabled Then


            Dim w As Single = Convert.ToSingle(Me.nudWidth.Value)
            Dim h As Single = Convert.ToSingle(Me.nudHeight.Value)

            If Me.cbRetainAspect.Checked Then
                If (cntl Is Me.nudWidth) Then
                    ' set height
                    h = w * imgRatio

                    If (h < Convert.ToSingle(Me.nudHeight.Minimum)) Then
                        Me.nudHeight.Value = Me.nudHeight.Minimum
                    ElseIf (h > Convert.ToSingle(Me.nudHeight.Maximum)) Then
                        Me.nudHeight.Value = Me.nudHeight.Maximum
                    Else
                        Me.nudHeight.Value = CDec(h)
                    End If

                ElseIf (cntl Is Me.nudHeight) Then

                    ' set width
                    w = h / imgRatio

                    If (w < Convert.ToSingle(Me.nudWidth.Minimum)) Then
                        Me.nudWidth.Value = Me.nudWidth.Minimum
                    ElseIf (w > Convert.ToSingle(Me.nudWidth.Maximum)) Then
                        Me.nudWidth.Value = Me.nudWidth.Maximum
                    Else
                        Me.nudWidth.Value = CDec(w)
                    End If
                End If

            End If


            ' CInt rounds half to even, so 562.5 becomes 562 before it reaches ShowImage.
            Me.ShowImage(CInt(w), CInt(h))

        End If

        Me.btnResizeReset.Visible = (Me.nudWidth.Value <> CDec(Me.imgOriginal.Width) OrElse Me.nudHeight.Value <> CDec(Me.imgOriginal.Height))
        ' Cleared at the end so the next user edit is handled again.
        Me.alreadyCalled = False
    End Sub

    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

End Class
