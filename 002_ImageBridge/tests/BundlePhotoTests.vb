''' <summary>
''' The bundle (group) photo of a kit's item images, on the web-service stand-in (kit GIFT-SET: MUG-100, CAP-100).
''' </summary>
<Collection("Settings")>
Public Class BundlePhotoTests
    Implements IDisposable

    ''' <summary>
    ''' Kept so Dispose can put it back: the main windows these tests create and dispose would
    ''' otherwise be left as frmRoot.Instance for later tests.
    ''' </summary>
    Private ReadOnly instanceBefore As frmRoot = frmRoot.Instance
    ''' <summary>
    ''' xUnit makes a new class instance for each test, so each test gets its own empty temp folder;
    ''' it becomes SourcePath, where saved group photos are written.
    ''' </summary>
    Private ReadOnly source As String = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), "imagebridge-bundle-" & Guid.NewGuid().ToString("N"))).FullName

    Public Sub New()
        StubServer.UseWebService()
        ' Each pair is a setting name and its value, written before any main window is made.
        For Each kv In {("FTPEnabled", "False"), ("LastSearch", ""), ("SourcePath", source)}
            frmOptions.SetValue(kv.Item1, kv.Item2)
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        frmRoot.Instance = instanceBefore
    End Sub

    ''' <summary>
    ''' Reads the form's private "widgets" field by reflection; each Widget carries its item's
    ''' ProductID, Image, CheckBox, Checked flag and Selection, its cell on the canvas.
    ''' </summary>
    Private Shared Function Widgets(frm As frmBundlePhoto) As List(Of Widget)
        Return GetType(frmBundlePhoto).GetField("widgets", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(frm)
    End Function

    <Fact>
    Public Sub KitPhotoOpensFromTheProductListWithItsItemsAndSavesToTheSourceFolder()
        ' The canvas size is stored as "width|height"; later the saved file must be 600 x 400 and
        ' the setting must read back unchanged.
        frmOptions.SetValue("BundlePhotoSize", "600|400")
        ' ShowRoot searches for GIFT-SET and selects the first hit, so the menu item acts on that
        ' kit.
        Using root = FrmRootTests.ShowRoot("GIFT-SET")
            root.miCreateBundlePhoto.PerformClick()
            Dim frm = Application.OpenForms.OfType(Of frmBundlePhoto).Single()
            Dim items = Widgets(frm)
            ' Sorted, so the check does not depend on the order of the widgets.
            Assert.Equal({"CAP-100", "MUG-100"}, items.Select(Function(w) w.ProductID).OrderBy(Function(id) id))
            Dim mug = items.Single(Function(w) w.ProductID = "MUG-100")
            Assert.Equal(Image.FromFile(Path.Combine(StubServer.Instance.DataDir, "product-images", "MUG-100", "mug-white-front.jpg")).Size, mug.Image.Size)
            ' The mug's cell is taken now, because Save disposes the form; it is used for the
            ' pixel check on the saved file.
            Dim cell = mug.Selection

            frm.rseQuality.Value = 30 ' the quality box moves the slider
            Assert.Equal(30, frm.trbQuality.Value)
            frm.cmbChangeFormat.SelectedItem = "PNG"
            frm.btnSave.PerformClick()
            Assert.True(frm.IsDisposed)
            ' The name is "Group photo - " plus the kit's SKU plus the extension of the chosen
            ' format.
            Dim saved = Path.Combine(source, "Group photo - GIFT-SET.png")
            Using photo As New Bitmap(saved)
                Assert.Equal(New Size(600, 400), photo.Size)
                ' The mug's picture (blue round a white disc) fills a good part of its cell.
                Dim coloured = Aggregate x In Enumerable.Range(0, cell.Width \ 4) From y In Enumerable.Range(0, cell.Height \ 4)
                               Where photo.GetPixel(cell.X + 4 * x, cell.Y + 4 * y).B > photo.GetPixel(cell.X + 4 * x, cell.Y + 4 * y).R + 50 Into Count()
                ' Every 4th pixel in each direction is sampled, giving about W*H/16 samples, so
                ' more than W*H/64 means over a quarter are clearly blue; a 200 x 200 cell gives
                ' 2500 samples and needs more than 625.
                Assert.True(coloured > cell.Width * cell.Height \ 64, coloured.ToString())
            End Using
            ' After saving, the main window's zoom label names the saved file.
            Assert.Equal(saved, root.lblImageZoomPath.Text)
            Assert.Equal("600|400", frmOptions.GetBundlePhotoSize())

            ' With no item checked there is nothing to save; a GIF saved from the Save tab, whose preview is
            ' the encoded (indexed) picture, is drawn anew.
            root.miCreateBundlePhoto.PerformClick()
            ' The first form was disposed by Save, so Single finds the new one.
            frm = Application.OpenForms.OfType(Of frmBundlePhoto).Single()
            Widgets(frm).ForEach(Sub(w) w.CheckBox.Checked = False)
            ' With every item unchecked, Save is disabled; the items are checked again before the
            ' GIF save.
            Assert.False(frm.btnSave.Enabled)
            Widgets(frm).ForEach(Sub(w) w.CheckBox.Checked = True)
            frm.ribbonSavingTab.IsSelected = True
            frm.cmbChangeFormat.SelectedItem = "GIF"
            ' CloseWhile must report 0, so no message box appears while the GIF is saved.
            Assert.Equal(0, MessageBoxes.CloseWhile(Sub() frm.btnSave.PerformClick()))
            Assert.True(File.Exists(Path.Combine(source, "Group photo - GIFT-SET.gif")))
        End Using
    End Sub

    <Fact>
    Public Sub AutoArrangePlacesEveryCheckedItemInsideTheCanvasWithoutOverlap()
        ' Five images, 40, 80, 120, 160 and 200 px wide and 30 px tall, each saved in the source
        ' folder with its path kept under its item ID.
        Dim images As New Dictionary(Of String, Image), names As New Dictionary(Of String, String)
        For i = 1 To 5
            Dim img As New Bitmap(40 * i, 30)
            names.Add("ITEM-" & i, Path.Combine(source, i & ".png"))
            img.Save(names("ITEM-" & i))
            images.Add("ITEM-" & i, img)
        Next
        Using root As New frmRoot With {.ProductID = "KIT-5"}, frm As New frmBundlePhoto(New Dictionary(Of String, String()), images, names)
            ' Each tuple is (checked items, canvas width, canvas height): square, wide and tall
            ' canvases, and a single item on 200 x 100.
            For Each canvas In {(5, 450, 450), (3, 600, 400), (4, 300, 500), (5, 400, 700), (1, 200, 100)}
                Dim items = Widgets(frm)
                For i = 0 To items.Count - 1
                    ' The first Item1 widgets are checked and the rest unchecked.
                    items(i).CheckBox.Checked = i < canvas.Item1
                Next
                ' Only the canvas size is changed, so the new placement must come from the form
                ' itself.
                frm.nudWidth.Value = canvas.Item2
                frm.nudHeight.Value = canvas.Item3
                Dim placed = items.Where(Function(w) w.Checked).Select(Function(w) w.Selection).ToList()
                Assert.Equal(canvas.Item1, placed.Count)
                For Each r In placed
                    ' Each cell must be non-empty and lie wholly inside the canvas.
                    Assert.True(Not r.IsEmpty AndAlso New Rectangle(0, 0, canvas.Item2, canvas.Item3).Contains(r), r.ToString())
                    ' A cell intersects itself, so exactly 1 means it meets no other cell; any
                    ' overlap makes the count 2 or more.
                    Assert.Equal(1, placed.Where(Function(o) o.IntersectsWith(r)).Count())
                Next
            Next
        End Using
    End Sub

    <Fact>
    Public Sub KitPhotoOpensThreeTimesInARowAndTheServiceStillAnswers()
        Using root = FrmRootTests.ShowRoot("GIFT-SET")
            ' One stalled download would take 100 s, so three opens plus a search must finish well
            ' under the 30 s checked at the end.
            Dim watch = Stopwatch.StartNew()
            For i = 1 To 3
                ' A download that waits for a connection ends in "1 image could not be loaded" after 100 s.
                Assert.Equal(0, MessageBoxes.CloseWhile(Sub() root.miCreateBundlePhoto.PerformClick()))
                ' Using disposes each form, so the next Single finds only the new one.
                Using frm = Application.OpenForms.OfType(Of frmBundlePhoto).Single()
                    Assert.Equal(2, Widgets(frm).Count)
                End Using
            Next
            ' The service must still answer a search after the three opens: MUG has three matches.
            root.tbSKU.Text = "MUG"
            root.btnSearchSKU.PerformClick()
            Assert.Equal(3, root.lvSKUsFound.Items.Count)
            Assert.True(watch.Elapsed < TimeSpan.FromSeconds(30), watch.Elapsed.ToString())
        End Using
    End Sub
End Class
