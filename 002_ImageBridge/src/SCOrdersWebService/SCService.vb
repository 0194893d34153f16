Option Strict Off
Option Explicit On

Imports System.Web.Services
Imports System.Web.Services.Protocols

Namespace SCOrdersWebService

    ''' <summary>
    ''' The product web service's client (SOAP over HTTP). It comes only from
    ''' BRSHelper.GetWebService, which sets its Url; every caller disposes it.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0"), System.Diagnostics.DebuggerStepThroughAttribute(), System.ComponentModel.DesignerCategoryAttribute("code"), WebServiceBindingAttribute(Name:="SCServiceSoap", [Namespace]:="http://api.evnolia.com/")>  _
    Partial Public Class SCService
        Inherits SoapHttpClientProtocol

        ''' <summary>
        ''' Each row of the result is (product name, SKU) of a product using the file.
        ''' </summary>
        Public Function GetProductOwners(ByVal fileName As String) As String()()
            Throw New NotImplementedException() ' TODO(issue 6)
        End Function

        Public Function IsImageUsed(ByVal fileName As String) As Boolean
            Throw New NotImplementedException() ' TODO(issue 6)
        End Function

        ''' <summary>
        ''' The thumbnail (size pixels on its longer side) of a product's image; info receives the
        ''' original's size and resolution.
        ''' </summary>
        Public Function GetThumbnail(ByVal size As Integer, ByVal fileName As String, ByVal productId As String, ByRef info As ImageSizeInfo) As Byte()
            Throw New NotImplementedException() ' TODO(issue 6)
        End Function

        Public Function ListProductImageInfo(ByVal sku As String) As ProductImageInfo()
            Throw New NotImplementedException() ' TODO(issue 6)
        End Function

        Public Function ListProductImages(ByVal sku As String) As ProductImage()
            Throw New NotImplementedException() ' TODO(issue 6)
        End Function

        Public Function GetKitInfo(ByVal sku As String) As KitInfo
            Throw New NotImplementedException() ' TODO(issue 6)
        End Function

        Public Function GetProductEditInfo(ByVal sku As String) As ProductEditInfo
            Throw New NotImplementedException() ' TODO(issue 6)
        End Function

        ''' <summary>
        ''' One page (rows start to end) of the products matching text; rowCount receives the
        ''' number of all matches.
        ''' </summary>
        Public Function Get10ProductsInfo(ByVal text As String, ByVal start As Integer, ByVal [end] As Integer, ByRef rowCount As Integer, ByVal settingName As String, ByVal userId As Integer) As ProductInfo()
            Throw New NotImplementedException() ' TODO(issue 6)
        End Function

        Public Function Get10ProductsCoreInfo(ByVal text As String, ByVal renew As Boolean, ByVal start As Integer, ByVal [end] As Integer, ByRef rowCount As Integer, ByVal settingName As String, ByVal userId As Integer) As ProductInfo()
            Throw New NotImplementedException() ' TODO(issue 6)
        End Function

        Public Function Get10Products(ByVal text As String, ByVal start As Integer, ByVal [end] As Integer, ByRef rowCount As Integer, ByVal settingName As String, ByVal userId As Integer) As Product()
            Throw New NotImplementedException() ' TODO(issue 6)
        End Function

        Public Function Get10ProductsCore(ByVal text As String, ByVal renew As Boolean, ByVal start As Integer, ByVal [end] As Integer, ByRef rowCount As Integer, ByVal settingName As String, ByVal userId As Integer) As Product()
            Throw New NotImplementedException() ' TODO(issue 6)
        End Function

        ''' <summary>
        ''' The saved searches (columns SearchName, UserID).
        ''' </summary>
        Public Function ListAllSavedSearches() As DataTable
            Throw New NotImplementedException() ' TODO(issue 6)
        End Function

        Public Sub UpdateImageBytes(ByVal imageId As Integer, ByVal content As Byte(), ByVal type As FileType)
            Throw New NotImplementedException() ' TODO(issue 6)
        End Sub

        Public Function GetImageInfoDetails(ByVal imageId As Integer) As ProductImageInfo
            Throw New NotImplementedException() ' TODO(issue 6)
        End Function

        Public Function GetImageDetails(ByVal imageId As Integer) As ProductImage
            Throw New NotImplementedException() ' TODO(issue 6)
        End Function
    End Class

End Namespace
