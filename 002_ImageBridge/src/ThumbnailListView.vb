' Shows image files as a thumbnail list drawn from one of three sources: a local folder, an FTP
' folder or a paged web image search. A local folder is scanned on a background thread and then
' kept current by a file system watcher. An FTP folder is listed on the calling thread. A web
' search runs on a background thread. UpdateListView and UpdateListViewFromWeb keep one worker in
' ListViewUpdateThread and abort any running one before starting another. Worker threads change
' the list through ThreadSafetyHelper, which marshals each call to the GUI thread and moves items
' that fail the name filter into filteredItems. Each item added from a folder or a search is then
' checked on its own thread by MarkRow, which asks the web service or the database whether the
' image is used and recolours and re-icons the item.
Imports System.Data.SqlClient
Imports System.Globalization
Imports System.IO
Imports System.Net
Imports System.Text
Imports System.Text.RegularExpressions
Imports ShipBridge.ExtensibilityCSharp
Imports System.Threading
Imports Newtonsoft.Json

Public Class ThumbnailListView
    Inherits UserControl

#Region " Public methods and properties "

    ''' <summary>
    ''' lvExpl exists only after InitializeComponent, so the image lists, extended styles and sorter
    ''' are attached after it. Both image lists point at the shared 72-pixel list built in the
    ''' Shared constructor. The sorter starts on column 0 ascending, which is the state Sort
    ''' restores for an empty column name.
    ''' </summary>
    Public Sub New()

        ' Default ctor
        MyBase.New()

        ' Used internally to marshal listview updates to the GUI thread
        uiHelper = New ThreadSafetyHelper(Me)

        InitializeComponent()

        ' Image lists
        lvExpl.SmallImageList = ilImages
        lvExpl.LargeImageList = ilImages
        ' Extended styles
        LVHelper.SetExStyles(lvExpl)

        lvwColumnSorter = New ListViewSorter()
        ' Assign the ListView (lvExpl) to the ListViewSorter object
        lvExpl.ListViewItemSorter = lvwColumnSorter

        ' Default sorting (by name, ascending)
        lvwColumnSorter.SortColumn = 0
        lvwColumnSorter.Order = SortOrder.Ascending
    End Sub

    ''' <summary>
    ''' This list is shared by all instances and filled through IconListManager, so an icon index
    ''' stored on an item refers into this one list. ListFtp swaps only its own SmallImageList for a
    ''' 16-pixel list.
    ''' </summary>
    Friend Shared ilImages As ImageList
    ''' <summary>
    ''' Read and reset by ProcessCreatedFileThreadProc. When True, the next created file that gets
    ''' listed is selected on its own and the flag drops back to False, so only one file is picked.
    ''' </summary>
    Public AutoSelectNextFile As Boolean = False

    ''' <summary>
    ''' Chooses the parsing branch in UpdateListViewFromWebThread. It is also passed to BRSHelper
    ''' when a stored "thumbnail:full" entry is split again.
    ''' </summary>
    Public Enum SearchEngineType
        Google
        Flickr
        MSN
    End Enum

    ''' <summary>
    ''' These signatures are used to run MarkRowByName and the three-argument MarkRow again through
    ''' Invoke when they are called off the GUI thread.
    ''' </summary>
    Public Delegate Sub MarkRowByNameDelegate(ByVal fileName As String)
    Public Delegate Sub MarkRowDelegate(ByVal lvi As ListViewItem, ByVal isUsed As Boolean, ByVal index As Integer)

    ''' <summary>
    ''' Rescans the folder held in lvExpl.Tag. Because force is True, this runs even when that
    ''' folder is the one already shown.
    ''' </summary>
    Public Sub RefreshList()
        UpdateListView(CStr(lvExpl.Tag), True)
    End Sub

    ''' <summary>
    ''' A non-forced scan: the folder already shown is skipped unless a scan thread is still
    ''' running.
    ''' </summary>
    Public Function UpdateListView(ByVal strPath As String) As Boolean
        UpdateListView(strPath, False)
    End Function

    ''' <summary>
    ''' Starts a background scan of strPath. When the control is invisible, nothing is scanned and
    ''' LastOpenedDirectory is cleared, so the first call after it shows again rescans even the same
    ''' path. Without force, a repeat of the last completed path is skipped only while no scan
    ''' thread exists. Any running thread is aborted and replaced. A suspended thread is resumed
    ''' first, because Abort does not accept a suspended thread.
    ''' </summary>
    Public Function UpdateListView(ByVal strPath As String, ByVal force As Boolean) As Boolean
        ' Skip all the operations if the control is invisible
        If Not Visible Then
            LastOpenedDirectory = Nothing
            Return False
        End If

        ' Make Sure we do not rescan the same path too often
        If Not force Then
            If ListViewUpdateThread Is Nothing Then
                If strPath = LastOpenedDirectory Then Return False
            End If
        End If
        ' Update files/directories
        ' Can be toggled from Suspended to Running and vice versa
        If Not (ListViewUpdateThread Is Nothing) Then
            If ListViewUpdateThread.ThreadState = Threading.ThreadState.Suspended Then
                ListViewUpdateThread.Resume()
            End If
            ListViewUpdateThread.Abort()
            ListViewUpdateThread = Nothing
        End If
        ListViewUpdateThread = New Threading.Thread(New _
        Threading.ParameterizedThreadStart(AddressOf UpdateListViewThreadCallBack))
        ListViewUpdateThread.Priority = ThreadPriority.BelowNormal
        ' The path and this control travel to the thread as a two-element object array, which
        ' UpdateListViewThreadCallBack unpacks.
        ListViewUpdateThread.Start(New Object() {strPath, Me})
    End Function

    ''' <summary>
    ''' Returns Unstarted without touching any thread when the control is hidden or no scan or
    ''' search thread exists. The cursor shows AppStarting while the work runs and the default
    ''' cursor while it is paused.
    ''' </summary>
    Public Function ToggleThreadPause() As Threading.ThreadState
        ' Toggle the pause state of the directory scanning thread
        ' Can be toggled from Suspended to Running and vice versa
        If Me.Visible AndAlso Not (ListViewUpdateThread Is Nothing) Then
            ' ThreadState is re-read until the thread is seen Running or Suspended. A wait (such as an
            ' Invoke to this thread) counts as running, and a suspend still pending as suspended. Any
            ' other state loops again. The state after the toggle is returned.
            While True
                Select Case ListViewUpdateThread.ThreadState And Not Threading.ThreadState.WaitSleepJoin
                    Case Threading.ThreadState.Suspended, Threading.ThreadState.SuspendRequested
                        ListViewUpdateThread.Resume()
                        uiHelper.SetCursor(Cursors.AppStarting)
                        Return Threading.ThreadState.Running
                    Case Threading.ThreadState.Running
                        ListViewUpdateThread.Suspend()
                        uiHelper.SetCursor(Cursors.Default)
                        Return Threading.ThreadState.Suspended
                End Select
            End While
        End If
        Return Threading.ThreadState.Unstarted
    End Function

    ''' <summary>
    ''' Thread entry for UpdateListView. It sets the busy cursor and runs the scan. The Finally then
    ''' ends the list update and restores the default cursor whether the scan finished, failed or
    ''' was aborted. The outer empty Catch swallows failures from the cleanup itself.
    ''' </summary>
    Public Sub UpdateListViewThreadCallBack(ByVal param As Object)
        Try
            Dim lp() As Object = DirectCast(param, Object())
            ' Update the listview contents
            Try
                uiHelper.SetCursor(Cursors.AppStarting)
                UpdateListViewThread(CStr(lp(0)), DirectCast(lp(1), ThumbnailListView))
            Catch
                uiHelper.LVEndUpdate()
            Finally
                ' End the updating process
                uiHelper.LVEndUpdate()
                ' The field is cleared when the scan ends, so a later call for the same path is
                ' skipped unless forced. An aborted scan leaves the field to the scan that replaced it.
                If Me.ListViewUpdateThread Is Threading.Thread.CurrentThread Then Me.ListViewUpdateThread = Nothing
                uiHelper.SetCursor(Cursors.Default)
            End Try
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Runs on the scan thread. A null path does nothing and returns True. A path naming a file
    ''' returns False and leaves the list untouched. Any other path clears the list, refills it if
    ''' the path is a folder, sorts it and is recorded as shown. A path that is neither a file nor a
    ''' folder therefore leaves an empty list.
    ''' </summary>
    Public Function UpdateListViewThread(ByVal strPath As String, ByVal owner As ThumbnailListView) As Boolean
        If strPath Is Nothing Then
            Return True
        ElseIf File.Exists(strPath) Then
            Return False
        End If

        ' Set the Tag property to validate Async thread callbacks
        lvExpl.Tag = strPath
        ' Clear the items
        uiHelper.LVItemsClear()
        Application.DoEvents()

        ' Start the updating process
        uiHelper.LVBeginUpdate()
        ' Enumerate all files
        If Directory.Exists(strPath) Then
            ' Pointing the watcher at the new folder keeps the created, changed, deleted and
            ' renamed handlers working on what is shown. If the path can't be set, the scan goes
            ' on without it.
            Try
                ' Restart the watcher
                fsWatcher.Path = strPath
            Catch
            End Try

            Dim arrFiles() As String = Nothing

            Dim count As Single = 0
            Dim total As Single = 0
            Dim per As Single = 0
            Dim current As Integer = 0
            Dim pct As Single = 0
            Dim lastpct As Byte = 0

            ' Files reported through FoundFile are added by OnFoundFile, and the loop below adds
            ' those found in smart.Files. Both routes check and fill processed, so a file reported
            ' both ways is listed once.
            Dim smart As New Smart()
            processed = New List(Of String)()
            AddHandler smart.FoundFile, AddressOf OnFoundFile
            Try
                ' The bar runs as a marquee while files are gathered, because their count is known
                ' only after GetFiles returns. It then switches to a 0-100 scale for the per-file
                ' loop.
                frmRoot.SetProgressBarMarquee()
                smart.GetFiles(strPath)
                arrFiles = smart.Files
                total = arrFiles.Length
                current = 0
                pct = 0
                lastpct = 0

                frmRoot.UpdateProgressBar(0, 100)

                For Each strFile As String In arrFiles
                    current += 1

                    ' Any failure for one file is swallowed by the empty Catch, so the remaining
                    ' files are still listed.
                    Try
                        'Update Progress Bar
                        If (total > 0) Then
                            ' Progress counts every entry, including skipped duplicates. Example:
                            ' with 3 files, CByte rounds 33.3, 66.7 and 100 to 33, 67 and 100. The
                            ' bar is moved only when that whole percentage grows.
                            pct = current / total
                        End If
                        If CByte(pct * 100) > lastpct Then
                            lastpct = CByte(pct * 100)
                            frmRoot.UpdateProgressBar(lastpct, 100)
                        End If

                        If processed.Contains(strFile) Then
                            Continue For
                        End If
                        processed.Add(strFile)
                        AddFile(strFile)
                    Catch
                    End Try

                Next

            Catch
            End Try
        End If

        ' The sorter is applied once, after all items are in. LastOpenedDirectory is set only when
        ' the scan reaches this point, so an aborted scan never causes UpdateListView to skip the
        ' path later.
        uiHelper.SetItemSorter(lvwColumnSorter)
        LastOpenedDirectory = strPath
        Return True
    End Function

    ''' <summary>
    ''' Event path for files that Smart reports. It shares the processed list of the running scan.
    ''' </summary>
    Private Sub OnFoundFile(ByVal sender As Object, ByVal e As FoundFileEventArgs)
        Me.AddFile(e.FileName, processed)
    End Sub

    ''' <summary>
    ''' Adds strFile only if processed does not yet hold it, recording it before the add. Any
    ''' exception is swallowed here.
    ''' </summary>
    Private Sub AddFile(ByVal strFile As String, ByVal processed As List(Of String))
        Try
            ' Check if the file is already added to the list
            If processed.Contains(strFile) Then
                Return
            Else
                processed.Add(strFile)
            End If
            AddFile(strFile)
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Builds one row per file. The columns are name, size in bytes (invariant digits), extension
    ''' without its dot and last write time. Sort's NAME, SIZE, TYPE and DATE select these
    ''' positions, and fsWatcher_Changed rewrites them by index, so the order must stay. Partial
    ''' downloads and files that no longer exist are left out.
    ''' </summary>
    Private Sub AddFile(ByVal strFile As String)
        If ImageFileLoader.IsPartialDownload(strFile) Then
            Return
        End If

        ' Create the ListViewItem
        Dim fi As New FileInfo(strFile)
        If fi.Exists = False Then
            Return
        End If
        Dim lvi As New ListViewItem()
        lvi.Text = fi.Name
        lvi.SubItems.Add(fi.Length.ToString(CultureInfo.InvariantCulture))
        lvi.SubItems.Add(System.IO.Path.GetExtension(strFile).TrimStart("."c))
        lvi.SubItems.Add(fi.LastWriteTime.ToString())
        Try
            ' An icon failure is ignored. The item then keeps ImageIndex -1 and is not listed
            ' below.
            lvi.ImageIndex = IconListManager.AddFileIcon(strFile, False, Nothing, False, Nothing, Nothing)
        Catch
        End Try

        lvi.Tag = strFile
        ' Only items that got an icon are shown. Each one then gets its own thread, on which
        ' MarkRow decides whether the image is in use and replaces its icon and colour.
        If lvi.ImageIndex >= 0 Then
            uiHelper.LVItemsAdd(lvi)
            StartMarkRowThread(lvi)
        End If
    End Sub

#End Region

#Region " Private properties and methods "

#End Region

#Region " Explorer Code "

    ''' <summary>
    ''' Marshals list, control and cursor changes from the scan, search and marking threads to the
    ''' GUI thread.
    ''' </summary>
    Private uiHelper As ThreadSafetyHelper
    ''' <summary>
    ''' Paths already listed by the current folder scan. UpdateListViewThread replaces this list at
    ''' the start of each scan.
    ''' </summary>
    Private processed As New List(Of String)()
    ''' <summary>
    ''' Signal between CopyFile and ShowDownloadingThread. It is set True when the download ends or
    ''' fails, so the progress form closes, and that thread then sets it False again.
    ''' </summary>
    Private closeDownloadForm As Boolean = False

    ' Explorer browsing
    Private ListViewUpdateThread As Threading.Thread
    ''' <summary>
    ''' Path of the last folder scan that ran to its end. UpdateListView compares against it to skip
    ''' repeats; it is cleared while the control is hidden.
    ''' </summary>
    Private LastOpenedDirectory As String = Nothing
    Private lvwColumnSorter As ListViewSorter
    ''' <summary>
    ''' Items hidden by the name filter. They stay out of lvExpl, but GetItem and MarkRowByName
    ''' still search them and Filter puts them back.
    ''' </summary>
    Private filteredItems As New List(Of ListViewItem)
    ''' <summary>
    ''' Lower-case filter text; empty means no filter. LVItemsAdd tests each new item's name against
    ''' it as a substring.
    ''' </summary>
    Private activeFilter As String = ""

    ''' <summary>
    ''' Stop flag for MarkRows. It is reset when a pass starts, set when a pass ends and checked
    ''' before each item.
    ''' </summary>
    Private _allDone As Boolean = False
    ''' <summary>
    ''' Set by ListFtp. In FTP mode item tags hold FTP URLs, so delete and cut/copy do nothing and
    ''' the zoom view is given an FTP source.
    ''' </summary>
    Private _isFtp As Boolean = False
    ''' <summary>
    ''' Set by GetFtp to a hash of every FTP setting it reads.
    ''' </summary>
    Private Shared lastHash As Integer = 0
    ''' <summary>
    ''' The connection GetFtp opened last, or Nothing after a failed open.
    ''' </summary>
    Private Shared lastFtp As FTPClient.FTPConnection
    Private Shared iconManager As IconListManager

    ''' <summary>
    ''' Builds the one 72 by 72, 32-bit image list and hands it to IconListManager with large icons.
    ''' This runs before any instance constructor attaches the list.
    ''' </summary>
    Shared Sub New()
        ' Icons
        ilImages = New ImageList
        ilImages.ImageSize = New Size(72, 72)
        ilImages.ColorDepth = ColorDepth.Depth32Bit
        IconListManager.Setup(ilImages, IconReader.IconSize.Large)
    End Sub

#Region " Helper classes for GUI thread safety "

    ''' <summary>
    ''' Each member checks InvokeRequired and, when called from another thread, calls itself through
    ''' Invoke so its body runs on the GUI thread. Invoke blocks the worker until that change is
    ''' done.
    ''' </summary>
    Public Class ThreadSafetyHelper

        Private owner As ThumbnailListView

        Public Delegate Sub LVItemsClearDelegate()
        Public Delegate Sub LVItemsAddDelegate(ByVal lvi As ListViewItem)
        Public Delegate Sub LVBeginUpdateDelegate()
        Public Delegate Sub LVSeImageIndexDelegate(ByVal lvi As ListViewItem, ByVal index As Integer)
        Public Delegate Sub LVEndUpdateDelegate()
        Public Delegate Sub LVItemsSelectDelegate(ByVal lvi As ListViewItem)
        Public Delegate Function LVGetItemDelegate(ByVal index As Integer) As ListViewItem
        Public Delegate Sub CLSetVisibleDelegate(ByVal c As Control, ByVal v As Boolean)
        Public Delegate Sub CLSetTextDelegate(ByVal c As Control, ByVal v As String)
        Public Delegate Sub SetItemSorterDelegate(ByVal so As System.Collections.IComparer)
        Public Delegate Sub SetCursorDelegate(ByVal NewCursor As Cursor)

        ''' <summary>
        ''' Most members test owner for InvokeRequired and work on its lvExpl and filter state.
        ''' </summary>
        Public Sub New(ByVal o As ThumbnailListView)
            owner = o
        End Sub

        ''' <summary>
        ''' Unlike the other members, this one makes the thread check on the target control itself.
        ''' </summary>
        Public Sub CLSetText(ByVal c As Control, ByVal v As String)
            If c.InvokeRequired Then
                c.Invoke(New CLSetTextDelegate(AddressOf CLSetText), c, v)
            Else
                c.Text = v
            End If
        End Sub

        Public Sub CLSetVisible(ByVal c As Control, ByVal v As Boolean)
            ' The list decides: a hidden button may have no window yet, and Mono then answers that it
            ' needs no Invoke, so its window would be made on the calling thread and hang it.
            If owner.InvokeRequired Then
                owner.Invoke(New CLSetVisibleDelegate(AddressOf CLSetVisible), c, v)
            Else
                c.Visible = v
            End If
        End Sub

        Public Sub LVBeginUpdate()
            If owner.InvokeRequired Then
                owner.Invoke(New LVBeginUpdateDelegate(AddressOf LVBeginUpdate))
            End If
        End Sub

        Public Sub LVEndUpdate()
            If owner.InvokeRequired Then
                owner.Invoke(New LVEndUpdateDelegate(AddressOf LVEndUpdate))
            End If
        End Sub

        ''' <summary>
        ''' Clears both the shown items and the filtered-out ones, so no item from the previous
        ''' folder or page can return when the filter changes.
        ''' </summary>
        Public Sub LVItemsClear()
            If owner.InvokeRequired Then
                owner.Invoke(New LVItemsClearDelegate(AddressOf LVItemsClear))
            Else
                owner.lvExpl.Items.Clear()
                owner.filteredItems.Clear()
            End If
        End Sub

        Public Sub LVItemsAdd(ByVal lvi As ListViewItem)
            If owner.InvokeRequired Then
                owner.Invoke(New LVItemsAddDelegate(AddressOf LVItemsAdd), lvi)
            Else
                ' An item whose lower-cased name lacks the active filter goes straight into
                ' filteredItems, so a filter set before a scan also holds for items added later.
                ' DoEvents lets the list repaint between additions.
                If Not String.IsNullOrEmpty(owner.activeFilter) AndAlso Not lvi.Text.ToLowerInvariant().Contains(owner.activeFilter) Then
                    owner.filteredItems.Add(lvi)
                Else
                    owner.lvExpl.Items.Add(lvi)
                End If
                Application.DoEvents()
            End If
        End Sub

        ''' <summary>
        ''' Selects lvi on its own and scrolls it into view.
        ''' </summary>
        Public Sub LVItemsSelect(ByVal lvi As ListViewItem)
            If owner.InvokeRequired Then
                owner.Invoke(New LVItemsSelectDelegate(AddressOf LVItemsSelect), lvi)
            Else
                owner.lvExpl.SelectedItems.Clear()
                lvi.Selected = True
                lvi.EnsureVisible()
                Application.DoEvents()
            End If
        End Sub

        Public Sub LVSetImageIndex(ByVal lvi As ListViewItem, ByVal index As Integer)
            If owner.InvokeRequired Then
                owner.Invoke(New LVSeImageIndexDelegate(AddressOf LVSetImageIndex), lvi, index)
            Else
                lvi.ImageIndex = index
            End If
        End Sub

        ''' <summary>
        ''' The item comes back as Invoke's return value, so the worker receives it from the GUI
        ''' thread.
        ''' </summary>
        Public Function LVGetItem(ByVal index As Integer) As ListViewItem
            If owner.InvokeRequired Then
                Return DirectCast(owner.Invoke(New LVGetItemDelegate(AddressOf LVGetItem), index), ListViewItem)
            Else
                Return owner.lvExpl.Items.Item(index)
            End If
        End Function

        Public Sub SetCursor(ByVal NewCursor As Cursor)
            If owner.InvokeRequired Then
                owner.Invoke(New SetCursorDelegate(AddressOf SetCursor), NewCursor)
            Else
                ' The cursor is set on the top-most parent, so it shows over the whole window
                ' rather than only over the list.
                Dim c As Control = owner
                While Not c.Parent Is Nothing
                    c = c.Parent
                End While
                c.Cursor = NewCursor
            End If
        End Sub

        ''' <summary>
        ''' Assigning the sorter and then sorting orders the items added by the scan.
        ''' </summary>
        Public Sub SetItemSorter(ByVal so As System.Collections.IComparer)
            If owner.InvokeRequired Then
                owner.Invoke(New SetItemSorterDelegate(AddressOf SetItemSorter), so)
            Else
                owner.lvExpl.ListViewItemSorter = so
                owner.lvExpl.Sort()
            End If
        End Sub

    End Class

