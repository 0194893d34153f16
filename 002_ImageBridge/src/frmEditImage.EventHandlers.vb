Partial Class frmEditImage

    ' Handlers that also fire while InitializeComponent sets the designer's values return while
    ' isLoading is set; ShowImage itself waits for imgOriginal.

    Private Sub frmEditImage_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        ' Mono shrinks the auto-sized button bar to nothing, as its buttons are anchored to its
        ' bottom; it keeps the designer's height.
        Me.pnlEdit.MinimumSize = New Size(0, 34)
        Me.antTimer.Start()
        ' Sets the quality controls for the format and shows the image.
        Me.cmbChangeFormat_SelectedIndexChanged(sender, e)
    End Sub

    ''' <summary>
    ''' Marches the dotted frames of the crop selection and the watermark.
    ''' </summary>
    Private Sub antTimer_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles antTimer.Tick
        Me.cropAntOffset = (Me.cropAntOffset + 1) Mod 8
        Me.dottedPen.DashOffset = Me.cropAntOffset
        If Me.isCropping OrElse Me.isMarking Then Me.pbImage.Invalidate()
    End Sub

#Region " Adjust "

    ''' <summary>
    ''' A slider moved: its spin box shows the offset from neutral (quality as it is), the reset
    ''' buttons show while a value differs from neutral, and the image is redrawn.
    ''' </summary>
    Private Sub trbBrightness_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles trbBrightness.ValueChanged, trbContrast.ValueChanged, nudColorTemp.ValueChanged, trbQuality.ValueChanged
        If Me.isLoading OrElse Me.lockSlider Then Return
        Me.lockSlider = True
        Me.rseBrightness.Value = Me.trbBrightness.Value - 100
        Me.rseContrast.Value = Me.trbContrast.Value - 100
        Me.rseTemper.Value = Me.nudColorTemp.Value - 100
        Me.rseQuality.Value = Me.trbQuality.Value
        Me.lockSlider = False

        Me.btnAdjustReset.Visible = (Me.trbBrightness.Value <> 100 OrElse Me.trbContrast.Value <> 100)
        Me.btnTempReset.Visible = (Me.nudColorTemp.Value <> 100)
        Me.ShowImage()
    End Sub

    ''' <summary>
    ''' A spin box changed: its slider follows, whose handler redraws.
    ''' </summary>
    Private Sub rseBrightness_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles rseBrightness.ValueChanged, rseContrast.ValueChanged, rseTemper.ValueChanged, rseQuality.ValueChanged
        If Me.isLoading OrElse Me.lockSlider Then Return
        Me.trbBrightness.Value = CInt(Me.rseBrightness.Value) + 100
        Me.trbContrast.Value = CInt(Me.rseContrast.Value) + 100
        Me.nudColorTemp.Value = CInt(Me.rseTemper.Value) + 100
        Me.trbQuality.Value = CInt(Me.rseQuality.Value)
    End Sub

    Private Sub btnAdjustReset_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnAdjustReset.Click
        Me.lockSlider = True
        Me.trbBrightness.Value = 100
        Me.trbContrast.Value = 100
        Me.rseBrightness.Value = 0
        Me.rseContrast.Value = 0
        Me.lockSlider = False
        Me.btnAdjustReset.Visible = False
        Me.ShowImage()
    End Sub

    Private Sub btnTempReset_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnTempReset.Click
        Me.lockSlider = True
        Me.nudColorTemp.Value = 100
        Me.rseTemper.Value = 0
        Me.lockSlider = False
        Me.btnTempReset.Visible = False
        Me.ShowImage()
    End Sub

    Private Sub btnResizeReset_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnResizeReset.Click
        ' alreadyCalled keeps the size handler from deriving one box from the other.
        Me.alreadyCalled = True
        Me.nudWidth.Value = CDec(Me.imgOriginal.Width)
        Me.nudHeight.Value = CDec(Me.imgOriginal.Height)
        Me.alreadyCalled = False
        Me.btnResizeReset.Visible = False
        Me.ShowImage()
    End Sub

    ''' <summary>
    ''' The white background applies only to a square image, the shadow colour only with the
    ''' shadow.
    ''' </summary>
    Private Sub cbMakeSquare_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cbMakeSquare.CheckedChanged, cbMakeSquareWhite.CheckedChanged, cbMarkGlow.CheckedChanged
        Me.cbMakeSquareWhite.Enabled = Me.cbMakeSquare.Checked
        Me.btnGlow.Enabled = Me.cbMarkGlow.Checked
        Me.ShowImage()
    End Sub

#End Region

