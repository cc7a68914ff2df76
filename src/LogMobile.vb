' A form that shows and edits the settings of a connected unit through the bt object. populate
' reads the equipment ID, firmware text and six input names into the text boxes. A timer then
' polls load, input states and the logged-move count. It also sends any queued name edits once
' edits stop. Name edits queue through add2ul rather than going out per keystroke. The upload
' button turns the timer off, streams records into a user-chosen CSV file, then turns the timer
' back on.
Imports System.Threading
Imports System.IO
Imports System.Runtime.CompilerServices
Public Class LogMobile
    ''' <summary>
    ''' Tick counter that spaces out the logged-move poll, so it runs on only one tick in six.
    ''' </summary>
    Dim osamp As Integer
    ''' <summary>
    ''' Countdown in timer ticks before queued sets are sent; 0 means nothing is pending.
    ''' </summary>
    Dim updateTO As Integer
    Dim updatelist As New Collections.Specialized.NameValueCollection   ' this will buffer requests from the user until an update interval

    Private Sub LogMobile_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        KillTheApp()
    End Sub

    ''' <summary>
    ''' Each call restarts the countdown at 5, so sets go out only after five ticks with no further
    ''' edit. Callers pass integers 4 to 9, which become keys such as "4".
    ''' </summary>
    Private Sub add2ul(ByVal cmd As String, ByVal valu As String)  ' add this value to the set command list to be executed on the next update tick

        updateTO = 5
        ' NameValueCollection.Add on an existing key would append a second value, so the old one
        ' is removed and only the latest text per command is kept.
        If (updatelist.Get(cmd) IsNot Nothing) Then
            updatelist.Remove(cmd)
        End If
        updatelist.Add(cmd, valu)
    End Sub
    Private Sub LogMobile_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub
    Public Sub populate()
        globals.AppActiveForm = "LogMobile"
        ' Writing the inNName boxes below fires their TextChanged handlers, which queue the
        ' just-read values as sets.
        updateTimer.Enabled = False  ' don't do updates until we are all done

        Wait(100)
        Wait(100)

        tb_Equipment_ID.Text = bt.doGet(1, 1500)
        Wait(100)
        tb_FW.Text = bt.doGet(2, 1500)

        Wait(100)
        in1Name.Text = bt.doGet(4, 1500)

        Wait(100)
        in2Name.Text = bt.doGet(5, 1500)

        Wait(100)
        in3Name.Text = bt.doGet(6, 1500)

        Wait(100)
        in4Name.Text = bt.doGet(7, 1500)

        Wait(100)
        in5Name.Text = bt.doGet(8, 1500)

        Wait(100)
        in6Name.Text = bt.doGet(9, 1500)

        Wait(100)

        ' Drops the echoes queued above, so the values just read are not written back. updateTO
        ' may still count down, but it then finds an empty list.
        updatelist.Clear()
        updateTimer.Enabled = True
    End Sub

    Private Sub LogMobile_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Character 4 is what a Ctrl+D keystroke delivers to KeyPress.
        If (e.KeyChar = Chr(4)) Then
            term.Show()
        End If
    End Sub

    Private Sub updateTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles updateTimer.Tick

        tb_load.Text = bt.doGetNum(12)
        Wait(100)
        Dim bv As Integer
        bv = bt.doGetNum(13)
        ' Bits 4 through 128 map to inputs 1 through 6. For example, bv = 12 (4 + 8) turns in1Name
        ' and in2Name green and the rest white.
        If ((bv And 4) = 4) Then
            in1Name.BackColor = Color.Green
        Else
            in1Name.BackColor = Color.White
        End If
        If ((bv And 8) = 8) Then
            in2Name.BackColor = Color.Green
        Else
            in2Name.BackColor = Color.White
        End If
        If ((bv And 16) = 16) Then
            in3Name.BackColor = Color.Green
        Else
            in3Name.BackColor = Color.White
        End If
        If ((bv And 32) = 32) Then
            in4Name.BackColor = Color.Green
        Else
            in4Name.BackColor = Color.White
        End If
        If ((bv And 64) = 64) Then
            in5Name.BackColor = Color.Green
        Else
            in5Name.BackColor = Color.White
        End If
        If ((bv And 128) = 128) Then
            in6Name.BackColor = Color.Green
        Else
            in6Name.BackColor = Color.White
        End If

        osamp += 1
        ' osamp runs 1 to 6 and resets at 6, so doGetNum(30) is read every sixth tick.
        If (osamp > 5) Then
            osamp = 0
            Wait(100)
            tb_logged_moves.Text = bt.doGetNum(30)
        End If

        ' do any sets ...
        If (updateTO > 0) Then
            updateTO -= 1
            If (updateTO = 0) Then

                Dim x As Integer
                Dim cmd As String
                Dim valu As String
                ' A snapshot is sent and the live list cleared first, because DoEvents inside the
                ' loop can run TextChanged handlers that queue new edits into the fresh list.
                Dim sets As New Collections.Specialized.NameValueCollection(updatelist)
                updatelist.Clear()
                For x = 0 To sets.Count - 1
                    Me.Text = "MelratecMC..."
                    Application.DoEvents()
                    cmd = sets.Keys(x).ToString
                    valu = sets(x).ToString ' String representation of the value

                    bt.doSet(cmd, valu)
                    Wait(100)
                    Wait(100)
                    Me.Text = "MelratecMC"
                Next x
            End If
        End If
    End Sub

    Private Sub pbUpload_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles pbUpload.MouseEnter
        pbUpload.Visible = False
    End Sub

    ''' <summary>
    ''' Returns the count of non-"*" lines written. pBar is pre-scaled by the caller and is advanced
    ''' only every 5 records.
    ''' </summary>
    Private Function Stream2Disk(ByRef s As System.IO.StreamWriter, ByVal cmd As String) As Long
        Dim ecnt As Integer  ' halt counter
        Dim numb As Long = 0  ' size of received data in bytes
        Dim pbpos As Integer = 5

        pBar.Value = 0
        pBar.Visible = True
        Application.DoEvents()

        ecnt = 0
        bt.SetP(cmd, "")
        bt.sport.ReadTimeout = 1000  ' set the read function wait time for longer due to flash sectors
        Thread.CurrentThread.Priority = ThreadPriority.Highest
        ' Reading ends only after three "*" lines in a row. Any other line resets ecnt, so
        ' isolated "*" lines are skipped without ending the read.
        While (ecnt < 3)
            Dim data As String = bt.ReadLn
            If (data = "*") Then
                ecnt += 1
            Else
                ecnt = 0
                numb += 1
                If (numb > pbpos) Then
                    ' The value is clamped below Maximum because the record count may exceed the
                    ' caller's estimate.
                    If (numb < pBar.Maximum) Then
                        pBar.Value = numb  ' we are using records - not bytes
                    Else
                        pBar.Value = pBar.Maximum - 1
                    End If
                    pbpos += 5
                End If

                s.WriteLine(data)
            End If
        End While
        Thread.EndCriticalRegion()
        Thread.CurrentThread.Priority = ThreadPriority.Normal

        pBar.Visible = False
        Return numb
    End Function

    Private Sub pbUploadOver_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles pbUploadOver.Click
        Dim numrecs As Long

        ' Every exit path below turns the timer back on, including cancel and both error paths.
        updateTimer.Enabled = False  ' don't do BG updates while we are uploading data...
        sfd.Filter = "comma separated value files (*.csv)|*.csv|All files (*.*)|*.*"
        sfd.FileName = tb_Equipment_ID.Text
        If (sfd.ShowDialog() = System.Windows.Forms.DialogResult.OK) Then
            numrecs = bt.doGetNum(30) ' get the number of records to be put in the file
            If (numrecs < 0) Then
                MsgBox("Error fetching number of records to upload!", MsgBoxStyle.Exclamation, "Upload Error")
                updateTimer.Enabled = True
                Exit Sub
            End If

            pBar.Value = 0
            ' Worked example: numrecs = 1200 gives 1200 * 1.15 / 12 = 115. That matches the
            ' 1-per-5-records steps counted in Stream2Disk only if each record spans several
            ' lines.
            pBar.Maximum = (numrecs * 1.15) / 12
            pBar.Visible = True
            Me.TopLevelControl.Cursor = Cursors.WaitCursor

            Dim fp As StreamWriter  ' log file for download
            Try
                ' If the file cannot be created, the handler leaves before Stream2Disk is called,
                ' so nothing is requested from the unit.
                fp = New StreamWriter(sfd.FileName)  ' open log file

            Catch
                MsgBox("Unable to create file")
                Me.TopLevelControl.Cursor = Cursors.Default
                updateTimer.Enabled = True
                Exit Sub
            End Try
            Stream2Disk(fp, "GET 41")

            pBar.Visible = False
            fp.Close()
            Me.TopLevelControl.Cursor = Cursors.Default
            updateTimer.Enabled = True
        Else
            updateTimer.Enabled = True
        End If
    End Sub

    Private Sub pbUploadOver_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles pbUploadOver.MouseLeave
        ' pbUpload hides on mouse enter and reappears here, giving the pbUploadOver image a hover
        ' effect.
        pbUpload.Visible = True
    End Sub

    Private Sub in1Name_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles in1Name.TextChanged
        add2ul(4, in1Name.Text)
    End Sub

    Private Sub in2Name_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles in2Name.TextChanged
        add2ul(5, in2Name.Text)
    End Sub

    Private Sub in3Name_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles in3Name.TextChanged
        add2ul(6, in3Name.Text)
    End Sub

    Private Sub in4Name_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles in4Name.TextChanged
        add2ul(7, in4Name.Text)
    End Sub

    Private Sub in5Name_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles in5Name.TextChanged
        add2ul(8, in5Name.Text)
    End Sub

    Private Sub in6Name_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles in6Name.TextChanged
        add2ul(9, in6Name.Text)
    End Sub

    Private Sub bZero_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bZero.Click
        Dim i As Integer
        Dim sum As Long
        Cursor = Cursors.WaitCursor
        ' Sends set 15 with 0, then reads value 12 ten times, adding each reading to sum.
        bt.doSet(15, 0)
        For i = 1 To 10
            sum = sum + bt.doGetNum(12)
        Next
        Cursor = Cursors.Default
    End Sub
End Class
