' Polls the connected unit through bt on a timer, shows the filtered load against per-zone limits,
' and handles zeroing, calibration and settings edits. updateTimer_Tick reads the load and the
' active zone index, colours the zone boxes and the tbCLL limit box, and every sixth tick
' refreshes zero, cal, combined mode and status fields. Settings edits are passed to add2ul. The
' tick writes whatever sits in updatelist to the unit once updateTO counts down to zero, then sets
' parameter 102. Zero, calibrate and dialog handlers disable updateTimer while they talk to the
' unit and re-enable it afterwards, so their reads and writes do not interleave with polling.
Partial Public Class MaxoutDX
    Inherits System.Windows.Forms.Form

#Region "Private Methods"


    ''' <summary>
    ''' One polling pass. The Static values maxcap and fetchcounter persist across ticks. maxcap
    ''' holds the active zone's limit and starts at 999999, so no zone box turns red before a zone
    ''' has been read. fetchcounter starts at 10, so the very first tick already runs the slow
    ''' refresh block.
    ''' </summary>
    Private Sub updateTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles updateTimer.Tick
        Static maxcap As Integer = 999999
        Static fetchcounter As Integer = 10
        Dim outstring, outtemp As String
        Dim comm, loadint, i, dc As Integer
        Dim outarray() As String
        Try
            ' If the read or its conversion to Integer throws, loadint keeps its per-call default
            ' of 0. filterLoad in Finally then still runs, and comm becomes the filtered result
            ' for 0.
            outtemp = bt.doGet(11, 1500)
            loadint = outtemp
        Catch ex As Exception

        Finally
            comm = filterLoad(loadint, False)
        End Try

        ' dc is the value tested against tbCLL. In combined mode it is read separately from
        ' parameter 12; otherwise it is the same as comm.
        If fetchCombined Then
            dc = bt.doGetNum(12)
        Else
            dc = comm
        End If
        ' For input types 0, 1, 2 and 8 the readout becomes a warning in two cases: while zero
        ' lies strictly between -1 and 1, or while cal lies strictly between 0.99 and 1.01. For
        ' example, cal 1.005 shows "No Cal", while cal 1.01 shows the load.
        If cbInputType.SelectedIndex = 0 Or cbInputType.SelectedIndex = 1 Or cbInputType.SelectedIndex = 2 Or cbInputType.SelectedIndex = 8 Then
            If Math.Abs(zero) < 1 Then
                tlload.Text = "No Zero   "
                tlload.ForeColor = Color.Orange
            ElseIf (cal < 1.01 And cal > 0.99) Then
                tlload.Text = "No Cal   "
                tlload.ForeColor = Color.Orange
            Else
                tlload.Text = (comm).ToString + displayUnits
                tlload.ForeColor = Color.DarkGray
            End If
        Else
            tlload.Text = (comm).ToString + displayUnits
            tlload.ForeColor = Color.DarkGray
        End If
        Try
            ' Parameter 49 gives the zone index 0–5. If the read fails, lastInput is reused, so
            ' nothing is refreshed. Colours and the current* values change only when the index
            ' differs from lastInput. Setting lastInput to a value outside 0–5, as
            ' rbNC_CheckedChanged does with 33, forces a refresh on the next tick.
            loadint = bt.doGetNum(49)
        Catch
            loadint = lastInput
        Finally
            If loadint <> lastInput Then
                lastInput = loadint
                tbzone1.ForeColor = Color.Silver
                tbzone2.ForeColor = Color.Silver
                tbzone3.ForeColor = Color.Silver
                tbZone4.ForeColor = Color.Silver
                tbzone5.ForeColor = Color.Silver
                tbzone6.ForeColor = Color.Silver
                tbzone1.BackColor = Color.White
                tbzone2.BackColor = Color.White
                tbzone3.BackColor = Color.White
                tbZone4.BackColor = Color.White
                tbzone5.BackColor = Color.White
                tbzone6.BackColor = Color.White
                tbzone1c.ForeColor = Color.Silver
                tbzone2c.ForeColor = Color.Silver
                tbzone3c.ForeColor = Color.Silver
                tbzone4c.ForeColor = Color.Silver
                tbzone5c.ForeColor = Color.Silver
                tbzone6c.ForeColor = Color.Silver
                ' If the index is outside 0–5, outtemp stays "999999", so maxcap becomes 999999
                ' and no zone can be flagged. Case Else also zeroes fetchcounter, which restarts
                ' the count toward the next slow refresh.
                outtemp = "999999"
                Select Case (loadint)
                    Case 0
                        tbzone1.ForeColor = Color.DodgerBlue
                        tbzone1c.ForeColor = Color.DodgerBlue
                        outtemp = tbzone1.Text
                        currentLLimit = tbzone1.Text
                        currentRLimit = tbzone1c.Text
                        currentH1 = cbzone1h1.Checked
                        currentH2 = cbzone1h2.Checked
                        currentZone = 1
                    Case 1
                        tbzone2.ForeColor = Color.DodgerBlue
                        tbzone2c.ForeColor = Color.DodgerBlue
                        outtemp = tbzone2.Text
                        currentLLimit = tbzone2.Text
                        currentRLimit = tbzone2c.Text
                        currentH1 = cbzone2h1.Checked
                        currentH2 = cbzone2h2.Checked
                        currentZone = 2
                    Case 2
                        tbzone3.ForeColor = Color.DodgerBlue
                        tbzone3c.ForeColor = Color.DodgerBlue
                        outtemp = tbzone3.Text
                        currentLLimit = tbzone3.Text
                        currentRLimit = tbzone3c.Text
                        currentH1 = cbzone3h1.Checked
                        currentH2 = cbzone3h2.Checked
                        currentZone = 3
                    Case 3
                        tbZone4.ForeColor = Color.DodgerBlue
                        tbzone4c.ForeColor = Color.DodgerBlue
                        outtemp = tbZone4.Text
                        currentLLimit = tbZone4.Text
                        currentRLimit = tbzone4c.Text
                        currentH1 = cbzone4h1.Checked
                        currentH2 = cbzone4h2.Checked
                        currentZone = 4
                    Case 4
                        tbzone5.ForeColor = Color.DodgerBlue
                        tbzone5c.ForeColor = Color.DodgerBlue
                        outtemp = tbzone5.Text
                        currentLLimit = tbzone5.Text
                        currentRLimit = tbzone5c.Text
                        currentH1 = cbzone5h1.Checked
                        currentH2 = cbzone5h2.Checked
                        currentZone = 5
                    Case 5
                        tbzone6.ForeColor = Color.DodgerBlue
                        tbzone6c.ForeColor = Color.DodgerBlue
                        outtemp = tbzone6.Text
                        currentLLimit = tbzone6.Text
                        currentRLimit = tbzone6c.Text
                        currentH1 = cbzone6h1.Checked
                        currentZone = 6
                        currentH2 = cbzone6h2.Checked
                    Case Else
                        fetchcounter = 0
                End Select
                updateExplain()
                ' If the zone's text cannot be converted to Integer, the exception is swallowed
                ' and maxcap keeps the previous zone's limit.
                Try
                    maxcap = outtemp
                Catch ex As Exception
                End Try
            End If
            ' This test runs on every tick, not only when the zone changes. When comm exceeds
            ' maxcap, only the active zone's box turns red; otherwise all six go back to white.
            ' Example: zone 2 limit 5000 and comm 5200 turns tbzone2 red.
            If comm > maxcap Then
                Select Case lastInput
                    Case 0
                        tbzone1.BackColor = Color.Red
                    Case 1
                        tbzone2.BackColor = Color.Red
                    Case 2
                        tbzone3.BackColor = Color.Red
                    Case 3
                        tbZone4.BackColor = Color.Red
                    Case 4
                        tbzone5.BackColor = Color.Red
                    Case 5
                        tbzone6.BackColor = Color.Red
                End Select
            Else
                tbzone1.BackColor = Color.White
                tbzone2.BackColor = Color.White
                tbzone3.BackColor = Color.White
                tbZone4.BackColor = Color.White
                tbzone5.BackColor = Color.White
                tbzone6.BackColor = Color.White
            End If
        End Try

        ' Val reads the leading number and gives 0 for text that is not numeric. An empty tbCLL
        ' therefore flags any positive dc. While cload is hidden, tbCLL keeps whatever colour it
        ' last had.
        If cload.Visible Then
            cload.Text = (dc).ToString + displayUnits
            tbCLL.BackColor = Color.White
            Try
                If dc > Val(tbCLL.Text) Then
                    tbCLL.BackColor = Color.Red
                Else
                    tbCLL.BackColor = Color.White
                End If
            Catch ex As Exception

            End Try
        End If

        ' The two pictures swap according to whether tbCLL is red, and rbNC inverts the mapping.
        ' With rbNC checked, over the limit shows pbOpen; with it unchecked, over the limit shows
        ' pbClosed.
        If tbCLL.BackColor = Color.Red Then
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
        ' Each status box is updated only when its reply is numeric. An exception from the first
        ' read also skips the second.
        Try
            outtemp = bt.doGet(72, 1500)
            If myIsNumeric(outtemp) Then updateHNStatus(tbHoistNet1Status, outtemp)
            outtemp = bt.doGet(73, 1500)
            If myIsNumeric(outtemp) Then updateHNStatus(tbHoistNet2Status, outtemp)
        Catch

        End Try
        ' The slow block runs when fetchcounter passes 5, which is every sixth tick after a reset.
        fetchcounter += 1
        If fetchcounter > 5 Then
            fetchcounter = 0
            Try
                zero = bt.doGetNum("15")
                cal = bt.doGetNum("14")
            Catch

            End Try
            ' Combined mode turns on when parameter 75 reads "1" or cbSum is checked. The result
            ' decides where dc comes from on later ticks.
            If bt.doGet(75, 1500) = "1" Or cbSum.Checked Then
                fetchCombined = True
            Else
                fetchCombined = False
            End If
            outtemp = bt.doGet(24, 1500)
            outarray = outtemp.Split(",")
            ' A reply without exactly four comma-separated fields is ignored. The email box is not
            ' overwritten while it has focus or while edits wait to be sent, so typing in it is not replaced.
            If outarray.Count = 4 Then
                tbOlCount.Text = outarray(0)
                tbOlSize.Text = outarray(1)
                tbOLLast.Text = outarray(2)
                If Not tbEmail.Focused And updatelist.Count = 0 Then
                    tbEmail.Text = outarray(3)
                End If
            End If

            Try
                ' cload is shown whenever comm and dc differ by more than 200, except for input
                ' type 7. It is hidden only after more than three consecutive slow passes within
                ' 200, and sumOff counts those passes. Example: a gap of 250 shows it and resets
                ' sumOff; four later slow passes with a gap of 50 take sumOff to 4 and hide it,
                ' about 24 ticks later.
                If Math.Abs(comm - dc) > 200 Then
                    If cbInputType.SelectedIndex <> 7 Then
                        cload.Visible = True
                    End If
                    sumOff = 0
                Else
                    sumOff += 1
                    If sumOff > 3 Then
                        cload.Visible = False
                    End If
                End If
            Catch

            End Try

        End If
        ' updateTO drops by one each tick. Handlers that set it to 1 make the next tick send the
        ' pending entries. Each entry goes out via bt.doSet as key and value, is removed first,
        ' and then parameter 102 is set to 1.
        If updateTO > 0 Then
            updateTO -= 1
            If updateTO = 0 And updatelist.Count > 0 Then
                Do While updatelist.Count > 0
                    ' DoEvents lets other UI events run between writes. The count is checked again
                    ' after it because a handler run there may have changed updatelist.
                    Application.DoEvents()
                    If updatelist.Count = 0 Then Exit Do
                    outstring = updatelist.Keys(0).ToString
                    outtemp = updatelist.Item(0).ToString
                    updatelist.Remove(outstring)
                    bt.doSet(outstring, outtemp)
                Loop
                updatelist.Clear()
                bt.doSet(102, 1)
                Wait(1000)
            End If
        End If
        ' Turning the timer off and on restarts its interval, so the next tick comes a full
        ' interval after this pass ends, however long the pass took.
        If updateTimer.Enabled Then
            updateTimer.Enabled = False
            updateTimer.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Forces a last flush before KillTheApp. Setting updateTO to 1 and calling the tick directly
    ''' makes the countdown reach zero and send any pending entries. The timer is disabled first, so
    ''' the tick's own restart step leaves it off and no timed tick starts during the flush.
    ''' </summary>
    Private Sub MaxoutDX_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        Me.TopLevelControl.Cursor = Cursors.WaitCursor
        updateTimer.Enabled = False
        If updateTO > 0 Then
            updateTO = 1
            updateTimer_Tick(Me, Nothing)
        End If
        updateTimer.Enabled = False
        KillTheApp()
        Me.TopLevelControl.Cursor = Cursors.Default
    End Sub

    Private Sub MaxoutDX_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Chr(4) is Ctrl+D. It stops polling and shows term; this handler does not restart
        ' polling.
        If e.KeyChar = Chr(4) Then
            updateTimer.Enabled = False
            term.Show()
        End If
    End Sub


    Private Sub tb_Equipment_ID_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tb_Equipment_ID.TextChanged
        add2ul(1, tb_Equipment_ID.Text)
    End Sub

    ''' <summary>
    ''' Nothing is queued while the timer is disabled, so changes made while polling is stopped are
    ''' not sent. The list position does not equal the value sent: 3 sends 7, 4 sends 8, 5 sends 4,
    ''' 6 sends 10, 7 sends 6 and 8 sends 5. Selection 7 also disables summation, calibrate and
    ''' zero.
    ''' </summary>
    Private Sub cbInputType_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbInputType.SelectedIndexChanged
        If updateTimer.Enabled Then
            If cbInputType.SelectedIndex = 0 Then add2ul(10, 1)
            If cbInputType.SelectedIndex = 1 Then add2ul(10, 2)
            If cbInputType.SelectedIndex = 2 Then add2ul(10, 3)
            ' pBaud is shown only for selection 3.
            If cbInputType.SelectedIndex = 3 Then add2ul(10, 7)
            If cbInputType.SelectedIndex = 4 Then add2ul(10, 8)
            If cbInputType.SelectedIndex = 5 Then add2ul(10, 4)
            If cbInputType.SelectedIndex = 6 Then add2ul(10, 10)
            If cbInputType.SelectedIndex = 7 Then add2ul(10, 6)
            If cbInputType.SelectedIndex = 8 Then add2ul(10, 5)
            gbHoistNet.Enabled = (cbInputType.SelectedIndex = 7 Or cbSum.Checked)
            cbSum.Enabled = (cbInputType.SelectedIndex <> 7)
            b_Cal.Enabled = (cbInputType.SelectedIndex <> 7)
            b_zero.Enabled = (cbInputType.SelectedIndex <> 7)
            If cbInputType.SelectedIndex = 7 Then pchan2.Enabled = True

            pBaud.Visible = (cbInputType.SelectedIndex = 3)

            ' Derives zero and cal from voltages instead of a test weight. Both voltages are
            ' multiplied by the fixed factor 1532661.125. The no-load result goes to parameter 15,
            ' and the span divided by capacity goes to parameter 14. Example: capacity 10000, zero
            ' 2.00 and max 8.00 give maxInt 3065322 and factor (12261289 − 3065322) / 10000 =
            ' 919.5967.
            If cbInputType.SelectedIndex = 2 Then
                If MsgBox("You have selected a 0-10V input, is this unit connected to a ControlPro or NovaMaster?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    Dim zeroValue As Double
                    Dim maxDouble As Double
                    Dim strin As String = ""
                    Dim capacity As Double
                    Dim maxInt As Integer
                    Dim factor As Double
                    Try
                        strin = InputBox("What is the capacity of the hoist in " + displayUnits + "?", "Enter SWL", "10000")
                        capacity = CDbl(strin)
                    Catch
                        MsgBox("The your entry '" + strin + "' was not a number", MsgBoxStyle.Exclamation)
                        Exit Sub
                    End Try
                    Try
                        strin = InputBox("What is the DC voltage between terminals 34 and 35 with no load on the hook?", "Enter Zero", "2.00")
                        zeroValue = CDbl(strin)
                    Catch
                        MsgBox("The your entry '" + strin + "' was not a number", MsgBoxStyle.Exclamation)
                        Exit Sub
                    End Try
                    Try
                        strin = InputBox("What is the DC voltage between terminals 34 and 35 with " + capacity.ToString("0") + displayUnits + " on the hook?", "Enter Max", "8.00")
                        maxDouble = CDbl(strin)
                    Catch
                        MsgBox("The your entry '" + strin + "' was not a number", MsgBoxStyle.Exclamation)
                        Exit Sub
                    End Try
                    ' Only a no-load voltage above the full-load voltage is rejected.
                    If zeroValue > maxDouble Then
                        MsgBox("The no load voltage " + zeroValue.ToString("0.00") + "V is greater than the full load voltage " + maxDouble.ToString("0.00") + "V", MsgBoxStyle.Exclamation)
                        Exit Sub
                    End If
                    maxInt = CInt(1532661.125 * zeroValue)
                    factor = ((1532661.125 * maxDouble) - maxInt) / capacity
                    Wait(100)
                    bt.doSet(15, maxInt)
                    Wait(100)
                    bt.doSet(14, factor.ToString("0.0000"))
                    MsgBox("ControlPro/NovaMaster setup complete", MsgBoxStyle.Information)
                End If
            End If
        End If
    End Sub


#End Region

#Region "Zero"

    ''' <summary>
    ''' Shift+click opens manual entry, pre-filled with parameter 15. A numeric value is passed to
    ''' add2ul, and updateTO = 1 makes the next tick send it. A normal click writes the average20
    ''' result directly, rejecting averages below -100000. filterLoad is called with True after each
    ''' change, whereas the tick passes False.
    ''' </summary>
    Private Sub b_zero_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles b_zero.Click
        Dim av As Long
        updateTimer.Enabled = False
        If My.Computer.Keyboard.ShiftKeyDown Then
            ManualZero.tbMan_Zero.Text = bt.doGet("15", 1500)
            If ManualZero.ShowDialog() = DialogResult.OK Then
                If myIsNumeric(ManualZero.tbMan_Zero.Text) Then
                    add2ul("15", ManualZero.tbMan_Zero.Text)
                    updateTO = 1
                    updateTimer.Enabled = True
                    Try
                        zero = ManualZero.tbMan_Zero.Text
                    Catch ex As Exception
                    End Try
                End If
            End If
            filterLoad(bt.doGetNum(11), True)
            updateTimer.Enabled = True
            Exit Sub
        End If
        Cursor = Cursors.WaitCursor
        Try
            av = average20()
            If av < -100000 Then
                MsgBox("The Melratec is indicating a large negative load. Please check the load sensor connection and re zero.", MsgBoxStyle.Exclamation, "There was a problem")
                Cursor = Cursors.Default
                updateTimer.Enabled = True
                Exit Sub
            End If
            Wait(100)
            ' Parameter 102 is set after the new zero, as the tick does after sending queued
            ' entries.
            bt.doSet(15, av)
            bt.doSet(102, 1)
            Wait(1000)
        Catch ex As Exception
            Cursor = Cursors.Default
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Zeroing error")
            updateTimer.Enabled = True
            Exit Sub
        End Try
        filterLoad(bt.doGetNum(11), True)
        Cursor = Cursors.Default
        updateTimer.Enabled = True
    End Sub

#End Region

#Region "Calibrate"
    ''' <summary>
    ''' Shift+click mirrors manual zero for parameter 14. Otherwise, after confirmation, cal is
    ''' (average20 − parameter 15) / load on the hook, written with three decimals. Example: average
    ''' 850000, zero 50000 and 1000 on the hook give 800.000.
    ''' </summary>
    Private Sub b_Cal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles b_Cal.Click
        Dim ws As String
        Dim il As Integer
        Dim av As Double
        Dim wz As Long
        updateTimer.Enabled = False
        If My.Computer.Keyboard.ShiftKeyDown Then
            Manual_Cal.tbMan_Cal.Text = bt.doGet(14, 1500)
            If Manual_Cal.ShowDialog() = DialogResult.OK Then
                If myIsNumeric(Manual_Cal.tbMan_Cal.Text) Then
                    add2ul("14", Manual_Cal.tbMan_Cal.Text)
                    updateTO = 1
                    updateTimer.Enabled = True
                    Try
                        cal = Manual_Cal.tbMan_Cal.Text
                    Catch ex As Exception

                    End Try
                End If
            End If
            filterLoad(bt.doGetNum(11), True)
            updateTimer.Enabled = True
            Exit Sub
        End If
        If MsgBox("You may be about to do something stupid!" & vbCrLf & _
            "Recalibrating the unit should only be done if you have a test weight." & vbCrLf & _
            " Are you sure you want to proceed?", MsgBoxStyle.Exclamation + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            Wait(100)
            wz = bt.doGetNum(15)
            ' A stored zero of exactly 0 blocks calibration because the formula subtracts it.
            If (wz = 0) Then
                MsgBox("You must use zero before you can calibrate!", MsgBoxStyle.Exclamation, "Calibration error")
                updateTimer.Enabled = True
                Exit Sub
            End If
            ws = InputBox("How many " + displayUnits + " are on the hook?", "Calibrate")
            If Not IsNumeric(ws) Then
                MsgBox("Calibration cancelled", MsgBoxStyle.Exclamation)
                updateTimer.Enabled = True
                Exit Sub
            End If
            ' IsNumeric accepts decimals, but CInt rounds, so "999.6" becomes 1000. An entry that
            ' rounds to 0, such as "0.4", cancels calibration and so avoids dividing by zero.
            il = CInt(ws)
            If il = 0 Then MsgBox("Calibration cancelled", MsgBoxStyle.Exclamation) : updateTimer.Enabled = True : Exit Sub
            Cursor = Cursors.WaitCursor
            Wait(100)
            Try
                av = average20() - wz
                av = av / CDbl(il)
                Wait(100)
                bt.doSet(14, av.ToString("0.000"))
                bt.doSet(102, 1)
                Wait(1000)
            Catch ex As Exception
                Cursor = Cursors.Default
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Calibration error")
                updateTimer.Enabled = True
                Exit Sub
            End Try
            filterLoad(bt.doGetNum(11), True)
            Cursor = Cursors.Default
            updateTimer.Enabled = True
        Else
            updateTimer.Enabled = True
        End If
    End Sub


#End Region

#Region "Load sum checkboxes"
    ''' <summary>
    ''' Enables or disables every per-zone summation control to match cbSum.
    ''' </summary>
    Private Sub loadSumEnables()
        tbzone1c.Enabled = cbSum.Checked
        tbzone2c.Enabled = cbSum.Checked
        tbzone3c.Enabled = cbSum.Checked
        tbzone4c.Enabled = cbSum.Checked
        tbzone5c.Enabled = cbSum.Checked
        tbzone6c.Enabled = cbSum.Checked
        tbzone1l.Enabled = cbSum.Checked
        tbzone2l.Enabled = cbSum.Checked
        tbzone3l.Enabled = cbSum.Checked
        tbzone4l.Enabled = cbSum.Checked
        tbzone5l.Enabled = cbSum.Checked
        tbzone6l.Enabled = cbSum.Checked
        cbzone1h1.Enabled = cbSum.Checked
        cbzone1h2.Enabled = cbSum.Checked
        cbzone2h1.Enabled = cbSum.Checked
        cbzone2h2.Enabled = cbSum.Checked
        cbzone3h1.Enabled = cbSum.Checked
        cbzone3h2.Enabled = cbSum.Checked
        cbzone4h1.Enabled = cbSum.Checked
        cbzone4h2.Enabled = cbSum.Checked
        cbzone5h1.Enabled = cbSum.Checked
        cbzone5h2.Enabled = cbSum.Checked
        cbzone6h1.Enabled = cbSum.Checked
        cbzone6h2.Enabled = cbSum.Checked
        hnl1.Enabled = cbSum.Checked
        hnl2.Enabled = cbSum.Checked
        hnl3.Enabled = cbSum.Checked
    End Sub

    ''' <summary>
    ''' gbHoistNet follows the checkbox before the firmware check. When the firmware is too old,
    ''' nothing is queued and loadSumEnables is skipped, so the zone controls keep their previous
    ''' state.
    ''' </summary>
    Private Sub cbSum_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbSum.CheckedChanged
        gbHoistNet.Enabled = (cbInputType.SelectedIndex = 7 Or cbSum.Checked)
        If fwVersion < 20.8 Then
            MsgBox("Please apply the latest firmware update before using load summation.", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        If cbSum.Checked Then
            add2ul(74, "1")
        Else
            add2ul(74, "0")
        End If
        loadSumEnables()
    End Sub
#End Region

#Region "Baud rate change"
    ''' <summary>
    ''' The queued value is the list position, not a baud figure.
    ''' </summary>
    Private Sub cbBaud_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbBaud.SelectedIndexChanged
        add2ul(80, cbBaud.SelectedIndex)
    End Sub

    ''' <summary>
    ''' Polling stops while the modal dxBind dialog runs and for one second after it closes, then
    ''' resumes. bPickNet2 does the same for the second net with 71.
    ''' </summary>
    Private Sub bPickNet1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bPickNet1.Click
        Dim temp As New dxBind(tbHoistNet1, 70)
        updateTimer.Enabled = False
        temp.ShowDialog()
        temp.Dispose()
        Wait(1000)
        updateTimer.Enabled = True
    End Sub
    Private Sub bPickNet2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bPickNet2.Click
        Dim temp As New dxBind(tbHoistNet2, 71)
        updateTimer.Enabled = False
        temp.ShowDialog()
        temp.Dispose()
        Wait(1000)
        updateTimer.Enabled = True
    End Sub
#End Region

#Region "NO/NC change"
    ''' <summary>
    ''' Checked sends 0 and unchecked sends 1. Setting lastInput to 33, outside the zone indexes
    ''' 0–5, makes the next tick recolour the zones and reload the current limits.
    ''' </summary>
    Private Sub rbNC_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbNC.CheckedChanged
        If rbNC.Checked Then
            add2ul(18, 0)
        Else
            add2ul(18, 1)
        End If
        lastInput = 33
    End Sub
#End Region

#Region "cload limit text"
    ''' <summary>
    ''' Only numeric text is queued, so partial or invalid edits are not sent. The tick still
    ''' compares against Val of whatever text is shown.
    ''' </summary>
    Private Sub tbCLL_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbCLL.TextChanged
        If IsNumeric(tbCLL.Text) Then
            add2ul(46, tbCLL.Text)
        End If
    End Sub
#End Region


End Class
