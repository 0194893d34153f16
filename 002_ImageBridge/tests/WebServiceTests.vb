''' <summary>
''' The web-service back end: SCService from BRSHelper.GetWebService() against the stand-in.
''' </summary>
<Collection("Settings")>
Public Class WebServiceTests

    Public Sub New()
        StubServer.UseWebService()
    End Sub

    <Fact>
    Public Sub SearchPagesAndCountsAllMatches()
        Dim rowCount As Integer
        Using ws = BRSHelper.GetWebService()
            ' The search matches 12 products, so asking for rows 11 to 20 yields only the last
            ' two, and rowCount still reports all 12 matches rather than the page size.
            Assert.Equal({"TEE-200", "TEE-300"}, ws.Get10ProductsInfo("", 11, 20, rowCount, "", 0).Select(Function(p) p.ID))
            Assert.Equal(12, rowCount)
            ' Only 3 products match "mug", so starting at row 2 leaves two, even though the range
            ' reaches 11.
            Assert.Equal({"MUG-200", "MUG-300"}, ws.Get10ProductsInfo("mug", 2, 11, rowCount, "", 0).Select(Function(p) p.ID))
            Assert.Equal(3, rowCount)
        End Using
    End Sub

    <Fact>
    Public Sub ProductImagesComeWithTheirRoles()
        Using ws = BRSHelper.GetWebService()
            Dim images = ws.ListProductImageInfo("BAG-200")
            Assert.Equal({"backpack-front.jpg", "backpack-back.jpg"}, images.Select(Function(i) i.FileName))
            ' The first image is the default one; the second is a supplement with order 1, so the
            ' two roles never overlap here.
            Assert.True(images(0).IsDefault AndAlso Not images(0).IsSupplementImage)
            Assert.True(images(1).IsSupplementImage AndAlso Not images(1).IsDefault)
            Assert.Equal(1, images(1).SupplementImageOrder)
            Assert.True(BRSHelper.SupportsKits)
            Assert.All(ws.GetKitInfo("GIFT-SET").Items, Sub(item) Assert.NotEmpty(item.Images))
        End Using
    End Sub

    <Fact>
    Public Sub SoapFaultIsShownCleanly()
        Using ws = BRSHelper.GetWebService()
            Dim fault = Assert.Throws(Of SoapException)(Sub() ws.GetProductEditInfo("NO-SUCH"))
            ' The cleaned text must match whether it starts from the short Message or from
            ' ToString(), which adds the exception type and stack trace.
            Assert.Equal("Product 'NO-SUCH' was not found.", BRSHelper.CleanUpSoapError(fault.Message))
            Assert.Equal("Product 'NO-SUCH' was not found.", BRSHelper.CleanUpSoapError(fault.ToString()))
        End Using
    End Sub

    <Fact>
    Public Sub SavedImageIsReadBack()
        Dim png As Byte()
        ' A 30 by 20 PNG is built in memory, so the size read back later can be checked exactly.
        Using bmp As New Bitmap(30, 20), stream As New IO.MemoryStream()
            bmp.Save(stream, Imaging.ImageFormat.Png)
            png = stream.ToArray()
        End Using
        Using ws = BRSHelper.GetWebService()
            ' This overwrites image 1 in the temporary data copy, so the repository's stub data
            ' stays unchanged.
            ws.UpdateImageBytes(1, png, SCOrdersWebService.FileType.Image)
            Dim fileName = ws.GetImageInfoDetails(1).FileName
            Assert.Equal("tote-bag.png", fileName)
            Assert.Equal(png, New WebClient().DownloadData(frmRoot.GetUrl(fileName, "BAG-100")))
            Dim info As New SCOrdersWebService.ImageSizeInfo()
            ws.GetThumbnail(72, fileName, "BAG-100", info)
            ' The info carries the stored image's 30 by 20 size, not the requested 72.
            Assert.Equal({30, 20}, {info.Width, info.Height})
        End Using
    End Sub

    <Fact>
    Public Sub ProductEditIsSavedAndReadBack()
        Using ws = BRSHelper.GetWebService()
            Dim info = ws.GetProductEditInfo("PEN-100")
            info.ListPrice = 3.75D
            info.LongDescription = "A refillable pen."
            ws.UpdateProductEditInfo(info)
            Dim saved = ws.GetProductEditInfo("PEN-100")
            ' The price is compared as an invariant-culture string, so the check holds on machines
            ' with a comma decimal separator.
            Assert.Equal({info.ProductName, "3.75", info.LongDescription}, {saved.ProductName, saved.ListPrice.ToString(Globalization.CultureInfo.InvariantCulture), saved.LongDescription})
        End Using
    End Sub

    <Fact>
    Public Sub UserInfoFollowsTheSignIn()
        Assert.True(BRSHelper.HasUserInfo)
        Assert.Equal(1, BRSHelper.UserInfo.CompanyID)
        Assert.Equal("Demo Outlet", BRSHelper.GetCompanyName(2))
        Assert.Equal("", BRSHelper.GetCompanyName(99))
        StubServer.UseWebService("wrong")
        ' A wrong password fails the sign-in, so user info and company names become unavailable.
        Assert.False(BRSHelper.HasUserInfo)
        Assert.Equal("", BRSHelper.GetCompanyName(2))
    End Sub

    <Fact>
    Public Sub AddressesAreTakenApart()
        Assert.Equal("demo", BRSHelper.GetTeamNameFromWebServiceURL("https://demo.example.com/SCService.asmx"))
        ' An IP-address host gives no team name, while "demo.example.com" gives "demo".
        Assert.Equal("", BRSHelper.GetTeamNameFromWebServiceURL("http://127.0.0.1:5080/SCService.asmx"))
        Dim entry = "https://t.example/images?q=tbn:A1:https://shop.example/full.jpg?s=a:b"
        ' For Google, the URL after the "tbn:A1:" marker is taken whole, keeping its own colons;
        ' Flickr entries come back unchanged.
        Assert.Equal("https://shop.example/full.jpg?s=a:b", BRSHelper.ExtractUrl(entry, ThumbnailListView.SearchEngineType.Google))
        Assert.Equal(entry, BRSHelper.ExtractUrl(entry, ThumbnailListView.SearchEngineType.Flickr))
    End Sub
End Class
