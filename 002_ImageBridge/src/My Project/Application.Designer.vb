Namespace My

    ''' <summary>
    ''' The program's start: frmRoot is the main form; frmSplashScreen keeps its own message loop on a
    ''' thread of its own while frmRoot loads, and closes once frmRoot is shown.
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
            ' shows it; its timers need the message loop of the thread that created it.
            Dim splash As Global.ImageBridge.frmSplashScreen = Nothing
            Dim created As New Global.System.Threading.ManualResetEvent(False)
            Dim splashThread As New Global.System.Threading.Thread(
                Sub()
                    splash = New Global.ImageBridge.frmSplashScreen
                    AddHandler splash.FormClosed, Sub() Global.System.Windows.Forms.Application.ExitThread()
                    Dim handle As Global.System.IntPtr = splash.Handle ' CloseForm marshals to this thread through it
                    splash.ShowForm()
                    created.Set()
                    Global.System.Windows.Forms.Application.Run()
                End Sub)
            splashThread.IsBackground = True
            splashThread.Start()
            created.WaitOne()

            Me.MainForm = Global.ImageBridge.frmRoot
            AddHandler Me.MainForm.Shown, Sub() splash.CloseForm()
        End Sub
    End Class
End Namespace
