''' <summary>
''' Each click flips the connect button's caption between Connect and Disconnect.
''' </summary>
Public Class sentinel_connection

    Private Sub bConnect_Click(sender As System.Object, e As System.EventArgs) Handles bConnect.Click
        ' The caption is the only state, so any text other than Connect switches it back to
        ' Connect.
        If bConnect.Text = "Connect" Then
            bConnect.Text = "Disconnect"
        Else
            bConnect.Text = "Connect"
        End If
    End Sub

End Class
