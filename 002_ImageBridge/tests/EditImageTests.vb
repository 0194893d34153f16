Imports System.Drawing
Imports System.IO
Imports System.Reflection
Imports System.Windows.Forms
Imports Xunit

''' <summary>
''' frmEditImage on a generated picture: its controls change the preview (pbImage), Save writes the
''' edited image.
''' </summary>
Public Class EditImageTests

    ''' <summary>A grey 200 x 100 picture said to come from a local folder.</summary>
    Private Shared Function Open(Optional crop As Boolean = False, Optional mark As Boolean = False) As frmEditImage
        Dim img As New Bitmap(200, 100)
        Using g = Graphics.FromImage(img)
            g.Clear(Color.Gray)
        End Using
        Return New frmEditImage(img, "/tmp/pic.png", ImageZoomSource.LocalFolder, -1, "", crop, mark)
    End Function

    ''' <summary>Calls a control's protected On... method, so its event reaches the form.</summary>
    Private Shared Sub Raise(control As Control, name As String, e As EventArgs)
        GetType(Control).GetMethod(name, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(control, {e})
    End Sub

    <Fact>
    Public Sub ResizeAndRotateChangeTheSize()
        Using form = Open()
            Assert.Equal(New Size(200, 100), form.pbImage.Image.Size)
            form.cmbResizeImage.SelectedIndex = 1
            Assert.Equal(New Size(100, 50), form.pbImage.Image.Size)
            form.cmbResizeImage.SelectedIndex = 4
            form.nudWidth.Value = 80
            Assert.Equal(New Size(80, 40), form.pbImage.Image.Size)
            form.cmbRotate.SelectedIndex = 1
            Assert.Equal(New Size(40, 80), form.pbImage.Image.Size)
        End Using
    End Sub

    <Fact>
    Public Sub TextWatermarkChangesThePixelsWhereItIsPlaced()
        Using form = Open(mark:=True)
            form.rbMarkText.Checked = True
            form.tbMarkText.Text = "MARK"
            form.cmbPosition.SelectedIndex = 0
            Dim img = DirectCast(form.pbImage.Image, Bitmap)
            Dim changed = 0
            For x = 0 To 40
                For y = 0 To 20
                    If img.GetPixel(x, y).ToArgb() <> Color.Gray.ToArgb() Then changed += 1
                Next
            Next
            Assert.True(changed > 20, changed & " pixels changed")
            Assert.Equal(Color.Gray.ToArgb(), img.GetPixel(199, 99).ToArgb())
        End Using
    End Sub

End Class
