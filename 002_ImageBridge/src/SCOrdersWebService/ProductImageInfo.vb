Option Strict Off
Option Explicit On

Imports System.Xml.Serialization

Namespace SCOrdersWebService

    ''' <summary>
    ''' An image of a product with its roles (default, main description, supplement 1-12).
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"), System.Serializable(), System.ComponentModel.DesignerCategoryAttribute("code"), XmlTypeAttribute([Namespace]:="http://api.evnolia.com/")>  _
    Partial Public Class ProductImageInfo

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

End Namespace
