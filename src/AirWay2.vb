' Shows and edits the settings of a device reached through the shared bt object, and polls its
' input, output and link status once per timer tick. populate reads every setting with a pause
' between queries, fills the controls, saves a text snapshot, and then empties the write queue
' that its own control updates filled. Control change handlers call add2ul, which keeps the latest
' value per command and restarts a two-tick countdown. When that countdown ends, updateTimer_Tick
' saves the snapshot and sends the queued commands one by one. doExit forces any pending writes
' out before shutdown.
Imports System.Windows.Forms

Public Class AirWay2
    ''' <summary>
    ''' Pause in milliseconds between consecutive device queries or writes.
    ''' </summary>
    Const aw2delay As Integer = 500
    ''' <summary>
    ''' Countdown in timer ticks before queued writes are sent; 0 means nothing is pending, and each
    ''' edit resets it to 2.
    ''' </summary>
    Dim UpdateTO As Integer = 0
    ''' <summary>
    ''' Pending writes keyed by command letter, with at most one value per command.
    ''' </summary>
    Dim updatelist As New Specialized.NameValueCollection
    Dim myzero As Integer
    ''' <summary>
    ''' Parsed from the firmware reply in populate; it is set to 30 when the reply is not numeric,
    ''' and it decides whether the enable and bridge controls appear.
    ''' </summary>
    Dim firmwareVersion As Single
    Private tt2 As System.Windows.Forms.ToolTip = New ToolTip


    ''' <summary>
    ''' The key is removed before it is added because NameValueCollection.Add appends to an existing
    ''' key and produces a comma-joined value, so only the latest edit is sent.
    ''' </summary>
    Private Sub add2ul(ByVal cmd As String, ByVal valu As String)
        UpdateTO = 2
        If updatelist.Get(cmd) IsNot Nothing Then updatelist.Remove(cmd)
        updatelist.Add(cmd, valu)
    End Sub

    ''' <summary>
    ''' Overwrites one Key:Value text file per device id under Documents\FSU_Configs; if the file
    ''' cannot be opened, the method returns without writing anything.
    ''' </summary>
    Private Sub config2file()
        Dim homedir As String = System.Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)

        '
        ' Create filestream
        '

        If System.IO.Directory.Exists(homedir & "\FSU_Configs") = False Then
            System.IO.Directory.CreateDirectory(homedir & "\FSU_Configs")
        End If

        Dim fs As System.IO.StreamWriter
        Try
            fs = New System.IO.StreamWriter(homedir & "\FSU_Configs\Airway2-" & tb_id.Text & ".txt")
        Catch
            Exit Sub
        End Try

        '
        ' Write the file
        '
        fs.WriteLine("ID:" & tb_id.Text)
        fs.WriteLine("FW:" & tb_fw_ver.Text)
        fs.WriteLine("Bound:" & tbBound.Text)
        fs.WriteLine("Bound2:" & tbBound2.Text)
        ' Checked state is written as True or False, not as the 1/0 sent to the device.
        fs.WriteLine("Invert1:" & cb_Invert1.Checked)
        fs.WriteLine("Invert2:" & cb_Invert2.Checked)
        fs.WriteLine("Invert3:" & cb_Invert3.Checked)
        fs.WriteLine("Invert4:" & cb_Invert4.Checked)
        '
        ' Close file
        '
        fs.Close()

    End Sub


    Private Sub updateTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles updateTimer.Tick

        Dim msg As String
        Dim cmd As String
        Dim tmpVal As String

        ' The timer stays off for the whole tick because the device reads and waits take longer
        ' than the 1000 ms interval. It is switched back on at the end while a device is connected.
        updateTimer.Enabled = False

        ' Each character of the reply is tested on its own: 1-4 light the inputs, 5-8 light the
        ' outputs, and B and C light enable and bridge, so a reply of "15C" lights Input1, Output1
        ' and Bridge.
        tmpVal = bt.GetP("p", 1500)
        If tmpVal.Contains("1") Then
            lInput1.BackColor = Color.Green
        Else
            lInput1.BackColor = Color.LightGray
        End If
        If tmpVal.Contains("2") Then
            lInput2.BackColor = Color.Green
        Else
            lInput2.BackColor = Color.LightGray
        End If
        If tmpVal.Contains("3") Then
            lInput3.BackColor = Color.Green
        Else
            lInput3.BackColor = Color.LightGray
        End If
        If tmpVal.Contains("4") Then
            lInput4.BackColor = Color.Green
        Else
            lInput4.BackColor = Color.LightGray
        End If
        If tmpVal.Contains("5") Then
            lOutput1.BackColor = Color.Green
        Else
            lOutput1.BackColor = Color.LightGray
        End If
        If tmpVal.Contains("6") Then
            lOutput2.BackColor = Color.Green
        Else
            lOutput2.BackColor = Color.LightGray
        End If
        If tmpVal.Contains("7") Then
            lOutput3.BackColor = Color.Green
        Else
            lOutput3.BackColor = Color.LightGray
        End If
        If tmpVal.Contains("8") Then
            lOutput4.BackColor = Color.Green
        Else
            lOutput4.BackColor = Color.LightGray
        End If
        If tmpVal.Contains("B") Then
            lEnable.BackColor = Color.Green
        Else
            lEnable.BackColor = Color.LightGray
        End If
        If tmpVal.Contains("C") Then
            lBridge.BackColor = Color.Green
        Else
            lBridge.BackColor = Color.LightGray
        End If

        'Updates both the status of BT1 & BT2
        Utility_Functions.wait(100)
        msg = bt.GetP("b1", 1500)

        ' A reply of "1" or "2" both show Connecting; any other reply leaves the text box
        ' unchanged.
        cmd = msg.Trim()
        If cmd = "3" Then
            tbBTStaus1.Text = "Connected"
        ElseIf cmd = "2" Or cmd = "1" Then
            tbBTStaus1.Text = "Connecting"
        ElseIf cmd = "0" Then
            tbBTStaus1.Text = "Offline"
        End If

        Utility_Functions.wait(100)
        msg = bt.GetP("b2", 1500)

        cmd = msg.Trim()
        If cmd = "3" Then
            tbBTStatus2.Text = "Connected"
        ElseIf cmd = "2" Or cmd = "1" Then
            tbBTStatus2.Text = "Connecting"
        ElseIf cmd = "0" Then
            tbBTStatus2.Text = "Offline"
        End If

        ' An edit sets the count to 2, the next tick lowers it to 1, and the tick after that
        ' reaches 0 and flushes, so a burst of edits is sent as one batch.
        If UpdateTO > 0 Then
            UpdateTO = UpdateTO - 1
            If UpdateTO = 0 Then
                config2file()           'Save config to file

                Do While updatelist.Count > 0
                    Me.Text = "AirWay2..."
                    ' Events handled here can add entries to the list or remove them, so the count
                    ' is checked again straight after.
                    Application.DoEvents()
                    If updatelist.Count = 0 Then Exit Do


                    cmd = updatelist.Keys(0).ToString
                    tmpVal = updatelist.Item(0).ToString
                    ' The entry is removed before sending, so a value queued again during the wait
                    ' stays in the list and is sent on a later pass.
                    updatelist.Remove(cmd)
                    bt.SetP(cmd, tmpVal)
                    Utility_Functions.wait(aw2delay)
                    Me.Text = "AirWay2"
                Loop
                updatelist.Clear()
            End If
        End If

        ' Polling resumes only while a device is connected; otherwise the timer stays off until
        ' populate enables it again.
        If bt.ConnectedDevice <> "" Then updateTimer.Enabled = True

    End Sub

    Private Sub AirWay2_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        doExit()
    End Sub

    Private Sub AirWay2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Character code 4 is Ctrl+D, which opens the term window.
        If e.KeyChar = Convert.ToChar(4) Then
            term.Show()
        End If
    End Sub

    Private Sub AirWay2_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        Me.Text = "AirWay2"
        updateTimer.Enabled = True
        AppActiveForm = "AirWay2"

        tt2.SetToolTip(pbManual, "Installation manual")
        tt2.Active = True
        tt2.InitialDelay = 200

    End Sub


    ''' <summary>
    ''' Reads each device setting in turn. The timer is off throughout so that its status queries
    ''' cannot interleave with these reads.
    ''' </summary>
    Public Sub populate()

        Dim resp As String
        Dim bAddr As String = ""

        Utility_Functions.wait(aw2delay)
        updateTimer.Enabled = False

        ' Filling tb_id and the check boxes fires their change handlers, which queue writes; the
        ' Clear at the end discards those writes, but the countdown stays set, so a later tick
        ' rewrites the snapshot and sends nothing.
        tb_id.Text = bt.GetP("i", 1500)
        Utility_Functions.wait(aw2delay)
        tb_fw_ver.Text = bt.GetP("v", 1500)

        Try
            firmwareVersion = CDbl(tb_fw_ver.Text)
        Catch
            ' 30 is not above 30.05, so an unreadable version hides the newer controls further
            ' down.
            firmwareVersion = 30
            tb_fw_ver.Text = "?"
        End Try

        Utility_Functions.wait(aw2delay)
        resp = bt.GetP("l1", 1500)  'Ask for BT on BT Module1

        ' A reply of 4 characters or fewer counts as no bound device. Otherwise the radios are
        ' searched for an address that contains the reply. If none matches, bAddr holds the last
        ' radio, or "" if there are none, and the second Contains check then shows the raw reply.
        If resp.Length > 4 Then
            resp = resp.ToUpper
            For x As Integer = 0 To bt.radios.Count - 1
                bAddr = bt.radios(x).toupper
                If bAddr.Contains(resp) Then
                    Exit For
                End If
            Next
            If bAddr.Contains(resp) Then
                tbBound.Text = GetBTName(bAddr)
            Else
                tbBound.Text = resp
            End If

        Else
            tbBound.Text = ""
            ' Binding a second device needs a first one.
            bBound2.Enabled = False
        End If


        Utility_Functions.wait(aw2delay)
        resp = bt.GetP("l2", 1500)  'Ask for BT on BT Module2
        ' bAddr still holds the value left from the first search, but the Contains check after the
        ' loop decides the outcome, so that leftover does no harm.
        If resp.Length > 4 Then
            resp = resp.ToUpper
            For x As Integer = 0 To bt.radios.Count - 1
                bAddr = bt.radios(x).toupper
                If bAddr.Contains(resp) Then
                    Exit For
                End If
            Next
            If bAddr.Contains(resp) Then
                tbBound2.Text = GetBTName(bAddr)
            Else
                tbBound2.Text = resp
            End If
        Else
            tbBound2.Text = ""
        End If

        Utility_Functions.wait(aw2delay)
        ' Any reply other than exactly "0", including an empty one, checks the box.
        cb_Invert1.Checked = If(bt.GetP("w1", 1500) = "0", False, True)
        Utility_Functions.wait(aw2delay)
        cb_Invert2.Checked = If(bt.GetP("w2", 1500) = "0", False, True)
        Utility_Functions.wait(aw2delay)
        cb_Invert3.Checked = If(bt.GetP("w3", 1500) = "0", False, True)
        Utility_Functions.wait(aw2delay)
        cb_Invert4.Checked = If(bt.GetP("w4", 1500) = "0", False, True)

        ' Only firmware above 30.05 is queried for the bridge and enable settings; below that the
        ' controls are hidden and those queries are skipped.
        If firmwareVersion > 30.05 Then
            lEnable.Visible = True
            lBridge.Visible = True
            cbbi.Visible = True
            cbendis.Visible = True


            Utility_Functions.wait(aw2delay)
            cbbi.Checked = If(bt.GetP("f", 1500) = "0", False, True)       'reverse bridge
            Utility_Functions.wait(aw2delay)
            cbendis.Checked = If(bt.GetP("e", 1500) = "0", False, True)    'enable/ disable
        Else
            lEnable.Visible = False
            lBridge.Visible = False
            cbbi.Visible = False
            cbendis.Visible = False
        End If

        config2file()           'Save config to file

        ' Throws away the writes queued by the control updates above, so that values just read are
        ' not sent back to the device.
        updatelist.Clear()
        updateTimer.Enabled = True

    End Sub

    ''' <summary>
    ''' Runs when the form is disposed; the wait cursor covers any pending sends.
    ''' </summary>
    Private Sub doExit()
        Me.TopLevelControl.Cursor = Cursors.WaitCursor

        ' Setting the countdown to 1 and running the tick at once sends the pending changes.
        If UpdateTO > 0 Then
            ' With the count at 1, the tick's decrement reaches 0 at once, which saves the
            ' snapshot and sends the queue immediately.
            UpdateTO = 1
            updateTimer_Tick(Me, Nothing)
        End If
        updateTimer.Enabled = False
        KillTheApp()

        Me.TopLevelControl.Cursor = Cursors.Default

    End Sub

    Private Sub tb_id_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tb_id.TextChanged
        ' Every keystroke queues the id again, and add2ul keeps only the latest text.
        add2ul("I", tb_id.Text)
    End Sub

    Private Sub cb_Invert1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_Invert1.CheckedChanged
        If cb_Invert1.Checked Then
            add2ul("W1", "1")
        Else
            add2ul("W1", "0")
        End If
    End Sub
    Private Sub cb_Invert2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_Invert2.CheckedChanged
        If cb_Invert2.Checked Then
            add2ul("W2", "1")
        Else
            add2ul("W2", "0")
        End If
    End Sub
    Private Sub cb_Invert3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_Invert3.CheckedChanged
        If cb_Invert3.Checked Then
            add2ul("W3", "1")
        Else
            add2ul("W3", "0")
        End If
    End Sub
    Private Sub cb_Invert4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_Invert4.CheckedChanged
        If cb_Invert4.Checked Then
            add2ul("W4", "1")
        Else
            add2ul("W4", "0")
        End If
    End Sub

    Private Sub b_Bound_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles b_Bound.Click

        ' The first binding cannot change while a second device is bound.
        If tbBound2.Text <> "" Then
            MsgBox("You must unbind the second device first.", MsgBoxStyle.Information, "Error")
            Return
        End If

        If PickLogger.ShowDialog("AirWay") = Windows.Forms.DialogResult.OK Then

            PickLogger.Hide()
            ' After a successful pick, the second bind button is enabled only if a first device is
            ' now shown.
            If tbBound.Text = "" Then
                bBound2.Enabled = False
            Else
                bBound2.Enabled = True
            End If
        End If
    End Sub

    Private Sub bBound2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bBound2.Click

        If PickLogger.ShowDialog("AirWay2") = Windows.Forms.DialogResult.OK Then

            PickLogger.Hide()
        End If
    End Sub

    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbManual.Click

        Try
            ' Text that is not numeric, such as the "?" set by populate, makes CDbl throw; the
            ' empty Catch then leaves the manual unopened.
            If CDbl(tb_fw_ver.Text) > 5 Then
                System.Diagnostics.Process.Start(Application.StartupPath & "\doc\AWT200.pdf")
            Else
                System.Diagnostics.Process.Start(Application.StartupPath & "\doc\AirWay.pdf")
            End If


        Catch ex As Exception
        End Try
    End Sub

    Private Sub ebendis_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbendis.CheckedChanged
        ' This handler and the cbbi one queue E and F whenever their boxes change, whether or not
        ' the boxes are visible.
        If cbendis.Checked Then
            add2ul("E", "1")
        Else
            add2ul("E", "0")
        End If
    End Sub

    Private Sub cbbi_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbbi.CheckedChanged
        If cbbi.Checked Then
            add2ul("F", "1")
        Else
            add2ul("F", "0")
        End If
    End Sub


End Class
