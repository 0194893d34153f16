''' <summary>
''' A titled row of ProductImage slots (the supplement and "other" images).
''' </summary>
Public Class ProductImagePanel
    Inherits UserControl

    Public Property Description As String
    Public Property IsOptional As Boolean

    ''' <summary>
    ''' Empties every slot.
    ''' </summary>
    Public Sub ResetState()
        Throw New NotImplementedException() ' TODO(issue 9)
    End Sub

    Public Sub ResetState(ByVal index As Integer, ByVal row As DataRow, ByVal img As SCOrdersWebService.ProductImage, ByVal info As SCOrdersWebService.ProductImageInfo)
        Throw New NotImplementedException() ' TODO(issue 9)
    End Sub

    Public Sub ResetStateMagento(ByVal index As Integer, ByVal row As DataRow, ByVal img As ShipBridge.Magento.ProductImage, ByVal product As ShipBridge.Magento.Product)
        Throw New NotImplementedException() ' TODO(issue 9)
    End Sub
End Class
