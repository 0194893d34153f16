Option Strict Off
Option Explicit On

Imports System.Xml.Serialization

Namespace SCOrdersWebService

    ''' <summary>
    ''' One item of a kit: its type, name, SKU (ID) and images.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"), System.Serializable(), System.ComponentModel.DesignerCategoryAttribute("code"), XmlTypeAttribute([Namespace]:="http://api.evnolia.com/")>  _
    Partial Public Class KitItemInfo

        Public Property Type As String
        Public Property FriendyName As String
        Public Property ID As String
        Public Property Images As ProductImageInfo()
    End Class

End Namespace
