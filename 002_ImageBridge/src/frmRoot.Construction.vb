Partial Public Class frmRoot

#Region " Construction "

    Shared Sub New()
        ExistsCache = New Dictionary(Of String, Boolean)
    End Sub

    Public Sub New()
        InitializeComponent()
        Instance = Me

        ' The framework's default protocols leave out TLS 1.1 and 1.2.
        Net.ServicePointManager.SecurityProtocol = Net.ServicePointManager.SecurityProtocol Or CType(Tls12 Or Tls11, Net.SecurityProtocolType)
        fbd = New Microsoft.WindowsAPICodePack.Dialogs.CommonOpenFileDialog
        ' The banner's text with the company part as {0} (ReloadViewCompany fills it).
        companyViewInfoFormat = lblViewCompanyInfo.Text.Replace(" for company ""{Placeholder}""", "{0}")
        PictureBox1.Image = SystemIcons.Information.ToBitmap()
        ' No image is zoomed: the id of a non-BRS image, so Load's HideImageZoom hides the empty pane.
        iImageZoomId = -1

        Try
            ' The companies and saved searches of the back end; the view of the last search is selected again.
            frmSplashScreen.SetStatus("Loading companies and views...")
            If frmOptions.GetUseWeb Then ReloadCompanies()
            Dim lastSearch As String() = (frmOptions.GetValue("LastSearch") & "||").Split("|"c)
            LoadViewsAndSelectLast(CInt(Val(lastSearch(0))), lastSearch(1))
            If frmOptions.GetUseWeb Then ReloadViewCompany()
        Catch ex As Exception
            ExceptionHandler(Me, New Threading.ThreadExceptionEventArgs(ex))
        End Try
        frmSplashScreen.SetStatus(Nothing)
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
        Return My.Application.Info.Version.ToString()
    End Function

    ''' <summary>
    ''' Shows the options dialog through showDialog; when it returns True, reloads what depends on
    ''' the options.
    ''' </summary>
    Private Sub ChangeOptions(ByVal showDialog As Func(Of Boolean))
        If Not showDialog() Then Return

        ToggleFtp()
        If tbFolder.Text <> frmOptions.GetSourcePath Then
            tbFolder.Text = frmOptions.GetSourcePath
            lvExpl.UpdateListView(tbFolder.Text)
        End If
        If frmOptions.GetUseMagento Then Magento.Clear()
        If frmOptions.GetUseWeb Then ReloadCompanies()
        ReloadViews()
    End Sub

    ''' <summary>
    ''' Creates the remote-support client when UseRTC holds, hands its events on and connects. The client
    ''' is made here, on the UI thread, whose context it keeps for its menu item and list; it connects on
    ''' a worker thread. Pushed settings are applied without asking (ImageBridge gives no current values).
    ''' </summary>
    Private Sub ConnectToRTC()
        If Not UseRTC() Then Return

        Dim client = RTCClient
        AddHandler client.LogMessage, Function(message As String)
                                          Log.ToMain(message)
                                          Return Threading.Tasks.Task.CompletedTask
                                      End Function
        AddHandler client.FilesRequested, Function(filters As EvnoLia.RealTimeSupport.Rest.ResponseModels.CollectableFilesFilters)
                                              Dim request = CreateCollectRequest(filters)
                                              Dim content = CollectFiles(request)
                                              Return client.SendRequestedFilesAsync(filters.CorrelationId, IO.Path.GetFileName(request.FileName), content)
                                          End Function
        AddHandler client.ApplySettings, Function(settings As EvnoLia.RealTimeSupport.Client.WinForms.ApplySettingsEventArgs)
                                             ApplySettings(settings)
                                             Return Threading.Tasks.Task.CompletedTask
                                         End Function
        Threading.Tasks.Task.Run(Function() client.ConnectAsync())
    End Sub

    ''' <summary>
    ''' Mouse down on a web search result list (Flickr, Google, MSN): the three show side by side, so the
    ''' others lose their selection and a click on any of their images shows it again.
    ''' </summary>
    Private Sub lvWebFlickr_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs)
        For Each lv As ThumbnailListView In New ThumbnailListView() {lvWebGoogle, lvWebFlickr, lvWebMSN}
            If lv.lvExpl IsNot sender Then lv.lvExpl.SelectedItems.Clear()
        Next
    End Sub

    ''' <summary>
    ''' Sorts the local folder list by cmbSort's entry when cbSort is checked, else unsorted.
    ''' </summary>
    Private Sub ResortLocalImageSource()
        If Not cbSort.Checked Then
            lvExpl.Sort("", True)
            Return
        End If

        Select Case cmbSort.SelectedIndex
            Case 0 : lvExpl.Sort("NAME", True)
            Case 1 : lvExpl.Sort("NAME", False)
            Case 3 : lvExpl.Sort("DATE", False)
            Case 4 : lvExpl.Sort("DATE", True)
            Case 6 : lvExpl.Sort("SIZE", False)
            Case 7 : lvExpl.Sort("SIZE", True)
            Case 9 : lvExpl.Sort("TYPE", True)
            Case Else : cmbSort.SelectedIndex = 0 ' sorts through cmbSort_SelectedIndexChanged
        End Select
    End Sub

    ''' <summary>
    ''' Handles an exception no other code caught (fits Application.ThreadException): logs it and shows it.
    ''' </summary>
    Public Shared Sub ExceptionHandler(ByVal sender As Object, ByVal e As Threading.ThreadExceptionEventArgs)
        Log.ToMain(e.Exception.ToString())
        MessageBox.Show(e.Exception.Message, RegistryManager.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
    End Sub

#Region " Company preview "

    ' The two radio buttons sit in the two halves of pnlViewSelection, so each unchecks the other.

    Private Sub rbViewMain_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles rbViewMain.CheckedChanged
        If Not rbViewMain.Checked Then Return
        rbViewCompany.Checked = False
        IsPreviewMode = False
        pnlViewCompanyInfo.Visible = False
        cmbCompany.Enabled = False
        If lvSKUsFound.SelectedItems.Count > 0 Then RefreshProductDetails()
    End Sub

    Private Sub rbViewCompany_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles rbViewCompany.CheckedChanged
        If Not rbViewCompany.Checked Then Return
        rbViewMain.Checked = False
        IsPreviewMode = True
        cmbCompany.Enabled = True
        ReloadViewCompany()
        pnlViewCompanyInfo.Visible = True
        pnlViewCompanyInfo_SizeChanged(sender, e)
        If lvSKUsFound.SelectedItems.Count > 0 Then RefreshProductDetails()
    End Sub

    Private Sub cmbCompany_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cmbCompany.SelectedIndexChanged
        If cmbCompany.SelectedItem Is Nothing Then Return
        SelectedCompanyID = CType(cmbCompany.SelectedItem, CompanyItem).ID
        ReloadViewCompany()
        pnlViewCompanyInfo_SizeChanged(sender, e)
        If IsPreviewMode AndAlso lvSKUsFound.SelectedItems.Count > 0 Then RefreshProductDetails()
    End Sub

    ''' <summary>
    ''' The banner: an information-coloured box with a frame.
    ''' </summary>
    Private Sub pnlViewCompanyInfo_Paint(ByVal sender As Object, ByVal e As PaintEventArgs) Handles pnlViewCompanyInfo.Paint
        Dim r As Rectangle = pnlViewCompanyInfo.ClientRectangle
        e.Graphics.FillRectangle(SystemBrushes.Info, r)
        e.Graphics.DrawRectangle(SystemPens.ControlDark, r.X, r.Y, r.Width - 1, r.Height - 1)
    End Sub

    ''' <summary>
    ''' The label takes the height its wrapped text needs, and the panel grows or shrinks to it.
    ''' </summary>
    Private Sub pnlViewCompanyInfo_SizeChanged(ByVal sender As Object, ByVal e As EventArgs) Handles pnlViewCompanyInfo.SizeChanged
        lblViewCompanyInfo.Height = TextRenderer.MeasureText(lblViewCompanyInfo.Text, lblViewCompanyInfo.Font, _
            New Size(lblViewCompanyInfo.Width, 0), TextFormatFlags.WordBreak).Height
        pnlViewCompanyInfo.Height = Math.Max(PictureBox1.Bottom, lblViewCompanyInfo.Bottom) + 5
    End Sub

#End Region

    ''' <summary>
    ''' Runs a moment after the selection emptied, so a click from one row to another does not hide the details.
    ''' </summary>
    Private Sub timerHideDetails_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles timerHideDetails.Tick
        timerHideDetails.Stop()
        If lvSKUsFound.SelectedItems.Count = 0 Then
            pnlDetails.Visible = False
            pnlBottomRight.Visible = False
        End If
    End Sub

    Private Sub tbFilter_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles tbFilter.TextChanged
        lvExpl.Filter(tbFilter.Text)
        btnFilterClear.Visible = tbFilter.TextLength > 0
    End Sub

    Private Sub btnFilterClear_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnFilterClear.Click
        tbFilter.Clear()
    End Sub
End Class
