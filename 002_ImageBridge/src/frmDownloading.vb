''' <summary>
''' A small window shown while an image is being downloaded or loaded. It lives on the thread that
''' created it, which keeps it painted with DoEvents; CloseForm may come from any thread.
''' </summary>
Public Class frmDownloading
    Public Delegate Sub CloseFormDelegate()

    Public Sub ShowForm()
        Show()
        Refresh()
    End Sub

    Public Sub CloseForm()
        If IsDisposed Then Return
        If InvokeRequired Then
            Invoke(New CloseFormDelegate(AddressOf CloseForm))
        Else
            Close()
        End If
    End Sub
End Class
