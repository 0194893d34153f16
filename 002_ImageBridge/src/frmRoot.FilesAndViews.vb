' Handles the form's product files and views: it copies source images into a per-product
' destination folder, moves or downloads replaced files into a recycler folder, drives the image
' progress bar and the zoom preview, and fills the product search list and the view and company
' pickers. CopyFile, RecycleFile and RecycleFileFromWeb are shared and read their folders from
' frmOptions. ShowImageZoom starts ShowDownloadingThread for PDF and FTP sources. That thread
' polls strImageZoomUri and imgImageZoom, so those two fields must be set before it starts.
' Get10Products pages search results ten at a time using pageNumber and _rowCount, and
' LoadViewsAndSelectLast rebuilds cmbView while keeping the chosen view selected.
Imports System.Collections.Generic
Imports ImageBridge.SCOrdersWebService
Imports System.IO
Imports Microsoft.VisualBasic.ControlChars
Imports ShipBridge.ExtensibilityCSharp
Imports System.Net
Imports System.Threading
Imports System.Windows.Forms.ListView

Partial Public Class frmRoot
    Inherits System.Windows.Forms.Form



    ''' <summary>
    ''' Returns the path of a new copy under the destination folder's productId subfolder, named by
    ''' a fresh GUID. It tries the sources in this order: fileName as an "http:" download or a
    ''' resolved local file, then alt as a local file, then alt as an "http:" download. If none is
    ''' found, it returns fileName unchanged.
    ''' </summary>
    Public Shared Function CopyFile(productId As String, fileName As String, alt As String, preservePdf As Boolean) As String
        Try
            Dim tempStr As String = fileName
            Dim tempPic() As Byte = Nothing
            Dim found As Boolean = False

            Try
                ' Only an "http:" prefix is matched here, in any letter case, so an "https:" value
                ' goes through GetFileName like a local path.
                If tempStr.ToUpper.StartsWith("HTTP:") Then
                    Try
                        ' download the file...
                        Dim web As New WebClient
                        tempPic = web.DownloadData(tempStr)
                        ' On a successful download fileName becomes only the URL's path part, for
                        ' example "/img/a.jpg", and that is what the Catch at the end returns if a
                        ' later step fails.
                        fileName = New Uri(tempStr).LocalPath
                        found = True
                    Catch
                    End Try
                Else
                    Try
                        ' If GetFileName throws, tempStr keeps the raw value, and File.Exists
                        ' below decides whether it counts.
                        tempStr = GetFileName(tempStr)
                    Catch
                    End Try

                    If Not String.IsNullOrEmpty(tempStr) AndAlso File.Exists(tempStr) Then
                        found = True
                    End If
                End If
            Catch
            End Try

            If Not found Then
                tempStr = alt
                ' Alt file exists?
                Try
                    tempStr = GetFileName(tempStr)
                Catch : End Try

                Try
                    If Not String.IsNullOrEmpty(tempStr) AndAlso File.Exists(tempStr) Then
                        found = True
                    End If
                Catch : End Try

                ' When alt was not found, resets to alt as given, so the "http:" test below checks
                ' the raw value rather than the resolved path.
                If Not found Then tempStr = alt
            End If

            ' This runs only when neither source resolved, so alt is downloaded only after the
            ' local checks have failed.
            If Not found AndAlso tempStr.ToUpper.StartsWith("HTTP:") Then
                Try
                    ' download the file...
                    Dim web As New WebClient
                    tempPic = web.DownloadData(tempStr)
                    fileName = New Uri(tempStr).LocalPath
                    found = True
                Catch
                End Try

            ElseIf found AndAlso tempStr.ToUpper.EndsWith(".PDF") AndAlso Not preservePdf Then
                Try
                    Dim tempFolder As String
                    ' Create a temporary folder
                    Do
                        ' Keeps generating candidate names until one is not an existing folder, so
                        ' the converter writes into a new, empty folder.
                        tempFolder = Path.Combine(Path.GetTempPath, Path.GetFileNameWithoutExtension(FileUtils.GenerateTempFileName))
                    Loop While Directory.Exists(tempFolder)
                    Directory.CreateDirectory(tempFolder)

                    ' Starts the external pdftoimage.exe to render the PDF as a jpg file into the
                    ' new temporary folder.
                    Dim psi As New ProcessStartInfo("pdftoimage.exe", String.Format("-i ""{0}"" 1 -o ""{1}"" -t jpg -q 100", tempStr, tempFolder))
                    Dim p As Process = Process.Start(psi)
                    Try
                        ' Waits without a timeout; Kill runs only if the wait itself throws.
                        p.WaitForExit()
                    Catch
                        p.Kill()
                    End Try

                    ' Grab the file's name (should be <image base name><page number>.jpg
                    Dim tempFiles() As String = Directory.GetFiles(tempFolder, "*.jpg")
                    ' If the converter wrote no jpg, tempStr stays the PDF and the PDF itself is
                    ' copied below.
                    If tempFiles.Length > 0 Then
                        tempStr = tempFiles(0)
                    End If
                Catch
                End Try
            End If

            ' If the file is not found, return the source one.
            If Not found Then Return fileName

            ' The extension comes from the resolved source, so a converted PDF is stored as
            ' ".jpg".
            Dim imgPath As String = frmOptions.GetDestinationPath
            Dim ext As String = Path.GetExtension(tempStr)
            If Not Directory.Exists(imgPath) Then Directory.CreateDirectory(imgPath)

            Dim newFile As String
            ' Creates the product subfolder on demand and draws GUID names until one is unused, so
            ' existing files are never overwritten.
            Do
                If Not Directory.Exists(Path.Combine(imgPath, productId)) Then
                    Directory.CreateDirectory(Path.Combine(imgPath, productId))
                End If
                newFile = Path.Combine(Path.Combine(imgPath, productId), Guid.NewGuid.ToString & ext)
            Loop While File.Exists(newFile)

            ' tempPic is set only by a download, so a null value means tempStr is a local path to
            ' copy.
            If tempPic Is Nothing Then ' not a web-file
                File.Copy(tempStr, newFile)
            Else ' web-file (already in memory)
                File.WriteAllBytes(newFile, tempPic)
            End If

            Return newFile
        Catch ex As Exception
            ' Errors are reported through the shared handler rather than thrown, and the caller
            ' then receives fileName.
            ExceptionHandler(Nothing, New ThreadExceptionEventArgs(ex))
        End Try
        Return fileName
    End Function


    ''' <summary>
    ''' Moves a file into the recycler folder under the same file name. It does nothing when the
    ''' recycler path or fn is empty. If a file with that name is already in the recycler, File.Move
    ''' throws, the outer Catch swallows the error, and the file stays where it is.
    ''' </summary>
    Public Shared Sub RecycleFile(fn As String)
        Try
            Dim imgPath As String = frmOptions.GetRecyclerPath
            If Not String.IsNullOrEmpty(imgPath) AndAlso Not String.IsNullOrEmpty(fn) Then
                If Not Directory.Exists(imgPath) Then Directory.CreateDirectory(imgPath)
                ' A name that is not an existing path is resolved through GetFileName first; if
                ' that fails, the File.Exists check below skips the move.
                If Not File.Exists(fn) Then
                    Try
                        fn = GetFileName(fn)
                    Catch
                    End Try
                End If

                If File.Exists(fn) Then
                    Dim recycledPath As String = Path.Combine(imgPath, Path.GetFileName(fn))
                    File.Move(fn, recycledPath)
                End If
            End If
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Puts a copy of a web image into the recycler folder. When the web image root is a rooted
    ''' local path, the url is treated as a file and copied, not moved. Otherwise it is downloaded
    ''' from the address GetUrl gives.
    ''' </summary>
    Public Shared Sub RecycleFileFromWeb(url As String)
        Try
            Dim imgPath As String = frmOptions.GetRecyclerPath
            If Not String.IsNullOrEmpty(imgPath) AndAlso Not String.IsNullOrEmpty(url) Then
                If Not Directory.Exists(imgPath) Then Directory.CreateDirectory(imgPath)

                Dim fameOnly As String = Path.GetFileName(url)
                Dim isFile As Boolean = False
                Try
                    ' isFile becomes True only when this whole check succeeds; any exception
                    ' leaves it False, so the download branch is used.
                    If url.Length <> 0 AndAlso Path.IsPathRooted(frmOptions.GetWebImageRoot) Then
                        If Not Path.IsPathRooted(url) Then url = GetUrl(url)
                        fameOnly = Path.GetFileName(url)
                        isFile = True
                    End If
                Catch
                End Try
                Dim recycledPath As String = Path.Combine(imgPath, fameOnly)
                If isFile Then
                    File.Copy(url, recycledPath)
                Else
                    Dim web As New WebClient
                    url = GetUrl(url)
                    ' The download is asynchronous, so the method returns before it finishes, and
                    ' errors in the transfer are not seen by this method's Catch.
                    web.DownloadFileAsync(New Uri(url), recycledPath)
                End If

            End If
        Catch
        End Try
    End Sub


    ''' <summary>
    ''' Sets the label, maximum and value of the image progress bar from any thread. An i of -1 adds
    ''' one step to the current value; any other i sets the value directly.
    ''' </summary>
    Public Sub UpdateImageProgressBar(ByVal text As String, ByVal max As Integer, ByVal i As Integer)
        If InvokeRequired Then
            ' Re-enters on the UI thread with the same arguments, because these controls may only
            ' be touched from there.
            Invoke(New UpdateImageProgressBarDelegate(AddressOf UpdateImageProgressBar), text, max, i)
        Else
            If lblImages.Text <> text Then
                lblImages.Text = text
            End If

            ' A max of 0 or less keeps the current maximum. A positive max replaces it when it
            ' differs or when the current value is already past it.
            If max > 0 AndAlso (pbImages.Maximum <> max OrElse pbImages.Value > max) Then
                pbImages.Maximum = max
            End If

            Dim currentValue As Integer = pbImages.Value
            If i = -1 Then
                currentValue += 1
            Else
                currentValue = i
            End If
            ' Raising Maximum first keeps the assignment to Value inside the bar's range; for
            ' example, max 5 with i 7 moves Maximum to 7.
            If currentValue > pbImages.Maximum Then pbImages.Maximum = currentValue
            pbImages.Value = currentValue

            ' Stop stays enabled while i is below max, for example i 3 and max 10. Because -1 is
            ' below any max of 0 or more, incremental calls keep it enabled.
            If Not btnStopImages.Enabled = (i < max) Then
                btnStopImages.Enabled = i < max
            End If

            ' Pumps pending messages so the label and bar repaint while the caller keeps the UI
            ' thread busy.
            Application.DoEvents()
        End If
    End Sub

    ''' <summary>
    ''' Passing no url runs the empty-url branch of ShowImageZoom, which hides the zoom panel.
    ''' </summary>
    Public Sub HideImageZoom()
        ShowImageZoom(Nothing, ImageZoomSource.None, 0)
    End Sub

    ''' <summary>
    ''' Rebuilds the zoom PictureBox for a url and loads the image into it. PDFs and FTP sources are
    ''' first fetched or converted into a temporary local file, while a helper thread shows a
    ''' progress form.
    ''' </summary>
    Public Sub ShowImageZoom(url As String, source As ImageZoomSource, imageId As Integer, Optional isMissing As Boolean = False, Optional fileType As FileType = FileType.Image)
        ' When the same image is requested again, only the edit, crop and watermark buttons are
        ' refreshed from the preview mode, and the loaded picture is kept.
        If strImageZoomUri = url AndAlso iImageZoomId = imageId Then
            Me.btnEdit.Visible = Not Me.IsPreviewMode
            Me.btnCrop.Visible = Not Me.IsPreviewMode
            Me.btnWatermark.Visible = Not Me.IsPreviewMode
            Exit Sub
        End If

        ' The old box and its image are disposed, not reused, so a load still in progress cannot
        ' fire its handlers into the new state.
        If Not pbImageZoom Is Nothing Then
            If Not pbImageZoom.Image Is Nothing Then
                pbImageZoom.Image.Dispose()
                pbImageZoom.Image = Nothing
            End If

            pbImageZoom.Dispose()
            pbImageZoom = Nothing
        End If
        Me.btnEdit.Visible = False
        Me.btnCrop.Visible = False
        Me.btnWatermark.Visible = False

        pbImageZoom = New PictureBox
        pbImageZoom.Dock = DockStyle.Fill
        AddHandler pbImageZoom.LoadCompleted, AddressOf pbImageZoom_LoadCompleted
        AddHandler pbImageZoom.LoadProgressChanged, AddressOf pbImageZoom_LoadProgressChanged
        AddHandler pbImageZoom.DoubleClick, AddressOf pbImageZoom_DoubleClick
        AddHandler pbImageZoom.MouseDown, AddressOf pbImageZoom_MouseDown
        pnlImageZoom.Controls.Add(pbImageZoom)
        pbImageZoom.BringToFront()

        pbImageZoom.InitialImage = IconListManager.GetImageWithString("Loading image...", True)
        pbImageZoom.ErrorImage = IconListManager.GetImageWithString("Could not find image", True)
        lblImageZoomPath.Text = url
        strImageZoomUri = url
        ' The image id is kept only for the BRS source; every other source stores -1, so the
        ' same-image test above matches them by url alone.
        If source = ImageZoomSource.BRS Then
            iImageZoomId = imageId
        Else
            iImageZoomId = -1
        End If
        ' Clearing imgImageZoom and setting strImageZoomUri before the thread starts is what keeps
        ' ShowDownloadingThread waiting instead of exiting at once.
        imgImageZoom = Nothing
        srcImageZoomSource = source
        strImageZoomProductID = ProductID
        imageZoomIsPDF = fileType = FileType.PDF

        ' An empty url hides the panel and gives its row back to the left pane, which then spans 3
        ' rows instead of 2.
        If String.IsNullOrEmpty(url) Then
            If pnlImageZoom.Visible Then
                pnlImageZoom.Visible = False
                tblLayout.SetRowSpan(pnlLeftPane, 3)
            End If
        Else
            If Not pnlImageZoom.Visible Then
                tblLayout.SetRowSpan(pnlLeftPane, 2)
                pnlImageZoom.Visible = True
            End If

            ' A missing file shows a clone of the error image and sets imgImageZoom, which also
            ' ends any waiting progress thread.
            If isMissing Then
                pbImageZoom.SizeMode = PictureBoxSizeMode.CenterImage
                Try
                    pbImageZoom.Image = DirectCast(pbImageZoom.ErrorImage.Clone, Bitmap)
                Catch : End Try
                imgImageZoom = pbImageZoom.Image
            Else
                Dim isPdf As Boolean = url.ToUpperInvariant.EndsWith(".PDF")

                If isPdf OrElse source = ImageZoomSource.Ftp Then
                    ' Tell the user that the image is being downloaded or readied.
                    Dim t As New System.Threading.Thread(AddressOf ShowDownloadingThread)
                    ' The thread receives the original url, and it keeps waiting while
                    ' strImageZoomUri still equals that url, even after the local url variable is
                    ' replaced by a temporary file.
                    t.Start(url)
                    Try
                        pbImageZoom.SizeMode = PictureBoxSizeMode.CenterImage
                        pbImageZoom.Image = DirectCast(pbImageZoom.InitialImage.Clone, Bitmap)
                        Application.DoEvents()
                    Catch : End Try

                    Try
                        Dim isWeb As Boolean = url.ToUpperInvariant.StartsWith("HTTP")

                        If isWeb Then
                            ' Just download the resource to a temporary file
                            Try
                                ' Any failure here leaves url as the web address, and the
                                ' PictureBox then tries to load it directly.
                                Dim ms As MemoryStream = New MemoryStream(New WebClient().DownloadData(url))
                                ' Put the data into a temporary file
                                url = FileUtils.GenerateTempFileName
                                File.WriteAllBytes(url, ms.ToArray())
                                ms.Close()
                                ms.Dispose()
                            Catch : End Try
                        ElseIf source = ImageZoomSource.Ftp Then
                            Dim ftp As FTPClient.FTPConnection = Nothing
                            ' download the image from the FTP path
                            Try
                                Dim ms As MemoryStream = New MemoryStream
                                ' Only the file-name part of the url is requested, from the
                                ' connection that ThumbnailListView.GetFtp returns; Finally closes
                                ' it whether or not the transfer worked.
                                ftp = ThumbnailListView.GetFtp()
                                ftp.GetStream(Path.GetFileName(url), ms, FTPClient.FTPFileTransferType.Image)
                                ' Put the data into a temporary file
                                url = FileUtils.GenerateTempFileName
                                File.WriteAllBytes(url, ms.ToArray())
                                ms.Close()
                                ms.Dispose()
                            Catch
                            Finally
                                If Not ftp Is Nothing Then
                                    Try
                                        ftp.Close()
                                    Catch : End Try
                                End If
                            End Try
                        End If

                        If isPdf Then
                            ' Convert the pdf to jpg
                            Dim tempFolder As String
                            ' Create a temporary folder
                            Do
                                tempFolder = Path.Combine(Path.GetTempPath, Path.GetFileNameWithoutExtension(FileUtils.GenerateTempFileName))
                            Loop While Directory.Exists(tempFolder)
                            Directory.CreateDirectory(tempFolder)

                            ' Same conversion as in CopyFile: the first jpg written into a new
                            ' temporary folder becomes the url to show.
                            Dim psi As New ProcessStartInfo("pdftoimage.exe", String.Format("-i ""{0}"" 1 -o ""{1}"" -t jpg -q 100", url, tempFolder))
                            Dim p As Process = Process.Start(psi)
                            Try
                                p.WaitForExit()
                            Catch
                                p.Kill()
                            End Try

                            ' Grab the file's name (should be <image base name><page number>.jpg
                            Dim tempFiles() As String = Directory.GetFiles(tempFolder, "*.jpg")
                            If tempFiles.Length > 0 Then
                                url = tempFiles(0)
                            End If
                        End If
                    Catch : End Try
                End If

                ' Setting ImageLocation makes the PictureBox load the local path or web address in
                ' the url variable.
                pbImageZoom.ImageLocation = url
            End If
        End If
    End Sub

    ''' <summary>
    ''' Runs on its own thread, shows frmDownloading as a topmost window, and closes it when the
    ''' zoom image appears or the zoom moves to another url.
    ''' </summary>
    Private Sub ShowDownloadingThread(o As Object)
        Dim url As String = CStr(o)
        Dim frm As New frmDownloading()
        frm.TopMost = True
        frm.ShowForm()

        ' Spins this worker thread's own message loop until an image has been set or the zoom
        ' no longer shows this url. The progress form lives on this thread, so DoEvents here is what
        ' keeps it painted.
        Thread.MemoryBarrier()
        While imgImageZoom Is Nothing AndAlso strImageZoomUri = url
            Application.DoEvents()
            Thread.Sleep(50)
            Thread.MemoryBarrier()
        End While

        ' Reached once either loop condition fails, so a new ShowImageZoom call also closes the
        ' form.
        frm.CloseForm()
    End Sub

    ''' <summary>
    ''' Scales a byte count by 1024 until it is at most 1024, and adds the matching unit. For
    ''' example, 1536 becomes "1.500 KB" and exactly 1024 stays "1,024.000 bytes". round switches
    ''' from three decimals to none.
    ''' </summary>
    Public Shared Function GetFileSize(length As Long, Optional round As Boolean = False) As String
        Dim scaledLength As Single = length
        Dim i As Integer = 0
        Dim suffix As String() = {"bytes", "KB", "MB", "GB", "TB", "PB"}

        Do While scaledLength > 1024
            scaledLength /= 1024 : i += 1
        Loop

        If round Then
            Return String.Format("{0:N0} {1}", scaledLength, suffix(i))
        End If

        Return String.Format("{0:N3} {1}", scaledLength, suffix(i))
    End Function


    ''' <summary>
    ''' Images are always added as visible with the caller's id, while PDFs get id -1 and a
    ''' caller-chosen visibility.
    ''' </summary>
    Public Function AddOtherImage(id As Integer, productId As String, fileName As String, originalFileName As String) As ProductImage
        Return AddOther(id, productId, fileName, originalFileName, FileType.Image, True)
    End Function
    Public Function AddOtherPDF(productId As String, fileName As String, originalFileName As String, visible As Boolean) As ProductImage
        Return AddOther(-1, productId, fileName, originalFileName, FileType.PDF, visible)
    End Function

    ''' <summary>
    ''' Adds an image-only ProductImage control to pnlpiOther and returns it. It returns Nothing
    ''' when both fileName and originalFileName are empty.
    ''' </summary>
    Public Function AddOther(id As Integer, productId As String, fileName As String, originalFileName As String, type As FileType, visible As Boolean) As ProductImage
        ' Calls from other threads are sent through the panel's Invoke and return that call's
        ' result.
        If pnlpiOther.InvokeRequired Then
            Return pnlpiOther.Invoke(New AddOtherDelegate(AddressOf AddOther),
              id, productId, fileName, originalFileName, type, visible)
        End If

        If Not String.IsNullOrEmpty(fileName) OrElse Not String.IsNullOrEmpty(originalFileName) Then
            Dim pi As New ProductImage
            pi.ImageID = id
            pi.ProductID = productId
            pi.FileName = fileName
            pi.OriginalFilename = originalFileName
            pi.FileType = type
            pi.ShowImageOnly = True
            pi.Visible = visible

            pnlpiOther.Controls.Add(pi)

            ' Only visible entries are written to the database; the first argument is True only
            ' for images.
            If visible Then pi.UpdateDatabase(type = FileType.Image, True)
            Return pi
        End If
        Return Nothing
    End Function

    ''' <summary>
    ''' Fills lvSKUsFound with one page of up to ten search results for tbSKU and updates the paging
    ''' label and buttons. It does this only when the web option is on, and it picks the saved-view
    ''' query when _settingName is set.
    ''' </summary>
    Private Sub Get10Products()
        ' Pages are zero-based and rows one-based: pageNumber 2 asks for rows 21 to 30.
        Dim iStart As Integer = pageNumber * 10 + 1
        Dim iEnd As Integer = iStart + 10 - 1


        Me.lvSKUsFound.Items.Clear()

        Try
            ' Saves the user, view, search text and page as a pipe-separated "LastSearch" value;
            ' failures are ignored.
            frmOptions.SetValue("LastSearch", _userId & "|" & _settingName & "|" & tbSKU.Text & "|" & pageNumber & "|")
        Catch : End Try

        Try
            ' The count is reset before the call, so a failed search shows "No search results to
            ' show" and disables Next.
            _rowCount = 0
            If frmOptions.GetUseWeb Then
                Using BRSWeb As SCService = BRSHelper.GetWebService()
                    Try
                        If String.IsNullOrEmpty(_settingName) Then
                            ' Do not use Views
                            Dim BRS_Data() As ProductInfo
                            Dim brs As String = tbSKU.Text
                            Const L As String = "LEFT_BRACKET"
                            Const R As String = "RIGHT_BRACKET"
                            ' A literal "[" is escaped as "[[]" by way of the placeholder; "]" is
                            ' left alone. For example, "A[1]" becomes "A[[]1]".
                            brs = brs.Replace("[", L)
                            brs = brs.Replace(L, "[[]")
                            brs = brs.Replace(R, "[]]")
                            BRS_Data = BRSWeb.Get10ProductsInfo(brs, iStart, iEnd, _rowCount, _settingName, _userId)

                            For Each Item In BRS_Data
                                Dim lvi As New ListViewItem
                                lvi.Text = Item.ID
                                lvi.SubItems.Add(Item.ProductName)
                                lvi.SubItems.Add(Item.ManufacturerSKU)
                                lvi.SubItems.Add(Item.UPC)

                                ProcessForLink(lvi)
                                Me.lvSKUsFound.Items.Add(lvi)
                            Next

                        Else
                            Dim BRS_Data() As ProductInfo
                            Dim brs As String = tbSKU.Text
                            Const L As String = "LEFT_BRACKET"
                            Const R As String = "RIGHT_BRACKET"
                            brs = brs.Replace("[", L)
                            brs = brs.Replace(L, "[[]")
                            brs = brs.Replace(R, "[]]")
                            BRS_Data = BRSWeb.Get10ProductsCoreInfo(brs, _renewView, iStart, iEnd, _rowCount, _settingName, _userId)

                            For Each Item In BRS_Data
                                Dim lvi As New ListViewItem
                                lvi.Text = Item.ID
                                lvi.SubItems.Add(Item.ProductName)
                                lvi.SubItems.Add(Item.ManufacturerSKU)
                                lvi.SubItems.Add(Item.UPC)

                                ProcessForLink(lvi)
                                Me.lvSKUsFound.Items.Add(lvi)
                            Next

                        End If
                    Catch
                        ' If the Info query throws, the older product query runs instead, with the
                        ' raw, unescaped search text.
                        If String.IsNullOrEmpty(_settingName) Then
                            ' Do not use Views
                            Dim BRS_Data() As Product = BRSWeb.Get10Products(tbSKU.Text, iStart, iEnd, _rowCount, _settingName, _userId)

                            For Each Item In BRS_Data
                                Dim lvi As New ListViewItem
                                lvi.Text = Item.ID
                                lvi.SubItems.Add(Item.ProductName)
                                lvi.SubItems.Add(Item.ManufacturerSKU)
                                lvi.SubItems.Add(Item.UPC)

                                ProcessForLink(lvi)
                                Me.lvSKUsFound.Items.Add(lvi)
                            Next

                        Else
                            Dim BRS_Data() As Product = BRSWeb.Get10ProductsCore(tbSKU.Text, _renewView, iStart, iEnd, _rowCount, _settingName, _userId)

                            For Each Item In BRS_Data
                                Dim lvi As New ListViewItem
                                lvi.Text = Item.ID
                                lvi.SubItems.Add(Item.ProductName)
                                lvi.SubItems.Add(Item.ManufacturerSKU)
                                lvi.SubItems.Add(Item.UPC)

                                ProcessForLink(lvi)
                                Me.lvSKUsFound.Items.Add(lvi)
                            Next

                        End If
                    End Try

                End Using
            End If

        Catch ex As Exception
            MessageBox.Show(BRSHelper.CleanUpSoapError(ex.Message) & vbNewLine & vbNewLine & ex.StackTrace, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try

        For Each ch As ColumnHeader In Me.lvSKUsFound.Columns
            ' -2 makes each column autosize to its header and content.
            ch.Width = -2
        Next

        ' If only one result (any search), select it
        ' sometimes saved search is typed in lower case and the case of the actual value 
        ' in database is upper case, e.g.: entered in box wyl-500, the actual is WYL-500, it 
        ' should not make a diff, but without the lock causes an unhandled exception
        ' so we need a lock
        SyncLock Me.lvSKUsFound
            If Me.lvSKUsFound.Items.Count = 1 Then
                Try
                    Me.lvSKUsFound.Items(0).Selected = True
                Catch ex As Exception
                End Try
            End If
        End SyncLock

        If Me._rowCount = 0 Then
            Me.lblResults.Text = "No search results to show"
        Else
            ' The upper bound is capped at the row count: page 2 of 25 rows shows "Showing results
            ' 21-25 of 25".
            Me.lblResults.Text = String.Format("Showing results {0}-{1} of {2}", IIf(Me._rowCount = 0, 0, iStart), IIf(iEnd > Me._rowCount, Me._rowCount, iEnd), Me._rowCount)
        End If

        ' Previous is enabled on every page after the first.
        Me.btnSearchPrevious.Enabled = (pageNumber > 0)
        ' Next stays enabled while rows remain beyond the page's last requested row.
        Me.btnSearchNext.Enabled = (iEnd < Me._rowCount)
    End Sub

    ' The view group is actual view name here, so the view name is the group name, 
    ' and we do not need the items. We are using this flat design.
    Public Shared Function ListAllViewGroups() As DataTable
        ' Returns an empty table only when the Magento option is on; otherwise it returns Nothing.
        If frmOptions.GetUseMagento Then
            Return New DataTable
        End If
        Return Nothing
    End Function

    ''' <summary>
    ''' GroupId is not read; the result depends only on the Magento option.
    ''' </summary>
    Public Shared Function ListAllViewGroupItems(ByVal GroupId As Integer) As DataTable
        If frmOptions.GetUseMagento Then
            Return New DataTable
        End If
        Return Nothing
    End Function


    ''' <summary>
    ''' Reloads the view list, keeping the current selection, then refreshes the company caption.
    ''' </summary>
    Private Sub ReloadViews()
        LoadViewsAndSelectLast(-1, Nothing)
        ReloadViewCompany()
    End Sub

    ''' <summary>
    ''' Rebuilds cmbCompany from the user's parallel company key and value arrays. It reselects the
    ''' previous text if present, then the user's own company, and otherwise the first item.
    ''' </summary>
    Private Sub ReloadCompanies()
        Dim selectedText As String = Me.cmbCompany.Text

        Dim companies As New List(Of CompanyItem)

        Me.cmbCompany.Items.Clear()

        If BRSHelper.HasUserInfo AndAlso Not BRSHelper.UserInfo.Companies Is Nothing Then
            For i As Integer = 0 To BRSHelper.UserInfo.Companies.Keys.Length - 1
                Dim ci As New CompanyItem(BRSHelper.UserInfo.Companies.Keys(i), BRSHelper.UserInfo.Companies.Values(i))
                companies.Add(ci)
                Me.cmbCompany.Items.Add(ci)
            Next

            For Each ci As CompanyItem In companies
                If ci.Name = selectedText Then
                    Me.cmbCompany.Text = ci.Name
                    Exit For
                End If
            Next

            ' This step runs only when the text match above selected nothing.
            If Me.cmbCompany.SelectedItem Is Nothing Then
                For Each ci As CompanyItem In companies
                    If ci.ID = BRSHelper.UserInfo.CompanyID Then
                        Me.cmbCompany.SelectedItem = ci
                        Exit For
                    End If
                Next
            End If

            If Me.cmbCompany.SelectedIndex < 0 AndAlso Me.cmbCompany.Items.Count > 0 Then
                Me.cmbCompany.SelectedIndex = 0
            End If

        End If
    End Sub

    ''' <summary>
    ''' Shows the view panel only when company images are supported, and fills the caption with "
    ''' for company "Name"" or with nothing when there is no company name.
    ''' </summary>
    Private Sub ReloadViewCompany()
        Dim companyInfoFormat As String = " for company ""{0}"""
        Dim companyInfo As String = String.Empty

        If Not String.IsNullOrEmpty(BRSHelper.GetCompanyName(Me.SelectedCompanyID)) Then
            companyInfo = String.Format(companyInfoFormat, BRSHelper.GetCompanyName(Me.SelectedCompanyID))
        End If

        Me.pnlViewSelection.Visible = BRSHelper.SupportsCompanyImages
        Me.lblViewCompanyInfo.Text = String.Format(Me.companyViewInfoFormat, companyInfo)
    End Sub

    ''' <summary>
    ''' Repopulates cmbView and reselects the view matching selectedViewUserId and selectedViewName.
    ''' With no name given, the current selection is kept, and the view checkbox is restored only if
    ''' it was checked.
    ''' </summary>
    Private Sub LoadViewsAndSelectLast(selectedViewUserId As Integer, selectedViewName As String)
        Dim wasChecked As Boolean = Me.cbView.Checked

        ' An explicit view name always re-checks the box when that view is found.
        If String.IsNullOrEmpty(selectedViewName) Then
            If Not Me.cmbView.SelectedItem Is Nothing Then
                With DirectCast(Me.cmbView.SelectedItem, ViewItem)
                    selectedViewUserId = .UserID
                    selectedViewName = .SettingName
                End With
            End If
        Else
            ' Explicitly specify a view
            ' This should always automatically re-check the box
            wasChecked = True
        End If

        Me.cmbView.Reset()

        Try
            Dim data As DataTable = Nothing
            Dim groups As New Dictionary(Of Integer, DataTable)
            Dim index As Integer

            If frmOptions.GetUseWeb Then
                Using BRSWeb As SCService = BRSHelper.GetWebService()
                    data = New DataTable
                    data.Columns.Add("GroupID")
                    data.Columns.Add("GroupName")
                    ' In web mode there is a single group, id -1 "Inventory", which holds every
                    ' saved search.
                    data.Rows.Add(-1, "Inventory")

                    groups(-1) = BRSWeb.ListAllSavedSearches()
                End Using
            ElseIf frmOptions.GetUseMagento Then
                data = New DataTable()
            Else
                data = ListAllViewGroups()
                For Each row As DataRow In data.Rows
                    index = CInt(row("GroupID"))
                    groups.Add(index, ListAllViewGroupItems(index))
                Next
            End If

            For Each dr As DataRow In data.Rows
                index = CInt(dr("GroupID"))
                Me.cmbView.AddGroup(CStr(dr("GroupName")), index)
                If Not groups(index) Is Nothing Then
                    For Each item As DataRow In groups(index).Rows
                        Dim view As ViewItem = Me.cmbView.AddItem(index, CStr(item("SearchName")), CInt(item("UserID")))
                        ' A view is matched on both the user id and the setting name, so
                        ' same-named views from different users stay distinct.
                        If view.UserID = selectedViewUserId AndAlso view.SettingName = selectedViewName Then
                            Me.cmbView.SelectedItem = view
                            If wasChecked Then
                                Me.cbView.Checked = True
                            End If
                        End If
                    Next
                End If
            Next
        Catch ex As Exception
        End Try

        ' Falls back to the first entry when no match was found or loading failed.
        If Me.cmbView.Items.Count > 0 AndAlso Me.cmbView.SelectedIndex < 0 Then
            Me.cmbView.SelectedIndex = 0
        End If
    End Sub

    ''' <summary>
    ''' The sort combo is usable only while sorting is on, and toggling either way resorts the local
    ''' images.
    ''' </summary>
    Private Sub cbSort_CheckedChanged(sender As Object, e As EventArgs) Handles cbSort.CheckedChanged
        Me.cmbSort.Enabled = Me.cbSort.Checked
        Me.ResortLocalImageSource()
    End Sub

    Private Sub cmbSort_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbSort.SelectedIndexChanged
        ' Entries starting with "-" act as separators and are skipped by moving to the next index;
        ' that change raises this event again, so consecutive separators are also skipped. No
        ' selection (-1) moves to index 0.
        If Me.cmbSort.SelectedItem Is Nothing OrElse CStr(Me.cmbSort.SelectedItem).StartsWith("-") Then
            Me.cmbSort.SelectedIndex += 1
            Exit Sub
        End If

        If Me.cbSort.Checked Then
            Me.ResortLocalImageSource()
        End If
    End Sub
End Class
