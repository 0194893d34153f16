Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace SCOrdersWebService

    ''' <summary>
    ''' The product web service at the WebServiceURL option: SOAP 1.1, document/literal, namespace
    ''' http://api.evnolia.com/. Each call sends AuthHeaderValue (team, user, password, instance id), which
    ''' must be set before the first call; a bad sign-in or a missing product comes back as a SoapException.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="SCServiceSoap", [Namespace]:="http://api.evnolia.com/")>  _
    Partial Public Class SCService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol

        ''' <summary>
        ''' SoapHeaderAttribute on each method names this member, and the protocol looks it up by
        ''' that name at call time. Renaming it, or making it non-public, stops the sign-in header
        ''' from being sent. Setting it once serves every later call on this instance.
        ''' </summary>
        Public AuthHeaderValue As AuthHeader

        ''' <summary>
        ''' The stored address is read at construction only. A changed WebServiceURL option
        ''' therefore reaches proxies created afterwards, but not one already built.
        ''' </summary>
        Public Sub New()
            MyBase.New
            ' Mono refuses an empty address: with none stored, the caller sets Url (the connection test).
            Dim storedUrl As String = frmOptions.GetWebServiceURL()
            ' A Nothing return also fails this test, since VB compares Nothing as an empty string.
            ' In either case the base Url stays as it is and the caller must assign one before any
            ' call.
            If storedUrl <> "" Then Me.Url = storedUrl
        End Sub

        ''' <summary>
        ''' Signs in with AuthHeaderValue. While the user still has to verify this instance with a second
        ''' factor, MFARequired is True and only UserID, ClientID and MFAMode are filled.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthHeaderValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://api.evnolia.com/GetUserInfo", RequestNamespace:="http://api.evnolia.com/", ResponseNamespace:="http://api.evnolia.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetUserInfo() As UserInfo
            ' New Object(-1) {} is a zero-length array, so the request body carries no parameters,
            ' only the header. Invoke blocks the calling thread until the response arrives or a
            ' SoapException or WebException is thrown.
            Dim results() As Object = Me.Invoke("GetUserInfo", New Object(-1) {})
            Return CType(results(0),UserInfo)
        End Function

        ''' <summary>
        ''' One (product name, SKU) pair per product with an image whose file name holds fileName.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthHeaderValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://api.evnolia.com/GetProductOwners", RequestNamespace:="http://api.evnolia.com/", ResponseNamespace:="http://api.evnolia.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetProductOwners(ByVal fileName As String) As <System.Xml.Serialization.XmlArrayItemAttribute("ArrayOfString"), System.Xml.Serialization.XmlArrayItemAttribute(NestingLevel:=1)> String()()
            ' In wrapped document style the argument travels as a child element named after the
            ' parameter, here fileName. Renaming a parameter changes the XML the service receives.
            Dim results() As Object = Me.Invoke("GetProductOwners", New Object() {fileName})
            ' The two XmlArrayItem attributes on the return type describe the jagged array. Outer
            ' items are ArrayOfString elements, and the nested items keep the default name, so
            ' each inner array is one owner.
            Return CType(results(0),String()())
        End Function

        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthHeaderValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://api.evnolia.com/IsImageUsed", RequestNamespace:="http://api.evnolia.com/", ResponseNamespace:="http://api.evnolia.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function IsImageUsed(ByVal fileName As String) As Boolean
            Dim results() As Object = Me.Invoke("IsImageUsed", New Object() {fileName})
            Return CType(results(0),Boolean)
        End Function

        ''' <summary>
        ''' The stored image scaled to fit size x size (PNG); info comes back with its original size and dpi.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthHeaderValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://api.evnolia.com/GetThumbnail", RequestNamespace:="http://api.evnolia.com/", ResponseNamespace:="http://api.evnolia.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetThumbnail(ByVal size As Integer, ByVal fileName As String, ByVal productId As String, ByRef info As ImageSizeInfo) As <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> Byte()
            ' info is sent as an input element too, because ByRef parameters travel both ways; the
            ' service answers with a replacement.
            Dim results() As Object = Me.Invoke("GetThumbnail", New Object() {size, fileName, productId, info})
            ' Output parameters follow the return value in Invoke's array in declaration order, so
            ' info is index 1. The caller's variable is overwritten even if it held data before.
            info = CType(results(1),ImageSizeInfo)
            ' The bytes arrive base64-encoded, as the attribute on the return type states, at
            ' about 4/3 of the binary size: a 30,000-byte PNG travels as 40,000 characters.
            Return CType(results(0),Byte())
        End Function

        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthHeaderValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://api.evnolia.com/ListProductImageInfo", RequestNamespace:="http://api.evnolia.com/", ResponseNamespace:="http://api.evnolia.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ListProductImageInfo(ByVal sku As String) As ProductImageInfo()
            ' Returns the newer ProductImageInfo shape. When a slot is given both kinds,
            ' ProductImagePanel.ResetState shows this one.
            Dim results() As Object = Me.Invoke("ListProductImageInfo", New Object() {sku})
            Return CType(results(0),ProductImageInfo())
        End Function

        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthHeaderValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://api.evnolia.com/ListProductImages", RequestNamespace:="http://api.evnolia.com/", ResponseNamespace:="http://api.evnolia.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ListProductImages(ByVal sku As String) As ProductImage()
            ' Takes the same SKU as ListProductImageInfo, but the answer is deserialized into the
            ' older ProductImage class.
            Dim results() As Object = Me.Invoke("ListProductImages", New Object() {sku})
            Return CType(results(0),ProductImage())
        End Function

        ''' <summary>
        ''' Nothing when the product is not a kit.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthHeaderValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://api.evnolia.com/GetKitInfo", RequestNamespace:="http://api.evnolia.com/", ResponseNamespace:="http://api.evnolia.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetKitInfo(ByVal sku As String) As KitInfo
            Dim results() As Object = Me.Invoke("GetKitInfo", New Object() {sku})
            ' Callers test the returned KitInfo for Nothing before reading Items.
            Return CType(results(0),KitInfo)
        End Function

        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthHeaderValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://api.evnolia.com/GetProductEditInfo", RequestNamespace:="http://api.evnolia.com/", ResponseNamespace:="http://api.evnolia.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetProductEditInfo(ByVal sku As String) As ProductEditInfo
            ' Supplies the fields that UpdateProductEditInfo later sends back: edit the returned
            ' object and pass it to that Sub.
            Dim results() As Object = Me.Invoke("GetProductEditInfo", New Object() {sku})
            Return CType(results(0),ProductEditInfo)
        End Function

        ''' <summary>
        ''' Saves the name, price and descriptions of the product info.ID.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthHeaderValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://api.evnolia.com/UpdateProductEditInfo", RequestNamespace:="http://api.evnolia.com/", ResponseNamespace:="http://api.evnolia.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub UpdateProductEditInfo(ByVal info As ProductEditInfo)
            ' A Sub still goes through Invoke and ignores its results array, since the response
            ' carries no return value; a fault still throws.
            Me.Invoke("UpdateProductEditInfo", New Object() {info})
        End Sub

        ''' <summary>
        ''' Rows start to end (1-based) of the products whose SKU or name matches text, a SQL LIKE pattern,
        ''' narrowed by the saved search settingName of userId when one is named; rowCount comes back with
        ''' the number of all matches.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthHeaderValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://api.evnolia.com/Get10ProductsInfo", RequestNamespace:="http://api.evnolia.com/", ResponseNamespace:="http://api.evnolia.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Get10ProductsInfo(ByVal text As String, ByVal start As Integer, ByVal [end] As Integer, ByRef rowCount As Integer, ByVal settingName As String, ByVal userId As Integer) As ProductInfo()
            ' start and end select a 1-based window. For example, start 11 and end 20 ask for the
            ' second page of ten, and rowCount comes back with the full match count, e.g. 57,
            ' which gives six pages.
            Dim results() As Object = Me.Invoke("Get10ProductsInfo", New Object() {text, start, [end], rowCount, settingName, userId})
            ' The return value is at index 0 and the ByRef rowCount at index 1, which replaces
            ' whatever the caller passed in.
            rowCount = CType(results(1),Integer)
            Return CType(results(0),ProductInfo())
        End Function

        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthHeaderValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://api.evnolia.com/Get10ProductsCoreInfo", RequestNamespace:="http://api.evnolia.com/", ResponseNamespace:="http://api.evnolia.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Get10ProductsCoreInfo(ByVal text As String, ByVal renew As Boolean, ByVal start As Integer, ByVal [end] As Integer, ByRef rowCount As Integer, ByVal settingName As String, ByVal userId As Integer) As ProductInfo()
            ' renew is the second request element, between text and start. The order of this
            ' Object array must match the parameter list, since Invoke maps values to parameters
            ' by position.
            Dim results() As Object = Me.Invoke("Get10ProductsCoreInfo", New Object() {text, renew, start, [end], rowCount, settingName, userId})
            rowCount = CType(results(1),Integer)
            Return CType(results(0),ProductInfo())
        End Function

        ''' <summary>
        ''' As Get10ProductsInfo, with text taken literally.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthHeaderValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://api.evnolia.com/Get10Products", RequestNamespace:="http://api.evnolia.com/", ResponseNamespace:="http://api.evnolia.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Get10Products(ByVal text As String, ByVal start As Integer, ByVal [end] As Integer, ByRef rowCount As Integer, ByVal settingName As String, ByVal userId As Integer) As Product()
            ' The window and rowCount behave as in Get10ProductsInfo. The items come back as
            ' Product, which carries the same four fields as ProductInfo.
            Dim results() As Object = Me.Invoke("Get10Products", New Object() {text, start, [end], rowCount, settingName, userId})
            rowCount = CType(results(1),Integer)
            Return CType(results(0),Product())
        End Function

        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthHeaderValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://api.evnolia.com/Get10ProductsCore", RequestNamespace:="http://api.evnolia.com/", ResponseNamespace:="http://api.evnolia.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Get10ProductsCore(ByVal text As String, ByVal renew As Boolean, ByVal start As Integer, ByVal [end] As Integer, ByRef rowCount As Integer, ByVal settingName As String, ByVal userId As Integer) As Product()
            ' As Get10ProductsCoreInfo, with renew passed in second position, but the items come
            ' back as Product.
            Dim results() As Object = Me.Invoke("Get10ProductsCore", New Object() {text, renew, start, [end], rowCount, settingName, userId})
            rowCount = CType(results(1),Integer)
            Return CType(results(0),Product())
        End Function

        ''' <summary>
        ''' The saved searches of the team: columns SearchName and UserID.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthHeaderValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://api.evnolia.com/ListAllSavedSearches", RequestNamespace:="http://api.evnolia.com/", ResponseNamespace:="http://api.evnolia.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ListAllSavedSearches() As System.Data.DataTable
            ' A DataTable arrives with its schema and rows in the response, so its columns come
            ' from the service rather than from this code.
            Dim results() As Object = Me.Invoke("ListAllSavedSearches", New Object(-1) {})
            Return CType(results(0),System.Data.DataTable)
        End Function

        ''' <summary>
        ''' Replaces the image's file; content in another format renames it (GetImageInfoDetails tells the name).
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthHeaderValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://api.evnolia.com/UpdateImageBytes", RequestNamespace:="http://api.evnolia.com/", ResponseNamespace:="http://api.evnolia.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub UpdateImageBytes(ByVal imageId As Integer, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal content() As Byte, ByVal type As FileType)
            ' content travels as base64, and type tells the service whether the bytes are an image
            ' or a PDF. Afterwards the caller reads GetImageInfoDetails for the possibly changed
            ' file name.
            Me.Invoke("UpdateImageBytes", New Object() {imageId, content, type})
        End Sub

        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthHeaderValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://api.evnolia.com/GetImageInfoDetails", RequestNamespace:="http://api.evnolia.com/", ResponseNamespace:="http://api.evnolia.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetImageInfoDetails(ByVal imageId As Integer) As ProductImageInfo
            ' Looks the image up by its numeric id, not by file name, and answers in the newer
            ' ProductImageInfo shape.
            Dim results() As Object = Me.Invoke("GetImageInfoDetails", New Object() {imageId})
            Return CType(results(0),ProductImageInfo)
        End Function

        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthHeaderValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://api.evnolia.com/GetImageDetails", RequestNamespace:="http://api.evnolia.com/", ResponseNamespace:="http://api.evnolia.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetImageDetails(ByVal imageId As Integer) As ProductImage
            ' Same lookup as GetImageInfoDetails, answered in the older ProductImage class.
            Dim results() As Object = Me.Invoke("GetImageDetails", New Object() {imageId})
            Return CType(results(0),ProductImage)
        End Function

        ''' <summary>
        ''' Records an image of image.ProductID (file name, original name, type, roles): a new one when
        ''' ImageID is not above 0, else the image with that id. Returns the image's id.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthHeaderValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://api.evnolia.com/SaveProductImage", RequestNamespace:="http://api.evnolia.com/", ResponseNamespace:="http://api.evnolia.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SaveProductImage(ByVal image As ProductImageInfo) As Integer
            ' For example, an image with ImageID 0 is added and its new id comes back, say 512.
            ' Sending it again with ImageID 512 updates that record instead of adding a second
            ' one.
            Dim results() As Object = Me.Invoke("SaveProductImage", New Object() {image})
            Return CType(results(0),Integer)
        End Function

        ''' <summary>
        ''' Takes the image off its product.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthHeaderValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://api.evnolia.com/RemoveProductImage", RequestNamespace:="http://api.evnolia.com/", ResponseNamespace:="http://api.evnolia.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub RemoveProductImage(ByVal imageId As Integer)
            ' Takes only the id, so the caller needs the ImageID kept from SaveProductImage or
            ' from a listing call.
            Me.Invoke("RemoveProductImage", New Object() {imageId})
        End Sub
    End Class

    ''' <summary>
    ''' The sign-in sent with every call. InstanceID names this installation for the second factor.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.Serializable(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://api.evnolia.com/"),  _
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://api.evnolia.com/", IsNullable:=false)>  _
    Partial Public Class AuthHeader
        Inherits System.Web.Services.Protocols.SoapHeader

        ''' <summary>
        ''' These four properties become child elements of the SOAP header, named as the properties,
        ''' so renaming one changes what the service receives.
        ''' </summary>
        Public Property TeamName As String
        Public Property UserName As String
        Public Property Password As String
        Public Property InstanceID As String
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.Serializable(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://api.evnolia.com/")>  _
    Public Enum FileType
        ''' <summary>
        ''' XmlSerializer writes and reads these by name ("Image" or "PDF"), not by number. Renaming
        ''' a member breaks the exchange, and a name the service adds later makes deserialization
        ''' throw.
        ''' </summary>
        Image
        PDF
    End Enum

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.Serializable(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://api.evnolia.com/")>  _
    Partial Public Class ImageSizeInfo
        Public Property Width As Integer
        Public Property Height As Integer
        ''' <summary>
        ''' DpiX and DpiY are Single and may differ, so physical size is worked out per axis: 1200
        ''' pixels at 300 dpi is 4 inches.
        ''' </summary>
        Public Property DpiX As Single
        Public Property DpiY As Single
    End Class

    ''' <summary>
    ''' An image of a product (file under the web image root's SKU folder) and its roles.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.Serializable(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://api.evnolia.com/")>  _
    Partial Public Class ProductImageInfo
        ''' <summary>
        ''' 0 is both the default of a new object and the value SaveProductImage treats as a new
        ''' image. An object that was never saved carries 0 until the returned id is stored back.
        ''' </summary>
        Public Property ImageID As Integer
        Public Property ProductID As String
        Public Property FileName As String
        Public Property OriginalFileName As String
        Public Property FileType As FileType
        ''' <summary>
        ''' These role flags read as False when the response leaves their element out, so an absent
        ''' element means the image lacks that role.
        ''' </summary>
        Public Property IsDefault As Boolean
        Public Property IsMainDescriptionImage As Boolean
        Public Property IsSupplementImage As Boolean
        Public Property SupplementImageOrder As Integer
    End Class

    ''' <summary>
    ''' The same image data as ProductImageInfo, as the older ListProductImages and GetImageDetails send it.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.Serializable(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://api.evnolia.com/")>  _
    Partial Public Class ProductImage
        ''' <summary>
        ''' Declared field for field like ProductImageInfo, but the two share no base type, so no
        ''' cast turns one into the other.
        ''' </summary>
        Public Property ImageID As Integer
        Public Property ProductID As String
        Public Property FileName As String
        Public Property OriginalFileName As String
        Public Property FileType As FileType
        Public Property IsDefault As Boolean
        Public Property IsMainDescriptionImage As Boolean
        Public Property IsSupplementImage As Boolean
        Public Property SupplementImageOrder As Integer
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.Serializable(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://api.evnolia.com/")>  _
    Partial Public Class KitInfo
        ''' <summary>
        ''' Stays Nothing when the response has no items element, so an empty kit may read as
        ''' Nothing rather than as an empty array.
        ''' </summary>
        Public Property Items As KitItemInfo()
    End Class

    ''' <summary>
    ''' A product in a kit: its type in the kit, its name (FriendyName, as the service spells it), SKU and images.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.Serializable(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://api.evnolia.com/")>  _
    Partial Public Class KitItemInfo
        Public Property Type As String
        ''' <summary>
        ''' Keep this spelling: the property name is the element name, and a corrected name would no
        ''' longer be filled from the response.
        ''' </summary>
        Public Property FriendyName As String
        Public Property ID As String
        ''' <summary>
        ''' Each kit item brings its own images in the newer ProductImageInfo shape.
        ''' </summary>
        Public Property Images As ProductImageInfo()
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.Serializable(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://api.evnolia.com/")>  _
    Partial Public Class ProductInfo
        Public Property ID As String
        Public Property ProductName As String
        Public Property ManufacturerSKU As String
        ''' <summary>
        ''' Kept as text, so leading zeros of a code survive.
        ''' </summary>
        Public Property UPC As String
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.Serializable(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://api.evnolia.com/")>  _
    Partial Public Class Product
        ''' <summary>
        ''' Get10Products and Get10ProductsCore return this type; the Info variants return
        ''' ProductInfo.
        ''' </summary>
        Public Property ID As String
        Public Property ProductName As String
        Public Property ManufacturerSKU As String
        Public Property UPC As String
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.Serializable(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://api.evnolia.com/")>  _
    Partial Public Class ProductEditInfo
        Public Property ID As String
        Public Property ProductName As String
        ''' <summary>
        ''' Decimal keeps prices exact in base 10, e.g. 19.99, where a Double would not.
        ''' </summary>
        Public Property ListPrice As Decimal
        Public Property ShortDescription As String
        Public Property LongDescription As String
    End Class

    ''' <summary>
    ''' The signed-in user: the companies of the team (Companies.Keys/Values, parallel), the user's own
    ''' company, what the service supports, and whether this instance still needs a second factor
    ''' (MFARequired, by MFAMode, e.g. "email"; UserID and ClientID go with the code).
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.Serializable(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://api.evnolia.com/")>  _
    Partial Public Class UserInfo
        ''' <summary>
        ''' Per GetUserInfo, while MFARequired is True only UserID, ClientID and MFAMode are filled.
        ''' CompanyID then reads 0 and Companies Nothing, and neither describes a real company.
        ''' </summary>
        Public Property UserID As Integer
        Public Property ClientID As Integer
        Public Property CompanyID As Integer
        Public Property Companies As CompanyDictionary
        Public Property SupportsKits As Boolean
        ''' <summary>
        ''' An absent element also reads as False, so a service that does not send these flags is
        ''' treated as lacking kits or company images.
        ''' </summary>
        Public Property SupportsCompanyImages As Boolean
        Public Property MFARequired As Boolean
        Public Property MFAMode As String
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.Serializable(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://api.evnolia.com/")>  _
    Partial Public Class CompanyDictionary
        ''' <summary>
        ''' Keys(i) pairs with Values(i): with Keys {3, 8} and Values {"A", "B"}, company 8 is named
        ''' "B". A lookup by id finds the index in Keys and reads Values at that index, so the two
        ''' arrays must have the same length.
        ''' </summary>
        Public Property Keys As Integer()
        Public Property Values As String()
    End Class
End Namespace
