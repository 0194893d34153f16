' Searches the store for products and shows their images. A search starts on a worker thread,
' which calls the store's product list with an optional XML-RPC filter. The results are passed
' back to the UI thread, where they fill lvSKUsFound. When exactly one product comes back, a
' second thread fetches that product's details and image list, and showMagentoImages then assigns
' each image to the base, small, thumbnail or supplementary slots while updating a progress bar.
' The Magento routines share the pageNumber, _rowCount and imageLoadThread fields, and
' global_vars.StopLoading cancels them. The same partial form also handles the ribbon menus,
' product links, web image search, the FTP tab and a lazily created real-time support client.
Imports System.Windows.Forms
Imports ShipBridge.Magento
Imports ShipBridge.Magento.Product
Imports ImageBridge.ThumbnailListView
Imports ShipBridge.Extensibility
Imports System.Linq
Imports EvnoLia.RealTimeSupport.Enums
Imports EvnoLia.RealTimeSupport.Rest.RequestModels
Imports EvnoLia.RealTimeSupport.Rest.ResponseModels

Partial Public Class frmRoot
    Inherits System.Windows.Forms.Form

    Private WithEvents pbImageZoom As System.Windows.Forms.PictureBox

    ''' <summary>
    ''' Reads the search text and the SKU-or-name choice here on the UI thread, then hands both to
    ''' threadLoadProducts as a two-element array. The thread is not marked as background, so it can
    ''' keep running while the form closes.
    ''' </summary>
    Private Sub Get10ProductsMagento()

        Dim t As New Threading.Thread(AddressOf threadLoadProducts)
        Dim p(1) As Object

        p(0) = tbSKU.Text
        p(1) = radioSKU.Checked

        t.Start(p)
    End Sub

    ''' <summary>
    ''' Calls from the worker thread are re-posted to the UI thread through Invoke, and the method
    ''' returns right after, so the list is only touched on the thread that owns it.
    ''' </summary>
    Private Sub Get10Products(ByVal magento_products As Product())

        If InvokeRequired Then
            Invoke(New Get10ProductsDel(AddressOf Get10Products), New Object() {magento_products})
            Return
        End If


        ' With pageNumber 2, fromCounter is 21 and toCounter is 30. Only toCounter is used, for
        ' the Next button below.
        Dim fromCounter As Integer = pageNumber * 10 + 1
        Dim toCounter As Integer = fromCounter + 10 - 1
        lvSKUsFound.Items.Clear()

        Try
            ' LastSearch is pipe-separated as user|setting|search|page|. The trailing field
            ' receives the product ID in showMagentoImages. A failure to save must not stop results
            ' from showing.
            frmOptions.SetValue("LastSearch", _userId & "|" & _settingName & "|" & tbSKU.Text & "|" & pageNumber & "|")
        Catch ex As Exception

        End Try

        Try
            ' When the store is not in use, nothing is added and _rowCount keeps whatever value
            ' the previous search left.
            If frmOptions.GetUseMagento Then
                Try
                    ' A Nothing array ends up in the inner Catch, which resets _rowCount to 0.
                    For Each prdct As Product In magento_products
                        Dim lvi As New ListViewItem
                        ' Column 0 holds product_id, 1 the name and 2 the upper-cased SKU.
                        ' prepareImageLoading and the link handlers read these indices.
                        lvi.Text = prdct.product_id
                        lvi.SubItems.Add(prdct.name)
                        lvi.SubItems.Add(prdct.sku.ToUpperInvariant)

                        ProcessForLink(lvi)

                        lvSKUsFound.Items.Add(lvi)
                    Next

                    _rowCount = magento_products.Length
                Catch ex As Exception
                    _rowCount = 0
                End Try
            End If
        Catch Ex As Exception
            MessageBox.Show(BRSHelper.CleanUpSoapError(Ex.Message) & vbCrLf & vbCrLf & _
                Ex.StackTrace, Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try

        ' A width of -2 tells the ListView to size each column to fit its header and contents.
        For Each ch As ColumnHeader In lvSKUsFound.Columns
            ch.Width = -2
        Next

        SyncLock lvSKUsFound
            ' Selecting the only result gives lvSKUsFound.SelectedItems.Count a value above zero,
            ' which showMagentoImages needs before it loads anything.
            If lvSKUsFound.Items.Count = 1 Then
                lvSKUsFound.Items(0).Selected = True
            End If
        End SyncLock

        If _rowCount = 0 Then
            lblResults.Text = "No search results to show"
            lblImages.Text = "No search results to show"
        ElseIf _rowCount = 1 Then
            lblImages.Text = "Getting image list from store for product ID " & lvSKUsFound.Items(0).Text & ". Please wait..."

            ' attempting to restart thread to update products on load products result 1
            If imageLoadThread IsNot Nothing Then
                If imageLoadThread.IsAlive Then
                    ' threadLoadImages and showMagentoImages catch ThreadAbortException, so an aborted
                    ' earlier load ends silently.
                    imageLoadThread.Abort()
                End If
            End If

            Dim li As ListViewItem = lvSKUsFound.Items(0)

            ' A fresh thread is created on each load because a .NET thread cannot be restarted.
            ' The reference is kept so the next search can abort it.
            imageLoadThread = New Threading.Thread(AddressOf threadLoadImages)
            pbImages.Visible = False
            imageLoadThread.Start(New Object() {lvSKUsFound.SelectedItems.Count, li})

        Else
            lblResults.Text = String.Format("Showing results {0} products", _rowCount)
            lblImages.Text = "Products successfully loaded"
        End If

        btnSearchPrevious.Enabled = pageNumber > 0
        ' Next stays enabled while the last index of this page is less than the row count. With 10
        ' rows on page 0, 10 < 10 is false.
        btnSearchNext.Enabled = toCounter < _rowCount

        pbImages.Visible = False
    End Sub

    ''' <summary>
    ''' Runs on the worker thread. Any error while contacting the store leaves products as Nothing,
    ''' and it is still passed to Get10Products. There the loop fails, _rowCount becomes 0 and "No
    ''' search results to show" appears.
    ''' </summary>
    Private Sub threadLoadProducts(o As Object)
        Try
            Dim ar As Object() = CType(o, Object())
            Dim searchString As String = CType(ar(0), String)
            Dim isSku As Boolean = CType(ar(1), Boolean)
            Dim products As Product() = Nothing

            Try
                Dim magento_sesion As String = Magento.Session

                Dim params() As Object = New Object() {}

                ' An empty search sends an empty parameter array, so the whole product list is
                ' requested without a filter.
                If Not String.IsNullOrEmpty(searchString) Then
                    Dim filter As New CookComputing.XmlRpc.XmlRpcStruct()
                    Dim search As New CookComputing.XmlRpc.XmlRpcStruct()
                    ' The text is wrapped for a LIKE match, so "abc" becomes "%abc%" and matches
                    ' anywhere in the SKU or name.
                    search.Add("like", "%" & searchString & "%")

                    If isSku Then
                        filter.Add("sku", search)
                    Else
                        filter.Add("name", search)
                    End If

                    params = New Object() {filter}
                End If

                products = Product.List(Magento.Url, magento_sesion, params)
            Catch ex As Exception
                ' The connection message is suppressed while a stop has been requested, so
                ' cancelling does not produce an error dialog.
                If Not global_vars.StopLoading Then
                    MessageBox.Show("There was problem with connecting to the store server. Please check your Internet connection.", "Error", _
                      MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                End If
                Invoke(New MethodInvoker(AddressOf lvSKUsFound.Items.Clear))
            End Try

            Get10Products(products)

        Catch ex As Threading.ThreadAbortException
        End Try
    End Sub

    ''' <summary>
    ''' Marshals to the UI thread, records the current product ID and readies the image panels and
    ''' progress bar before images are assigned.
    ''' </summary>
    Private Sub prepareImageLoading(ByVal count As Integer, ByRef lvi As ListViewItem)
        If InvokeRequired Then
            Invoke(New prepareImageLoadingDelegate(AddressOf prepareImageLoading), New Object() {count, lvi})
            Return
        End If

        ProductID = lvi.Text
        ' In store mode the SKU comes from column 2. Otherwise column 0 is shown as the SKU.
        lblProductName.Text = lvi.SubItems(1).Text & vbCrLf & "SKU: " & IIf(frmOptions.GetUseMagento, lvi.SubItems(2).Text, lvi.Text).ToString

        ' Builds a plural only when needed: 1 gives "1 image in use", and 3 gives "3 images in
        ' use".
        lblImgCounter.Text = String.Format("{0} image{1} in use", count, IIf(count = 1, "", "s"))

        pnlDetails.Visible = True
        pbImages.Visible = True

        TableLayoutPanel1.Visible = True
        pnlpiSup.Visible = True
        pnlDetails.Visible = True
        lblImages.Text = "Loading images..."
        ' With zero images the progress bar range is left as it was and the stop button stays
        ' disabled.
        If count > 0 Then
            pbImages.Maximum = count
            pbImages.Value = 0
            btnStopImages.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Steps the progress bar by one, marshalling through the bar's own Invoke when called off the
    ''' UI thread. The bar never passes Maximum.
    ''' </summary>
    Private Sub incrementPbImages()
        If pbImages.InvokeRequired Then
            pbImages.Invoke(New incrementPbImagesDelegate(AddressOf incrementPbImages))
        Else
            If pbImages.Value < pbImages.Maximum Then pbImages.Value += 1
        End If
    End Sub

    ''' <summary>
    ''' Here count is the selected-item count passed by showMagentoImages, not the number of images.
    ''' The details panel stays visible only when an item was selected.
    ''' </summary>
    Private Sub finishImageLoading(ByVal count As Integer)
        If InvokeRequired Then
            Invoke(New finishImageLoadingDelegate(AddressOf finishImageLoading), New Object() {count})
            Return
        End If

        lblImages.Text = "Ready"

        btnStopImages.Enabled = False
        pnlDetails.Visible = (count > 0)
        Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Marshals to the UI thread, saves the search with the product ID, clears every image slot and
    ''' then assigns each returned image to a slot. finishImageLoading at the end runs on every path
    ''' that reaches the UI thread, including early exits and handled errors.
    ''' </summary>
    Private Sub showMagentoImages(ByVal productInfo As Product, ByVal selectedItemsCount As Integer, ByVal lvi As ListViewItem, ByVal images As ShipBridge.Magento.ProductImage())
        If Me.InvokeRequired Then
            Me.Invoke(New showMagentoImagesDelegate(AddressOf showMagentoImages), New Object() {productInfo, selectedItemsCount, lvi, images})
        Else
            Try
                If selectedItemsCount > 0 Then
                    Try
                        frmOptions.SetValue("LastSearch", _userId & "|" & _settingName & "|" & tbSKU.Text & "|" & pageNumber & "|" & lvi.Text)
                    Catch ex As Exception
                    End Try

                    Dim count As Integer = 0

                    If frmOptions.GetUseMagento Then
                        count = images.Length
                    End If

                    piBaseImage.ResetState(Nothing, Nothing, False)
                    piThumbnail.ResetState(Nothing, Nothing, False)
                    piSmallImage.ResetState(Nothing, Nothing, False)

                    For Each c As Control In pnlpiSup.Controls
                        ' This is an exact type comparison, so controls derived from ProductImage
                        ' are not reset here, unlike the TypeOf check in miOptionsSizeReq_Click.
                        If c.GetType Is GetType(ProductImage) Then
                            CType(c, ProductImage).ResetState(Nothing, Nothing, False)
                            ' Exit Try skips straight past the loading, but finishImageLoading below
                            ' still runs.
                            If global_vars.StopLoading Then Exit Try
                            ' DoEvents lets pending clicks, such as the stop button, run between
                            ' resets so that StopLoading can change during the loop.
                            Application.DoEvents()
                        End If
                    Next

                    pnlpiOther.ResetState()

                    ' pos counts the images that have no role. It places those whose position lies
                    ' outside 1 to 12.
                    Dim pos As Integer = 0
                    prepareImageLoading(count, lvi)

                    If frmOptions.GetUseMagento Then
                        If images IsNot Nothing Then
                            For Each pi As ShipBridge.Magento.ProductImage In images
                                Dim position As Integer = CType(pi.position, Integer)
                                If global_vars.StopLoading Then Exit Try

                                Dim isBaseImage As Boolean = False
                                Dim isSmallImage As Boolean = False
                                Dim isThumbnail As Boolean = False

                                ' The types array is read through reflection by property name. The
                                ' result must be a String array, or the cast fails and the general
                                ' Catch shows an error.
                                Dim rawTypes As String() = CType(pi.GetType().InvokeMember("types", Reflection.BindingFlags.GetProperty, Nothing, pi, Nothing), String())

                                ' Each recognised type sets its flag, but any other value clears
                                ' all three flags set so far. So {"image","other"} gives no role,
                                ' while {"other","image"} gives the base role only.
                                For Each pt As String In rawTypes
                                    If pt = "image" Then
                                        isBaseImage = True
                                    ElseIf pt = "small_image" Then
                                        isSmallImage = True
                                    ElseIf pt = "thumbnail" Then
                                        isThumbnail = True
                                    Else
                                        isThumbnail = False
                                        isSmallImage = False
                                        isBaseImage = False
                                    End If
                                Next

                                ' One image can fill several of the fixed slots when it carries
                                ' more than one role.
                                If isBaseImage Then
                                    piBaseImage.ResetStateInfoMagento(Nothing, pi, productInfo, True)
                                End If


                                If isThumbnail Then piThumbnail.ResetStateInfoMagento(Nothing, pi, productInfo, True)
                                If isSmallImage Then piSmallImage.ResetStateInfoMagento(Nothing, pi, productInfo, True)


                                ' An image with no role goes to the supplementary panel. Position
                                ' 3 goes to slot 2, and an image at position 0 uses slot pos, so
                                ' the third such image lands in slot 2. pos grows for every
                                ' role-less image, whichever slot it used.
                                If Not isBaseImage And Not isSmallImage And Not isThumbnail Then
                                    If position >= 1 AndAlso position <= 12 Then
                                        pnlpiSup.ResetStateMagento(position - 1, Nothing, pi, productInfo)
                                    Else
                                        pnlpiSup.ResetStateMagento(pos, Nothing, pi, productInfo)
                                    End If
                                    pos += 1
                                End If

                                incrementPbImages()
                                Application.DoEvents()
                            Next
                        Else
                            For Each pi As ShipBridge.Magento.ProductImage In images
                                If global_vars.StopLoading Then Exit Try
                                piBaseImage.ResetStateMagento(Nothing, pi, Nothing, True)
                                piThumbnail.ResetStateMagento(Nothing, pi, Nothing, True)

                                pos += 1

                                If pbImages.Value < pbImages.Maximum Then pbImages.Value += 1
                                Application.DoEvents()
                            Next
                        End If
                    End If
                End If

                ' These panels are shown after a load and also when no item was selected.
                TableLayoutPanel1.Visible = True
                pnlDetails.Visible = True
                pnlBottomRight.Visible = True

                Cursor = Cursors.Default
                lvSKUsFound.Cursor = Cursors.Default
            Catch ex3 As Threading.ThreadAbortException
            Catch ex As Exception
                MessageBox.Show(BRSHelper.CleanUpSoapError(ex.Message) & vbCrLf & vbCrLf & _
                    ex.StackTrace, Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End Try

            finishImageLoading(selectedItemsCount)
        End If
    End Sub

    ''' <summary>
    ''' Worker thread body. It unpacks the selected-item count and the list item, fetches the
    ''' product details and image list using column 0 as the product ID, and passes them to
    ''' showMagentoImages.
    ''' </summary>
    Private Sub threadLoadImages(ByVal params As Object)
        Dim p As Object() = CType(params, Object())
        Dim lvi As ListViewItem = CType(p(1), ListViewItem)
        Dim selectedItemsCount As Integer = CType(p(0), Integer)
        Try
            ' The busy cursor set here is returned to the default cursor by showMagentoImages and
            ' finishImageLoading.
            Windows.Forms.Cursor.Current = Windows.Forms.Cursors.AppStarting

            Dim magento_session As String = Magento.Session
            Dim magento_images As ShipBridge.Magento.ProductImage() = Nothing
            Dim magento_product As Product = Nothing

            magento_product = Product.Info(Magento.Url, magento_session, New Object() {lvi.Text})
            magento_images = ShipBridge.Magento.ProductImage.List(Magento.Url, magento_session, New Object() {lvi.Text})


            showMagentoImages(magento_product, selectedItemsCount, lvi, magento_images)
        Catch ex As Threading.ThreadAbortException
        Catch ex2 As Exception
            MessageBox.Show(BRSHelper.CleanUpSoapError(ex2.Message) & vbCrLf & vbCrLf & _
                ex2.StackTrace, Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

#Region "Ribbon Menu Options"

    ''' <summary>
    ''' Creates the client once and caches it in _rtcClient. The team name comes from the options,
    ''' or, when that is empty, is derived from the web service URL.
    ''' </summary>
    Friend ReadOnly Property RTCClient As EvnoLia.RealTimeSupport.Client.WinForms.IRealTimeSupportClient
        Get
            Try
                If _rtcClient Is Nothing Then
                    Dim teamName = frmOptions.GetTeamName
                    If String.IsNullOrEmpty(teamName) Then teamName = BRSHelper.GetTeamNameFromWebServiceURL(frmOptions.GetWebServiceURL)
                    _rtcClient = New EvnoLia.RealTimeSupport.Client.WinForms.RealTimeSupportClient(InstallationProduct.ImageBridge20, GetVersion(), teamName, _
                                                                                                       frmOptions.GetWebServiceURL, frmOptions.GetBRSUsername, frmOptions.GetBRSPassword, _
                                                                                                       pnlMain, MainMenuStrip)
                End If

                Return _rtcClient
            Catch ex As Exception
                ' On failure nothing is cached, so every later access tries to create the client
                ' again.
                Log.ToMain(String.Format("RTC: Error creating RTC client: {0}", ex))
            End Try

            ' The fallback client has no team, URL, credentials or host controls, and a new one is
            ' built on each failing access.
            Return New EvnoLia.RealTimeSupport.Client.WinForms.RealTimeSupportClient(InstallationProduct.ImageBridge20, GetVersion(), Nothing, Nothing, Nothing, Nothing, Nothing, Nothing)
        End Get

    End Property

    Private Function UseRTC() As Boolean
        ' OrElse stops evaluation early, so the EnableRTS setting is not read on a developer
        ' machine.
        Return Deployment.IsDeveloperMachine() OrElse WebAppSettings.Get(Of Boolean)("EnableRTS")
    End Function

    ''' <summary>
    ''' Turns the support side's filters into a collection request. Missing filters leave the
    ''' matching request fields at their defaults.
    ''' </summary>
    Private Function CreateCollectRequest(filters As EvnoLia.RealTimeSupport.Rest.ResponseModels.CollectableFilesFilters) As CollectRequest
        Dim request As New CollectRequest
        If filters.WellKnownFiles IsNot Nothing Then
            request.Settings = filters.WellKnownFiles.Contains(EvnoLia.RealTimeSupport.Enums.CollectableFileTypes.Settings)
            request.ErrorLog = filters.WellKnownFiles.Contains(EvnoLia.RealTimeSupport.Enums.CollectableFileTypes.ErrorLog)
        End If

        If filters.StartDate IsNot Nothing Then
            request.FilesModified = True
            ' The start bound is cut to local midnight, so a time later on the same day still
            ' includes that whole day.
            request.FilesModifiedFrom = filters.StartDate.Value.LocalDateTime.Date
        End If

        If filters.EndDate IsNot Nothing Then
            request.FilesModified = True
            ' The end bound is moved to the last second of its local day: day D becomes D at
            ' 23:59:59, so files changed anywhere on D are included.
            request.FilesModifiedTo = filters.EndDate.Value.LocalDateTime.Date.AddDays(1).AddSeconds(-1)
        End If

        Return request
    End Function

    ''' <summary>
    ''' Returns the contents of the collected file named by request.FileName, or Nothing when
    ''' collection reports failure or throws. Errors are logged, not raised.
    ''' </summary>
    Private Function CollectFiles(request As CollectRequest) As Byte()
        Log.ToMain("Collecting files...")
        Try
            If CollectFilesHelper.CollectFiles(request, Nothing) Then
                Log.ToMain($"Files collected in {request.FileName}")
                Return IO.File.ReadAllBytes(request.FileName)
            Else
                Log.ToMain("Unable to collect files.")
            End If
        Catch ex As Exception
            Log.ToMain($"Error collecting files: {ex}")
        End Try
        Return Nothing
    End Function

    ''' <summary>
    ''' Writes each received setting to the registry. AppliedSettings lists only the keys that were
    ''' written without error. The result is True even when some writes failed, and those failures
    ''' only appear in the log.
    ''' </summary>
    Private Function ApplySettings(settings As EvnoLia.RealTimeSupport.Client.WinForms.ApplySettingsEventArgs) As Boolean
        settings.AppliedSettings = New Dictionary(Of String, String)
        For Each setting In settings.Settings
            Try
                RegistryManager.SetValue(setting.Key, setting.Value)
                settings.AppliedSettings(setting.Key) = setting.Value
            Catch ex As Exception
                Log.ToMain($"RTC: Error applying value: {setting.Value} to setting: {setting.Key}: {ex}")
            End Try
        Next
        Return True
    End Function

    Private Sub miFileExit_Click(ByVal sender As Object, ByVal e As EventArgs) Handles miFileExit.Click

        Close()
    End Sub

    Private Sub miHelpAbout_Click(ByVal sender As Object, ByVal e As EventArgs) Handles miHelpAbout.Click

        Dim frm As New frmAbout
        frm.ShowDialog()
    End Sub

    Private Sub miImportExport_Click(ByVal sender As Object, ByVal e As EventArgs) Handles miImportExport.Click

        Dim frm As New frmMigrate
        frm.ShowDialog()
    End Sub

    ''' <summary>
    ''' The dialog is shown inside the lambda, so it opens only when ChangeOptions invokes it. The
    ''' lambda reports True when the user clicks OK.
    ''' </summary>
    Private Sub miOptionsGeneral_Click(ByVal sender As Object, ByVal e As EventArgs) Handles miOptionsGeneral.Click

        Dim frmO As New frmOptions
        ChangeOptions(Function()
                          Return frmO.ShowDialog = DialogResult.OK
                      End Function)
    End Sub

    Private Sub miOptionsSizeReq_Click(ByVal sender As Object, ByVal e As EventArgs) Handles miOptionsSizeReq.Click

        Dim frmReq As New frmImageSizeReq
        Dim result As DialogResult = frmReq.ShowDialog

        ' Once the size requirements are accepted, every image control refreshes its indicator
        ' against the new rules, including each ProductImage in the supplementary panel.
        If result = DialogResult.OK Then
            piGallery.UpdateIndicatorIfNecessary()
            piMainDesc.UpdateIndicatorIfNecessary()

            For Each c As Control In pnlpiSup.Controls
                If TypeOf c Is ProductImage Then
                    CType(c, ProductImage).UpdateIndicatorIfNecessary()
                End If
            Next
        End If
    End Sub

    Private Sub btnBrowseSrc_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnBrowseSrc.Click
        ' The menu item forwards only while the Browse button is enabled, so it cannot start a
        ' browse the form has disabled.
        If btnBrowse.Enabled Then
            btnBrowse_Click(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' Runs each time the menu drops down, so the items mirror the current button and product
    ''' state. miOCR is enabled only with a product ID, but it is hidden regardless.
    ''' </summary>
    Private Sub miApp_Popup(ByVal sender As Object, ByVal e As EventArgs) Handles miApp.DropDownOpening

        btnBrowseSrc.Enabled = btnBrowse.Enabled
        miOCR.Enabled = Not String.IsNullOrEmpty(Instance.ProductID)
        miOCR.Visible = False
    End Sub

    Private Sub btnRefrSrc_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnRefrSrc.Click

        ' The explorer list's Tag holds the folder it shows. Nothing is refreshed until a folder
        ' has been loaded.
        If lvExpl.lvExpl.Tag IsNot Nothing Then
            lvExpl.UpdateListView(CStr(lvExpl.lvExpl.Tag), True)
        End If
    End Sub

    Private Sub miSearchSKU_Click(ByVal sender As Object, ByVal e As EventArgs) Handles miSearchSKU.Click

        tbSKU.Focus()
    End Sub

    Private Sub miOCR_Click(ByVal sender As Object, ByVal e As EventArgs) Handles miOCR.Click

        If ofdOCR.ShowDialog = DialogResult.OK Then
            ' Only files accepted by ProductImageOCR are processed, under the current product ID.
            ' An empty result shows a notice instead.
            Dim acceptedFiles As String() = ProductImageOCR.GetAcceptedFiles(ofdOCR.FileNames)

            If acceptedFiles.Length = 0 Then
                MessageBox.Show("There are no supported files to OCR.", Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                frmOCRFiles.ProcessFiles(acceptedFiles, Instance.ProductID)
            End If
        End If
    End Sub

#End Region

    ''' <summary>
    ''' Styles column 0 as a link only when a web base URL is configured. UseItemStyleForSubItems
    ''' must be False for the subitem colour to take effect.
    ''' </summary>
    Private Sub ProcessForLink(ByVal lvi As ListViewItem)

        If String.IsNullOrEmpty(frmOptions.GetWebBaseURL()) Then Return

        lvi.UseItemStyleForSubItems = False
        lvi.Font = New Drawing.Font(lvi.Font, Drawing.FontStyle.Underline)
        lvi.SubItems(0).ForeColor = SystemColors.Highlight
    End Sub

    Private Sub lvSKUsFound_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs) Handles lvSKUsFound.MouseMove

        ' The cursor is reset on every move, so the hand appears only while the mouse is over a
        ' non-empty column 0 cell.
        If Cursor.Current <> Cursors.Default Then Cursor.Current = Cursors.Default

        If String.IsNullOrEmpty(frmOptions.GetWebBaseURL()) Then Return

        Dim lvi As ListViewItem = lvSKUsFound.GetItemAt(e.X, e.Y)
        If lvi Is Nothing Then Return

        Dim lvsi As ListViewItem.ListViewSubItem = lvi.GetSubItemAt(e.X, e.Y)
        If lvsi Is Nothing Then Return

        If lvi.SubItems.IndexOf(lvsi) <> 0 Then Return

        If String.IsNullOrEmpty(lvsi.Text) Then Return

        If Cursor.Current <> Cursors.Hand Then
            Cursor.Current = Cursors.Hand
        End If
    End Sub

    Private Sub lvSKUsFound_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles lvSKUsFound.MouseUp

        ' Releases within 250 ms of the last one are ignored. Because the timestamp updates even
        ' then, releases 100 ms apart keep being ignored until a 250 ms gap occurs.
        If Now.Subtract(lastCall).TotalMilliseconds > 250 Then
            lastCall = Now
        Else
            lastCall = Now
            Return
        End If

        Dim baseURL As String = frmOptions.GetWebBaseURL

        If String.IsNullOrEmpty(baseURL) Then Return
        If e.Button <> Windows.Forms.MouseButtons.Left Then Return

        Dim lvi As ListViewItem = lvSKUsFound.GetItemAt(e.X, e.Y)
        If lvi Is Nothing Then Return

        Dim lvsi As ListViewItem.ListViewSubItem = lvi.GetSubItemAt(e.X, e.Y)
        If lvsi Is Nothing Then Return

        If lvi.SubItems.IndexOf(lvsi) <> 0 Then Return

        Try
            Dim SKU = lvsi.Text
            If String.IsNullOrEmpty(SKU) Then Return

            ' The column 0 text is URL-encoded and appended to the base URL, so a space becomes
            ' "+". The result is opened with the system's default handler.
            Dim productURL As String = baseURL & System.Web.HttpUtility.UrlEncode(SKU)
            Process.Start(productURL)
        Catch ex As Exception
            MessageBox.Show("Could not open inventory link!", Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    Private Sub frmRoot_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load

        ToggleFtp()

        tbFolder.Text = frmOptions.GetSourcePath
        lvExpl.UpdateListView(tbFolder.Text)
        HideImageZoom()

        ' A temporary item is added only to measure its height, then removed. With an item 17
        ' pixels high, the list gets 17 * 10 + 30 = 200 pixels, room for ten results.
        Dim lvi As ListViewItem = lvSKUsFound.Items.Add("")
        Dim lviFirstMargin As Integer = 30
        Dim lviHeight As Integer = lvi.Bounds.Height
        Dim searchAndSearchResultsMargin As Integer = pnlWebNav.Location.Y - (lvSKUsFound.Location.Y + lvSKUsFound.Height)
        Dim lvSKUsFoundHeight As Integer = (lviHeight * 10) + lviFirstMargin

        lvSKUsFound.Items.Remove(lvi)

        ' The first layout row spans from the list's top to below the navigation panel, plus the
        ' gap between them and a horizontal scroll bar's height.
        Dim rowHeight As Integer = lvSKUsFound.Location.Y + lvSKUsFoundHeight _
                + searchAndSearchResultsMargin + pnlWebNav.Height + SystemInformation.HorizontalScrollBarHeight
        tblLayout.RowStyles(0) = New Windows.Forms.RowStyle(SizeType.Absolute, rowHeight)

        ' All three web result lists share one MouseDown handler.
        AddHandler lvWebFlickr.lvExpl.MouseDown, AddressOf lvWebFlickr_MouseDown
        AddHandler lvWebGoogle.lvExpl.MouseDown, AddressOf lvWebFlickr_MouseDown
        AddHandler lvWebMSN.lvExpl.MouseDown, AddressOf lvWebFlickr_MouseDown

        ' The FTP page is rebuilt as a new TabPage holding only the FTP browse button and list.
        ' The attribute column is dropped, and the name and type columns are widened by 45 and 70
        ' pixels to use the space.
        tcImages.TabPages.Remove(tpFtp)
        tpFtp.Controls.Clear()

        tpFtp = New TabPage
        tpFtp.Name = "tpFtp"
        tpFtp.Padding = New System.Windows.Forms.Padding(3)
        tpFtp.Size = New Size(409, 160)
        tpFtp.TabIndex = 0
        tpFtp.Text = "FTP"
        tpFtp.UseVisualStyleBackColor = True

        tpFtp.Controls.Add(btnBrowseFtp)
        tpFtp.Controls.Add(lvExplFtp)

        lvExplFtp.lvExpl.Columns.Remove(lvExplFtp.chAttr)
        lvExplFtp.chName.Width += 45
        lvExplFtp.chType.Width += 70

        ConnectToRTC()

        ' The page is re-added unconditionally, so the second ToggleFtp call is what removes it
        ' again when FTP is off or has no URL.
        tcImages.TabPages.Add(tpFtp)

        ToggleFtp()
    End Sub

    Private Sub TabSelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles tcImages.SelectedIndexChanged

        If tcImages.SelectedTab Is tpFtp Then
            ' The FTP listing is loaded only when the tab is first shown with an empty list, not
            ' on every switch.
            If lvExplFtp.lvExpl.Items.Count = 0 Then
                btnBrowseFtp.PerformClick()
            End If
        End If
    End Sub

    Private Sub ToggleFtp()

        ' Independently enable/disable TabPage
        If frmOptions.GetFTPEnabled AndAlso Not String.IsNullOrEmpty(frmOptions.GetValue("FTPUrl")) Then
            ' Setting Parent to the tab control adds the page, and Nothing removes it. The page
            ' object itself is kept for later toggles.
            tpFtp.Parent = tcImages
        Else
            tpFtp.Parent = Nothing
        End If
    End Sub

    Private Sub btnBrowseFtp_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnBrowseFtp.Click
        lvExplFtp.ListFtp()
    End Sub

    Private Sub tbSearchWeb_KeyDown(sender As Object, e As KeyEventArgs) Handles tbSearchWeb.KeyDown
        ' KeyData includes modifier keys, so Shift+Enter does not start a search. Keys.Enter and
        ' Keys.Return have the same value.
        If e.KeyData = Keys.Enter OrElse e.KeyData = Keys.Return Then
            btnSearchWeb_Click(sender, EventArgs.Empty)
        End If
    End Sub

    Private Sub btnSearchWeb_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSearchWeb.Click

        ' The "all" choice fills three side-by-side lists, one for each search engine. Any other
        ' choice fills the single lvWeb list.
        If rbSearchWebAll.Checked Then
            tlpSearchWeb.Visible = True
            lvWeb.Visible = False

            lvWebGoogle.UpdateListViewFromWeb(tbSearchWeb.Text, SearchEngineType.Google, True)
            lvWebFlickr.UpdateListViewFromWeb(tbSearchWeb.Text, SearchEngineType.Flickr, True)
            lvWebMSN.UpdateListViewFromWeb(tbSearchWeb.Text, SearchEngineType.MSN, True)
        Else
            tlpSearchWeb.Visible = False
            lvWeb.Visible = True

            Dim st As SearchEngineType
            If rbSearchWebGoogle.Checked Then
                st = SearchEngineType.Google
            ElseIf rbSearchWebFlickr.Checked Then
                st = SearchEngineType.Flickr
            ElseIf rbSearchWebMSN.Checked Then
                st = SearchEngineType.MSN
            End If

            ' If no engine button is checked, st keeps the enum's default value of zero.
            lvWeb.UpdateListViewFromWeb(tbSearchWeb.Text, st, True)
        End If
    End Sub

End Class
