''' <summary>
''' Reads the text of image files for a product: each image becomes a searchable PDF through the
''' tesseract command (Debian's tesseract-ocr), a PDF file is taken as it is, and each PDF is stored
''' among the product's other files (frmRoot.AddOtherPDF). The window lists what became of each file.
''' </summary>
Public Class frmOCRFiles
    Inherits Form

    Private ReadOnly lbFiles As New ListBox With {.Dock = DockStyle.Fill, .HorizontalScrollbar = True}

    Private Sub New(ByVal productId As String)
        Text = "OCR files for product " & productId
        ClientSize = New Size(480, 240)
        Controls.Add(lbFiles)
    End Sub

    Public Shared Sub ProcessFiles(ByVal files As String(), ByVal productId As String)
        Dim frm As New frmOCRFiles(productId)
        frm.Show()
        For Each file As String In files
            Dim name As String = IO.Path.GetFileName(file)
            Dim item As Integer = frm.lbFiles.Items.Add(name & ": reading...")
            Application.DoEvents()
            Try
                Dim pdf As String = If(file.ToUpperInvariant().EndsWith(".PDF"), file, Ocr(file))
                Dim copy As String = frmRoot.CopyFile(productId, pdf, "", True)
                frmRoot.Instance.AddOtherPDF(productId, IO.Path.GetFileName(copy), name, True)
                frm.lbFiles.Items(item) = name & ": stored as " & IO.Path.GetFileName(copy)
            Catch ex As Exception
                frm.lbFiles.Items(item) = name & ": " & ex.Message
            End Try
        Next
    End Sub

    ''' <summary>
    ''' A searchable PDF of the image: "tesseract image base pdf" writes base.pdf.
    ''' </summary>
    Private Shared Function Ocr(ByVal image As String) As String
        Dim outBase As String = ShipBridge.ExtensibilityCSharp.FileUtils.GenerateTempFileName()
        Dim psi As New ProcessStartInfo("tesseract", String.Format("""{0}"" ""{1}"" pdf", image, outBase)) With {.UseShellExecute = False, .CreateNoWindow = True, .RedirectStandardError = True}
        Using p As Process = Process.Start(psi)
            Dim errors As String = p.StandardError.ReadToEnd()
            p.WaitForExit()
            If p.ExitCode <> 0 Then Throw New InvalidOperationException(errors)
        End Using
        Return outBase & ".pdf"
    End Function
End Class
