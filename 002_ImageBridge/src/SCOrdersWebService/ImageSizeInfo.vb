Option Strict Off
Option Explicit On

Imports System.Xml.Serialization

Namespace SCOrdersWebService

    ''' <summary>
    ''' The original size and resolution of an image whose thumbnail GetThumbnail returns.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"), System.Serializable(), System.ComponentModel.DesignerCategoryAttribute("code"), XmlTypeAttribute([Namespace]:="http://api.evnolia.com/")>  _
    Partial Public Class ImageSizeInfo

        Public Property Width As Integer
        Public Property Height As Integer
        Public Property DpiX As Single
        Public Property DpiY As Single
    End Class

End Namespace
