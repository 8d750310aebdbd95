' Configures a single-instance Windows Forms application and handles its lifecycle events. Startup
' loads the current language, then passes any arguments to Commandline.HandleArgs, which can
' cancel the launch. A later launch forwards its arguments to the running instance. Losing the
' network calls frmMain.CheckMail(False), and an unhandled exception is shown in a message box
' before the application exits.
Imports DorneNia.SecureCredentialsLibrary
Imports System.Windows.Forms
Imports System.Web
Imports Microsoft.Win32

Namespace My

Partial Friend Class MyApplication

    <Global.System.Diagnostics.DebuggerStepThroughAttribute()> _
    Public Sub New()
        MyBase.New(Global.Microsoft.VisualBasic.ApplicationServices.AuthenticationMode.Windows)
        ' A second launch then raises StartupNextInstance in the running process instead of
        ' opening another window.
        Me.IsSingleInstance = True
        Me.EnableVisualStyles = True
        Me.SaveMySettingsOnExit = True
        Me.ShutdownStyle = Global.Microsoft.VisualBasic.ApplicationServices.ShutdownMode.AfterMainFormCloses
    End Sub

    <Global.System.Diagnostics.DebuggerStepThroughAttribute()> _
    Protected Overrides Sub OnCreateMainForm()
        Me.MainForm = Global.DorneNia.frmMain
    End Sub

    Private Sub MyApplication_NetworkAvailabilityChanged(ByVal sender As Object, ByVal e As Microsoft.VisualBasic.Devices.NetworkAvailableEventArgs) Handles Me.NetworkAvailabilityChanged

        If e.IsNetworkAvailable = False Then

            ' Only the loss of connectivity is handled here, and regaining it triggers nothing.
            frmMain.CheckMail(False)
        End If

    End Sub


    Private Sub MyApplication_StartupNextInstance(ByVal sender As Object, ByVal e As Microsoft.VisualBasic.ApplicationServices.StartupNextInstanceEventArgs) Handles Me.StartupNextInstance
        If e.CommandLine.Count > 0 Then
            ' Copies the read-only argument collection into a plain array sized to its count.
            Dim _args(e.CommandLine.Count - 1) As String
            e.CommandLine.CopyTo(_args, 0)
            Commandline.HandleArgs(_args)
        End If
    End Sub

    Private Sub MyApplication_Startup(ByVal sender As Object, ByVal e As Microsoft.VisualBasic.ApplicationServices.StartupEventArgs) Handles Me.Startup


        Language.LoadCurrentLanguage()

        If e.CommandLine.Count > 0 Then
            Dim _args(e.CommandLine.Count - 1) As String
            e.CommandLine.CopyTo(_args, 0)
            ' A False result cancels startup, so the main form is never created.
            If Commandline.HandleArgs(_args) = False Then
                e.Cancel = True
                Exit Sub
            End If

        End If

    End Sub

    Private Sub MyApplication_UnhandledException(ByVal sender As Object, ByVal e As Microsoft.VisualBasic.ApplicationServices.UnhandledExceptionEventArgs) Handles Me.UnhandledException
        MessageBox.Show("Error!" & System.Environment.NewLine & e.Exception.Message, "EVRARO Gmail", MessageBoxButtons.OK, MessageBoxIcon.Error)
        ' Ends the application once the message is dismissed, rather than letting it continue.
        e.ExitApplication = True

    End Sub
End Class

End Namespace
