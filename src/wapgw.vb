''' <summary>
''' Polls a numeric connection state on each timer tick and shows it as text, while collecting SSID
''' and password edits as pending settings keyed by number. Each edit restarts a four-tick
''' countdown. When the countdown reaches zero, the values are saved to a per-serial text file under
''' My Documents, each pending key is sent through bt.doSet, and then key 102 is set to 1. On
''' dispose, a pending countdown is forced to finish before KillTheApp runs.
''' </summary>
Public Class wapgw
    Dim updateTO As Integer
    Dim updatelist As New Collections.Specialized.NameValueCollection
    ''' <summary>
    ''' Removing the key before adding it keeps only the latest value for that key and moves it to
    ''' the end. Resetting the countdown to 4 delays sending until typing pauses.
    ''' </summary>
    Private Sub add2ul(ByVal cmd As String, ByVal valu As String)
        updateTO = 4
        If updatelist.Get(cmd) IsNot Nothing Then
            updatelist.Remove(cmd)
        End If
        updatelist.Add(cmd, valu)
    End Sub
    Private Sub wapgw_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        Me.TopLevelControl.Cursor = Cursors.WaitCursor
        updateTimer.Enabled = False
        ' Setting the countdown to 1 and calling the tick handler directly makes it reach zero at
        ' once, so queued edits are sent rather than dropped at shutdown.
        If updateTO > 0 Then
            updateTO = 1
            updateTimer_Tick(Me, Nothing)
        End If
        updateTimer.Enabled = False
        KillTheApp()
        Me.TopLevelControl.Cursor = Cursors.Default
    End Sub

    Private Sub wapgw_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
    End Sub

    Private Sub MelratecDX_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        If e.KeyChar = Chr(4) Then 'ctrl-d
            updateTimer.Enabled = False
            term.Show()
        End If
    End Sub
    Private Sub config2File()
        Dim config_folder As String = System.Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)
        If Not (IO.Directory.Exists(config_folder + "\FSU_Configs")) Then
            IO.Directory.CreateDirectory(config_folder + "\FSU_Configs")
        End If
        Dim myFile As IO.StreamWriter
        Try
            ' If the writer cannot be opened, the save is skipped silently and the caller still
            ' sends the settings.
            myFile = New System.IO.StreamWriter(config_folder + "\FSU_Configs\WAPGW-" + tbSN.Text + ".txt")
        Catch
            Exit Sub
        End Try
        myFile.WriteLine("ID:" + tbSN.Text)
        myFile.WriteLine("SSID:" + tbSSID.Text)
        myFile.WriteLine("FW:" + tb_FW.Text)
        myFile.Close()
    End Sub
    Private Sub updateTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles updateTimer.Tick
        ' Any code not listed below, for example 8, shows "Unknown state".
        Dim state As Double = bt.doGetNum(3)
        If state = 0 Then 'wifi init
            tbStatus.Text = "WiFi init"
        ElseIf state = 1 Then 'checking modem
            tbStatus.Text = "Checking WiFi modem"
        ElseIf state = 2 Then 'waiting for modem 
            tbStatus.Text = "Waiting for modem start"
        ElseIf state = 3 Then 'joining
            tbStatus.Text = "Joining network"
        ElseIf state = 4 Then 'connecting
            tbStatus.Text = "Connecting to server"
        ElseIf state = 5 Then 'connected 
            tbStatus.Text = "Connected"
        ElseIf state = 6 Then 'online
            tbStatus.Text = "Online"
        ElseIf state = 7 Then 'sending
            tbStatus.Text = "Sending"
        ElseIf state = 97 Then
            tbStatus.Text = "Disconnecting"
        ElseIf state = 98 Then
            tbStatus.Text = "Sleeping"
        ElseIf state = 99 Then
            tbStatus.Text = "Resetting connection"
        Else
            tbStatus.Text = "Unknown state"
        End If
        If updateTO > 0 Then
            updateTO = updateTO - 1
            ' Example: an edit sets the countdown to 4, and the ticks take it to 3, 2, 1 and 0.
            ' The flush happens only on that fourth tick, and only if no further edit came in.
            If updateTO = 0 And updatelist.Count > 0 Then
                config2File()
                Do While updatelist.Count > 0
                    ' DoEvents may run TextChanged handlers that add or replace entries, so the
                    ' count is checked again and the first entry is read fresh on each pass.
                    Application.DoEvents()
                    If updatelist.Count = 0 Then Exit Do
                    Dim s, v As String
                    s = updatelist.Keys(0).ToString
                    v = updatelist(0).ToString
                    updatelist.Remove(s)
                    bt.doSet(CInt(s), v)
                    Wait(100)
                Loop
                bt.doSet(102, 1)
                Wait(1000)
            End If
        End If

        ' Turning the timer off and on restarts its interval, so the next tick is timed from the
        ' end of this handler, which may run long.
        If (updateTimer.Enabled = True) Then
            updateTimer.Enabled = False
            updateTimer.Enabled = True
        End If
    End Sub
    Private Sub tbSSID_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbSSID.TextChanged
        add2ul(10, tbSSID.Text)
    End Sub

    Private Sub tbPass_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbPass.TextChanged
        add2ul(11, tbPass.Text)
    End Sub

    Public Sub populate()
        AppActiveForm = "WAPGW"
        updateTimer.Enabled = True

        tb_FW.Text = bt.doGet(2, 1500)
        tbSN.Text = bt.doGet(1, 1500)
        tbSSID.Text = bt.doGet(10, 1500)
        tbPass.Text = bt.doGet(11, 1500)
        ' Filling the text boxes above fires TextChanged and queues the loaded values. Clearing
        ' the list here stops them from being sent back unchanged.
        updatelist.Clear()
        updateTimer.Enabled = True

    End Sub
End Class
