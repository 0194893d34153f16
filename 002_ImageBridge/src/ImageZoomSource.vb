''' <summary>
''' Where the image shown in the zoom pane (and opened in frmEditImage) came from.
''' </summary>
Public Enum ImageZoomSource
    None
    BRS
    Ftp
    LocalFolder
    Web
End Enum
