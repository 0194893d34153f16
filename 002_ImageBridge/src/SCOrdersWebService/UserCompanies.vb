Option Strict Off
Option Explicit On

Imports System.Xml.Serialization

Namespace SCOrdersWebService

    ''' <summary>
    ''' Company ids (Keys) and names (Values), index by index.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"), System.Serializable(), System.ComponentModel.DesignerCategoryAttribute("code"), XmlTypeAttribute([Namespace]:="http://api.evnolia.com/")>  _
    Partial Public Class UserCompanies

        Public Property Keys As Integer()
        Public Property Values As String()
    End Class

End Namespace
