' Drives the search half of the main form: choosing a source folder, paging through SKU search
' results, pausing or stopping thumbnail loads, and filling the details area when a SKU is picked.
' The search buttons set pageNumber and call Get10Products or Get10ProductsMagento, depending on
' frmOptions. Selecting a result runs lvSKUsFound_SelectedIndexChanged. In GetUseMagento mode it
' hands the work to imageLoadThread. Otherwise it reads the image list from the web service or
' GetProductImages and places each image in the gallery, main-description, supplement or other
' boxes. global_vars.StopLoading, _selectionRun and lastVerticalScroll are shared across these
' handlers, and the loops call DoEvents, so the stop buttons, a new selection or closing the form
' can cut a load short.
Imports System.Threading
Imports Microsoft.WindowsAPICodePack.Dialogs

Partial Public Class frmRoot
    Inherits System.Windows.Forms.Form

    ' ******************************************************************************************************************

    'Used to indicate that the search results box needs to be redrawn after a file operation

    ' ******************************************************************************************************************

#Region "Dialogs"

    ''' <summary>
    ''' On OK, the chosen path replaces tbFolder, is saved as SourcePath and reloads lvExpl; on
    ''' cancel nothing changes.
    ''' </summary>
    Private Sub btnBrowse_Click(sender As Object, e As EventArgs) Handles btnBrowse.Click
        fbd.InitialDirectory = tbFolder.Text
        fbd.IsFolderPicker = True
        Dim result = fbd.ShowDialog()
        If (result = CommonFileDialogResult.Ok) Then
            tbFolder.Text = fbd.FileName
            ' The option is saved before the list reload, so the folder is remembered even if
            ' UpdateListView throws.
            frmOptions.SetValue("SourcePath", tbFolder.Text)

            lvExpl.UpdateListView(tbFolder.Text)
        End If
    End Sub
#End Region

