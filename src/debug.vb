' Each timer tick reads one waiting line from bt and puts it above the earlier text, so the newest
' line shows first; polling runs from load until disposal.
Option Strict On
Option Explicit On 

Public Class debug

    Private Sub debug_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        ' Stopping the timer first means no tick reads bt while KillTheApp runs.
        Timer1.Enabled = False
        KillTheApp()
    End Sub

    Private Sub debug_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Timer1.Enabled = True
    End Sub

   
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        If bt.CharsWaiting Then
            TextBox1.Text = bt.ReadLn & vbCrLf & TextBox1.Text
        End If

    End Sub
End Class
