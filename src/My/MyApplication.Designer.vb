Option Strict On
Option Explicit On


Namespace My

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
            Me.MainForm = Global.AccountPro3000.FORM_MAIN
        End Sub

        Private Sub MyApplication_UnhandledException(ByVal sender As Object, ByVal e As Global.Microsoft.VisualBasic.ApplicationServices.UnhandledExceptionEventArgs) Handles Me.UnhandledException

            Select Case Global.AccountPro3000.FORM_MAIN.CurrentLanguage
                Case "en", "en-EN"
                    MessageBox.Show("Sorry - 'AccountServer' needs to be restarted to reset the system.")
                Case "de", "de-DE"
                    MessageBox.Show("Sorry - 'AccountServer' benötigt einen Neustart.")
                Case Else
                    MessageBox.Show("Sorry - 'AccountServer' needs to be restarted to reset the system.")
            End Select

        End Sub
    End Class
End Namespace
