Imports System.Data.SqlClient
Imports System.Threading
Imports System.Net
Imports System.IO
Imports System.ComponentModel

Imports ImageBridge.BRSHelper

Imports Shipbridge.Magento

Partial Public Class frmRoot
    Inherits Form

#Region " Globals "

#End Region

#Region " Image Zoom "

    Private Sub pbImageZoom_LoadCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)
        Try
            If pbImageZoom Is Nothing Then Exit Sub ' Will get disposed depending if it was not cached.

            ' Reset the image instance. This will avoid getting files larger than 100MB breaking the app when trying to do things such as Rotate, Mirror, Flip.
            If e.Error IsNot Nothing OrElse e.Cancelled Then
                pbImageZoom.SizeMode = PictureBoxSizeMode.CenterImage
                imgImageZoom = Nothing
            Else
                ' Resize the image into the picture box if it was larger than the available window.
                If pbImageZoom.Image.Width <= pbImageZoom.Width AndAlso pbImageZoom.Image.Height <= pbImageZoom.Height Then
                    pbImageZoom.SizeMode = PictureBoxSizeMode.CenterImage
                Else
                    pbImageZoom.SizeMode = PictureBoxSizeMode.Zoom
                End If

                Dim blnCanEdit As Boolean = Not imageZoomIsPDF
                ' Images from the BRS source are view only in preview mode.
                If IsPreviewMode AndAlso srcImageZoomSource = ImageZoomSource.BRS Then blnCanEdit = False
                btnEdit.Visible = blnCanEdit ' Enable editing if it is not a PDF
                btnCrop.Visible = blnCanEdit
                btnWatermark.Visible = blnCanEdit

                ' Replace the path text box with image information: resolution, physical size and filesize.
                Try
                    Dim infoParts As New List(Of String)
                    Dim strAll As String
                    Dim strPath As String = strImageZoomUri

                    ' Get the file size
                    Try
                        If Path.IsPathRooted(strPath) Then
                            Dim fInfo As New IO.FileInfo(strPath)
                            If fInfo.Exists Then infoParts.Add(GetFileSize(fInfo.Length, False))
                        Else

                            Dim req As WebRequest = WebRequest.Create(strPath)
                            Dim rsp As WebResponse = req.GetResponse

                            ' ContentLength is -1 when the server sends no length, so only a
                            ' positive size is shown. Any failure here just leaves the size
                            ' out.
                            If rsp.ContentLength > 0 Then
                                infoParts.Add(GetFileSize(rsp.ContentLength, False)) ' Adds the file size of the picture 
                            End If

                            rsp.Close()
                        End If

                    Catch

                    End Try

                    If pbImageZoom.Image IsNot Nothing Then
                        infoParts.Add(String.Format("{0}x{1} pixels at {2} DPI", _
                         pbImageZoom.Image.Width, pbImageZoom.Image.Height, pbImageZoom.Image.HorizontalResolution))
                    End If

                    strAll = String.Join("      ", infoParts.ToArray)
                    ' The label keeps its old text when neither the size nor the dimensions
                    ' could be read.
                    If Not String.IsNullOrEmpty(strAll) Then lblImageZoomPath.Text = strImageZoomUri & vbCrLf & strAll
                Catch
                End Try

                ' Keeps the displayed image for later cropping and watermarking. On a load
                ' error or cancel it is cleared instead.
                imgImageZoom = pbImageZoom.Image
            End If

            If UpdateImageZoomProgressBar Then UpdateProgressBar(100, 100)
        Catch
        End Try
    End Sub

    Private Sub pbImageZoom_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Open in Photo Viewer.
        Dim strFullPath As String = ""

        Try
            strFullPath = strImageZoomUri
            If strFullPath.Length = 0 Then Exit Sub

            ' Opens the path or URL with the program the shell associates with it.
            Process.Start(strFullPath)
        Catch ex As Exception
            Dim blnAssociationError As Boolean = False
            ' A missing file or a Win32 error from the shell adds the path to the message.
            If (ex.GetType Is GetType(FileNotFoundException) OrElse ex.GetType Is GetType(Win32Exception)) AndAlso strFullPath.Length > 0 Then blnAssociationError = True

            Dim strMessage As String = ex.Message
            If blnAssociationError Then strMessage &= vbCrLf & vbCrLf & strFullPath
            MessageBox.Show(strMessage & vbCrLf & vbCrLf & ex.StackTrace, Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    Private Sub pbImageZoom_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        ' Only a single left click starts a drag, so a double click still reaches the
        ' DoubleClick handler.
        If e.Button <> Windows.Forms.MouseButtons.Left OrElse e.Clicks <> 1 Then Exit Sub
        If String.IsNullOrEmpty(strImageZoomUri) Then Exit Sub

        ' Drag handling is a bit messy here, but is necessary to gain flexibility in moving files.
        ' Snapshot the source location as a local variable, create a new listview with the desired item, and register it with the form.
        ' Form registration is critical to keep the listview from getting garbage collected.
        Dim lv As New ListView()
        Dim listviewItem As New ListViewItem()
        listviewItem.Tag = strImageZoomUri
        listviewItem.Selected = True
        lv.Items.Add(listviewItem)
        Me.Controls.Add(lv)
        DoDragDrop(lv.SelectedItems, DragDropEffects.All)
        Me.Controls.Remove(lv)
        lv.Dispose()
    End Sub

    Private Sub btnCloseZoom_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCloseZoom.Click
        HideImageZoom()
    End Sub

#End Region

#Region " Edit / Crop / Watermark "

    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        If pbImageZoom Is Nothing OrElse pbImageZoom.Image Is Nothing Then Exit Sub
        ' The editor gets its own clone, so changes there do not touch the displayed image.
        ' The last two arguments select crop and watermark mode; both False opens plain
        ' editing.
        Dim imgClone As Image = DirectCast(pbImageZoom.Image.Clone, Image)
        Dim frmEditImage As New frmEditImage(imgClone, strImageZoomUri, srcImageZoomSource, iImageZoomId, strImageZoomProductID, False, False)
        frmEditImage.Show()
    End Sub

    Private Sub btnCrop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCrop.Click
        If pbImageZoom Is Nothing OrElse pbImageZoom.Image Is Nothing Then Exit Sub
        ' The crop flag is set, so the editor opens in crop mode on its own clone.
        Dim imgClone As Image = DirectCast(pbImageZoom.Image.Clone, Image)
        Dim frmEditImage As New frmEditImage(imgClone, strImageZoomUri, srcImageZoomSource, iImageZoomId, strImageZoomProductID, True, False)
        frmEditImage.Show()
    End Sub

    Private Sub btnWatermark_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnWatermark.Click
        If pbImageZoom Is Nothing OrElse pbImageZoom.Image Is Nothing Then Exit Sub
        ' The watermark flag is set below, so the editor opens in watermark mode on its own
        ' clone.
        Dim imgClone As Image = DirectCast(pbImageZoom.Image.Clone, Image)

        Try
            Dim frmEditImage As New frmEditImage(imgClone, strImageZoomUri, srcImageZoomSource, iImageZoomId, strImageZoomProductID, False, True)
            frmEditImage.Show()
        Catch ex As Exception
            MessageBox.Show("Could not open image for editing: " & ex.ToString, Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

#End Region

#Region " Menu "

    Private Sub OnViewSelectionChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cmbView.SelectedIndexChanged
        If cmbView.Enabled AndAlso cmbView.SelectedItem IsNot Nothing Then
            _settingName = DirectCast(cmbView.SelectedItem, ViewItem).SettingName
            _userId = DirectCast(cmbView.SelectedItem, ViewItem).UserID
        Else
            ' An unchecked box or an empty selection clears both the setting name and the user
            ' ID.
            _settingName = Nothing
            _userId = 0
        End If
    End Sub

    Private Sub cbView_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cbView.CheckedChanged
        ' Enabling follows the checkbox, and the selection is re-read so that unchecking also
        ' clears the stored view.
        cmbView.Enabled = cbView.Checked
        OnViewSelectionChanged(sender, e)
    End Sub

    Private Sub miCreateBundlePhoto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miCreateBundlePhoto.Click
        ' Get a list of Products in the kit by type.
        If lvSKUsFound.SelectedItems.Count <= 0 Then Exit Sub
        Dim products As New Dictionary(Of String, String())
        Dim galleryIDs As New Dictionary(Of String, String)
        Dim mainDescIDs As New Dictionary(Of String, String)
        GetItems(products, galleryIDs, mainDescIDs, pnlKitItems)
        If products.Count = 0 Then
            MessageBox.Show(String.Format("Bundle {0} does not contain any items.", Instance.ProductID), Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        ' Get the best image for each item, preferring gallery photos. Without a best choice, the item has to be skipped.
        Dim bestChoices As New Dictionary(Of String, String)
        Dim noChoice As New List(Of String)
        For Each sku As String In products.Keys
            Dim bestFit As String = String.Empty
            ' A gallery photo wins over a main description photo. An empty string counts as no
            ' image.
            If galleryIDs.ContainsKey(sku) Then bestFit = galleryIDs(sku)
            If String.IsNullOrEmpty(bestFit) AndAlso mainDescIDs.ContainsKey(sku) Then bestFit = mainDescIDs(sku)
            If String.IsNullOrEmpty(bestFit) Then noChoice.Add(sku) Else bestChoices.Add(sku, bestFit)
        Next

        ' Let the user decide to ignore products with no available images.
        Dim blnContinue As Boolean = False
        If noChoice.Count > 0 Then
            blnContinue = DialogResult.Yes = MessageBox.Show(String.Format("{0} bundle item{1} ({2}) do{3} not have neither gallery, nor main description photo. Do you want to continue without including {4} in the group photo?", _
             noChoice.Count, IIf(noChoice.Count = 1, "", "s"), String.Join(", ", noChoice.ToArray), IIf(noChoice.Count = 1, "es", ""), IIf(noChoice.Count = 1, "it", "them")), _
             Text, MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        Else
            blnContinue = True
        End If

        If blnContinue Then
            ' Flag that a wait cursor is needed because this could be a slow operation.
            Dim downloadThread As New System.Threading.Thread(AddressOf ShowGroupPhotoDownloadingThread)
            downloadThread.Start()
            ' Waits for the helper thread to publish its form, because CloseForm is called on
            ' _groupPhotoForm once loading ends. It polls every 100 ms.
            Do Until _groupPhotoForm IsNot Nothing
                Thread.Sleep(100)
            Loop

            Me.UseWaitCursor = True

            ' Load the actual images next into a separate dictionary in case they are not all available.
            Dim images As New Dictionary(Of String, Image)
            Dim paths As New Dictionary(Of String, String)
            For Each sku As String In bestChoices.Keys
                Dim strBestPath As String = bestChoices(sku)
                Dim strm As Stream = Nothing
                Dim blnIsWebSource As Boolean = False

                Try
                    If frmOptions.GetUseWeb() Then
                        strBestPath = GetUrl(strBestPath, sku)
                        Dim bestUri As Uri = New Uri(strBestPath)
                        ' Only HTTP and HTTPS are fetched over the network. Any other scheme
                        ' is opened with File.OpenRead on the same string.
                        Select Case bestUri.Scheme.ToUpperInvariant
                            Case "HTTP", "HTTPS"
                                blnIsWebSource = True
                            Case Else
                                Exit Select
                        End Select
                    Else
                        ' When the stored path is missing, this falls back to the copy under
                        ' the destination folder. GetFileName creates the destination and SKU
                        ' folders as a side effect, even for this check.
                        If Not File.Exists(strBestPath) AndAlso File.Exists(GetFileName(strBestPath, sku)) Then strBestPath = GetFileName(strBestPath, sku)
                    End If

                    If blnIsWebSource Then
                        Dim rq As Net.WebRequest = Net.WebRequest.Create(strBestPath)
                        Using rsp As Net.WebResponse = rq.GetResponse
                            strm = New MemoryStream
                            rsp.GetResponseStream().CopyTo(strm)
                            strm.Position = 0
                        End Using
                    Else
                        strm = File.OpenRead(strBestPath)
                    End If

                    If strm IsNot Nothing Then
                        ' The stream stays open because an image made by Image.FromStream
                        ' needs its stream for as long as the image exists; a download's bytes
                        ' are kept in memory, so its connection is given back once they have
                        ' been read. A failure on any single SKU is swallowed, and that SKU is
                        ' left out of both images and paths.
                        images.Add(sku, Image.FromStream(strm))
                        paths.Add(sku, strBestPath)
                    End If
                Catch
                    If strm IsNot Nothing Then strm.Close()
                End Try

                Application.DoEvents() ' Allows the cursor to change.
            Next
            Me.UseWaitCursor = False
            _groupPhotoForm.CloseForm()
            ' Clearing the field is what ends the DoEvents loop in
            ' ShowGroupPhotoDownloadingThread, so the helper thread finishes only after this
            ' line.
            _groupPhotoForm = Nothing

            ' If not all the images loaded, the user will decide whether to continue with the ones that were loaded.
            Dim iFailed As Integer = bestChoices.Count - images.Count
            If iFailed > 0 Then
                blnContinue = DialogResult.Yes = MessageBox.Show(String.Format("{0} image{1} could not be loaded. Do you want to continue anyway?", _
                 iFailed, IIf(iFailed = 1, "", "s"), String.Join(", ", noChoice.ToArray)), Text, MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            Else
                blnContinue = True
            End If

            If blnContinue Then
                Dim frm As New frmBundlePhoto(products, images, paths)
                frm.Show()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Runs on its own thread and pumps the progress form's messages with DoEvents while the UI
    ''' thread is busy loading images. The loop spins until the UI thread sets _groupPhotoForm
    ''' back to Nothing.
    ''' </summary>
    Private Sub ShowGroupPhotoDownloadingThread()
        Dim groupPhotoForm As New frmDownloading
        _groupPhotoForm = groupPhotoForm
        groupPhotoForm.TopMost = True
        groupPhotoForm.Show()

        groupPhotoForm.ShowForm()

        'Keep the form responsive until the loading is done
        Do Until _groupPhotoForm Is Nothing
            Application.DoEvents()
        Loop

        'Close the form
        groupPhotoForm.CloseForm()
    End Sub

    Private Sub GetItems(ByVal products As Dictionary(Of String, String()), ByVal galleryIDs As Dictionary(Of String, String), ByVal mainDescIDs As Dictionary(Of String, String), ByVal p As Control)
        Dim pi As ProductImage = Nothing
        Dim strSKU As String = Nothing
        For Each c As Control In p.Controls
            If TypeOf (c) Is ProductImage Then
                pi = DirectCast(c, ProductImage)
                strSKU = CStr(pi.Tag)
                If Not products.ContainsKey(strSKU) Then
                    Dim attribs As String() = Nothing
                    Dim temp As Control = c
                    ' Walks up from the image itself to the nearest control whose Tag is a
                    ' string array and uses that as the item's attributes, or Nothing if there
                    ' is none. Only the first image seen for a SKU sets its attributes.
                    While temp IsNot Nothing AndAlso attribs Is Nothing
                        If TypeOf temp.Tag Is String() Then attribs = DirectCast(temp.Tag, String())
                        temp = temp.Parent
                    End While
                    products.Add(strSKU, attribs)
                End If
                ' Later images overwrite earlier ones, so the last flagged image found for a
                ' SKU is the one kept.
                If pi.IsDefault OrElse pi.IsDefaultBox Then galleryIDs(strSKU) = pi.FileName
                If pi.IsMainDescriptionImage OrElse pi.IsMainDescriptionBox Then mainDescIDs(strSKU) = pi.FileName
            End If
            ' Recurses into every child, so images nested at any depth under the panel are
            ' found.
            GetItems(products, galleryIDs, mainDescIDs, c)
        Next
    End Sub

    Private Sub miEditProduct_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miEditProduct.Click, cmniEditProduct.Click
        Dim info As ImageBridge.SCOrdersWebService.ProductEditInfo = Nothing

        If lvSKUsFound.SelectedItems.Count > 0 Then
            ' With neither the web service nor Magento configured, info stays Nothing and no
            ' form opens.
            If frmOptions.GetUseWeb() Then
                Using ws As ImageBridge.SCOrdersWebService.SCService = GetWebService()
                    Try
                        info = ws.GetProductEditInfo(lvSKUsFound.SelectedItems(0).Text)
                    Catch ex As Exception
                        MessageBox.Show("Editing products is not supported by the configured server." & vbCrLf & vbCrLf & CleanUpSoapError(ex.ToString), Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    End Try
                End Using
            ElseIf frmOptions.GetUseMagento() Then
                ' Added details to make the edit form work ok with magento standard
                Try
                    Dim oSession As String = Magento.Session
                    Dim magentoProduct As Product = Product.Info(Magento.Url, oSession, lvSKUsFound.SelectedItems(0).Text)
                    info = New ImageBridge.SCOrdersWebService.ProductEditInfo
                    info.ID = magentoProduct.product_id
                    info.ProductName = magentoProduct.name
                    ' The price is parsed with a dot as the decimal separator, so a price
                    ' of "19.99" becomes 19.99.
                    info.ListPrice = Decimal.Parse(magentoProduct.price, Globalization.CultureInfo.InvariantCulture)
                    info.ShortDescription = magentoProduct.short_description
                    info.LongDescription = magentoProduct.description
                Catch ex As Exception
                    MessageBox.Show("Editing products is not supported by the configured server.", Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                End Try
            Else
            End If

            ' Load the form
            If info IsNot Nothing Then
                Try
                    ' Find forms that are editing the ProductEditInfo for the same product
                    Dim editProduct As frmEditProduct = Nothing
                    ' A visible form already editing the same product ID is reused. Hidden
                    ' ones are ignored, and a new form is created and registered.
                    For Each fEditProduct As frmEditProduct In frmEditProduct.Instances
                        If fEditProduct.product.ID = info.ID AndAlso fEditProduct.Visible Then
                            editProduct = fEditProduct
                            Exit For
                        End If
                    Next
                    If editProduct Is Nothing Then
                        editProduct = New frmEditProduct(info)
                        frmEditProduct.Instances.Add(editProduct)
                    End If

                    editProduct.Show()
                    editProduct.Focus()
                Catch ex As Exception
                    MessageBox.Show("Generic error while trying to edit products: " & CleanUpSoapError(ex.Message), Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                End Try
            End If
        End If
    End Sub

    ' Turns Menu "Edit" item on or off, depending if there is an associated SKU selected.
    Private Sub miApp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miApp.DropDownOpening
        If lvSKUsFound.SelectedItems.Count > 0 Then
            miEditProduct.Visible = True
            miSepEditProduct.Visible = True
            miCreateBundlePhoto.Visible = pnlKitItems.Controls.Count > 0
            cmniEditProduct.Visible = False

            ' The selected row needs at least three columns. Under Magento the SKU shown comes
            ' from the third column instead of the item text.
            miEditProduct.Text = "Edit Product " & lvSKUsFound.SelectedItems(0).SubItems(1).Text & " (SKU: " & IIf(frmOptions.GetUseMagento(), lvSKUsFound.SelectedItems(0).SubItems(2).Text, lvSKUsFound.SelectedItems(0).Text).ToString & ")"

            If lvSKUsFound.ContextMenu IsNot Nothing Then
                ' The context menu is rebuilt on every click so its captions match the
                ' selected SKU. The bundle entry is only added when the kit panel has
                ' controls.
                lvSKUsFound.ContextMenu.MenuItems.Clear()
                lvSKUsFound.ContextMenu.MenuItems.Add(New MenuItem(miEditProduct.Text, AddressOf miEditProduct_Click))
                If pnlKitItems.Controls.Count > 0 Then lvSKUsFound.ContextMenu.MenuItems.Add(New MenuItem(miCreateBundlePhoto.Text, AddressOf miCreateBundlePhoto_Click))
            End If
        Else
            miEditProduct.Visible = False
            miCreateBundlePhoto.Visible = False
            miSepEditProduct.Visible = False
            cmniEditProduct.Visible = False
        End If
    End Sub

#End Region

#Region " Thread Safe UI updates "

    Public Shared Sub SetProgressBarMarquee()
        If Instance.InvokeRequired Then
            Instance.Invoke(New SetProgressBarMarqueeDelegate(AddressOf SetProgressBarMarquee))
        Else
            If Instance.pbLeftView.Style <> ProgressBarStyle.Marquee Then Instance.pbLeftView.Style = ProgressBarStyle.Marquee
        End If
    End Sub

    Public Shared Sub UpdateProgressBar(ByVal value As Integer, ByVal max As Integer)
        If Instance.InvokeRequired Then
            ' Invoke blocks the calling thread until the UI thread has applied the update.
            ' Instance must already be set.
            Instance.Invoke(New UpdateProgressBarDelegate(AddressOf UpdateProgressBar), value, max)
        Else
            ' Maximum is set before Value so that any value up to the new maximum is accepted.
            ' A value equal to max marks the job finished: Browse is enabled and Stop
            ' disabled.
            Instance.pbLeftView.Maximum = max
            Instance.pbLeftView.Value = value
            If Instance.pbLeftView.Style <> ProgressBarStyle.Continuous Then Instance.pbLeftView.Style = ProgressBarStyle.Continuous
            If max = value Then
                Instance.btnBrowse.Enabled = True
                Instance.btnStop.Enabled = False
            Else
                ' A value of 0 marks a new run, so the Stop caption is reset.
                If value = 0 Then Instance.btnStop.Text = "Stop"
                If Instance.btnStop.Enabled = False Then Instance.btnStop.Enabled = True
                If Instance.btnBrowse.Enabled = True Then
                    If Instance.tcImages.SelectedTab Is Instance.tpLocal Then
                    Else
                        Instance.btnBrowse.Enabled = True
                    End If
                End If
            End If
        End If
    End Sub

#End Region

#Region " Data Utility Functions "

    ''' <summary>
    ''' Returns an open connection. The caller is responsible for closing it.
    ''' </summary>
    Public Shared Function EnsureConnection() As SqlConnection
        Dim conn As New SqlConnection(frmOptions.GetFullConnectionString())
        conn.Open()
        Return conn
    End Function

    Public Shared Function GetProductImages(ByVal sku As String) As DataTable
        Dim conn As SqlConnection = EnsureConnection()
        Dim dt As DataTable = Nothing
        Try
            ' Create the SELECT command object and set its properties.  
            Dim selectCMD As New SqlCommand("bvc_ProductImage_ByProduct_s", conn)
            selectCMD.CommandType = CommandType.StoredProcedure

            Dim retVal As SqlParameter = selectCMD.Parameters.Add("RetVal", SqlDbType.Int)
            retVal.Direction = ParameterDirection.ReturnValue

            Dim product As SqlParameter = selectCMD.Parameters.Add("@ProductID", SqlDbType.VarChar, 50)
            product.Direction = ParameterDirection.Input
            product.Value = sku

            Dim rdr As SqlDataReader = selectCMD.ExecuteReader()

            dt = GetDataTable("BRSProductImages", rdr)
            rdr.Close()
        Catch ex As Exception
        Finally
            conn.Close()
        End Try
        ' Returns Nothing when the query fails.
        Return dt
    End Function

    Public Shared Function GetDataTable(ByVal dtName As String, ByVal myReader As SqlDataReader) As DataTable
        Dim schemaTable As DataTable = myReader.GetSchemaTable()
        Dim columns As New List(Of DataColumn)
        Dim ordinals As New List(Of Integer)
        Dim dt As New DataTable(dtName)

        ' Build the columns from the reader's schema.
        For i As Integer = 0 To schemaTable.Rows.Count - 1
            Dim col As New DataColumn()
            col.AllowDBNull = CBool(schemaTable.Rows(i)("AllowDBNull"))
            col.AutoIncrement = CBool(schemaTable.Rows(i)("IsAutoIncrement"))
            col.ColumnName = CStr(schemaTable.Rows(i)("ColumnName"))
            col.DataType = DirectCast(schemaTable.Rows(i)("DataType"), Type)
            ' MaxLength applies only to string columns.
            If col.DataType Is GetType(String) Then col.MaxLength = CInt(schemaTable.Rows(i)("ColumnSize"))
            col.ReadOnly = CBool(schemaTable.Rows(i)("IsReadOnly"))
            col.Unique = CBool(schemaTable.Rows(i)("IsUnique"))
            ' A column whose name repeats is added only once.
            If Not dt.Columns.Contains(col.ColumnName) Then
                columns.Add(col)
                ordinals.Add(i)
                dt.Columns.Add(col)
            End If
        Next

        ' Copy the rows.
        While myReader.Read()
            Dim row As DataRow = dt.NewRow()
            For j As Integer = 0 To columns.Count - 1
                ' A value that cannot be stored in its column becomes DBNull instead of
                ' failing the row.
                Try
                    row(j) = myReader(ordinals(j))
                Catch
                    row(j) = DBNull.Value
                End Try
            Next
            dt.Rows.Add(row)
        End While
        Return dt
    End Function

    Public Shared Function GetString(ByVal o As Object) As String
        ' Nothing and DBNull both become an empty string.
        If o Is Nothing OrElse IsDBNull(o) Then
            Return ""
        ElseIf o.GetType Is GetType(String) Then
            Return CStr(o)
        Else
            Return o.ToString
        End If
    End Function

#End Region

#Region " Generic File Utility Functions "

    ''' <summary>
    ''' Translates filenames after the settings are parsed by exchanging the destination path for the file name if a destination path override is defined.
    ''' Also creates a subfolder for the SKU if necessary.
    ''' </summary>
    ''' <param name="fileName">A full path to an image file</param>
    ''' <returns>The full path transformed for the destination folder</returns>
    Public Shared Function GetFileName(ByVal fileName As String) As String
        ' Uses the product currently on screen as the SKU folder.
        Return GetFileName(fileName, Instance.ProductID)
    End Function

    ''' <summary>
    ''' Translates filenames after the settings are parsed by exchanging the destination path for the file name if a destination path override is defined.
    ''' Also creates a subfolder for the SKU if necessary.
    ''' </summary>
    ''' <param name="fileName">The simple filename</param>
    ''' <param name="productID">The SKU to make into a subfolder</param>
    ''' <returns>The full path transformed for the destination folder</returns>
    Public Shared Function GetFileName(ByVal fileName As String, ByVal productID As String) As String
        Dim dPath As String = frmOptions.GetDestinationPath()

        ' With no destination override, the file name is returned as is and no folders are
        ' created.
        If String.IsNullOrEmpty(dPath) Then Return fileName

        ' Make sure the destination path exists
        If Not Directory.Exists(dPath) Then Directory.CreateDirectory(dPath)

        ' Make sure the product ID exists as a subfolder
        If Not Directory.Exists(Path.Combine(dPath, productID)) Then Directory.CreateDirectory(Path.Combine(dPath, productID))

        ' Example: destination "D:\out", product "AB12", file "a.jpg" gives
        ' "D:\out\AB12\a.jpg".
        Return Path.Combine(Path.Combine(dPath, productID), fileName)
    End Function

    ''' <summary>
    ''' Translates filenames in downloaded settings (such as a photo filename) into a valid url for the photo.
    ''' </summary>
    ''' <param name="fileName">A file reference that came from the payload.</param>
    ''' <returns>A URI that should point to the file.</returns>
    ''' <remarks>This function just wraps the GetUrl(String, String)</remarks>
    Public Shared Function GetUrl(ByVal fileName As String) As String
        ' Uses the product currently on screen as the SKU folder.
        Return GetUrl(fileName, Instance.ProductID)
    End Function

    ''' <summary>
    ''' Translates filenames in downloaded settings (such as a photo filename) into a valid url for the photo using a passed-in sku.
    ''' </summary>
    ''' <param name="fileName">A file reference that came from the payload.</param>
    ''' <param name="productID">The product that will form a path for the image.</param>
    ''' <returns>A URI that should point to the file.</returns>
    ''' <remarks></remarks>
    Public Shared Function GetUrl(ByVal fileName As String, ByVal productID As String) As String

        Dim webImageRoot As String = frmOptions.GetWebImageRoot()
        ' Under Magento the file reference is returned unchanged, whatever the web image root
        ' is.
        If frmOptions.GetUseMagento() Then Return fileName

        ' An empty root also returns the file name unchanged.
        If String.IsNullOrEmpty(webImageRoot) Then
            Return fileName
        Else
            ' If the root doesn't end in a folder delimiter, then add it.
            Dim delim As Char = "/"c
            ' The delimiter follows the root: "/" if present, else "\" if present, else "/".
            If webImageRoot.Contains("/") Then delim = "/"c Else If webImageRoot.Contains("\") Then delim = "\"c
            If Not webImageRoot.EndsWith(delim) Then webImageRoot &= delim

            'Product IDs may contain characters that are not safe in a URI, so trim and escape them
            Dim rawProductID As String = productID
            If Not String.IsNullOrEmpty(productID) Then
                ' Leading and trailing dots are removed before escaping.
                productID = productID.Trim("."c)
                rawProductID = productID
                productID = Uri.EscapeDataString(productID)
            End If

            'Add the productID and filename
            Dim strWebPath As String = String.Format("{0}{1}{2}{3}", webImageRoot, productID, delim, fileName)

            'Some web servers expect a different form of the / separator in the product folder,
            '  so try the alternatives when the product ID contains one
            If Not String.IsNullOrEmpty(rawProductID) AndAlso rawProductID.Contains("/") Then
                Dim strRetryURL1 As String = String.Format("{0}{1}{2}{3}", webImageRoot, rawProductID.Replace("/", "%2F"), delim, fileName)
                If Exists(strRetryURL1) Then Return strRetryURL1

                'Try replacing / with _ instead of %2F
                Dim strRetryURL2 As String = String.Format("{0}{1}{2}{3}", webImageRoot, Uri.EscapeDataString(rawProductID.Replace("/", "_")), delim, fileName)
                If Exists(strRetryURL2) Then Return strRetryURL2
            End If

            Return strWebPath
        End If
    End Function


    Private Shared ExistsCache As Dictionary(Of String, Boolean)

    ''' <summary>
    ''' Any response without an exception counts as existing. Results, including failures, are
    ''' cached per URL, so each address is requested once.
    ''' </summary>
    Private Shared Function Exists(ByVal url As String) As Boolean
        Dim blnResult As Boolean = False

        If Not ExistsCache.ContainsKey(url) Then
            Try
                Dim req As WebRequest = WebRequest.Create(url)
                Dim rsp As WebResponse = req.GetResponse
                rsp.Close()
                blnResult = True
            Catch
            End Try

            ExistsCache(url) = blnResult
        End If

        Return ExistsCache(url)
    End Function


    ''' <summary>
    ''' Copies for the product currently on screen.
    ''' </summary>
    Public Shared Function CopyFile(ByVal fileName As String, ByVal alt As String) As String
        Return CopyFile(Instance.ProductID, fileName, alt, False)
    End Function

#End Region

End Class
