' Declares the main form's state: designer-built menus, image-source tabs for local, HTTP, FTP,
' web search and web page, product search controls, image panels and a zoom pane. It also holds
' fields for the zoomed image, saved view settings, worker threads and a real-time support client.
' Only constants and fields are declared here, with no methods. The controls are Friend
' WithEvents, so any code in the assembly can reach them and handlers can bind to their events
' through Handles clauses.
Imports ShipBridge.Usb.Device
Imports System.Web
Imports System.Web.Services
Imports System.Drawing
Imports System.Drawing.Imaging
Imports System.Data.SqlClient
Imports ImageBridge.EvnoLiaAPI
Imports System.Net.Mime.MediaTypeNames
Imports Microsoft.WindowsAPICodePack.Dialogs
Imports iTextSharp.text
Imports iTextSharp.text.pdf
Imports ImageBridge.BigCommerceAPI
Imports ImageBridge.EbayAPI
Imports ShipBridge.Extensibility
Imports System.ComponentModel
Imports Telerik.WinControls.Data
Imports Telerik.WinControls
Imports System.Threading
Imports System.Text.RegularExpressions
Imports System.Xml.Serialization
Imports EvnoLia.RealTimeSupport.Client.WinForms
Imports System.Security.Authentication
Imports System.Windows.Forms.VisualStyles
Imports System.Net.Http
Imports Microsoft.VisualBasic.Logging
Imports EvnoLia.RealTimeActivity
Imports System.Text.Json

