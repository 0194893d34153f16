''' <summary>
''' The Help / About window: the product's name and version.
''' </summary>
Public Class frmAbout

    Public Sub New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call.
        Text = "About " & My.Application.Info.ProductName
        lblProduct.Text = My.Application.Info.ProductName
        lblVersion.Text = "Version " & My.Application.Info.Version.ToString()
    End Sub
End Class
