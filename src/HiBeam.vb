''' <summary>
''' A Windows form for setting up and watching a load display over a serial or radio link: a
''' one-second timer polls the device for load, link status and raw input, and the user's edits are
''' sent back to it. Readings use lower-case commands through bt.GetP and writes use upper-case ones
''' through bt.SetP. Most control handlers do not write at once but queue a command and value
''' through add2ul. The timer waits three ticks after the last edit, then writes the settings file
''' and sends the queued pairs in order. Populate fills every control from the device, and each
''' blocking exchange first stops the timer so its replies are not consumed by the poll.
''' </summary>
Public Class HiBeam
    Private lowrate As Integer
    ''' <summary>
    ''' Pending writes keyed by command letter, holding only the newest value per key; filled by
    ''' add2ul and drained by the timer tick.
    ''' </summary>
    Private updatelist As New Collections.Specialized.NameValueCollection
    Private updateTO As Integer ' number of timer ticks to ignore before sending to the HiBeam
    Private z As Integer ' 16 bit zero
    Private mainChan As Integer ' primary channel 16 bit
    ''' <summary>
    ''' Calibration slope in counts per 0.1 kg, as computed in doCal, read back in Populate or
    ''' entered by hand; mirrored into the settings file.
    ''' </summary>
    Private calVal As Integer
    Private tt2 As New ToolTip
    Private tt3 As New ToolTip

    Private Sub updatetimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles updatetimer.Tick
        ' polls the HiBeam about once a second
        Dim a As String
        Dim ai As Integer
        Dim action As String
        Dim value As String
        ' The timer is stopped for the whole tick so the blocking GetP calls and the DoEvents loop
        ' below cannot start a second tick on top of this one; it is restarted at the end only
        ' while a device is connected.
        updatetimer.Enabled = False
        ' Clears unread replies so the first query below pairs with its own answer.
        bt.Flush()
        ' Live polling runs only while the second tab is shown; the write-back countdown further
        ' down runs whatever tab is selected.
        If tc.SelectedIndex = 1 Then
            ' The hysteresis and sensitivity sliders show their value in the shared tooltip while
            ' dragged; it is hidden here once the left button is no longer down.
            If MouseButtons = Windows.Forms.MouseButtons.Left Then
                ' if they are not in the middle of dragging the trackbar
            Else
                tt.Hide(Me)
            End If
            a = bt.GetP("?1", 1500)
            ' The three digital link input types have no raw signal, so the gain, calibration,
            ' zero and raw bar controls are hidden for them and shown for the analogue ones.
            If rb_h1_Qlink.Checked Or rb_h1_FLink.Checked Or rbHoistnet.Checked Then
                pb_h1_raw.Visible = False
                pb_h1_red.Visible = False
                Label16.Visible = False
                tb_h1_gain.Visible = False
                b_h1_cal.Visible = False
                b_h1_reset.Visible = False
                b_h1_zero.Visible = False
                bControlPro.Visible = False
            Else
                pb_h1_raw.Visible = True
                Label16.Visible = True
                tb_h1_gain.Visible = True
                b_h1_cal.Visible = True
                b_h1_reset.Visible = True
                b_h1_zero.Visible = True
                bControlPro.Visible = True
            End If
            ' The reply is in kg. In auto mode values under 999 show as kg and larger ones as
            ' tonnes to one decimal, so 2340 shows as 2.3.
            If myIsNumeric(a) Then
                ai = a
                If rbKg.Checked Then tb_h1_load.Text = ai
                If rbTons.Checked Then tb_h1_load.Text = Math.Round(ai / 1000, 1)
                If rbAuto.Checked Then
                    If ai < 999 Then
                        tb_h1_load.Text = ai
                    Else
                        tb_h1_load.Text = Math.Round(ai / 1000, 1)
                    End If
                End If
            End If
            ' Link status is only asked for when a binding was found in Populate; the reply code 0
            ' to 4 maps to a word, and any other reply leaves the box as it was.
            If tbBound.Text <> "Unbound" Then
                bBind2.Enabled = True
                a = bt.GetP("b1", 1500)
                Select Case a
                    Case "0" : tb_BTStatus.Text = "Disconnected"
                    Case "1" : tb_BTStatus.Text = "Connecting"
                    Case "2" : tb_BTStatus.Text = "Waiting"
                    Case "3" : tb_BTStatus.Text = "Online"
                    Case "4" : tb_BTStatus.Text = "Hanging up"
                End Select
            Else
                tb_BTStatus.Text = ""
                bBind2.Enabled = False
            End If
            Wait(100) ' need to give the HiBeam some time to respond again
            If tbBound2.Text <> "Unbound" Then
                a = bt.GetP("b2", 1500)
                Select Case a
                    Case "0" : tb_BTStatus2.Text = "Disconnected"
                    Case "1" : tb_BTStatus2.Text = "Connecting"
                    Case "2" : tb_BTStatus2.Text = "Waiting"
                    Case "3" : tb_BTStatus2.Text = "Online"
                    Case "4" : tb_BTStatus2.Text = "Hanging up"
                End Select
            Else
                tb_BTStatus2.Text = ""
            End If
            Wait(100) ' need to give the HiBeam some time to respond again
            If rbHoistnet.Checked = False Then
                ' The raw reading only goes to the bar when it is within the bar's Maximum,
                ' because a ProgressBar throws on an out-of-range Value. The red marker shows
                ' above 95% of full scale, so with a Maximum of 1000 any reading over 950 lights
                ' it.
                a = bt.GetP("r", 1500)
                If myIsNumeric(a) Then
                    ai = a
                    If ai <= pb_h1_raw.Maximum Then pb_h1_raw.Value = ai
                    pb_h1_red.Visible = ai > (pb_h1_raw.Maximum * 0.95)
                End If
            End If
        End If
        ' here is where a write to the HiBeam gets replicated to the config file
        If updateTO > 0 Then
            ' the count down has started
            updateTO -= 1 ' decrement the count down
            ' if it is zero, do the write back
            If updateTO = 0 Then
                ' The settings file is written from the controls before the device is updated, so
                ' it reflects the values being sent.
                config2File()
                Wait(100)
                ' Each pass takes the oldest queued key, removes it, then sends it. DoEvents lets
                ' other handlers run and add to or clear the list, which is why Count is tested
                ' again before reading key 0.
                Do While updatelist.Count > 0
                    Text = "HiBeam..."
                    Application.DoEvents()
                    If updatelist.Count = 0 Then Exit Do
                    action = updatelist.Keys(0).ToString
                    value = updatelist(0).ToString
                    updatelist.Remove(action)
                    bt.SetP(action, value)
                    Wait(100)
                    Wait(100)
                Loop
                ' Anything queued after the loop saw an empty list is dropped here.
                updatelist.Clear()
            End If
        End If
        Text = "HiBeam"
        If bt.ConnectedDevice <> "" Then
            updatetimer.Enabled = True
        End If

    End Sub
    ''' <summary>
    ''' Returns the mean of 20 good readings of cmd, each taken 200 ms apart. A reading counts only
    ''' when it is above 0 and below 660000. A reading that fails 16 times in a row shows a message
    ''' and returns 0; callers treat 0 as a failure.
    ''' </summary>
    Function getHookAverage(ByVal cmd As String) As Long
        ' monks out and computes the average from the highest resolution load cell
        ' cmd is the command to echange the data
        Dim ts As Long
        Dim v As Long
        Dim t As Integer
        TopLevelControl.Cursor = Cursors.WaitCursor
        ' The wait cursor is set and the poll stopped; both are restored on the failure return and
        ' on normal completion.
        updatetimer.Enabled = False ' need to stop the background to make sure we don't miss a reply
        Wait(2000) ' wait for traffic to settle down
        getHookAverage = 0
        ts = 0
        For iloop As Integer = 1 To 20 'we average 20 readings
            t = 0
            Do
                Wait(200)
                v = SafeVal(bt.GetP(cmd, 1500), 0, 660000)
                t += 1
            Loop Until (v > 0 And v < 660000) Or (t > 15)
            If t > 15 Then
                MsgBox("There was a problem getting an average value, the unit didn't respond.", MsgBoxStyle.Exclamation, "A problem")
                updatetimer.Enabled = True
                TopLevelControl.Cursor = Cursors.Default
                Return 0
            End If
            ts += v
        Next
        ' The Double quotient is stored back into a Long, so it is rounded; a sum of 2000010 gives
        ' 100000.5, which rounds to the even 100000.
        ts = ts / 20

        updatetimer.Enabled = True
        Wait(200)
        TopLevelControl.Cursor = Cursors.Default
        Return ts
    End Function
    Private Sub tb_Equipment_ID_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tb_Equipment_ID.TextChanged
        ' Queues the equipment ID; typing several characters only sends the last text, three ticks
        ' after the final key.
        add2ul("I", tb_Equipment_ID.Text)
    End Sub
    Private Sub b_h1_zero_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles b_h1_zero.Click
        ' With Shift held, the current zero is shown for hand editing and queued as a normal
        ' write. Otherwise the stored zero is cleared, the raw reading is averaged with the hook
        ' empty, and that average is written straight away as the new zero.
        If My.Computer.Keyboard.ShiftKeyDown Then
            updatetimer.Enabled = False
            ManualZero.tbMan_Zero.Text = bt.GetP("z", 1500)
            If ManualZero.ShowDialog() = Windows.Forms.DialogResult.OK Then
                If myIsNumeric(ManualZero.tbMan_Zero.Text) Then
                    add2ul("Z", ManualZero.tbMan_Zero.Text)
                    z = ManualZero.tbMan_Zero.Text
                End If
            End If
            updatetimer.Enabled = True
        Else
            'this is a more subtle lower resolution way of doing it
            Wait(100)
            bt.SetP("Z", "0") ' zero the zero, lets do this again
            ' If the average fails this stores 0, which is what was just written.
            z = getHookAverage("r") ' reset the zero
            bt.SetP("Z", z)
        End If
        ' Runs on every path, so the file also records a zero that is still only queued.
        config2File()
    End Sub
    ''' <summary>
    ''' Asks for the hook load in tonnes, averages the raw reading and writes the slope straight to
    ''' the device. Returns False on cancel, bad input or a failed reading, and True once C is sent.
    ''' The hook argument is not read.
    ''' </summary>
    Private Function doCal(ByVal hook As Integer) As Boolean
        ' does the calibration, returns true if OK
        Dim l As Long
        Dim hookLoad_kg As Integer
        updatetimer.Enabled = False
        ' InputBox returns an empty string on Cancel, which falls through to the Else branch and
        ' restarts the poll.
        Dim s As String = InputBox("Load on hook (t)", "Change value", "")
        If s.Length > 0 Then
            TopLevelControl.Cursor = Cursors.WaitCursor
            Dim d As Double
            Try
                ' CDbl throws InvalidCastException for text that is not a number, so "abc" ends
                ' here with a message.
                d = CDbl(s) * 1000
            Catch ex As InvalidCastException
                TopLevelControl.Cursor = Cursors.Default
                MsgBox(s & " is not a valid load.", MsgBoxStyle.Exclamation)
                Return False
            End Try
            If d > 1000000 Then
                TopLevelControl.Cursor = Cursors.Default
                MsgBox("Either this is the worlds biggest crane or you mistyped the load on the hook!", MsgBoxStyle.Exclamation)
                Return False
            End If
            ' Negative loads become 0 and are then refused by the 2 kg test below, as is any entry
            ' under 0.002 t.
            If d < 0 Then d = 0
            hookLoad_kg = d
            If hookLoad_kg < 2 Then
                TopLevelControl.Cursor = Cursors.Default
                MsgBox(s & " is too small a load to do a clalibration with, you really should be lifting 80% of the rated load of the crane.")
                Return False
            End If
            ' need to make sure that the zero is good here!
            Wait(100)
            Try
                ' The zero is read back from the device, not taken from the field, so the slope
                ' uses the offset the device really applies; a reply that cannot convert to
                ' Integer throws and is caught.
                z = bt.GetP("z", 1500)  ' make sure of this
            Catch
                TopLevelControl.Cursor = Cursors.Default
                MsgBox("Hmm, got a strange response from the HiBeam, try again and power cycle if the problem persists.", MsgBoxStyle.Exclamation, "That's odd")
                Return False
            End Try

            Wait(100)
            bt.Flush() ' clear out the radios not got round to reading
            l = getHookAverage("r")
            ' This gives counts per 0.1 kg, rounded to an Integer. For example, l = 300000, z =
            ' 100000 and 5 t (5000 kg) gives 200000 * 10 / 5000 = 400. Below 20 the user is
            ' warned, and at 0 or below, as after a failed average, the calibration is abandoned.
            calVal = (l - z) * 10 / hookLoad_kg ' this yields the slope.
            If calVal < 20 Then
                If calVal <= 0 Then
                    TopLevelControl.Cursor = Cursors.Default
                    MsgBox("Either you don't have enough load on the hook for this calibration, there is a problem with the load sensor, or the gain is set too low.", MsgBoxStyle.Exclamation)
                    Exit Function
                Else
                    TopLevelControl.Cursor = Cursors.Default
                    MsgBox("While this calibration will work, it won't be very accurate." & vbNewLine & _
                           "Either lift a bigger load or adjust the gain of the load sensor.", MsgBoxStyle.Information)
                End If
            End If
            ' Sent at once, not queued, so the calibration takes effect before the queue is next
            ' flushed.
            bt.SetP("C", calVal)
            config2File()
            TopLevelControl.Cursor = Cursors.Default
            Return True
        Else
            updatetimer.Enabled = True
            Return False
        End If
    End Function

    Private Sub add2ul(ByVal cmd As String, ByVal valu As String)
        ' adds the command + vaule to the update collection and sets it to go off in 3
        ' secs or 3 ticks of the timer, whichever comes first, this is so that the keyboard
        ' isn't tied up while writing values back, deleted included so that only the most
        ' recent settings are written to the FSU
        updateTO = 3
        ' NameValueCollection.Add on an existing key appends a second value to it, so the old
        ' entry is removed first. Re-adding also moves the key to the end, and it is sent after
        ' settings changed earlier.
        If updatelist.Get(cmd) IsNot Nothing Then updatelist.Remove(cmd)
        updatelist.Add(cmd, valu)
    End Sub

    ''' <summary>
    ''' After confirmation, slope 1 and zero 0 are written directly with one-second gaps, and the
    ''' local copies are set to match so the settings file agrees with the device.
    ''' </summary>
    Private Sub b_h1_reset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles b_h1_reset.Click
        If MsgBox("You may be about to do something stupid!" & vbNewLine & _
            "Are you sure you want to reset the calibration on this display?", MsgBoxStyle.YesNo Or MsgBoxStyle.Critical Or MsgBoxStyle.Question, "Warning!") = MsgBoxResult.Yes Then
            TopLevelControl.Cursor = Cursors.WaitCursor
            updatetimer.Enabled = False
            Wait(1000)
            bt.SetP("C", "1")
            Wait(1000)
            bt.SetP("Z", "0")
            Wait(1000)
            calVal = 1
            z = 0
            config2File()
            updatetimer.Enabled = True
            TopLevelControl.Cursor = Cursors.Default
        End If
    End Sub
    ''' <summary>
    ''' CheckedChanged fires for the button losing the check as well, so only the newly checked
    ''' input type queues its H code. The codes are 1 strain, 2 for 4-20, 3 for 0-10, 4 and 5 for
    ''' the two link types and 6 for the network type, which are the same codes Populate maps back.
    ''' </summary>
    Private Sub rb_h1_420_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rb_h1_420.CheckedChanged
        If rb_h1_420.Checked Then
            add2ul("H", "2")
            doShowHide()
        End If
    End Sub
    Private Sub rb_h1_010_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rb_h1_010.CheckedChanged
        If rb_h1_010.Checked Then
            add2ul("H", "3")
            doShowHide()
        End If
    End Sub
    Private Sub rb_h1_strain_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rb_h1_strain.CheckedChanged
        If rb_h1_strain.Checked Then
            add2ul("H", "1")
            doShowHide()
        End If
    End Sub
    Private Sub rb_h1_Qlink_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rb_h1_Qlink.CheckedChanged
        If rb_h1_Qlink.Checked Then
            add2ul("H", "4")
            doShowHide()
        End If
    End Sub
    Private Sub rb_h1_FLink_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rb_h1_FLink.CheckedChanged
        If rb_h1_FLink.Checked Then
            add2ul("H", "5")
            doShowHide()
        End If
    End Sub
    Private Sub tb_h1_gain_Scroll(ByVal sender As Object, ByVal e As System.EventArgs) Handles tb_h1_gain.Scroll
        ' The Integer slider value is converted to the string parameter; only user drags raise
        ' Scroll, so setting Value in code queues nothing.
        add2ul("G", tb_h1_gain.Value)
    End Sub

    Private Sub b_h1_cal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles b_h1_cal.Click
        ' With Shift held, the slope is shown for hand editing and queued; otherwise doCal runs.
        ' The poll is restarted on both paths because doCal can return with it stopped.
        If My.Computer.Keyboard.ShiftKeyDown Then
            updatetimer.Enabled = False
            Manual_Cal.tbMan_Cal.Text = bt.GetP("c", 1500)
            If Manual_Cal.ShowDialog() = Windows.Forms.DialogResult.OK Then
                If myIsNumeric(Manual_Cal.tbMan_Cal.Text) Then
                    add2ul("C", Manual_Cal.tbMan_Cal.Text)
                    calVal = Manual_Cal.tbMan_Cal.Text
                End If
            End If
            updatetimer.Enabled = True
        Else
            doCal(1)
            updatetimer.Enabled = True
        End If
        config2File()
    End Sub
    ''' <summary>
    ''' Asks for the rated capacity and queues a fixed zero, gain 1, input type 3 and a slope of the
    ''' constant 6792330 divided by the capacity in kg. For 6.5 t that is 6792330 / 6500, which is
    ''' about 1044.97 and is stored as 1045. The chan argument is not read.
    ''' </summary>
    Private Function SetControlPro(ByVal chan As Integer) As Boolean
        ' sets up the main load sensor to be a Konecranes Control pro
        Dim l As Long
        Dim sv, lt As String
        Dim hook_capacity As Double
        ' get the hook capacity, the units are in tons (not kg)
        If MsgBox("This will configure this input chanel for connection to a Konecranes Control Pro 0-10V signal.", _
               MsgBoxStyle.Question Or MsgBoxStyle.OkCancel, "Are you sure?") = MsgBoxResult.Cancel Then
            Return False
        End If
        updatetimer.Enabled = False
        sv = InputBox("Rated capacity of this hoist in tons, eg (6.5)", "Hoist capacity", "10.0")
        If sv = "" Then
            ' do nothing they pressed cancel
            updatetimer.Enabled = True
            Return False
        Else
            ' A decimal comma is accepted as a point, and a trailing T or t is removed, so "6,5t"
            ' becomes "6.5".
            If sv.Contains(",") Then sv = sv.Replace(",", ".")
            lt = sv.Substring(sv.Length - 1)
            If lt.ToUpper = "T" Then sv = sv.Substring(0, sv.Length - 1)
            Try
                ' The string is converted implicitly; text that is not numeric, including a lone
                ' "T" that left sv empty, throws and lands in the Catch.
                hook_capacity = sv * 1000
            Catch ex As Exception
                MsgBox("Sorry, couldn't make sense of " & sv & ", try again and enter the load in tons", _
                       MsgBoxStyle.Exclamation)
                updatetimer.Enabled = True
                Return False
            End Try
            ' Anything under 100 kg, that is under 0.1 t, is refused.
            If hook_capacity < 100 Then
                MsgBox("Sorry, couldn't make sense of " & sv & ", try again and enter the load in tons", _
                       MsgBoxStyle.Exclamation)
                updatetimer.Enabled = True
                Return False
            End If
            l = 6792330
            calVal = l / hook_capacity
            add2ul("Z", "227200") ' 1.4V
            add2ul("C", calVal.ToString)
            add2ul("G", "1")
            add2ul("H", "3")
            calVal = l / hook_capacity
            ' Sets the local zero that config2File records; it differs from the zero value queued
            ' above.
            z = 90649 ' this is what the channel is reading with 1.4V showing... That helps
            updatetimer.Enabled = True
            Return True
        End If
    End Function
    Private Sub bControlPro_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bControlPro.Click
        'configures for a Konecranes Control Pro directly producing kg to the display
        If SetControlPro(1) Then
            tb_h1_gain.Value = 1
            rb_h1_420.Checked = False
            rb_h1_strain.Checked = False
            rb_h1_010.Checked = True
        End If
        config2File()
    End Sub
    Private Sub bBind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If My.Computer.Keyboard.ShiftKeyDown Then
            MsgBox("Bound to " & bt.GetP("m", 1500))
        Else
            If PickLogger.ShowDialog("") = Windows.Forms.DialogResult.OK Then
                PickLogger.Hide()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Stops the poll, clears stale replies, then sends the reset command with no value. The poll
    ''' is not restarted here.
    ''' </summary>
    Sub Reboot()
        ' reboots the HiBeam
        updatetimer.Enabled = False
        Wait(100)
        bt.Flush()
        bt.SetP("*", "") ' get the H1 to reset
        bt.Flush()
    End Sub
    Private Sub doExit()
        ' kein ausweg - phist the app.
        TopLevelControl.Cursor = Cursors.WaitCursor
        ' Forcing the countdown to 1 and running the tick at once flushes any pending writes before
        ' the timer is stopped.
        If updateTO > 0 Then
            updateTO = 1
            ' Calling the tick directly runs its write-back at once; the tick may then restart the
            ' timer, which is why it is disabled again afterwards.
            updatetimer_Tick(Me, Nothing)
        End If
        updatetimer.Enabled = False
        KillTheApp()
        TopLevelControl.Cursor = Cursors.Default
    End Sub
    Private Sub HiBeam_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        doExit()
    End Sub
    Private Sub HiBeam_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Char 4 is what Ctrl+D produces in KeyPress, and it opens the terminal form; tc has the
        ' same handler so the key works while the tab control has focus.
        If e.KeyChar = Chr(4) Then
            term.Show()
        End If
    End Sub
    Private Sub HiBeam_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Text = "HiBeam"
        ' The poll starts at load; each tick keeps it running only while bt reports a connected
        ' device.
        updatetimer.Enabled = True
        AppActiveForm = "HiBeam"
        tt3.SetToolTip(pbCheckit, "Checkit diagnostics")
        tt3.Active = True
        tt3.InitialDelay = 200
        tt2.SetToolTip(pbManual, "Installation manual")
        tt2.Active = True
        tt2.InitialDelay = 200
    End Sub
    Private Sub tb_ol1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tb_ol1.TextChanged
        If tb_ol1.Text.Length > 0 Then
            ' Set points are sent in tenths, so "2.5" queues O1=25; Populate divides the reply by
            ' 10 to restore the text.
            If myIsNumeric(tb_ol1.Text) Then add2ul("O1", CInt(CDbl(tb_ol1.Text) * 10).ToString)
        End If
    End Sub
    Private Sub tbol2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tb_ol2.TextChanged
        If tb_ol2.Text.Length > 0 Then
            If myIsNumeric(tb_ol2.Text) Then add2ul("O2", CInt(CDbl(tb_ol2.Text) * 10).ToString)
        End If
    End Sub
    Private Sub rbNC1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbNC1.CheckedChanged
        ' Only the newly checked relay button queues its J value, 0 here for NC and 1 from the NO
        ' handlers.
        If rbNC1.Checked Then add2ul("J1", "0")
    End Sub
    Private Sub rbNC2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbNC2.CheckedChanged
        If rbNC2.Checked Then add2ul("J2", "0")
    End Sub

    ''' <summary>
    ''' Overwrites a text file under Documents\FSU_Configs named from the equipment ID, one
    ''' Name:value line per setting.
    ''' </summary>
    Private Sub config2File()
        ' Backs up the HiBeam's config to disk so that it can be restored if the EPROM on 
        ' the display dies, in that case a new board can be purchased and the config file can
        ' then be loaded to the new board so that it will work from then on. Note that the 
        ' zero point is lost as it is specific to a display 
        Dim dir As String = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)
        ' The folder is created on first use so the StreamWriter below can open the file.
        If Not IO.Directory.Exists(dir & "\FSU_Configs") Then IO.Directory.CreateDirectory(dir & "\FSU_Configs")
        Dim outfile As IO.StreamWriter
        Try
            outfile = New IO.StreamWriter(dir & "\FSU_Configs\" & "HiBeam-" & tb_Equipment_ID.Text & ".txt")
        Catch
            ' If the file cannot be opened, for example because the ID holds characters not
            ' allowed in a file name, nothing is saved and no message is shown.
            Exit Sub
        End Try
        outfile.WriteLine("ID:" & tb_Equipment_ID.Text)
        outfile.WriteLine("FW:" & tb_fw.Text)
        outfile.WriteLine("Bound:" & tbBound.Text)
        outfile.WriteLine("Gain:" & tb_h1_gain.Value)
        outfile.WriteLine("Zero:" & z)
        outfile.WriteLine("AutoTare:" & cbAutoTare.Checked.ToString)
        outfile.WriteLine("cal:" & calVal)
        outfile.WriteLine("Invert1:" & rbNO1.Checked)
        outfile.WriteLine("Input:" & mainChan)
        outfile.WriteLine("Invert2:" & rbNO2.Checked)
        outfile.WriteLine("Overload1:" & tb_ol1.Text)
        outfile.WriteLine("Overload2:" & tb_ol2.Text)
        outfile.WriteLine("Sensitivity:" & tbSense.Value)
        ' Only the checked unit mode writes a line, so with none checked the DisplayMode line is
        ' left out.
        If rbKg.Checked Then outfile.WriteLine("DisplayMode:0")
        If rbTons.Checked Then outfile.WriteLine("DisplayMode:1")
        If rbAuto.Checked Then outfile.WriteLine("DisplayMode:2")
        outfile.Close()
    End Sub

    ''' <summary>
    ''' Reads every setting from the device into the controls with pauses between queries, while the
    ''' tab control and the poll are disabled so neither the user nor the timer can interleave
    ''' commands. Setting the controls fires their change handlers, which queue writes; the queue is
    ''' cleared at the end so reading does not echo values back to the device.
    ''' </summary>
    Sub Populate()
        ' asks the display for its parameters in populates the gui
        Dim cv, b As String
        Dim option1 As Integer = 1
        Dim i As Integer
        cv = ""
        Cursor = Cursors.WaitCursor
        tc.Enabled = False
        updatetimer.Enabled = False ' stop the background doing anything
        Wait(100)
        tb_Equipment_ID.Text = bt.GetP("i", 1500)
        Wait(100)
        tb_Equipment_ID.Text = bt.GetP("i", 1500)
        Wait(100)
        tb_Equipment_ID.Text = bt.GetP("i", 1500) ' get this thrice to make sure we get a reply
        Wait(100)
        Wait(100)
        Wait(100)
        tb_fw.Text = bt.GetP("v", 1500)
        Wait(100)
        b = bt.GetP("a", 1500)
        If b.Trim = "1" Then
            cbAutoTare.Checked = True
        Else
            cbAutoTare.Checked = False
        End If
        Wait(100)
        Try
            ' Both values are converted from the reply strings; if the zero fails to convert, the
            ' slope is not read either.
            z = bt.GetP("z", 1500)
            Wait(100)
            calVal = bt.GetP("c", 1500)
            Wait(100)
        Catch
        End Try
        Wait(100)
        Try
            ' Val returns 0 for non-numeric text. Codes 1 to 6 pick an input button, and 0 or any
            ' other number leaves the buttons as they were.
            option1 = Val(bt.GetP("h", 1500)) ' get the input type
        Catch
            option1 = 0
        End Try

        Select Case option1 ' set the bulb on the gui from the retrieved value
            Case 1
                rb_h1_strain.Checked = True
            Case 2
                rb_h1_420.Checked = True
            Case 3
                rb_h1_010.Checked = True
            Case 4
                rb_h1_Qlink.Checked = True
            Case 5
                rb_h1_FLink.Checked = True
            Case 6
                rbHoistnet.Checked = True
        End Select
        doShowHide()
        Wait(100)
        ' A reply longer than four characters counts as a bound address. It is looked up without
        ' regard to case in the known radios list, and the display name is shown when it matches;
        ' otherwise the raw address is shown. After the loop, cv holds the matching entry or the
        ' last one tried, which is why Contains is tested again.
        b = bt.GetP("l1", 1500)
        If b.Length > 4 Then
            b = b.ToUpper
            For i = 0 To bt.radios.Count - 1
                cv = bt.radios(i).toupper
                If cv.Contains(b) Then
                    Exit For
                End If
            Next
            If cv.Contains(b) Then
                tbBound.Text = GetBTName(cv) ' get the name of the display we are bound to from the named radio
            Else
                tbBound.Text = b
            End If
        Else
            tbBound.Text = "Unbound"
        End If
        Wait(100)
        Wait(100)
        b = bt.GetP("l2", 1500)
        If b.Length > 4 Then
            b = b.ToUpper
            For i = 0 To bt.radios.Count - 1
                cv = bt.radios(i).toupper
                If cv.Contains(b) Then
                    Exit For
                End If
            Next
            If cv.Contains(b) Then
                tbBound2.Text = GetBTName(cv) ' get the name of the display we are bound to from the named radio
            Else
                tbBound2.Text = b
            End If
        Else
            tbBound2.Text = "Unbound"
        End If
        Wait(100)
        Try
            ' Any failure reading or setting the gain falls back to 0.
            setslider(tb_h1_gain, bt.GetP("g", 1500)) ' get the gain
        Catch
            setslider(tb_h1_gain, 0)
        End Try

        Wait(100)
        Wait(100)
        Try
            setslider(tbHyst, bt.GetP("t", 1500)) ' get the Hysteresis
        Catch
            setslider(tbHyst, 1)
        End Try
        Wait(100)
        Wait(100)
        Try
            ' The device stores sensitivity inverted, so a reply of 6 sets the slider to 25;
            ' tbSense_Scroll applies the same 31 minus value on the way back.
            setslider(tbSense, 31 - bt.GetP("w", 1500))
        Catch
            setslider(tbSense, 15)
        End Try
        Wait(100)
        b = bt.GetP("j1", 1500) ' - relay 1 inverted
        If b = "1" Then
            rbNO1.Checked = True
        Else
            rbNC1.Checked = True
        End If
        Wait(100)
        b = bt.GetP("j2", 1500) ' - relay 2 inverted
        If b = "1" Then
            rbNO2.Checked = True
        Else
            rbNC2.Checked = True
        End If
        Wait(100)
        Try
            ' The set points arrive in tenths, so "125" shows as 12.5; if the first fails, the
            ' second is skipped.
            tb_ol1.Text = CInt(bt.GetP("o1", 1500)) / 10 ' the setpoint value
            Wait(100)
            tb_ol2.Text = CInt(bt.GetP("o2", 1500)) / 10 ' the setpoint value
            Wait(100)
        Catch
        End Try
        b = bt.GetP("m", 1500) ' tons / kg etc...
        Select Case b
            Case "0" ' kg
                rbKg.Checked = True
            Case "1" ' Tons
                rbTons.Checked = True
            Case "2" ' Auto
                rbAuto.Checked = True
        End Select

        ' The ID is read again just before the file is written, so the file name uses the latest
        ' reply.
        tb_Equipment_ID.Text = bt.GetP("i", 1500)
        ' Drops the writes queued by the change handlers above; updateTO may still count down, but
        ' the tick then finds an empty list.
        updatelist.Clear()
        config2File()

        updatetimer.Enabled = True
        Cursor = Cursors.Default
        tc.Enabled = True

    End Sub
    Private Sub rbNO1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbNO1.CheckedChanged
        If rbNO1.Checked Then add2ul("J1", "1")
    End Sub
    Private Sub rbNO2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbNO2.CheckedChanged
        If rbNO2.Checked Then add2ul("J2", "1")
    End Sub

    Private Sub rbKg_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbKg.CheckedChanged
        If rbKg.Checked Then add2ul("M", "0")
    End Sub
    Private Sub rbTons_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbTons.CheckedChanged
        If rbTons.Checked Then add2ul("M", "1")
    End Sub
    Private Sub rbAuto_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbAuto.CheckedChanged
        If rbAuto.Checked Then add2ul("M", "2")
    End Sub

    Private Sub tbHyst_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbHyst.Scroll
        ' Shows the value at the pointer while dragging; the tooltip is hidden on mouse up or by
        ' the next tick.
        tt.Show(tbHyst.Value.ToString & "kg", Me, PointToClient(Windows.Forms.Cursor.Position))
        add2ul("T", tbHyst.Value)
    End Sub

    Private Sub HiBeam_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseUp
        tt.Hide(Me)
    End Sub
    Private Sub bTest_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bTest.Click
        ' Queues the test command with an empty value, so it is sent at the next flush and not at
        ' the click.
        add2ul("q", "")
    End Sub

    Private Sub cbAutoTare_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbAutoTare.CheckedChanged
        If cbAutoTare.Checked Then
            add2ul("A", "1")
        Else
            add2ul("A", "0")
        End If
    End Sub

    ''' <summary>
    ''' For example, a slider value of 28 shows "Very sensitive" and queues W=3.
    ''' </summary>
    Private Sub tbSense_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbSense.Scroll
        ' hysteresis on the loadsense threshold, 0 low - 30 high sens
        ' invert the number here to get the correct setting.
        Dim s As String = ""
        If tbSense.Value > 25 Then s = "Very sensitive"
        If tbSense.Value <= 25 And tbSense.Value > 15 Then s = "Normal sensitivity"
        If tbSense.Value <= 15 And tbSense.Value > 10 Then s = "Noisy crane or rough rails"
        If tbSense.Value <= 10 Then s = "Very low sensitivity"
        tt.Show(s, Me, PointToClient(Windows.Forms.Cursor.Position))
        add2ul("W", 31 - tbSense.Value)
    End Sub

    Private Sub doShowHide()
        ' The binding controls apply only to the network input type.
        bBind.Visible = rbHoistnet.Checked
        lBind.Visible = rbHoistnet.Checked
        tb_BTStatus.Visible = rbHoistnet.Checked
        tbBound.Visible = rbHoistnet.Checked
        bBind2.Visible = rbHoistnet.Checked
        lBind2.Visible = rbHoistnet.Checked
        tb_BTStatus2.Visible = rbHoistnet.Checked
        tbBound2.Visible = rbHoistnet.Checked

        ' The gain slider and raw bars are hidden for the network and the two link input types.
        ' The timer tick also toggles these controls on each poll.
        tb_h1_gain.Visible = Not (rbHoistnet.Checked Or rb_h1_FLink.Checked Or rb_h1_Qlink.Checked)
        tb_h1_gain.Visible = tb_h1_gain.Visible
        pb_h1_raw.Visible = tb_h1_gain.Visible
        pb_h1_red.Visible = tb_h1_gain.Visible
    End Sub
    Private Sub rbHoistnet_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbHoistnet.CheckedChanged
        If rbHoistnet.Checked Then
            add2ul("H", "6")
            doShowHide()
        End If
    End Sub

    Private Sub tc_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tc.KeyPress
        If e.KeyChar = Chr(4) Then
            term.Show()
        End If
    End Sub

    Private Sub bBind_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bBind.Click
        If My.Computer.Keyboard.ShiftKeyDown Then
            ' With Shift held, the raw binding reply is shown; otherwise the binding picker opens,
            ' and the second button passes "SumLoad" where this one passes an empty string.
            MsgBox("Bound to " & bt.GetP("l", 1500))
        Else
            If PickLogger.ShowDialog("") = Windows.Forms.DialogResult.OK Then
                PickLogger.Hide()
            End If
        End If
    End Sub

    Private Sub bBind2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bBind2.Click
        If My.Computer.Keyboard.ShiftKeyDown Then
            MsgBox("Bound to " & bt.GetP("l", 1500))
        Else
            If PickLogger.ShowDialog("SumLoad") = Windows.Forms.DialogResult.OK Then
                PickLogger.Hide()
            End If
        End If
    End Sub

    Private Sub pbCheckit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbCheckit.Click
        ConfigWizard.Show()
        Wait(250)
        ' The short wait lets the wizard finish showing before the checks are started with the
        ' device name.
        ConfigWizard.doChecks("HiBeam")
    End Sub


    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbManual.Click
        ' Opens the manual from the doc folder beside the executable with the default viewer for
        ' PDF files.
        Process.Start(Application.StartupPath & "\doc\HiBeam.pdf")
    End Sub
End Class
