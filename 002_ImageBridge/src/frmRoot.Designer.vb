Partial Public Class frmRoot
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim ColumnHeader1 As System.Windows.Forms.ColumnHeader
        Dim ColumnHeader2 As System.Windows.Forms.ColumnHeader
        Dim ColumnHeader3 As System.Windows.Forms.ColumnHeader
        Dim ColumnHeader4 As System.Windows.Forms.ColumnHeader
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmRoot))
        Me.mnuMain = New System.Windows.Forms.MainMenu(Me.components)
        Me.tblLayout = New System.Windows.Forms.TableLayoutPanel()
        Me.pnlBottomRight = New System.Windows.Forms.Panel()
        Me.pnlDetails = New System.Windows.Forms.Panel()
        Me.pnlImages = New System.Windows.Forms.Panel()
        Me.pnlKitItems = New System.Windows.Forms.Panel()
        Me.pnlOtherRecycle = New System.Windows.Forms.Panel()
        Me.pnlpiOther = New ImageBridge.ProductImagePanel()
        Me.piOCR = New ImageBridge.ProductImageOCR()
        Me.piRecycler = New ImageBridge.ProductImageRecycler()
        Me.pnlpiSup = New ImageBridge.ProductImagePanel()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.piGallery = New ImageBridge.ProductImage()
        Me.piMainDesc = New ImageBridge.ProductImage()
        Me.lblImgCounter = New System.Windows.Forms.Label()
        Me.lblProductName = New System.Windows.Forms.Label()
        Me.pnlViewCompanyInfo = New System.Windows.Forms.Panel()
        Me.lblViewCompanyInfo = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.pnlViewSelection = New System.Windows.Forms.SplitContainer()
        Me.rbViewMain = New System.Windows.Forms.RadioButton()
        Me.cmbCompany = New System.Windows.Forms.ComboBox()
        Me.rbViewCompany = New System.Windows.Forms.RadioButton()
        Me.pnlRightPane = New System.Windows.Forms.Panel()
        Me.pnlWebNav = New System.Windows.Forms.Panel()
        Me.lblResults = New System.Windows.Forms.Label()
        Me.btnSearchPrevious = New System.Windows.Forms.Button()
        Me.btnSearchNext = New System.Windows.Forms.Button()
        Me.lvSKUsFound = New System.Windows.Forms.ListView()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.radioProductName = New System.Windows.Forms.RadioButton()
        Me.radioSKU = New System.Windows.Forms.RadioButton()
        Me.cmbView = New ImageBridge.TreeViewComboBox()
        Me.btnSearchSKU = New System.Windows.Forms.Button()
        Me.cbView = New System.Windows.Forms.CheckBox()
        Me.tbSKU = New System.Windows.Forms.TextBox()
        Me.lblSKU = New System.Windows.Forms.Label()
        Me.pnlLeftPane = New System.Windows.Forms.Panel()
        Me.tcImages = New System.Windows.Forms.TabControl()
        Me.tpLocal = New System.Windows.Forms.TabPage()
        Me.lvExpl = New ImageBridge.ThumbnailListView()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.tbFolder = New System.Windows.Forms.TextBox()
        Me.btnBrowse = New System.Windows.Forms.Button()
        Me.lblSrc = New System.Windows.Forms.Label()
        Me.cmbSort = New System.Windows.Forms.ComboBox()
        Me.cbSort = New System.Windows.Forms.CheckBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.tbFilter = New System.Windows.Forms.TextBox()
        Me.btnFilterClear = New System.Windows.Forms.Button()
        Me.tpWeb = New System.Windows.Forms.TabPage()
        Me.tbSearchWeb = New System.Windows.Forms.TextBox()
        Me.rbSearchWebAll = New System.Windows.Forms.RadioButton()
        Me.rbSearchWebMSN = New System.Windows.Forms.RadioButton()
        Me.rbSearchWebFlickr = New System.Windows.Forms.RadioButton()
        Me.rbSearchWebGoogle = New System.Windows.Forms.RadioButton()
        Me.btnSearchWeb = New System.Windows.Forms.Button()
        Me.tlpSearchWeb = New System.Windows.Forms.TableLayoutPanel()
        Me.lvWebMSN = New ImageBridge.ThumbnailListView()
        Me.lvWebFlickr = New ImageBridge.ThumbnailListView()
        Me.lvWebGoogle = New ImageBridge.ThumbnailListView()
        Me.lvWeb = New ImageBridge.ThumbnailListView()
        Me.tpFtp = New System.Windows.Forms.TabPage()
        Me.btnBrowseFtp = New System.Windows.Forms.Button()
        Me.lvExplFtp = New ImageBridge.ThumbnailListView()
        Me.tpWebPage = New System.Windows.Forms.TabPage()
        Me.tpHttp = New System.Windows.Forms.TabPage()
        Me.pnlDetailsProgress = New System.Windows.Forms.Panel()
        Me.pbImages = New System.Windows.Forms.ProgressBar()
        Me.btnStopImages = New System.Windows.Forms.Button()
        Me.lblImages = New System.Windows.Forms.Label()
        Me.pnlLegendProgress = New System.Windows.Forms.Panel()
        Me.pbLeftView = New System.Windows.Forms.ProgressBar()
        Me.btnStop = New System.Windows.Forms.Button()
        Me.lblLegend = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.pnlImageZoom = New System.Windows.Forms.Panel()
        Me.btnWatermark = New System.Windows.Forms.Button()
        Me.btnCrop = New System.Windows.Forms.Button()
        Me.btnEdit = New System.Windows.Forms.Button()
        Me.btnCloseZoom = New System.Windows.Forms.Button()
        Me.lblImageZoomPath = New System.Windows.Forms.Label()
        Me.cmnuProducts = New System.Windows.Forms.ContextMenu()
        Me.cmniEditProduct = New System.Windows.Forms.MenuItem()
        Me.toolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.ofdOCR = New System.Windows.Forms.OpenFileDialog()
        Me.timerHideDetails = New System.Windows.Forms.Timer(Me.components)
        Me.piThumbnail = New ImageBridge.ProductImage()
        Me.MainMenuStrip = New System.Windows.Forms.MenuStrip()
        Me.miApp = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnBrowseSrc = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnRefrSrc = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.miSearchSKU = New System.Windows.Forms.ToolStripMenuItem()
        Me.miOCR = New System.Windows.Forms.ToolStripMenuItem()
        Me.miSepEditProduct = New System.Windows.Forms.ToolStripSeparator()
        Me.miEditProduct = New System.Windows.Forms.ToolStripMenuItem()
        Me.miCreateBundlePhoto = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.miOptionsGeneral = New System.Windows.Forms.ToolStripMenuItem()
        Me.miImportExport = New System.Windows.Forms.ToolStripMenuItem()
        Me.miOptionsSizeReq = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.miFileExit = New System.Windows.Forms.ToolStripMenuItem()
        Me.miHelp = New System.Windows.Forms.ToolStripMenuItem()
        Me.miHelpAbout = New System.Windows.Forms.ToolStripMenuItem()
        Me.pnlMain = New System.Windows.Forms.Panel()
        ColumnHeader1 = New System.Windows.Forms.ColumnHeader()
        ColumnHeader2 = New System.Windows.Forms.ColumnHeader()
        ColumnHeader3 = New System.Windows.Forms.ColumnHeader()
        ColumnHeader4 = New System.Windows.Forms.ColumnHeader()
        Me.tblLayout.SuspendLayout()
        Me.pnlBottomRight.SuspendLayout()
        Me.pnlDetails.SuspendLayout()
        Me.pnlImages.SuspendLayout()
        Me.pnlOtherRecycle.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.pnlViewCompanyInfo.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pnlViewSelection, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlViewSelection.Panel1.SuspendLayout()
        Me.pnlViewSelection.Panel2.SuspendLayout()
        Me.pnlViewSelection.SuspendLayout()
        Me.pnlRightPane.SuspendLayout()
        Me.pnlWebNav.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.pnlLeftPane.SuspendLayout()
        Me.tcImages.SuspendLayout()
        Me.tpLocal.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.tpWeb.SuspendLayout()
        Me.tlpSearchWeb.SuspendLayout()
        Me.tpFtp.SuspendLayout()
        Me.pnlDetailsProgress.SuspendLayout()
        Me.pnlLegendProgress.SuspendLayout()
        Me.pnlImageZoom.SuspendLayout()
        Me.MainMenuStrip.SuspendLayout()
        Me.pnlMain.SuspendLayout()
        Me.SuspendLayout()
        '
        'ColumnHeader1
        '
        ColumnHeader1.Text = "ID"
        '
        'ColumnHeader2
        '
        ColumnHeader2.Text = "Product Name"
        ColumnHeader2.Width = 126
        '
        'ColumnHeader3
        '
        ColumnHeader3.Text = "Manufacturer SKU"
        ColumnHeader3.Width = 115
        '
        'ColumnHeader4
        '
        ColumnHeader4.Text = "UPC"
        ColumnHeader4.Width = 77
        '
        'tblLayout
        '
        Me.tblLayout.ColumnCount = 2
        Me.tblLayout.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tblLayout.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tblLayout.Controls.Add(Me.pnlBottomRight, 1, 1)
        Me.tblLayout.Controls.Add(Me.pnlRightPane, 1, 0)
        Me.tblLayout.Controls.Add(Me.pnlLeftPane, 0, 0)
        Me.tblLayout.Controls.Add(Me.pnlDetailsProgress, 1, 3)
        Me.tblLayout.Controls.Add(Me.pnlLegendProgress, 0, 3)
        Me.tblLayout.Controls.Add(Me.pnlImageZoom, 0, 2)
        Me.tblLayout.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tblLayout.Location = New System.Drawing.Point(0, 0)
        Me.tblLayout.Name = "tblLayout"
        Me.tblLayout.RowCount = 4
        Me.tblLayout.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 38.04348!))
        Me.tblLayout.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 7.608696!))
        Me.tblLayout.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 54.34783!))
        Me.tblLayout.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 28.0!))
        Me.tblLayout.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tblLayout.Size = New System.Drawing.Size(847, 422)
        Me.tblLayout.TabIndex = 0
        '
        'pnlBottomRight
        '
        Me.pnlBottomRight.Controls.Add(Me.pnlDetails)
        Me.pnlBottomRight.Controls.Add(Me.pnlViewCompanyInfo)
        Me.pnlBottomRight.Controls.Add(Me.pnlViewSelection)
        Me.pnlBottomRight.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlBottomRight.Location = New System.Drawing.Point(426, 152)
        Me.pnlBottomRight.Name = "pnlBottomRight"
        Me.tblLayout.SetRowSpan(Me.pnlBottomRight, 2)
        Me.pnlBottomRight.Size = New System.Drawing.Size(418, 237)
        Me.pnlBottomRight.TabIndex = 2
        Me.pnlBottomRight.Visible = False
        '
        'pnlDetails
        '
        Me.pnlDetails.Controls.Add(Me.pnlImages)
        Me.pnlDetails.Controls.Add(Me.lblImgCounter)
        Me.pnlDetails.Controls.Add(Me.lblProductName)
        Me.pnlDetails.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlDetails.Location = New System.Drawing.Point(0, 67)
        Me.pnlDetails.Margin = New System.Windows.Forms.Padding(0)
        Me.pnlDetails.Name = "pnlDetails"
        Me.pnlDetails.Size = New System.Drawing.Size(418, 170)
        Me.pnlDetails.TabIndex = 1
        Me.pnlDetails.Visible = False
        '
        'pnlImages
        '
        Me.pnlImages.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlImages.AutoScroll = True
        Me.pnlImages.Controls.Add(Me.pnlKitItems)
        Me.pnlImages.Controls.Add(Me.pnlOtherRecycle)
        Me.pnlImages.Controls.Add(Me.pnlpiSup)
        Me.pnlImages.Controls.Add(Me.TableLayoutPanel1)
        Me.pnlImages.Location = New System.Drawing.Point(6, 36)
        Me.pnlImages.Name = "pnlImages"
        Me.pnlImages.Size = New System.Drawing.Size(404, 127)
        Me.pnlImages.TabIndex = 5
        '
        'pnlKitItems
        '
        Me.pnlKitItems.AutoSize = True
        Me.pnlKitItems.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlKitItems.Location = New System.Drawing.Point(0, 244)
        Me.pnlKitItems.Name = "pnlKitItems"
        Me.pnlKitItems.Size = New System.Drawing.Size(387, 0)
        Me.pnlKitItems.TabIndex = 7
        '
        'pnlOtherRecycle
        '
        Me.pnlOtherRecycle.Controls.Add(Me.pnlpiOther)
        Me.pnlOtherRecycle.Controls.Add(Me.piOCR)
        Me.pnlOtherRecycle.Controls.Add(Me.piRecycler)
        Me.pnlOtherRecycle.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlOtherRecycle.Location = New System.Drawing.Point(0, 156)
        Me.pnlOtherRecycle.Name = "pnlOtherRecycle"
        Me.pnlOtherRecycle.Size = New System.Drawing.Size(387, 88)
        Me.pnlOtherRecycle.TabIndex = 1
        '
        'pnlpiOther
        '
        Me.pnlpiOther.Description = "Other Photos"
        Me.pnlpiOther.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlpiOther.IsOptional = True
        Me.pnlpiOther.Location = New System.Drawing.Point(0, 0)
        Me.pnlpiOther.Name = "pnlpiOther"
        Me.pnlpiOther.Size = New System.Drawing.Size(239, 64)
        Me.pnlpiOther.TabIndex = 0
        '
        'piOCR
        '
        Me.piOCR.AllowDrop = True
        Me.piOCR.Dock = System.Windows.Forms.DockStyle.Right
        Me.piOCR.Hovered = False
        Me.piOCR.Location = New System.Drawing.Point(239, 0)
        Me.piOCR.MaximumSize = New System.Drawing.Size(74, 74)
        Me.piOCR.MinimumSize = New System.Drawing.Size(74, 74)
        Me.piOCR.Name = "piOCR"
        Me.piOCR.Size = New System.Drawing.Size(74, 74)
        Me.piOCR.TabIndex = 2
        '
        'piRecycler
        '
        Me.piRecycler.AllowDrop = True
        Me.piRecycler.Dock = System.Windows.Forms.DockStyle.Right
        Me.piRecycler.Hovered = False
        Me.piRecycler.Location = New System.Drawing.Point(313, 0)
        Me.piRecycler.MaximumSize = New System.Drawing.Size(74, 74)
        Me.piRecycler.MinimumSize = New System.Drawing.Size(74, 74)
        Me.piRecycler.Name = "piRecycler"
        Me.piRecycler.Size = New System.Drawing.Size(74, 74)
        Me.piRecycler.TabIndex = 1
        '
        'pnlpiSup
        '
        Me.pnlpiSup.Description = "Supplemental Photos"
        Me.pnlpiSup.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlpiSup.IsOptional = False
        Me.pnlpiSup.Location = New System.Drawing.Point(0, 128)
        Me.pnlpiSup.Name = "pnlpiSup"
        Me.pnlpiSup.Size = New System.Drawing.Size(387, 28)
        Me.pnlpiSup.TabIndex = 0
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.piGallery, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.piMainDesc, 1, 0)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 128.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 128.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(387, 128)
        Me.TableLayoutPanel1.TabIndex = 6
        '
        'piGallery
        '
        Me.piGallery.AllowDrop = True
        Me.piGallery.Caption = ""
        Me.piGallery.CompanyImages = Nothing
        Me.piGallery.Description = "Gallery Photo"
        Me.piGallery.Dimensions = New System.Drawing.Size(0, 0)
        Me.piGallery.Dock = System.Windows.Forms.DockStyle.Fill
        Me.piGallery.Dpi = New System.Drawing.SizeF(0.0!, 0.0!)
        Me.piGallery.FileName = ""
        Me.piGallery.FileType = ImageBridge.SCOrdersWebService.FileType.Image
        Me.piGallery.Hovered = False
        Me.piGallery.ImageID = -1
        Me.piGallery.ImageSource = Nothing
        Me.piGallery.IncludeInListing = False
        Me.piGallery.IsBaseImage = True
        Me.piGallery.IsBaseImageBox = True
        Me.piGallery.IsDefault = True
        Me.piGallery.IsDefaultBox = True
        Me.piGallery.IsDualDefaultMain = False
        Me.piGallery.IsMainDescriptionBox = False
        Me.piGallery.IsMainDescriptionImage = False
        Me.piGallery.IsSmallImage = False
        Me.piGallery.IsSmallImageBox = False
        Me.piGallery.IsSupplementBox = False
        Me.piGallery.IsSupplementImage = False
        Me.piGallery.IsThumbnail = False
        Me.piGallery.IsThumbnailBox = False
        Me.piGallery.Location = New System.Drawing.Point(0, 0)
        Me.piGallery.Margin = New System.Windows.Forms.Padding(0)
        Me.piGallery.Name = "piGallery"
        Me.piGallery.OriginalFilename = Nothing
        Me.piGallery.OriginalImageFileName = ""
        Me.piGallery.OriginalImageID = -1
        Me.piGallery.ProductID = ""
        Me.piGallery.Removed = False
        Me.piGallery.ShowImageOnly = False
        Me.piGallery.Size = New System.Drawing.Size(193, 128)
        Me.piGallery.SupplementBoxOrder = -1
        Me.piGallery.SupplementImageOrder = 0
        Me.piGallery.TabIndex = 0
        '
        'piMainDesc
        '
        Me.piMainDesc.AllowDrop = True
        Me.piMainDesc.Caption = ""
        Me.piMainDesc.CompanyImages = Nothing
        Me.piMainDesc.Description = "Main Description Photo"
        Me.piMainDesc.Dimensions = New System.Drawing.Size(0, 0)
        Me.piMainDesc.Dock = System.Windows.Forms.DockStyle.Fill
        Me.piMainDesc.Dpi = New System.Drawing.SizeF(0.0!, 0.0!)
        Me.piMainDesc.FileName = ""
        Me.piMainDesc.FileType = ImageBridge.SCOrdersWebService.FileType.Image
        Me.piMainDesc.Hovered = False
        Me.piMainDesc.ImageID = -1
        Me.piMainDesc.ImageSource = Nothing
        Me.piMainDesc.IncludeInListing = False
        Me.piMainDesc.IsBaseImage = False
        Me.piMainDesc.IsBaseImageBox = False
        Me.piMainDesc.IsDefault = False
        Me.piMainDesc.IsDefaultBox = False
        Me.piMainDesc.IsDualDefaultMain = False
        Me.piMainDesc.IsMainDescriptionBox = True
        Me.piMainDesc.IsMainDescriptionImage = True
        Me.piMainDesc.IsSmallImage = True
        Me.piMainDesc.IsSmallImageBox = True
        Me.piMainDesc.IsSupplementBox = False
        Me.piMainDesc.IsSupplementImage = False
        Me.piMainDesc.IsThumbnail = False
        Me.piMainDesc.IsThumbnailBox = False
        Me.piMainDesc.Location = New System.Drawing.Point(193, 0)
        Me.piMainDesc.Margin = New System.Windows.Forms.Padding(0)
        Me.piMainDesc.Name = "piMainDesc"
        Me.piMainDesc.OriginalFilename = Nothing
        Me.piMainDesc.OriginalImageFileName = ""
        Me.piMainDesc.OriginalImageID = -1
        Me.piMainDesc.ProductID = ""
        Me.piMainDesc.Removed = False
        Me.piMainDesc.ShowImageOnly = False
        Me.piMainDesc.Size = New System.Drawing.Size(194, 128)
        Me.piMainDesc.SupplementBoxOrder = -1
        Me.piMainDesc.SupplementImageOrder = 0
        Me.piMainDesc.TabIndex = 1
        '
        'lblImgCounter
        '
        Me.lblImgCounter.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblImgCounter.Location = New System.Drawing.Point(222, 16)
        Me.lblImgCounter.Name = "lblImgCounter"
        Me.lblImgCounter.Size = New System.Drawing.Size(188, 17)
        Me.lblImgCounter.TabIndex = 1
        Me.lblImgCounter.Text = "{0} images in use"
        Me.lblImgCounter.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblProductName
        '
        Me.lblProductName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblProductName.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lblProductName.Location = New System.Drawing.Point(3, 4)
        Me.lblProductName.Name = "lblProductName"
        Me.lblProductName.Size = New System.Drawing.Size(407, 26)
        Me.lblProductName.TabIndex = 0
        Me.lblProductName.Text = "Placeholder"
        '
        'pnlViewCompanyInfo
        '
        Me.pnlViewCompanyInfo.Controls.Add(Me.lblViewCompanyInfo)
        Me.pnlViewCompanyInfo.Controls.Add(Me.PictureBox1)
        Me.pnlViewCompanyInfo.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlViewCompanyInfo.Location = New System.Drawing.Point(0, 27)
        Me.pnlViewCompanyInfo.Name = "pnlViewCompanyInfo"
        Me.pnlViewCompanyInfo.Size = New System.Drawing.Size(418, 40)
        Me.pnlViewCompanyInfo.TabIndex = 3
        Me.pnlViewCompanyInfo.Visible = False
        '
        'lblViewCompanyInfo
        '
        Me.lblViewCompanyInfo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblViewCompanyInfo.BackColor = System.Drawing.Color.Transparent
        Me.lblViewCompanyInfo.Location = New System.Drawing.Point(26, 5)
        Me.lblViewCompanyInfo.Name = "lblViewCompanyInfo"
        Me.lblViewCompanyInfo.Size = New System.Drawing.Size(387, 35)
        Me.lblViewCompanyInfo.TabIndex = 2
        Me.lblViewCompanyInfo.Text = "This is preview mode for company ""{Placeholder}"" and the following images are rea" & _
            "d-only. To edit them, please switch back to ""Main images."""
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.Location = New System.Drawing.Point(6, 6)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(18, 18)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 1
        Me.PictureBox1.TabStop = False
        '
        'pnlViewSelection
        '
        Me.pnlViewSelection.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlViewSelection.IsSplitterFixed = True
        Me.pnlViewSelection.Location = New System.Drawing.Point(0, 0)
        Me.pnlViewSelection.Name = "pnlViewSelection"
        '
        'pnlViewSelection.Panel1
        '
        Me.pnlViewSelection.Panel1.Controls.Add(Me.rbViewMain)
        '
        'pnlViewSelection.Panel2
        '
        Me.pnlViewSelection.Panel2.Controls.Add(Me.cmbCompany)
        Me.pnlViewSelection.Panel2.Controls.Add(Me.rbViewCompany)
        Me.pnlViewSelection.Size = New System.Drawing.Size(418, 27)
        Me.pnlViewSelection.SplitterDistance = 200
        Me.pnlViewSelection.TabIndex = 4
        Me.pnlViewSelection.Visible = False
        '
        'rbViewMain
        '
        Me.rbViewMain.AutoSize = True
        Me.rbViewMain.Checked = True
        Me.rbViewMain.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.rbViewMain.Location = New System.Drawing.Point(75, 4)
        Me.rbViewMain.Name = "rbViewMain"
        Me.rbViewMain.Size = New System.Drawing.Size(119, 18)
        Me.rbViewMain.TabIndex = 0
        Me.rbViewMain.TabStop = True
        Me.rbViewMain.Text = "Show main images"
        Me.rbViewMain.UseVisualStyleBackColor = True
        '
        'cmbCompany
        '
        Me.cmbCompany.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbCompany.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCompany.FormattingEnabled = True
        Me.cmbCompany.Location = New System.Drawing.Point(125, 3)
        Me.cmbCompany.MaximumSize = New System.Drawing.Size(200, 0)
        Me.cmbCompany.MinimumSize = New System.Drawing.Size(20, 0)
        Me.cmbCompany.Name = "cmbCompany"
        Me.cmbCompany.Size = New System.Drawing.Size(172, 21)
        Me.cmbCompany.TabIndex = 1
        '
        'rbViewCompany
        '
        Me.rbViewCompany.AutoSize = True
        Me.rbViewCompany.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.rbViewCompany.Location = New System.Drawing.Point(10, 4)
        Me.rbViewCompany.Name = "rbViewCompany"
        Me.rbViewCompany.Size = New System.Drawing.Size(109, 18)
        Me.rbViewCompany.TabIndex = 0
        Me.rbViewCompany.TabStop = True
        Me.rbViewCompany.Text = "Show images for"
        Me.rbViewCompany.UseVisualStyleBackColor = True
        '
        'pnlRightPane
        '
        Me.pnlRightPane.Controls.Add(Me.pnlWebNav)
        Me.pnlRightPane.Controls.Add(Me.lvSKUsFound)
        Me.pnlRightPane.Controls.Add(Me.Panel1)
        Me.pnlRightPane.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlRightPane.Location = New System.Drawing.Point(423, 0)
        Me.pnlRightPane.Margin = New System.Windows.Forms.Padding(0)
        Me.pnlRightPane.Name = "pnlRightPane"
        Me.pnlRightPane.Size = New System.Drawing.Size(424, 149)
        Me.pnlRightPane.TabIndex = 0
        Me.pnlRightPane.Text = "Button1"
        '
        'pnlWebNav
        '
        Me.pnlWebNav.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlWebNav.Controls.Add(Me.lblResults)
        Me.pnlWebNav.Controls.Add(Me.btnSearchPrevious)
        Me.pnlWebNav.Controls.Add(Me.btnSearchNext)
        Me.pnlWebNav.Location = New System.Drawing.Point(0, 129)
        Me.pnlWebNav.Name = "pnlWebNav"
        Me.pnlWebNav.Padding = New System.Windows.Forms.Padding(0, 0, 7, 0)
        Me.pnlWebNav.Size = New System.Drawing.Size(424, 20)
        Me.pnlWebNav.TabIndex = 5
        '
        'lblResults
        '
        Me.lblResults.AutoEllipsis = True
        Me.lblResults.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblResults.Location = New System.Drawing.Point(65, 0)
        Me.lblResults.Name = "lblResults"
        Me.lblResults.Size = New System.Drawing.Size(287, 20)
        Me.lblResults.TabIndex = 0
        Me.lblResults.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnSearchPrevious
        '
        Me.btnSearchPrevious.Dock = System.Windows.Forms.DockStyle.Left
        Me.btnSearchPrevious.Enabled = False
        Me.btnSearchPrevious.Location = New System.Drawing.Point(0, 0)
        Me.btnSearchPrevious.MaximumSize = New System.Drawing.Size(65, 20)
        Me.btnSearchPrevious.MinimumSize = New System.Drawing.Size(65, 20)
        Me.btnSearchPrevious.Name = "btnSearchPrevious"
        Me.btnSearchPrevious.Size = New System.Drawing.Size(65, 20)
        Me.btnSearchPrevious.TabIndex = 2
        Me.btnSearchPrevious.Text = "Previous"
        Me.btnSearchPrevious.UseVisualStyleBackColor = True
        '
        'btnSearchNext
        '
        Me.btnSearchNext.Dock = System.Windows.Forms.DockStyle.Right
        Me.btnSearchNext.Enabled = False
        Me.btnSearchNext.Location = New System.Drawing.Point(352, 0)
        Me.btnSearchNext.MaximumSize = New System.Drawing.Size(65, 20)
        Me.btnSearchNext.MinimumSize = New System.Drawing.Size(65, 20)
        Me.btnSearchNext.Name = "btnSearchNext"
        Me.btnSearchNext.Size = New System.Drawing.Size(65, 20)
        Me.btnSearchNext.TabIndex = 1
        Me.btnSearchNext.Text = "Next"
        Me.btnSearchNext.UseVisualStyleBackColor = True
        '
        'lvSKUsFound
        '
        Me.lvSKUsFound.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lvSKUsFound.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {ColumnHeader1, ColumnHeader2, ColumnHeader3, ColumnHeader4})
        Me.lvSKUsFound.FullRowSelect = True
        Me.lvSKUsFound.GridLines = True
        Me.lvSKUsFound.HideSelection = False
        Me.lvSKUsFound.Location = New System.Drawing.Point(0, 40)
        Me.lvSKUsFound.MultiSelect = False
        Me.lvSKUsFound.Name = "lvSKUsFound"
        Me.lvSKUsFound.Size = New System.Drawing.Size(416, 86)
        Me.lvSKUsFound.TabIndex = 3
        Me.lvSKUsFound.UseCompatibleStateImageBehavior = False
        Me.lvSKUsFound.View = System.Windows.Forms.View.Details
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.Controls.Add(Me.radioProductName)
        Me.Panel1.Controls.Add(Me.radioSKU)
        Me.Panel1.Controls.Add(Me.cmbView)
        Me.Panel1.Controls.Add(Me.btnSearchSKU)
        Me.Panel1.Controls.Add(Me.cbView)
        Me.Panel1.Controls.Add(Me.tbSKU)
        Me.Panel1.Controls.Add(Me.lblSKU)
        Me.Panel1.Location = New System.Drawing.Point(0, 12)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(416, 23)
        Me.Panel1.TabIndex = 4
        '
        'radioProductName
        '
        Me.radioProductName.AutoSize = True
        Me.radioProductName.Location = New System.Drawing.Point(90, 2)
        Me.radioProductName.Name = "radioProductName"
        Me.radioProductName.Size = New System.Drawing.Size(53, 17)
        Me.radioProductName.TabIndex = 9
        Me.radioProductName.TabStop = True
        Me.radioProductName.Text = "Name"
        Me.radioProductName.UseVisualStyleBackColor = True
        Me.radioProductName.Visible = False
        '
        'radioSKU
        '
        Me.radioSKU.AutoSize = True
        Me.radioSKU.Location = New System.Drawing.Point(18, 2)
        Me.radioSKU.Name = "radioSKU"
        Me.radioSKU.Size = New System.Drawing.Size(47, 17)
        Me.radioSKU.TabIndex = 8
        Me.radioSKU.TabStop = True
        Me.radioSKU.Text = "SKU"
        Me.radioSKU.UseVisualStyleBackColor = True
        Me.radioSKU.Visible = False
        '
        'cmbView
        '
        Me.cmbView.DropDownHeight = 170
        Me.cmbView.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbView.DropDownWidth = 250
        Me.cmbView.Enabled = False
        Me.cmbView.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmbView.FormattingEnabled = True
        Me.cmbView.IntegralHeight = False
        Me.cmbView.Location = New System.Drawing.Point(60, 0)
        Me.cmbView.Name = "cmbView"
        Me.cmbView.Size = New System.Drawing.Size(120, 21)
        Me.cmbView.TabIndex = 0
        '
        'btnSearchSKU
        '
        Me.btnSearchSKU.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSearchSKU.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnSearchSKU.Location = New System.Drawing.Point(352, 0)
        Me.btnSearchSKU.Name = "btnSearchSKU"
        Me.btnSearchSKU.Size = New System.Drawing.Size(64, 21)
        Me.btnSearchSKU.TabIndex = 2
        Me.btnSearchSKU.Text = "&Search"
        '
        'cbView
        '
        Me.cbView.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cbView.Location = New System.Drawing.Point(1, 1)
        Me.cbView.Name = "cbView"
        Me.cbView.Size = New System.Drawing.Size(72, 20)
        Me.cbView.TabIndex = 4
        Me.cbView.Text = "Search:"
        Me.cbView.UseVisualStyleBackColor = True
        '
        'tbSKU
        '
        Me.tbSKU.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbSKU.Location = New System.Drawing.Point(318, 0)
        Me.tbSKU.MaxLength = 50
        Me.tbSKU.Name = "tbSKU"
        Me.tbSKU.Size = New System.Drawing.Size(28, 20)
        Me.tbSKU.TabIndex = 2
        '
        'lblSKU
        '
        Me.lblSKU.Location = New System.Drawing.Point(183, 0)
        Me.lblSKU.Name = "lblSKU"
        Me.lblSKU.Size = New System.Drawing.Size(133, 20)
        Me.lblSKU.TabIndex = 0
        Me.lblSKU.Text = "&Product Name or SKU:"
        Me.lblSKU.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'pnlLeftPane
        '
        Me.pnlLeftPane.Controls.Add(Me.tcImages)
        Me.pnlLeftPane.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlLeftPane.Location = New System.Drawing.Point(0, 0)
        Me.pnlLeftPane.Margin = New System.Windows.Forms.Padding(0)
        Me.pnlLeftPane.Name = "pnlLeftPane"
        Me.tblLayout.SetRowSpan(Me.pnlLeftPane, 2)
        Me.pnlLeftPane.Size = New System.Drawing.Size(423, 178)
        Me.pnlLeftPane.TabIndex = 2
        '
        'tcImages
        '
        Me.tcImages.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tcImages.Controls.Add(Me.tpLocal)
        Me.tcImages.Controls.Add(Me.tpWeb)
        Me.tcImages.Controls.Add(Me.tpFtp)
        Me.tcImages.Controls.Add(Me.tpWebPage)
        Me.tcImages.Controls.Add(Me.tpHttp)
        Me.tcImages.Location = New System.Drawing.Point(3, 3)
        Me.tcImages.Name = "tcImages"
        Me.tcImages.SelectedIndex = 0
        Me.tcImages.Size = New System.Drawing.Size(417, 172)
        Me.tcImages.TabIndex = 0
        '
        'tpLocal
        '
        Me.tpLocal.Controls.Add(Me.lvExpl)
        Me.tpLocal.Controls.Add(Me.TableLayoutPanel2)
        Me.tpLocal.Location = New System.Drawing.Point(4, 22)
        Me.tpLocal.Name = "tpLocal"
        Me.tpLocal.Padding = New System.Windows.Forms.Padding(3)
        Me.tpLocal.Size = New System.Drawing.Size(409, 146)
        Me.tpLocal.TabIndex = 0
        Me.tpLocal.Text = "Local Image Source"
        Me.tpLocal.UseVisualStyleBackColor = True
        '
        'lvExpl
        '
        Me.lvExpl.AllowDrop = True
        Me.lvExpl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lvExpl.Location = New System.Drawing.Point(3, 56)
        Me.lvExpl.Name = "lvExpl"
        Me.lvExpl.Size = New System.Drawing.Size(403, 87)
        Me.lvExpl.TabIndex = 7
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.AutoSize = True
        Me.TableLayoutPanel2.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel2.ColumnCount = 4
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel2.Controls.Add(Me.Panel4, 1, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.lblSrc, 0, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.cmbSort, 3, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.cbSort, 2, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.Label1, 0, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.Panel3, 1, 1)
        Me.TableLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(3, 3)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 2
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(403, 53)
        Me.TableLayoutPanel2.TabIndex = 8
        '
        'Panel4
        '
        Me.Panel4.AutoSize = True
        Me.TableLayoutPanel2.SetColumnSpan(Me.Panel4, 3)
        Me.Panel4.Controls.Add(Me.tbFolder)
        Me.Panel4.Controls.Add(Me.btnBrowse)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel4.Location = New System.Drawing.Point(107, 3)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(293, 20)
        Me.Panel4.TabIndex = 9
        '
        'tbFolder
        '
        Me.tbFolder.Dock = System.Windows.Forms.DockStyle.Top
        Me.tbFolder.Location = New System.Drawing.Point(0, 0)
        Me.tbFolder.Margin = New System.Windows.Forms.Padding(0)
        Me.tbFolder.Name = "tbFolder"
        Me.tbFolder.Size = New System.Drawing.Size(229, 20)
        Me.tbFolder.TabIndex = 1
        '
        'btnBrowse
        '
        Me.btnBrowse.Dock = System.Windows.Forms.DockStyle.Right
        Me.btnBrowse.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnBrowse.Location = New System.Drawing.Point(229, 0)
        Me.btnBrowse.Margin = New System.Windows.Forms.Padding(0)
        Me.btnBrowse.Name = "btnBrowse"
        Me.btnBrowse.Size = New System.Drawing.Size(64, 20)
        Me.btnBrowse.TabIndex = 2
        Me.btnBrowse.Text = "&Browse"
        '
        'lblSrc
        '
        Me.lblSrc.AutoSize = True
        Me.lblSrc.Dock = System.Windows.Forms.DockStyle.Right
        Me.lblSrc.Location = New System.Drawing.Point(3, 3)
        Me.lblSrc.Margin = New System.Windows.Forms.Padding(3)
        Me.lblSrc.Name = "lblSrc"
        Me.lblSrc.Size = New System.Drawing.Size(98, 20)
        Me.lblSrc.TabIndex = 0
        Me.lblSrc.Text = "Image Source Path"
        Me.lblSrc.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmbSort
        '
        Me.cmbSort.Dock = System.Windows.Forms.DockStyle.Top
        Me.cmbSort.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSort.Enabled = False
        Me.cmbSort.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmbSort.FormattingEnabled = True
        Me.cmbSort.Items.AddRange(New Object() {"Name (A-Z)", "Name (Z-A)", "-------------", "Newer first", "Older first", "-------------", "Larger first", "Smaller first", "-------------", "By file type"})
        Me.cmbSort.Location = New System.Drawing.Point(287, 29)
        Me.cmbSort.MaxDropDownItems = 80
        Me.cmbSort.Name = "cmbSort"
        Me.cmbSort.Size = New System.Drawing.Size(113, 21)
        Me.cmbSort.TabIndex = 6
        '
        'cbSort
        '
        Me.cbSort.AutoSize = True
        Me.cbSort.Dock = System.Windows.Forms.DockStyle.Right
        Me.cbSort.Location = New System.Drawing.Point(233, 29)
        Me.cbSort.Margin = New System.Windows.Forms.Padding(10, 3, 3, 3)
        Me.cbSort.Name = "cbSort"
        Me.cbSort.Size = New System.Drawing.Size(48, 21)
        Me.cbSort.TabIndex = 5
        Me.cbSort.Text = "Sort:"
        Me.cbSort.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Right
        Me.Label1.Location = New System.Drawing.Point(27, 26)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(74, 27)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Filter by Name"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Panel3
        '
        Me.Panel3.AutoSize = True
        Me.Panel3.Controls.Add(Me.tbFilter)
        Me.Panel3.Controls.Add(Me.btnFilterClear)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel3.Location = New System.Drawing.Point(107, 29)
        Me.Panel3.MaximumSize = New System.Drawing.Size(210, 50)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(113, 20)
        Me.Panel3.TabIndex = 4
        '
        'tbFilter
        '
        Me.tbFilter.Dock = System.Windows.Forms.DockStyle.Top
        Me.tbFilter.Location = New System.Drawing.Point(0, 0)
        Me.tbFilter.Margin = New System.Windows.Forms.Padding(1)
        Me.tbFilter.Name = "tbFilter"
        Me.tbFilter.Size = New System.Drawing.Size(92, 20)
        Me.tbFilter.TabIndex = 0
        '
        'btnFilterClear
        '
        Me.btnFilterClear.Dock = System.Windows.Forms.DockStyle.Right
        Me.btnFilterClear.Image = CType(resources.GetObject("btnFilterClear.Image"), System.Drawing.Image)
        Me.btnFilterClear.Location = New System.Drawing.Point(92, 0)
        Me.btnFilterClear.Margin = New System.Windows.Forms.Padding(0)
        Me.btnFilterClear.Name = "btnFilterClear"
        Me.btnFilterClear.Size = New System.Drawing.Size(21, 20)
        Me.btnFilterClear.TabIndex = 1
        Me.toolTip.SetToolTip(Me.btnFilterClear, "Clear filter")
        Me.btnFilterClear.UseVisualStyleBackColor = True
        Me.btnFilterClear.Visible = False
        '
        'tpWeb
        '
        Me.tpWeb.Controls.Add(Me.tbSearchWeb)
        Me.tpWeb.Controls.Add(Me.rbSearchWebAll)
        Me.tpWeb.Controls.Add(Me.rbSearchWebMSN)
        Me.tpWeb.Controls.Add(Me.rbSearchWebFlickr)
        Me.tpWeb.Controls.Add(Me.rbSearchWebGoogle)
        Me.tpWeb.Controls.Add(Me.btnSearchWeb)
        Me.tpWeb.Controls.Add(Me.tlpSearchWeb)
        Me.tpWeb.Controls.Add(Me.lvWeb)
        Me.tpWeb.Location = New System.Drawing.Point(4, 22)
        Me.tpWeb.Name = "tpWeb"
        Me.tpWeb.Padding = New System.Windows.Forms.Padding(3)
        Me.tpWeb.Size = New System.Drawing.Size(409, 146)
        Me.tpWeb.TabIndex = 1
        Me.tpWeb.Text = "Internet"
        Me.tpWeb.UseVisualStyleBackColor = True
        '
        'tbSearchWeb
        '
        Me.tbSearchWeb.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbSearchWeb.Location = New System.Drawing.Point(215, 5)
        Me.tbSearchWeb.Name = "tbSearchWeb"
        Me.tbSearchWeb.Size = New System.Drawing.Size(120, 20)
        Me.tbSearchWeb.TabIndex = 4
        '
        'rbSearchWebAll
        '
        Me.rbSearchWebAll.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.rbSearchWebAll.Location = New System.Drawing.Point(170, 5)
        Me.rbSearchWebAll.Name = "rbSearchWebAll"
        Me.rbSearchWebAll.Size = New System.Drawing.Size(39, 19)
        Me.rbSearchWebAll.TabIndex = 3
        Me.rbSearchWebAll.Text = "&All"
        Me.rbSearchWebAll.UseVisualStyleBackColor = True
        '
        'rbSearchWebMSN
        '
        Me.rbSearchWebMSN.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.rbSearchWebMSN.Location = New System.Drawing.Point(114, 5)
        Me.rbSearchWebMSN.Name = "rbSearchWebMSN"
        Me.rbSearchWebMSN.Size = New System.Drawing.Size(50, 19)
        Me.rbSearchWebMSN.TabIndex = 2
        Me.rbSearchWebMSN.Text = "&MSN"
        Me.rbSearchWebMSN.UseVisualStyleBackColor = True
        '
        'rbSearchWebFlickr
        '
        Me.rbSearchWebFlickr.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.rbSearchWebFlickr.Location = New System.Drawing.Point(64, 5)
        Me.rbSearchWebFlickr.Name = "rbSearchWebFlickr"
        Me.rbSearchWebFlickr.Size = New System.Drawing.Size(50, 19)
        Me.rbSearchWebFlickr.TabIndex = 1
        Me.rbSearchWebFlickr.Text = "&Flickr"
        Me.rbSearchWebFlickr.UseVisualStyleBackColor = True
        '
        'rbSearchWebGoogle
        '
        Me.rbSearchWebGoogle.Checked = True
        Me.rbSearchWebGoogle.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.rbSearchWebGoogle.Location = New System.Drawing.Point(6, 5)
        Me.rbSearchWebGoogle.Name = "rbSearchWebGoogle"
        Me.rbSearchWebGoogle.Size = New System.Drawing.Size(62, 19)
        Me.rbSearchWebGoogle.TabIndex = 0
        Me.rbSearchWebGoogle.TabStop = True
        Me.rbSearchWebGoogle.Text = "&Google"
        Me.rbSearchWebGoogle.UseVisualStyleBackColor = True
        '
        'btnSearchWeb
        '
        Me.btnSearchWeb.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSearchWeb.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnSearchWeb.Location = New System.Drawing.Point(340, 5)
        Me.btnSearchWeb.Name = "btnSearchWeb"
        Me.btnSearchWeb.Size = New System.Drawing.Size(64, 20)
        Me.btnSearchWeb.TabIndex = 5
        Me.btnSearchWeb.Text = "Sear&ch"
        '
        'tlpSearchWeb
        '
        Me.tlpSearchWeb.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tlpSearchWeb.ColumnCount = 3
        Me.tlpSearchWeb.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.tlpSearchWeb.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.tlpSearchWeb.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.tlpSearchWeb.Controls.Add(Me.lvWebMSN, 0, 0)
        Me.tlpSearchWeb.Controls.Add(Me.lvWebFlickr, 0, 0)
        Me.tlpSearchWeb.Controls.Add(Me.lvWebGoogle, 0, 0)
        Me.tlpSearchWeb.Location = New System.Drawing.Point(5, 30)
        Me.tlpSearchWeb.Name = "tlpSearchWeb"
        Me.tlpSearchWeb.RowCount = 1
        Me.tlpSearchWeb.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpSearchWeb.Size = New System.Drawing.Size(400, 111)
        Me.tlpSearchWeb.TabIndex = 7
        Me.tlpSearchWeb.Visible = False
        '
        'lvWebMSN
        '
        Me.lvWebMSN.AllowDrop = True
        Me.lvWebMSN.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lvWebMSN.Location = New System.Drawing.Point(269, 3)
        Me.lvWebMSN.Name = "lvWebMSN"
        Me.lvWebMSN.Size = New System.Drawing.Size(128, 105)
        Me.lvWebMSN.TabIndex = 9
        '
        'lvWebFlickr
        '
        Me.lvWebFlickr.AllowDrop = True
        Me.lvWebFlickr.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lvWebFlickr.Location = New System.Drawing.Point(136, 3)
        Me.lvWebFlickr.Name = "lvWebFlickr"
        Me.lvWebFlickr.Size = New System.Drawing.Size(127, 105)
        Me.lvWebFlickr.TabIndex = 8
        '
        'lvWebGoogle
        '
        Me.lvWebGoogle.AllowDrop = True
        Me.lvWebGoogle.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lvWebGoogle.Location = New System.Drawing.Point(3, 3)
        Me.lvWebGoogle.Name = "lvWebGoogle"
        Me.lvWebGoogle.Size = New System.Drawing.Size(127, 105)
        Me.lvWebGoogle.TabIndex = 7
        '
        'lvWeb
        '
        Me.lvWeb.AllowDrop = True
        Me.lvWeb.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lvWeb.Location = New System.Drawing.Point(5, 30)
        Me.lvWeb.Name = "lvWeb"
        Me.lvWeb.Size = New System.Drawing.Size(400, 111)
        Me.lvWeb.TabIndex = 6
        '
        'tpFtp
        '
        Me.tpFtp.Controls.Add(Me.btnBrowseFtp)
        Me.tpFtp.Controls.Add(Me.lvExplFtp)
        Me.tpFtp.Location = New System.Drawing.Point(4, 22)
        Me.tpFtp.Name = "tpFtp"
        Me.tpFtp.Padding = New System.Windows.Forms.Padding(3)
        Me.tpFtp.Size = New System.Drawing.Size(409, 146)
        Me.tpFtp.TabIndex = 0
        Me.tpFtp.Text = "FTP"
        Me.tpFtp.UseVisualStyleBackColor = True
        '
        'btnBrowseFtp
        '
        Me.btnBrowseFtp.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnBrowseFtp.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnBrowseFtp.Location = New System.Drawing.Point(340, 5)
        Me.btnBrowseFtp.Name = "btnBrowseFtp"
        Me.btnBrowseFtp.Size = New System.Drawing.Size(64, 20)
        Me.btnBrowseFtp.TabIndex = 2
        Me.btnBrowseFtp.Text = "&List"
        '
        'lvExplFtp
        '
        Me.lvExplFtp.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lvExplFtp.Location = New System.Drawing.Point(5, 4)
        Me.lvExplFtp.Name = "lvExplFtp"
        Me.lvExplFtp.Size = New System.Drawing.Size(400, 136)
        Me.lvExplFtp.TabIndex = 7
        '
        'tpWebPage
        '
        Me.tpWebPage.Location = New System.Drawing.Point(4, 22)
        Me.tpWebPage.Name = "tpWebPage"
        Me.tpWebPage.Padding = New System.Windows.Forms.Padding(3)
        Me.tpWebPage.Size = New System.Drawing.Size(409, 146)
        Me.tpWebPage.TabIndex = 0
        Me.tpWebPage.Text = "Web Page"
        Me.tpWebPage.UseVisualStyleBackColor = True
        '
        'tpHttp
        '
        Me.tpHttp.Location = New System.Drawing.Point(4, 22)
        Me.tpHttp.Name = "tpHttp"
        Me.tpHttp.Padding = New System.Windows.Forms.Padding(3)
        Me.tpHttp.Size = New System.Drawing.Size(409, 146)
        Me.tpHttp.TabIndex = 0
        Me.tpHttp.Text = "URL"
        Me.tpHttp.UseVisualStyleBackColor = True
        '
        'pnlDetailsProgress
        '
        Me.pnlDetailsProgress.Controls.Add(Me.pbImages)
        Me.pnlDetailsProgress.Controls.Add(Me.btnStopImages)
        Me.pnlDetailsProgress.Controls.Add(Me.lblImages)
        Me.pnlDetailsProgress.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlDetailsProgress.Location = New System.Drawing.Point(426, 395)
        Me.pnlDetailsProgress.Name = "pnlDetailsProgress"
        Me.pnlDetailsProgress.Size = New System.Drawing.Size(418, 24)
        Me.pnlDetailsProgress.TabIndex = 3
        '
        'pbImages
        '
        Me.pbImages.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pbImages.Location = New System.Drawing.Point(104, 3)
        Me.pbImages.Name = "pbImages"
        Me.pbImages.Size = New System.Drawing.Size(235, 13)
        Me.pbImages.TabIndex = 2
        '
        'btnStopImages
        '
        Me.btnStopImages.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnStopImages.Enabled = False
        Me.btnStopImages.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnStopImages.Location = New System.Drawing.Point(347, 0)
        Me.btnStopImages.Name = "btnStopImages"
        Me.btnStopImages.Size = New System.Drawing.Size(64, 20)
        Me.btnStopImages.TabIndex = 0
        Me.btnStopImages.Text = "S&top"
        '
        'lblImages
        '
        Me.lblImages.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblImages.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblImages.Location = New System.Drawing.Point(3, 3)
        Me.lblImages.Name = "lblImages"
        Me.lblImages.Size = New System.Drawing.Size(406, 16)
        Me.lblImages.TabIndex = 1
        Me.lblImages.Text = "Ready"
        '
        'pnlLegendProgress
        '
        Me.pnlLegendProgress.Controls.Add(Me.pbLeftView)
        Me.pnlLegendProgress.Controls.Add(Me.btnStop)
        Me.pnlLegendProgress.Controls.Add(Me.lblLegend)
        Me.pnlLegendProgress.Controls.Add(Me.Panel2)
        Me.pnlLegendProgress.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlLegendProgress.Location = New System.Drawing.Point(3, 395)
        Me.pnlLegendProgress.Name = "pnlLegendProgress"
        Me.pnlLegendProgress.Size = New System.Drawing.Size(417, 24)
        Me.pnlLegendProgress.TabIndex = 4
        '
        'pbLeftView
        '
        Me.pbLeftView.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pbLeftView.Location = New System.Drawing.Point(105, 3)
        Me.pbLeftView.Name = "pbLeftView"
        Me.pbLeftView.Size = New System.Drawing.Size(235, 13)
        Me.pbLeftView.TabIndex = 2
        '
        'btnStop
        '
        Me.btnStop.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnStop.Enabled = False
        Me.btnStop.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnStop.Location = New System.Drawing.Point(348, 0)
        Me.btnStop.Name = "btnStop"
        Me.btnStop.Size = New System.Drawing.Size(64, 20)
        Me.btnStop.TabIndex = 3
        Me.btnStop.Text = "S&top"
        '
        'lblLegend
        '
        Me.lblLegend.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblLegend.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblLegend.Location = New System.Drawing.Point(29, 3)
        Me.lblLegend.Name = "lblLegend"
        Me.lblLegend.Size = New System.Drawing.Size(70, 16)
        Me.lblLegend.TabIndex = 1
        Me.lblLegend.Text = "Used Images"
        '
        'Panel2
        '
        Me.Panel2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Panel2.BackColor = System.Drawing.Color.Tomato
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel2.Location = New System.Drawing.Point(6, 1)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(18, 18)
        Me.Panel2.TabIndex = 0
        '
        'pnlImageZoom
        '
        Me.pnlImageZoom.Controls.Add(Me.btnWatermark)
        Me.pnlImageZoom.Controls.Add(Me.btnCrop)
        Me.pnlImageZoom.Controls.Add(Me.btnEdit)
        Me.pnlImageZoom.Controls.Add(Me.btnCloseZoom)
        Me.pnlImageZoom.Controls.Add(Me.lblImageZoomPath)
        Me.pnlImageZoom.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlImageZoom.Location = New System.Drawing.Point(3, 181)
        Me.pnlImageZoom.Name = "pnlImageZoom"
        Me.pnlImageZoom.Size = New System.Drawing.Size(417, 208)
        Me.pnlImageZoom.TabIndex = 0
        Me.pnlImageZoom.Tag = ""
        '
        'btnWatermark
        '
        Me.btnWatermark.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnWatermark.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnWatermark.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnWatermark.Location = New System.Drawing.Point(345, -1)
        Me.btnWatermark.Name = "btnWatermark"
        Me.btnWatermark.Size = New System.Drawing.Size(54, 16)
        Me.btnWatermark.TabIndex = 3
        Me.btnWatermark.Text = "Watermark"
        Me.btnWatermark.UseVisualStyleBackColor = False
        Me.btnWatermark.Visible = False
        '
        'btnCrop
        '
        Me.btnCrop.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCrop.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCrop.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCrop.Location = New System.Drawing.Point(315, -1)
        Me.btnCrop.Name = "btnCrop"
        Me.btnCrop.Size = New System.Drawing.Size(29, 16)
        Me.btnCrop.TabIndex = 2
        Me.btnCrop.Text = "Crop"
        Me.btnCrop.UseVisualStyleBackColor = False
        Me.btnCrop.Visible = False
        '
        'btnEdit
        '
        Me.btnEdit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnEdit.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnEdit.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnEdit.Location = New System.Drawing.Point(285, -1)
        Me.btnEdit.Name = "btnEdit"
        Me.btnEdit.Size = New System.Drawing.Size(29, 16)
        Me.btnEdit.TabIndex = 1
        Me.btnEdit.Text = "Edit"
        Me.btnEdit.UseVisualStyleBackColor = False
        Me.btnEdit.Visible = False
        '
        'btnCloseZoom
        '
        Me.btnCloseZoom.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCloseZoom.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.btnCloseZoom.Image = CType(resources.GetObject("btnCloseZoom.Image"), System.Drawing.Image)
        Me.btnCloseZoom.Location = New System.Drawing.Point(401, -1)
        Me.btnCloseZoom.Name = "btnCloseZoom"
        Me.btnCloseZoom.Size = New System.Drawing.Size(16, 16)
        Me.btnCloseZoom.TabIndex = 4
        Me.toolTip.SetToolTip(Me.btnCloseZoom, "Close image preview")
        Me.btnCloseZoom.UseVisualStyleBackColor = False
        '
        'lblImageZoomPath
        '
        Me.lblImageZoomPath.AutoSize = True
        Me.lblImageZoomPath.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblImageZoomPath.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lblImageZoomPath.Location = New System.Drawing.Point(0, 0)
        Me.lblImageZoomPath.Name = "lblImageZoomPath"
        Me.lblImageZoomPath.Size = New System.Drawing.Size(65, 14)
        Me.lblImageZoomPath.TabIndex = 0
        Me.lblImageZoomPath.Text = "Image URL"
        '
        'cmnuProducts
        '
        Me.cmnuProducts.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.cmniEditProduct})
        '
        'cmniEditProduct
        '
        Me.cmniEditProduct.Index = 0
        Me.cmniEditProduct.Text = "Edit Product"
        '
        'ofdOCR
        '
        Me.ofdOCR.DefaultExt = "pdf"
        Me.ofdOCR.Filter = "Images and PDF Files|*.jpg;*.jpeg;*.bmp;*.gif;*.png;*.pdf|Images|*.jpg;*.jpeg;*.bmp;*.gif;*.png|PDF Files|*.pdf|All Files|*.*"
        Me.ofdOCR.Multiselect = True
        Me.ofdOCR.RestoreDirectory = True
        '
        'timerHideDetails
        '
        Me.timerHideDetails.Interval = 200
        '
        'piThumbnail
        '
        Me.piThumbnail.AllowDrop = True
        Me.piThumbnail.Caption = ""
        Me.piThumbnail.CompanyImages = Nothing
        Me.piThumbnail.Description = "Thumbnail"
        Me.piThumbnail.Dimensions = New System.Drawing.Size(0, 0)
        Me.piThumbnail.Dpi = New System.Drawing.SizeF(0.0!, 0.0!)
        Me.piThumbnail.FileName = ""
        Me.piThumbnail.FileType = ImageBridge.SCOrdersWebService.FileType.Image
        Me.piThumbnail.Hovered = False
        Me.piThumbnail.ImageID = -1
        Me.piThumbnail.ImageSource = Nothing
        Me.piThumbnail.IncludeInListing = False
        Me.piThumbnail.IsBaseImage = False
        Me.piThumbnail.IsBaseImageBox = False
        Me.piThumbnail.IsDefault = False
        Me.piThumbnail.IsDefaultBox = False
        Me.piThumbnail.IsDualDefaultMain = False
        Me.piThumbnail.IsMainDescriptionBox = False
        Me.piThumbnail.IsMainDescriptionImage = False
        Me.piThumbnail.IsSmallImage = False
        Me.piThumbnail.IsSmallImageBox = False
        Me.piThumbnail.IsSupplementBox = False
        Me.piThumbnail.IsSupplementImage = False
        Me.piThumbnail.IsThumbnail = True
        Me.piThumbnail.IsThumbnailBox = True
        Me.piThumbnail.Location = New System.Drawing.Point(32, 149)
        Me.piThumbnail.Margin = New System.Windows.Forms.Padding(0)
        Me.piThumbnail.Name = "piThumbnail"
        Me.piThumbnail.OriginalFilename = Nothing
        Me.piThumbnail.OriginalImageFileName = ""
        Me.piThumbnail.OriginalImageID = -1
        Me.piThumbnail.ProductID = ""
        Me.piThumbnail.Removed = False
        Me.piThumbnail.ShowImageOnly = False
        Me.piThumbnail.Size = New System.Drawing.Size(195, 128)
        Me.piThumbnail.SupplementBoxOrder = -1
        Me.piThumbnail.SupplementImageOrder = 0
        Me.piThumbnail.TabIndex = 2
        Me.piThumbnail.Visible = False
        '
        'MainMenuStrip
        '
        Me.MainMenuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.miApp, Me.miHelp})
        Me.MainMenuStrip.Location = New System.Drawing.Point(0, 0)
        Me.MainMenuStrip.Name = "MainMenuStrip"
        Me.MainMenuStrip.Size = New System.Drawing.Size(847, 24)
        Me.MainMenuStrip.TabIndex = 3
        Me.MainMenuStrip.Text = "MenuStrip1"
        '
        'miApp
        '
        Me.miApp.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnBrowseSrc, Me.btnRefrSrc, Me.ToolStripSeparator1, Me.miSearchSKU, Me.miOCR, Me.miSepEditProduct, Me.miEditProduct, Me.miCreateBundlePhoto, Me.ToolStripSeparator3, Me.miOptionsGeneral, Me.miImportExport, Me.miOptionsSizeReq, Me.ToolStripSeparator4, Me.miFileExit})
        Me.miApp.Name = "miApp"
        Me.miApp.Size = New System.Drawing.Size(80, 20)
        Me.miApp.Text = "Application"
        '
        'btnBrowseSrc
        '
        Me.btnBrowseSrc.Name = "btnBrowseSrc"
        Me.btnBrowseSrc.Size = New System.Drawing.Size(262, 22)
        Me.btnBrowseSrc.Text = "&Browse for Image Source Path..."
        '
        'btnRefrSrc
        '
        Me.btnRefrSrc.Name = "btnRefrSrc"
        Me.btnRefrSrc.Size = New System.Drawing.Size(262, 22)
        Me.btnRefrSrc.Text = "&Refresh Image Source View"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(259, 6)
        '
        'miSearchSKU
        '
        Me.miSearchSKU.Name = "miSearchSKU"
        Me.miSearchSKU.Size = New System.Drawing.Size(262, 22)
        Me.miSearchSKU.Text = "&Search for Product Name or SKU..."
        '
        'miOCR
        '
        Me.miOCR.Name = "miOCR"
        Me.miOCR.Size = New System.Drawing.Size(262, 22)
        Me.miOCR.Text = "Select Images or &PDF Files to OCR..."
        '
        'miSepEditProduct
        '
        Me.miSepEditProduct.Name = "miSepEditProduct"
        Me.miSepEditProduct.Size = New System.Drawing.Size(259, 6)
        '
        'miEditProduct
        '
        Me.miEditProduct.Name = "miEditProduct"
        Me.miEditProduct.Size = New System.Drawing.Size(262, 22)
        Me.miEditProduct.Text = "Edit Product"
        '
        'miCreateBundlePhoto
        '
        Me.miCreateBundlePhoto.Name = "miCreateBundlePhoto"
        Me.miCreateBundlePhoto.Size = New System.Drawing.Size(262, 22)
        Me.miCreateBundlePhoto.Text = "Create Bundle Photo"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(259, 6)
        '
        'miOptionsGeneral
        '
        Me.miOptionsGeneral.Name = "miOptionsGeneral"
        Me.miOptionsGeneral.Size = New System.Drawing.Size(262, 22)
        Me.miOptionsGeneral.Text = "&Options"
        '
        'miImportExport
        '
        Me.miImportExport.Name = "miImportExport"
        Me.miImportExport.Size = New System.Drawing.Size(262, 22)
        Me.miImportExport.Text = "&Import/Export Settings..."
        '
        'miOptionsSizeReq
        '
        Me.miOptionsSizeReq.Name = "miOptionsSizeReq"
        Me.miOptionsSizeReq.Size = New System.Drawing.Size(262, 22)
        Me.miOptionsSizeReq.Text = "&Configure Image Size Requirements"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(259, 6)
        '
        'miFileExit
        '
        Me.miFileExit.Name = "miFileExit"
        Me.miFileExit.Size = New System.Drawing.Size(262, 22)
        Me.miFileExit.Text = "E&xit"
        '
        'miHelp
        '
        Me.miHelp.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.miHelpAbout})
        Me.miHelp.Name = "miHelp"
        Me.miHelp.Size = New System.Drawing.Size(44, 20)
        Me.miHelp.Text = "Help"
        '
        'miHelpAbout
        '
        Me.miHelpAbout.Name = "miHelpAbout"
        Me.miHelpAbout.Size = New System.Drawing.Size(186, 22)
        Me.miHelpAbout.Text = "&About Imagebridge..."
        '
        'pnlMain
        '
        Me.pnlMain.Controls.Add(Me.tblLayout)
        Me.pnlMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlMain.Location = New System.Drawing.Point(0, 24)
        Me.pnlMain.Margin = New System.Windows.Forms.Padding(0)
        Me.pnlMain.Name = "pnlMain"
        Me.pnlMain.Size = New System.Drawing.Size(847, 422)
        Me.pnlMain.TabIndex = 4
        '
        'frmRoot
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(847, 446)
        Me.Controls.Add(Me.piThumbnail)
        Me.Controls.Add(Me.pnlMain)
        Me.Controls.Add(Me.MainMenuStrip)
        Me.Menu = Me.mnuMain
        Me.MinimumSize = New System.Drawing.Size(784, 485)
        Me.Name = "frmRoot"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Evnolia - Imagebridge"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.tblLayout.ResumeLayout(False)
        Me.pnlBottomRight.ResumeLayout(False)
        Me.pnlDetails.ResumeLayout(False)
        Me.pnlImages.ResumeLayout(False)
        Me.pnlImages.PerformLayout()
        Me.pnlOtherRecycle.ResumeLayout(False)
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.pnlViewCompanyInfo.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pnlViewSelection, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlViewSelection.Panel1.ResumeLayout(False)
        Me.pnlViewSelection.Panel1.PerformLayout()
        Me.pnlViewSelection.Panel2.ResumeLayout(False)
        Me.pnlViewSelection.Panel2.PerformLayout()
        CType(Me.pnlViewSelection, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlViewSelection.ResumeLayout(False)
        Me.pnlRightPane.ResumeLayout(False)
        Me.pnlWebNav.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.pnlLeftPane.ResumeLayout(False)
        Me.tcImages.ResumeLayout(False)
        Me.tpLocal.ResumeLayout(False)
        Me.tpLocal.PerformLayout()
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.TableLayoutPanel2.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.tpWeb.ResumeLayout(False)
        Me.tpWeb.PerformLayout()
        Me.tlpSearchWeb.ResumeLayout(False)
        Me.tpFtp.ResumeLayout(False)
        Me.pnlDetailsProgress.ResumeLayout(False)
        Me.pnlLegendProgress.ResumeLayout(False)
        Me.pnlImageZoom.ResumeLayout(False)
        Me.pnlImageZoom.PerformLayout()
        Me.MainMenuStrip.ResumeLayout(False)
        Me.MainMenuStrip.PerformLayout()
        Me.pnlMain.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