#Region "SKU Searching"

    ''' <summary>
    ''' Uses web services to perform the SKU search
    ''' </summary>
    Private Sub btnSearchSKU_Click(sender As Object, e As EventArgs) Handles btnSearchSKU.Click
        ' A new search always restarts at page 0, while Next and Previous step pageNumber from
        ' wherever it is.
        pageNumber = 0
        _renewView = True

        If frmOptions.GetUseMagento Then
            ' --------------------------------------------------------------------------------------
            ' - CR: Search must cancel getting full product list.                                  -
            ' --------------------------------------------------------------------------------------
            If (Not imageLoadThread Is Nothing) AndAlso imageLoadThread.IsAlive Then imageLoadThread.Abort()

            ' The progress bar is hidden and the label takes over, because the aborted image load
            ' no longer updates either.
            pbImages.Visible = False
            lblImages.Text = "Searching for products. Please wait..."

            Get10ProductsMagento()
        Else
            Get10Products()
        End If
    End Sub

    ''' <summary>
    ''' Uses web services to perform the Next SKU search
    ''' </summary>
    Private Sub btnSearchNext_Click(sender As Object, e As EventArgs) Handles btnSearchNext.Click
        ' Only pageNumber changes before refetching; unlike a new search, a running
        ' imageLoadThread is not aborted here.
        pageNumber += 1

        If frmOptions.GetUseMagento Then
            Get10ProductsMagento()
        Else
            Get10Products()
        End If
    End Sub

    ''' <summary>
    ''' Uses web services to perform the Previous SKU search
    ''' </summary>
    Private Sub btnSearchPrevious_Click(sender As Object, e As EventArgs) Handles btnSearchPrevious.Click
        ' Steps back one page and refetches through the same source choice as Next.
        pageNumber -= 1

        If frmOptions.GetUseMagento Then
            Get10ProductsMagento()
        Else
            Get10Products()
        End If
    End Sub
#End Region

#Region "Pause thumbs loading"


    ''' <summary>
    ''' Toggles pause on all five thumbnail lists in one click. v ends True if any list reports
    ''' Suspended after its toggle, so one paused list is enough for the button to read Continue.
    ''' </summary>
    Private Sub btnStop_Click(sender As Object, e As EventArgs) Handles btnStop.Click
        Dim v As Boolean = False
        If lvExpl.ToggleThreadPause() = System.Threading.ThreadState.Suspended Then v = True
        If lvWeb.ToggleThreadPause() = System.Threading.ThreadState.Suspended Then v = True
        If lvWebGoogle.ToggleThreadPause() = System.Threading.ThreadState.Suspended Then v = True
        If lvWebMSN.ToggleThreadPause() = System.Threading.ThreadState.Suspended Then v = True
        If lvWebFlickr.ToggleThreadPause() = System.Threading.ThreadState.Suspended Then v = True

        If v Then
            btnStop.Text = "Continue"
            btnStop.Enabled = True
        Else
            btnStop.Text = "Stop"
        End If

        ' Browsing is re-enabled whichever state the lists end up in.
        btnBrowse.Enabled = True

        ' Any pending zoom image download is cancelled as well; an exception from CancelAsync is
        ' swallowed so the pause toggle above still stands.
        Try
            pbImageZoom.CancelAsync()
        Catch
        End Try
    End Sub

    Private Sub btnStopImages_Click(sender As Object, e As EventArgs) Handles btnStopImages.Click
        ' The loading loops check StopLoading. The Magento load also runs on imageLoadThread, so that
        ' thread is aborted.
        global_vars.StopLoading = True

        ' An abort is only attempted on a thread that exists and is still running.
        If (Not imageLoadThread Is Nothing) AndAlso imageLoadThread.IsAlive Then imageLoadThread.Abort()
    End Sub
#End Region

    ''' <summary>
    ''' Updates the product details automatically.
    ''' </summary>
    Public Sub RefreshProductDetails()
        ' Callable from worker threads: Invoke re-runs this method on the UI thread and blocks the
        ' caller until it returns.
        If Me.InvokeRequired Then
            Me.Invoke(New RefreshProductDetailsDelegate(AddressOf RefreshProductDetails))
        Else
            ' The scroll position is saved first because the selection handler copies
            ' lastVerticalScroll into topInd and resets it to 0, so a refresh keeps the panel
            ' where it was while a user selection starts at the top.
            lastVerticalScroll = pnlImages.VerticalScroll.Value
            lvSKUsFound_SelectedIndexChanged(Me, EventArgs.Empty)
        End If
    End Sub

    Private Sub pnlOtherRecycle_Layout(sender As Object, e As LayoutEventArgs) Handles pnlOtherRecycle.Layout
        ' The panel takes the taller of its two children; e.g. heights 300 and 180 give 300.
        pnlOtherRecycle.Height = Math.Max(pnlpiOther.Height, piRecycler.Height)
    End Sub

    Private Sub lvSKUsFound_MouseDown(sender As Object, e As MouseEventArgs) Handles lvSKUsFound.MouseDown
        ' Each right click replaces the list's context menu with a new empty one whose Popup runs
        ' miApp_Click, so that handler runs every time the menu opens.
        If e.Button = MouseButtons.Right Then
            If lvSKUsFound.ContextMenu IsNot Nothing Then
                ' The previous menu is disposed before it is replaced, so menus do not pile up
                ' across clicks.
                lvSKUsFound.ContextMenu.Dispose()
                lvSKUsFound.ContextMenu = Nothing
            End If

            lvSKUsFound.ContextMenu = New ContextMenu
            AddHandler lvSKUsFound.ContextMenu.Popup, AddressOf miApp_Click
        End If
    End Sub

    Private Sub lvSKUsFound_ItemActivate(sender As Object, e As EventArgs) Handles lvSKUsFound.ItemActivate
        If frmOptions.GetUseMagento Then
            lblImages.Text = "Opening product info..."
            ' DoEvents lets the label repaint before the edit handler runs.
            Application.DoEvents()
            pbImages.Visible = False
        Else
            ' In the other modes the progress bar is shown while the editor opens.
            pbImages.Visible = True
        End If

        miEditProduct_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Counts the runs of lvSKUsFound_SelectedIndexChanged, the latest last.
    ''' </summary>
    Private _selectionRun As Integer

    ''' <summary>
    ''' Selecting a SKU reloads the whole details area. In Magento mode it first raises StopLoading
    ''' and aborts imageLoadThread so no earlier load keeps filling the panels. The loading loops below call
    ''' DoEvents, so this handler can run again while a previous run is still inside one of them;
    ''' the previous run then stops at its next check, as its number is no longer _selectionRun.
    ''' </summary>
    Private Sub lvSKUsFound_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lvSKUsFound.SelectedIndexChanged
        If frmOptions.GetUseMagento Then
            ' StopLoading is raised and DoEvents pumped, so a run of this handler that is still
            ' inside a loading loop sees the flag and leaves through StopLoadImages before the
            ' flag is cleared below.
            global_vars.StopLoading = True
            Application.DoEvents()

            ' --------------------------------------------------------------------------------------
            ' - CR: Search must Refresh loading Progress                                           -
            ' --------------------------------------------------------------------------------------
            If (Not imageLoadThread Is Nothing) AndAlso imageLoadThread.IsAlive Then imageLoadThread.Abort()
            ' The short sleep gives the aborted thread time to unwind before StopLoading is set
            ' back to False for the new run.
            Thread.Sleep(100)
        End If

        'Reset any state variable
        global_vars.StopLoading = False
        ' ProductID stays Nothing in this handler until the image list has been fetched, so a
        ' failed fetch leaves no product set.
        ProductID = Nothing
        ' Example: run 4 is pumping DoEvents, a click starts run 5, and run 4's next check sees 4
        ' <> 5 and jumps to StopLoadImages.
        _selectionRun += 1
        Dim thisRun As Integer = _selectionRun

        ' topInd is non-zero only when RefreshProductDetails saved an offset. It is reapplied
        ' after each batch of images because adding controls can move the scroll.
        Dim topInd As Integer = lastVerticalScroll
        lastVerticalScroll = 0

        Try
            If lvSKUsFound.SelectedItems.Count > 0 Then
                Dim lvic = lvSKUsFound.SelectedItems(0)

                Try
                    ' The last search is saved as user, setting, search text, page and SKU joined
                    ' by "|"; e.g. page 2 and SKU A1 end in "|2|A1". A save failure is ignored so
                    ' loading goes on.
                    frmOptions.SetValue("LastSearch", _userId & "|" & _settingName & "|" & tbSKU.Text & "|" & pageNumber & "|" & lvic.Text)
                Catch : End Try

                If frmOptions.GetUseMagento Then
                    '' ----------------------------------------------------------------------------------
                    '' - SEARCH: A different thread must be used because load takes to much time.     -
                    '' ----------------------------------------------------------------------------------
                    timerHideDetails.Stop()

                    ' Exit Sub below skips StopLoadImages, so in this path the Ready label, the
                    ' disabled stop button and the default cursor are not restored by this
                    ' handler.
                    Cursor = Cursors.WaitCursor
                    lvSKUsFound.Cursor = Cursors.WaitCursor

                    TableLayoutPanel1.Visible = False

                    pnlpiSup.Visible = False
                    pnlDetails.Visible = False
                    pnlDetails.Visible = False
                    pnlBottomRight.Visible = False
                    Application.DoEvents()

                    ' threadLoadImages gets a single Object array holding the selected item count
                    ' and the selected ListViewItem.
                    imageLoadThread = New Thread(New ParameterizedThreadStart(AddressOf threadLoadImages))
                    lblImages.Text = "Getting image list from store for product '" & lvic.SubItems(1).Text & "'. Please wait..."
                    pbImages.Visible = False
                    imageLoadThread.Start(New Object() {lvSKUsFound.SelectedItems.Count, lvic})

                    Exit Sub
                End If

                ' imagesCount feeds the counter label and, together with kitImagesCount, the
                ' progress bar maximum.
                Dim imagesCount As Integer = 0
                Dim pis As DataTable = Nothing

                ' At most one of imageInfos and productImages ends up filled, and the loading code
                ' below branches on which one.
                Dim productImages As SCOrdersWebService.ProductImage() = Nothing
                Dim imageInfos As SCOrdersWebService.ProductImageInfo() = Nothing

                Dim kit As SCOrdersWebService.KitInfo = Nothing
                Dim kitImagesCount As Integer = 0

                ' ListProductImageInfo is tried first. If it throws, ListProductImages fills productImages
                ' instead and no kit info is read. If that call fails too, the outer Catch shows
                ' the error.
                If frmOptions.GetUseWeb Then
                    ' The service is disposed when the Using block ends, after the image list and
                    ' kit info have been read.
                    Using ws = BRSHelper.GetWebService()
                        Try
                            imageInfos = ws.ListProductImageInfo(lvic.Text)

                            ' Every returned image is counted, including those that go to no role
                            ' box.
                            imagesCount = imageInfos.Length

                            ' Only kit images in the gallery, main-description or supplement role
                            ' are counted, matching the kit loop below, which advances the bar
                            ' only for those; e.g. one default and two unassigned images add 1.
                            If BRSHelper.SupportsKits Then
                                Try
                                    kit = ws.GetKitInfo(lvic.Text)

                                    If kit IsNot Nothing Then
                                        For Each kitItem In kit.Items
                                            For Each img In kitItem.Images
                                                If img.IsDefault OrElse img.IsMainDescriptionImage OrElse img.IsSupplementImage Then
                                                    kitImagesCount += 1
                                                End If
                                            Next
                                        Next
                                    End If
                                Catch : End Try
                            End If
                        Catch
                            ' imageInfos stays Nothing on this path, which sends the loading code
                            ' below to the productImages loops.
                            productImages = ws.ListProductImages(lvic.Text)
                            imagesCount = productImages.Length
                        End Try
                    End Using
                Else
                    ' Without the web service the images come as DataTable rows, and the row count
                    ' is the image count.
                    pis = GetProductImages(lvic.Text)
                    imagesCount = pis.Rows.Count
                End If

                ProductID = lvic.Text
                ' GetUseMagento mode has already left the handler above, so the SKU line normally
                ' shows lvic.Text.
                lblProductName.Text = lvic.SubItems(1).Text & vbCrLf & _
                                      "SKU: " & IIf(frmOptions.GetUseMagento(), lvic.SubItems(2).Text, lvic.Text).ToString

                ' Example: 1 gives "1 image in use"; 0 or 3 give "images".
                lblImgCounter.Text = String.Format("{0} image{1} in use", imagesCount, IIf(imagesCount = 1, "", "s"))

                If kit IsNot Nothing Then
                    ' Kit images are reported separately, e.g. "3 images in use + 2 by kit items".
                    lblImgCounter.Text &= String.Format(" + {0} by kit items", kitImagesCount)
                End If

                ' All boxes are cleared before filling so no image of the previous product
                ' remains. The supplement loop checks thisRun after each reset because its
                ' DoEvents can start a newer run.
                piGallery.ResetState(Nothing, Nothing, False)
                piMainDesc.ResetState(Nothing, Nothing, False)

                For Each c As Control In pnlpiSup.Controls

                    If c.GetType Is GetType(ProductImage) Then
                        CType(c, ProductImage).ResetState(Nothing, Nothing, False)
                        Application.DoEvents()
                        If thisRun <> _selectionRun Then GoTo StopLoadImages
                    End If

                Next

                ' Other images and the kit section are rebuilt from nothing for each product.
                pnlpiOther.ResetState()
                pnlKitItems.Controls.Clear()

                ' indexSup advances for every supplement image, ordered or not, and supplies the
                ' slot for images without a valid order; e.g. orders 3 then none give slots 2 then
                ' 1.
                Dim indexSup As Integer = 0

                pnlDetails.Visible = True
                pnlBottomRight.Visible = True
                lblImages.Text = "Loading images..."

                ' With no images at all the progress bar and the stop button are left as they
                ' were.
                If (imagesCount + kitImagesCount) > 0 Then
                    pbImages.Maximum = imagesCount + kitImagesCount
                    pbImages.Value = 0
                    btnStopImages.Enabled = True
                End If

                ' The Maximum check keeps Value in range when the content is shorter than the
                ' saved offset, since an out-of-range scroll value throws.
                If pnlImages.VerticalScroll.Maximum >= topInd Then pnlImages.VerticalScroll.Value = topInd

                If frmOptions.GetUseWeb Then
                    If imageInfos IsNot Nothing Then
                        ' First pass: only role images are placed. The second pass below adds the
                        ' rest to the other panel, so the role boxes fill first.
                        For Each img In imageInfos
                            ' Either the stop flag or a newer run ends the load, and
                            ' StopLoadImages then resets the label and stop button.
                            If global_vars.StopLoading OrElse thisRun <> _selectionRun Then GoTo StopLoadImages

                            Dim isDefault = img.IsDefault
                            Dim isMainDesc = img.IsMainDescriptionImage
                            Dim isSupImg = img.IsSupplementImage
                            Dim supImgOrder = img.SupplementImageOrder

                            ' An image that is both default and main description fills both boxes,
                            ' and each box is also given the other role flag.
                            If isDefault Then
                                piGallery.ResetStateInfo(Nothing, img, isMainDesc)

                                If isMainDesc Then
                                    piMainDesc.ResetStateInfo(Nothing, img, isDefault)
                                End If
                            ElseIf isMainDesc Then
                                piMainDesc.ResetStateInfo(Nothing, img, isDefault)
                            ElseIf isSupImg Then
                                ' Orders 1 to 12 map to slots 0 to 11, e.g. order 5 goes to slot
                                ' 4; any other order takes slot indexSup.
                                If supImgOrder >= 1 AndAlso supImgOrder <= 12 Then
                                    pnlpiSup.ResetState(supImgOrder - 1, Nothing, Nothing, img)
                                Else
                                    pnlpiSup.ResetState(indexSup, Nothing, Nothing, img)
                                End If
                                indexSup += 1
                            End If

                            ' Here the bar advances only for role images; the second pass advances
                            ' it for the rest, so each image counts once, capped at Maximum.
                            If isDefault OrElse isMainDesc OrElse isSupImg Then
                                If pbImages.Value < pbImages.Maximum Then pbImages.Value += 1
                                Application.DoEvents()
                            End If
                        Next

                        If pnlImages.VerticalScroll.Maximum >= topInd Then pnlImages.VerticalScroll.Value = topInd

                        For Each img In imageInfos
                            If global_vars.StopLoading OrElse thisRun <> _selectionRun Then GoTo StopLoadImages

                            Dim isDefault = img.IsDefault
                            Dim isMainDesc = img.IsMainDescriptionImage
                            Dim isSupImg = img.IsSupplementImage
                            Dim supImgOrder = img.SupplementImageOrder

                            ' Images with no role go to the other panel as image-only boxes. imgP
                            ' is built first and then simply not added if a box with the same
                            ' ImageID is already there.
                            If Not isDefault AndAlso Not isMainDesc AndAlso Not isSupImg Then
                                Dim alreadyShown = False
                                Dim imgP As New ProductImage(img)
                                imgP.ShowImageOnly = True

                                For Each c As Control In pnlpiOther.Controls
                                    If TypeOf c Is ProductImage Then
                                        If CType(c, ProductImage).ImageID = imgP.ImageID Then
                                            alreadyShown = True
                                            Exit For
                                        End If
                                    End If
                                Next

                                If Not alreadyShown Then
                                    pnlpiOther.Controls.Add(imgP)
                                End If

                                If pbImages.Value < pbImages.Maximum Then pbImages.Value += 1
                                Application.DoEvents()
                            End If
                        Next

                        If pnlImages.VerticalScroll.Maximum >= topInd Then pnlImages.VerticalScroll.Value = topInd
                        If thisRun <> _selectionRun Then GoTo StopLoadImages

                        ' Kit section: a heading, then for each kit item a panel holding a
                        ' caption, a vertical type label, gallery and main boxes, and 12
                        ' supplement boxes, all tagged with the item ID.
                        If kit IsNot Nothing Then
                            Dim lbl As New Label
                            lbl.Dock = DockStyle.Top
                            lbl.Font = lblProductName.Font

                            If kit.Items.Length = 0 Then
                                lbl.Text = "Kit does not contain any items"
                            Else
                                lbl.Text = String.Format("{0} item{1} in kit", kit.Items.Length, IIf(kit.Items.Length <> 1, "s", ""))
                            End If

                            lbl.TextAlign = ContentAlignment.MiddleCenter
                            pnlKitItems.Controls.Add(lbl)
                            ' With top docking, BringToFront places each new control below the
                            ' ones added before it, so the kit items appear in list order.
                            lbl.BringToFront()

                            For Each kItem In kit.Items
                                Dim pnl As New Panel
                                pnl.Dock = DockStyle.Top
                                pnl.AutoSize = True
                                ' The panel's Tag holds the item type and FriendyName as a
                                ' two-element string array.
                                pnl.Tag = New String() {kItem.Type, kItem.FriendyName}
                                pnlKitItems.Controls.Add(pnl)
                                pnl.BringToFront()

                                lbl = New Label
                                lbl.AutoSize = True
                                lbl.Dock = DockStyle.Top
                                lbl.Font = lblProductName.Font
                                lbl.Text = "Item: " & kItem.Type & vbCrLf & kItem.FriendyName & vbCrLf & "SKU: " & kItem.ID
                                pnl.Controls.Add(lbl)
                                lbl.BringToFront()

                                lbl = New Label
                                lbl.Dock = DockStyle.Left
                                lbl.TextAlign = ContentAlignment.MiddleCenter
                                lbl.Font = lblProductName.Font

                                Dim str As String = ""
                                ' The type is written vertically, one uppercase character per
                                ' line. For "Top Box" the space line becomes three line breaks,
                                ' and the Replace below collapses the first pair, leaving one
                                ' empty line between TOP and BOX.
                                Dim f As String = kItem.Type.ToUpperInvariant

                                For i As Integer = 0 To f.Length - 1
                                    str &= f.Chars(i)

                                    If i < (f.Length - 1) Then
                                        str &= vbCrLf
                                    End If
                                Next

                                f = Nothing

                                lbl.Text = str.Replace(" ", vbCrLf).Replace(vbCrLf & vbCrLf, vbCrLf)
                                lbl.AutoSize = True
                                pnl.Controls.Add(lbl)

                                ' Width is measured with AutoSize on, then fixed with AutoSize
                                ' off, so the left-docked label keeps its text width while its
                                ' height follows the panel.
                                Dim w As Integer = lbl.Width
                                lbl.AutoSize = False
                                lbl.Width = w
                                lbl.BringToFront()

                                Dim piGall As New ProductImage
                                Dim piMain As New ProductImage

                                ' Descriptions are copied from the product's own boxes, so kit
                                ' boxes carry the same captions.
                                piGall.Description = piGallery.Description
                                piGall.Dock = DockStyle.Fill
                                piGall.Margin = New Padding(0)
                                piGall.IsDefault = True
                                piGall.IsDefaultBox = True
                                piGall.Tag = kItem.ID

                                piMain.Description = piMainDesc.Description
                                piMain.Dock = DockStyle.Fill
                                piMain.Margin = New Padding(0)
                                piMain.IsMainDescriptionImage = True
                                piMain.IsMainDescriptionBox = True
                                piMain.Tag = kItem.ID

                                Dim tlp As New TableLayoutPanel()
                                tlp.ColumnCount = 2
                                tlp.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 50.0F))
                                tlp.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 50.0F))
                                tlp.RowCount = 1
                                tlp.RowStyles.Add(New RowStyle(SizeType.Percent, 100.0F))
                                tlp.RowStyles.Add(New RowStyle(SizeType.Absolute, 128.0F))
                                tlp.Controls.Add(piGall, 0, 0)
                                tlp.Controls.Add(piMain, 1, 0)
                                tlp.Dock = DockStyle.Top
                                tlp.Margin = TableLayoutPanel1.Margin
                                ' Margin and height come from TableLayoutPanel1, so each kit
                                ' item's box row matches the product's row.
                                tlp.Height = TableLayoutPanel1.Height
                                pnl.Controls.Add(tlp)
                                tlp.BringToFront()

                                Dim pnlSup As New ProductImagePanel
                                pnlSup.Dock = DockStyle.Top
                                pnlSup.Description = pnlpiSup.Description

                                ' Slots are numbered 1 to 12, the same range used to place ordered
                                ' supplement images.
                                For i As Integer = 1 To 12
                                    Dim piSup As New ProductImage
                                    piSup.ShowImageOnly = True
                                    piSup.IsSupplementBox = True
                                    piSup.SupplementBoxOrder = i
                                    piSup.Tag = kItem.ID
                                    pnlSup.Controls.Add(piSup)
                                Next

                                pnl.Controls.Add(pnlSup)
                                pnlSup.BringToFront()

                                ' Kit images follow the product's role rules, but only role images
                                ' are placed and others are skipped. indexSup is not reset per kit
                                ' item, so unordered supplement images go on from the value it
                                ' already has.
                                For Each img In kItem.Images
                                    If global_vars.StopLoading OrElse thisRun <> _selectionRun Then GoTo StopLoadImages

                                    Dim isDefault = img.IsDefault
                                    Dim isMainDesc = img.IsMainDescriptionImage
                                    Dim isSupImg = img.IsSupplementImage
                                    Dim supImgOrder = img.SupplementImageOrder

                                    ' Here an image that is both default and main description
                                    ' fills only the kit item's gallery box.
                                    If isDefault Then
                                        piGall.ResetStateInfo(Nothing, img, isMainDesc)
                                    ElseIf isMainDesc Then
                                        piMain.ResetStateInfo(Nothing, img, isDefault)
                                    ElseIf isSupImg Then
                                        If supImgOrder >= 1 AndAlso supImgOrder <= 12 Then
                                            pnlSup.ResetState(supImgOrder - 1, Nothing, Nothing, img)
                                        Else
                                            pnlSup.ResetState(indexSup, Nothing, Nothing, img)
                                        End If
                                        indexSup += 1
                                    End If

                                    If isDefault OrElse isMainDesc OrElse isSupImg Then
                                        If pbImages.Value < pbImages.Maximum Then pbImages.Value += 1
                                        Application.DoEvents()
                                    End If
                                Next

                                If pnlImages.VerticalScroll.Maximum >= topInd Then pnlImages.VerticalScroll.Value = topInd
                            Next
                        End If
                    Else
                        ' Fallback with ProductImage objects: the same two passes, but the image
                        ' goes to ResetState's ProductImage argument instead of the info argument.
                        For Each img In productImages
                            If global_vars.StopLoading OrElse thisRun <> _selectionRun Then GoTo StopLoadImages

                            Dim isDefault = img.IsDefault
                            Dim isMainDesc = img.IsMainDescriptionImage
                            Dim isSupImg = img.IsSupplementImage
                            Dim supImgOrder = img.SupplementImageOrder

                            If isDefault Then
                                piGallery.ResetState(Nothing, img, isMainDesc)
                            ElseIf isMainDesc Then
                                piMainDesc.ResetState(Nothing, img, isDefault)
                            ElseIf isSupImg Then
                                If supImgOrder >= 1 AndAlso supImgOrder <= 12 Then
                                    pnlpiSup.ResetState(supImgOrder - 1, Nothing, img, Nothing)
                                Else
                                    pnlpiSup.ResetState(indexSup, Nothing, img, Nothing)
                                End If
                                indexSup += 1
                            End If

                            If isDefault OrElse isMainDesc OrElse isSupImg Then
                                If pbImages.Value < pbImages.Maximum Then pbImages.Value += 1
                                Application.DoEvents()
                            End If
                        Next

                        If pnlImages.VerticalScroll.Maximum >= topInd Then pnlImages.VerticalScroll.Value = topInd

                        For Each img In productImages
                            If global_vars.StopLoading OrElse thisRun <> _selectionRun Then GoTo StopLoadImages

                            Dim isDefault = img.IsDefault
                            Dim isMainDesc = img.IsMainDescriptionImage
                            Dim isSupImg = img.IsSupplementImage
                            Dim supImgOrder = img.SupplementImageOrder

                            If Not isDefault AndAlso Not isMainDesc AndAlso Not isSupImg Then
                                Dim alreadyShown = False
                                Dim imgP As New ProductImage(img)
                                imgP.ShowImageOnly = True

                                For Each c As Control In pnlpiOther.Controls
                                    If TypeOf c Is ProductImage Then
                                        If CType(c, ProductImage).ImageID = imgP.ImageID Then
                                            alreadyShown = True
                                            Exit For
                                        End If
                                    End If
                                Next

                                If Not alreadyShown Then
                                    pnlpiOther.Controls.Add(imgP)
                                End If

                                If pbImages.Value < pbImages.Maximum Then pbImages.Value += 1
                                Application.DoEvents()
                            End If
                        Next

                        If pnlImages.VerticalScroll.Maximum >= topInd Then pnlImages.VerticalScroll.Value = topInd
                    End If
                Else
                    ' Database rows are handled in one pass: role and other images are placed
                    ' together, and the bar advances for every row.
                    For Each row As DataRow In pis.Rows
                        If global_vars.StopLoading OrElse thisRun <> _selectionRun Then GoTo StopLoadImages

                        ' A DBNull flag counts as False.
                        Dim isDefault As Boolean = Not IsDBNull(row("IsDefault")) AndAlso CBool(row("IsDefault"))
                        Dim isMainDesc As Boolean = Not IsDBNull(row("IsMainDescriptionImage")) AndAlso CBool(row("IsMainDescriptionImage"))
                        Dim isSupImg As Boolean = Not IsDBNull(row("IsSupplementImage")) AndAlso CBool(row("IsSupplementImage"))
                        ' The order stays -1 when it is null or cannot be converted, which routes
                        ' the image to slot indexSup.
                        Dim supImgOrder As Integer = -1

                        If Not IsDBNull(row("SupplementImageOrder")) Then
                            Try
                                supImgOrder = CInt(row("SupplementImageOrder"))
                            Catch : End Try
                        End If

                        If isDefault Then
                            piGallery.ResetState(row, Nothing, isMainDesc)
                        ElseIf isMainDesc Then
                            piMainDesc.ResetState(row, Nothing, isDefault)
                        ElseIf isSupImg Then
                            If supImgOrder >= 1 AndAlso supImgOrder <= 12 Then
                                pnlpiSup.ResetState(supImgOrder - 1, row, Nothing, Nothing)
                            Else
                                pnlpiSup.ResetState(indexSup, row, Nothing, Nothing)
                            End If
                            indexSup += 1
                        Else
                            Dim alreadyShown = False
                            Dim imgP As New ProductImage(row)
                            imgP.ShowImageOnly = True

                            For Each c As Control In pnlpiOther.Controls
                                If TypeOf c Is ProductImage Then
                                    If CType(c, ProductImage).ImageID = imgP.ImageID Then
                                        alreadyShown = True
                                        Exit For
                                    End If
                                End If
                            Next

                            If Not alreadyShown Then
                                pnlpiOther.Controls.Add(imgP)
                            End If
                        End If

                        If pbImages.Value < pbImages.Maximum Then pbImages.Value += 1
                        Application.DoEvents()
                    Next
                End If

                If pnlImages.VerticalScroll.Maximum >= topInd Then pnlImages.VerticalScroll.Value = topInd
            End If
        Catch ex As Exception
            ' Errors from fetching or placing images show the cleaned-up SOAP message and the
            ' stack trace. Control then falls through to StopLoadImages.
            MessageBox.Show(BRSHelper.CleanUpSoapError(ex.Message) & vbCrLf & vbCrLf & ex.StackTrace, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try

' Reached on normal completion, after a caught error, or by GoTo from a stop check, but not on the
' GetUseMagento thread path, which returns earlier.
StopLoadImages:

        lblImages.Text = "Ready"
        btnStopImages.Enabled = False

        ' With no selection, hiding the details is left to timerHideDetails, started here; with a
        ' selection the details are shown again.
        If lvSKUsFound.SelectedItems.Count = 0 Then
            timerHideDetails.Start()
        Else
            pnlDetails.Visible = True
            pnlBottomRight.Visible = True
        End If

        ' Only the form cursor is reset here; lvSKUsFound.Cursor, set to wait on the thread path,
        ' is not changed.
        Cursor = Cursors.Default
    End Sub

    Private Sub tbSKU_KeyDown(sender As Object, e As KeyEventArgs) Handles tbSKU.KeyDown
        ' Enter in the search box runs the same code as the Search button, including the reset to
        ' page 0.
        If e.KeyData = Keys.Enter OrElse e.KeyData = Keys.Return Then
            btnSearchSKU_Click(sender, EventArgs.Empty)
        End If
    End Sub

    Private Sub frmRoot_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        ' StopLoading ends the UI loops and ClosingDown marks the shutdown for shared readers;
        ' then any worker thread still alive is aborted.
        global_vars.StopLoading = True
        ClosingDown = True

        If (Not imageLoadThread Is Nothing) AndAlso imageLoadThread.IsAlive Then imageLoadThread.Abort()
        If (Not thread1 Is Nothing) AndAlso thread1.IsAlive Then thread1.Abort()
    End Sub

    ''' <summary>
    ''' Shared by all instances; it is set when the form starts closing and is not cleared in this
    ''' class.
    ''' </summary>
    Public Shared ClosingDown As Boolean

    Private Sub pbImageZoom_LoadProgressChanged(sender As Object, e As System.ComponentModel.ProgressChangedEventArgs)
        ' While the zoom image is still loading it is shown centered.
        If e.ProgressPercentage < 100 AndAlso pbImageZoom.SizeMode <> PictureBoxSizeMode.CenterImage Then pbImageZoom.SizeMode = PictureBoxSizeMode.CenterImage
        ' Zoom progress drives the shared bar only when pbLeftView is idle, meaning full or with a
        ' maximum of 100; e.g. 40 of 200 means another load is using the bar, so zoom progress is
        ' not shown.
        UpdateImageZoomProgressBar = pbLeftView.Value = pbLeftView.Maximum OrElse pbLeftView.Maximum = 100

        If UpdateImageZoomProgressBar Then
            ' The stop button reads Stop again while a zoom load is reporting to the bar.
            btnStop.Text = "Stop"
            UpdateProgressBar(e.ProgressPercentage, 100)
        End If
    End Sub
End Class
