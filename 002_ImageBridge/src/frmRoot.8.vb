Partial Public Class frmRoot

#Region " Construction "

    Public Sub New()
        InitializeComponent()
        Instance = Me
    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

#End Region

#Region " Product image slots "

    ''' <summary>
    ''' The slot a Magento product's "image" role fills: the gallery slot (IsBaseImageBox).
    ''' </summary>
    Friend ReadOnly Property piBaseImage As ProductImage
        Get
            Return piGallery
        End Get
    End Property

    ''' <summary>
    ''' The slot a Magento product's "small_image" role fills: the main description slot
    ''' (IsSmallImageBox).
    ''' </summary>
    Friend ReadOnly Property piSmallImage As ProductImage
        Get
            Return piMainDesc
        End Get
    End Property

#End Region

    ''' <summary>
    ''' The company whose images the company preview shows (a CompanyItem's ID).
    ''' </summary>
    Friend Property SelectedCompanyID As Integer

    ''' <summary>
    ''' The program's version, as the remote-support client reports it.
    ''' </summary>
    Public Function GetVersion() As String
        Throw New NotImplementedException() ' TODO(issue 12)
    End Function

    ''' <summary>
    ''' Shows the options dialog through showDialog; when it returns True, reloads what depends on
    ''' the options.
    ''' </summary>
    Private Sub ChangeOptions(ByVal showDialog As Func(Of Boolean))
        Throw New NotImplementedException() ' TODO(issue 12)
    End Sub

    ''' <summary>
    ''' Creates the remote-support client when UseRTC holds, hands its events on and connects.
    ''' </summary>
    Private Sub ConnectToRTC()
        Throw New NotImplementedException() ' TODO(issue 13)
    End Sub

    ''' <summary>
    ''' Mouse down on a web search result list (Flickr, Google, MSN).
    ''' </summary>
    Private Sub lvWebFlickr_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs)
        Throw New NotImplementedException() ' TODO(issue 12)
    End Sub

    ''' <summary>
    ''' Sorts the local folder list by cmbSort's entry when cbSort is checked, else unsorted.
    ''' </summary>
    Private Sub ResortLocalImageSource()
        Throw New NotImplementedException() ' TODO(issue 12)
    End Sub

    ''' <summary>
    ''' Handles an exception no other code caught (fits Application.ThreadException).
    ''' </summary>
    Public Shared Sub ExceptionHandler(ByVal sender As Object, ByVal e As Threading.ThreadExceptionEventArgs)
        Throw New NotImplementedException() ' TODO(issue 12)
    End Sub
End Class