#End Region

    ''' <summary>
    ''' True only when this instance is the lvExpl control on the main form. Any exception while
    ''' reaching that form gives False.
    ''' </summary>
    Public Function IsLocalFolderView() As Boolean
        Try
            Return Me Is My.Forms.frmRoot.lvExpl
        Catch ex As Exception
            Return False
        End Try
    End Function

    Private Sub lvExpl_ItemDrag(ByVal sender As Object, _
ByVal e As System.Windows.Forms.ItemDragEventArgs) Handles lvExpl.ItemDrag
        ' The drag carries the selected item collection itself.
        lvExpl.DoDragDrop(lvExpl.SelectedItems, DragDropEffects.All)
    End Sub

    Private Sub lvExpl_DragEnter(ByVal sender As Object, _
ByVal e As System.Windows.Forms.DragEventArgs) Handles lvExpl.DragEnter
        ' File drops are always taken as a copy. A dragged ProductImage is accepted only in the
        ' main form's local folder view.
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            e.Effect = DragDropEffects.Copy
        ElseIf e.Data.GetDataPresent(GetType(ProductImage).FullName) Then
            If Me.IsLocalFolderView() Then e.Effect = DragDropEffects.Copy
        End If
    End Sub

    Private Sub lvExpl_DragDrop(ByVal sender As Object, _
ByVal e As System.Windows.Forms.DragEventArgs) Handles lvExpl.DragDrop
        ' Dropped files are copied or moved by CopyPasteFiles. A ProductImage is downloaded into
        ' the shown folder by CopyFile.
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            CopyPasteFiles(e.Data)
        ElseIf e.Data.GetDataPresent(GetType(ProductImage).FullName) Then
            If Me.IsLocalFolderView() Then
                Dim pi As ProductImage = CType(e.Data.GetData(GetType(ProductImage).FullName), ProductImage)
                CopyFile(pi)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Downloads the image at pi.FullFileName into a temp file, then moves it with a shell
    ''' operation into the folder in lvExpl.Tag. A second thread shows a downloading form until
    ''' closeDownloadForm is set. Any failure ends in a warning box showing the exception text,
    ''' including a missing image, a URL not starting with http, or no folder.
    ''' </summary>
    Private Sub CopyFile(ByVal pi As ProductImage)
        'copyImageToFileSystem
        Try
            If pi Is Nothing Then Throw New Exception("No image specified!")
            Dim remoteurl As String = pi.FullFileName
            If Not remoteurl.StartsWith("http") Then Throw New Exception("URL is not valid: " & remoteurl)

            ' The target name is the file part of OriginalFilename. When that is empty or can't be
            ' read, the last segment of the URL is used instead.
            Dim filename As String = pi.OriginalFilename
            Try
                filename = System.IO.Path.GetFileName(filename)
            Catch ex As Exception
                filename = String.Empty
            End Try
            Try
                If String.IsNullOrEmpty(filename) Then filename = System.IO.Path.GetFileName(remoteurl)
            Catch ex As Exception
            End Try

            ' Determine local path
            Dim localPath As String = CStr(lvExpl.Tag)
            If String.IsNullOrEmpty(localPath) Then _
                Throw New Exception("No cached local path!")

            ' Cleared before the form thread starts, so a True left over from an earlier run does
            ' not close the new form at once.
            closeDownloadForm = False
            'Download
            Dim url As String = remoteurl
            Dim thread As Thread = New Thread(New ParameterizedThreadStart(AddressOf ShowDownloadingThread))
            thread.Start(url)

            'Determine which tempfile will download to
            Dim tempFile As String = FileUtils.GenerateTempFileName()


            Dim req As WebRequest = WebRequest.Create(url)
            Dim resp As WebResponse = req.GetResponse()
            Dim stream As Stream = resp.GetResponseStream()

            ' The response is copied in chunks of 16001 bytes (VB array bounds are inclusive)
            ' until Read returns 0. DoEvents keeps the window painting while the GUI thread
            ' downloads.
            Using outputStream As Stream = File.Create(tempFile)
                Dim buffer(16000) As Byte
                Dim bytesRead As Integer = 0
                Do
                    bytesRead = stream.Read(buffer, 0, buffer.Length)
                    outputStream.Write(buffer, 0, bytesRead)
                    Application.DoEvents()
                Loop While (bytesRead > 0)
            End Using
            stream.Close()
            closeDownloadForm = True

            ' Example: a name of a.jpg?v=2 is cut at the question mark to a.jpg. An empty name
            ' falls back to the temp file's name. The result is then joined to the shown folder.
            Dim filepath As String = System.IO.Path.GetFileName(filename)
            If String.IsNullOrEmpty(filepath) Then filepath = System.IO.Path.GetFileName(tempFile)
            Try
                If filepath.Contains("?") Then filepath = filepath.Substring(0, filepath.IndexOf("?"))
            Catch ex As Exception
            End Try
            filepath = System.IO.Path.Combine(localPath, filepath)
            Dim sfo As New ShellFileOperation
            sfo.Operation = ShellFileOperation.FileOperations.FO_MOVE
            sfo.OwnerWindow = Me.Handle
            sfo.SourceFiles = New String() {tempFile}
            sfo.DestFiles = New String() {filepath}
            sfo.DoOperation()

        Catch ex As Exception
            closeDownloadForm = True
            MessageBox.Show("Could not copy image: " & ex.ToString(), "", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    ''' <summary>
    ''' Runs on its own thread and pumps messages with DoEvents until CopyFile sets
    ''' closeDownloadForm. It then clears the flag and closes the form.
    ''' </summary>
    Private Sub ShowDownloadingThread(ByVal o As Object)
        Dim url As String = CStr(o)
        Dim d As New frmDownloading
        d.TopMost = True
        d.ShowForm()
        While Not closeDownloadForm
            Application.DoEvents()
        End While
        closeDownloadForm = False
        d.CloseForm()
    End Sub

    ''' <summary>
    ''' With no web keyword, the shown folder is rescanned. Otherwise the current search runs again
    ''' as a new search, which empties the cache and returns to the first page.
    ''' </summary>
    Private Sub miRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miRefresh.Click
        If String.IsNullOrEmpty(keyword) Then
            UpdateListView(CStr(lvExpl.Tag), True)
        Else
            UpdateListViewFromWeb(keyword, type, True)
        End If
    End Sub

    Private Sub miOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miOpen.Click
        lvExpl_ItemActivate(sender, e)
    End Sub

    Private Sub miDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miDelete.Click
        DeleteFiles(True)
    End Sub

    Private Sub miDeleteInvisible_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miDeleteInvisible.Click
        DeleteFiles(False)
    End Sub

    ''' <summary>
    ''' Deletes the selected files through the shell. miDelete passes True so the deletion can be
    ''' undone; miDeleteInvisible passes False. Nothing happens in FTP mode, where tags are URLs.
    ''' </summary>
    Private Sub DeleteFiles(ByVal allowUndo As Boolean)
        If _isFtp Then : Return : End If
        If lvExpl.SelectedItems.Count > 0 Then
            ' Prepare file paths
            Dim arrFiles(lvExpl.SelectedItems.Count - 1) As String
            For i As Integer = 0 To lvExpl.SelectedItems.Count - 1
                arrFiles(i) = CStr(lvExpl.SelectedItems(i).Tag)
            Next
            ' Issue a Shell delete
            Dim sfo As ShellFileOperation = New ShellFileOperation()
            sfo.Operation = ShellFileOperation.FileOperations.FO_DELETE
            If allowUndo Then
                sfo.OperationFlags = sfo.OperationFlags Or ShellFileOperation.ShellFileOperationFlags.FOF_ALLOWUNDO
            Else
                sfo.OperationFlags = sfo.OperationFlags And ShellFileOperation.ShellFileOperationFlags.FOF_NOCONFIRMATION
            End If
            sfo.OwnerWindow = Me.Handle
            sfo.SourceFiles = arrFiles
            sfo.DestFiles = Nothing
            sfo.DoOperation()
        End If
    End Sub

    Private Sub miSelectAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miSelectAll.Click
        For Each lvi As ListViewItem In lvExpl.Items
            lvi.Selected = True
        Next
    End Sub

    Private Sub miInvertSelection_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miInvertSelection.Click
        For Each lvi As ListViewItem In lvExpl.Items
            lvi.Selected = Not lvi.Selected
        Next
    End Sub

    ''' <summary>
    ''' Shows which products use the selected image, and only when exactly one item is selected.
    ''' With the web option, the service returns rows of name then SKU. With the GetUseMagento
    ''' option, nothing is shown. Otherwise the database is searched for product images whose file
    ''' name or original file name contains the selected name. A failure in the web call or in
    ''' getting the connection shows an error box; a failed query only closes the connection.
    ''' </summary>
    Private Sub miImgOwner_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miImgOwner.Click
        If lvExpl.SelectedItems.Count <> 1 Then : Exit Sub : End If
        Try
            Dim selectedFilename As String = System.IO.Path.GetFileName(CStr(lvExpl.SelectedItems(0).Tag))
            Dim message As String = "No products found"
            Dim hasProductsText As String = "The following product(s) are related to the image " & selectedFilename & ": " & vbCrLf & vbCrLf

            If frmOptions.GetUseWeb Then
                Dim products(0)() As String
                Using ws As SCOrdersWebService.SCService = BRSHelper.GetWebService()
                    products = ws.GetProductOwners(selectedFilename)
                End Using
                If products.Length > 0 Then
                    message = hasProductsText
                    For Each row As String() In products
                        message &= String.Format("{0} (SKU: {1})" & vbCrLf, row(0), row(1))
                    Next
                End If
                MessageBox.Show(message, "Imagebridge", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            If frmOptions.GetUseMagento Then
                Exit Sub
            End If

            Dim sql As SqlConnection = frmRoot.EnsureConnection()
            Try
                Dim cmd As New SqlCommand( _
                      "SELECT DISTINCT ProductID, ProductName FROM bvc_ProductImage INNER JOIN bvc_Product ON bvc_ProductImage.ProductID = bvc_Product.ID WHERE (FileName LIKE '%' + @fileName + '%' OR OriginalFileName LIKE '%' + @fileName + '%')", sql)
                cmd.Parameters.AddWithValue("@fileName", If(selectedFilename, String.Empty))
                Dim dr As SqlDataReader = cmd.ExecuteReader()
                If dr.HasRows Then
                    message = hasProductsText
                    While dr.Read
                        message &= String.Format("{0} (SKU: {1})" & vbCrLf, dr("ProductName"), dr("ProductID"))
                    End While
                End If
                dr.Close()
                MessageBox.Show(message, "Imagebridge", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Catch ex As Exception
                sql.Close()
            End Try

        Catch
            MessageBox.Show("Could not query server for image owner.", "Imagebridge", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub mnuCtx_Popup(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuCtx.Popup
        ' Enable/Disable menu items depending on the current selection/clipboard
        miOpen.Visible = lvExpl.SelectedItems.Count > 0
        miCut.Visible = miOpen.Visible
        miCopy.Visible = miOpen.Visible
        miDelete.Visible = miOpen.Visible
        miSep1.Visible = miOpen.Visible
        ' An empty clipboard has no data object under Mono.
        miPaste.Visible = Clipboard.ContainsFileDropList()
        miSep.Visible = (miPaste.Visible OrElse miOpen.Visible)

        ' The owner lookup is offered only for a single item that MarkRow coloured as used, and
        ' not with Magento, where it looks nothing up.
        miImgOwner.Visible = miOpen.Visible AndAlso (lvExpl.SelectedItems.Count = 1) AndAlso (lvExpl.SelectedItems(0).BackColor = Color.Tomato) AndAlso Not frmOptions.GetUseMagento
        miSep3.Visible = miImgOwner.Visible

    End Sub

    Private Sub miCut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miCut.Click
        CutCopyFiles(False)
    End Sub

    Private Sub miCopy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miCopy.Click
        CutCopyFiles(True)
    End Sub

    Private Sub miPaste_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miPaste.Click
        CopyPasteFiles(Clipboard.GetDataObject())
    End Sub

    ''' <summary>
    ''' Puts the selected paths on the clipboard as a file drop list, with a Preferred DropEffect
    ''' first byte of 5 for copy or 2 for cut. CopyPasteFiles reads 2 as a move. Passing True to
    ''' SetDataObject keeps the data after the application exits.
    ''' </summary>
    Private Sub CutCopyFiles(ByVal copy As Boolean)
        If _isFtp Then : Return : End If
        ' With no selection the array has length zero, and nothing is put on the clipboard.
        Dim arrFiles(lvExpl.SelectedItems.Count - 1) As String
        If arrFiles.Length > 0 Then
            ' Prepare file paths
            For i As Integer = 0 To arrFiles.Length - 1
                Dim lvi As ListViewItem = lvExpl.SelectedItems(i)
                arrFiles(i) = CStr(lvi.Tag)
            Next
            ' Put them in the clipboard
            Dim dao As IDataObject = New DataObject(DataFormats.FileDrop, arrFiles)
            Dim stOut As New MemoryStream(New Byte() {CByte(IIf(copy, 5, 2)), 0, 0, 0})
            dao.SetData("Preferred DropEffect", stOut)
            Clipboard.SetDataObject(dao, True)
        End If
    End Sub

    ''' <summary>
    ''' Copies each dropped or pasted file into the shown folder under its own name. When the data's
    ''' Preferred DropEffect starts with byte 2, the files are moved instead. After a move the
    ''' clipboard is emptied, because the paths it holds no longer exist.
    ''' </summary>
    Private Sub CopyPasteFiles(ByVal data As IDataObject)
        If data.GetDataPresent(DataFormats.FileDrop) Then
            Dim arrSourceFiles() As String = CType(data.GetData(DataFormats.FileDrop), String())
            Dim arrDestFiles(arrSourceFiles.Length - 1) As String
            For i As Integer = 0 To arrSourceFiles.Length - 1
                arrDestFiles(i) = System.IO.Path.Combine(CStr(lvExpl.Tag), System.IO.Path.GetFileName(arrSourceFiles(i)))
            Next
            Dim sfo As New ShellFileOperation()
            sfo.Operation = ShellFileOperation.FileOperations.FO_COPY
            If data.GetDataPresent("Preferred DropEffect") Then
                Dim stIn As MemoryStream = CType(data.GetData("Preferred DropEffect", True), MemoryStream)
                Dim flagvalue As Integer = stIn.ReadByte()
                If flagvalue = 2 Then
                    ' Cut operation
                    sfo.Operation = ShellFileOperation.FileOperations.FO_MOVE
                End If
            End If
            sfo.OwnerWindow = Me.Handle
            sfo.SourceFiles = arrSourceFiles
            sfo.DestFiles = arrDestFiles
            sfo.DoOperation()
            If sfo.Operation = ShellFileOperation.FileOperations.FO_MOVE Then
                Clipboard.SetDataObject(New DataObject())
            End If
        End If
    End Sub

    ''' <summary>
    ''' Finds an item by full path, ignoring case, first among shown items and then among filtered
    ''' ones. Returns Nothing when neither list holds it.
    ''' </summary>
    Private Function GetItem(ByVal fullPath As String) As ListViewItem
        For Each lvi As ListViewItem In lvExpl.Items
            If String.Compare(CStr(lvi.Tag), fullPath, True) = 0 Then
                Return lvi
            End If
        Next
        For Each lvi As ListViewItem In filteredItems
            If String.Compare(CStr(lvi.Tag), fullPath, True) = 0 Then
                Return lvi
            End If
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' The designer sets fsWatcher.SynchronizingObject to this control, so these events arrive on
    ''' the GUI thread. That is why lvExpl and filteredItems are changed directly here and not
    ''' through uiHelper.
    ''' </summary>
    Private Sub fsWatcher_Changed(ByVal sender As Object, ByVal e As System.IO.FileSystemEventArgs) Handles _
    fsWatcher.Changed, fsWatcher.Created, fsWatcher.Deleted
        Try
            ' Check if we are looking for a file, and not for a folder
            If System.IO.Directory.Exists(e.FullPath) Then
                Return
            End If

            Dim strFile As String = e.FullPath

            If ImageFileLoader.IsPartialDownload(strFile) Then
                Return
            End If

            ' Changed rewrites the row in place. Created lists the file on a background thread
            ' once it is stable. Deleted removes the row from whichever list holds it. Any
            ' exception falls to the Catch, which rescans the folder.
            Select Case e.ChangeType
                Case IO.WatcherChangeTypes.Changed
                    ' Update not creation
                    Dim lvi As ListViewItem = GetItem(strFile)
                    If Not (lvi Is Nothing) Then
                        Dim fi As New FileInfo(strFile)
                        lvi.Text = fi.Name
                        lvi.SubItems(1).Text = fi.Length.ToString(CultureInfo.InvariantCulture)
                        lvi.SubItems(2).Text = System.IO.Path.GetExtension(strFile).TrimStart("."c)
                        lvi.SubItems(3).Text = fi.LastWriteTime.ToString()
                        lvi.ImageIndex = IconListManager.AddFileIcon(strFile, False, Nothing, False, Nothing, Nothing)
                        lvi.Tag = strFile
                    End If
                Case IO.WatcherChangeTypes.Created
                    ' A file renamed by label edit is listed already, under its new path.
                    If Not (GetItem(strFile) Is Nothing) Then Return
                    ' The new file may still be being written, so ProcessCreatedFileThreadProc
                    ' waits for it off the GUI thread.
                    Dim t As Thread = New Thread(AddressOf ProcessCreatedFileThreadProc)
                    t.IsBackground = True
                    t.Start(strFile)
                Case IO.WatcherChangeTypes.Deleted
                    ' File deletion
                    Dim lvi As ListViewItem = GetItem(strFile)
                    If Not (lvi Is Nothing) Then
                        Try
                            lvExpl.Items.Remove(lvi)
                        Catch
                            Try
                                filteredItems.Remove(lvi)
                            Catch
                            End Try
                        End Try
                    End If
            End Select
        Catch
            Me.RefreshList()
        End Try
    End Sub

    ''' <summary>
    ''' Lists one new file. It waits until WaitUntilStable (limit 5000) returns True, then builds
    ''' the row the same way AddFile does. The row is added through uiHelper so the filter applies,
    ''' and marking starts. A file that WaitUntilStable rejects, a file that has gone, or any
    ''' failure adds nothing.
    ''' </summary>
    Private Sub ProcessCreatedFileThreadProc(ByVal o As Object)
        Try
            Dim strFile As String = CStr(o)
            If Not ImageFileLoader.WaitUntilStable(strFile, 5000) Then
                Return
            End If
            ' Create the ListViewItem
            Dim fi As New FileInfo(strFile)
            If fi.Exists = False Then
                Return
            End If
            Dim lvi As New ListViewItem()
            lvi.Text = fi.Name
            lvi.SubItems.Add(fi.Length.ToString(CultureInfo.InvariantCulture))
            lvi.SubItems.Add(Path.GetExtension(strFile).TrimStart("."c))
            lvi.SubItems.Add(fi.LastWriteTime.ToString())
            lvi.ImageIndex = IconListManager.AddFileIcon(strFile, False, Nothing, False, Nothing, Nothing)

            lvi.Tag = strFile
            If lvi.ImageIndex >= 0 Then
                uiHelper.LVItemsAdd(lvi)
                StartMarkRowThread(lvi)

                If AutoSelectNextFile Then
                    AutoSelectNextFile = False 'Only autoselect one file
                    uiHelper.LVItemsSelect(lvi)  'This deselects all other images
                End If
            End If


        Catch
        End Try
    End Sub

    ''' <summary>
    ''' A rename of a listed file only updates its label and path. A rename to a name not yet listed
    ''' is handled like a created file. While the control is hidden, LastOpenedDirectory is cleared
    ''' instead, so the next UpdateListView for this folder rescans it.
    ''' </summary>
    Private Sub fsWatcher_Renamed(ByVal sender As Object, ByVal e As System.IO.RenamedEventArgs) Handles fsWatcher.Renamed
        If Not Me.Visible Then
            LastOpenedDirectory = Nothing
            Exit Sub
        End If
        Dim lvi As ListViewItem = GetItem(e.OldFullPath)
        If Not (lvi Is Nothing) Then
            lvi.Text = e.Name
            lvi.Tag = e.FullPath
        ElseIf GetItem(e.FullPath) Is Nothing Then
            ' A file renamed by label edit already has its new path.
            If ImageFileLoader.IsPartialDownload(e.FullPath) Then
                Return
            End If
            Dim t As Thread = New Thread(AddressOf ProcessCreatedFileThreadProc)
            t.IsBackground = True
            t.Start(e.FullPath)
        End If
    End Sub

    Private Sub fsWatcher_Error(ByVal sender As Object, ByVal e As System.IO.ErrorEventArgs) Handles fsWatcher.Error
        ' The watcher lost events (or its folder): the list is read again, as when an event fails.
        Me.RefreshList()
    End Sub

    Private Sub lvExpl_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles lvExpl.ColumnClick
        ' A click on the sorted column reverses the order; another column sorts by it, ascending.
        If e.Column = lvwColumnSorter.SortColumn Then
            lvwColumnSorter.Order = If(lvwColumnSorter.Order = SortOrder.Ascending, SortOrder.Descending, SortOrder.Ascending)
        Else
            lvwColumnSorter.SortColumn = e.Column
            lvwColumnSorter.Order = SortOrder.Ascending
        End If
        lvExpl.ListViewItemSorter = lvwColumnSorter
        lvExpl.Sort()
    End Sub

    ''' <summary>
    ''' Marks the given items again, or every shown item when none are given, one after another on
    ''' the calling thread.
    ''' </summary>
    Public Sub MarkRows(Optional ByVal lvis As List(Of ListViewItem) = Nothing)
        _allDone = False
        If lvis Is Nothing Then
            For Each lvi As ListViewItem In lvExpl.Items
                ' Checked before each item, so the loop ends early once _allDone is set True, for
                ' example when another MarkRows pass finishes.
                If _allDone Then : Exit For : End If
                MarkRow(lvi)
            Next
        Else
            For Each lvi As ListViewItem In lvis
                If _allDone Then : Exit For : End If
                MarkRow(lvi)
            Next
        End If
        _allDone = True
    End Sub

    ''' <summary>
    ''' Marks the first shown item and the first filtered item that match fileName. Items with text
    ''' are matched by their file name, upper-cased; items without text are matched by their whole
    ''' tag path. Empty names and the GetUseMagento option return at once. A call from another
    ''' thread is run again on the GUI thread through Invoke.
    ''' </summary>
    Public Sub MarkRowByName(ByVal fileName As String)
        ' Check if we know the file name
        If String.IsNullOrEmpty(fileName) OrElse frmOptions.GetUseMagento Then
            Exit Sub
        End If
        If lvExpl.InvokeRequired Then
            lvExpl.Invoke(New MarkRowByNameDelegate(AddressOf MarkRowByName), fileName)
        Else
            If (String.IsNullOrEmpty(fileName)) Then
                Return
            End If
            ' Example: img\Pic.jpg gives fn PIC.JPG for text matches, and IMG\PIC.JPG is compared
            ' with tags.
            Dim fn As String = Path.GetFileName(fileName).ToUpper()
            fileName = fileName.ToUpper()
            If fn.Length = 0 Then : Exit Sub : End If
            ' Get the item in the listview that matches for filename
            For Each lvi As ListViewItem In lvExpl.Items
                If (Not String.IsNullOrEmpty(lvi.Text)) Then
                    If lvi.Text.ToUpper() = fn Then
                        MarkRow(lvi)
                        Exit For
                    End If
                ElseIf lvi.Tag IsNot Nothing Then
                    If CStr(lvi.Tag).ToUpper = fileName Then
                        MarkRow(lvi)
                        Exit For
                    End If
                End If
            Next
            For Each lvi As ListViewItem In filteredItems
                If (Not String.IsNullOrEmpty(lvi.Text)) Then
                    If lvi.Text.ToUpper() = fn Then
                        MarkRow(lvi)
                        Exit For
                    End If
                ElseIf lvi.Tag IsNot Nothing Then
                    If CStr(lvi.Tag).ToUpper = fileName Then
                        MarkRow(lvi)
                        Exit For
                    End If
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Each mark runs on a new thread, so the database or service call stays off the caller.
    ''' lvExpl_AfterLabelEdit uses this with the new file name.
    ''' </summary>
    Public Sub StartMarkRowThread(ByVal fileName As String)
        Dim t As Thread = New Thread(AddressOf MarkRowThreadProc)
        t.Start(fileName)
    End Sub

    Public Sub MarkRowThreadProc(ByVal o As Object)
        MarkRowByName(CStr(o))
    End Sub

    ''' <summary>
    ''' Per-item variant, started by AddFile and ProcessCreatedFileThreadProc.
    ''' </summary>
    Public Sub StartMarkRowThread(ByVal lvi As ListViewItem)
        Dim t As Thread = New Thread(AddressOf MarkRowLVIThreadProc)
        t.Start(lvi)
    End Sub

    Public Sub MarkRowLVIThreadProc(ByVal o As Object)
        MarkRow(DirectCast(o, ListViewItem))
    End Sub

    Public Sub MarkRow(ByVal lvi As ListViewItem)
        MarkRow(lvi, Nothing)
    End Sub

    ''' <summary>
    ''' Used by the web search. Each thumbnail is fetched on its own thread, and the item joins the
    ''' list only once an icon has been made for it.
    ''' </summary>
    Public Sub StartGetThumbnailWebThread(ByVal lvi As ListViewItem, ByVal thumbnailUrl As String)
        Dim t As Thread = New Thread(AddressOf GetThumbnailWebThreadProc)
        t.Start(New Object() {lvi, thumbnailUrl})
    End Sub
    Public Sub GetThumbnailWebThreadProc(ByVal o As Object)
        Dim lp() As Object = DirectCast(o, Object())
        GetThumbnailWeb(DirectCast(lp(0), ListViewItem), CStr(lp(1)))
    End Sub

    ''' <summary>
    ''' The icon is built from the thumbnail URL. An index of 0 or more adds the item and starts
    ''' marking it with the same URL. Any failure leaves the item out.
    ''' </summary>
    Private Sub GetThumbnailWeb(ByVal lvi As ListViewItem, ByVal url As String)
        Try
            uiHelper.LVSetImageIndex(lvi, IconListManager.AddFileIcon(url, False, Nothing, False, Nothing, Nothing))
            If lvi.ImageIndex >= 0 Then
                uiHelper.LVItemsAdd(lvi)
                StartMarkRowWebThread(lvi, url)
            End If
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Marking for web items passes the thumbnail URL, so the icon for the used state is built from
    ''' it rather than from the full-image tag.
    ''' </summary>
    Public Sub StartMarkRowWebThread(ByVal lvi As ListViewItem, ByVal thumbnailUrl As String)
        Dim t As Thread = New Thread(AddressOf MarkRowWebLVIThreadProc)
        t.Start(New Object() {lvi, thumbnailUrl})
    End Sub

    Public Sub MarkRowWebLVIThreadProc(ByVal o As Object)
        Dim lp() As Object = DirectCast(o, Object())
        Try
            MarkRow(DirectCast(lp(0), ListViewItem), CStr(lp(1)))
        Catch
        End Try
    End Sub


    ''' <summary>
    ''' Works out whether the image is used, builds its icon with that state and hands both to the
    ''' three-argument overload. Nothing is done while images are disabled. The name checked is the
    ''' item text, or the tag when the text is empty, as it is for web items. With the web option
    ''' the service answers. With the GetUseMagento option the result stays False. Otherwise the
    ''' database is searched for an original file name containing the name, and a failed query also
    ''' leaves False.
    ''' </summary>
    Public Sub MarkRow(ByVal lvi As ListViewItem, ByVal thumbnailUrl As String)
        If frmOptions.GetImagesDisabled Then : Exit Sub : End If
        Dim isUsed As Boolean = False
        Dim index As Integer = -1

        Dim filename As String = lvi.Text
        If String.IsNullOrEmpty(filename) Then
            filename = CStr(lvi.Tag)
        End If

        If frmOptions.GetUseWeb() Then
            Try
                Using ws As SCOrdersWebService.SCService = BRSHelper.GetWebService()
                    isUsed = ws.IsImageUsed(filename)
                End Using
            Catch ex As Exception
            End Try
            GoTo theEnd
        End If

        If frmOptions.GetUseMagento() Then
            GoTo theEnd
        End If

        Dim sql As SqlConnection = frmRoot.EnsureConnection()
        Try
            Dim cmd As New SqlCommand("SELECT ImageID FROM bvc_ProductImage WHERE (OriginalFileName LIKE '%' + @fileName + '%')", sql)
            cmd.Parameters.AddWithValue("@fileName", If(filename, String.Empty))
            Dim dr As SqlDataReader = cmd.ExecuteReader()
            isUsed = dr.HasRows
            dr.Close()
        Catch ex As Exception
            sql.Close()
        Finally
            ' The connection from EnsureConnection is closed after each check, whether or not the
            ' query succeeded.
            If sql.State = ConnectionState.Open Then
                sql.Close()
            End If
        End Try

theEnd:

        ' Web items get their icon from the thumbnail URL; folder items get it from the file path
        ' in their tag.
        If Not String.IsNullOrEmpty(thumbnailUrl) Then
            index = IconListManager.AddFileIcon(thumbnailUrl, isUsed, Nothing, False, Nothing, Nothing)
        Else
            index = IconListManager.AddFileIcon(CStr(lvi.Tag), isUsed, Nothing, False, Nothing, Nothing)
        End If
        MarkRow(lvi, isUsed, index)
    End Sub

    ''' <summary>
    ''' Runs on the GUI thread, marshalling itself there when needed. Used images get a Tomato
    ''' background, which mnuCtx_Popup tests before offering the owner lookup; others get the window
    ''' colour. If no form is open any more, the process is ended and nothing is coloured.
    ''' </summary>
    Public Sub MarkRow(ByVal lvi As ListViewItem, ByVal isUsed As Boolean, ByVal index As Integer)
        If lvExpl.InvokeRequired Then
            lvExpl.Invoke(New MarkRowDelegate(AddressOf MarkRow), lvi, isUsed, index)
        Else
            ' Check to see if the app is still available
            Try
                If My.Application.OpenForms.Count = 0 Then
                    Environment.Exit(0)
                End If
            Catch
            End Try
            If isUsed Then
                lvi.BackColor = Color.Tomato
            Else
                lvi.BackColor = SystemColors.Window
            End If
            uiHelper.LVSetImageIndex(lvi, index)
        End If
    End Sub

    ''' <summary>
    ''' Renames the file on disk to the edited label, within the same folder. A label with no
    ''' extension, or ending in a bare dot, keeps the old extension: with old a.jpg, both b and b.
    ''' become b.jpg. A change of letter case alone returns without renaming. A clash with an
    ''' existing file shows a warning and, like any other failure, cancels the edit so the label
    ''' reverts.
    ''' </summary>
    Private Sub lvExpl_AfterLabelEdit(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LabelEditEventArgs) Handles lvExpl.AfterLabelEdit
        Try
            Dim lvi As ListViewItem = lvExpl.Items(e.Item)
            ' get the full file path 
            Dim oldpath As String = CStr(lvi.Tag)
            Dim filename As String = e.Label

            'In case user removes all of the extension....
            If Not System.IO.Path.GetExtension(filename).Length > 1 Then
                filename = System.IO.Path.ChangeExtension(filename, System.IO.Path.GetExtension(oldpath))
            End If

            ' do a new file in a new directory 
            Dim newpath As String = System.IO.Path.Combine(System.IO.Path.GetDirectoryName(oldpath), filename)

            'Add check to see if case changed only
            If newpath.ToUpperInvariant() = oldpath.ToUpperInvariant() Then Exit Sub

            'Check to see if new file name already exists in directory
            If File.Exists(newpath) Then
                MessageBox.Show("File " + filename + " already exists. Please choose another name.", "Imagebridge", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Throw New Exception
            End If

            ' Rename the file 
            File.Move(oldpath, newpath)
            ' The tag takes the new path here, so the watcher's rename and create handlers find
            ' the item under that path and add no second row. The item is then marked again by its
            ' new name.
            lvi.Tag = newpath
            StartMarkRowThread(filename)
        Catch ex As Exception
            e.CancelEdit = True

        End Try
    End Sub

    Private Sub lvExpl_ItemActivate(ByVal sender As Object, ByVal e As EventArgs) Handles lvExpl.ItemActivate
        Cursor.Current = Cursors.WaitCursor
        If lvExpl.SelectedItems.Count > 0 Then
            Dim strName As String = CStr(lvExpl.SelectedItems(0).Tag)
            ' Forward slashes are turned into the system's separator before the folder check. A
            ' folder is opened in the list; anything else goes to the shell.
            strName = strName.Replace("/"c, Path.DirectorySeparatorChar)
            ' Check if we have a directory
            If Directory.Exists(strName) Then
                UpdateListView(strName, True)
            Else
                Try
                    System.Diagnostics.Process.Start(strName)
                Catch ex As Exception
                    MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                End Try
            End If
        End If
        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Shows the first selected item in the zoom view. The source is web once a search has run, FTP
    ''' once ListFtp has run, and a local folder otherwise.
    ''' </summary>
    Public Sub lvExpl_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles lvExpl.SelectedIndexChanged

        Dim strName As String = Nothing
        If lvExpl.SelectedItems.Count > 0 Then
            strName = CStr(lvExpl.SelectedItems(0).Tag)
        End If

        If (Not String.IsNullOrEmpty(strName)) Then
            If _isWeb Then
                frmRoot.Instance.ShowImageZoom(strName, ImageZoomSource.Web, 0, False, SCOrdersWebService.FileType.Image)
            ElseIf _isFtp Then
                frmRoot.Instance.ShowImageZoom(strName, ImageZoomSource.Ftp, 0, False, SCOrdersWebService.FileType.Image)
            Else
                frmRoot.Instance.ShowImageZoom(strName, ImageZoomSource.LocalFolder, 0, False, SCOrdersWebService.FileType.Image)
            End If
        End If

    End Sub

''' <summary>
''' A left click on empty space hides the zoom view.
''' </summary>
Private Sub lvExpl_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lvExpl.MouseDown
    If e.Button = Windows.Forms.MouseButtons.Left Then
        If lvExpl.GetItemAt(e.X, e.Y) Is Nothing Then
            frmRoot.Instance.HideImageZoom()
        End If
    End If
End Sub

''' <summary>
''' Sorts by a named column (NAME, SIZE, TYPE or DATE, in any case) in the given order. An empty
''' name resets to name ascending, sorts once and then removes the sorter, so later additions stay
''' in arrival order. An unknown name keeps the current column but still applies the order.
''' </summary>
Public Sub Sort(ByVal column As String, ByVal asc As Boolean)
        ' Clear any current sorting and exit
        If String.IsNullOrEmpty(column) Then
            lvwColumnSorter.SortColumn = 0
            lvwColumnSorter.Order = SortOrder.Ascending
        Else
            If Not lvwColumnSorter Is Nothing Then
                Select Case column.ToUpperInvariant
                    Case "NAME"
                        lvwColumnSorter.SortColumn = 0
                    Case "SIZE"
                        lvwColumnSorter.SortColumn = 1
                    Case "TYPE"
                        lvwColumnSorter.SortColumn = 2
                    Case "DATE"
                        lvwColumnSorter.SortColumn = 3
                    Case Else
                End Select

                If asc Then
                    lvwColumnSorter.Order = SortOrder.Ascending
                Else
                    lvwColumnSorter.Order = SortOrder.Descending
                End If
            End If
        End If
        lvExpl.Sort()
        If String.IsNullOrEmpty(column) Then
            lvExpl.ListViewItemSorter = Nothing
        Else
            lvExpl.ListViewItemSorter = lvwColumnSorter
        End If
    End Sub

    ''' <summary>
    ''' Saves the filter as LastFilter, then moves items between lvExpl and filteredItems depending
    ''' on whether their lower-cased name contains it. An empty filter brings back every hidden
    ''' item.
    ''' </summary>
    Public Sub Filter(ByVal filter As String)
        Try
            frmOptions.SetValue("LastFilter", filter)
        Catch
        End Try
        activeFilter = filter.ToLowerInvariant
        Dim lvi As ListViewItem
        ' Entire list will be filtered
        If String.IsNullOrEmpty(activeFilter) Then
            ' Reset filter
            While filteredItems.Count > 0
                lvi = filteredItems(0)
                filteredItems.Remove(lvi)
                lvExpl.Items.Add(lvi)
            End While
        Else
            ' Hide filtered items
            Dim i As Integer = 0
            While i < lvExpl.Items.Count
                lvi = lvExpl.Items(i)
                If Not lvi.Text.ToLowerInvariant.Contains(activeFilter) Then
                    lvExpl.Items.Remove(lvi)
                    filteredItems.Add(lvi)
                    ' Stepping i back after a removal keeps it on the item that moved into the
                    ' freed slot. Example: with a, bx, c and filter x, a leaves at 0, bx stays at
                    ' 0, and c leaves at 1.
                    i -= 1
                End If
                i += 1
            End While
            ' Show previously filtered
            i = 0
            While i < filteredItems.Count
                lvi = filteredItems(i)
                If lvi.Text.ToLowerInvariant.Contains(activeFilter) Then
                    filteredItems.Remove(lvi)
                    lvExpl.Items.Add(lvi)
                    i -= 1
                End If
                i += 1
            End While
        End If
    End Sub

    ''' <summary>
    ''' Lists the image files of the configured FTP folder on the calling thread, which must be the
    ''' GUI thread. Names, sizes and dates come from the XDir listing. Dot files and names without
    ''' an image extension are left out. Each row's tag is an FTP URL built from the settings. From
    ''' here on the list uses 16-pixel small icons, and FTP rows are not marked.
    ''' </summary>
    Public Sub ListFtp()
        _isFtp = True

        lvExpl.SmallImageList = New ImageList()
        lvExpl.SmallImageList.ImageSize = New Size(16, 16)

        ' Update progress bar.
        frmRoot.UpdateProgressBar(0, 100)

        ' Thread updating code goes here
        uiHelper.SetCursor(Cursors.AppStarting)
        uiHelper.LVItemsClear()
        Application.DoEvents()

        ' Start the updating process
        uiHelper.LVBeginUpdate()

        ' Enumerate all files
        Dim ftpCon As FTPClient.FTPConnection = GetFtp()
        If Not ftpCon Is Nothing Then
            Try
                Dim files As System.Collections.ArrayList = ftpCon.XDir()
                Try
                    Dim imgFiles As New List(Of String)()
                    Dim imgFileData As New Dictionary(Of String, DateTime)()
                    Dim imgFileSize As New Dictionary(Of String, Integer)()

                    ' Each listing row is a list of fields: the name is the last field, the size
                    ' the fifth, and the date parts the sixth to eighth. Size and date are
                    ' recorded for every name, dot files included, before filtering.
                    For Each fi As ArrayList In files
                        Dim fiName As String = CStr(fi(fi.Count - 1))
                        Dim fiSize As Integer = CInt(Val(fi(4)))
                        Dim fiMod As DateTime = DateTime.Now
                        ' The parts read "Dec 15 16:54" or "Dec 15 2023". When they do not parse,
                        ' TryParseExact sets fiMod to DateTime.MinValue, so the Now default is not kept.
                        DateTime.TryParseExact(fi(5).ToString() & " " & fi(6).ToString() & " " & fi(7).ToString(), {"MMM d H:mm", "MMM d yyyy"}, CultureInfo.InvariantCulture, DateTimeStyles.None, fiMod)
                        imgFileSize(fiName) = fiSize
                        imgFileData(fiName) = fiMod
                        If fiName.StartsWith(".") Then
                            Continue For
                        End If
                        ' Only these extensions, compared upper-cased, become rows. A name without
                        ' an extension is skipped.
                        Dim fiExt As String = Path.GetExtension(fiName).ToUpperInvariant()
                        If fiExt.Length > 1 Then
                            Select Case fiExt
                                Case ".JPG", ".GIF", ".TIF", ".PNG", ".PDF", ".TIFF", ".JPEG", ".BMP"
                                    imgFiles.Add(fiName)
                            End Select
                        End If
                    Next

                    Dim count As Integer = 0
                    Dim total As Integer = imgFiles.Count
                    Dim per As Double = 0
                    Dim lastpct As Byte = 0

                    For Each strFile As String In imgFiles
                        Try
                            count += 1
                            ' total is at least 1 here, because this loop runs only over the
                            ' entries in imgFiles.
                            per = count / total
                            'Update Progress Bar
                            If CByte(per * 100) > lastpct Then
                                lastpct = CByte(per * 100)
                                frmRoot.UpdateProgressBar(lastpct, 100)
                            End If

                            Dim fiSize As Integer = imgFileSize(strFile)
                            Dim fiMod As DateTime = imgFileData(strFile)
                            Dim lvi As New ListViewItem()
                            lvi.Text = strFile
                            lvi.SubItems.Add(frmRoot.GetFileSize(fiSize, True))
                            lvi.SubItems.Add(System.IO.Path.GetExtension(strFile).TrimStart("."c))
                            lvi.SubItems.Add(fiMod.ToString())
                            Try
                                lvi.ImageIndex = IconListManager.AddFileIcon(strFile, False, Nothing, False, Nothing, Nothing)
                            Catch
                            End Try
                            Dim ftpHost As String = frmOptions.GetValue("FTPUrl").Trim()
                            Dim ftpUsername As String = frmOptions.GetValue("FTPUsername").Trim()
                            Dim ftpPassword As String = frmOptions.GetValue("FTPPassword").Trim()
                            Dim ftpRemoteDir As String = frmOptions.GetValue("FTPRemoteDir").Trim()
                            Dim ftpPassive As Boolean = frmOptions.GetValue("FTPPassive") = "1"
                            Dim ftpTimeout As Integer = 0
                            Dim ftpServerPort As Integer = 0
                            If Val(frmOptions.GetValue("FTPTimeout")) <> 0 Then ftpTimeout = CInt(Val(frmOptions.GetValue("FTPTimeout")))
                            If Val(frmOptions.GetValue("FTPServerPort")) <> 0 Then ftpServerPort = CInt(Val(frmOptions.GetValue("FTPServerPort")))

                            ' The tag is the scheme followed by host, remote folder and name.
                            ' Outer slashes are trimmed from host and folder, and the parts are
                            ' joined by single slashes, so host h/ and folder /img/ give
                            ' h/img/a.png after the scheme.
                            Dim fiPath As String = "ftp://"
                            fiPath &= ftpHost.Trim("/"c)
                            If Not String.IsNullOrEmpty(ftpRemoteDir) Then
                                fiPath &= "/" & ftpRemoteDir.Trim("/"c)
                            End If
                            fiPath &= "/" & strFile
                            lvi.Tag = fiPath

                            ' The item is added to lvExpl directly, not through uiHelper, so ListFtp must
                            ' run on the GUI thread, and activeFilter is not applied to FTP items.
                            lvExpl.Items.Add(lvi)
                        Catch
                        End Try
                    Next
                    ' An empty result is reported in a warning box, including when every row
                    ' failed.
                    If lvExpl.Items.Count = 0 Then
                        MessageBox.Show("No images found on FTP.", "Imagebridge", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    End If

                Catch ex As Threading.ThreadAbortException
                Catch ex As Exception
                    uiHelper.LVEndUpdate()
                    MessageBox.Show("Could not search for images on FTP: " + ex.Message, "Imagebridge", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                End Try
                ' Each listing opens its own connection through GetFtp, and it is closed here once
                ' the listing has been read.
                ftpCon.Close()
            Catch ex As Exception
            End Try
        End If

        ' End the updating process
        uiHelper.LVEndUpdate()

        Me.ListViewUpdateThread = Nothing
        uiHelper.SetCursor(Cursors.Default)

        ' Update progress bar.
        frmRoot.UpdateProgressBar(100, 100)
    End Sub

    ''' <summary>
    ''' Opens a new FTP connection from the saved settings and enters the remote folder. The port is
    ''' used only when its setting reads as a non-zero number; otherwise 0 is passed. On any
    ''' failure, a warning shows the message, lastFtp is cleared and Nothing is returned. If the
    ''' folder can't be entered, the opened session is closed first.
    ''' </summary>
    Public Shared Function GetFtp() As FTPClient.FTPConnection
        Dim ftpHost As String = frmOptions.GetValue("FTPUrl").Trim()
        Dim ftpUsername As String = frmOptions.GetValue("FTPUsername").Trim()
        Dim ftpPassword As String = frmOptions.GetValue("FTPPassword").Trim()
        Dim ftpRemoteDir As String = frmOptions.GetValue("FTPRemoteDir").Trim()

        Dim ftpPassive As Boolean = frmOptions.GetValue("FTPPassive") = "1"
        Dim ftpTimeout As Integer = 0
        Dim ftpServerPort As Integer = 0
        If Val(frmOptions.GetValue("FTPTimeout")) <> 0 Then ftpTimeout = CInt(Val(frmOptions.GetValue("FTPTimeout")))
        If Val(frmOptions.GetValue("FTPServerPort")) <> 0 Then ftpServerPort = CInt(Val(frmOptions.GetValue("FTPServerPort")))

        lastHash = (ftpHost & ftpUsername & ftpPassword & ftpRemoteDir & CStr(ftpPassive) & _
            CStr(ftpTimeout) & CStr(ftpServerPort)).GetHashCode()

        Dim ftpCon As New FTPClient.FTPConnection()
        Try
            ' Passive mode is chosen when the FTPPassive setting is "1", and active mode
            ' otherwise.
            ftpCon.Open(ftpHost, ftpServerPort, ftpUsername, ftpPassword, CType(IIf(ftpPassive, FTPClient.FTPMode.Passive, FTPClient.FTPMode.Active), FTPClient.FTPMode))
            Try
                ftpCon.SetCurrentDirectory(ftpRemoteDir)
            Catch
                ' A folder that can't be opened ends the session it was asked on.
                ftpCon.Close()
                Throw
            End Try
            lastFtp = ftpCon
            Return ftpCon
        Catch ex As Exception
            MessageBox.Show(ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            GoTo theEnd
        End Try

theEnd:
        lastFtp = Nothing
        Return Nothing
    End Function

    ''' <summary>
    ''' Used by Next and Previous. newSearch is False, so the empty keyword and Google engine given
    ''' here are ignored, and the stored keyword, engine and startFrom are used.
    ''' </summary>
    Public Sub UpdateListViewFromWeb()
        UpdateListViewFromWeb("", SearchEngineType.Google, False)
    End Sub

    Public Sub UpdateListViewFromWeb(ByVal keywords As String, ByVal searchType As SearchEngineType)
        UpdateListViewFromWeb(keywords, searchType, False)
    End Sub

    ''' <summary>
    ''' Switches the control to web mode and starts a search thread, aborting any scan or search
    ''' still running (a suspended one is resumed first). The sorter is removed so results stay in
    ''' the order received. A new search resets the cache, start position, last page and
    ''' more-results flag, hides Previous and Next, and shows the navigation panel.
    ''' </summary>
    Public Sub UpdateListViewFromWeb(ByVal keywords As String, ByVal searchType As SearchEngineType, ByVal newSearch As Boolean)
        _isWeb = True

        ' Clear any previous sorting
        lvExpl.ListViewItemSorter = Nothing

        ' Update files/directories
        If ListViewUpdateThread IsNot Nothing Then
            If ListViewUpdateThread.ThreadState = Threading.ThreadState.Suspended Then
                ListViewUpdateThread.Resume()
            End If
            ListViewUpdateThread.Abort()
            ListViewUpdateThread = Nothing
        End If

        If newSearch Then
            lvExpl.LabelEdit = False
            btnPrevious.Visible = False
            btnNext.Visible = False
            pnlWebNav.Visible = True

            cachedata.Clear()
            startFrom = 0 ' set new start pos to 0

            keyword = keywords
            type = searchType
            moreimages = True
            lastCachedPage = 0
        End If

        ListViewUpdateThread = New Threading.Thread(New Threading.ThreadStart(AddressOf UpdateListViewFromWebThread))
        ListViewUpdateThread.Priority = ThreadPriority.BelowNormal
        ListViewUpdateThread.Start()
    End Sub

    ''' <summary>
    ''' Search thread. It fills images with at most one page of "thumbnail:full" entries starting at
    ''' startFrom, using the engine in type, then starts a thumbnail thread for each entry and
    ''' updates the buttons and result label. Google pages come straight from each request. Flickr
    ''' and MSN keep every result fetched so far in cachedata and cut pages from it, fetching more
    ''' only when the cache can't fill the page and moreimages is True.
    ''' </summary>
    Public Sub UpdateListViewFromWebThread()
        Try
            uiHelper.SetCursor(Cursors.AppStarting)
            ' A keyword of Nothing stops here with the list unchanged; the Finally still ends the
            ' update and restores the cursor.
            If keyword Is Nothing Then
                Exit Sub
            End If
            uiHelper.LVItemsClear()
            Application.DoEvents()

            ' Start the updating process
            uiHelper.LVBeginUpdate()
            uiHelper.CLSetText(lblResults, "Searching...")
            ' Update progress bar.
            frmRoot.UpdateProgressBar(0, 100)

            'Retrieve
            Dim images As New List(Of String)()
            Dim str As String = ""
            Dim index As Integer = 0
            Dim noMoreImages As Boolean = False


            'Switch Search Engine
            Select Case type
                Case SearchEngineType.Google
                    'Parse JSON

                    Dim retryCount As Integer = 0
                RetryRequest:
                    Try
                        Try

                            ' GOOGLE_IMAGE_SEARCH_URL can replace the request format. {0} receives
                            ' the keyword and {1} startFrom.
                            Dim url As String = If(Environment.GetEnvironmentVariable("GOOGLE_IMAGE_SEARCH_URL"), "https://www.googleapis.com/customsearch/v1element?cx=YOUR_SEARCH_ENGINE_ID&key=YOUR_API_KEY&hl=en&searchtype=image&q={0}&start={1}&num=20")
                            Dim c As New WebClient()
                            'Use tbUrl to get the image found by google to display, and use url to get the parent page where the image came from
                            Dim data As String = c.DownloadString(String.Format(url, keyword, startFrom))
                            Dim json = JsonConvert.DeserializeObject(Of GoogleImages)(data)

                            For Each result As GoogleImageResult In json.results
                                ' At most imagesPage results are kept from one response.
                                If images.Count = imagesPage Then
                                    Exit For
                                End If
                                Dim val As String = result.url
                                Try
                                    val = result.tbUrl
                                Catch
                                End Try
                                ' Entries are stored as "thumbnailUrl:fullUrl" and split again by
                                ' BRSHelper.ExtractThumbnailUrl and ExtractUrl together with the search type. When tbUrl
                                ' cannot be read, the full url is used for both parts.
                                val = val & ":" & result.url
                                images.Add(val)
                            Next

                        Catch ex As Exception
                            ' A failed request or parse is retried up to 3 times, after waits of
                            ' 1500, 3000 and 4500 milliseconds. After that, the entries gathered
                            ' so far are used.
                            If retryCount < 3 Then
                                retryCount = retryCount + 1
                                System.Threading.Thread.Sleep(retryCount * 1500)
                                GoTo RetryRequest
                            End If
                        End Try
                    Catch ex As Exception
                    End Try
                Case SearchEngineType.Flickr
                    str = ""
                    ' The cache serves the page when it holds at least imagesPage + 1 entries from
                    ' startFrom on, or when no more results exist. Example: with imagesPage 20,
                    ' startFrom 20 and 45 cached, 41 <= 45, and since 20 + 20 < 45 entries 20 to
                    ' 39 are taken. With startFrom 40, the next page is fetched instead.
                    If startFrom + 1 + imagesPage <= cachedata.Count Or Not moreimages Then
                        If imagesPage + startFrom < cachedata.Count Then
                            images.AddRange(cachedata.GetRange(startFrom, imagesPage))
                        Else
                            ' A short last page ends the paging, so Next stays hidden.
                            images.AddRange(cachedata.GetRange(startFrom, cachedata.Count - startFrom))
                            noMoreImages = True
                        End If
                    Else
                        ' Flickr pages are fetched in order, one beyond the last cached page, and
                        ' every image link found on it is appended to the cache.
                        Dim page As Integer = lastCachedPage + 1
                        Dim url As String = String.Format(urlFlickr, keyword, page)
                        'make a request and get the content
                        Dim request As WebRequest = WebRequest.Create(url)
                        Dim response As WebResponse = request.GetResponse()
                        Dim reader As StreamReader = New StreamReader(response.GetResponseStream())
                        str = reader.ReadToEnd()
                        reader.Close()
                        response.Close()

                        'filter the html
                        ' START OF THE SERVER OUTPUT
                        Dim ResultBegin As System.Text.RegularExpressions.Regex = New System.Text.RegularExpressions.Regex(FlickrStartItem)
                        Dim imageItem As System.Text.RegularExpressions.Regex = New System.Text.RegularExpressions.Regex(FlickrImageItem)
                        ' END OF SERVER OUTPUT
                        Dim ResultEnd As System.Text.RegularExpressions.Regex = New System.Text.RegularExpressions.Regex(FlickrEndItem)
                        Dim link As String = ""

                        ' Links are taken only between the results start marker and the first end
                        ' marker after it. A page without both markers adds nothing.
                        If ResultBegin.Match(str).Success And ResultEnd.Match(str).Success Then
                            ' START OF THE SERVER OUTPUT
                            Dim intPosBegin As Integer = ResultBegin.Match(str).Index
                            ' END OF SERVER OUTPUT
                            Dim intPosEnd As Integer = ResultEnd.Match(str, intPosBegin).Index
                            Dim counter As Integer = 0

                            For Each mItem As Match In imageItem.Matches(str, intPosBegin)
                                If (mItem.Index < intPosEnd) Then

                                    link = Uri.UnescapeDataString(mItem.Groups(1).Value)
                                    counter = counter + 1

                                    cachedata.Add(link)
                                End If
                            Next

                            lastCachedPage = page

                            If (cachedata.Count > startFrom + imagesPage) Then
                                images.AddRange(cachedata.GetRange(startFrom, imagesPage))
                            Else
                                Try
                                    images.AddRange(cachedata.GetRange(startFrom, cachedata.Count - startFrom))
                                Catch
                                    noMoreImages = True
                                End Try
                            End If

                            ' The number captured by the end marker is compared, as text, with the
                            ' cache size. When they match, all results are cached and moreimages
                            ' turns False.
                            If cachedata.Count.ToString = ResultEnd.Match(str, intPosBegin).Groups(1).Value Then
                                moreimages = False
                                ' All results fit up to this page: it is the last (Next would ask past them).
                                noMoreImages = cachedata.Count <= startFrom + imagesPage
                            End If
                        End If
                    End If
                Case SearchEngineType.MSN
                    str = ""

                    ' Same cache test as the Flickr branch.
                    If startFrom + 1 + imagesPage <= cachedata.Count Or Not moreimages Then
                        If imagesPage + startFrom < cachedata.Count Then
                            images.AddRange(cachedata.GetRange(startFrom, imagesPage))
                        Else
                            images.AddRange(cachedata.GetRange(startFrom, cachedata.Count - startFrom))
                            noMoreImages = True
                        End If
                    Else
                        ' A search at the first position starts the MSN cache afresh.
                        If startFrom = 0 Then
                            cachedata.Clear()
                        End If

                        Dim oldcount As Integer = cachedata.Count

                        ' Each request asks for the 45 results that follow the cached ones. Example:
                        ' with 45 cached, first = 46.
                        Dim url As String = String.Format(urlMSN, keyword, oldcount + 1, 45)
                        'make a request and get the content
                        str = ""
                        Dim retryCount As Integer = 0
                NewTry:
                        Try
                            Dim request As WebRequest = WebRequest.Create(url)
                            Dim response As WebResponse = request.GetResponse()
                            Dim reader As StreamReader = New StreamReader(response.GetResponseStream())
                            str = reader.ReadToEnd()
                            reader.Close()
                            response.Close()
                        Catch ex As Exception
                            If retryCount < 3 Then
                                System.Threading.Thread.Sleep(1500)
                                retryCount = retryCount + 1
                                GoTo NewTry
                            End If
                        End Try

                        'Note: Changed img: to imgurl: for new bing search
                        MSNLinkItem = """{.*turl:""(.*)"".*imgurl:""(.*)"",.*}"""

                        Dim imagelink As System.Text.RegularExpressions.Regex = New System.Text.RegularExpressions.Regex(MSNLinkItem)

                        Dim link As String = ""
                        Dim i As Integer = 0
                        ' The response is cut into blocks running from "{ms:" to the next closing
                        ' brace. In each block, after &quot; is turned into quotes, the turl and
                        ' imgurl values are read; they are stored as one entry only when both are
                        ' non-empty. The text is cut after each block, and the loop ends when no
                        ' further block or closing brace is found.
                        While True
                            '{ms:
                            Dim startPos As Integer = str.IndexOf("{ms:")
                            If startPos < 0 Then
                                Exit While
                            End If

                            Dim endPos As Integer = str.IndexOf("}", startPos)
                            If endPos < 0 Then
                                Exit While
                            End If
                            endPos += 1

                            Dim item As String = str.Substring(startPos, endPos - startPos)
                            item = item.Replace("&quot;", Chr(34))
                            Dim turl As String = ""
                            Dim imgurl As String = ""

                            Dim tstart As Integer = item.IndexOf("turl:" + Chr(34))
                            ' A missing key leaves tstart at -1, and the tests below then skip the
                            ' block.
                            If tstart > 0 Then
                                tstart += "turl:".Length + 1
                            End If

                            Dim tend As Integer = item.IndexOf("""", tstart + 1)
                            If tstart > 0 AndAlso tend > tstart Then
                                turl = item.Substring(tstart, tend - tstart)

                                tstart = item.IndexOf("imgurl:" + Chr(34))
                                If tstart > 0 Then
                                    tstart += "imgurl:".Length + 1
                                End If

                                tend = item.IndexOf("""", tstart + 1)
                                If tstart > 0 AndAlso tend > tstart Then
                                    imgurl = item.Substring(tstart, tend - tstart)

                                    If Not String.IsNullOrEmpty(turl) AndAlso Not String.IsNullOrEmpty(imgurl) Then
                                        ' The stored entry has the same "thumbnail:full" shape as
                                        ' the other engines, with "&amp;" turned back into "&" in
                                        ' the thumbnail URL.
                                        link = Uri.UnescapeDataString(turl).Replace("&amp;", "&") + ":" + Uri.UnescapeDataString(imgurl)
                                        i += 1

                                        cachedata.Add(link)
                                    Else
                                        Console.WriteLine()
                                    End If
                                End If
                            End If

                            If endPos <= 0 Then
                                Exit While
                            End If

                            str = str.Substring(endPos)
                        End While

                        ' For MSN, lastCachedPage holds the cache size before this request, not a
                        ' page number.
                        lastCachedPage = oldcount

                        ' Example: with 45 cached and startFrom 20, 45 > 40, so entries 20 to 39
                        ' are taken. With startFrom 40, the remaining 5 are taken.
                        If (cachedata.Count > startFrom + imagesPage) Then
                            images.AddRange(cachedata.GetRange(startFrom, imagesPage))
                        Else
                            Try
                                images.AddRange(cachedata.GetRange(startFrom, cachedata.Count - startFrom))
                            Catch
                                noMoreImages = True
                            End Try
                        End If
                    End If
            End Select

            ' pics keeps this page's entries. Its count drives the progress bar, the labels and
            ' the Next button.
            pics = images
            Dim count As Integer = 0
            Dim total As Integer = pics.Count
            Dim per As Double = 0
            Dim lastpct As Byte = 0

            For Each strFile As String In images
                Try
                    count += 1
                    per = count / total
                    'Update Progress Bar
                    If CByte(per * 100) > lastpct Then
                        lastpct = CByte(per * 100)
                        frmRoot.UpdateProgressBar(lastpct, 100)
                    End If

                    'Update Label
                    If lblResults.Width > 170 Then
                        ' The label uses a shorter text when it is 170 pixels wide or narrower.
                        uiHelper.CLSetText(lblResults, String.Format("Loading image {0} of {1}...", count, total))
                    Else
                        uiHelper.CLSetText(lblResults, String.Format("{0} of {1}...", count, total))
                    End If

                    'create an usable listviewitem
                    Dim lvi As New ListViewItem()

                    ' Each entry gets an item with no text. The thumbnail thread adds the item
                    ' once an icon exists. Its tag becomes the full image URL, which the zoom view
                    ' and MarkRow use.
                    StartGetThumbnailWebThread(lvi, BRSHelper.ExtractThumbnailUrl(strFile, type))

                    lvi.Tag = BRSHelper.ExtractUrl(strFile, type)
                Catch
                End Try
            Next

            ' Previous shows after the first page. Next shows while the page had entries and the
            ' engine has not reported the end. The Google branch never sets noMoreImages, so Next
            ' stays offered while Google pages return results.
            uiHelper.CLSetVisible(btnPrevious, (startFrom > 0))
            uiHelper.CLSetVisible(btnNext, Not noMoreImages AndAlso pics.Count > 0)

            If pics.Count = 0 Then
                uiHelper.CLSetText(lblResults, "No results")
            Else
                ' Only Flickr and MSN fill cachedata, so only they show a total; Google results
                ' show a range alone.
                If cachedata.Count > 0 Then
                    If lblResults.Width > 170 Then
                        uiHelper.CLSetText(lblResults, String.Format("Showing results {0}-{1} of {2}", startFrom + 1, startFrom + pics.Count, cachedata.Count))
                    Else
                        uiHelper.CLSetText(lblResults, String.Format("{0}-{1} of {2}", startFrom + 1, startFrom + pics.Count, cachedata.Count))
                    End If
                Else
                    If lblResults.Width > 170 Then
                        uiHelper.CLSetText(lblResults, String.Format("Showing results {0}-{1}", startFrom + 1, startFrom + pics.Count, cachedata.Count))
                    Else
                        uiHelper.CLSetText(lblResults, String.Format("{0}-{1}", startFrom + 1, startFrom + pics.Count, cachedata.Count))
                    End If
                End If
            End If

        Catch ex As Threading.ThreadAbortException
        Catch ex As Exception
            ' End the updating process
            uiHelper.LVEndUpdate()

            uiHelper.CLSetText(lblResults, "Could not search")

            MessageBox.Show("Could not search for images: " + ex.Message, "Imagebridge", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Finally

            ' End the updating process
            uiHelper.LVEndUpdate()

            If Me.ListViewUpdateThread Is Threading.Thread.CurrentThread Then Me.ListViewUpdateThread = Nothing
            uiHelper.SetCursor(Cursors.Default)
        End Try

        ' Update progress bar.
        frmRoot.UpdateProgressBar(100, 100)

    End Sub

    ''' <summary>
    ''' Moves one page on and starts a search that is not new, with the stored keyword and engine.
    ''' Both buttons stay hidden until the search thread decides which to show again.
    ''' </summary>
    Private Sub btnNext_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnNext.Click
        startFrom += imagesPage 'next set
        If startFrom < 0 Then
            startFrom = 0
        End If
        btnNext.Visible = False
        btnPrevious.Visible = False
        UpdateListViewFromWeb()
    End Sub

    ''' <summary>
    ''' Moves one page back, never before the first result.
    ''' </summary>
    Private Sub btnPrevious_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnPrevious.Click
        startFrom += (-imagesPage) 'previous set
        If startFrom < 0 Then
            startFrom = 0
        End If
        btnNext.Visible = False
        btnPrevious.Visible = False
        UpdateListViewFromWeb()
    End Sub


#End Region

#Region " Code Shared with ImageZoom "

    ' Cache variables so we don't request all images at once
    Shared urlGoogle As String = "http://images.google.com/images?as_q={0}&output=images&start={1}"
    ''' <summary>
    ''' FLICKR_IMAGE_SEARCH_URL can replace this format. {0} is the keyword and {1} the page number.
    ''' </summary>
    Shared urlFlickr As String = If(Environment.GetEnvironmentVariable("FLICKR_IMAGE_SEARCH_URL"), "http://www.flickr.com/search/?q={0}&m=text&z=t&page={1}")
    ''' <summary>
    ''' MSN_IMAGE_SEARCH_URL can replace this format. {0} is the keyword, {1} the 1-based first
    ''' result and {2} the count, which is sent as 45.
    ''' </summary>
    Shared urlMSN As String = If(Environment.GetEnvironmentVariable("MSN_IMAGE_SEARCH_URL"), "http://www.bing.com/images/async?q={0}&first={1}&count={2}") 'http://www.bing.com/images/async?q=test&first=f&count=45

    ' GOOGLE
    Private GoogleStartItem As String = "dyn.setResults(\(.+\));"
    Shared noMoreImagesGoogle As String = "<br>Next</a></table>"
    Shared noMoreImagesGoogleAlt As String = "<br><span>Next</span></a></table>"

    ' FLICKR
    Private FlickrStartItem As String = "<div class=""ResultsThumbs"" id=""ResultsThumbsDiv"">"
    ''' <summary>
    ''' Group 1 captures the image link taken for each Flickr result.
    ''' </summary>
    Shared FlickrImageItem As String = "<img src=""(.+)"" width=.+/>"
    ''' <summary>
    ''' Marks the end of the Flickr results. Group 1 captures the total count that is compared with
    ''' the cache size.
    ''' </summary>
    Shared FlickrEndItem As String = "<div class=""Results"">\((\d{1,10})"

    ' MSN
    Shared MSNStartItem As String = "<div class=""image_result"">"
    Shared MSNLinkItem As String = "<a.+?href="".+?furl=(.+?)""\s+style.+?\s+onmouse.+?><img.+?src=""(.+?)"".+?onload.+?\s*</a>"
    Shared MSNEndItem As String = "</ul>"

    ' GLOBAL
    Private cachedata As New List(Of String)()
    ''' <summary>
    ''' Entries on the current page. cachedata, above, holds every Flickr or MSN entry fetched for
    ''' the current search.
    ''' </summary>
    Private pics As New List(Of String)()
    ''' <summary>
    ''' Results per page: the step for Next and Previous and the most entries taken by one search.
    ''' </summary>
    Dim imagesPage As Integer = 20

    ''' <summary>
    ''' Set False only by the Flickr branch, once all results are cached; after that, pages come
    ''' from cachedata alone.
    ''' </summary>
    Private moreimages As Boolean = True
    ''' <summary>
    ''' Zero-based index of the first result on the current page. A new search resets it; Next and
    ''' Previous move it.
    ''' </summary>
    Private startFrom As Integer = 0
    ''' <summary>
    ''' Engine of the current search, stored by a new search and reused by paging and by Refresh.
    ''' </summary>
    Private type As SearchEngineType = SearchEngineType.Google
    ''' <summary>
    ''' Keyword of the current search. An empty keyword makes Refresh rescan the folder instead of
    ''' searching.
    ''' </summary>
    Private keyword As String = ""
    ''' <summary>
    ''' For Flickr, the last page number fetched; for MSN, the cache size before the last request.
    ''' </summary>
    Private lastCachedPage As Integer = 0
    ''' <summary>
    ''' Set by the first web search. lvExpl_SelectedIndexChanged reads it to send selections to the
    ''' zoom view as web images.
    ''' </summary>
    Private _isWeb As Boolean = False

#End Region

End Class
