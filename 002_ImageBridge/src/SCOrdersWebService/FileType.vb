Option Strict Off
Option Explicit On

Imports System.Xml.Serialization

Namespace SCOrdersWebService

    ''' <summary>
    ''' The kind of file a product image entry holds.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"), System.Serializable(), XmlTypeAttribute([Namespace]:="http://api.evnolia.com/")>  _
    Public Enum FileType
        Image
        PDF
    End Enum

End Namespace
