Option Strict On
Option Explicit On


Namespace My
    
    'The WindowsForms application model: the compiler's My template supplies Main, which runs
    'this class; it opens frmMain and ends when that form closes.
    Partial Friend Class MyApplication
        
        <Global.System.Diagnostics.DebuggerStepThroughAttribute()>  _
        Public Sub New()
            MyBase.New(Global.Microsoft.VisualBasic.ApplicationServices.AuthenticationMode.Windows)
            Me.IsSingleInstance = False
            Me.EnableVisualStyles = True
            Me.SaveMySettingsOnExit = True
            Me.ShutdownStyle = Global.Microsoft.VisualBasic.ApplicationServices.ShutdownMode.AfterMainFormCloses
            'Under Mono a service call made on a thread with the Windows Forms synchronization context
            'now and then waits for a callback posted to that blocked thread, until it times out.
            Global.System.Windows.Forms.WindowsFormsSynchronizationContext.AutoInstall = False
        End Sub
        
        <Global.System.Diagnostics.DebuggerStepThroughAttribute()>  _
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.Notifikator.frmMain
        End Sub
    End Class
End Namespace
