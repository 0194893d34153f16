''' <summary>
''' Browses to a URL typed by the user in an embedded WebBrowser, which starts at the browser's home
''' page with script errors suppressed. Pressing Enter in the address box goes through the button's
''' click handler, which rejects blank input with a message. After each navigation the box shows the
''' actual URL and ProcessImages runs, and every timer tick runs ProcessImages again.
''' </summary>
Public Class WebPageViewer


    Dim Attached As New List(Of HtmlElement)

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If TextBox1.Text.Trim = "" Then
            MessageBox.Show("Please enter a URL to begin.", "Imagebridge", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        Me.WebBrowser1.Navigate(Me.TextBox1.Text)
    End Sub

    Private Sub WebPageViewer_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        WebBrowser1.ScriptErrorsSuppressed = True
        WebBrowser1.GoHome()
    End Sub

    Private Sub TextBox1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox1.KeyDown
        If e.KeyCode = Keys.Enter OrElse e.KeyCode = Keys.Return Then
            Button1.PerformClick()
        End If
    End Sub

    Private Sub WebBrowser1_Navigated(ByVal sender As Object, ByVal e As System.Windows.Forms.WebBrowserNavigatedEventArgs) Handles WebBrowser1.Navigated
        Me.TextBox1.Text = WebBrowser1.Url.ToString
        ProcessImages()
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ProcessImages()
    End Sub

End Class