Partial Public Class frmRoot
    Inherits Form


    ''' <summary>
    ''' &amp;HC00 and &amp;H300 are the numeric values of the SslProtocols.Tls12 and
    ''' SslProtocols.Tls11 members. CType gives them the enum type so they combine with Or like any
    ''' SslProtocols value; for example, Tls12 Or Tls11 yields &amp;HF00.
    ''' </summary>
    Private Const Tls12 As SslProtocols = CType(&HC00, SslProtocols)
    Private Const Tls11 As SslProtocols = CType(&H300, SslProtocols)

#Region " Windows Form Designer generated code "

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' With WithEvents, assigning a new object to one of these fields detaches the Handles-bound
    ''' handlers from the old object and attaches them to the new one. Code that swaps a control
    ''' must assign the field, not just add the control to a container.
    ''' </summary>
    Friend WithEvents MainMenuStrip As MenuStrip
    Friend WithEvents miApp As ToolStripMenuItem
    Friend WithEvents btnBrowseSrc As ToolStripMenuItem
    Friend WithEvents btnRefrSrc As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As ToolStripSeparator
    Friend WithEvents miSearchSKU As ToolStripMenuItem
    Friend WithEvents miOCR As ToolStripMenuItem
    Friend WithEvents miSepEditProduct As ToolStripSeparator
    Friend WithEvents miEditProduct As ToolStripMenuItem
    Friend WithEvents miCreateBundlePhoto As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As ToolStripSeparator
    Friend WithEvents miOptionsGeneral As ToolStripMenuItem
    Friend WithEvents miHelp As ToolStripMenuItem
    Friend WithEvents miHelpAbout As ToolStripMenuItem
    Friend WithEvents miImportExport As ToolStripMenuItem
    Friend WithEvents miOptionsSizeReq As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator4 As ToolStripSeparator
    Friend WithEvents miFileExit As ToolStripMenuItem
    Friend WithEvents pnlMain As Panel
    Friend WithEvents mnuMain As System.Windows.Forms.MainMenu
    Friend WithEvents tblLayout As TableLayoutPanel
    Friend WithEvents pnlRightPane As Panel
    Friend WithEvents lvSKUsFound As ListView
    Friend WithEvents btnSearchSKU As Button
    Friend WithEvents tbSKU As TextBox
    Friend WithEvents lblSKU As Label
    Friend WithEvents pbLeftView As ProgressBar
    Friend WithEvents btnStop As Button
    Friend WithEvents pnlDetails As Panel
    Friend WithEvents lblLegend As Label
    Friend WithEvents Panel2 As Panel
    Friend WithEvents lblProductName As Label
    Friend WithEvents lblImgCounter As Label
    Friend WithEvents pnlpiSup As ProductImagePanel
    Friend WithEvents pnlImages As Panel
    Friend WithEvents piGallery As ProductImage
    Friend WithEvents piMainDesc As ProductImage
    Friend WithEvents TableLayoutPanel1 As TableLayoutPanel
    Friend WithEvents pnlOtherRecycle As Panel
    Friend WithEvents pnlpiOther As ProductImagePanel
    Friend WithEvents piRecycler As ProductImageRecycler
    Friend WithEvents pnlDetailsProgress As Panel
    Friend WithEvents pbImages As ProgressBar
    Friend WithEvents btnStopImages As Button
    Friend WithEvents lblImages As Label
    Friend WithEvents pnlLegendProgress As Panel
    Friend WithEvents pnlImageZoom As Panel
    Friend WithEvents lblImageZoomPath As Label
    Friend WithEvents toolTip As ToolTip
    Friend WithEvents btnCloseZoom As Button
    Friend WithEvents pnlLeftPane As Panel
    Friend WithEvents btnBrowse As Button
    Friend WithEvents btnBrowseFtp As Button
    Friend WithEvents tbFolder As TextBox
    Friend WithEvents lvExpl As ThumbnailListView
    Friend WithEvents lvExplFtp As ThumbnailListView
    Friend WithEvents lblSrc As Label
    ''' <summary>
    ''' tcImages has one page per image source (tpLocal, tpHttp, tpFtp, tpWeb, tpWebPage). lvExpl,
    ''' lvExplFtp and the lvWeb lists are ThumbnailListView controls for the file and web sources.
    ''' </summary>
    Friend WithEvents tcImages As TabControl
    Friend WithEvents tpLocal As TabPage
    Friend WithEvents tpHttp As TabPage
    Friend WithEvents tpFtp As TabPage
    Friend WithEvents tpWeb As TabPage
    Friend WithEvents tpWebPage As TabPage
    Friend WithEvents btnSearchWeb As Button
    Friend WithEvents rbSearchWebMSN As RadioButton
    Friend WithEvents rbSearchWebFlickr As RadioButton
    Friend WithEvents rbSearchWebGoogle As RadioButton
    Friend WithEvents tbSearchWeb As TextBox
    Friend WithEvents lvWeb As ThumbnailListView
    Friend WithEvents btnEdit As Button
    Friend WithEvents piOCR As ProductImageOCR
    Friend WithEvents ofdOCR As OpenFileDialog
    ''' <summary>
    ''' rbSearchWebAll sits beside the MSN, Flickr and Google radio buttons, and tlpSearchWeb lays
    ''' out one list view per engine. Radio buttons in one container are mutually exclusive, so only
    ''' one of the four choices is checked at a time.
    ''' </summary>
    Friend WithEvents rbSearchWebAll As RadioButton
    Friend WithEvents tlpSearchWeb As TableLayoutPanel
    Friend WithEvents lvWebMSN As ThumbnailListView
    Friend WithEvents lvWebFlickr As ThumbnailListView
    Friend WithEvents lvWebGoogle As ThumbnailListView
    Friend WithEvents Panel1 As Panel
    Friend WithEvents pnlWebNav As Panel
    Friend WithEvents lblResults As Label
    Friend WithEvents btnSearchPrevious As Button
    Friend WithEvents btnSearchNext As Button
    Friend WithEvents cmbView As TreeViewComboBox
    Friend WithEvents cbView As CheckBox
    Friend WithEvents btnCrop As Button
    Friend WithEvents btnWatermark As Button
    Friend WithEvents cmbSort As ComboBox
    Friend WithEvents Label1 As Label
    Friend WithEvents tbFilter As TextBox
    Friend WithEvents cbSort As CheckBox
    Friend WithEvents btnFilterClear As Button
    Friend WithEvents Panel3 As Panel
    Friend WithEvents cmnuProducts As ContextMenu
    Friend WithEvents cmniEditProduct As MenuItem
    Friend WithEvents pnlKitItems As Panel
    Friend WithEvents pnlBottomRight As Panel
    Friend WithEvents pnlViewSelection As SplitContainer
    Friend WithEvents pnlViewCompanyInfo As Panel
    Friend WithEvents rbViewCompany As RadioButton
    Friend WithEvents rbViewMain As RadioButton
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents lblViewCompanyInfo As Label
    Friend WithEvents cmbCompany As ComboBox
    ''' <summary>
    ''' A System.Windows.Forms.Timer raises Tick on the UI thread, so its handler can touch controls
    ''' directly without marshalling.
    ''' </summary>
    Friend WithEvents timerHideDetails As System.Windows.Forms.Timer
    Friend WithEvents radioProductName As RadioButton
    Friend WithEvents radioSKU As RadioButton
    Friend WithEvents piThumbnail As ProductImage
    Friend WithEvents fbd As CommonOpenFileDialog
    Friend WithEvents Panel4 As Panel
    Friend WithEvents TableLayoutPanel2 As TableLayoutPanel
#End Region

    ''' <summary>
    ''' Shared means every caller sees one reference, regardless of which frmRoot object they hold.
    ''' It stays Nothing until some code assigns it.
    ''' </summary>
    Public Shared Instance As frmRoot
#Region " Variables "
    ''' <summary>
    ''' A SynchronizationContext's Post and Send run a delegate on the context's own thread. This is
    ''' how work started on imageLoadThread or thread1 can reach controls owned by the UI thread.
    ''' </summary>
    Private _syncContext As SynchronizationContext
    Public ProductID As String

    Private UpdateImageZoomProgressBar As Boolean

    ''' <summary>
    ''' One declaration line gives each name its own type: strImageZoomUri is a String and
    ''' isImageZoomLoading is a Boolean, and both are Friend. The Boolean starts as False.
    ''' </summary>
    Friend strImageZoomUri As String, isImageZoomLoading As Boolean
    Private srcImageZoomSource As ImageZoomSource, iImageZoomId As Integer

    Private strImageZoomProductID As String, imageZoomIsPDF As Boolean
    ''' <summary>
    ''' The type is written as System.Drawing.Image because iTextSharp.text, which is also imported,
    ''' defines its own Image type. Without the qualifier, Image would be ambiguous.
    ''' </summary>
    Friend imgImageZoom As System.Drawing.Image

    ''' <summary>
    ''' A class-level Dim is Private, so pageNumber and the fields below are visible only inside
    ''' frmRoot. Numeric fields start at 0 and _viewData starts as Nothing.
    ''' </summary>
    Dim pageNumber As Integer

    Dim _settingName As String
    Dim _userId As Integer
    Dim _viewData As DataTable
    Private _renewView As Boolean
    Private _rowCount As Integer
    Private splashScreenNeeded As Boolean
#End Region

#Region " Multithreading "
    Dim companyViewInfoFormat As String
    ''' <summary>
    ''' In VB both names in this list get the trailing type, so imageLoadThread and thread1 are both
    ''' Thread fields, both Friend, and both start as Nothing.
    ''' </summary>
    Friend imageLoadThread, thread1 As Thread
    Private _rtcClient As IRealTimeSupportClient
    ''' <summary>
    ''' Until first assigned, lastCall holds Date's default, 1 January of year 1 at midnight. Any
    ''' elapsed-time check against it therefore sees a very large gap on the first comparison.
    ''' </summary>
    Private lastCall As Date

#End Region
    Private lastVerticalScroll As Integer
#Region " Group photo "
    ''' <summary>
    ''' _groupPhotoForm is Nothing until a frmDownloading form is assigned, so code using it must
    ''' check for Nothing first.
    ''' </summary>
    Private _groupPhotoForm As frmDownloading
#End Region
    Private currentChangingView As Boolean
    Friend IsPreviewMode As Boolean
End Class
