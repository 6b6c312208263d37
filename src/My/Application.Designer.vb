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
