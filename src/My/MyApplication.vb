' Sends unhandled exceptions from the AppDomain, the Windows Forms UI thread and the application
' framework to one routine. That routine shows the exception text in a modal debug form and then
' ends the process. Startup registers the first two handlers, and the framework handler is wired
' with Handles.
Imports System.Security.Cryptography
Imports System.Threading
Imports System.DirectoryServices
Imports Microsoft.Win32

Namespace My
    Partial Class MyApplication


        'Catching exceptions

        Private Sub ShowDebugOutput(ByVal ex As Exception)

            Dim frm As New debug
            frm.TextBox1.AppendText(ex.ToString)
            frm.ShowDialog()
            ' This runs only after the dialog is closed, and it ends the process with exit code 0.
            Environment.Exit(0)

        End Sub

        Private Sub MyApplication_Startup(ByVal sender As System.Object, ByVal e As Microsoft.VisualBasic.ApplicationServices.StartupEventArgs) Handles Me.Startup

            AddHandler AppDomain.CurrentDomain.UnhandledException, AddressOf AppDomain_UnhandledException

            AddHandler System.Windows.Forms.Application.ThreadException, AddressOf app_ThreadException

        End Sub

        Private Delegate Sub SafeApplicationThreadException(ByVal sender As Object, ByVal e As System.Threading.ThreadExceptionEventArgs)

        Private Sub app_ThreadException(ByVal sender As Object, ByVal e As System.Threading.ThreadExceptionEventArgs)

            If My.Forms.SplashScreen1.InvokeRequired Then

                ' This re-enters the same handler on the splash screen's thread, where
                ' InvokeRequired is false, so the dialog opens there.
                My.Forms.SplashScreen1.Invoke(New SafeApplicationThreadException(AddressOf app_ThreadException), New Object() {sender, e})

            Else

                ShowDebugOutput(e.Exception)

            End If

        End Sub


        Private Sub AppDomain_UnhandledException(ByVal sender As Object, ByVal e As System.UnhandledExceptionEventArgs)

            ' ExceptionObject is typed Object, so it is cast before it is passed on.
            ShowDebugOutput(CType(e.ExceptionObject, Exception))

        End Sub

        Private Sub MyApplication_UnhandledException(ByVal sender As System.Object, ByVal e As Microsoft.VisualBasic.ApplicationServices.UnhandledExceptionEventArgs) Handles Me.UnhandledException

            ShowDebugOutput(e.Exception)

        End Sub
    End Class
End Namespace
