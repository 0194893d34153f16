' Declares the delegate signatures that frmRoot uses. They cover progress-bar updates, marquee
' mode, and refreshing product details. They also cover the prepare, increment and finish steps of
' image loading, adding a product image, showing store images, and receiving a batch of store
' products.
#Region " Imports "

Imports ImageBridge.SCOrdersWebService
Imports ImageBridge.Classes
Imports Telerik.WinControls.UI

Imports Internals.ImageBridge
Imports ShipBridge.Magento
Imports ShipBridge.ExtensibilityCSharp
Imports FTPClient
Imports ImageBridge.DatabaseAdapters
Imports ImageBridge.Internals
Imports EvnoLia.RealTimeSupport.Client.WinForms
Imports EvnoLia.RealTimeSupport.Client.SignalR
Imports EvnoLia.RealTimeSupport.Enums
Imports EvnoLia.RealTimeSupport.Rest

#End Region

Partial Public Class frmRoot
    Inherits Form

#Region " Definitions "

    ''' <summary>
    ''' Passes the label text, the maximum and the current index in one call, so the image progress
    ''' bar can be updated in a single step.
    ''' </summary>
    Private Delegate Sub UpdateImageProgressBarDelegate(ByVal text As String, ByVal max As Integer, ByVal i As Integer)

    'add other images delegate
    Public Delegate Function AddOtherDelegate(ByVal id As Integer, ByVal productId As String, _
      ByVal fileName As String, ByVal originalFileName As String, _
     ByVal type As FileType, ByVal visible As Boolean) As ProductImage

#End Region

#Region " Public "

    Public Delegate Sub UpdateProgressBarDelegate(ByVal value As Integer, ByVal max As Integer)
    Public Delegate Sub SetProgressBarMarqueeDelegate()

#End Region

#Region " Private "

#Region " Definitions "

    Private Delegate Sub RefreshProductDetailsDelegate()
    'Prepare delegate		
    Private Delegate Sub prepareImageLoadingDelegate(ByVal count As Integer, ByRef lvi As ListViewItem)
    Private Delegate Sub incrementPbImagesDelegate()
    'Finish delegate
    Private Delegate Sub finishImageLoadingDelegate(ByVal count As Integer)
    ''' <summary>
    ''' Bundles the product, the count of selected items, its list item and its images, so they can
    ''' be shown in one call.
    ''' </summary>
    Private Delegate Sub showMagentoImagesDelegate(ByVal productInfo As ShipBridge.Magento.Product, ByVal selectedItemsCount As Integer, ByVal lvi As ListViewItem, ByVal images As ShipBridge.Magento.ProductImage())
    
    ''' <summary>
    ''' Receives a whole array of store products per call.
    ''' </summary>
    Private Delegate Sub Get10ProductsDel(ByVal magento_products() As ShipBridge.Magento.Product)

#End Region

#End Region

End Class
