' A user control that reads a unit's firmware version, ID, clock and logon list over the bt link
' and sends edited settings back in batches. populate stops the timer, reads the values, fills the
' logon list through PopulateUsage, then empties the update queue and restarts the timer. Edits go
' through add2ul into updatelist and set the UpdateTO countdown. Each timer tick refreshes the
' clock and counts UpdateTO down; at zero it sends "<unlock>" and then every queued command in
' turn.
Imports System.IO

Public Class CheckPoint

    ''' <summary>
    ''' Queue of pending settings keyed by command letter; add2ul keeps only the newest value for
    ''' each command.
    ''' </summary>
    Private updatelist As New System.Collections.Specialized.NameValueCollection()
    ''' <summary>
    ''' Timer ticks left before queued edits are sent; zero means no countdown is running.
    ''' </summary>
    Dim UpdateTO As Int32
    ''' <summary>
    ''' With loadAll False at most 10 entries are read. Example: a count of 35 gives loadcount 10
    ''' and the text "25 more events...", and bLoadAll is enabled; with loadAll True all 35 are read
    ''' and the progress bar is shown.
    ''' </summary>
    Sub PopulateUsage(loadAll As Boolean)
        Dim totalcount As Int32
        Dim loadcount As Int32
        Dim deviceEnabled As Boolean = False

        ' The timer is paused during the reads, and deviceEnabled records that it ran so it is
        ' restarted only in that case.
        If updateTimer.Enabled Then
            updateTimer.Enabled = False
            Utility_Functions.Wait(250)
            deviceEnabled = True
        End If
        tb_logons.Text = ""
        totalcount = Utility_Functions.SafeVal(bt.GetP("z", 1500), 0, 1200)

        Utility_Functions.Wait(100)
        If ((totalcount > 10) And (Not loadAll)) Then
            loadcount = 10
        Else
            loadcount = totalcount
        End If
        ' Buttons are hidden and the bar is shown only for more than 20 entries; pb1.Visible is
        ' checked later to decide whether to restore them.
        If (loadcount > 20) Then
            bRefresh.Visible = False
            bSave.Visible = False
            bLoadAll.Visible = False
            pb1.Value = 0
            pb1.Visible = True
        End If
        For i As Int32 = 0 To (loadcount - 1)
            tb_logons.Text = tb_logons.Text + bt.GetP("u" + i.ToString, 1500) + vbCrLf
            Utility_Functions.Wait(100)
            If (pb1.Visible) Then
                ' Integer percent of entries read so far, e.g. i = 5 of 10 gives 50; the last
                ' value set is (loadcount - 1) * 100 / loadcount, so the bar never reaches 100.
                pb1.Value = CInt(i * 100 / loadcount)
            End If
        Next
        If (totalcount > loadcount) Then
            tb_logons.Text = tb_logons.Text + (totalcount - loadcount).ToString + " more events..."
            bLoadAll.Enabled = True
        Else
            bLoadAll.Enabled = False
        End If
        If (pb1.Visible) Then
            bRefresh.Visible = True
            bSave.Visible = True
            bLoadAll.Visible = True

            pb1.Visible = False
        End If
        If (deviceEnabled) Then
            updateTimer.Enabled = True
        End If
    End Sub
    Sub populate()
        AppActiveForm = "Checkpoint"                                ' force navigation to our form when textbox is clicked

        pblink.Visible = True
        Application.DoEvents()

        bt.SetP("D", "0")   ' disable logons
        Utility_Functions.Wait(100)
        bt.Flush()

        updateTimer.Enabled = False
        Utility_Functions.Wait(100)

        tb_fw_ver.Text = bt.GetP("v", 1500)
        Utility_Functions.Wait(100)

        ' Setting Value raises ValueChanged, which queues an "I" update. The updatelist.Clear
        ' below drops that echo so the unit's own ID is not sent back.
        nud_id.Value = Utility_Functions.SafeVal(bt.GetP("i", 1500), 0, 255)
        Utility_Functions.Wait(100)

        PopulateUsage(False)

        updatelist.Clear()
        pblink.Visible = False
        updateTimer.Enabled = True
    End Sub

    Private Sub updateTimer_Tick(sender As Object, e As EventArgs) Handles updateTimer.Tick
        tb_time.Text = bt.GetP("y", 1500)
        Utility_Functions.Wait(100)
        Utility_Functions.Wait(100)
        ' add2ul sets the count to 3, so edits go out on the third tick after the last change;
        ' every new edit restarts the count.
        If (UpdateTO > 0) Then
            UpdateTO -= 1
            If (UpdateTO = 0) Then
                bt.SetP("<unlock>", "")
                Utility_Functions.Wait(100)
                Utility_Functions.Wait(100)
                Utility_Functions.Wait(100)
                ' DoEvents can run handlers that add to or change the queue, so the count is
                ' checked again before entry 0 is read.
                Do While updatelist.Count > 0
                    Application.DoEvents()
                    If updatelist.Count = 0 Then Exit Do
                    Dim cmd As String = updatelist.Keys(0).ToString()
                    Dim valu As String = updatelist.Item(0).ToString()
                    updatelist.Remove(cmd)
                    bt.SetP(cmd, valu)
                    Utility_Functions.Wait(100)
                Loop
                updatelist.Clear()
                pblink.Visible = False
            End If
        End If
    End Sub
    Private Sub add2ul(ByVal cmd As String, ByVal valu As String)
        ' Restarting the countdown on every edit batches rapid changes, such as spinning nud_id,
        ' into one send.
        UpdateTO = 3
        If updatelist.Get(cmd) IsNot Nothing Then
            updatelist.Remove(cmd)
        End If
        updatelist.Add(cmd, valu)
        pblink.Visible = True
        Application.DoEvents()
    End Sub
    Private Sub nud_id_ValueChanged(sender As Object, e As EventArgs) Handles nud_id.ValueChanged

        add2ul("I", nud_id.Value.ToString)
    End Sub

    Private Sub bRefresh_Click(sender As Object, e As EventArgs) Handles bRefresh.Click
        Me.TopLevelControl.Cursor = Cursors.WaitCursor
        PopulateUsage(False)
        Me.TopLevelControl.Cursor = Cursors.Default
    End Sub

    Private Sub bLoadAll_Click(sender As Object, e As EventArgs) Handles bLoadAll.Click
        Me.TopLevelControl.Cursor = Cursors.WaitCursor
        PopulateUsage(True)
        Me.TopLevelControl.Cursor = Cursors.Default
    End Sub
    Private Sub bSave_Click(sender As Object, e As EventArgs) Handles bSave.Click
        SFD.Filter = "Text File |*.txt"
        If (SFD.ShowDialog() = Windows.Forms.DialogResult.OK) Then

            Dim outfile As StreamWriter
            outfile = File.CreateText(SFD.FileName)
            outfile.Write(tb_logons.Text)
            outfile.Close()
        End If
    End Sub

    Private Sub CheckPoint_Disposed(sender As Object, e As EventArgs) Handles MyBase.Disposed
        Me.TopLevelControl.Cursor = Cursors.WaitCursor
        ' Edits still waiting are sent before the timer is stopped and the application is shut
        ' down.
        If (UpdateTO > 0) Then
            ' Setting this to 1 and running the tick at once sends any queued edits.
            UpdateTO = 1
            updateTimer_Tick(Me, Nothing)
        End If
        updateTimer.Enabled = False
        Utility_Functions.KillTheApp()
        Me.TopLevelControl.Cursor = Cursors.Default
    End Sub

    Private Sub tb_time_DoubleClick(sender As Object, e As EventArgs) Handles tb_time.DoubleClick
        Dim newtime As DateTime
        ' The timer is stopped so its clock reads do not interleave with the unlock and set-time
        ' commands.
        updateTimer.Enabled = False
        Utility_Functions.Wait(200)
        bt.SetP("<unlock>", "")
        Utility_Functions.Wait(200)
        ' The unit is set one second ahead of the PC clock. With the invariant culture, "/" and ":"
        ' are sent as written.
        newtime = Now.AddSeconds(1)
        bt.SetP("Y", newtime.ToString("dd/MM/yy HH:mm:ss", Globalization.CultureInfo.InvariantCulture))
        Utility_Functions.Wait(300)
        updateTimer.Enabled = True
    End Sub
End Class
