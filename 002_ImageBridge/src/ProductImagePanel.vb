''' <summary>
''' A titled row of ProductImage slots (the supplement and "other" images), wrapping onto more
''' rows as its width asks and as tall as its slots.
''' </summary>
''' <remarks>
''' A panel that is not optional and has no slots of its own gets the 12 supplement slots
''' (SupplementBoxOrder 1 to 12); an optional one ("Other Photos") holds the images added to it.
''' </remarks>
Public Class ProductImagePanel
    Inherits UserControl

    Private _description As String

    ''' <summary>
    ''' The title shown above the slots.
    ''' </summary>
    Public Property Description As String
        Get
            Return _description
        End Get
        Set(ByVal value As String)
            _description = value
            Invalidate()
        End Set
    End Property

    Public Property IsOptional As Boolean

    Private ReadOnly Property Slots As List(Of ProductImage)
        Get
            Return Controls.OfType(Of ProductImage)().ToList()
        End Get
    End Property

    ''' <summary>
    ''' Empties every slot (an optional panel lets go of its images).
    ''' </summary>
    Public Sub ResetState()
        For Each pi As ProductImage In Slots
            If IsOptional Then
                Controls.Remove(pi)
                pi.Dispose()
            Else
                pi.ResetState(Nothing, Nothing, False)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Shows the web-service image info (else img, else the row) in the slot at index.
    ''' </summary>
    Public Sub ResetState(ByVal index As Integer, ByVal row As DataRow, ByVal img As SCOrdersWebService.ProductImage, ByVal info As SCOrdersWebService.ProductImageInfo)
        EnsureSlots(index + 1)
        If info IsNot Nothing Then
            Slots(index).ResetStateInfo(row, info, False)
        Else
            Slots(index).ResetState(row, img, False)
        End If
    End Sub

    Public Sub ResetStateMagento(ByVal index As Integer, ByVal row As DataRow, ByVal img As ShipBridge.Magento.ProductImage, ByVal product As ShipBridge.Magento.Product)
        EnsureSlots(index + 1)
        Slots(index).ResetStateMagento(row, img, product, False)
    End Sub

    ''' <summary>
    ''' Adds empty supplement slots until there are count (at least 12 in a panel that is not
    ''' optional).
    ''' </summary>
    Private Sub EnsureSlots(ByVal count As Integer)
        If Not IsOptional Then count = Math.Max(count, 12)
        For order As Integer = Slots.Count + 1 To count
            Dim pi As New ProductImage
            pi.AllowDrop = True
            pi.IsSupplementBox = True
            pi.SupplementBoxOrder = order
            pi.Description = "#" & order
            pi.Height = 76 + 2 * pi.Font.Height
            Controls.Add(pi)
            pi.ResetState(Nothing, Nothing, False)
        Next
    End Sub

    Protected Overrides Sub OnCreateControl()
        MyBase.OnCreateControl()
        If Not IsOptional AndAlso Slots.Count = 0 Then EnsureSlots(12)
    End Sub

    Protected Overrides Sub OnLayout(ByVal e As LayoutEventArgs)
        Dim x As Integer = 0, y As Integer = Font.Height + 4, rowHeight As Integer = 0
        For Each c As Control In Controls
            If x > 0 AndAlso x + c.Width > ClientSize.Width Then
                x = 0
                y += rowHeight
                rowHeight = 0
            End If
            c.Location = New Point(x, y)
            x += c.Width + 2
            rowHeight = Math.Max(rowHeight, c.Height + 2)
        Next
        Height = y + rowHeight
        MyBase.OnLayout(e)
    End Sub

    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        MyBase.OnPaint(e)
        Using bold As New Font(Font, FontStyle.Bold)
            TextRenderer.DrawText(e.Graphics, Description, bold, New Point(0, 2), ForeColor)
        End Using
    End Sub
End Class
