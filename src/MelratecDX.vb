''' <summary>
''' Loads a unit's settings into the form's controls, polls live load and status on a timer, and
''' sends edits back after a short delay. Populate fills every control from values fetched with
''' bt.doGet and bt.doGetNum by numeric code, writes a text snapshot with config2File, and only then
''' starts updateTimer. Most setting handlers do not send at once: they call add2ul, which keeps the
''' latest value for each code in updatelist and restarts a four-tick countdown in updateTO. Each
''' tick refreshes indicators and load, runs slower reads every sixth tick, and once the countdown
''' reaches zero writes the snapshot and sends each queued pair with bt.doSet. Zero, calibrate,
''' upload and the pblfc dialogs stop the timer while they run and restart it afterwards.
''' </summary>
Public Class MelratecDX
    ''' <summary>
    ''' Countdown in timer ticks until queued changes are sent. add2ul sets it to 4 on every change,
    ''' so sending happens on the fourth tick after the last edit. Code that wants the next tick to
    ''' send sets it to 1, and disposal does the same to force a final flush.
    ''' </summary>
    Dim updateTO As Integer
    Dim updateTimerEnabled As Boolean
    ''' <summary>
    ''' Pending writes, keyed by code as text with the value as text. add2ul keeps one entry per
    ''' code, and the tick drains the list in insertion order.
    ''' </summary>
    Dim updatelist As New Specialized.NameValueCollection

    Dim tt2 As New ToolTip
    ''' <summary>
    ''' Counts consecutive slow samples in which the single and combined loads agree within 200.
    ''' Once it passes 3, the combined readout is hidden again.
    ''' </summary>
    Dim sumOff As Integer = 0
    ''' <summary>
    ''' Cached copies of the values under codes 15 and 14, refreshed by Populate, the slow sample
    ''' and the manual dialogs. The tick shows "No Zero" when the absolute value of zero is below 1,
    ''' and "No Cal" when cal lies strictly between 0.99 and 1.01.
    ''' </summary>
    Dim zero As Integer
    Dim cal As Double
    ''' <summary>
    ''' Parsed from tb_FW and set to 0 when that text is not a number, so an unreadable version
    ''' hides every version-gated panel and blocks upload and reset.
    ''' </summary>
    Dim fwVersion As Double
    ''' <summary>
    ''' When True, the tick reads the combined load under code 12. Otherwise it reuses the single
    ''' load, so the two always match and the combined readout is eventually hidden.
    ''' </summary>
    Dim fetchCombined As Boolean
    ''' <summary>
    ''' Starts above 5 so that the first tick runs the slow sample instead of waiting six ticks.
    ''' </summary>
    Dim osamp As Integer = 10
    ''' <summary>
    ''' Suffix for every load shown and for prompts. setUnits switches it between "kg" and "lb"
    ''' without converting any number.
    ''' </summary>
    Dim unitString As String = "kg"
    ''' <summary>
    ''' Reads the unit's clock text under "y" and offers to replace it with the PC time when the two
    ''' differ by more than 10 minutes in either direction. CInt rounds the total minutes first, so
    ''' 10.4 minutes off gives 10 and no prompt, while 15 minutes gives a prompt. The write sends
    ''' "&lt;unlock&gt;", pauses 200 ms and flushes, in that order, before the new time goes out
    ''' under "Y".
    ''' </summary>
    Public Sub checkClock()
        Dim s As String
        Dim myD As DateTime


        s = bt.GetP("y", 1500)
        myD = myParseDate(s)

        If Math.Abs(CInt((Now - myD).TotalMinutes)) > 10 Then
            Dim result = MsgBox("The Date/Time on this device is " + vbCrLf + s + vbCrLf + "Would you like to set it to " + vbCrLf + myGetDate, MsgBoxStyle.YesNo, "Date/Time Warning")
            If result = MsgBoxResult.Yes Then
                bt.SetP("<unlock>", "")
                Wait(200)
                bt.Flush()
                bt.SetP("Y", myGetDate)
            End If


        End If
    End Sub
    ''' <summary>
    ''' Fills every control from the unit, snapshots the settings to file and starts polling; a
    ''' factory reset calls it again. The timer stays off throughout. Handlers that check
    ''' updateTimer.Enabled (input type, lock) therefore ignore the loaded values, and no tick runs
    ''' reads in between. Other handlers still queue the loaded values, and updatelist.Clear drops
    ''' them near the end.
    ''' </summary>
    Public Sub Populate()
        Dim s As String
        Dim device As String
        Dim tmp As String = ""
        Dim ivalue As Integer

        AppActiveForm = "MelratecDX"
        Wait(100)
        cload.Visible = False
        sumOff = 0

        Me.updateTimer.Enabled = False


        tb_Equipment_ID.Text = bt.doGet(1, 1500)
        tb_FW.Text = bt.doGet(2, 1500)


        ' CDbl follows the PC's regional settings. Any failure leaves 0, which fails every version
        ' test below.
        Try
            fwVersion = CDbl(tb_FW.Text)
        Catch ex As Exception
            fwVersion = 0
        End Try
        If fwVersion > 20.9 Then
            pblfc.Visible = True
        Else
            pblfc.Visible = False

        End If

        ' Setting rblb fires its handler, which also calls setUnits. setUnits is called here as
        ' well because no event fires when the check state does not change, for example reading
        ' "0" while rblb is already unchecked.
        If fwVersion > 23.92 Then
            gbUnits.Visible = True
            rblb.Checked = bt.doGet(43, 1500) = "1"
            setUnits()
        Else
            gbUnits.Visible = False
        End If

        tbLimit.Text = bt.doGet(16, 1500)
        ' Code 18 reading "0" selects normally closed contacts; any other reply selects normally
        ' open.
        If bt.doGet(18, 1500) = "0" Then
            rbNC.Checked = True
        Else
            rbNO.Checked = True

        End If
        ' A reply of "*" is retried: code 10 is read up to five times, 100 ms apart. Once five
        ' reads have been made, the input code is taken as "1".
        Dim tries As Integer = 0
        Do
            s = bt.doGet(10, 1500)
            Wait(100)
            tries += 1
        Loop While s = "*" And tries < 5
        If tries > 4 Then
            s = "1"

        End If
        ' Unit input codes map to list positions: 1→0, 2→1, 3→2, 4→5, 5→8, 6→7, 7→3, 8→4, 10→6,
        ' 11→9. Any other code leaves the selection unchanged.
        If s = "1" Then ' # Overall Load Type
            Me.cbInputType.SelectedIndex = 0
        End If
        If s = "2" Then
            Me.cbInputType.SelectedIndex = 1
        End If
        If s = "3" Then
            Me.cbInputType.SelectedIndex = 2
        End If
        If s = "4" Then
            Me.cbInputType.SelectedIndex = 5
        End If
        If s = "5" Then
            Me.cbInputType.SelectedIndex = 8
        End If
        ' This If/Else runs for every code, not just "6". Code 6 enables the binding group and
        ' disables summing, and every other code restores the opposite.
        If s = "6" Then
            Me.cbInputType.SelectedIndex = 7
            Me.gbHoistNet.Enabled = True
            Me.cbSum.Enabled = False

        Else
            Me.gbHoistNet.Enabled = False
            Me.cbSum.Enabled = True
        End If


        If s = "7" Then
            Me.cbInputType.SelectedIndex = 3
        End If


        If s = "8" Then
            Me.cbInputType.SelectedIndex = 4
        End If

        If s = "10" Then
            Me.cbInputType.SelectedIndex = 6
        End If

        If s = "11" Then
            Me.cbInputType.SelectedIndex = 9
        End If

        ' The baud panel applies only to list position 3, which input code 7 selects.
        Me.pBaud.Visible = cbInputType.SelectedIndex = 3
        ivalue = bt.doGetNum(80)

        ' Positions above 7 fall back to 0 so SelectedIndex stays in range.
        If ivalue > 7 Then ivalue = 0
        Me.cbBaud.SelectedIndex = ivalue
        ' Writes the PC's date under code 50 each time the form is populated.
        bt.doSet(50, myGetDate)


        ivalue = bt.doGetNum(40)
        ' Stored indexes at or beyond the list length fall back to 0 instead of throwing from
        ' SelectedIndex.
        If ivalue >= Me.cbHClass.Items.Count Then ivalue = 0
        Me.cbHClass.SelectedIndex = ivalue

        ivalue = bt.doGetNum(41)
        If ivalue >= Me.cbCClass.Items.Count Then ivalue = 0
        Me.cbCClass.SelectedIndex = ivalue

        ' Code 42 is held in tenths, so 1234 shows as 123.4. Setting the text runs tbSWL's
        ' handler, which multiplies back by 10.
        Try
            Me.tbSWL.Text = CStr(Math.Round(bt.doGetNum(42) / 10, 1))
        Catch ex As Exception

        End Try

        'get setup and conect data
        device = bt.doGet(70, 1500)
        ' A code 70 reply of five characters or more is upper-cased and matched as a substring of
        ' each entry in bt.radios. The Contains test is repeated after the loop because tmp then
        ' holds the last entry tried, whether or not it matched. A match shows GetBTName of that
        ' entry, no match shows the raw reply, and four characters or fewer show "Unbound".
        If device.Length > 4 Then
            device = device.ToUpper
            For i = 0 To bt.radios.Count - 1
                tmp = bt.radios(i).toupper
                If tmp.Contains(device) Then Exit For
            Next

            If tmp.Contains(device) Then
                Me.tbHoistNet1.Text = GetBTName(tmp)
            Else
                Me.tbHoistNet1.Text = device

            End If
        Else
            Me.tbHoistNet1.Text = "Unbound"
        End If

        device = bt.doGet(71, 1500)
        ' Same lookup for the second channel under code 71. tmp may still hold an entry from the
        ' first search, and the repeated Contains test decides the outcome regardless.
        If device.Length > 4 Then
            device = device.ToUpper
            For i = 0 To bt.radios.Count - 1
                tmp = bt.radios(i).toupper
                If tmp.Contains(device) Then Exit For
            Next
            If tmp.Contains(device) Then
                Me.tbHoistNet2.Text = GetBTName(tmp)
            Else
                Me.tbHoistNet2.Text = device

            End If
        Else


            Me.tbHoistNet2.Text = "Unbound"
        End If
        'do connected load
        Me.tbCLL.Text = bt.doGet(19, 1500)
        ' Code 74 reading "0" means summing is off; any other reply turns it on. A change of
        ' checked state runs cbSum's handler, which resets one binding text to "Unbound" after
        ' both were loaded; its queued codes are dropped by updatelist.Clear.
        If (bt.doGet(74, 1500)) = "0" Then
            cbSum.Checked = False
        Else
            cbSum.Checked = True
        End If

        If fwVersion > 20.55 Then
            Me.gbvoltage.Visible = True
            ' Code 23 reading "1" selects DC; anything else selects AC.
            If bt.doGet(23, 1500) = "1" Then
                Me.rbDC.Checked = True
            Else
                Me.rbAC.Checked = True

            End If
        Else
            Me.gbvoltage.Visible = False

        End If

        ' And does not short-circuit in VB, so code 83 is read even when the firmware test fails.
        If fwVersion > 21.25 And bt.doGet("83", 1500) = "1" Then
            Me.tbCabTemp.Visible = True
            Me.lcabtemp.Visible = True
        Else
            Me.tbCabTemp.Visible = False
            Me.lcabtemp.Visible = False
        End If
        ' Code 69 is a bit mask of contact types for the three trip loads: 1 for the first, 2 for
        ' the second and 4 for the third, with a set bit meaning NC. "5" gives NC, NO, NC.
        ' doTLInvert builds the same mask for writing.
        If fwVersion > 23.55 Then


            Me.tbTLLoad1.Text = bt.doGet(66, 1500)
            Me.tbTLLoad2.Text = bt.doGet(67, 1500)
            Me.tbTLLoad3.Text = bt.doGet(68, 1500)
            tmp = bt.doGet(69, 1500)
            Try
                ' A non-numeric reply throws on this conversion and leaves all three radio pairs
                ' as they were.
                ivalue = tmp
                If ivalue And 1 Then
                    Me.rbTLNC1.Checked = True
                Else
                    Me.rbTLNO1.Checked = True
                End If
                If ivalue And 2 Then
                    Me.rbTLNC2.Checked = True
                Else
                    Me.rbTLNO2.Checked = True
                End If
                If ivalue And 4 Then
                    Me.rbTLNC3.Checked = True
                Else
                    Me.rbTLNO3.Checked = True
                End If
            Catch ex As Exception

            End Try


        End If

        ' Fresh copies of zero and cal for the tick's "No Zero" and "No Cal" checks.
        zero = bt.doGetNum("15")
        cal = bt.doGetNum("14")

        ' Called with True here and after zero or cal changes, and with False in the tick.
        filterLoad(bt.doGetNum(11), True)
        If fwVersion > 21.05 Then
            Me.pLimitLog.Visible = True
            Me.cbLocked.Visible = True
            Try
                ' The lock state under code 33 is shown only when code 32 reads 1. A non-numeric
                ' reply to either code unchecks the box.
                If CDbl(bt.doGet(32, 1500)) = 1 Then
                    Me.cbLocked.Checked = CDbl(bt.doGet(33, 1500)) = 1

                End If
            Catch ex As Exception
                Me.cbLocked.Checked = False
            End Try

        Else
            Me.pLimitLog.Visible = False
            Me.cbLocked.Visible = False

        End If
        ' Discards the writes queued by control handlers while the fields were being filled, so
        ' loading never echoes values back. updateTO may still be counting down, but an empty list
        ' sends nothing.
        updatelist.Clear()

        ' Written after loading so the snapshot holds the unit's values, not the designer
        ' defaults.
        config2File()
        ' Firmware strictly between 21.09 and 21.41 closes the form before the timer is started.
        If fwVersion > 21.09 And fwVersion < 21.41 Then
            Me.TopLevelControl.Cursor = Cursors.Default
            MsgBox("There is a required firmware update for this unit." + vbCrLf + "Please update to the latest firmware version by right clicking on the Melratec Icon and choosing Manage Firmware", MsgBoxStyle.Information, "Update required")
            Me.TopLevelControl.Cursor = Cursors.Default
            Me.Close()
            Return

        End If
        ' Polling starts only after all fields and the snapshot are in place.
        updateTimer.Enabled = True
    End Sub
    ''' <summary>
    ''' Writes the settings to MyDocuments\FSU_Configs\MelratecDX-&lt;ID&gt;.txt, replacing any
    ''' earlier file. If the file cannot be opened nothing is written.
    ''' </summary>
    Private Sub config2File()

        Dim s As String
        Dim f As IO.StreamWriter

        s = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)

        If Not IO.Directory.Exists(s + "\FSU_Configs") Then IO.Directory.CreateDirectory(s + "\FSU_Configs")

        Try
            ' A StreamWriter created from a path alone overwrites an existing file.
            f = New IO.StreamWriter(s + "\FSU_Configs\MelratecDX-" + tb_Equipment_ID.Text + ".txt")

        Catch ex As Exception
            Return

        End Try

        f.WriteLine("ID:" + tb_Equipment_ID.Text)
        f.WriteLine("FW:" + tb_FW.Text)
        f.WriteLine("cal:" + cal.ToString)
        f.WriteLine("zero:" + zero.ToString)
        f.WriteLine("Input:" + cbInputType.SelectedItem)
        f.WriteLine("bound1:" + tbHoistNet1.Text)
        f.WriteLine("bound2:" + tbHoistNet2.Text)
        f.WriteLine("overload:" + tbLimit.Text)
        f.WriteLine("combined load:" + tbCLL.Text)
        f.WriteLine("moves:" + tbMoves.Text)

        ' Indexes are stored zero-based, so cCClass index 2 and cbHClass index 4 give "Class
        ' C:3M5".
        f.WriteLine("Class C:" + (cbCClass.SelectedIndex + 1).ToString + "M" + (cbHClass.SelectedIndex + 1).ToString)
        If cbSum.Checked Then
            f.WriteLine("Load Summing Enabled")

        Else
            f.WriteLine("Load Summing Disabled")

        End If

        If rbNC.Checked Then
            f.WriteLine("Limit contacts normally closed")
        Else
            f.WriteLine("Limit contacts normally open")

        End If

        If fwVersion > 21.05 Then
            ' Code 32 is read again here instead of using the checkbox, so the lockout line
            ' follows the unit's own flag.
            If bt.doGet(32, 1500) = "1" Then
                f.WriteLine("Overload lockout enabled")

                If cbLocked.Checked Then
                    f.WriteLine("Crane Locked")
                Else
                    f.WriteLine("Crane unlocked")
                End If

            End If
            ' The limit-log lines copy whatever the tick last put in those text boxes, including
            ' "Not logged" and "never".
            f.WriteLine("Total limit events: " + tbOLCount.Text)
            f.WriteLine("Last limit :" + tbOLLast.Text + ", at: " + tbOLLastAt.Text)
            f.WriteLine("Max limit :" + tbOLMax.Text + ", at: " + tbOLMaxAt.Text)


        End If


        f.Close()
    End Sub
    Private Sub pbCheckit_Click(sender As Object, e As EventArgs)

    End Sub

    ''' <summary>
    ''' Queues one write and restarts the send countdown. Removing before adding matters:
    ''' NameValueCollection.Add on an existing key appends a second value, and the drain would then
    ''' send both joined by a comma. Removing also moves the key to the end of the send order.
    ''' Integer codes and values arrive here converted to strings.
    ''' </summary>
    Sub add2ul(cmd As String, valu As String)
        updateTO = 4

        If Not updatelist.Get(cmd) Is Nothing Then
            updatelist.Remove(cmd)
        End If
        updatelist.Add(cmd, valu)
    End Sub
    ''' <summary>
    ''' Status codes 0, 1–2 and 3–5 map to the three texts. Any other value leaves the box
    ''' unchanged.
    ''' </summary>
    Private Sub updateHNStatus(ByRef statTB As TextBox, state As Integer)
        Select Case state
            Case 0
                statTB.Text = "disconnected"

            Case 1, 2
                statTB.Text = "connecting"
            Case 3, 4, 5
                statTB.Text = "online"


        End Select

    End Sub


    ''' <summary>
    ''' Runs on every timer interval. It does fast reads on each tick, a slow sample every sixth
    ''' tick, and then the delayed flush of queued writes.
    ''' </summary>
    Private Sub updateTimer_Tick(sender As Object, e As EventArgs) Handles updateTimer.Tick
        Dim s As String
        Dim indication As Integer
        Dim oTemp As Integer
        Dim x() As String


        ' Code 20 is a bit mask of movement indications: 1 up, 2 down, 8 east, 16 west, 32 north
        ' and 64 south. Bit 4 is not shown. A value of 9 lights up and east.
        indication = bt.doGetNum(20)

        If indication And 1 Then
            lUp.ForeColor = Color.DodgerBlue

        Else
            lUp.ForeColor = Color.Silver

        End If

        If indication And 2 Then
            lDown.ForeColor = Color.DodgerBlue

        Else
            lDown.ForeColor = Color.Silver

        End If


        If indication And 8 Then
            lEast.ForeColor = Color.DodgerBlue

        Else
            lEast.ForeColor = Color.Silver

        End If

        If indication And 16 Then
            lWest.ForeColor = Color.DodgerBlue

        Else
            lWest.ForeColor = Color.Silver

        End If

        If indication And 32 Then
            lNorth.ForeColor = Color.DodgerBlue

        Else
            lNorth.ForeColor = Color.Silver

        End If

        If indication And 64 Then
            lSouth.ForeColor = Color.DodgerBlue

        Else
            lSouth.ForeColor = Color.Silver

        End If

        ' l1 and cload1 are read on this tick. They feed the display and the limit tests, and in
        ' the slow sample they decide whether the combined readout is shown.
        Dim l1 As Integer = filterLoad(bt.doGetNum(11), False)

        Dim cload1 As Integer
        If fetchCombined Then
            cload1 = bt.doGetNum(12)
        Else
            cload1 = l1
        End If

        ' Only positions 0, 1, 2 and 8 can show the warnings; every other input shows the load. A
        ' zero of 0 shows "No Zero" even when cal is set, and a zero of 5000 with cal 1.000 shows
        ' "No Cal".
        If cbInputType.SelectedIndex = 0 Or cbInputType.SelectedIndex = 1 Or cbInputType.SelectedIndex = 2 Or cbInputType.SelectedIndex = 8 Then
            If Math.Abs(zero) < 1 Then
                Me.tlload.Text = "No Zero   "
                Me.tlload.ForeColor = Color.Orange
            ElseIf cal < 1.01 And cal > 0.99 Then
                Me.tlload.Text = "No Cal   "
                Me.tlload.ForeColor = Color.Orange
            Else
                Me.tlload.Text = l1.ToString + unitString
                Me.tlload.ForeColor = Color.DarkGray

            End If
        Else
            Me.tlload.Text = l1.ToString + unitString
            Me.tlload.ForeColor = Color.DarkGray


        End If


        Try

            ' The limit box turns red when the load exceeds the limit or the lock is set. Val
            ' turns non-numeric text into 0, so an empty limit flags any positive load.
            If l1 > Val(tbLimit.Text) Or cbLocked.Checked Then

                Me.tbLimit.BackColor = Color.Red


            Else
                Me.tbLimit.BackColor = Color.White

            End If


        Catch ex As Exception

        End Try

        ' The combined-load check runs only while its readout is visible. While it is hidden,
        ' tbCLL keeps the colour it last had.
        If Me.cload.Visible Then
            Me.cload.Text = cload1.ToString + unitString
            Me.tbCLL.BackColor = Color.White

            Try

                If cload1 > Val(tbCLL.Text) Then

                    Me.tbCLL.BackColor = Color.Red

                Else
                    Me.tbCLL.BackColor = Color.White


                End If


            Catch ex As Exception

            End Try

        End If
        ' The contact picture flips on alarm. With NC contacts an alarm shows them open, and with
        ' NO contacts it shows them closed. Without an alarm, each shows its resting state.
        If Me.tbCLL.BackColor = Color.Red Or Me.tbLimit.BackColor = Color.Red Then
            If rbNC.Checked Then
                pbOpen.Visible = True
                pbClosed.Visible = False
            Else
                pbOpen.Visible = False
                pbClosed.Visible = True

            End If

        Else
            If rbNC.Checked Then
                pbOpen.Visible = False
                pbClosed.Visible = True
            Else
                pbOpen.Visible = True
                pbClosed.Visible = False
            End If

        End If

        Try


            ' Channel status codes 72 and 73. Non-numeric replies leave the boxes as they are.
            s = bt.doGet(72, 1500)
            If myIsNumeric(s) Then

                Call updateHNStatus(tbHoistNet1Status, CInt(s))

            End If

            s = bt.doGet(73, 1500)
            If myIsNumeric(s) Then
                Call updateHNStatus(tbHoistNet2Status, s)

            End If
        Catch ex As Exception

        End Try

        ' Slow sample. Once osamp is reset to 0, it runs again when the count passes 5, which is
        ' every sixth tick.
        osamp += 1
        If osamp > 5 Then
            osamp = 0

            ' Moves and the unit's time are refreshed here, along with zero and cal for the
            ' warnings.
            Me.tbMoves.Text = bt.doGet(60, 1500)
            Me.tbTime.Text = bt.doGet(50, 1500)
            Try
                zero = bt.doGetNum("15")
                cal = bt.doGetNum("14")
            Catch ex As Exception

            End Try

            ' Firmware above 20.55 reads the combined load only when code 75 is "1" or summing is
            ' checked; older firmware always reads it.
            If fwVersion > 20.55 Then
                If bt.doGet(75, 1500) = "1" Or Me.cbSum.Checked Then
                    fetchCombined = True
                Else
                    fetchCombined = False

                End If

            Else
                fetchCombined = True

            End If

            Try
                ' A gap over 200 between the single and combined loads shows the combined readout,
                ' except at position 7. Four slow samples in a row within 200 hide it. Loads of
                ' 1000 and 1500 differ by 500, so the readout is shown.
                If (Math.Abs(l1 - cload1)) > 200 Then
                    ' Use this time to determing if a capacity sensing hoist is connected to a ch2 trolley system
                    If cbInputType.SelectedIndex <> 7 Then
                        Me.cload.Visible = True

                    End If
                    sumOff = 0
                Else
                    sumOff += 1
                    If sumOff > 3 Then
                        Me.cload.Visible = False

                    End If

                End If
            Catch ex As Exception

            End Try

            ' Code 36 is the temperature shown, and code 35 is the threshold above which the box
            ' turns dark red. A threshold outside 5 to 85 is queued for replacement with 55,
            ' together with code 37 set to 4.
            If fwVersion > 21.25 And Me.tbCabTemp.Visible Then ' this will update the temperature
                Try
                    oTemp = bt.doGetNum(36)
                    Dim div As Integer = bt.doGetNum(35)

                    If div > 85 Or div < 5 Then
                        add2ul(35, "55")
                        add2ul(37, "4")

                    End If
                    Me.tbCabTemp.Text = oTemp.ToString + " C"


                    If oTemp > bt.doGetNum(35) Then
                        Me.tbCabTemp.BackColor = Color.DarkRed
                    Else
                        Me.tbCabTemp.BackColor = Color.White

                    End If


                Catch ex As Exception
                    ' On a failed read, the code waits 200 ms and then discards any input already
                    ' waiting on bt.sport, so a late reply is not taken as the answer to the next
                    ' request.
                    Wait(200)
                    bt.sport.ReadExisting()
                End Try

            End If


            If fwVersion > 21.05 Then
                ' update the limit log and lock status

                s = bt.doGet(34, 1500)
                ' Code 34 replies with five comma-separated fields: count, last limit, its time,
                ' max limit and its time. Any other field count leaves all five boxes untouched. A
                ' "0" in a value or time field shows the placeholder, and a time that d2s cannot
                ' format leaves the previous text.
                x = s.Split(",")
                If x.Count = 5 Then
                    Me.tbOLCount.Text = x(0)
                    If x(1) = "0" Then
                        Me.tbOLLast.Text = "Not logged"

                    Else
                        Me.tbOLLast.Text = x(1)
                    End If
                    If x(2) = "0" Then
                        Me.tbOLLastAt.Text = "never"

                    Else
                        Try
                            Me.tbOLLastAt.Text = d2s(x(2)).ToString("dd/MM/yy HH:mm")
                        Catch ex As Exception

                        End Try


                    End If
                    If x(3) = "0" Then
                        Me.tbOLMax.Text = "Not logged"

                    Else
                        Me.tbOLMax.Text = x(3)

                    End If
                    If x(4) = "0" Then
                        Me.tbOLMaxAt.Text = "never"
                    Else
                        Try
                            Me.tbOLMaxAt.Text = d2s(x(4)).ToString("dd/MM/yy HH:mm")
                        Catch ex As Exception

                        End Try

                    End If


                End If
                Try


                    ' The lock is read again with a 200 ms timeout instead of 1500, and only when
                    ' code 32 reads 1.
                    If CDbl(bt.doGet(32, 200)) = 1 Then
                        Me.cbLocked.Checked = CDbl(bt.doGet(33, 200)) = 1

                    End If
                Catch ex As Exception

                End Try
            End If

        End If


        ' Flush. Once the countdown reaches 0 with items queued, the combined limit is first
        ' raised to at least the single limit: a limit of 5000 with a combined limit of 3000 makes
        ' the combined limit 5000. That text change runs tbCLL's handler, which queues code 19
        ' before the drain starts, so it goes out in this same flush.
        If updateTO > 0 Then
            updateTO -= 1
            If (updateTO = 0) And updatelist.Count > 0 Then
                Try
                    If Val(Me.tbCLL.Text) < Val(Me.tbLimit.Text) Then
                        Me.tbCLL.Text = Me.tbLimit.Text

                    End If
                Catch ex As Exception

                End Try

                ' The snapshot is written before sending, from the values now in the controls.
                config2File()
                ' Each pass removes the first entry and sends it. DoEvents lets UI events run
                ' between sends, and anything those events queue is sent by this same loop. The
                ' count is checked again after DoEvents for that reason.
                Do While updatelist.Count > 0
                    Application.DoEvents()
                    If updatelist.Count = 0 Then Exit Do
                    Dim cmd As String = updatelist.Keys(0).ToString
                    Dim valu As String = updatelist.Item(0).ToString
                    updatelist.Remove(cmd)
                    bt.doSet(cmd, valu)


                Loop
                ' A one-second pause follows the last send before the tick ends.
                Wait(1000)

            End If


        End If

        ' Toggling Enabled restarts the interval, so the next tick is timed from the end of this
        ' one rather than from its start. The test stops a tick that was called directly while the
        ' timer is off, as during disposal, from restarting polling.
        If updateTimer.Enabled = True Then
            updateTimer.Enabled = False
            updateTimer.Enabled = True

        End If

    End Sub

    ''' <summary>
    ''' Sends any pending writes before the app is shut down. Setting updateTO to 1 means the direct
    ''' call to the tick decrements it to 0 and runs the flush. The whole tick runs, reads included,
    ''' while the wait cursor shows.
    ''' </summary>
    Private Sub MelratecDX_Disposed(ByVal sender As Object,
            ByVal e As System.EventArgs) Handles Me.Disposed
        Me.TopLevelControl.Cursor = Cursors.WaitCursor
        Me.updateTimer.Enabled = False
        If updateTO > 0 Then
            updateTO = 1
            updateTimer_Tick(Me, Nothing)


        End If

        updateTimer.Enabled = False

        KillTheApp()
        Me.TopLevelControl.Cursor = Cursors.Default

    End Sub

    Private Sub tb_Equipment_ID_TextChanged(sender As Object, e As EventArgs) Handles tb_Equipment_ID.TextChanged
        ' Code 1 holds the equipment ID. Editing it also changes the snapshot file name used by
        ' config2File.
        Call add2ul(1, tb_Equipment_ID.Text)


    End Sub

    Private Sub cbHClass_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbHClass.SelectedIndexChanged
        ' Class indexes are sent as list positions, under code 40 here and code 41 for cbCClass.
        add2ul(40, cbHClass.SelectedIndex)

    End Sub

    Private Sub MelratecDX_Enter(sender As Object, e As EventArgs) Handles Me.Enter

    End Sub

    ''' <summary>
    ''' Ctrl+D (character 4) stops polling and shows term. Ctrl+N (character 14) shows ndiag and
    ''' leaves polling running.
    ''' </summary>
    Private Sub MelratecDX_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Me.KeyPress
        If e.KeyChar = CStr(ChrW(4)) Then
            Me.updateTimer.Enabled = False
            term.Show()

        End If
        If e.KeyChar = ChrW(14) Then
            ndiag.Show()


        End If

    End Sub
    Private Sub cbCClass_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbCClass.SelectedIndexChanged
        Call add2ul(41, cbCClass.SelectedIndex)

    End Sub
    ''' <summary>
    ''' Averages 20 readings of code 13 taken 100 ms apart. Readings with a magnitude of 10 or less
    ''' are skipped. A sixth skipped reading throws, and skips are counted over the whole run, not
    ''' just in a row. The sum divided by 20 is rounded to a Long: readings summing to 20010 give
    ''' 1000, because 1000.5 rounds to even. A full run takes at least two seconds.
    ''' </summary>
    Private Function average20() As Long
        Dim a As Integer
        Dim sum As Long
        Dim cload As Integer
        Dim depth As Integer

        sum = 0
        a = 0
        depth = 0
        While (a < 20)
            Wait(100)
            cload = bt.doGetNum(13)
            If Math.Abs((cload)) > 10 Then
                a += 1
                sum += cload
            Else

                depth += 1
                If depth > 5 Then Throw New Exception("Error reading load")

            End If

        End While
        average20 = sum / 20

    End Function

    Private Sub b_cal_over_Click(sender As Object, e As EventArgs)


    End Sub

    Private Sub tbSWL_TextChanged(sender As Object, e As EventArgs) Handles tbSWL.TextChanged
        ' Tenths again: 12.5 is queued as 125 under code 42. Non-numeric text queues nothing.
        If IsNumeric(tbSWL.Text) Then
            Dim s As Integer
            Try
                s = CDbl(tbSWL.Text) * 10
                add2ul(42, CInt(CDbl(tbSWL.Text) * 10))
            Catch ex As Exception

            End Try
        End If
    End Sub
    ''' <summary>
    ''' Reads bytes from bt.sport until one equals 254 (&amp;HFE, the value that also ends upload
    ''' replies). It returns how many bytes were read, the 254 included. A read failure returns the
    ''' count so far.
    ''' </summary>
    Private Function resync() As Integer
        Dim rsbytes(13) As Byte
        Dim c As Byte
        Dim cnt As Integer
        cnt = 0

        Try
            Do
                c = bt.sport.ReadByte
                cnt += 1

            Loop Until c = 254

        Catch ex As Exception
            Return cnt

        End Try

        Return cnt
    End Function

    Private Sub tbTime_TextChanged(sender As Object, e As EventArgs)
        ' Queues the PC's current time, formatted with the invariant culture, under code 50.
        add2ul(50, Now.ToString("dd/MM/yy HH:mm", Globalization.CultureInfo.InvariantCulture))

    End Sub
    ''' <summary>
    ''' Requests the record log under code 108 and copies header lines to the chosen CSV until
    ''' "-Data-". It then fetches records in blocks of 100 with binary requests, writing one CSV
    ''' line per valid reply while a circular progress bar fills over a shaded overlay.
    ''' </summary>
    Private Sub bupload_Click(sender As Object, e As EventArgs) Handles bupload.Click
        Dim f As IO.StreamWriter = Nothing
        Dim index As Long
        Dim l As String
        Dim i As Integer
        Dim rsbytes(12) As Byte
        Dim cmd(12) As Byte
        Dim n, j As Byte
        Dim c1, tc, w1, rsp As Long
        Dim recordcnt As Integer

        Dim ms As Long
        Dim rscnt As Long
        Dim nrec As Long = 0

        recordcnt = 0
        Dim mycount As Long
        Dim progress As Long
        Dim nrecords As Long


        Dim cpb As New CircleProgressBar

        ' Firmware below 22.6 is refused before anything is sent.
        If fwVersion < 22.6 Then
            MsgBox("This version of the FSU comes with an improved upload process." + vbCrLf + "You must update this MelratecDX to the latest firmware before uploading data.", MsgBoxStyle.Information)
            Return
        End If
        updateTimer.Enabled = False

        sfd.Filter = "Text Files (*.csv)|*.csv"
        sfd.FileName = tb_Equipment_ID.Text + ".csv"
        If sfd.ShowDialog <> DialogResult.OK Then
            updateTimer.Enabled = True

            Return
        End If
        Try
            ' The record count comes from tbMoves. progress is the record count divided by 100, so
            ' the bar moves one step per 1% of records. A non-numeric tbMoves ends in the error
            ' message.
            nrecords = CInt(tbMoves.Text)
            progress = nrecords / 100


            f = New IO.StreamWriter(sfd.FileName)

            bt.doGet(108, 1500)
            i = 0
            l = ""
            bt.sport.ReadTimeout = 1000

            ' Header lines are copied as they arrive. Each read that times out after one second
            ' counts as a failure, a good line resets the count, and six failures in a row abort.
            While Not l.Trim = "-Data-"
                Try
                    l = bt.sport.ReadLine
                    f.WriteLine(l)
                    i = 0

                Catch ex As Exception
                    i += 1
                    If (i > 5) Then Throw New Exception("Error reading download header.")


                End Try

            End While
            updateTimer.Enabled = False
            cpb.Location = New System.Drawing.Point(270, 50)
            cpb.Width = 250
            cpb.Height = 250
            cpb.Num.Font =
                     New Font("Arial", 80, FontStyle.Bold, GraphicsUnit.Pixel)

            cpb.Unit.Font =
                     New Font("Arial", 40, FontStyle.Bold, GraphicsUnit.Pixel)
            cpb.Value = 0

            pbShade.Top = 0
            pbShade.Left = 0
            pbShade.Width = Me.Width
            pbShade.Height = Me.Height
            pbShade.BringToFront()

            Me.Controls.Add(cpb)
            cpb.BringToFront()
            Application.DoEvents()

            i = 0


            ms = 0
            rscnt = 0
            Wait(2000)
            ' Request frame: &HBF, 1, 0, the payload length, the ASCII digits of the first record
            ' number, CR, then &HFE. For index 101, the digits go at positions 4 to 6, CR at 7,
            ' the length byte is 4, the trailer goes at 8, and nine bytes are written.
            cmd(0) = &HBF
            cmd(1) = 1
            cmd(2) = 0
            For index = 1 To nrecords Step 100

                Dim bytes As Byte() = System.Text.Encoding.ASCII.GetBytes(index.ToString)

                n = 4

                For Each b In bytes
                    cmd(n) = b
                    n += 1

                Next
                cmd(n) = 13
                n += 1
                cmd(3) = n - 4
                cmd(n) = &HFE
                bt.sport.Write(cmd, 0, n + 1)
                j = 1
                Do
                    n = 0
                    ' Each reply is 11 bytes. If all 11 are not waiting after ten Wait(1) calls,
                    ' the upload aborts with "timeout".
                    While bt.sport.BytesToRead < 11
                        Wait(1)
                        n += 1
                        If n > 10 Then Throw New Exception("timeout")


                    End While

                    n = bt.sport.Read(rsbytes, 0, 11)
                    If n < 11 Then Throw New Exception("Short read")
                    ' Only replies ending in &HFE are written. Others are read and dropped but
                    ' still count toward the 100 per block.
                    If rsbytes(10) = &HFE Then
                        ' Bytes 0 to 3 form a little-endian timestamp for d2s. Bytes 4–5 and 6–7
                        ' are big-endian 16-bit values, and byte 8 is written as it is. Byte 4 = 1
                        ' and byte 5 = 44 give 300.
                        tc = rsbytes(3)
                        tc *= &H100
                        tc += rsbytes(2)
                        tc *= &H100
                        tc += rsbytes(1)
                        tc *= &H100
                        tc += rsbytes(0)
                        f.Write(d2s(tc).ToString("dd/MM/yy HH:mm") + ",1,,")

                        c1 = rsbytes(4)
                        c1 *= &H100
                        c1 += rsbytes(5)

                        f.Write(c1.ToString + ",")
                        w1 = rsbytes(6)
                        w1 *= &H100
                        w1 += rsbytes(7)
                        f.WriteLine(w1.ToString + "," + CStr(rsbytes(8)))
                        mycount += 1
                        If mycount > progress Then
                            mycount = 0

                            cpb.Value += 1
                        End If

                        recordcnt += 1
                        i = 0
                    End If
                    j += 1
                Loop Until j > 100

            Next

            f.Close()
            ' The summary box appears only when the bar ended below 95.
            If cpb.Value < 95 Then MsgBox("Done, total records=" & recordcnt & ", rscnt=" + rsp.ToString + ", under runs:" & ms & ", overruns:" & rscnt & ", skipped:" & nrec)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Upload error")
            If f IsNot Nothing Then f.Close()
        End Try

        ' Cleanup runs after success or error: polling restarts, the bar is removed, and the shade
        ' is parked past the right edge.
        updateTimer.Enabled = True
        pbShade.Top = 0
        Me.Controls.Remove(cpb)
        pbShade.Left = Me.Width + 100

    End Sub

    ''' <summary>
    ''' With Shift held, a manual value prefilled from code 15 is queued instead, and setting
    ''' updateTO to 1 sends it on the next tick. Otherwise the averaged reading becomes code 15,
    ''' followed by "1" under code 102 and a one-second pause.
    ''' </summary>
    Private Sub b_zero_Click(sender As Object, e As EventArgs) Handles b_zero.Click

        Dim val As Long
        Me.updateTimer.Enabled = False

        If My.Computer.Keyboard.ShiftKeyDown Then
            ManualZero.tbMan_Zero.Text = bt.doGet("15", 1500)
            If ManualZero.ShowDialog() = DialogResult.OK Then
                If myIsNumeric(ManualZero.tbMan_Zero.Text) Then
                    add2ul("15", ManualZero.tbMan_Zero.Text)
                    updateTO = 1
                    Me.updateTimer.Enabled = True

                    Try
                        zero = ManualZero.tbMan_Zero.Text
                    Catch ex As Exception

                    End Try
                End If
            End If
            filterLoad(bt.doGetNum(11), True)
            Me.updateTimer.Enabled = True
            Return
        End If

        Me.Cursor = Cursors.WaitCursor
        Try
            val = average20()
            ' An average below -100000 is refused and nothing is written.
            If val < -100000 Then
                MsgBox("The Melratec is indicating a large negative load. Please check the load sensor connection and re zero.", MsgBoxStyle.Exclamation, "There was a problem")
                Me.Cursor = Cursors.Default
                Me.updateTimer.Enabled = True
                Return


            Else

                Wait(100)
                bt.doSet(15, CStr(val))
                bt.doSet(102, CStr(1))
                Wait(1000)


            End If

        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Zeroing error")
            Me.updateTimer.Enabled = True
            Exit Sub
        End Try
        filterLoad(bt.doGetNum(11), True)
        Me.Cursor = Cursors.Default
        Me.updateTimer.Enabled = True

    End Sub


    ''' <summary>
    ''' With Shift held, the manual entry for code 14 is queued the same way as the manual zero.
    ''' Otherwise code 15 must already be nonzero. The factor sent is (average20 − zero) / weight in
    ''' the current unit, with three decimals: an average of 51000, a zero of 1000 and 500 on the
    ''' hook give "100.000".
    ''' </summary>
    Private Sub b_Cal_Click(sender As Object, e As EventArgs) Handles b_Cal.Click
        Dim w As String
        Dim weight As Integer
        Dim wa As Double
        Dim zero1 As Long
        Me.updateTimer.Enabled = False

        If My.Computer.Keyboard.ShiftKeyDown Then
            Manual_Cal.tbMan_Cal.Text = bt.doGet(14, 1500)
            If Manual_Cal.ShowDialog() = DialogResult.OK Then
                If myIsNumeric(Manual_Cal.tbMan_Cal.Text) Then
                    add2ul("14", Manual_Cal.tbMan_Cal.Text)
                    updateTO = 1
                    Me.updateTimer.Enabled = True

                    Try
                        cal = Manual_Cal.tbMan_Cal.Text
                    Catch ex As Exception

                    End Try
                End If
            End If
            filterLoad(bt.doGetNum(11), True)
            Me.updateTimer.Enabled = True
            Return
        End If


        If MsgBox("You may be about to do something stupid!" + vbCrLf + "Recalibrating the unit should only be done if you have a test weight." + vbCrLf + " Are you sure you want to proceed?", MsgBoxStyle.YesNo + MsgBoxStyle.Exclamation) = MsgBoxResult.Yes Then


            Wait(100)

            zero1 = bt.doGetNum(15)
            If zero1 = 0 Then
                MsgBox("You must use zero before you can calibrate!", MsgBoxStyle.Exclamation, "Calibration error")
                Me.updateTimer.Enabled = True

                Exit Sub

            End If
            w = InputBox("How many " + unitString + " are On the hook?", "Calibrate")
            If Not IsNumeric(w) Then
                MsgBox("Calibration cancelled", MsgBoxStyle.Exclamation)
                Me.updateTimer.Enabled = True

                Exit Sub

            End If
            Try
                ' CInt rounds, so "12.6" becomes 13. Values that overflow Integer cancel, and 0 is
                ' refused on the next line because it would be the divisor.
                weight = CInt(w)
            Catch ex As Exception
                MsgBox("Calibration cancelled unrecognised load", MsgBoxStyle.Exclamation)
                Me.updateTimer.Enabled = True

                Exit Sub
            End Try
            If weight = 0 Then MsgBox("Calibration cancelled unrecognised load", MsgBoxStyle.Exclamation) : Me.updateTimer.Enabled = True : Exit Sub
            Me.Cursor = Cursors.WaitCursor
            Wait(100)
            Try
                wa = average20() - zero1
                wa /= weight
                Wait(100)
                bt.doSet(14, wa.ToString("0.000"))
                bt.doSet(102, CStr(1))
                Wait(1000)

            Catch ex As Exception
                Me.Cursor = Cursors.Default
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Calibration Error")
                Me.updateTimer.Enabled = True
                Exit Sub
            End Try

            filterLoad(bt.doGetNum(11), True)
            Me.Cursor = Cursors.Default
            Me.updateTimer.Enabled = True


        Else
            Me.updateTimer.Enabled = True
        End If

    End Sub


    Private Sub pbManual_Click(sender As Object, e As EventArgs) Handles pbManual.Click
        ' Opens the manual from the doc folder under the application's startup path.
        System.Diagnostics.Process.Start(Application.StartupPath + "\doc\melratecdx.pdf")


    End Sub

    ''' <summary>
    ''' Acts only while the timer is running, so Populate's selection is not sent back. Each list
    ''' position queues the input code that Populate maps back to it, and then the dependent
    ''' controls are updated. Position 7 also clears summing, and zero and cal are enabled only for
    ''' positions 0 to 2.
    ''' </summary>
    Private Sub cbInputType_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbInputType.SelectedIndexChanged
        Dim input As String
        Dim v10 As Double
        Dim sumval As Double
        Dim scale As Double
        input = ""
        If updateTimer.Enabled Then
            If cbInputType.SelectedIndex = 0 Then 'mV Scale
                add2ul(10, "1")

            End If
            If cbInputType.SelectedIndex = 1 Then  'mA scale
                add2ul(10, "2")

            End If

            If cbInputType.SelectedIndex = 2 Then  ' 0-10V scale
                add2ul(10, "3")
            End If


            If cbInputType.SelectedIndex = 3 Then  '  Serial port input
                add2ul(10, "7")

            End If
            If cbInputType.SelectedIndex = 4 Then  '  Stahl CANBus
                add2ul(10, "8")

            End If

            If cbInputType.SelectedIndex = 5 Then  '  abus q-link
                add2ul(10, "4")

            End If
            If cbInputType.SelectedIndex = 6 Then  ' Xscale
                add2ul(10, "10")
            End If
            If cbInputType.SelectedIndex = 7 Then  ' HoistNet
                add2ul(10, "6")

            End If
            If cbInputType.SelectedIndex = 8 Then  '  ABUS
                add2ul(10, "5")

            End If

            If cbInputType.SelectedIndex = 9 Then  ' fixed input
                add2ul(10, "11")

            End If
            gbHoistNet.Enabled = (cbInputType.SelectedIndex = 7) Or cbSum.Checked

            cbSum.Enabled = cbInputType.SelectedIndex <> 7
            If cbInputType.SelectedIndex = 7 Then cbSum.Checked = False


            b_Cal.Enabled = cbInputType.SelectedIndex < 3
            b_zero.Enabled = cbInputType.SelectedIndex < 3
            If cbInputType.SelectedIndex = 7 Then pchan2.Enabled = True


            pBaud.Visible = cbInputType.SelectedIndex = 3
            ' The voltage wizard writes codes 15 and 14 directly instead of queuing them. Zero is
            ' 1532661.125 × the no-load volts, and scale is (1532661.125 × the full-load volts −
            ' zero) / capacity. With the defaults of 10000, 2.00 and 8.00, zero is 3065322
            ' (3065322.25 stored in an Integer) and scale is 9195967 / 10000 = 919.5967.
            If cbInputType.SelectedIndex = 2 Then  'voltaage type, do nice calibration
                If MsgBox("You have selected a 0-10V input, Is this unit connected to a ControlPro Or NovaMaster?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    Try
                        input = InputBox("What Is the capacity of the hoist in " + unitString + "?", "Enter SWL", "10000")
                        ' Each entry is converted implicitly. Text that is not a number throws and
                        ' ends the wizard with a message.
                        sumval = input
                    Catch ex As Exception
                        MsgBox("The your entry '" + input + "' was not a number", MsgBoxStyle.Exclamation)
                        Exit Sub
                    End Try
                    Try
                        input = InputBox("What is the DC voltage between terminals 34 and 35 with no load on the hook?", "Enter Zero", "2.00")
                        v10 = input
                    Catch ex As Exception
                        MsgBox("The your entry '" + input + "' was not a number", MsgBoxStyle.Exclamation)
                        Exit Sub
                    End Try

                    Try
                        input = InputBox("What is the DC voltage between terminals 34 and 35 with " + sumval.ToString("0") + unitString + " on the hook?", "Enter Max", "8.00")
                        scale = input
                    Catch ex As Exception
                        MsgBox("The your entry '" + input + "' was not a number", MsgBoxStyle.Exclamation)
                        Exit Sub
                    End Try

                    ' A no-load voltage above the full-load voltage is refused before anything is
                    ' written.
                    If v10 > scale Then
                        MsgBox("The no load voltage " + v10.ToString("0.00") + "V is greater than the full load voltage " + scale.ToString("0.00") + "V", MsgBoxStyle.Exclamation)
                        Exit Sub
                    End If
                    Dim nscale As Double
                    Dim nzero As Integer
                    nzero = 1532661.125 * v10
                    nscale = ((1532661.125 * scale) - nzero) / sumval
                    Wait(100)
                    bt.doSet(15, nzero.ToString)
                    Wait(100)
                    bt.doSet(14, nscale.ToString("0.0000"))
                    MsgBox("ControlPro/NovaMaster setup complete", MsgBoxStyle.Information)

                End If
            End If

        End If
    End Sub

 
    Private Sub bPickNet1_Click(sender As Object, e As EventArgs) Handles bPickNet1.Click
        ' dxBind receives the text box and code 70 for the first channel. After a one-second pause
        ' the timer is restarted. bPickNet2 does the same with code 71.
        Dim con As New dxBind(tbHoistNet1, 70)

        updateTimer.Enabled = False
        con.ShowDialog()
        con.Dispose()
        Wait(1000)
        updateTimer.Enabled = True

    End Sub
    Private Sub bPickNet2_Click(sender As Object, e As EventArgs) Handles bPickNet2.Click
        Dim con As New dxBind(tbHoistNet2, 71)
        con.ShowDialog()
        con.Dispose()
        updateTimer.Enabled = False
        Wait(1000)
        updateTimer.Enabled = True

    End Sub


    Private Sub tbLimit_KeyPress(sender As Object, e As KeyPressEventArgs) Handles tbLimit.KeyPress
        ' Only the digits 0 to 9 and Backspace get through. Keys.D0 to Keys.D9 and Keys.Back have
        ' the same values as those characters' codes.
        If (Asc(e.KeyChar) < Keys.D0 Or Asc(e.KeyChar) > Keys.D9) Then
            e.Handled = True

        End If
        If (Asc(e.KeyChar) = Keys.Back) Then e.Handled = False

    End Sub

    Private Sub tbLimit_TextChanged(sender As Object, e As EventArgs) Handles tbLimit.TextChanged
        add2ul(16, tbLimit.Text)

    End Sub

    Private Sub cbSum_CheckedChanged(sender As Object, e As EventArgs) Handles cbSum.CheckedChanged

        ' Turning summing on queues code 74 = 1 and unbinds channel 2 by clearing code 71. Turning
        ' it off queues 0 and unbinds channel 1 by clearing code 70.
        gbHoistNet.Enabled = cbInputType.SelectedIndex = 7 Or cbSum.Checked
        If cbSum.Checked Then
            add2ul(74, 1)
            pchan2.Enabled = False
            tbHoistNet2.Text = "Unbound"
            add2ul(71, "")


        Else
            add2ul(74, 0)
            pchan2.Enabled = True
            tbHoistNet1.Text = "Unbound"
            add2ul(70, "")

        End If

    End Sub

    Private Sub rbNC_CheckedChanged(sender As Object, e As EventArgs) Handles rbNC.CheckedChanged
        ' Queues 0 when rbNC becomes checked and 1 when it becomes unchecked. rbNO's own handler
        ' does nothing.
        If rbNC.Checked Then
            add2ul(18, 0)

        Else
            add2ul(18, 1)

        End If

    End Sub

    Private Sub tbCLL_TextChanged(sender As Object, e As EventArgs) Handles tbCLL.TextChanged
        ' Every keystroke queues code 19 and restarts the countdown, so only the final text is
        ' sent.
        add2ul(19, tbCLL.Text)
    End Sub

    Private Sub cbBaud_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbBaud.SelectedIndexChanged
        add2ul(80, cbBaud.SelectedIndex)

    End Sub

    Private Sub rbAC_CheckedChanged(sender As Object, e As EventArgs) Handles rbAC.CheckedChanged
        ' rbAC and rbDC both queue code 23 on every change, with the same value for a given
        ' switch: 1 for DC and 0 for AC. add2ul keeps only one entry.
        If rbAC.Checked Then
            add2ul(23, 0)

        Else
            add2ul(23, 1)

        End If


    End Sub

    Private Sub rbDC_CheckedChanged(sender As Object, e As EventArgs) Handles rbDC.CheckedChanged
        If rbDC.Checked Then
            add2ul(23, 1)

        Else
            add2ul(23, 0)

        End If

    End Sub

    Private Sub sfd_FileOk(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles sfd.FileOk

    End Sub

    Private Sub rbNO_CheckedChanged(sender As Object, e As EventArgs) Handles rbNO.CheckedChanged

    End Sub

    Private Sub lfc_Click(sender As Object, e As EventArgs) Handles pblfc.Click
        ' Shift opens LFC_Advanced, otherwise lfc. Polling is paused while either one is open.
        updateTimer.Enabled = False
        If My.Computer.Keyboard.ShiftKeyDown Then
            LFC_Advanced.ShowDialog()
        Else
            lfc.ShowDialog()
        End If
        updateTimer.Enabled = True

    End Sub

    Private Sub MelratecDX_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        tt2.SetToolTip(Me.pblfc, "Melratec Flight Control")
    End Sub

    Private Sub reset_count_Click(sender As Object, e As EventArgs) Handles reset_count.Click
        ' Writes 1 under code 34, then after 500 ms shows the same placeholders the tick uses for
        ' an empty log.
        updateTimer.Enabled = False
        bt.doSet(34, 1)
        System.Threading.Thread.Sleep(500)
        Me.tbOLCount.Text = "0"
        Me.tbOLLast.Text = "Not logged"
        Me.tbOLLastAt.Text = "never"
        Me.tbOLMax.Text = "Not logged"
        Me.tbOLMaxAt.Text = "never"

        updateTimer.Enabled = True

    End Sub

    Private Sub cbLocked_CheckedChanged(sender As Object, e As EventArgs) Handles cbLocked.CheckedChanged
        Dim loko As IO.StreamWriter = Nothing
        ' Runs only while polling is on, so Populate's load is not sent back. Because the timer is
        ' turned off first, the re-check after a refusal passes through here without effect.
        If Me.updateTimer.Enabled Then
            updateTimer.Enabled = False
            Dim s As String

            If Me.cbLocked.Checked = False Then
                ' writing to the crane so log who's done it on this device

                If MsgBox("Warning, an overload on this device may indicate a failure of the primary overload system of the crane. If you are not 100% sure that the primary overload device is functional then you should NOT unlock the crane!" + vbCrLf + "Are you sure you wish to continue.", MsgBoxStyle.Exclamation + MsgBoxStyle.YesNo, "Critical") <> MsgBoxResult.Yes Then
                    Me.cbLocked.Checked = True
                    updateTimer.Enabled = True
                    Return
                End If
                ' The name is logged as entered. An empty or cancelled entry still proceeds.
                s = InputBox("Please enter your name, it will be logged against this event:", "Unlock authorisation")

                Dim l As String

                l = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)

                If Not IO.Directory.Exists(l + "\FSU_Configs") Then IO.Directory.CreateDirectory(l + "\FSU_Configs")

                Try
                    ' Each unlock gets its own timestamped file. The lines are written in Finally,
                    ' so they are skipped only if the file could not be opened; the unit then stays
                    ' locked, as after a No.
                    loko = New IO.StreamWriter(l + "\FSU_Configs\MelratecDX-" + tb_Equipment_ID.Text + "_unlock_" + Now.ToString("dd_MM_yyyy_HH_mm_ss") + ".txt")

                Catch ex As Exception
                    Me.cbLocked.Checked = True
                    updateTimer.Enabled = True
                    Return

                Finally
                    If loko IsNot Nothing Then
                        loko.WriteLine(tb_Equipment_ID.Text + " was unlocked at " + Now + " by " + s + " logged in as " + Environment.UserName)
                        loko.WriteLine("Total limit events: " + Me.tbOLCount.Text)
                        loko.WriteLine("Last limit :" + tbOLLast.Text + ", at: " + tbOLLastAt.Text)
                        loko.WriteLine("Max limit :" + tbOLMax.Text + ", at: " + tbOLMaxAt.Text)
                        loko.Close()
                    End If

                End Try
                ' SendNotices runs after the log is written and before the lock change is queued.
                SendNotices()
            End If

            If Me.cbLocked.Checked Then
                add2ul(33, 1)

            Else
                add2ul(33, 0)

            End If
            ' Setting updateTO to 1 sends code 33 on the next tick. Resetting osamp to 0 keeps
            ' that tick from running the slow sample, which would read the lock from the unit
            ' again before the new value is sent.
            updateTO = 1
            osamp = 0
            updateTimer.Enabled = True


        End If

    End Sub

    Private Sub bReset_Settings_Click(sender As Object, e As EventArgs)


    End Sub

    Private Sub bReset_Settings_Click_1(sender As Object, e As EventArgs) Handles bReset_Settings.Click
        ' Firmware below 23.9 is refused. Otherwise "#" is sent under code 998, and after two
        ' seconds Populate reloads everything and restarts polling.
        If fwVersion < 23.9 Then
            MsgBox("This function is only available for firmware versions 24.0 and above.", MsgBoxStyle.Information)
            Return

        End If
        If MsgBox("Are you sure you want to rest this unit to factory default settings?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Reset Settings") = MsgBoxResult.Yes Then
            updateTimer.Enabled = False
            Me.Cursor = Cursors.WaitCursor
            bt.doSet(998, "#")
            Wait(2000)
            Me.Populate()
            Me.Cursor = Cursors.Default

        End If
    End Sub

    Private Sub tbTLLoad1_TextChanged(sender As Object, e As EventArgs) Handles tbTLLoad1.TextChanged
        add2ul(66, tbTLLoad1.Text)

    End Sub

    Private Sub tbTLLoad2_TextChanged(sender As Object, e As EventArgs) Handles tbTLLoad2.TextChanged
        add2ul(67, tbTLLoad2.Text)

    End Sub

    Private Sub tbTLLoad3_TextChanged(sender As Object, e As EventArgs) Handles tbTLLoad3.TextChanged
        add2ul(68, tbTLLoad3.Text)

    End Sub

    Private Sub doTLInvert()
        ' Builds the code 69 mask from the NC buttons: NC on channels 1 and 3 gives 1 + 4 = 5. Any
        ' change to an NC button, checked or unchecked, rebuilds the whole mask.
        Dim ivalue = 0
        If rbTLNC1.Checked Then ivalue += 1
        If rbTLNC2.Checked Then ivalue += 2
        If rbTLNC3.Checked Then ivalue += 4
        add2ul(69, ivalue)

    End Sub

    Private Sub rbTLNC1_CheckedChanged(sender As Object, e As EventArgs) Handles rbTLNC1.CheckedChanged
        doTLInvert()

    End Sub

    Private Sub rbTLNC2_CheckedChanged(sender As Object, e As EventArgs) Handles rbTLNC2.CheckedChanged
        doTLInvert()


    End Sub


    Private Sub rbTLNC3_CheckedChanged(sender As Object, e As EventArgs) Handles rbTLNC3.CheckedChanged
        doTLInvert()

    End Sub
    Private Sub setUnits()
        ' Changes only the unit suffix and the labels; no stored value is converted.
        If Me.rblb.Checked Then
            unitString = "lb"
            Me.lll1.Text = "lb"
            Me.lll2.Text = "lb"
            Me.llogged1.Text = "lb at:"
            Me.llogged2.Text = "lb at:"
            Me.ltl.Text = "Load (lb)"

        Else
            unitString = "kg"
            Me.lll1.Text = "kg"
            Me.lll2.Text = "kg"

            Me.llogged1.Text = "kg at:"
            Me.llogged2.Text = "kg at:"
            Me.ltl.Text = "Load (kg)"

        End If

    End Sub


    Private Sub rbKg_CheckedChanged(sender As Object, e As EventArgs) Handles rbKg.CheckedChanged
        ' Only the button that becomes checked queues code 43 (0 for kg, 1 for lb), so a switch
        ' queues one value. Both handlers refresh the labels.
        If Me.rbKg.Checked Then add2ul(43, 0)

        setUnits()

    End Sub

    Private Sub rblb_CheckedChanged(sender As Object, e As EventArgs) Handles rblb.CheckedChanged
        If Me.rblb.Checked Then add2ul(43, 1)

        setUnits()

    End Sub
End Class
