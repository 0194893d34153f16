''' <summary>
''' A dialog for editing three image size rules (gallery, main and supplement) and two auto-resize
''' flags, all kept as values in frmOptions. Each rule is stored as one comma-separated string of
''' enabled, width, height and dpi. The shared getters parse that string into a SizeRule, Load
''' copies each rule into its checkbox and numeric controls, and Save writes the rules back in the
''' same field order. The getters and btnSave must therefore agree on that four-field layout. Each
''' rule's checkbox turns its group box on or off.
''' </summary>
Public Class frmImageSizeReq
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.Font = SystemFonts.MessageBoxFont
    End Sub

    ''' <summary>
    ''' Each rule has its own Try, so a failing value in one rule leaves the other rules loaded. For
    ''' example, a width above a control's Maximum throws and is swallowed. Fields assigned before
    ''' the failure keep their new values, and the checkbox keeps its designer state.
    ''' </summary>
    Private Sub frmImageSizeReq_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        cbAutoResize.Checked = frmOptions.GetAutoResizeOnDrop
        cbSquare.Checked = frmOptions.GetAutoResizeSquare
        Try
            Dim s As SizeRule = GetGalleryImageSizeReq()
            nudGalleryWidth.Value = s.Width
            nudGalleryHeight.Value = s.Height
            nudGalleryDPI.Value = s.Dpi
            ' Setting Checked raises CheckedChanged only when the value actually changes, and that
            ' handler syncs the group box.
            cbGallery.Checked = s.Enabled
        Catch
        End Try

        Try
            Dim s As SizeRule = GetMainImageSizeReq()
            nudMainWidth.Value = s.Width
            nudMainHeight.Value = s.Height
            nudMainDPI.Value = s.Dpi
            cbMain.Checked = s.Enabled
        Catch
        End Try

        Try
            Dim s As SizeRule = GetSupplementSizeReq()
            nudSupplementWidth.Value = s.Width
            nudSupplementHeight.Value = s.Height
            nudSupplementDPI.Value = s.Dpi
            cbSupplement.Checked = s.Enabled
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Splits the stored string on commas and converts each field with CInt. For example,
    ''' "1,800,600,300" gives Enabled True, Width 800, Height 600 and Dpi 300. Enabled is True only
    ''' when the first field converts to exactly 1, so "2" gives False. A field count other than
    ''' four, or a field CInt cannot convert, returns a new SizeRule with its default values.
    ''' </summary>
    Friend Shared Function GetGalleryImageSizeReq() As SizeRule
        Try
            Dim s() As String = frmOptions.GetGalleryImageSizeReq.Split(CChar(","))
            If s.Length = 4 Then
                'format is <enabled>,<width>,<height>,<dpi>
                Dim sr As New SizeRule
                sr.Enabled = CInt(s(0)) = 1
                sr.Width = CInt(s(1))
                sr.Height = CInt(s(2))
                sr.Dpi = CInt(s(3))
                Return sr
            End If
        Catch
        End Try
        Return New SizeRule
    End Function

    ''' <summary>
    ''' Parses the main rule the same way as the gallery rule.
    ''' </summary>
    Friend Shared Function GetMainImageSizeReq() As SizeRule
        Try
            Dim s() As String = frmOptions.GetMainImageSizeReq.Split(CChar(","))
            If s.Length = 4 Then
                'format is <enabled>,<width>,<height>,<dpi>
                Dim sr As New SizeRule
                sr.Enabled = CInt(s(0)) = 1
                sr.Width = CInt(s(1))
                sr.Height = CInt(s(2))
                sr.Dpi = CInt(s(3))
                Return sr
            End If
        Catch
        End Try
        Return New SizeRule
    End Function

    ''' <summary>
    ''' Parses the supplement rule the same way as the gallery rule.
    ''' </summary>
    Friend Shared Function GetSupplementSizeReq() As SizeRule
        Try
            Dim s() As String = frmOptions.GetSupplementSizeReq.Split(CChar(","))
            If s.Length = 4 Then
                'format is <enabled>,<width>,<height>,<dpi>
                Dim sr As New SizeRule
                sr.Enabled = CInt(s(0)) = 1
                sr.Width = CInt(s(1))
                sr.Height = CInt(s(2))
                sr.Dpi = CInt(s(3))
                Return sr
            End If
        Catch
        End Try
        Return New SizeRule
    End Function

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        ' IIf returns Object, so CInt turns the result into the 1 or 0 that the parsers compare
        ' with 1.
        Dim gallery_enabled As Integer = CInt(IIf(cbGallery.Checked, 1, 0))
        ' Convert.ToInt32 rounds any fractional Decimal to the nearest integer.
        Dim gallery_width As Integer = Convert.ToInt32(nudGalleryWidth.Value)
        Dim gallery_height As Integer = Convert.ToInt32(nudGalleryHeight.Value)
        Dim gallery_dpi As Integer = Convert.ToInt32(nudGalleryDPI.Value)

        Dim main_enabled As Integer = CInt(IIf(cbMain.Checked, 1, 0))
        Dim main_width As Integer = Convert.ToInt32(nudMainWidth.Value)
        Dim main_height As Integer = Convert.ToInt32(nudMainHeight.Value)
        Dim main_dpi As Integer = Convert.ToInt32(nudMainDPI.Value)

        Dim supplement_enabled As Integer = CInt(IIf(cbSupplement.Checked, 1, 0))
        Dim supplement_width As Integer = Convert.ToInt32(nudSupplementWidth.Value)
        Dim supplement_height As Integer = Convert.ToInt32(nudSupplementHeight.Value)
        Dim supplement_dpi As Integer = Convert.ToInt32(nudSupplementDPI.Value)

        ' The order here must match the parsers. For example, a checked rule of 800 by 600 at 300
        ' dpi saves as "1,800,600,300".
        frmOptions.SetValue("GalleryImageSizeReq", gallery_enabled & "," & gallery_width & "," & gallery_height & "," & gallery_dpi)
        frmOptions.SetValue("MainImageSizeReq", main_enabled & "," & main_width & "," & main_height & "," & main_dpi)
        frmOptions.SetValue("SupplementSizeReq", supplement_enabled & "," & supplement_width & "," & supplement_height & "," & supplement_dpi)

        frmOptions.SetValue("AutoResizeOnDrop", cbAutoResize.Checked)
        frmOptions.SetValue("AutoResizeSquare", cbSquare.Checked)

        ' Setting DialogResult lets a ShowDialog caller tell Save from Cancel.
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Closes without writing anything, so the stored options stay as they were.
        Me.Close()
    End Sub

    Private Sub cbGallery_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbGallery.CheckedChanged
        ' Disabling the group box stops edits, but btnSave still writes the disabled rule's
        ' values.
        gbGallery.Enabled = cbGallery.Checked
    End Sub

    Private Sub cbMain_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbMain.CheckedChanged
        gbMain.Enabled = cbMain.Checked
    End Sub

    Private Sub cbSupplement_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbSupplement.CheckedChanged
        gbSupplement.Enabled = cbSupplement.Checked
    End Sub
End Class
