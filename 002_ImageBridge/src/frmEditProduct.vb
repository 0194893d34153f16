''' <summary>
''' Edits a product's name, price and descriptions. Instances holds the open ones, so a product
''' already being edited is brought to the front rather than opened twice.
''' </summary>
Public Class frmEditProduct

    Public Shared Instances As New List(Of frmEditProduct)

    Public product As SCOrdersWebService.ProductEditInfo

    Public Sub New(ByVal product As SCOrdersWebService.ProductEditInfo)

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call.
        Me.product = product
        Text = "Edit Product " & product.ID
        tbName.Text = product.ProductName
        nudPrice.Value = product.ListPrice
        tbShortDescription.Text = product.ShortDescription
        tbLongDescription.Text = product.LongDescription
        ' The store's client has no call that saves a product, so a Magento product is shown only.
        btnSave.Enabled = frmOptions.GetUseWeb()
    End Sub

    Private Sub btnSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSave.Click
        product.ProductName = tbName.Text
        product.ListPrice = nudPrice.Value
        product.ShortDescription = tbShortDescription.Text
        product.LongDescription = tbLongDescription.Text
        Try
            Using ws = BRSHelper.GetWebService()
                ws.UpdateProductEditInfo(product)
            End Using
            Close()
        Catch ex As Exception
            MessageBox.Show("Could not save the product: " & BRSHelper.CleanUpSoapError(ex.Message), Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Close()
    End Sub

    Private Sub frmEditProduct_FormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs) Handles Me.FormClosed
        Instances.Remove(Me)
    End Sub
End Class
