''' <summary>
''' A form that reads a device's settings through numbered parameters, shows live limit-switch and
''' load status, and queues user edits to be written back. Populate fills the controls and starts
''' updateTimer. Each tick polls the limit bits and load, refreshes counters and zero/cal every
''' sixth tick, and sends queued edits once the updateTO countdown reaches zero. Change handlers
''' feed add2ul, which restarts that countdown, so a burst of edits goes out together after a pause.
''' Zero, calibrate, lock, upload and shock-plot actions stop the timer while they talk to bt and
''' turn it back on afterwards.
''' </summary>
Public Class MelratecSL
    ''' <summary>
    ''' Countdown in ticks. add2ul sets it to 4 and each tick decrements it; the queue is sent on
    ''' the tick where it reaches 0.
    ''' </summary>
    Dim updateTO As Integer
    Dim updateTimerEnabled As Boolean
    ''' <summary>
    ''' Pending parameter writes, keyed by parameter number as text. A later edit to the same key
    ''' replaces the earlier value.
    ''' </summary>
    Dim updatelist As New Collections.Specialized.NameValueCollection
    Dim tt2 As New ToolTip
    Dim sumOff As Integer = 0
    ''' <summary>
    ''' Cached from parameter 15, and from 14 or 142 for cal. The tick uses them to choose between
    ''' "No Zero", "No Cal" and the load reading.
    ''' </summary>
    Dim zero As Integer
    Dim cal, fwVersion As Double
    Dim fetchCombined As Boolean
    ''' <summary>
    ''' Counts ticks for the slow poll. It starts at 10, so the first tick already exceeds 5 and
    ''' fills the counters at once.
    ''' </summary>
    Dim osamp As Integer = 10

    Private Sub MelratecSL_Load(sender As Object, e As EventArgs) Handles Me.Load

    End Sub
    ''' <summary>
    ''' Compares the device clock with the PC clock and offers to set it when they differ by more
    ''' than 10 minutes either way. For example, device 09:00 and PC 09:15 gives diff 15 and a
    ''' prompt. MsgBox style 4 is Yes/No, and a result of 6 means Yes.
    ''' </summary>
    Public Sub checkClock()
        ' check that the clock hasn't been reset
        Dim ltime As String = bt.GetP("y", 1500)
        Dim lt As DateTime = utility_functions.myParseDate(ltime)
        Dim diff As Integer = (Now - lt).TotalMinutes
        If (Math.Abs(diff) > 10) Then
            If MsgBox("The Date/Time on this device is " + vbNewLine + ltime + vbNewLine + "Would you like to set it to " + vbNewLine + utility_functions.myGetDate(), 4, "Date/Time Warning") = 6 Then
                ' The clock is written only after "<unlock>" has been sent, a 200 ms wait and a
                ' flush, in that order.
                bt.SetP("<unlock>", "")
                utility_functions.Wait(200)
                bt.Flush()
                bt.SetP("Y", utility_functions.myGetDate())
            End If
        End If
    End Sub
    Public Sub Populate()
        globals.AppActiveForm = "MelratecSL"
        utility_functions.Wait(100)
        sumOff = 0 ' always flush zero offset if we re-populate
        ' Polling stops so ticks cannot interleave with the reads below.
        updateTimer.Enabled = False

        tb_Equipment_ID.Text = bt.doGet(1, 1500)
        tb_FW.Text = bt.doGet(2, 1500)
        Try
            ' A non-numeric firmware reply leaves fwVersion at 0, which later blocks the upload
            ' (it needs 22.6 or more).
            fwVersion = CDbl(tb_FW.Text)
        Catch ex As Exception
            fwVersion = 0
        End Try

        tbLimit.Text = bt.doGet(16, 1500)
        ' Setting these radio buttons fires their CheckedChanged handlers, which queue writes; the
        ' updatelist.Clear below drops those echoes of values just read.
        If bt.doGet(18, 1500) = "0" Then rbNC.Checked = True Else rbNO.Checked = True

        ' Writes the PC date straight to parameter 50 instead of queuing it.
        bt.doSet(50, utility_functions.myGetDate())

        Dim t As String = bt.doGet(70, 1500)
        cbReeve.Checked = bt.doGet(34, 1500) = "1"
        If bt.doGet(23, 1500) = "1" Then rbDC.Checked = True Else rbAC.Checked = True

        zero = bt.doGetNum("15")
        cal = bt.doGetNum("14")
        Dim ll As Integer = utility_functions.filterLoad(bt.doGetNum(11), True)


        Try
            ' The lock box is only loaded when parameter 32 is 1. A non-numeric reply ends in the
            ' Catch and leaves it unchecked. With the timer off, cbLocked_CheckedChanged returns
            ' at once, so loading it sends nothing.
            If CDbl(bt.doGet(32, 1500)) = 1 Then
                cbLocked.Checked = CDbl(bt.doGet(33, 1500)) = 1
            End If
        Catch
            cbLocked.Checked = False
        End Try

        updatelist.Clear()
        config2File()
        updateTimer.Enabled = True
    End Sub
    ''' <summary>
    ''' Writes a text snapshot of the current settings to
    ''' Documents\FSU_Configs\MelratecDX-&lt;ID&gt;.txt, creating the folder if needed and
    ''' overwriting any earlier file. If the file cannot be opened it returns silently.
    ''' </summary>
    Private Sub config2File()
        Dim homeFolder As String = System.Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)
        If Not (System.IO.Directory.Exists(homeFolder + "\FSU_Configs")) Then System.IO.Directory.CreateDirectory(homeFolder + "\FSU_Configs")
        Dim sw As System.IO.StreamWriter
        Try
            sw = New System.IO.StreamWriter(homeFolder + "\FSU_Configs\MelratecDX-" + tb_Equipment_ID.Text + ".txt")
        Catch
            Return
        End Try
        sw.WriteLine("ID:" + tb_Equipment_ID.Text)
        sw.WriteLine("FW:" + tb_FW.Text)
        sw.WriteLine("cal:" + cal.ToString)
        sw.WriteLine("zero:" + zero.ToString)
        If rbNC.Checked Then sw.WriteLine("Limit contacts normally closed") Else sw.WriteLine("Limit contacts normally open")
        ' Parameter 32 is asked of the device again here rather than taken from the form.
        If bt.doGet(32, 1500) = "1" Then
            sw.WriteLine("Overload lockout enabled")
            If cbLocked.Checked Then sw.WriteLine("Crane Locked") Else sw.WriteLine("Crane unlocked")
        End If
        sw.Close()
    End Sub
    Private Sub pbCheckit_Click(sender As Object, e As EventArgs)

    End Sub
    ''' <summary>
    ''' Removes the key before adding it, because NameValueCollection.Add on an existing key would
    ''' append a second value. For example, add2ul(16,"500") then add2ul(16,"600") leaves only
    ''' "600". Each call restarts the four-tick countdown. Callers pass numbers, which become the
    ''' string key.
    ''' </summary>
    Public Sub add2ul(cmd As String, valu As String)
        updateTO = 4
        If updatelist.Get(cmd) IsNot Nothing Then updatelist.Remove(cmd)
        updatelist.Add(cmd, valu)
    End Sub
    ''' <summary>
    ''' Maps state 0 to disconnected, 1–2 to connecting and 3–5 to online; any other value leaves
    ''' the text unchanged.
    ''' </summary>
    Private Sub updateHNStatus(ByRef statTB As TextBox, state As Integer)
        Select Case state
            Case 0 : statTB.Text = "disconnected"
            Case 1, 2 : statTB.Text = "connecting"
            Case 3, 4, 5 : statTB.Text = "online"
        End Select
    End Sub
    Private Sub updateTimer_Tick(sender As Object, e As EventArgs) Handles updateTimer.Tick
        ' Bitmask of limit inputs: 1 up, 2 down, 8 east, 16 west, 32 north, 64 south. For example,
        ' lp = 9 lights Up and East. A nonzero And result counts as True.
        Dim lp As Integer = bt.doGetNum(20)
        If lp And 1 Then lUp.ForeColor = Color.DodgerBlue Else lUp.ForeColor = Color.Silver
        If lp And 2 Then lDown.ForeColor = Color.DodgerBlue Else lDown.ForeColor = Color.Silver
        If lp And 8 Then lEast.ForeColor = Color.DodgerBlue Else lEast.ForeColor = Color.Silver
        If lp And 16 Then lWest.ForeColor = Color.DodgerBlue Else lWest.ForeColor = Color.Silver
        If lp And 32 Then lNorth.ForeColor = Color.DodgerBlue Else lNorth.ForeColor = Color.Silver
        If lp And 64 Then lSouth.ForeColor = Color.DodgerBlue Else lSouth.ForeColor = Color.Silver
        ' Refreshed every tick. When it flips, cbReeve_CheckedChanged reloads tbLimit and empties
        ' the edit queue.
        cbReeve.Checked = bt.doGet(34, 1500) = "1"

        Dim l As String
        Dim ll As Integer = utility_functions.filterLoad(bt.doGetNum(11), False)
        ' A zero smaller than 1 in magnitude counts as not zeroed. A cal strictly between 0.9 and
        ' 1.1 counts as not calibrated, so cal = 1.0 shows "No Cal".
        If Math.Abs(zero) < 1 Then
            tlload.Text = "No Zero   "
            tlload.ForeColor = Color.Orange
        ElseIf (cal < 1.1 And cal > 0.9) Then
            tlload.Text = "No Cal   "
            tlload.ForeColor = Color.Orange
        Else
            tlload.Text = ll.ToString() + "kg"
            tlload.ForeColor = Color.DarkGray
        End If

        Try
            ' Overload or lock shows the tripped contact: open for normally-closed wiring, closed
            ' for normally-open. Val of an empty limit is 0, so any positive load then trips.
            If ll > Val(tbLimit.Text) Or cbLocked.Checked Then
                tbLimit.BackColor = Color.Red
                If rbNC.Checked Then
                    pbOpen.Visible = True : pbClosed.Visible = False
                Else
                    pbOpen.Visible = False : pbClosed.Visible = True
                End If
            Else
                tbLimit.BackColor = Color.White
                If rbNC.Checked Then
                    pbOpen.Visible = False : pbClosed.Visible = True
                Else
                    pbOpen.Visible = True : pbClosed.Visible = False
                End If
            End If
        Catch ex As Exception
        End Try
        ' osamp cycles 1..6 after each reset, so this slow poll runs on every sixth tick.
        osamp += 1
        If osamp > 5 Then
            osamp = 0
            tbMoves.Text = bt.doGet(60, 1500)
            tbShocks.Text = bt.doGet(31, 1500)
            tbTime.Text = bt.doGet(50, 1500)
            Try
                zero = bt.doGetNum("15")
                ' Uses the same parameter that b_Cal_Click writes for the current reeve mode: 142
                ' when checked, else 14.
                If cbReeve.Checked Then
                    cal = bt.doGetNum("142")
                Else
                    cal = bt.doGetNum("14")
                End If
            Catch

            End Try

        End If
        ' update anything that needs configuring

        If updateTO > 0 Then
            updateTO -= 1
            ' The snapshot file is written first, then entries are popped and sent one at a time.
            ' DoEvents lets UI handlers run, and those can add to or clear the queue, so the count
            ' is checked again after it.
            If updateTO = 0 And updatelist.Count > 0 Then
                config2File()
                Dim s, a, v As String
                Do While updatelist.Count > 0
                    Application.DoEvents()
                    If updatelist.Count = 0 Then Exit Do
                    s = updatelist.Keys(0).ToString
                    v = updatelist.Item(0).ToString
                    updatelist.Remove(s)
                    bt.doSet(CInt(s), v)
                Loop
                ' After the queued writes, parameter 102 is set to 1 and followed by a one-second
                ' wait, the same step the zero and cal handlers take after writing.
                bt.doSet(102, 1)
                utility_functions.Wait(1000)
            End If
        End If
        ' Turning the timer off and on restarts its interval, so the next tick comes a full
        ' interval after this slow handler finishes.
        If updateTimer.Enabled Then
            updateTimer.Enabled = False
            updateTimer.Enabled = True
        End If
    End Sub
    ''' <summary>
    ''' Sends any pending edits before the app is killed: with updateTO forced to 1, the direct tick
    ''' call counts it down to 0 and flushes the queue. The timer is already off, so that tick
    ''' leaves it off.
    ''' </summary>
    Private Sub MelratecDX_Disposed(sender As Object, e As System.EventArgs) Handles Me.Disposed
        TopLevelControl.Cursor = Cursors.WaitCursor
        updateTimer.Enabled = False
        If updateTO > 0 Then
            updateTO = 1
            updateTimer_Tick(Me, Nothing)
        End If
        updateTimer.Enabled = False
        utility_functions.KillTheApp()
        TopLevelControl.Cursor = Cursors.Default

    End Sub
    Private Sub tb_Equipment_ID_TextChanged(sender As Object, e As EventArgs) Handles tb_Equipment_ID.TextChanged
        ' Populate also sets this text, but the queued write is cleared there.
        add2ul(1, tb_Equipment_ID.Text)
    End Sub
    Private Sub MelratecDX_Enter(sender As Object, e As EventArgs) Handles Me.Enter


    End Sub
    Private Sub MelratecDX_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Me.KeyPress
        ' Ctrl+D (character 4) stops polling and shows term.
        If e.KeyChar = Chr(4) Then
            updateTimer.Enabled = False
            term.Show()
        End If
    End Sub
    ''' <summary>
    ''' Takes 20 readings of parameter 13, 100 ms apart, so it runs at least two seconds. Readings
    ''' of magnitude 10 or less are skipped. More than five skips in all, not just in a row, throw.
    ''' The sum divided by 20 is a Double that is rounded to Long on return; twenty readings of 5000
    ''' return 5000.
    ''' </summary>
    Private Function average20() As Long
        Dim i, n, ll As Integer
        Dim s As Long = 0
        i = 0
        Dim co As Integer = 0
        While (i < 20)
            utility_functions.Wait(100)
            ll = bt.doGetNum(13)
            If Math.Abs(ll) > 10 Then
                i += 1
                s += ll
            Else
                co += 1
                If co > 5 Then Throw New Exception("Error reading load")
            End If
        End While
        Return s / 20

    End Function
    Private Sub b_cal_over_Click(sender As Object, e As EventArgs)

    End Sub
    ''' <summary>
    ''' Reads bytes until a 254 arrives and returns how many were read, counting the 254. A read
    ''' failure returns the count so far.
    ''' </summary>
    Private Function resync() As Integer
        Dim t, n As Integer
        Dim b() As Byte
        Dim c As Byte
        ReDim b(13)
        n = 0
        Try
            Do
                c = bt.sport.ReadByte
                n += 1
            Loop Until (c = 254)
        Catch ex As Exception
            Return n
        End Try
        Return n
    End Function
    ''' <summary>
    ''' Counts seconds forward from 0001-01-01 00:00; for example 86400 gives 0001-01-02 00:00.
    ''' </summary>
    Private Function d2s(ds As Long) As DateTime
        ' converts seconds to date-time
        Dim t As New DateTime(1, 1, 1, 0, 0, 0)
        t = t.AddSeconds(ds)
        Return t
    End Function
    Private Sub tbTime_TextChanged(sender As Object, e As EventArgs)
        ' Queues the PC's current time, formatted with the invariant culture, as parameter 50.
        add2ul(50, Now.ToString("dd/MM/yy HH:mm", Globalization.CultureInfo.InvariantCulture))
    End Sub
    ''' <summary>
    ''' Writes the device's header lines and then its binary records into a CSV file. A non-numeric
    ''' move count, a timeout or a short read jumps to the Catch, which shows the message and closes
    ''' the file if it was opened.
    ''' </summary>
    Private Sub bupload_Click(sender As Object, e As EventArgs)
        Dim sw As System.IO.StreamWriter
        Dim pb As New CircleProgressBar
        If fwVersion < 22.6 Then
            MsgBox("This version of the FSU comes with an improved upload process." + vbNewLine + "You must update this MelratecDX to the latest firmware before uploading data.", 64)
            Return
        End If
        updateTimer.Enabled = False
        sfd.Filter = "Text Files (*.csv)|*.csv"
        sfd.FileName = tb_Equipment_ID.Text + ".csv"
        If sfd.ShowDialog() <> Windows.Forms.DialogResult.OK Then
            updateTimer.Enabled = True
            Return
        End If
        Try
            Dim mc As Long = CInt(tbMoves.Text)
            ' One progress step per pa+1 valid records gives about 100 steps. For example, mc =
            ' 5000 gives pa = 50, a step every 51 records.
            Dim pa As Long = mc / 100

            sw = New System.IO.StreamWriter(sfd.FileName)
            Dim h As String = bt.doGet(108, 1500)
            Dim co As Integer = 0
            Dim l As String = ""
            bt.sport.ReadTimeout = 1000
            ' Header lines are copied verbatim until the "-Data-" line. Each success resets co, so
            ' only more than five timeouts in a row abort.
            While l.Trim <> "-Data-"
                Try
                    l = bt.sport.ReadLine()
                    sw.WriteLine(l)
                    co = 0
                Catch ex As Exception
                    co += 1
                    If co > 5 Then Throw New Exception("Error reading download header.")
                End Try
            End While
            updateTimer.Enabled = False
            pb.Location = New Point(270, 50)
            pb.Width = 250
            pb.Height = 250
            pb.Num.Font = New Font("Arial", 80, FontStyle.Bold, GraphicsUnit.Pixel)
            pb.Unit.Font = New Font("Arial", 40, FontStyle.Bold, GraphicsUnit.Pixel)
            pb.Value = 0
            pbShade.Top = 0 : pbShade.Left = 0 : pbShade.Width = Me.Width : pbShade.Height = Me.Height
            pbShade.BringToFront()
            Controls.Add(pb)
            pb.BringToFront()
            Application.DoEvents()
            Dim rx As Byte
            Dim er As Long

            Dim record As Long
            Dim rc As Integer = 0
            Dim b(12), bx(12), p As Byte
            Dim rscnt, rs, stscnt, fa, underRuns, overRuns As Long
            Dim skip As Long = 0
            co = 0
            underRuns = 0
            overRuns = 0
            Wait(2000)

            ' Request frame: 191, 1, 0, length, the ASCII digits of the start record, CR, 254. For
            ' record 101: digits at bx(4..6), 13 at bx(7), bx(3) = 4, bx(8) = 254, and 9 bytes are
            ' sent. bx holds 13 bytes, so up to seven digits fit.
            bx(0) = 191
            bx(1) = 1 : bx(2) = 0
            For record = 1 To mc Step 100
                Dim sb() As Byte = System.Text.Encoding.ASCII.GetBytes(record.ToString)
                p = 4
                For Each c In sb
                    bx(p) = c : p += 1
                Next
                bx(p) = 13 : p += 1
                bx(3) = p - 4
                bx(p) = 254
                bt.sport.Write(bx, 0, p + 1)
                rx = 1
                ' Exactly 100 eleven-byte replies are read for each request, however many records
                ' remain. Each one may wait about ten Wait(1) polls for its bytes.
                Do

                    p = 0
                    While bt.sport.BytesToRead < 11
                        Wait(1)
                        p += 1
                        If p > 10 Then Throw New Exception("timeout")
                    End While
                    p = bt.sport.Read(b, 0, 11) : If p < 11 Then Throw New Exception("Short read")
                    ' Only frames ending in 254 are written. Bytes 0–3 are seconds, least
                    ' significant first: 16,0,0,0 gives 16 s. Bytes 4–5 and 6–7 are most
                    ' significant first: 1,2 gives 258. Byte 8 is written as is.
                    If b(10) = 254 Then
                        er = b(3)
                        er *= &H100
                        er += b(2)
                        er *= &H100
                        er += b(1)
                        er *= &H100
                        er += b(0)
                        sw.Write(d2s(er).ToString("dd/MM/yy HH:mm") + ",1,,")

                        rs = b(4)
                        rs *= &H100
                        rs += b(5)
                        sw.Write(rs.ToString + ",")
                        stscnt = b(6)
                        stscnt *= &H100
                        stscnt += b(7)
                        sw.WriteLine(stscnt.ToString + "," & b(8))

                        fa += 1
                        If fa > pa Then
                            fa = 0
                            pb.Value += 1
                        End If
                        rc += 1
                        co = 0


                    End If
                    rx += 1
                Loop Until rx > 100


            Next

            sw.Close()
            ' The summary box only appears when the progress value stayed below 95.
            If pb.Value < 95 Then
                MsgBox("Done, total records=" + rc.ToString + ", rscnt=" + rscnt.ToString + ", under runs:" + underRuns.ToString + ", overruns:" + overRuns.ToString + ", skipped:" + skip.ToString)
            End If

        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "Upload error")
            If sw IsNot Nothing Then sw.Close()
        End Try
        ' Runs after both success and error: polling resumes, the progress circle is removed and
        ' the shade is moved off the right edge.
        updateTimer.Enabled = True
        pbShade.Top = 0
        Controls.Remove(pb)
        pbShade.Left = Me.Width + 100
    End Sub
    ''' <summary>
    ''' Shift-click opens ManualZero showing the current parameter 15. A numeric entry is queued and
    ''' sent on the next tick (updateTO = 1), and the cached zero is updated.
    ''' </summary>
    Private Sub b_zero_Click(sender As Object, e As EventArgs) Handles b_zero.Click
        updateTimer.Enabled = False
        If My.Computer.Keyboard.ShiftKeyDown Then
            ManualZero.tbMan_Zero.Text = bt.doGet("15", 1500)
            If ManualZero.ShowDialog() = Windows.Forms.DialogResult.OK Then
                If utility_functions.myIsNumeric(ManualZero.tbMan_Zero.Text) Then
                    add2ul("15", ManualZero.tbMan_Zero.Text)
                    updateTO = 1 : updateTimer.Enabled = True
                    Try : zero = ManualZero.tbMan_Zero.Text
                    Catch ex As Exception

                    End Try
                End If
            End If
            utility_functions.filterLoad(bt.doGetNum(11), True)
            updateTimer.Enabled = True
            Return
        End If
        Cursor = Cursors.WaitCursor
        Dim s As Long
        Try
            s = 0
            s = average20()
            ' An average below -100000 is refused and nothing is written.
            If (s < -100000) Then
                MsgBox("The Melratec is indicating a large negative load. Please check the load sensor connection and re zero.", Microsoft.VisualBasic.MsgBoxStyle.Exclamation, "There was a problem")
                Cursor = Cursors.Default
                updateTimer.Enabled = True
                Return
            End If
            utility_functions.Wait(100) ' it takes a while for the control at the other end to update NewLL
            bt.doSet(15, CStr(s))
            bt.doSet(102, 1)
            utility_functions.Wait(1000)
        Catch ex As Exception
            Cursor = Cursors.Default
            MsgBox(ex.Message, Microsoft.VisualBasic.MsgBoxStyle.Exclamation, "Zeroing error")
            updateTimer.Enabled = True
            Return
        End Try

        utility_functions.filterLoad(bt.doGetNum(11), True)
        Cursor = Cursors.Default
        updateTimer.Enabled = True
    End Sub
    ''' <summary>
    ''' Shift-click edits parameter 14 by hand, sent on the next tick, even when reeve mode would
    ''' calibrate 142.
    ''' </summary>
    Private Sub b_Cal_Click(sender As Object, e As EventArgs) Handles b_Cal.Click
        updateTimer.Enabled = False
        Dim s As String
        Dim ll As Integer
        Dim c As Double

        If My.Computer.Keyboard.ShiftKeyDown Then
            Manual_Cal.tbMan_Cal.Text = bt.doGet(14, 1500)
            If Manual_Cal.ShowDialog() = Windows.Forms.DialogResult.OK Then
                If myIsNumeric(Manual_Cal.tbMan_Cal.Text) Then
                    add2ul("14", Manual_Cal.tbMan_Cal.Text)
                    updateTO = 1 : updateTimer.Enabled = True
                    Try : cal = CDbl(Manual_Cal.tbMan_Cal.Text)
                    Catch ex As Exception

                    End Try
                End If
            End If
            utility_functions.filterLoad(bt.doGetNum(11), True)
            updateTimer.Enabled = True
            Return
        End If

        ' Style 52 is Yes/No with an exclamation icon.
        If MsgBox("You may be about to do something stupid!" + vbNewLine + "Recalibrating the unit should only be done if you have a test weight." + vbNewLine + " Are you sure you want to proceed?", 52) <> MsgBoxResult.Yes Then updateTimer.Enabled = True : Return
        Wait(100)
        Dim zeroval As Long = bt.doGetNum(15)
        ' A zero of 0 means zeroing has not been done, and it would also skew the counts below.
        If (zeroval = 0) Then
            MsgBox("You must use zero before you can calibrate!", vbExclamation, "Calibration error")
            updateTimer.Enabled = True
            Return
        End If
        s = InputBox("How many Kg are on the hook?", "Calibrate")
        ' Cancelling the InputBox returns an empty string, which is not numeric.
        If Not IsNumeric(s) Then
            MsgBox("Calibration cancelled", vbExclamation)
            updateTimer.Enabled = True
            Return
        End If
        ' Converting to Integer rounds, so "12.5" becomes 12. A load of 0 is refused because it is
        ' the divisor.
        Try : ll = s
        Catch : MsgBox("Calibration cancelled unrecognised load", vbExclamation) : updateTimer.Enabled = True : Return
        End Try
        If ll = 0 Then MsgBox("Calibration cancelled unrecognised load", vbExclamation) : updateTimer.Enabled = True : Return
        Cursor = Cursors.WaitCursor
        Wait(100)
        Try
            ' Counts per kilogram above zero. For example, average 25000, zero 5000 and 1000 kg
            ' give 20.000, written with three decimals.
            c = (average20() - zeroval)
            c = c / ll
            Wait(100)
            If cbReeve.Checked Then
                bt.doSet(142, c.ToString("0.000"))
            Else
                bt.doSet(14, c.ToString("0.000"))
            End If

            bt.doSet(102, 1)
            utility_functions.Wait(1000)
        Catch ex As Exception
            Cursor = Cursors.Default
            MsgBox(ex.Message, Microsoft.VisualBasic.MsgBoxStyle.Exclamation, "Calibration error")
            updateTimer.Enabled = True
            Return
        End Try
        utility_functions.filterLoad(bt.doGetNum(11), True)
        Cursor = Cursors.Default
        updateTimer.Enabled = True
    End Sub

    Private Sub pbManual_Click(sender As Object, e As EventArgs) Handles pbManual.Click
        ' Opens the manual with the system's default handler for PDF files.
        System.Diagnostics.Process.Start(Application.StartupPath + "\doc\" + "melratecdx.pdf")
    End Sub

    Private Sub tbLimit_KeyPress(sender As Object, e As KeyPressEventArgs) Handles tbLimit.KeyPress
        ' Only digits and backspace are accepted when typing; pasted text is not filtered here.
        If Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57 Then e.Handled = True
        If Asc(e.KeyChar) = 8 Then e.Handled = False
    End Sub

    Private Sub tbLimit_TextChanged(sender As Object, e As EventArgs) Handles tbLimit.TextChanged
        ' Queues the same parameter that cbReeve_CheckedChanged loads the limit from.
        If cbReeve.Checked Then add2ul(162, tbLimit.Text) Else add2ul(16, tbLimit.Text)
    End Sub

    Private Sub rbNC_CheckedChanged(sender As Object, e As EventArgs) Handles rbNC.CheckedChanged
        ' 0 means normally closed and 1 normally open. Unchecking rbNC also fires this handler, so
        ' rbNO needs no code.
        If rbNC.Checked Then add2ul(18, 0) Else add2ul(18, 1)
    End Sub

    Private Sub rbAC_CheckedChanged(sender As Object, e As EventArgs) Handles rbAC.CheckedChanged
        ' Switching AC/DC fires both handlers. They queue the same value for parameter 23, and
        ' add2ul keeps one copy.
        If rbAC.Checked Then add2ul(23, 0) Else add2ul(23, 1)
    End Sub

    Private Sub rbDC_CheckedChanged(sender As Object, e As EventArgs) Handles rbDC.CheckedChanged
        If rbDC.Checked Then add2ul(23, 1) Else add2ul(23, 0)
    End Sub

    Private Sub sfd_FileOk(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles sfd.FileOk

    End Sub

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub rbNO_CheckedChanged(sender As Object, e As EventArgs) Handles rbNO.CheckedChanged

    End Sub

    Private Sub cbLocked_CheckedChanged(sender As Object, e As EventArgs) Handles cbLocked.CheckedChanged
        ' The timer is off during Populate and while this handler resets the box. Returning here
        ' keeps those programmatic changes from prompting or queuing writes.
        If updateTimer.Enabled = False Then Return
        updateTimer.Enabled = False
        If Not cbLocked.Checked Then
            ' Refusing puts the tick back. That nested CheckedChanged returns at once because the
            ' timer is off.
            If MsgBox("Warning, an overload on this device may indicate a failure of the primary overload system of the crane. If you are not 100% sure that the primary overload device is functional then you should NOT unlock the crane!" + vbNewLine + "Are you sure you wish to continue.", vbQuestion + vbCritical + vbYesNo, "Critical") <> MsgBoxResult.Yes Then cbLocked.Checked = True : updateTimer.Enabled = True : Return
            Dim who As String = InputBox("Please enter your name, it will be logged against this event:", "Unlock authorisation")

            Dim homeFolder As String = System.Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)
            If Not (System.IO.Directory.Exists(homeFolder + "\FSU_Configs")) Then System.IO.Directory.CreateDirectory(homeFolder + "\FSU_Configs")
            Dim sw As System.IO.StreamWriter
            Try
                ' The file name carries a timestamp, so each unlock gets its own log file. If the
                ' file cannot be opened, the handler returns without notices or a queued write.
                sw = New System.IO.StreamWriter(homeFolder + "\FSU_Configs\MelratecSL-" + tb_Equipment_ID.Text + "_unlock_" + Now().ToString("dd_MM_yyyy_HH_mm_ss") + ".txt")
            Catch
                Return
            Finally
                If sw IsNot Nothing Then
                    sw.WriteLine(tb_Equipment_ID.Text + " was unlocked at " & Now & " by " + who + " logged in as " + Environment.UserName)
                    sw.Close()
                End If
            End Try
            utility_functions.SendNotices()
        End If
        ' Queues 1 for locked and 0 for unlocked, then forces the send on the next tick. osamp = 0
        ' delays the next slow poll by six ticks.
        If cbLocked.Checked Then add2ul(33, 1) Else add2ul(33, 0)
        updateTO = 1 : osamp = 0
        updateTimer.Enabled = True

    End Sub

    Private Sub bReset_Settings_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub bReset_Settings_Click_1(sender As Object, e As EventArgs) Handles bReset_Settings.Click
        ' this restores settings to factory defaults
        If MsgBox("Are you sure you want to rest this unit to factory default settings?", vbYesNo + MsgBoxStyle.Question, "Reset Settings") <> MsgBoxResult.Yes Then Return
        updateTimer.Enabled = False
        Cursor = Cursors.WaitCursor
        ' After parameter 103 is set and a one-second wait, Populate rereads every setting and
        ' turns polling back on.
        bt.doSet(103, "1")
        utility_functions.Wait(1000)
        Populate()
        Cursor = Cursors.Default
    End Sub

    Private Sub cbReeve_CheckedChanged(sender As Object, e As EventArgs) Handles cbReeve.CheckedChanged
        If cbReeve.Checked Then
            tbLimit.Text = bt.doGet(162, 1500)
        Else
            tbLimit.Text = bt.doGet(16, 1500)
        End If
        ' Drops every pending edit, including the limit write that loading tbLimit just queued.
        updatelist.Clear()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles bfetchshock.Click
        Dim shockrec As Integer
        Dim n, i, t As Integer
        Dim junk(500) As Byte
        updateTimer.Enabled = False
        Try
            ' Cancel or non-integer input makes the conversion throw, and polling resumes.
            shockrec = InputBox("record number", , )
        Catch ex As Exception
            updateTimer.Enabled = True
            Return
        End Try
        bt.sport.WriteLine("SET" + " 109 " + shockrec.ToString())
        Wait(1000)
        ' Reads whatever has arrived after one second, up to 404 bytes. The first four bytes are
        ' the event time in seconds.
        n = bt.sport.Read(junk, 0, 404)
        Dim ts As Integer = bytes2long(junk(0), junk(1), junk(2), junk(3))
        MsgBox(n.ToString + " bytes read" + vbCrLf + "Event time=" & d2s(ts))
        shockPlot.Visible = True
        shockPlot.Top = 5
        shockPlot.Left = 5
        shockPlot.Width = 800
        shockPlot.Height = 400
        Wait(200)

        Dim mi, ma, j, v As Integer
        mi = 999999
        ma = 0
        For i = 4 To 400 Step 4
            j = bytes2long(junk(i), junk(i + 1), junk(i + 2), junk(i + 3))
            If j > ma Then ma = j
            If j < mi Then mi = j
        Next
        ' Maps the sample range onto 90% of the plot height. With height 400, scale = (ma-mi)/360,
        ' so the minimum sits on the bottom edge and the maximum at y = 40.
        Dim scale As Single = (ma - mi) / (0.9 * shockPlot.Height)
        Dim gr As Drawing.Graphics = shockPlot.CreateGraphics()
        Dim p As New Drawing.Pen(Color.Black)
        Dim ox, oy As Integer
        ox = 0 : oy = 0
        For i = 0 To 99
            j = bytes2long(junk(4 + 4 * i), junk(5 + 4 * i), junk(6 + 4 * i), junk(7 + 4 * i))
            v = shockPlot.Height - ((j - mi) / scale)

            ' Each sample moves 4 pixels right. The first segment starts from the top-left corner
            ' (0,0).
            gr.DrawLine(p, ox, oy, i * 4, v)
            ox = i * 4 : oy = v
        Next
        updateTimer.Enabled = True
    End Sub

End Class
