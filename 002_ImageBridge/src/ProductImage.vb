''' <summary>
''' One product image slot (gallery, main description, thumbnail, base or small image, a
''' supplement or an "other" image): shows the image, takes dropped images and can be dragged
''' (as format GetType(ProductImage).FullName).
''' </summary>
Public Class ProductImage
    Inherits UserControl

    Public Sub New()
    End Sub

    Public Sub New(ByVal img As SCOrdersWebService.ProductImageInfo)
        Throw New NotImplementedException() ' TODO(issue 9)
    End Sub

    Public Sub New(ByVal img As SCOrdersWebService.ProductImage)
        Throw New NotImplementedException() ' TODO(issue 9)
    End Sub

    Public Sub New(ByVal row As DataRow)
        Throw New NotImplementedException() ' TODO(issue 9)
    End Sub

    Public Property Caption As String
    Public Property CompanyImages As Object
    Public Property Description As String
    Public Property Dimensions As Size
    Public Property Dpi As SizeF
    Public Property FileName As String
    Public Property FileType As SCOrdersWebService.FileType
    Public Property Hovered As Boolean
    Public Property ImageID As Integer
    Public Property ImageSource As Image
    Public Property IncludeInListing As Boolean
    Public Property IsBaseImage As Boolean
    Public Property IsBaseImageBox As Boolean
    Public Property IsDefault As Boolean
    Public Property IsDefaultBox As Boolean
    Public Property IsDualDefaultMain As Boolean
    Public Property IsMainDescriptionBox As Boolean
    Public Property IsMainDescriptionImage As Boolean
    Public Property IsSmallImage As Boolean
    Public Property IsSmallImageBox As Boolean
    Public Property IsSupplementBox As Boolean
    Public Property IsSupplementImage As Boolean
    Public Property IsThumbnail As Boolean
    Public Property IsThumbnailBox As Boolean
    Public Property OriginalFilename As String
    Public Property OriginalImageFileName As String
    Public Property OriginalImageID As Integer
    Public Property ProductID As String
    Public Property Removed As Boolean
    Public Property ShowImageOnly As Boolean
    Public Property SupplementBoxOrder As Integer
    Public Property SupplementImageOrder As Integer

    ''' <summary>
    ''' The image's address on the web image root.
    ''' </summary>
    Public ReadOnly Property FullFileName() As String
        Get
            Throw New NotImplementedException() ' TODO(issue 9)
        End Get
    End Property

    Public Sub ResetState(ByVal row As DataRow, ByVal img As SCOrdersWebService.ProductImage, ByVal isDualRole As Boolean)
        Throw New NotImplementedException() ' TODO(issue 9)
    End Sub

    Public Sub ResetStateInfo(ByVal row As DataRow, ByVal img As SCOrdersWebService.ProductImageInfo, ByVal isDualRole As Boolean)
        Throw New NotImplementedException() ' TODO(issue 9)
    End Sub

    Public Sub ResetStateMagento(ByVal row As DataRow, ByVal img As ShipBridge.Magento.ProductImage, ByVal product As ShipBridge.Magento.Product, ByVal isDualRole As Boolean)
        Throw New NotImplementedException() ' TODO(issue 9)
    End Sub

    Public Sub ResetStateInfoMagento(ByVal row As DataRow, ByVal img As ShipBridge.Magento.ProductImage, ByVal product As ShipBridge.Magento.Product, ByVal isDualRole As Boolean)
        Throw New NotImplementedException() ' TODO(issue 9)
    End Sub

    ''' <summary>
    ''' Shows again whether the image meets its size rule (after the rules changed).
    ''' </summary>
    Public Sub UpdateIndicatorIfNecessary()
        Throw New NotImplementedException() ' TODO(issue 9)
    End Sub

    Public Sub UpdateDatabase(ByVal isImage As Boolean, ByVal isNew As Boolean)
        Throw New NotImplementedException() ' TODO(issue 9)
    End Sub
End Class
