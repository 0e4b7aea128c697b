Imports System.Security.Permissions
Imports Microsoft.VisualBasic.ApplicationServices

Namespace My
    ' The following events are available for MyApplication:
    ' Startup: Raised when the application starts, before the startup form is created.
    ' Shutdown: Raised after all application forms are closed.  This event is not raised if the application terminates abnormally.
    ' UnhandledException: Raised if the application encounters an unhandled exception.
    ' StartupNextInstance: Raised when launching a single-instance application and the application is already active. 
    ' NetworkAvailabilityChanged: Raised when the network connection is connected or disconnected.
    Partial Friend Class MyApplication

        Public Sub New()
            MyBase.New(AuthenticationMode.Windows)
            ' A second launch is handed to the running instance through StartupNextInstance
            ' instead of opening another window.
            Me.IsSingleInstance = True
            Me.EnableVisualStyles = True
            ' My.Settings changes are written back when the application exits.
            Me.SaveMySettingsOnExit = True
            ' The application ends when frmCatalog closes, even if other forms are still open.
            Me.ShutdownStyle = ShutdownMode.AfterMainFormCloses
        End Sub

        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = My.Forms.frmCatalog
        End Sub

        Protected Overrides Sub OnCreateSplashScreen()
            ' The splash form is shown while the main form is being created.
            Me.SplashScreen = My.Forms.frmSplash
        End Sub

    End Class
End Namespace
