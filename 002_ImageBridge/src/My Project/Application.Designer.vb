Namespace My

    ''' <summary>
    ''' The program's start: frmRoot is the main form; frmSplashScreen gets messages on a thread of its
    ''' own while frmRoot is created and loads, and closes before frmRoot shows.
    ''' </summary>
    Partial Friend Class MyApplication

        <Global.System.Diagnostics.DebuggerStepThroughAttribute()> _
        Public Sub New()
            MyBase.New(Global.Microsoft.VisualBasic.ApplicationServices.AuthenticationMode.Windows)
            Me.IsSingleInstance = False
            Me.EnableVisualStyles = True
            Me.SaveMySettingsOnExit = False
            Me.ShutdownStyle = Global.Microsoft.VisualBasic.ApplicationServices.ShutdownMode.AfterMainFormCloses
        End Sub

        Protected Overrides Sub OnCreateMainForm()
            AddHandler Global.System.Windows.Forms.Application.ThreadException, AddressOf Global.ImageBridge.frmRoot.ExceptionHandler

            ' ShowForm leaves the splash hidden until its kick-in time has passed, so a quick start never
            ' shows it; its timers tick while its thread pumps messages.
            ' Under Mono the first window made in the program marks the thread that background work
            ' reports back to, so it must be made on this (the main form's) thread, not the splash's.
            Dim mainThreadWindow As Global.System.IntPtr = New Global.System.Windows.Forms.Control().Handle
            ' The web service's first sign-in may ask for a second factor: its dialog shows here, on this
            ' thread, before the splash's thread starts, as a dialog shown while that one runs hangs under Mono.
            Dim signedIn As Boolean = Global.ImageBridge.frmOptions.GetUseWeb() AndAlso Global.ImageBridge.BRSHelper.HasUserInfo
            Dim splash As Global.ImageBridge.frmSplashScreen = Nothing
            Dim loaded As Boolean = False
            Dim created As New Global.System.Threading.ManualResetEvent(False)
            Dim splashThread As New Global.System.Threading.Thread(
                Sub()
                    ' A window first, so that the kick-in timer, enabled as the splash is made, ticks on this thread under Mono.
                    Dim splashThreadWindow As Global.System.IntPtr = New Global.System.Windows.Forms.Control().Handle
                    splash = New Global.ImageBridge.frmSplashScreen
                    Dim handle As Global.System.IntPtr = splash.Handle ' CloseForm marshals to this thread through it
                    splash.ShowForm()
                    created.Set()
                    Do Until loaded
                        Global.System.Windows.Forms.Application.DoEvents()
                        Global.System.Threading.Thread.Sleep(20)
                    Loop
                End Sub)
            splashThread.IsBackground = True
            splashThread.Start()
            created.WaitOne()

            Me.MainForm = Global.ImageBridge.frmRoot
            ' Closed, and its thread ended, before the main form shows: under Mono two threads with
            ' windows must not wait on each other's messages.
            splash.CloseForm()
            loaded = True
            splashThread.Join()
        End Sub
    End Class
End Namespace
