Option Strict Off
Option Explicit On

Imports System.Xml.Serialization

Namespace SCOrdersWebService

    ''' <summary>
    ''' The signed-in user's company and the companies whose images it may view.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"), System.Serializable(), System.ComponentModel.DesignerCategoryAttribute("code"), XmlTypeAttribute([Namespace]:="http://api.evnolia.com/")>  _
    Partial Public Class UserInfo

        Public Property CompanyID As Integer
        Public Property Companies As UserCompanies
    End Class

End Namespace
