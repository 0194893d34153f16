' Edits the FTP settings held by frmOptions. The constructor copies each stored value into a
' control, and btnOk writes the controls back under the same keys. btnTest tries the current,
' possibly unsaved, control values against the server.
Imports FTPClient
Public Class frmEditFtp

    Public Sub New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call.
        tbLocation.Text = frmOptions.GetValue("FTPUrl")
        tbUN.Text = frmOptions.GetValue("FTPUsername")
        tbPW.Text = frmOptions.GetValue("FTPPassword")
        tbRemoteDir.Text = frmOptions.GetValue("FTPRemoteDir")
        cbPassive.Checked = (frmOptions.GetValue("FTPPassive") = "1")

        ' A missing, blank or non-numeric timeout gives Val of 0, so the control keeps its
        ' designer default; the port follows the same rule.
        If Val(frmOptions.GetValue("FTPTimeout")) <> 0 Then
            nudTimeout.Value = CDec(Val(frmOptions.GetValue("FTPTimeout")))
        End If
        If Val(frmOptions.GetValue("FTPServerPort")) <> 0 Then
            nudPort.Value = CDec(Val(frmOptions.GetValue("FTPServerPort")))
        End If
    End Sub

    Private Sub btnOk_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOk.Click

        frmOptions.SetValue("FTPUrl", tbLocation.Text)
        frmOptions.SetValue("FTPUsername", tbUN.Text)
        frmOptions.SetValue("FTPPassword", tbPW.Text)
        frmOptions.SetValue("FTPRemoteDir", tbRemoteDir.Text)
        ' Passive mode is stored as the string "1" or "0", matching the check in the constructor.
        If cbPassive.Checked Then
            frmOptions.SetValue("FTPPassive", "1")
        Else
            frmOptions.SetValue("FTPPassive", "0")
        End If

        frmOptions.SetValue("FTPTimeout", Convert.ToInt32(nudTimeout.Value).ToString)
        frmOptions.SetValue("FTPServerPort", Convert.ToInt32(nudPort.Value).ToString)
    End Sub

    Private Sub btnTest_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles btnTest.Click

        Dim FtpCon As New FTPConnection
        Try
            ' IIf returns Object, hence the CType back to FTPMode.
            FtpCon.Open(tbLocation.Text, Convert.ToInt32(nudPort.Value), _
                            tbUN.Text, tbPW.Text, _
                            CType(IIf(cbPassive.Checked, FTPMode.Passive, FTPMode.Active), FTPMode))
            Try
                ' The Finally closes the connection even when the directory change fails. That
                ' exception still reaches the Catch, so success is shown only when both steps
                ' worked.
                FtpCon.SetCurrentDirectory(tbRemoteDir.Text)
            Finally
                FtpCon.Close()
            End Try
            MessageBox.Show("Connection with FTP " & tbLocation.Text & " was successful.", _
                      Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
        Catch ex As Exception
            MessageBox.Show(ex.Message, _
                      Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub
End Class
