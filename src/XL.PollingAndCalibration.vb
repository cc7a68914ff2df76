' Polls a device over the bt link on a timer and runs zero and span calibration for two hooks on
' the XL form. Each tick of updateTimer reads only the values shown on the selected tab. Every
' fourth tick also sends a keep-alive and reads the lift count, date, WAN state and signal. The
' timer turns itself off on entry and comes back on at the end only while bt reports a connected
' device. Zeroing and calibration both take raw readings through getHookAverage, write results
' with SetP, keep copies in z1, z2, c1 and c2, and save them through config2File. Holding Shift on
' a zero or calibration button instead opens a dialog for typing the value, which is passed to
' add2ul.
Imports System.IO.Ports

Partial Public Class XL
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Runs on each timer interval. TabControl1.SelectedIndex decides which values are requested,
    ''' so only the visible tab is refreshed. Every GetP call uses a 1500 ms timeout, so a silent
    ''' device makes the tick take that much longer per request.
    ''' </summary>
    Private Sub updateTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles updateTimer.Tick
        Dim load As Double
        Dim indx As Integer
        Dim mystr As String

        ' Switched off first so the timer does not fire again during the exchanges below. It is
        ' re-enabled at the end only if a device is still connected, so a lost connection stops
        ' polling.
        updateTimer.Enabled = False
        bt.Flush()
        If TabControl1.SelectedIndex = 1 Then 'Hook1 Specific
            mystr = bt.GetP("?1", 1500)
            If myIsNumeric(mystr) Then
                Try
                    ' Firmware above 21.2 scales the reply by 1/1000, older firmware by 1/10. For
                    ' a reply of 12345 the box shows 12.3 on new firmware and 1234.5 on old. A
                    ' non-numeric tb_fw, or a reply too large for CInt, lands in the Catch.
                    If CDbl(tb_fw.Text) > 21.2 Then
                        load = CInt(mystr) / 1000
                        tb_h1_load.Text = Format(load, "0.0")
                    Else
                        load = CInt(mystr) / 10
                        tb_h1_load.Text = Format(load, "0.0")
                    End If
                Catch
                    ' load is still 0 when either conversion failed, so the overload check below
                    ' compares 0 with the limit.
                    tb_h1_load.Text = "0"
                End Try
                ' The overload limit is taken from tb_h1_ol. While that box is not numeric, the
                ' limit is fetched with "o1" in tenths (250 becomes 25), and the load colour is
                ' left unchanged for this tick.
                If myIsNumeric(tb_h1_ol.Text) Then
                    If (load > CDbl(tb_h1_ol.Text)) Then
                        tb_h1_load.BackColor = Color.Red
                    Else
                        tb_h1_load.BackColor = Color.White
                    End If
                Else
                    mystr = bt.GetP("o1", 1500)
                    If myIsNumeric(mystr) Then tb_h1_ol.Text = CDbl(mystr) / 10.0
                End If
                ' The remote link state is polled only when the remote mode is selected. A reply
                ' of 0 clears the box, 1 or 2 shows connecting, and 3 shows connected; any other
                ' reply leaves the previous text. For hook 1 this check runs only when the load
                ' reply was numeric.
                If rb_h1_Remote.Checked Then
                    mystr = bt.GetP(",1", 1500)
                    Select Case mystr
                        Case "0"
                            tb_H1_BTStatus.Text = ""
                        Case "1", "2"
                            tb_H1_BTStatus.Text = "connecting"
                        Case "3"
                            tb_H1_BTStatus.Text = "connected"
                    End Select
                Else
                    tb_H1_BTStatus.Text = ""
                End If
            End If
            ' The raw reading is requested on every tick of this tab, whether or not the load
            ' reply was numeric.
            mystr = bt.GetP("r1", 1500) 'free running pot
            If myIsNumeric(mystr) Then
                indx = CInt(mystr)
                ' Clamped into 0..Maximum because setting ProgressBar.Value outside its range
                ' throws; a reply above Maximum simply draws as full.
                If indx < 0 Then indx = 0
                If indx > pb_h1_raw.Maximum Then
                    indx = pb_h1_raw.Maximum
                End If
                pb_h1_raw.Value = indx
                ' The red marker shows when the raw value passes 31000 and none of the Qlink,
                ' FLink or remote modes is selected.
                pb_h1_red.Visible = indx > 31000 And Not (rb_h1_Qlink.Checked Or rb_h1_FLink.Checked Or rb_h1_Remote.Checked)
            End If
        End If

        ' Same sequence as hook 1 using the "2" commands. The difference is that the remote link
        ' state is read after the raw value, whether or not the load reply was numeric.
        If TabControl1.SelectedIndex = 2 Then 'Hook2 Specific
            mystr = bt.GetP("?2", 1500)
            If myIsNumeric(mystr) Then
                Try
                    If CDbl(tb_fw.Text) > 21.2 Then
                        load = CInt(mystr) / 1000
                        tb_h2_load.Text = Format(load, "0.0")
                    Else
                        load = CInt(mystr) / 10
                        tb_h2_load.Text = Format(load, "0.0")
                    End If
                Catch
                    tb_h2_load.Text = "0"
                End Try
                If myIsNumeric(tb_h2_ol.Text) Then
                    If (load > CDbl(tb_h2_ol.Text)) Then
                        tb_h2_load.BackColor = Color.Red
                    Else
                        tb_h2_load.BackColor = Color.White
                    End If
                Else
                    mystr = bt.GetP("o2", 1500)
                    If myIsNumeric(mystr) Then tb_h2_ol.Text = CDbl(mystr) / 10.0
                End If
            End If
            mystr = bt.GetP("r2", 1500)
            If myIsNumeric(mystr) Then
                indx = CInt(mystr)
                If indx < 0 Then indx = 0
                If indx > pb_h2_raw.Maximum Then
                    indx = pb_h2_raw.Maximum
                End If
                pb_h2_raw.Value = indx
                pb_h2_red.Visible = indx > 31000 And Not (rb_h2_QLink.Checked Or rb_h2_FLink.Checked Or rb_h2_remote.Checked)
            End If
            If rb_h2_remote.Checked Then
                mystr = bt.GetP(",2", 1500)
                Select Case mystr
                    Case "0"
                        tb_h2_btStatus.Text = ""
                    Case "1", "2"
                        tb_h2_btStatus.Text = "connecting"
                    Case "3"
                        tb_h2_btStatus.Text = "connected"
                End Select
            Else
                tb_h2_btStatus.Text = ""
            End If
        End If

        If TabControl1.SelectedIndex = 4 Then 'Remote
            ' The reply is a comma-separated list of active port numbers, e.g. "1,9". Every box is
            ' cleared first, so a port missing from the reply shows as off. Tokens not matched
            ' below, including ones with surrounding spaces, are ignored.
            mystr = bt.GetP("p", 1500) 'port status
            Dim strs As String() = mystr.Split(New Char() {","c})
            cbh1up.Checked = False
            cbh2up.Checked = False
            cbh1dn.Checked = False
            cbh2dn.Checked = False
            cbh1fast.Checked = False
            cbh2fast.Checked = False
            cbnorth.Checked = False
            cbsouth.Checked = False
            cbnsfast.Checked = False
            cbeast.Checked = False
            cbwest.Checked = False
            cbewfast.Checked = False
            cbOR.Checked = False
            cbMagnet.Checked = False
            cbAux.Checked = False
            cb_movefast.Checked = False
            For Each ret In strs
                Select Case ret
                    Case "1"
                        cbh1up.Checked = True
                    Case "2"
                        cbh2up.Checked = True
                    Case "3"
                        cbh1dn.Checked = True
                    Case "4"
                        cbh2dn.Checked = True
                    Case "5"
                        cbh1fast.Checked = True
                    Case "6"
                        cbh2fast.Checked = True
                    Case "7"
                        cbnorth.Checked = True
                    Case "8"
                        cbsouth.Checked = True
                    Case "9"
                        ' Ports 9 and 12 both also tick cb_movefast, so it shows when either fast
                        ' input is active.
                        cbnsfast.Checked = True
                        cb_movefast.Checked = True
                    Case "10"
                        cbeast.Checked = True
                    Case "11"
                        cbwest.Checked = True
                    Case "12"
                        cbewfast.Checked = True
                        cb_movefast.Checked = True
                    Case "13"
                        cbOR.Checked = True
                    Case "14"
                        cbMagnet.Checked = True
                    Case "15"
                        cbAux.Checked = True
                End Select
            Next
        End If
        If TabControl1.SelectedIndex = 5 Then 'Limits
            ' Same "p" reply as on the Remote tab, but here only 16 to 25 are matched; any port
            ' from 1 to 15 in the reply is ignored on this tab.
            mystr = bt.GetP("p", 1500) 'port status
            Dim strs As String() = mystr.Split(New Char() {","c})
            cbnorthlim.Checked = False
            cbsouthlim.Checked = False
            cbwestlim.Checked = False
            cbeastlim.Checked = False
            cb_h1_sidepull.Checked = False
            cb_h2_SidePull.Checked = False

            cbauxlim2.Checked = False
            cbtl1.Checked = False
            cbtl2.Checked = False
            cbbl1.Checked = False
            cbbl2.Checked = False
            cbauxlim.Checked = False
            For Each ret In strs
                Select Case ret
                    Case "16"
                        cbnorthlim.Checked = True
                    Case "17"
                        cbsouthlim.Checked = True
                    Case "18"
                        ' Port 18 drives both the west limit and hook 1 side pull, and port 19
                        ' drives the east limit and hook 2 side pull, so each pair always shows
                        ' the same state.
                        cbwestlim.Checked = True
                        cb_h1_sidepull.Checked = True
                    Case "19"
                        cbeastlim.Checked = True
                        cb_h2_SidePull.Checked = True

                    Case "20"
                        cbtl1.Checked = True
                    Case "21"
                        cbtl2.Checked = True
                    Case "22"
                        cbbl1.Checked = True
                    Case "23"
                        cbbl2.Checked = True
                    Case "24"
                        cbauxlim.Checked = True
                    Case "25"
                        cbauxlim2.Checked = True
                End Select
            Next
        End If
        If TabControl1.SelectedIndex = 6 Then 'other
            ' The lock state is read only when updatelist.Get("X") is empty; otherwise the box
            ' keeps what it shows. A reply of 1 marks it locked and red, 0 clears it to grey, and
            ' any other reply changes nothing.
            If updatelist.Get("X") = vbNullString Then
                mystr = bt.GetP("x", 1500)
                If mystr = "1" Then
                    cbLocked.BackColor = Color.Red
                    cbLocked.Checked = True
                End If
                If mystr = "0" Then
                    cbLocked.BackColor = Color.FromArgb(&HE0, &HE0, &HE0)
                    cbLocked.Checked = False
                End If
            End If
        End If

        ' lowrate counts ticks as 1, 2, 3, 4 and resets to 0 on reaching 4, so the block below
        ' runs on every fourth tick. doCal sets it to 0 after a calibration, which delays the next
        ' slow cycle by a full four ticks.
        lowrate += 1
        If lowrate > 3 Then
            lowrate = 0
            bt.KeepAlive()
            Wait(100)
            If TabControl1.SelectedIndex = 0 Then 'Live view
                tb_Lifts.Text = bt.GetP("n", 1500) 'lift count
                tb_Date.Text = bt.GetP("y", 1500) 'date
            End If
            If TabControl1.SelectedIndex = 3 Then 'Settings
                ' WAN codes map to stages: 0 to 4 powering up, 5 to 6 searching, 7 to 15 logging
                ' in, 16 connected, 17 to 21 sending data, each showing one pbConnect image. Codes
                ' 22 to 60 and negative codes match nothing and leave the display as it was. Codes
                ' above 60 show pbConnect1 without changing the text.
                mystr = bt.GetP(".", 1500) 'wan status
                If myIsNumeric(mystr) Then
                    indx = CInt(mystr)
                    Select Case indx
                        Case 0 To 4
                            pbConnect1.Visible = False
                            pbConnect2.Visible = True
                            pbConnect3.Visible = False
                            pbConnect4.Visible = False
                            pbConnect5.Visible = False
                            pbConnect6.Visible = False
                            tb_WAN_Satus.Text = "Powering Up"
                        Case 5 To 6
                            pbConnect1.Visible = False
                            pbConnect2.Visible = False
                            pbConnect3.Visible = True
                            pbConnect4.Visible = False
                            pbConnect5.Visible = False
                            pbConnect6.Visible = False
                            tb_WAN_Satus.Text = "Searching"
                        Case 7 To 15
                            pbConnect1.Visible = False
                            pbConnect2.Visible = False
                            pbConnect3.Visible = False
                            pbConnect4.Visible = True
                            pbConnect5.Visible = False
                            pbConnect6.Visible = False
                            tb_WAN_Satus.Text = "Logging in"
                        Case 16
                            pbConnect1.Visible = False
                            pbConnect2.Visible = False
                            pbConnect3.Visible = False
                            pbConnect4.Visible = False
                            pbConnect5.Visible = True
                            pbConnect6.Visible = False
                            tb_WAN_Satus.Text = "Connected"
                        Case 17 To 21
                            pbConnect1.Visible = False
                            pbConnect2.Visible = False
                            pbConnect3.Visible = False
                            pbConnect4.Visible = False
                            pbConnect5.Visible = False
                            pbConnect6.Visible = True
                            tb_WAN_Satus.Text = "Sending Data"
                        Case Is > 60
                            pbConnect1.Visible = True
                            pbConnect2.Visible = False
                            pbConnect3.Visible = False
                            pbConnect4.Visible = False
                            pbConnect5.Visible = False
                            pbConnect6.Visible = False
                    End Select
                End If

                Wait(100)
                bt.Flush()
                mystr = bt.GetP("s", 1500) 'Signal
                ' The trimmed copy decides whether the reply is numeric, but the conversion below
                ' uses the untrimmed reply.
                Dim temp As String = mystr.Trim
                If myIsNumeric(temp) Then
                    ' All bars are hidden first, then exactly one is shown. Values 1 to 6 give
                    ' sig1, rising to sig5 for 26 to 40; 0, negatives and anything over 40 fall to
                    ' sig0. For example, 14 shows sig3.
                    sig0.Visible = False
                    sig1.Visible = False
                    sig2.Visible = False
                    sig3.Visible = False
                    sig4.Visible = False
                    sig5.Visible = False
                    indx = CInt(mystr)
                    Select Case indx
                        Case 1 To 6
                            sig1.Visible = True
                        Case 7 To 11
                            sig2.Visible = True
                        Case 12 To 17
                            sig3.Visible = True
                        Case 18 To 25
                            sig4.Visible = True
                        Case 26 To 40
                            sig5.Visible = True
                        Case Else
                            sig0.Visible = True
                    End Select
                End If
            End If
        End If

        ' updateTO is a countdown in ticks. A positive value drops by one per tick, and DoUpdates
        ' runs once, on the tick it reaches 0. At 0 nothing is pending and DoUpdates is not
        ' called.
        If updateTO > 0 Then
            updateTO -= 1
            If updateTO = 0 Then
                DoUpdates()
            End If
        End If

        ' The form title is reset on every tick, so any other text put there lasts at most one
        ' interval.
        Me.Text = "MelratecXL"

        If bt.ConnectedDevice <> "" Then updateTimer.Enabled = True
    End Sub
    ''' <summary>
    ''' Returns the mean of 20 raw readings from the given read command, such as "r1". Polling is
    ''' paused and a 4 s wait comes first. Readings are then taken 100 ms apart, and each passes
    ''' through SafeVal with bounds 0 and 65535. The timer is re-enabled on return even if the
    ''' caller had disabled it, so callers such as doCal continue with polling running.
    ''' </summary>
    Function getHookAverage(cmd As String) As Integer
        Dim tot As Long
        Dim indx As Integer

        Me.TopLevelControl.Cursor = Cursors.WaitCursor
        updateTimer.Enabled = False
        Wait(4000)

        tot = 0
        Wait(100)
        For indx = 1 To 20
            Wait(100)
            tot += SafeVal(bt.GetP(cmd, 1500), 0, 65535)
            ' A keep-alive is sent halfway through the loop, which takes over two seconds with its
            ' waits.
            If indx = 10 Then bt.KeepAlive()
        Next
        ' A Long divided by an Integer gives a Double, which is rounded back into the Long with
        ' halves going to even. For example, a total of 201010 gives 10050.5, which becomes 10050.
        tot = tot / 20
        updateTimer.Enabled = True
        Wait(200)
        Me.TopLevelControl.Cursor = Cursors.Default
        Return CInt(tot)
    End Function

    ''' <summary>
    ''' A plain click zeroes hook 1 automatically. A Shift-click opens ManualZero pre-filled with
    ''' the device's current zero from "z1". Lowercase commands read a value and uppercase ones
    ''' write it; the C1/c1 commands below follow the same pattern.
    ''' </summary>
    Private Sub b_h1_zero_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles b_h1_zero.Click
        If My.Computer.Keyboard.ShiftKeyDown Then
            updateTimer.Enabled = False
            ManualZero.tbMan_Zero.Text = bt.GetP("z1", 1500)
            updateTimer.Enabled = True
            If ManualZero.ShowDialog = DialogResult.OK Then
                If myIsNumeric(ManualZero.tbMan_Zero.Text) Then
                    ' The typed zero is passed to add2ul only when it is numeric; Cancel or
                    ' non-numeric text leaves z1 unchanged.
                    add2ul("Z1", ManualZero.tbMan_Zero.Text)
                    z1 = CInt(ManualZero.tbMan_Zero.Text)
                End If
            End If
        Else
            Wait(100)
            ' The device zero is set to 0 before averaging. The averaged raw reading is then
            ' written back as the new zero and kept in z1.
            bt.SetP("Z1", "0")
            z1 = getHookAverage("r1")
            bt.SetP("Z1", CStr(z1))
        End If
        ' Saved on every path, including a cancelled dialog.
        config2File()
    End Sub
    Private Sub b_h2_zero_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles b_h2_zero.Click
        If My.Computer.Keyboard.ShiftKeyDown Then
            updateTimer.Enabled = False
            ManualZero.tbMan_Zero.Text = bt.GetP("z2", 1500)
            updateTimer.Enabled = True
            If ManualZero.ShowDialog = DialogResult.OK Then
                If myIsNumeric(ManualZero.tbMan_Zero.Text) Then
                    add2ul("Z2", ManualZero.tbMan_Zero.Text)
                    z2 = CInt(ManualZero.tbMan_Zero.Text)
                End If
            End If
        Else
            Wait(100)
            bt.SetP("Z2", "0")
            z2 = getHookAverage("r2")
            bt.SetP("Z2", CStr(z2))
        End If
        config2File()
    End Sub

    ''' <summary>
    ''' Span calibration. The operator types the hook load in tonnes, which is scaled to tenths
    ''' (12.5 becomes 125). Both hooks' zeros are re-read from the device. The chosen hook's
    ''' averaged raw reading minus its zero is then divided by the load, giving counts per tenth of
    ''' a tonne. Returns True only when a factor has been written.
    ''' </summary>
    Private Function doCal(hook As Integer) As Boolean
        Dim mystr As String
        Dim lz, num As Integer
        Dim nv, load As Double
        Dim tries As Integer


        updateTimer.Enabled = False
        mystr = InputBox("Load on hook (t)", "Change value")
        ' Empty input, as from Cancel, restarts polling and returns False.
        If mystr.Length > 0 Then
            Me.TopLevelControl.Cursor = Cursors.WaitCursor
            Try
                load = CDbl(mystr) * 10
            Catch ex As InvalidCastException
                Me.TopLevelControl.Cursor = Cursors.Default
                updateTimer.Enabled = True
                Microsoft.VisualBasic.MsgBox(mystr & " is not a valid load.", MsgBoxStyle.Exclamation)
                Return False
            End Try
            ' After scaling, 30000 means 3000 t, and anything larger is refused. A negative entry
            ' becomes 0 and then fails the minimum check below.
            If load > 30000 Then
                Me.TopLevelControl.Cursor = Cursors.Default
                Microsoft.VisualBasic.MsgBox("Either this is the worlds biggest crane or you mistyped the load on the hook!", MsgBoxStyle.Exclamation)
                updateTimer.Enabled = True
                Return False
            End If
            If load < 0 Then
                load = 0
            End If
            lz = CInt(load)
            ' An lz below 2 means under about 0.2 t; for example, an entry of 0.1 gives lz = 1 and
            ' is refused.
            If lz < 2 Then
                Me.TopLevelControl.Cursor = Cursors.Default
                Microsoft.VisualBasic.MsgBox(mystr & " is too small a load to do a clalibration with, you really should be lifting 80% of the rated load of the crane.")
                updateTimer.Enabled = True
                Return False
            End If
            bt.KeepAlive()
            Wait(100)
            bt.Flush()
            ' This repeats until getNumericP returns a non-negative zero value for hook 1, or the
            ' attempts run out.
            tries = 0
            Do
                bt.KeepAlive()
                Wait(100)
                z1 = bt.getNumericP("z1")
                Wait(100)
                tries += 1
            Loop Until z1 >= 0 Or tries >= 5
            ' A negative result that remains after five tries counts as no response and aborts the
            ' calibration before any averaging.
            If z1 < 0 Then
                Microsoft.VisualBasic.MsgBox("The MelratecXL didn't respond to a command. Retry then power cycle if it fails a second time.", MsgBoxStyle.Exclamation, "That's odd!")
                Me.TopLevelControl.Cursor = Cursors.Default
                updateTimer.Enabled = True
                Return False
            End If
            Wait(100)
            bt.Flush()
            tries = 0
            ' The hook 2 zero is read even when calibrating hook 1, so z1 and z2 both hold the
            ' device's values afterwards.
            Do
                bt.KeepAlive()
                Wait(100)
                z2 = bt.getNumericP("z2")
                Wait(100)
                tries += 1
            Loop Until z2 >= 0 Or tries >= 5
            If z2 < 0 Then
                Microsoft.VisualBasic.MsgBox("The MelratecXL didn't respond to a command. Retry then power cycle if it fails a second time.", MsgBoxStyle.Exclamation, "That's odd!")
                Me.TopLevelControl.Cursor = Cursors.Default
                updateTimer.Enabled = True
                Return False
            End If
            Wait(100)
            Select Case hook
                Case 1
                    ' An average of 22500 with z1 = 2500 and lz = 125 gives (22500 - 2500) / 125 =
                    ' 160, and CInt rounds the quotient. getHookAverage has turned the timer back
                    ' on by this point.
                    num = CInt((getHookAverage("r1") - z1) / lz)
                Case 2
                    num = CInt((getHookAverage("r2") - z2) / lz)
                Case Else
                    Return False
            End Select
            ' A factor below 20, including a negative one, only triggers a warning and is still
            ' written. A factor of exactly 0 stops without writing anything.
            If num < 20 Then
                If num = 0 Then
                    Me.TopLevelControl.Cursor = Cursors.Default
                    Microsoft.VisualBasic.MsgBox("Either you don't have enough load on the hook for this calibration, there is a problem with the load sensor, or the gain is set too low.", MsgBoxStyle.Exclamation)
                    Exit Function
                End If
                Me.TopLevelControl.Cursor = Cursors.Default
                Microsoft.VisualBasic.MsgBox("While this calibration will work, it won't be very accurate." & vbCrLf &
                                             "Either lift a bigger load or adjust the gain of the load sensor.", MsgBoxStyle.Information)
            End If
            ' Any hook other than 1 or 2 has already returned, so the Else branch always means
            ' hook 2.
            If hook = 1 Then
                bt.SetP("C1", CStr(num))
                c1 = num
            Else
                bt.SetP("C2", CStr(num))
                c2 = num
            End If
            config2File()
            lowrate = 0
            Me.TopLevelControl.Cursor = Cursors.Default
            Return True
        Else
            updateTimer.Enabled = True
        End If
    End Function
    ''' <summary>
    ''' Same Shift-for-manual pattern as the zero buttons, using Manual_Cal with the device's "c2"
    ''' factor; a plain click runs doCal(2). config2File runs afterwards, whatever doCal returned.
    ''' </summary>
    Private Sub b_h2_cal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles b_h2_cal.Click
        If My.Computer.Keyboard.ShiftKeyDown Then
            updateTimer.Enabled = False
            Manual_Cal.tbMan_Cal.Text = bt.GetP("c2", 1500)
            updateTimer.Enabled = True
            If Manual_Cal.ShowDialog = DialogResult.OK Then
                If myIsNumeric(Manual_Cal.tbMan_Cal.Text) Then
                    add2ul("C2", Manual_Cal.tbMan_Cal.Text)
                    c2 = CInt(Manual_Cal.tbMan_Cal.Text)
                End If
            End If
        Else
            doCal(2)
        End If
        config2File()
    End Sub
    ''' <summary>
    ''' Hook 1 counterpart: it reads "c1" and passes a typed factor to add2ul as "C1".
    ''' </summary>
    Private Sub b_h1_cal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles b_h1_cal.Click
        If My.Computer.Keyboard.ShiftKeyDown Then
            updateTimer.Enabled = False
            Manual_Cal.tbMan_Cal.Text = bt.GetP("c1", 1500)
            updateTimer.Enabled = True
            If Manual_Cal.ShowDialog = DialogResult.OK Then
                If myIsNumeric(Manual_Cal.tbMan_Cal.Text) Then
                    add2ul("C1", Manual_Cal.tbMan_Cal.Text)
                    c1 = CInt(Manual_Cal.tbMan_Cal.Text)
                End If
            End If
        Else
            doCal(1)
        End If
        config2File()
    End Sub
    ''' <summary>
    ''' After a Yes answer, sends 1 to the device as both factor and zero, with one-second gaps and
    ''' polling paused. The local copies become a factor of 1 and a zero of 0 before config2File
    ''' saves them. The device command is built from the hook number as given, while locally any
    ''' number other than 1 is treated as hook 2.
    ''' </summary>
    Sub resetHook(hook As Integer)
        If Microsoft.VisualBasic.MsgBox("You may be about to do something stupid!" & vbCrLf &
                                        "Are you sure you want to reset the calibration on this Hook?", MsgBoxStyle.YesNo + MsgBoxStyle.Question + MsgBoxStyle.Critical, "Warning!") <> vbYes Then Exit Sub
        Me.TopLevelControl.Cursor = Cursors.WaitCursor
        updateTimer.Enabled = False
        Wait(1000)
        bt.SetP("C" & hook.ToString, "1")
        Wait(1000)
        bt.SetP("Z" & hook.ToString, "1")
        Wait(1000)
        If hook = 1 Then
            c1 = 1
            z1 = 0
        Else
            z2 = 0
            c2 = 1
        End If
        config2File()
        updateTimer.Enabled = True
        Me.TopLevelControl.Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Confirmation is handled inside resetHook, so the reset buttons only pass the hook number.
    ''' </summary>
    Private Sub b_h1_reset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles b_h1_reset.Click
        resetHook(1)
    End Sub

    Private Sub b_h2_reset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles b_h2_reset.Click
        resetHook(2)
    End Sub

End Class
