''' <summary>
''' The image source lists of the main window (local folder, FTP, web search) and the thumbnail cache.
''' </summary>
Public Class ImageSourceTests

    ''' <summary>
    ''' A new temp folder for each test, as xUnit makes a class instance per test.
    ''' </summary>
    Private ReadOnly folder As String = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), "imagebridge-src-" & Guid.NewGuid().ToString("N"))).FullName

    Public Sub New()
        ' The Magento back end: the main window starts without asking it anything.
        frmOptions.SetValue("UseWeb", False)
        frmOptions.SetValue("UseMagento", True)
        frmOptions.SetValue("LastSearch", "")
        frmOptions.SetValue("FTPEnabled", False)
        frmOptions.SetValue("ImagesDisabled", True) ' no usage marks: their threads would outlive the window
        ' A shared, fixed-name folder is the starting source folder; the tests list their own
        ' folder explicitly.
        frmOptions.SetValue("SourcePath", Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), "imagebridge-empty")).FullName)
    End Sub

    ''' <summary>
    ''' Writes a noise image of the given width and 50 px height under the test folder and sets its
    ''' modification time. Save with only a path does not pick the format from the extension.
    ''' </summary>
    Private Function NewImage(name As String, width As Integer, modified As Date) As String
        Dim file = Path.Combine(folder, name)
        ' Seeded with the width, so one width always gives the same pixels.
        Dim rnd As New Random(width)
        Using bmp As New Bitmap(width, 50) ' noise, so that a wider image makes a larger file
            For x = 0 To width - 1
                For y = 0 To 49
                    ' rnd.Next() is non-negative, so as ARGB the alpha byte is 0 to 127; per-pixel
                    ' noise compresses badly, so the file grows with the width.
                    bmp.SetPixel(x, y, Color.FromArgb(rnd.Next()))
                Next
            Next
            bmp.Save(file)
        End Using
        ' The modification time drives the DATE sort and the cache's timestamp check.
        IO.File.SetLastWriteTime(file, modified)
        Return file
    End Function

    ''' <summary>
    ''' Pumps the window's messages until done holds and the list's scan has ended (the wait cursor is gone).
    ''' </summary>
    Private Shared Sub WaitFor(done As Func(Of Boolean))
        Dim deadline = Date.Now.AddSeconds(30)
        ' With a main window present, the wait also lasts until its cursor is back to Default;
        ' without one, done alone decides.
        Do Until done() AndAlso (frmRoot.Instance Is Nothing OrElse frmRoot.Instance.Cursor Is Cursors.Default)
            ' After 30 s the test fails instead of hanging.
            If Date.Now > deadline Then Throw New TimeoutException()
            Application.DoEvents()
            ' The short sleep keeps the loop from spinning while background work runs.
            Threading.Thread.Sleep(20)
        Loop
    End Sub

    ''' <summary>
    ''' Pumps the window's messages for the given time, whatever the list does meanwhile.
    ''' </summary>
    Private Shared Sub Pump(seconds As Double)
        Dim until = Date.Now.AddSeconds(seconds)
        ' The condition is the clock alone; RemoteSupportTests.WaitFor is used for it.
        RemoteSupportTests.WaitFor(Function() Date.Now > until)
    End Sub

    Private Shared Function Names(list As ThumbnailListView) As String()
        ' The item texts in their shown order.
        Return list.lvExpl.Items.Cast(Of ListViewItem).Select(Function(i) i.Text).ToArray()
    End Function

    <Fact>
    Public Sub LocalFolderListsItsImagesWithThumbnailsAndSorts()
        ' At 300 px of noise, b.png is meant to be the largest file.
        NewImage("b.png", 300, #1/2/2024#)
        NewImage("C.gif", 10, #1/3/2024#)
        IO.File.Copy(Path.Combine(StubServer.RootDir, "stubs", "data", "web-images", "hat-red.jpg"), Path.Combine(folder, "a.jpg")) ' a JPEG that names no DPI
        IO.File.SetLastWriteTime(Path.Combine(folder, "a.jpg"), #1/1/2024#)
        ' A non-image file, which must not be listed, so the scan is expected to end at 3 items.
        IO.File.WriteAllText(Path.Combine(folder, "notes.txt"), "not an image")
        Using frm As New frmRoot
            frm.Show()
            frm.lvExpl.UpdateListView(folder, True)
            WaitFor(Function() frm.lvExpl.lvExpl.Items.Count = 3)
            ' Names sort without regard to case: an ordinal sort would put "C.gif" first.
            Assert.Equal({"a.jpg", "b.png", "C.gif"}, Names(frm.lvExpl))
            For Each lvi As ListViewItem In frm.lvExpl.lvExpl.Items
                ' Thumbnails sit in the shared image list ilImages, picked by each item's
                ' ImageIndex.
                Dim thumb = CType(ThumbnailListView.ilImages.Images(lvi.ImageIndex), Bitmap)
                Assert.Equal(New Size(72, 72), thumb.Size)
                Assert.Equal(Color.LightGray.ToArgb(), thumb.GetPixel(0, 0).ToArgb()) ' drawn, with its frame
            Next
            ' The scan writes a thumbnail database file into the folder it lists.
            Assert.True(IO.File.Exists(Path.Combine(folder, "brsthumbs.db")))

            ' With False, the largest file, b.png, is expected first.
            frm.lvExpl.Sort("SIZE", False)
            Assert.Equal("b.png", Names(frm.lvExpl)(0))
            frm.lvExpl.Sort("DATE", False)
            ' Newest first: C (3 Jan), b (2 Jan), a (1 Jan).
            Assert.Equal({"C.gif", "b.png", "a.jpg"}, Names(frm.lvExpl))
            frm.lvExpl.Sort("TYPE", True)
            ' With True the extensions are in ascending order: gif, jpg, png.
            Assert.Equal({"C.gif", "a.jpg", "b.png"}, Names(frm.lvExpl))

            ' A file changed on disk shows its new size; one renamed by label edit stays listed once.
            Dim b = frm.lvExpl.lvExpl.Items(2)
            ' b.png is rewritten 400 px wide with a later date, so its size changes on disk.
            NewImage("b.png", 400, #1/4/2024#)
            WaitFor(Function() b.SubItems(1).Text = New FileInfo(Path.Combine(folder, "b.png")).Length.ToString())
            ' OnAfterLabelEdit is protected, so it is called by reflection; item 1 after the TYPE
            ' sort is a.jpg, renamed d.jpg.
            GetType(ListView).GetMethod("OnAfterLabelEdit", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(frm.lvExpl.lvExpl, {New LabelEditEventArgs(1, "d.jpg")})
            NewImage("e.png", 10, #1/5/2024#)
            WaitFor(Function() Names(frm.lvExpl).Contains("e.png"))
            ' Late file-change events get time to arrive before counting: C, d, b and e make 4,
            ' with no a.jpg left behind.
            Pump(0.5)
            Assert.Equal(4, frm.lvExpl.lvExpl.Items.Count)

            ' A scan replaced while it runs: the new one pauses, though it waits on this thread, and goes on.
            Directory.CreateDirectory(Path.Combine(folder, "more"))
            For n = 1 To 30
                NewImage(Path.Combine("more", n & ".png"), 20, #1/6/2024#)
            Next
            ' The first scan of the 30 new images starts.
            frm.lvExpl.UpdateListView(Path.Combine(folder, "more"), True)
            Threading.Thread.Sleep(300) ' the scan waits on this thread
            ' A second call for the same folder replaces the scan that is running.
            frm.lvExpl.UpdateListView(Path.Combine(folder, "more"), True)
            ' This wait ignores the cursor, so it returns while the scan is still adding items.
            RemoteSupportTests.WaitFor(Function() frm.lvExpl.lvExpl.Items.Count > 2)
            Threading.Thread.Sleep(300)
            ' ToggleThreadPause returns the scan thread's new state: Suspended after the first
            ' toggle.
            Assert.Equal(Threading.ThreadState.Suspended, frm.lvExpl.ToggleThreadPause())
            Pump(0.5)
            Dim paused = frm.lvExpl.lvExpl.Items.Count
            Pump(0.5)
            ' The count stays the same across half a second, so the paused scan added nothing.
            Assert.Equal(paused, frm.lvExpl.lvExpl.Items.Count)
            ' The second toggle resumes it, and the scan goes on to list all 30.
            Assert.Equal(Threading.ThreadState.Running, frm.lvExpl.ToggleThreadPause())
            WaitFor(Function() frm.lvExpl.lvExpl.Items.Count = 30)
        End Using
    End Sub

    <Fact>
    Public Sub PdfIsListedAndZoomedAsItsFirstPage()
        ' ImageBridge starts pdftoimage.exe from PATH: the stand-in in stubs/pdftoimage, as the README's start has it.
        Environment.SetEnvironmentVariable("PATH", Path.Combine(StubServer.RootDir, "stubs", "pdftoimage") & Path.PathSeparator & Environment.GetEnvironmentVariable("PATH"))
        ' A 200 x 100 pt page, white with a red box inside.
        IO.File.Copy(Path.Combine(StubServer.RootDir, "002_ImageBridge", "tests", "data", "red-page.pdf"), Path.Combine(folder, "page.pdf"))
        ' Clearly red: strong red with little green and blue.
        Dim red = Function(c As Color) c.R > 200 AndAlso c.G < 60 AndAlso c.B < 60
        Using frm As New frmRoot
            frm.Show()
            frm.lvExpl.UpdateListView(folder, True)
            WaitFor(Function() frm.lvExpl.lvExpl.Items.Count = 1)
            Dim thumb = CType(ThumbnailListView.ilImages.Images(frm.lvExpl.lvExpl.Items(0).ImageIndex), Bitmap)
            ' The thumbnail's centre lies in the red box; (36, 20), nearer the top, lies outside
            ' it.
            Assert.True(red(thumb.GetPixel(36, 36)) AndAlso Not red(thumb.GetPixel(36, 20)))

            frm.lvExpl.lvExpl.Items(0).Selected = True
            ' Selecting the item loads the page into the zoom.
            WaitFor(Function() frm.imgImageZoom IsNot Nothing)
            Dim page = CType(frm.imgImageZoom, Bitmap)
            ' The 200 x 100 pt page keeps its 2:1 ratio at whatever resolution it is drawn.
            Assert.Equal(2.0, Math.Round(page.Width / page.Height))
            Assert.True(red(page.GetPixel(page.Width \ 2, page.Height \ 2)) AndAlso Not red(page.GetPixel(2, 2)))

            ' Another image picked before a PDF's page has loaded: the download window closes all the same.
            IO.File.Copy(Path.Combine(folder, "page.pdf"), Path.Combine(folder, "other.pdf"))
            ' The zoom for other.pdf is replaced at once by one for page.pdf, before its page has
            ' loaded.
            frm.ShowImageZoom(Path.Combine(folder, "other.pdf"), ImageZoomSource.LocalFolder, -1)
            frm.ShowImageZoom(Path.Combine(folder, "page.pdf"), ImageZoomSource.LocalFolder, -1)
            ' Gives both loads time to start before waiting for the download windows to close.
            Threading.Thread.Sleep(500)
            WaitFor(Function() Not Application.OpenForms.OfType(Of frmDownloading).Any())
        End Using
    End Sub

    <Fact>
    Public Sub CacheKeepsAThumbnailUntilTheFileChanges()
        ' 640 x 50 px, dated 1 Jan 2024.
        Dim file = NewImage("x.jpg", 640, #1/1/2024#)
        Dim dims As Size, dpi As SizeF
        Using thumb As New Bitmap(72, 36)
            ' The record keeps the thumbnail with the original's size and DPI.
            Cache.Write(file, thumb, New Size(640, 50), New SizeF(96, 96))
            ' Read returns the thumbnail and fills dims and dpi through its ByRef arguments.
            Assert.Equal(New Size(72, 36), Cache.Read(file, dims, dpi).Size)
            Assert.Equal(New Size(640, 50), dims) ' found in memory, with its own size

            ' Another program run finds it among other records in the folder's database, with the original's size.
            Dim other = NewImage("y.jpg", 200, #1/1/2024#)
            ' The record's timestamp and size are taken from the file itself, so the record
            ' matches it.
            Dim fi As New FileInfo(other)
            ' GetDBFile gives the database of the image's folder; records are written straight
            ' into its stream, with Unicode strings.
            Using writer As New BinaryWriter(Cache.GetDBStream(Cache.GetDBFile(other)), Encoding.Unicode)
                ' The name is stored in upper case though the file is y.jpg, and the timestamp is
                ' the UTC write time as DateTime.ToBinary.
                Cache.WriteItem(writer, New CacheItem With {.FileName = "Y.JPG", .TimeStamp = fi.LastWriteTimeUtc.ToBinary(), .FileSize = fi.Length,
                                .Width = 200, .Height = 50, .DpiX = 72, .DpiY = 72}, thumb)
                ' A second record, for a file that does not exist and has no timestamp or size,
                ' sits among the others.
                Cache.WriteItem(writer, New CacheItem With {.FileName = "Z.JPG", .Width = 300, .Height = 30, .DpiX = 72, .DpiY = 72}, thumb)
            End Using
            Assert.NotNull(Cache.Read(other, dims, dpi))
            ' The size comes from the database record: 200 x 50.
            Assert.Equal(New Size(200, 50), dims)
        End Using
        ' A new write time no longer matches the stored timestamp, so Read returns Nothing.
        IO.File.SetLastWriteTime(file, #2/1/2024#)
        Assert.Null(Cache.Read(file, dims, dpi))
    End Sub

    <Fact>
    Public Sub FtpTabListsTheServersImagesAndDownloadsOne()
        ' The server gets three images (one with a space in its name), a text file and a
        ' subfolder; only the three images must be listed.
        NewImage("LAMP.JPG", 30, Date.Now)
        NewImage("blue mug.png", 20, Date.Now)
        ' A fixed UTC time of day yesterday, which the date column must show as 16:54.
        IO.File.SetLastWriteTimeUtc(NewImage("chair.jpg", 10, Date.Now), Date.UtcNow.Date.AddDays(-1).AddHours(16).AddMinutes(54))
        IO.File.WriteAllText(Path.Combine(folder, "notes.txt"), "not an image")
        Directory.CreateDirectory(Path.Combine(folder, "archive"))
        Dim port = StubServer.FreePort()
        Dim ftp = Process.Start(New ProcessStartInfo("bash", String.Format("stubs/ftp/start-ftp.sh {0} ""{1}""", port, folder)) With {.UseShellExecute = False, .WorkingDirectory = StubServer.RootDir})
        Try
            WaitFor(Function() StubServer.Listening(port))
            frmOptions.SetValue("FTPUrl", "127.0.0.1")
            frmOptions.SetValue("FTPServerPort", port.ToString())
            frmOptions.SetValue("FTPUsername", "anonymous")
            frmOptions.SetValue("FTPPassword", "guest")
            frmOptions.SetValue("FTPRemoteDir", "")
            frmOptions.SetValue("FTPPassive", "1")
            Using frm As New frmRoot
                frm.Show()
                frm.lvExplFtp.ListFtp()
                ' Ordinal order puts upper-case "LAMP.JPG" before the lower-case names, so the
                ' check does not depend on the list's order.
                Assert.Equal({"LAMP.JPG", "blue mug.png", "chair.jpg"}, Names(frm.lvExplFtp).OrderBy(Function(n) n, StringComparer.Ordinal))
                Dim chair = frm.lvExplFtp.lvExpl.Items.Cast(Of ListViewItem).Single(Function(i) i.Text = "chair.jpg")
                ' The Tag holds the file's ftp address, without the port.
                Assert.Equal("ftp://127.0.0.1/chair.jpg", chair.Tag)
                Assert.Equal("16:54", Date.Parse(chair.SubItems(3).Text).ToString("HH:mm"))
            End Using

            ' GetFtp connects from the stored settings, with no window open.
            Dim con = ThumbnailListView.GetFtp()
            Using ms As New MemoryStream()
                ' Binary (Image) transfer, so the bytes must equal the file on disk.
                con.GetStream("chair.jpg", ms, FTPClient.FTPFileTransferType.Image)
                con.Close()
                Assert.Equal(IO.File.ReadAllBytes(Path.Combine(folder, "chair.jpg")), ms.ToArray())
            End Using
        Finally
            ' Stopped in Finally, so the server does not outlive a failing test.
            ftp.Kill()
        End Try
    End Sub

    <Fact>
    Public Sub WebSearchShowsAPageOfResultsAndTurnsPages()
        Environment.SetEnvironmentVariable("GOOGLE_IMAGE_SEARCH_URL", StubServer.Instance.Url & "/google/customsearch/v1element?q={0}&start={1}&num=20")
        Using frm As New frmRoot
            frm.Show()
            frm.tcImages.SelectedTab = frm.tpWeb
            frm.lvWeb.UpdateListViewFromWeb("", ThumbnailListView.SearchEngineType.Google, True)
            WaitFor(Function() frm.lvWeb.lvExpl.Items.Count = 20 AndAlso frm.lvWeb.lblResults.Text = "Showing results 1-20")
            Assert.True(frm.lvWeb.btnNext.Visible)
            Assert.False(frm.lvWeb.btnPrevious.Visible)

            frm.lvWeb.btnNext.PerformClick()
            ' The second page holds the remaining 4, results 21 to 24.
            WaitFor(Function() frm.lvWeb.lvExpl.Items.Count = 4 AndAlso frm.lvWeb.lblResults.Text = "Showing results 21-24")
            Assert.True(frm.lvWeb.btnPrevious.Visible)

            frm.lvWeb.btnPrevious.PerformClick()
            WaitFor(Function() frm.lvWeb.lvExpl.Items.Count = 20 AndAlso frm.lvWeb.lblResults.Text = "Showing results 1-20")

            ' MSN answers 45 results a request: with 66 found, the third page goes on from the 41st.
            Dim images = Path.Combine(StubServer.Instance.DataDir, "web-images")
            ' 66 images, dot-01.png to dot-66.png, more than one MSN request returns.
            Dim dots = Enumerable.Range(1, 66).Select(Function(n) String.Format("dot-{0:00}.png", n)).ToArray()
            ' urlMSN is a private shared field, set by reflection and put back in Finally.
            Dim urlMSN = GetType(ThumbnailListView).GetField("urlMSN", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Static)
            Dim urlBefore = urlMSN.GetValue(Nothing)
            Try
                Using dot As New Bitmap(4, 4)
                    For Each name In dots
                        dot.Save(Path.Combine(images, name))
                        dot.Save(Path.Combine(images, "thumbs", name))
                    Next
                End Using
                urlMSN.SetValue(Nothing, StubServer.Instance.Url & "/bing/images/async?q={0}&first={1}&count={2}")
                frm.lvWeb.UpdateListViewFromWeb("dot", ThumbnailListView.SearchEngineType.MSN, True)
                ' "of 45": the first request answered 45 results, the most one request gives.
                WaitFor(Function() frm.lvWeb.lvExpl.Items.Count = 20 AndAlso frm.lvWeb.lblResults.Text = "Showing results 1-20 of 45")
                frm.lvWeb.btnNext.PerformClick()
                WaitFor(Function() frm.lvWeb.lvExpl.Items.Count = 20 AndAlso frm.lvWeb.lblResults.Text = "Showing results 21-40 of 45")
                frm.lvWeb.btnNext.PerformClick()
                ' The third page needs results past the 45th, so a new request from the 41st
                ' raises the total to 66.
                WaitFor(Function() frm.lvWeb.lvExpl.Items.Count = 20 AndAlso frm.lvWeb.lblResults.Text = "Showing results 41-60 of 66")
            Finally
                urlMSN.SetValue(Nothing, urlBefore)
                For Each name In dots
                    IO.File.Delete(Path.Combine(images, name))
                    IO.File.Delete(Path.Combine(images, "thumbs", name))
                Next
            End Try
        End Using
    End Sub

End Class
