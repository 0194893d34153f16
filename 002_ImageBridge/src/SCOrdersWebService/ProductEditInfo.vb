Option Strict Off
Option Explicit On

Imports System.Xml.Serialization

Namespace SCOrdersWebService

    ''' <summary>
    ''' The editable fields of a product.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"), System.Serializable(), System.ComponentModel.DesignerCategoryAttribute("code"), XmlTypeAttribute([Namespace]:="http://api.evnolia.com/")>  _
    Partial Public Class ProductEditInfo

        Public Property ID As String
        Public Property ProductName As String
        Public Property ListPrice As Decimal
        Public Property ShortDescription As String
        Public Property LongDescription As String
    End Class

End Namespace
