Partial Class frmEditImage

    ''' <summary>
    ''' Shows the original image at width x height with the form's rotation, adjustments, square
    ''' padding, crop and watermark applied.
    ''' </summary>
    Private Sub ShowImage(ByVal width As Integer, ByVal height As Integer)
        Throw New NotImplementedException() ' TODO(issue 10)
    End Sub

    ''' <summary>
    ''' The installed encoder for mimeType (e.g. "image/jpeg"), or Nothing.
    ''' </summary>
    Friend Shared Function GetEncoderInfo(ByVal mimeType As String) As Imaging.ImageCodecInfo
        For Each codec As Imaging.ImageCodecInfo In Imaging.ImageCodecInfo.GetImageEncoders()
            If codec.MimeType = mimeType Then Return codec
        Next
        Return Nothing
    End Function
End Class
