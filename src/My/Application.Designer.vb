Namespace My

    'The project's own part of My.MyApplication: F_ACB is the main form, or z_F_main when the
    'program is started with the argument z_F_main.
    Partial Friend Class MyApplication

        <Global.System.Diagnostics.DebuggerStepThroughAttribute()> _
        Public Sub New()
            MyBase.New(Global.Microsoft.VisualBasic.ApplicationServices.AuthenticationMode.Windows)
            Me.IsSingleInstance = False
            Me.EnableVisualStyles = True
            Me.SaveMySettingsOnExit = True
            Me.ShutDownStyle = Global.Microsoft.VisualBasic.ApplicationServices.ShutdownMode.AfterMainFormCloses
        End Sub

        Private Sub MyApplication_Startup(ByVal sender As Object, ByVal e As Global.Microsoft.VisualBasic.ApplicationServices.StartupEventArgs) Handles Me.Startup
            If Global.System.Type.GetType("Mono.Runtime") IsNot Nothing Then
                AddHandler Global.System.Windows.Forms.Application.ThreadException, AddressOf Host_ThreadException
            End If
        End Sub

        'Under Mono a form that changed ShowInTaskbar in its Load (z_F_ac_mgse, z_F_ac_mgna) keeps
        'a paint queued after it is closed; painting the disposed form throws
        'ObjectDisposedException again and again, and an exception with no handler ends the program.
        'Windows drops such a paint: so is it dropped here, by clearing what Mono's X11 driver still
        'has to paint for windows whose control is disposed. Any other exception gets the dialog that
        'Windows shows (continue or quit).
        Friend Shared Sub Host_ThreadException(ByVal sender As Object, ByVal e As Global.System.Threading.ThreadExceptionEventArgs)
            If TypeOf e.Exception Is Global.System.ObjectDisposedException Then
                Dim hwnd As Global.System.Type = GetType(Global.System.Windows.Forms.Form).Assembly.GetType("System.Windows.Forms.Hwnd")
                Dim windows As Global.System.Collections.Hashtable = hwnd.GetField("windows", Global.System.Reflection.BindingFlags.NonPublic Or Global.System.Reflection.BindingFlags.Static).GetValue(Nothing)
                SyncLock windows
                    For Each w As Object In New Global.System.Collections.ArrayList(windows.Values)
                        Dim c As Global.System.Windows.Forms.Control = Global.System.Windows.Forms.Control.FromHandle(w.Handle)
                        If c IsNot Nothing AndAlso c.IsDisposed Then
                            w.ClearInvalidArea()
                            w.ClearNcInvalidArea()
                        End If
                    Next
                End SyncLock
                Return
            End If
            If New Global.System.Windows.Forms.ThreadExceptionDialog(e.Exception).ShowDialog() = Global.System.Windows.Forms.DialogResult.Abort Then
                Global.System.Windows.Forms.Application.Exit()
            End If
        End Sub

        <Global.System.Diagnostics.DebuggerStepThroughAttribute()> _
        Protected Overrides Sub OnCreateMainForm()
            If Me.CommandLineArgs.Contains("z_F_main") Then
                Me.MainForm = Global.Auto_Paste.z_F_main
            Else
                Me.MainForm = Global.Auto_Paste.F_ACB
            End If
        End Sub
    End Class

End Namespace
