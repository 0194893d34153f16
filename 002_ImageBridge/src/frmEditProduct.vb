''' <summary>
''' Edits a product's name, price and descriptions. Instances holds the open ones, so a product
''' already being edited is brought to the front rather than opened twice.
''' </summary>
Public Class frmEditProduct
    Inherits Form

    Public Shared Instances As New List(Of frmEditProduct)

    Public product As SCOrdersWebService.ProductEditInfo

    Public Sub New(ByVal product As SCOrdersWebService.ProductEditInfo)
        Me.product = product
    End Sub
End Class
