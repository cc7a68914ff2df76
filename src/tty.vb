Public Class tty

    Private Sub tty_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        t1.Enabled = True
        t2.Enabled = True
        pingchar = 48
    End Sub

    ''' <summary>
    ''' Stops the timer while reading, so ticks cannot overlap; all waiting bytes are shown per tick.
    ''' </summary>
    Private Sub t1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t1.Tick
        t1.Enabled = False
        If (bt.sport.BytesToRead = 0) Then GoTo ende
        Do While (bt.sport.BytesToRead > 0)
            Dim v As Integer = bt.sport.ReadByte()
            tb.Text &= Chr(v)
        Loop
ende:
        t1.Enabled = True
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        bt.Flush()
        tb.Text = ""
    End Sub

    Private pingchar As Byte

    ''' <summary>
    ''' Sends the counter as one character, so 48 sends "0"; past 125 ("}") it wraps to 48.
    ''' </summary>
    Private Sub t2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t2.Tick

        If (cb_ping.Checked) Then
            bt.sport.Write(Chr(pingchar))
            pingchar += 1
            If (pingchar > Asc("}")) Then pingchar = Asc("0")
        End If
    End Sub

End Class
