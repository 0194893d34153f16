''' <summary>
''' The main window as the program starts it, on the web-service stand-in (signed in as shop, company 1).
''' </summary>
<Collection("Settings")>
Public Class FrmRootTests
    Implements IDisposable

    ''' <summary>
    ''' Restored by Dispose.
    ''' </summary>
    Private ReadOnly instanceBefore As frmRoot = frmRoot.Instance

    Public Sub New()
        StubServer.UseWebService()
        frmOptions.SetValue("FTPEnabled", False)
        frmOptions.SetValue("LastSearch", "")
        ' The folder has a fixed name; CreateDirectory returns it unchanged when it already
        ' exists.
        frmOptions.SetValue("SourcePath", Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), "imagebridge-empty")).FullName)
    End Sub

    ''' <summary>
    ''' Other tests keep using the frmRoot they made (Instance), not the disposed ones made here.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        frmRoot.Instance = instanceBefore
    End Sub

    ''' <summary>
    ''' The main window, shown; with a sku, the first product its search lists is picked.
    ''' </summary>
    Friend Shared Function ShowRoot(Optional sku As String = Nothing) As frmRoot
        ' The window is created and shown here; the caller owns it and disposes it with Using.
        Dim frm As New frmRoot
        frm.Show()
        If sku IsNot Nothing Then
            frm.tbSKU.Text = sku
            frm.btnSearchSKU.PerformClick()
            frm.lvSKUsFound.Items(0).Selected = True
        End If
        Return frm
    End Function

    <Fact>
    Public Sub SkuSearchFillsTheListAndPages()
        Using frm = ShowRoot()
            frm.btnSearchSKU.PerformClick()
            Assert.Equal(10, frm.lvSKUsFound.Items.Count)
            Assert.Equal("Showing results 1-10 of 12", frm.lblResults.Text)
            Assert.False(frm.btnSearchPrevious.Enabled)

            frm.btnSearchNext.PerformClick()
            ' The second page holds the last 2 of the 12.
            Assert.Equal({"TEE-200", "TEE-300"}, frm.lvSKUsFound.Items.Cast(Of ListViewItem).Select(Function(i) i.Text))
            Assert.Equal("T-shirt, black, L", frm.lvSKUsFound.Items(0).SubItems(1).Text)
            Assert.False(frm.btnSearchNext.Enabled)

            frm.btnSearchPrevious.PerformClick()
            ' Back on the first page, which starts with BAG-100.
            Assert.Equal("BAG-100", frm.lvSKUsFound.Items(0).Text)

            frm.tbSKU.Text = "mug"
            frm.btnSearchSKU.PerformClick()
            ' A new search starts again from result 1.
            Assert.Equal("Showing results 1-3 of 3", frm.lblResults.Text)

            ' Exactly ten matches fill one page, so Next must stay disabled even though the page
            ' is full.
            frm.tbSKU.Text = "a" ' ten matches fill one page
            frm.btnSearchSKU.PerformClick()
            Assert.Equal("Showing results 1-10 of 10", frm.lblResults.Text)
            Assert.False(frm.btnSearchNext.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub SelectingAProductFillsItsSlots()
        ' The "MUG" search selects its first hit, MUG-100.
        Using frm = ShowRoot("MUG")
            Assert.Equal("Ceramic mug, white" & vbCrLf & "SKU: MUG-100", frm.lblProductName.Text)
            ' Selecting fills the gallery, main-description and supplementary slots from the
            ' product's images.
            Assert.Equal("5 images in use", frm.lblImgCounter.Text)
            Assert.Equal("mug-white-front.jpg", frm.piGallery.FileName)
            Assert.Equal("mug-white-side.jpg", frm.piMainDesc.FileName)
            Assert.Contains("mug-white-handle.jpg", frm.pnlpiSup.Controls.OfType(Of ProductImage).Select(Function(p) p.FileName))

            ' MUG-200's one image fills both the gallery and the main-description slots.
            frm.lvSKUsFound.Items(1).Selected = True ' one image in two roles
            Assert.Equal("mug-black.jpg", frm.piGallery.FileName)
            Assert.Equal("mug-black.jpg", frm.piMainDesc.FileName)

            ' Another product picked while the first one's images load (their DoEvents runs the pick): its images alone stay.
            frm.BeginInvoke(New MethodInvoker(Sub() frm.lvSKUsFound.Items(1).Selected = True))
            frm.lvSKUsFound.Items(0).Selected = True
            ' The name and the gallery image must be those of the later pick, MUG-200.
            Assert.Equal("Ceramic mug, black" & vbCrLf & "SKU: MUG-200", frm.lblProductName.Text)
            Assert.Equal("mug-black.jpg", frm.piGallery.FileName)
        End Using
    End Sub

    <Fact>
    Public Sub StartSelectsTheLastViewAndCompanyPreviewSwitchesModes()
        ' A remembered search in the stored "|" form; on start, the window must check cbView and
        ' pick the view "Shirts".
        frmOptions.SetValue("LastSearch", "8|Shirts|tee|0|")
        Using frm = ShowRoot()
            Assert.True(frm.cbView.Checked)
            Assert.Equal("Shirts", frm.cmbView.Text)
            Assert.Equal({"Demo Store", "Demo Outlet"}, frm.cmbCompany.Items.Cast(Of Object).Select(Function(c) c.ToString()))
            ' A WinForms control reports Visible only when its parents are visible, so the panel
            ' is shown first.
            frm.pnlBottomRight.Visible = True ' as when a product's details show
            Assert.True(frm.pnlViewSelection.Visible)
            Assert.False(frm.IsPreviewMode)

            ' The company view turns on preview mode and enables the company choice.
            frm.rbViewCompany.Checked = True
            Assert.True(frm.IsPreviewMode)
            Assert.True(frm.pnlViewCompanyInfo.Visible AndAlso frm.cmbCompany.Enabled)
            Assert.StartsWith("This is preview mode for company ""Demo Store"" and", frm.lblViewCompanyInfo.Text)

            ' The second company has ID 2, and the info text names it.
            frm.cmbCompany.SelectedIndex = 1
            Assert.Equal(2, frm.SelectedCompanyID)
            Assert.Contains("""Demo Outlet""", frm.lblViewCompanyInfo.Text)

            frm.rbViewMain.Checked = True
            Assert.False(frm.IsPreviewMode)
            Assert.False(frm.pnlViewCompanyInfo.Visible OrElse frm.cmbCompany.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub EditProductSavesThroughTheWebService()
        Dim info As SCOrdersWebService.ProductEditInfo
        ' The current product data is read straight from the web service, not through the form.
        Using ws = BRSHelper.GetWebService()
            info = ws.GetProductEditInfo("PEN-100")
        End Using
        Dim frm As New frmEditProduct(info)
        ' Registered in Instances, so the test can check that Save removes it.
        frmEditProduct.Instances.Add(frm)
        frm.Show()
        Assert.Equal(info.ProductName, frm.tbName.Text)
        frm.tbName.Text = "Ballpoint pen, red"
        frm.nudPrice.Value = 2.49D
        ' Save must write through the web service, close the form and remove it from Instances.
        frm.btnSave.PerformClick()

        Assert.True(frm.IsDisposed)
        Assert.DoesNotContain(frm, frmEditProduct.Instances)
        ' A new client reads the product again, showing the change was stored by the service.
        Using ws = BRSHelper.GetWebService()
            info = ws.GetProductEditInfo("PEN-100")
        End Using
        Assert.Equal("Ballpoint pen, red", info.ProductName)
        Assert.Equal(2.49D, info.ListPrice)
    End Sub
End Class
