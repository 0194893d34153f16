' Builds the 72-pixel tiles kept in a shared ImageList and finds each one again through a key: the
' upper-cased path, with "_USED" appended for the variant framed in tomato. AddFileIcon picks a
' source in turn (a web download, the first page of a PDF through an external converter, a web
' service thumbnail, the thumbnail cache in Cache, then the file on disk), scales it into the tile
' and passes it to ILAddImage. ILAddImage appends the tile on the UI thread and records its
' position through AddFilePath. Text tiles for missing, empty, loading and drop targets go through
' AddIconWithString under fixed keys. Setup must run before any method that touches the ImageList.
Imports System
Imports System.IO
Imports System.ComponentModel
Imports System.Drawing
Imports System.Drawing.Imaging
Imports System.Diagnostics
Imports System.Drawing.Drawing2D
Imports System.Windows.Forms

Public Class IconListManager
    Public Sub New()
        MyBase.New()
    End Sub

    ''' <summary>
    ''' Maps each key to its position in _imageList. The Add and Get methods check it first, so a
    ''' key is drawn only once until RemoveFileIcon or ClearLists drops it.
    ''' </summary>
    Private Shared _imageIndexByKey As New Hashtable()
    Private Shared _thumbDBsList As New Hashtable()

    ' Tiene traccia delle dimensioni originali dell'immagine per Thumb Cache
    Private Shared _originalDimensionsList As New Hashtable()

    'Tiene traccia della risoluzione originale dell'immagine (Dots per inch)
    Private Shared _originalDPIList As New Hashtable()

    Private Shared _imageList As ImageList

    ''' <summary>
    ''' Three-pixel frame drawn around tiles requested with isUsed.
    ''' </summary>
    Private Shared tomatoPen As New Pen(Color.Tomato, 3)

    ''' <summary>
    ''' Must be called first, because the Add and Get methods index _imageList directly.
    ''' </summary>
    Public Shared Sub Setup(imageList As ImageList, iconSize As IconReader.IconSize)
        _imageList = imageList
        _iconSize = iconSize
    End Sub

    Private Shared _iconSize As IconReader.IconSize

    ' Nuova versione meno incline agli errori. Le prime versioni permettevano
    ' a volte che la stessa immagine già gestita venisse aggiunta di nuovo all'imageList
    Private Shared _working As Boolean = False
    ''' <summary>
    ''' Busy flags for ILAddImage and AddFilePath. A caller that finds one set waits about 600 ms at
    ''' most and then goes ahead anyway.
    ''' </summary>
    Private Shared _workingAdd As Boolean = False

    ''' <summary>
    ''' Records the position for a key. While the key is taken, a dot is appended, so a second
    ''' "C:\A.JPG" is stored as "C:\A.JPG." and lookups by the plain key keep returning the first
    ''' position.
    ''' </summary>
    Private Shared Sub AddFilePath(FilePath As String, imageListPosition As Integer)
        Dim timeout As Integer = 0
        ' Waits in 100 ms steps and pumps messages with DoEvents. After the sixth step timeout is
        ' 600, which is over 500, so the wait ends.
        While _workingAdd
            Threading.Thread.Sleep(100)
            Application.DoEvents()
            timeout += 100
            If timeout > 500 Then
                Exit While
            End If
        End While

        _workingAdd = True
        ' Anti duplicati
        While _imageIndexByKey.ContainsKey(FilePath)
            FilePath += "."
        End While

        _imageIndexByKey.Add(FilePath, imageListPosition)
        _workingAdd = False
    End Sub

    Delegate Function AddIconWithStringDelegate(key As String, str As String) As Integer
    ''' <summary>
    ''' Renders str centred in gray. The default is a 72x72 tile with the Window background and a
    ''' light-gray border; with useTransparentBg it is a 300x72 strip filled with the Control colour
    ''' and no border.
    ''' </summary>
    Public Shared Function GetImageWithString(str As String, Optional useTransparentBg As Boolean = False) As Image
        ' Crea immagine
        Dim width As Integer = 72
        Dim height As Integer = 72
        If useTransparentBg Then
            width = 300
        End If

        Dim bmpDropHere As New Bitmap(width, height, PixelFormat.Format32bppArgb)
        Dim g As Graphics = Graphics.FromImage(bmpDropHere)
        If useTransparentBg Then
            g.FillRectangle(SystemBrushes.Control, 0, 0, bmpDropHere.Width, bmpDropHere.Height)
        Else
            g.FillRectangle(SystemBrushes.Window, 0, 0, bmpDropHere.Width, bmpDropHere.Height)
            g.DrawRectangle(Pens.LightGray, 0, 0, bmpDropHere.Width - 1, bmpDropHere.Height - 1)
        End If
        ' The font, format and Graphics are disposed after drawing, so only the bitmap leaves this
        ' method.
        Dim fnt As New Font("MS Sans Serif", 8.5F)
        Dim sf As New StringFormat(StringFormat.GenericTypographic)
        sf.Alignment = StringAlignment.Center
        sf.LineAlignment = StringAlignment.Center
        g.DrawString(str, fnt, Brushes.Gray, New RectangleF(0, 0, bmpDropHere.Width, bmpDropHere.Height), sf)
        fnt.Dispose()
        sf.Dispose()
        g.Dispose()

        Return bmpDropHere
    End Function

    Public Shared Function AddMissingFileIcon() As Integer
        Return AddIconWithString("MISSINGFILE", "Cannot find image")
    End Function
    Public Shared Function GetMissingFileIcon() As Image
        Dim imageListPosition As Integer = AddMissingFileIcon()
        If imageListPosition < 0 Then
            Return Nothing
        End If
        Return _imageList.Images(imageListPosition)
    End Function

    ''' <summary>
    ''' Marshals onto the thread that owns frmRoot.Instance when needed, since the ImageList is
    ''' changed here. A key already seen returns its stored position, so each text tile is rendered
    ''' once.
    ''' </summary>
    Public Shared Function AddIconWithString(key As String, str As String) As Integer
        If frmRoot.Instance.InvokeRequired Then
            Return CInt(frmRoot.Instance.Invoke(New AddIconWithStringDelegate(AddressOf AddIconWithString), key, str))
        End If
        If _imageIndexByKey.ContainsKey(key) Then
            Return CInt(_imageIndexByKey(key))
        End If

        ' The position is read before Add, so it equals the index the new image gets at the end of
        ' the list.
        Dim imageListPosition As Integer = _imageList.Images.Count
        _imageList.Images.Add(GetImageWithString(str))

        AddFilePath(key, imageListPosition)
        Return imageListPosition
    End Function

    Public Shared Function GetDropHereImage() As Image
        Dim imageListPosition As Integer = AddIconWithString("DROPHERE", "Drop image")
        If imageListPosition < 0 Then
            Return Nothing
        End If
        Return _imageList.Images(imageListPosition)
    End Function

    Public Shared Function GetNoImage() As Image
        Dim imageListPosition As Integer = AddIconWithString("NOIMAGE", "Empty")
        If imageListPosition < 0 Then
            Return Nothing
        End If
        Return _imageList.Images(imageListPosition)
    End Function

    Public Shared Function GetLoadingImage() As Image
        Dim imageListPosition As Integer = AddIconWithString("LOADING...", "Loading...")
        If imageListPosition < 0 Then
            Return Nothing
        End If
        Return _imageList.Images(imageListPosition)
    End Function

    ' Ritorna le dimensioni originali tenute in Cache per un file
    Public Shared Function GetOriginalImageDimensions(filePath As String) As Size
        ' Looks up by the upper-cased path, which matches the keys AddFileIcon writes for tiles
        ' without the _USED suffix. An empty path or an unknown key gives Size.Empty.
        Dim searchStr As String = filePath.ToUpper()
        If searchStr.Length > 0 AndAlso _originalDimensionsList.ContainsKey(searchStr) Then
            Dim originalDimensions As Object = _originalDimensionsList(searchStr)
            Return If(originalDimensions Is Nothing, Size.Empty, DirectCast(originalDimensions, Size))
        End If
        Return Size.Empty

    End Function

    ' Ritorna la Risoluzione originale orizzontale e verticale (dots per inch)
    Public Shared Function GetOriginalImageDPI(filePath As String) As SizeF
        ' Same lookup as GetOriginalImageDimensions; a miss gives SizeF.Empty.
        Dim searchStr As String = filePath.ToUpper()
        If searchStr.Length > 0 AndAlso _originalDPIList.ContainsKey(searchStr) Then
            Dim originalDPI As Object = _originalDPIList(searchStr)
            Return If(originalDPI Is Nothing, SizeF.Empty, DirectCast(originalDPI, SizeF))
        End If
        Return SizeF.Empty

    End Function

    ' ATTENZIONE: questo metodo viene richiamto in un thread esterno
    ' Serve per caricare le dimensioni originali dell'immagine
    Shared Function AddFileIcon(filePath As String, Optional isUsed As Boolean = False, Optional ByRef originalImage As Image = Nothing, Optional isFromWebService As Boolean = False, Optional ByVal fnWebService As String = Nothing, Optional ByVal productIdWebService As String = Nothing) As Integer
        ' Kept open until the tile is drawn, because an image from Image.FromStream needs its
        ' stream for as long as it is used; it is disposed near the end.
        Dim msThumb As MemoryStream = Nothing
' Restart point after a failed web service call; the path is then handled as a plain file or URL.
ReCheck:
        Dim key As String = filePath.ToUpper()
        If key.Length = 0 Then
            Return -1
        End If
        Dim requiresWriteCache As Boolean = False
        ' The suffix test runs on the upper-cased key, so ".pdf" matches too. PDF handling is
        ' skipped on the web service route.
        Dim isPdf As Boolean = key.EndsWith(".PDF") AndAlso Not isFromWebService
        If isUsed Then
            key = key & "_USED"
        End If

        If _imageIndexByKey.ContainsKey(key) Then
            Return CInt(_imageIndexByKey(key))
        End If

        Dim dbMustBeRewritten As Boolean = False
        ' Any key starting with HTTP, HTTPS included, is downloaded in full before it is decoded.
        Dim isWebPath As Boolean = key.StartsWith("HTTP") AndAlso Not isFromWebService
        Dim deleteFilePath As Boolean = False
        Dim convertedPdfFolder As String = Nothing
        Dim imgOriginal As Image = Nothing
        Dim bmpIcon As Bitmap = Nothing
        Dim originalDimens As New Size
        Dim originalDpi As New SizeF
        If isWebPath Then
            Try
                ' A PDF is written to a temporary file, flagged for deletion, so the converter can
                ' read it; any other download is decoded straight from memory. Errors are
                ' swallowed and leave imgOriginal as Nothing.
                Dim msOriginal As MemoryStream = New MemoryStream(New System.Net.WebClient().DownloadData(filePath))
                If isPdf Then
                    filePath = ShipBridge.ExtensibilityCSharp.FileUtils.GenerateTempFileName()
                    deleteFilePath = True
                    IO.File.WriteAllBytes(filePath, msOriginal.ToArray())
                    msOriginal.Close()
                    msOriginal.Dispose()
                Else
                    imgOriginal = Image.FromStream(msOriginal)
                End If
            Catch
            End Try
        End If

        'Se è un documento, converto la prima pagina in Immagine
        If isPdf Then
            Try
                Dim originalFolder As String
                ' Picks new temporary folder names until one is unused, so the converter writes
                ' into an empty folder and the first jpg found there is its output.
                Do
                    originalFolder = IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetFileNameWithoutExtension(ShipBridge.ExtensibilityCSharp.FileUtils.GenerateTempFileName()))
                Loop While IO.Directory.Exists(originalFolder)
                IO.Directory.CreateDirectory(originalFolder)

                ' Runs pdftoimage.exe on filePath, asking for page 1 as a jpg in originalFolder.
                Dim p As New ProcessStartInfo("pdftoimage.exe", String.Format("-i ""{0}"" 1 -o ""{1}"" -t jpg -q 100", filePath, originalFolder))
                Dim ps As Process = Process.Start(p)
                ' Blocks until the converter exits; the process is killed if the wait throws.
                Try
                    ps.WaitForExit()
                Catch
                    ps.Kill()
                End Try

                ' When output exists, the downloaded temporary PDF is deleted at once and filePath
                ' switches to the first jpg. The folder is remembered so it can be removed after
                ' loading. With no output, filePath stays the PDF.
                Dim jpgs As String() = IO.Directory.GetFiles(originalFolder, "*.jpg")
                If jpgs.Length > 0 Then
                    If deleteFilePath Then
                        Try
                            IO.File.Delete(filePath)
                        Catch
                        End Try
                        deleteFilePath = False
                    End If
                    filePath = jpgs(0)
                    convertedPdfFolder = originalFolder
                End If
            Catch
            End Try
        Else
            Try
                If isFromWebService Then
                    Using ws As SCOrdersWebService.SCService = ImageBridge.BRSHelper.GetWebService()
                        Dim originalImageSize As New SCOrdersWebService.ImageSizeInfo
                        ' Asks the service for a 72-pixel thumbnail. The service also fills
                        ' originalImageSize, so the original dimensions and DPI come from it
                        ' rather than from the small thumbnail.
                        Dim thumb As Byte() = ws.GetThumbnail(72, fnWebService, productIdWebService, originalImageSize)
                        If thumb IsNot Nothing Then
                            msThumb = New MemoryStream(thumb, False)
                            msThumb.Position = 0
                            imgOriginal = Image.FromStream(msThumb)
                            originalDimens = New Size(originalImageSize.Width, originalImageSize.Height)
                            originalDpi = New SizeF(originalImageSize.DpiX, originalImageSize.DpiY)
                        End If
                    End Using
                End If
            Catch ex As Exception
                ' A failed service call retries once from ReCheck with isFromWebService off. The
                ' flag stays off, so a second failure cannot loop; the key and the PDF test are
                ' worked out again.
                If isFromWebService Then
                    isFromWebService = False
                    GoTo ReCheck
                End If
            End Try
        End If

        Try
            If imgOriginal Is Nothing Then
                ' Cache.Read looks in brsthumbs.db, next to the file, for an entry with the same
                ' upper-cased name, write time and length. When it finds one it fills
                ' originalDimens and originalDpi from it; for a file that does not exist it
                ' returns Nothing.
                imgOriginal = Cache.Read(filePath, originalDimens, originalDpi)
            End If
        Catch
        End Try

        Try
            'Se non c'è nella Cache, allora lo carico da disco
            'Il disco potrebbe essere Offline, causando un'eccezione
            If imgOriginal Is Nothing AndAlso File.Exists(filePath) Then
                ' A tile made from the file on disk is worth storing in the cache.
                imgOriginal = ImageFileLoader.Load(filePath)
                requiresWriteCache = True
            End If
        Catch
        End Try

        ' Both branches remove temporary files. The image is already in memory by then, because
        ' ImageFileLoader.Load reads the whole file and copies the bitmap.
        If deleteFilePath Then
            ' È un documento che è stato convertito, non ha nessun senso
            ' metterlo in Cache.
            requiresWriteCache = False
            Try
                IO.File.Delete(filePath)
            Catch
            End Try
        ElseIf convertedPdfFolder IsNot Nothing Then
            ' È un documento che è stato convertito, non ha nessun senso
            ' metterlo in Cache.
            requiresWriteCache = False
            Try
                IO.Directory.Delete(convertedPdfFolder, True)
            Catch
            End Try
        End If

        ' When no source supplied the original size and DPI, they come from the loaded image
        ' itself; for a disk load that is the real picture, e.g. 4000x3000 at 300x300 dpi.
        If imgOriginal IsNot Nothing AndAlso originalDimens.IsEmpty AndAlso originalDpi.IsEmpty Then
            originalDimens = imgOriginal.Size
            originalDpi = New SizeF(imgOriginal.HorizontalResolution, imgOriginal.VerticalResolution)
        End If

        Try
            If bmpIcon Is Nothing AndAlso imgOriginal IsNot Nothing Then
                Try
                    ' The tile is always 72x72. The original is scaled so its longer side fits and
                    ' is centred, leaving Window-coloured bands.
                    bmpIcon = New Bitmap(72, 72, PixelFormat.Format24bppRgb)
                    ' CORREZIONE DELLA RISOLUZIONE DELLA THUMB IN DPI ORIGINALI
                    ' libgdiplus reads 0 for a file that names no DPI (where GDI+ reads 96) and refuses it.
                    If originalDpi.Width > 0 AndAlso originalDpi.Height > 0 Then bmpIcon.SetResolution(originalDpi.Width, originalDpi.Height)

                    Dim g As Graphics = Graphics.FromImage(bmpIcon)
                    g.InterpolationMode = InterpolationMode.High
                    g.FillRectangle(SystemBrushes.Window, 0, 0, bmpIcon.Width, bmpIcon.Height)
                    ' Example: 400x200 gives stretchFactor 2, so newWidth 72 and newHeight 36,
                    ' drawn at (0, 18). 200x400 gives 0.5, so 36x72 at (18, 0). A square takes the
                    ' else branch and fills 72x72.
                    Dim stretchFactor As Single = imgOriginal.Width / imgOriginal.Height
                    Dim newWidth As Integer
                    Dim newHeight As Integer
                    If imgOriginal.Width > imgOriginal.Height Then
                        newWidth = bmpIcon.Width
                        newHeight = CInt(newWidth / stretchFactor)
                    Else
                        newHeight = bmpIcon.Height
                        newWidth = CInt(newHeight * stretchFactor)
                    End If
                    ' CInt rounds halves to even, so a leftover of 37 pixels gives 18.5 and an
                    ' offset of 18.
                    g.DrawImage(imgOriginal, CInt((bmpIcon.Width - newWidth) / 2), CInt((bmpIcon.Height - newHeight) / 2), newWidth, newHeight)

                    ' Una volta ridimensionata può uscire dalla Cache
                    If requiresWriteCache Then
                        Try
                            ' Written before the border is drawn, so the cached thumbnail has no
                            ' frame; write errors are ignored.
                            Cache.Write(filePath, bmpIcon, originalDimens, originalDpi)
                        Catch
                        End Try
                    End If

                    If isUsed Then
                        ' With a 3-pixel pen the rectangle runs from 1.5 to 70.5, which keeps the
                        ' whole stroke inside the tile.
                        g.DrawRectangle(tomatoPen, tomatoPen.Width / 2, tomatoPen.Width / 2, bmpIcon.Width - tomatoPen.Width, bmpIcon.Height - tomatoPen.Width)
                    Else
                        g.DrawRectangle(Pens.LightGray, 0, 0, bmpIcon.Width - 1, bmpIcon.Height - 1)
                    End If
                    g.Dispose()
                Catch
                Finally
                    ' The source image is disposed whether drawing succeeded or not; only bmpIcon
                    ' is kept.
                    If imgOriginal IsNot Nothing Then
                        imgOriginal.Dispose()
                        imgOriginal = Nothing
                    End If
                End Try
            End If
        Catch
        End Try

        If msThumb IsNot Nothing Then
            msThumb.Dispose()
            msThumb = Nothing
        End If

        ' A result of -1 tells callers such as GetFileIcon to show a placeholder tile.
        If bmpIcon Is Nothing Then
            Return -1
        End If

        ' Sizes are stored under the full key, any _USED suffix included, and only when known.
        If Not originalDimens.IsEmpty Then
            _originalDimensionsList(key) = originalDimens
        End If

        If Not originalDpi.IsEmpty Then
            _originalDPIList(key) = originalDpi
        End If
        Return ILAddImage(key, bmpIcon)
    End Function

    Public Shared Function GetFileIcon(filePath As String, useDropHereInstead As Boolean, Optional ByRef isMissing As Boolean = False, Optional ByRef originalImage As Image = Nothing, Optional isFromWebService As Boolean = False, Optional ByVal fnWebService As String = Nothing, Optional ByVal productIdWebService As String = Nothing) As Image
        ' isUsed is left at False, so this path always gets the tile without the tomato frame.
        Dim imageListPosition As Integer = AddFileIcon(filePath, , originalImage, isFromWebService, fnWebService, productIdWebService)
        isMissing = False
        If imageListPosition < 0 Then
            ' A failed load falls back to the drop-target tile or to the missing-file tile, and
            ' isMissing is set in the second case.
            If useDropHereInstead Then
                Return GetDropHereImage()
            Else
                isMissing = True
                Return GetMissingFileIcon()
            End If
        End If
        Return _imageList.Images(imageListPosition)
    End Function

    'Delegates
    Delegate Function ILAddImageDelegate(key As String, imgThumb As Bitmap) As Integer

    ' Aggiunge una nuova immagine nell'imageList e ritorna la posizione.
    Public Shared Function ILAddImage(key As String, imgThumb As Bitmap) As Integer
        ' ImageList changes go through frmRoot.Instance.Invoke so they run on the UI thread, and
        ' the position computed there is returned.
        If frmRoot.Instance.InvokeRequired Then
            Return CInt(frmRoot.Instance.Invoke(New ILAddImageDelegate(AddressOf ILAddImage), key, imgThumb))
        End If

        ' Anti Collision
        Dim timeout As Integer = 0
        ' Waits while another add is in progress, for up to six 100 ms steps, pumping messages
        ' meanwhile.
        While _working
            Threading.Thread.Sleep(100)
            Application.DoEvents()
            timeout += 100
            If timeout > 500 Then
                Exit While
            End If
        End While

        _working = True

        Dim imageListPosition As Integer = _imageList.Images.Count
        _imageList.Images.Add(imgThumb)

        AddFilePath(key, imageListPosition)
        _working = False
        Return imageListPosition
    End Function

    Public Shared Function GetFolderIcon() As Integer
        Return GetFolderIcon(IconReader.FolderType.Closed)
    End Function

    Public Shared Function GetFolderIcon(folderType As IconReader.FolderType) As Integer
        ' There is one key per folder type; for example Closed, value 1, uses "[Folder_1]". The
        ' small shell icon is always used.
        Dim key As String = "[Folder_" & CInt(folderType) & "]"
        If _imageIndexByKey.ContainsKey(key) Then
            Return CInt(_imageIndexByKey(key))
        End If

        Dim imageListPosition As Integer = _imageList.Images.Count
        ' IconReader.GetFolderIcon returns a cloned Icon and destroys the native handle, so the
        ' ImageList gets its own copy.
        _imageList.Images.Add(IconReader.GetFolderIcon(IconReader.IconSize.Small, folderType))

        AddFilePath(key, imageListPosition)
        Return imageListPosition
    End Function

    ''' <summary>
    ''' Forgets the tiles kept for a file whose content changed under the same path, so the next
    ''' AddFileIcon draws it anew.
    ''' </summary>
    Public Shared Sub RemoveFileIcon(filePath As String)
        ' Only the plain and _USED keys are removed. The ImageList entries stay, and the next
        ' AddFileIcon appends a fresh tile.
        _imageIndexByKey.Remove(filePath.ToUpper())
        _imageIndexByKey.Remove(filePath.ToUpper() & "_USED")
    End Sub

    ''' <summary>
    ''' The dimension and DPI tables are kept, so GetOriginalImageDimensions still answers for files
    ''' seen before.
    ''' </summary>
    Public Shared Sub ClearLists()
        _imageList.Images.Clear()
        _imageIndexByKey.Clear()
    End Sub

    Public Shared ReadOnly Property ImageList() As ImageList
        Get
            Return _imageList
        End Get
    End Property
End Class