#Region " Watermark "

    Private Sub nudOpacity_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles nudOpacity.ValueChanged, nudOpacity.TextChanged, nudScale.ValueChanged, nudScale.TextChanged, tbMarkText.TextChanged
        Me.ShowImage()
    End Sub

    Private Sub rbMarkImage_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles rbMarkImage.CheckedChanged, rbMarkText.CheckedChanged
        Me.tbMarkImage.Enabled = Me.rbMarkImage.Checked
        Me.tbMarkText.Enabled = Me.rbMarkText.Checked
        Me.ShowImage()
    End Sub

    Private Sub btnMarkBrowse_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnMarkBrowse.Click
        If Me.ofdImage.ShowDialog(Me) <> DialogResult.OK Then Return
        Try
            Dim previous As Image = Me.imgMarkImageCache
            Me.imgMarkImageCache = Image.FromFile(Me.ofdImage.FileName)
            If previous IsNot Nothing Then previous.Dispose()
        Catch ex As Exception
            MessageBox.Show("Could not open the image: " & ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return
        End Try
        Me.tbMarkImage.Text = Me.ofdImage.FileName
        Me.rbMarkImage.Checked = True
        Me.ShowImage()
    End Sub

    Private Sub btnSelectFont_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSelectFont.Click
        If Me.fontSelector.ShowDialog(Me) <> DialogResult.OK Then Return
        Me.rbMarkText.Checked = True
        Me.ShowImage()
    End Sub

    Private Sub btnGlow_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnGlow.Click
        If Me.glowSelector.ShowDialog(Me) = DialogResult.OK Then Me.ShowImage()
    End Sub

    ''' <summary>
    ''' A preset puts the mark flush with the chosen edges, and keeps it there until it is dragged.
    ''' </summary>
    Private Sub cmbPosition_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cmbPosition.SelectedIndexChanged
        If Me.isLoading Then Return
        Me.isPerfectlyPositioned = True
        Me.PlaceMark(Me.pbImage.Image.Size)
        Me.ShowImage()
    End Sub

#End Region

#Region " Save "

    ''' <summary>
    ''' Quality applies only to JPG.
    ''' </summary>
    Private Sub cmbChangeFormat_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cmbChangeFormat.SelectedIndexChanged
        Me.lblQuality.Enabled = (CStr(Me.cmbChangeFormat.SelectedItem) = "JPG")
        Me.trbQuality.Enabled = Me.lblQuality.Enabled
        Me.rseQuality.Enabled = Me.lblQuality.Enabled
        Me.lblQualityPerCent.Enabled = Me.lblQuality.Enabled
        Me.ShowImage()
    End Sub

    ''' <summary>
    ''' The Save tab shows the encoded result, the others the edited image.
    ''' </summary>
    Private Sub ribbon_TabSelected(ByVal sender As Object, ByVal args As Telerik.WinControls.UI.TabEventArgs) Handles ribbon.TabSelected
        Me.ShowImage()
    End Sub

#End Region

#Region " Mouse: crop selection and watermark dragging "

    ' pbImage shows the image at its own size, so mouse positions are image pixels.

    Private Sub pbImage_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles pbImage.MouseDown
        If e.Button <> MouseButtons.Left Then Return
        Me.lastMousePos = e.Location
        If Me.isCropping Then
            ' Outside the selection a new one starts; on it, MouseMove's hover chose the handle.
            If Me.resizeMoveHandle = ImageHandler.None Then Me.cropSelection = Rectangle.Empty
            Me.cropSelecting = Me.cropSelection
        ElseIf Me.isMarking AndAlso New Rectangle(Me.markLocation, Me.markSize).Contains(e.Location) Then
            Me.resizeMoveHandle = ImageHandler.Move
        End If
    End Sub

    Private Sub pbImage_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs) Handles pbImage.MouseMove
        If e.Button <> MouseButtons.Left Then
            Me.SetHandleAndCursor(e.Location)
            Return
        End If

        Dim dx As Integer = e.X - Me.lastMousePos.X
        Dim dy As Integer = e.Y - Me.lastMousePos.Y
        If Me.isCropping Then
            Dim bounds As New Rectangle(Point.Empty, Me.pbImage.Image.Size)
            Dim r As Rectangle = Me.cropSelection
            Dim l As Integer = r.Left, t As Integer = r.Top, rr As Integer = r.Right, b As Integer = r.Bottom
            ' The dragged corner or edges follow the mouse from where the button went down; a
            ' corner dragged past the opposite one turns the selection over.
            Select Case Me.resizeMoveHandle
                Case ImageHandler.None : l = Me.lastMousePos.X : t = Me.lastMousePos.Y : rr = e.X : b = e.Y
                Case ImageHandler.Move : l += dx : rr += dx : t += dy : b += dy
                Case ImageHandler.TopLeft : l += dx : t += dy
                Case ImageHandler.TopRight : rr += dx : t += dy
                Case ImageHandler.BottomLeft : l += dx : b += dy
                Case ImageHandler.BottomRight : rr += dx : b += dy
            End Select
            r = Rectangle.FromLTRB(Math.Min(l, rr), Math.Min(t, b), Math.Max(l, rr), Math.Max(t, b))
            ' A moved selection is pushed back inside the image; any other is clipped to it.
            If Me.resizeMoveHandle = ImageHandler.Move Then
                r.X = Math.Max(0, Math.Min(r.X, bounds.Width - r.Width))
                r.Y = Math.Max(0, Math.Min(r.Y, bounds.Height - r.Height))
            End If
            Me.cropSelecting = Rectangle.Intersect(r, bounds)
            Me.pbImage.Invalidate()
        ElseIf Me.resizeMoveHandle = ImageHandler.Move Then
            ' The mark follows the mouse and is no longer at a preset.
            Me.markLocation.Offset(dx, dy)
            Me.lastMousePos = e.Location
            Me.cbCustomPos.Enabled = True
            Me.isPerfectlyPositioned = False
            Me.pbImage.Invalidate()
        End If
    End Sub

    Private Sub pbImage_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles pbImage.MouseUp
        If e.Button <> MouseButtons.Left Then Return
        Dim markDragged As Boolean = Not Me.isCropping AndAlso Me.resizeMoveHandle = ImageHandler.Move
        If Me.isCropping Then
            Me.cropSelection = Me.cropSelecting
            Me.cropSelecting = Rectangle.Empty
        End If
        Me.resizeMoveHandle = ImageHandler.None
        Me.SetHandleAndCursor(e.Location)
        If markDragged Then Me.ShowImage() Else Me.pbImage.Invalidate()
    End Sub

    ''' <summary>
    ''' Over the crop selection: a corner within resizeTreshold resizes, the rest moves it. Over the
    ''' watermark: it moves.
    ''' </summary>
    Private Sub SetHandleAndCursor(ByVal p As Point)
        Dim r As Rectangle = Me.cropSelection
        Dim handle As ImageHandler = ImageHandler.None
        Dim cursor As Cursor = If(Me.isCropping, Cursors.Cross, Cursors.Default)
        If Me.isCropping AndAlso r.Width > 0 AndAlso r.Height > 0 AndAlso Rectangle.Inflate(r, 1, 1).Contains(p) Then
            Dim left As Boolean = p.X - r.Left <= Me.resizeTreshold
            Dim right As Boolean = r.Right - p.X <= Me.resizeTreshold
            Dim top As Boolean = p.Y - r.Top <= Me.resizeTreshold
            Dim bottom As Boolean = r.Bottom - p.Y <= Me.resizeTreshold
            If top AndAlso left Then
                handle = ImageHandler.TopLeft
            ElseIf top AndAlso right Then
                handle = ImageHandler.TopRight
            ElseIf bottom AndAlso left Then
                handle = ImageHandler.BottomLeft
            ElseIf bottom AndAlso right Then
                handle = ImageHandler.BottomRight
            Else
                handle = ImageHandler.Move
            End If
            cursor = If(handle = ImageHandler.Move, Cursors.SizeAll, If(handle = ImageHandler.TopLeft OrElse handle = ImageHandler.BottomRight, Cursors.SizeNWSE, Cursors.SizeNESW))
        ElseIf Not Me.isCropping AndAlso Me.isMarking AndAlso New Rectangle(Me.markLocation, Me.markSize).Contains(p) Then
            cursor = Cursors.SizeAll
        End If
        Me.resizeMoveHandle = If(Me.isCropping, handle, ImageHandler.None)
        Me.pbImage.Cursor = cursor
    End Sub

    ''' <summary>
    ''' Draws the crop selection with its corner handles and the frame round the watermark; the
    ''' frames march with antTimer. Nothing is drawn while saving.
    ''' </summary>
    Private Sub pbImage_Paint(ByVal sender As Object, ByVal e As PaintEventArgs) Handles pbImage.Paint
        If Me.isSaving Then Return
        Dim r As Rectangle = If(Me.cropSelecting.Width > 0 OrElse Me.cropSelecting.Height > 0, Me.cropSelecting, Me.cropSelection)
        If Me.isCropping AndAlso r.Width > 0 AndAlso r.Height > 0 Then
            e.Graphics.DrawRectangle(Pens.Black, r)
            e.Graphics.DrawRectangle(Me.dottedPen, r)
            ' An L of two handleLength x handleThickness bars in each corner, when they fit.
            If r.Width >= 2 * Me.handleLength AndAlso r.Height >= 2 * Me.handleLength Then
                For Each x As Integer In {r.Left, r.Right + 1 - Me.handleLength}
                    For Each y As Integer In {r.Top, r.Bottom + 1 - Me.handleLength}
                        Dim barX As Integer = If(x = r.Left, x, r.Right + 1 - Me.handleThickness)
                        Dim barY As Integer = If(y = r.Top, y, r.Bottom + 1 - Me.handleThickness)
                        e.Graphics.FillRectangle(Brushes.LightGray, x, barY, Me.handleLength, Me.handleThickness)
                        e.Graphics.FillRectangle(Brushes.LightGray, barX, y, Me.handleThickness, Me.handleLength)
                    Next
                Next
            End If
        End If
        If Me.isMarking AndAlso Me.markSize.Width > 0 Then
            e.Graphics.DrawRectangle(Pens.Black, New Rectangle(Me.markLocation, Me.markSize))
            e.Graphics.DrawRectangle(Me.dottedPen, New Rectangle(Me.markLocation, Me.markSize))
        End If
    End Sub

#End Region

End Class
