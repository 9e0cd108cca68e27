Namespace My

    ' The project's part of My.MyApplication, as Visual Studio's "My Project" keeps it: the
    ' compiler supplies the rest, with the Sub Main that calls Run.
    Partial Friend Class MyApplication

        <Global.System.Diagnostics.DebuggerStepThroughAttribute()> _
        Public Sub New()
            MyBase.New(Global.Microsoft.VisualBasic.ApplicationServices.AuthenticationMode.Windows)
            Me.SaveMySettingsOnExit = True
        End Sub

        <Global.System.Diagnostics.DebuggerStepThroughAttribute()> _
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.OTRestarter.main
        End Sub
    End Class
End Namespace
