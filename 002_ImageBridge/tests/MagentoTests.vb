''' <summary>
''' The Magento back end as the program calls it (Magento.Url and Magento.Session from the options) against the
''' store stand-in. In the Settings collection: the options are the one registry key other tests set too.
''' </summary>
<Collection("Settings")>
Public Class MagentoTests
    Implements IDisposable

    ''' <summary>
    ''' The options the constructor and the tests change. Dispose writes each one back, in this
    ''' order, even if only one test touched it.
    ''' </summary>
    Private ReadOnly keys As String() = {"WebServiceURL", "BRSUsername", "BRSPassword", "UseWeb", "UseMagento", "LastSearch", "SourcePath"}
    ''' <summary>
    ''' Field initializers run before the body of Sub New, so these are the values from before the
    ''' constructor's writes. saved(i) belongs to keys(i).
    ''' </summary>
    Private ReadOnly saved As String() = keys.Select(Function(k) frmOptions.GetValue(k)).ToArray()

    Public Sub New()
        frmOptions.SetValue("WebServiceURL", StubServer.Instance.Url & "/magento/api/xmlrpc")
        frmOptions.SetValue("BRSUsername", "shop")
        frmOptions.SetValue("BRSPassword", "shop")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Each key is restored by index with whatever GetValue gave at construction, so Dispose
        ' needs keys and saved to stay the same length and order.
        For i = 0 To keys.Length - 1
            frmOptions.SetValue(keys(i), saved(i))
        Next
    End Sub

    ''' <summary>The search of frmRoot.threadLoadProducts: the products whose sku or name is like %text%.</summary>
    Private Shared Function Search(text As String, isSku As Boolean) As Product()
        ' Builds the filter shape {field: {"like": "%text%"}}. For example, Search("mug", True)
        ' sends {sku: {like: "%mug%"}}.
        Dim filter As New XmlRpcStruct(), condition As New XmlRpcStruct()
        condition.Add("like", "%" & text & "%")
        filter.Add(If(isSku, "sku", "name"), condition)
        ' The filter struct goes in as the single element of the argument array.
        Return Product.List(Magento.Url, Magento.Session, New Object() {filter})
    End Function

    <Fact>
    Public Sub SearchBySkuOrNameListsTheLikeProducts()
        Dim mugs = Search("mug", True)
        Assert.Equal({"MUG-BLUE", "MUG-RED"}, mugs.Select(Function(p) p.sku))
        Assert.Equal({"1", "Blue Coffee Mug"}, {mugs(0).product_id, mugs(0).name})
        Assert.Equal({"MUG-RED"}, Search("red coffee", False).Select(Function(p) p.sku))
        Assert.Equal(4, Product.List(Magento.Url, Magento.Session, New Object() {}).Length)

        ' The main window's search: one product, then a store that can't be reached lists none.
        frmOptions.SetValue("UseWeb", False)
        ' With UseWeb off and UseMagento on, the main window's search goes to the Magento back
        ' end.
        frmOptions.SetValue("UseMagento", True)
        frmOptions.SetValue("LastSearch", "")
        ' An existing empty folder is used as SourcePath, so the window finds no local files to
        ' list.
        frmOptions.SetValue("SourcePath", Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), "imagebridge-empty")).FullName)
        ' Showing a root window changes frmRoot.Instance, so it is kept here and set back after
        ' the Using block.
        Dim instanceBefore = frmRoot.Instance
        Using root = FrmRootTests.ShowRoot()
            root.tbSKU.Text = "red coffee"
            ' A single product's images load twice over; the load cut short may report its abort.
            MessageBoxes.CloseWhile(Sub()
                                        root.btnSearchSKU.PerformClick()
                                        ' After the label reads Ready, the wait lasts at least one
                                        ' more second, and until the search button can be selected
                                        ' again. This lets the second image load started by the
                                        ' click settle before the list is read.
                                        Dim settled = Date.Now.AddSeconds(1)
                                        RemoteSupportTests.WaitFor(Function() root.lblImages.Text = "Ready" AndAlso Date.Now > settled AndAlso root.btnSearchSKU.CanSelect)
                                    End Sub)
            ' The one product found by "red coffee" is listed, and its first column reads "2".
            Assert.Equal("2", root.lvSKUsFound.Items(0).Text)
            frmOptions.SetValue("WebServiceURL", "http://127.0.0.1:9/magento/api/xmlrpc")
            ' The failing search shows exactly one message box, which CloseWhile closes and
            ' counts. The list is then emptied rather than keeping the earlier result.
            Assert.Equal(1, MessageBoxes.CloseWhile(Sub()
                                                        root.btnSearchSKU.PerformClick()
                                                        RemoteSupportTests.WaitFor(Function() root.lblResults.Text = "No search results to show")
                                                    End Sub))
            Assert.Equal(0, root.lvSKUsFound.Items.Count)
        End Using
        frmRoot.Instance = instanceBefore
    End Sub

    <Fact>
    Public Sub ProductInfoAndImagesInPositionOrder()
        ' Product "1" is MUG-BLUE. Its price comes back as a string with four decimals.
        Dim info = Product.Info(Magento.Url, Magento.Session, New Object() {"1"})
        Assert.Equal({"MUG-BLUE", "12.5000", "A blue stoneware mug."}, {info.sku, info.price, info.short_description})
        Dim images = ShipBridge.Magento.ProductImage.List(Magento.Url, Magento.Session, New Object() {"1"})
        ' position does not come back as an Integer, so each one is converted before comparing
        ' with 1, 2, 3.
        Assert.Equal({1, 2, 3}, images.Select(Function(i) CType(i.position, Integer)))
        Assert.Equal({"Front", "Side", "Top"}, images.Select(Function(i) i.label))
        ' showMagentoImages reads the roles by reflection.
        Dim types = CType(images(0).GetType().InvokeMember("types", Reflection.BindingFlags.GetProperty, Nothing, images(0), Nothing), String())
        ' The first image carries all three roles, in this order.
        Assert.Equal({"image", "small_image", "thumbnail"}, types)
        Assert.Equal(StubServer.Instance.Url & "/magento/media/catalog/product/b/l/blue-mug-side.jpg", images(1).url)
    End Sub

    <Fact>
    Public Sub ReplacedImageKeepsItsPlaceUnderANewFile()
        ' The steps of frmEditImage's save: the image id from its address, Info, Remove, Create.
        Dim url = ShipBridge.Magento.ProductImage.List(Magento.Url, Magento.Session, New Object() {"2"})(0).url
        Dim root = "/media/catalog/product"
        ' Keeps what follows the media root. For example,
        ' ".../media/catalog/product/b/l/blue-mug-side.jpg" gives "/b/l/blue-mug-side.jpg", the
        ' file key that Info and Remove take.
        Dim imageUrl = url.Substring(url.IndexOf(root) + root.Length)
        Dim img = ShipBridge.Magento.ProductImage.Info(Magento.Url, Magento.Session, "2", imageUrl)
        ' Data is a structure, so Nothing yields a value with empty fields for the next lines to
        ' fill.
        Dim data As ProductImageFile.Data = Nothing
        ' The three bytes 1, 2, 3 are sent as base64. The download at the end must give them back
        ' unchanged.
        data.content = Convert.ToBase64String({1, 2, 3})
        data.mime = "image/jpeg"
        ' The new image takes its label, position and roles from the one it replaces, so only the
        ' file changes.
        Dim image As New ProductImageFile With {.file = data, .label = img.label, .exclude = "disabled", .position = img.position,
            .types = DirectCast(img.GetType().InvokeMember("types", Reflection.BindingFlags.GetProperty, Nothing, img, Nothing), String())}
        ' The old image is removed before the new one is created. The later List must then find
        ' exactly one image (Single).
        Assert.True(ShipBridge.Magento.ProductImage.Remove(Magento.Url, Magento.Session, "2", imageUrl))
        Dim created = ShipBridge.Magento.ProductImage.Create(Magento.Url, Magento.Session, "2", image)

        Dim now = ShipBridge.Magento.ProductImage.List(Magento.Url, Magento.Session, New Object() {"2"}).Single()
        ' Create returns the new file name. The image keeps label "Front" and position "1".
        Assert.Equal({created, "Front", "1"}, {now.file, now.label, now.position})
        Assert.Contains("image", now.types)
        Assert.Equal(New Byte() {1, 2, 3}, New WebClient().DownloadData(now.url))
        ' The old file key no longer names an image, so Info on it fails.
        Assert.ThrowsAny(Of Exception)(Function() ShipBridge.Magento.ProductImage.Info(Magento.Url, Magento.Session, "2", imageUrl))
    End Sub

End Class
