' Splash form whose status text can be set from any thread through a shared reference to the most
' recently constructed instance. ShowForm starts two timers. On its first tick timerKickIn makes
' the form visible and then stops itself. After that, timer shows the form again on each tick.
' CloseForm sets a closed flag, so neither timer brings the form back once closing starts.
Imports System.Threading

Friend Class frmSplashScreen
    ' ReSharper disable once MemberCanBePrivate.Global
    Public Delegate Sub SetStatusDelegate(ByVal status As String)
    Public Delegate Sub CloseFormDelegate()

    ''' <summary>
    ''' Set by the constructor; while it is Nothing, SetStatus does nothing.
    ''' </summary>
    Private Shared instance As frmSplashScreen
    Private _closed As Boolean = False

    Public Sub New()
        instance = Me
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Font = SystemFonts.MessageBoxFont
        Icon = My.Resources.core

    End Sub
    Public Sub ShowForm()
        timer.Enabled = True
        timer.Start()
        timerKickIn.Enabled = True
        timerKickIn.Start()
    End Sub

    Public Sub CloseForm()
        ' Set before the thread check, so the timers stop showing the form even while a marshalled
        ' close is still pending.
        _closed = True
        If InvokeRequired Then
            Invoke(New CloseFormDelegate(AddressOf CloseForm))
        Else
            Try
                Close()
            Catch ex As Exception
            End Try
        End If
    End Sub
    Public Shared Sub SetStatus(ByVal status As String)
        Try
            If instance IsNot Nothing Then
                If instance.InvokeRequired Then
                    instance.Invoke(New SetStatusDelegate(AddressOf SetStatus), status)
                Else
                    ' A null or empty status falls back to the default loading text.
                    If String.IsNullOrEmpty(status) Then status = "Loading Imagebridge..."
                    instance.lblLoading.Text = status
                End If
            End If
        Catch
        End Try
    End Sub

    Private Sub timer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timer.Tick
        ' Shows the form again only after timerKickIn has fired and disabled itself.
        If timerKickIn.Enabled = False Then
            If _closed = False Then
                Show()
            End If
        End If
    End Sub

    Private Sub timerKickIn_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timerKickIn.Tick
        If _closed = False Then Visible = True
        timerKickIn.Enabled = False
        timerKickIn.Stop()
    End Sub
End Class
