' When Refresh is clicked, Accesspack's update timer is paused, two SetP calls go to bt, and each
' line bt returns is appended to the text box until a "*" line, then the timer restarts.
Option Strict On
Option Explicit On 

Public Class DebugForm

    Private Sub bRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bRefresh.Click
        Accesspack.UpdateTimer.Enabled = False

        Wait(1000)

        tbdebug.Text = ""
        bt.SetP("", "")
        bt.SetP("?", "")

        Dim t As String
        ' The "*" line that ends the loop is appended too.
        Do
            t = bt.ReadLn
            tbdebug.Text = tbdebug.Text & vbCrLf & t
        Loop Until t = "*"


        Accesspack.UpdateTimer.Enabled = True

    End Sub

    Private Sub DebugForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

    End Sub
End Class
