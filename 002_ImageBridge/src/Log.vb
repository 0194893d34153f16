Imports System.IO
Imports System.Globalization

Public Class Log
    Private Shared GridLogHistory As List(Of String)
    Private Shared MacAddresses As String = String.Empty


Public Shared Sub ToMain(format As String, ParamArray args As Object())
        Log.ToMain(String.Format(format, args))
    End Sub
    Public Shared Sub ToMain(text As String)
Try
Dim ApplicationDataPath As String = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData)
ApplicationDataPath = Path.Combine(ApplicationDataPath, RegistryManager.ProductName)
If Not Directory.Exists(ApplicationDataPath) Then
	Directory.CreateDirectory(ApplicationDataPath)
End If
ApplicationDataPath = Path.Combine(ApplicationDataPath, "ErrorLog.txt")
Dim fiLog As New FileInfo(ApplicationDataPath)
Try
	' Above 3 MB (3,145,728 bytes) the log is deleted, and the next line starts a new file.
	If fiLog.Exists AndAlso fiLog.Length > 3 * 1024 * 1024 Then
		fiLog.Delete()
	End If
Catch
End Try

' Append mode with ReadWrite sharing lets several writers, or a viewer, keep the file open at the
' same time.
Using fs = New FileStream(ApplicationDataPath, FileMode.Append, FileAccess.Write, FileShare.ReadWrite)
	Using sw As New StreamWriter(fs)
		' The invariant culture keeps timestamps in one format whatever the user's locale.
		sw.WriteLine(DateTime.Now.ToString(CultureInfo.InvariantCulture) & ": " & text)
	End Using
End Using
Catch
End Try
    End Sub


    Public Shared Sub Open()
        Try
Dim ApplicationDataPath As String = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData)
ApplicationDataPath = Path.Combine(ApplicationDataPath, RegistryManager.ProductName)
If Not Directory.Exists(ApplicationDataPath) Then
	Directory.CreateDirectory(ApplicationDataPath)
End If
ApplicationDataPath = Path.Combine(ApplicationDataPath, "ErrorLog.txt")

            Dim fiLog As New FileInfo(ApplicationDataPath)
            If fiLog.Exists Then
                ' Opens the file with its associated program; any failure is shown in a message
                ' box.
                Process.Start(ApplicationDataPath)
            Else
                MessageBox.Show("The log file is empty.", RegistryManager.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, RegistryManager.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub
End Class
