Option Strict Off
Option Explicit On

Imports System.Xml.Serialization

Namespace SCOrdersWebService

    ''' <summary>
    ''' A product found by a search, as the older Get10Products calls return it.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"), System.Serializable(), System.ComponentModel.DesignerCategoryAttribute("code"), XmlTypeAttribute([Namespace]:="http://api.evnolia.com/")>  _
    Partial Public Class Product

        Public Property ID As String
        Public Property ProductName As String
        Public Property ManufacturerSKU As String
        Public Property UPC As String
    End Class

End Namespace
