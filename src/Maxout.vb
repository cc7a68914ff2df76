' Edits a load-weighing unit's settings through calls on bt, and shows its live readings. populate
' reads each value with bt.GetP and fills the controls. The controls' change handlers queue writes
' by key through add2ul, and Timer1_Tick sends the whole queue with bt.SetP once three ticks pass
' with no further edit. The same tick polls live values chosen by tc.SelectedIndex, including the
' hook load worked out from myzero and cal. Zeroing and calibration stop the timer, average twenty
' raw readings and write their result at once instead of queueing it, and config2file copies the
' current values to a text file after each of these paths.
Option Explicit On
Imports System.Environment
Imports System.IO
Imports System.Windows.Forms
Imports System.Collections.Specialized

Partial Public Class Maxout
    ''' <summary>
    ''' Compared case-insensitively with "C" when zeroing to choose the "l" query instead of "r".
    ''' </summary>
    Public LoggerMode As Char
    ''' <summary>
    ''' Raw counts per unit of load; the hook load is only computed while this is above zero, and on
    ''' firmware below 1.35 it is the divisor in (raw - myzero) / cal.
    ''' </summary>
    Private cal As Integer
    ''' <summary>
    ''' Raw reading at no load, subtracted before dividing by cal on firmware below 1.35.
    ''' </summary>
    Private myzero As Integer
    Private lowrate As Integer = 0
    Private over As Integer
    Private liftcount As Integer
    Private CommErr As Integer
    ''' <summary>
    ''' Gates behaviour at several thresholds: below 1.35 the load is computed locally, above 1.35
    ''' it is shown in Kg, above 2.15 the second channel is polled, below 1.8 the "life" page is
    ''' hidden, and above 2.4 summing controls appear.
    ''' </summary>
    Public FirmwareVersion As Single
    Dim m_buffer(25) As Byte
    Private bulkRX As Boolean
    Private MyStream As StreamWriter
    Public TOC As Integer
    Dim linecount As Long
    ''' <summary>
    ''' Pending writes keyed by command letter. Each key holds at most one value because add2ul
    ''' removes the old entry before adding the new one.
    ''' </summary>
    Dim updatelist As New Collections.Specialized.NameValueCollection
    ''' <summary>
    ''' Tick countdown before the queue is sent; add2ul resets it to 3, so sending waits until three
    ''' ticks pass with no edit.
    ''' </summary>
    Dim UpdateTO As Integer
    Dim pbv As Integer
    ''' <summary>
    ''' Binding address read with "m"; a value longer than four characters counts as bound, and it
    ''' is also written to the config file.
    ''' </summary>
    Dim loggerAddr As String
    Dim tt As New ToolTip()   'tooltips for checkit and manual buttons
    Dim tt2 As New ToolTip()
    ''' <summary>
    ''' Used only to hide the "life" page on older firmware.
    ''' </summary>
    Dim tabMan As clsTabManager = New clsTabManager()

    ''' <summary>
    ''' NameValueCollection.Add appends to an existing key instead of replacing it, so the old entry
    ''' is removed first. Rapid edits such as typing "10.5" therefore leave one pending "O1" with
    ''' the final text.
    ''' </summary>
    Private Sub add2ul(ByVal cmd As String, ByVal valu As String)
        UpdateTO = 3
        If updatelist.Get(cmd) IsNot Nothing Then
            updatelist.Remove(cmd)
        End If
        updatelist.Add(cmd, valu)
    End Sub
    ''' <summary>
    ''' Runs three jobs in order: flushes the queued writes when the countdown ends, polls whatever
    ''' the selected index of tc calls for, then restarts the timer.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        'process commands from the update list
        Static w As Integer = 0
        If UpdateTO > 0 Then
            UpdateTO -= 1
            If UpdateTO = 0 Then
                config2file()
                ' DoEvents can run handlers that call add2ul during the loop, so new keys may join
                ' the queue while it is being sent; the count is checked again after DoEvents.
                Do While updatelist.Count > 0
                    Me.Text = "MaxOut..."
                    Application.DoEvents()
                    If updatelist.Count = 0 Then Exit Do
                    ' Always takes the oldest remaining entry and removes it before sending, so
                    ' each key is written once.
                    Dim key As String = updatelist.Keys(0).ToString
                    Dim valu As String = updatelist.Item(0).ToString
                    updatelist.Remove(key)
                    bt.SetP(key, valu)
                    ' One second per write; ten queued settings keep this loop busy for about ten
                    ' seconds.
                    Wait(1000)
                    Me.Text = "MaxOut"
                Loop
                updatelist.Clear()
            End If
        End If

        If tc.SelectedIndex = 2 Then   'overload
            ' Only the answers "0" to "5" change the colours; one stage's box and label are drawn
            ' black and the other five grey, and any other answer leaves the colours as they were.
            Dim aa As String = bt.GetP("a", 1500)
            Select Case aa
                Case "0"
                    tbOl0.ForeColor = Color.Black
                    tbOl1.ForeColor = Color.DarkGray
                    tbOl2.ForeColor = Color.DarkGray
                    tbOl3.ForeColor = Color.DarkGray
                    tbOl4.ForeColor = Color.DarkGray
                    tbOl5.ForeColor = Color.DarkGray
                    limlab0.ForeColor = Color.Black
                    limlab1.ForeColor = Color.DarkGray
                    limlab2.ForeColor = Color.DarkGray
                    limlab3.ForeColor = Color.DarkGray
                    limlab4.ForeColor = Color.DarkGray
                    limlab5.ForeColor = Color.DarkGray
                Case "1"
                    tbOl0.ForeColor = Color.DarkGray
                    tbOl1.ForeColor = Color.Black
                    tbOl2.ForeColor = Color.DarkGray
                    tbOl3.ForeColor = Color.DarkGray
                    tbOl4.ForeColor = Color.DarkGray
                    tbOl5.ForeColor = Color.DarkGray
                    limlab0.ForeColor = Color.DarkGray
                    limlab1.ForeColor = Color.Black
                    limlab2.ForeColor = Color.DarkGray
                    limlab3.ForeColor = Color.DarkGray
                    limlab4.ForeColor = Color.DarkGray
                    limlab5.ForeColor = Color.DarkGray
                Case "2"
                    tbOl0.ForeColor = Color.DarkGray
                    tbOl1.ForeColor = Color.DarkGray
                    tbOl2.ForeColor = Color.Black
                    tbOl3.ForeColor = Color.DarkGray
                    tbOl4.ForeColor = Color.DarkGray
                    tbOl5.ForeColor = Color.DarkGray
                    limlab0.ForeColor = Color.DarkGray
                    limlab1.ForeColor = Color.DarkGray
                    limlab2.ForeColor = Color.Black
                    limlab3.ForeColor = Color.DarkGray
                    limlab4.ForeColor = Color.DarkGray
                    limlab5.ForeColor = Color.DarkGray
                Case "3"
                    tbOl0.ForeColor = Color.DarkGray
                    tbOl1.ForeColor = Color.DarkGray
                    tbOl2.ForeColor = Color.DarkGray
                    tbOl3.ForeColor = Color.Black
                    tbOl4.ForeColor = Color.DarkGray
                    tbOl5.ForeColor = Color.DarkGray
                    limlab0.ForeColor = Color.DarkGray
                    limlab1.ForeColor = Color.DarkGray
                    limlab2.ForeColor = Color.DarkGray
                    limlab3.ForeColor = Color.Black
                    limlab4.ForeColor = Color.DarkGray
                    limlab5.ForeColor = Color.DarkGray
                Case "4"
                    tbOl0.ForeColor = Color.DarkGray
                    tbOl1.ForeColor = Color.DarkGray
                    tbOl2.ForeColor = Color.DarkGray
                    tbOl3.ForeColor = Color.DarkGray
                    tbOl4.ForeColor = Color.Black
                    tbOl5.ForeColor = Color.DarkGray
                    limlab0.ForeColor = Color.DarkGray
                    limlab1.ForeColor = Color.DarkGray
                    limlab2.ForeColor = Color.DarkGray
                    limlab3.ForeColor = Color.DarkGray
                    limlab4.ForeColor = Color.Black
                    limlab5.ForeColor = Color.DarkGray
                Case "5"
                    tbOl0.ForeColor = Color.DarkGray
                    tbOl1.ForeColor = Color.DarkGray
                    tbOl2.ForeColor = Color.DarkGray
                    tbOl3.ForeColor = Color.DarkGray
                    tbOl4.ForeColor = Color.DarkGray
                    tbOl5.ForeColor = Color.Black
                    limlab0.ForeColor = Color.DarkGray
                    limlab1.ForeColor = Color.DarkGray
                    limlab2.ForeColor = Color.DarkGray
                    limlab3.ForeColor = Color.DarkGray
                    limlab4.ForeColor = Color.DarkGray
                    limlab5.ForeColor = Color.Black
            End Select
        End If


        If tc.SelectedIndex = 3 Then  'logging
            Wait(100)
            ' The reply is expected as three comma-separated fields, count, size and last; any
            ' other shape leaves the boxes unchanged.
            Dim ol() As String = bt.GetP("un", 1500).Split(",")
            If ol.Count = 3 Then
                tbOlCount.Text = ol(0)
                tbOlSize.Text = ol(1)
                tbOLLast.Text = ol(2)
            End If
        End If

        If tc.SelectedIndex = 1 Then  'if we are on the hook load tab, display the load


            ' In Q-Link and F-Link modes the raw bar is hidden. It is shown in the other modes,
            ' but the red marker is hidden only here.
            If rbQlink.Checked Or rbFreq.Checked Then
                pb_raw.Visible = False
                pb_red.Visible = False
            Else
                pb_raw.Visible = True
            End If

            ' The three-way status mapping covers answers "0" to "3"; any other answer keeps the
            ' previous status text.
            If rbremote.Checked Then   'talking to hoistnet
                Dim s3 As String = bt.GetP(".", 1500)
                Select Case s3
                    Case "0"
                        tbBTStatus.Text = ""
                    Case "1", "2"
                        tbBTStatus.Text = "connecting"
                    Case "3"
                        tbBTStatus.Text = "connected"
                End Select
            Else
                tbBTStatus.Text = ""
            End If

            ' A cal of zero or below shows dashes instead of a load, which also avoids the
            ' division by cal.
            If cal > 0 Then       'if calibrated, show the calibrated load
                Dim totsum As Integer = 0
                Dim raw As Integer
                Dim s1 As String
                Dim s2 As String
                ' Firmware exactly at 1.35 takes the Else path, so its load comes from "?1", yet
                ' the display below still formats it in tons.
                If FirmwareVersion < 1.35 Then
                    raw = SafeVal(bt.GetP("r", 1500), pb_raw.Minimum, pb_raw.Maximum)
                    ' Worked example: raw 12000, myzero 2000 and cal 20 give (12000 - 2000) / 20 =
                    ' 500.
                    s2 = CStr((raw - myzero) / cal)
                Else
                    ' Newer firmware reports raw at 64 times the scale, so the bound is widened by
                    ' 64 and the value divided back; with Maximum 32768 a reply of 640000 becomes
                    ' 10000.
                    raw = SafeVal(bt.GetP("r", 1500), pb_raw.Minimum, (pb_raw.Maximum * 64)) / 64
                    s2 = CStr(bt.getNumericP("?1"))

                    If FirmwareVersion > 2.15 Then  'if we are current code and summing (Beware: If you change then 2 you could screw with system that are still in the process of being updated)
                        Wait(100)
                        s1 = (CStr(bt.getNumericP("?2")))
                        ' The strings are converted to numbers for the subtraction; "2500" against
                        ' "2480" differs by 20 and counts toward w, while a difference of 10 or
                        ' less resets it.
                        If Math.Abs(s1 - s2) > 10 Then
                            w += 1
                        Else
                            w = 0
                        End If
                        ' The combined-load controls appear after five consecutive mismatching
                        ' ticks; nothing in this handler hides them again.
                        If w > 4 Then
                            If Not tbCombinedLoad.Visible Then
                                tbCombinedLoad.Visible = True
                                lsm1.Visible = True
                                lsm2.Visible = True
                            End If
                        End If
                        ' If "?2" does not parse, totsum stays 0 and the box shows "0 Kg".
                        Try
                            totsum = CInt(s1)
                        Catch ex As Exception
                        End Try
                        tbCombinedLoad.Text = totsum.ToString + " Kg"
                    End If
                End If
                ' A load reply that CInt cannot convert leaves cload showing its previous text.
                Try
                    Dim inum As Integer = CInt(s2)

                    If FirmwareVersion > 1.35 Then
                        cload.Text = inum.ToString + " Kg"
                    Else
                        ' Older firmware reports tenths of a ton, so an inum of 125 is shown as
                        ' "12.5 t".
                        cload.Text = Format(Math.Round((inum / 10), 1), "0.0") + " t"
                    End If
                Catch ex As Exception
                End Try

                ' Clamped because setting ProgressBar.Value outside Minimum and Maximum throws.
                If raw < 0 Then raw = 0
                If raw > pb_raw.Maximum Then raw = pb_raw.Maximum
                pb_raw.Value = raw
                ' With the F-Link maximum of 6500, raw is clamped below 32200, so the red marker
                ' never appears in that mode.
                If raw > 32200 Then
                    pb_red.Visible = True
                Else
                    pb_red.Visible = False
                End If
            Else
                cload.Text = "-----"
            End If
        End If

        ' Turning Enabled off and on restarts the timer's interval, so the next tick comes a full
        ' interval after this long handler finishes.
        If bt.ConnectedDevice <> "" Then
            Timer1.Enabled = False
            Timer1.Enabled = True
        End If
    End Sub

    Private Sub Form1_close(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        Me.TopLevelControl.Cursor = Cursors.WaitCursor
        ' Setting the countdown to 1 and running the tick at once sends the queue.
        If UpdateTO > 0 Then       'if we have an update in progress wait for it to complete
            UpdateTO = 1
            ' Running the tick directly sends the queue before shutdown, and it also polls the
            ' selected page once more.
            Timer1_Tick(Me, Nothing)
        End If
        Me.TopLevelControl.Cursor = Cursors.Default
        ' Stopped before the final SetP so no later tick can send commands after "~~".
        Timer1.Enabled = False

        bt.SetP("~~", "")
        KillTheApp()
    End Sub
    Private Sub Form1_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        If e.KeyChar = Chr(4) Then   'secret dev key, crtl+d to get dev term session
            term.Show()
        End If
    End Sub

    Private Sub Maxout_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Leave
    End Sub

    ''' <summary>
    ''' Marks this form active and starts polling as soon as it loads.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        AppActiveForm = "MaxOut"

        Timer1.Enabled = True
        'setup tooltip stuff
        tt.SetToolTip(Me.pbCheckit, "Checkit diagnostics")
        tt.Active = True
        tt.InitialDelay = 200
        tt2.SetToolTip(Me.pbManual, "Installation manual")
        tt2.Active = True
        tt2.InitialDelay = 200
    End Sub

    ''' <summary>
    ''' Holding Shift edits the zero by hand and queues it. Without Shift, the zero is measured and
    ''' written at once, and in both cases the timer is paused so polling cannot interleave with
    ''' these calls.
    ''' </summary>
    Private Sub bzero_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BZero.Click
        Timer1.Enabled = False
        Dim lraw As Long
        Dim tvar As Long
        Dim zcmd As String
        Dim tcal As Integer
        If My.Computer.Keyboard.ShiftKeyDown = True Then     'if shift is down, bring up manual entry screen
            ManualZero.tbMan_Zero.Text = bt.GetP("z", 1500)
            If ManualZero.ShowDialog() = DialogResult.OK Then
                If myIsNumeric(ManualZero.tbMan_Zero.Text) Then
                    add2ul("Z", ManualZero.tbMan_Zero.Text)
                    ' myzero changes now, but the device only gets the new zero when the queue is
                    ' sent.
                    myzero = ManualZero.tbMan_Zero.Text
                End If
            End If
        Else
            Me.TopLevelControl.Cursor = Cursors.WaitCursor
            bt.SetP("Z", "0") 'clear the zero offset so we read the raw zero value
            ' Four seconds to let readings settle after the offset is cleared.
            Wait(4000)

            lraw = 0
            If UCase(LoggerMode) = "C" Then       'yuck look, comparible mode talk remote, non compatible mode talk local
                zcmd = "l"
            Else
                zcmd = "r"
            End If
            ' Twenty readings 200 ms apart take about four seconds and are averaged to smooth
            ' noise.
            For tcal = 1 To 20
                Wait(200)
                tvar = SafeVal(bt.GetP(zcmd, 1500), 0, (4194240))
                lraw += tvar
            Next tcal
            ' Assigning the Double quotient to a Long rounds to the nearest even value, so a sum
            ' of 40010 gives 2000.5 and is stored as 2000.
            lraw = lraw / 20   'get average
            Wait(200)
            ' Sent directly instead of queued, so the device has the new zero before config2file
            ' records it.
            bt.SetP("Z", lraw)
            myzero = lraw
            Wait(200)
            lowrate = 1
        End If
        Timer1.Enabled = True
        config2file()
        Me.TopLevelControl.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Shift queues a manual cal value. Otherwise the user enters the load on the hook, twenty "r"
    ''' readings are averaged (always "r", unlike zeroing), and the counts per unit are written at
    ''' once.
    ''' </summary>
    Private Sub bcal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bcal.Click
        Timer1.Enabled = False
        Dim tcalf As Integer
        Dim tcal As Double
        Dim s As String
        Dim lraw As Long
        Dim tvar As Long

        If My.Computer.Keyboard.ShiftKeyDown = True Then     'if shift is down, bring up manual entry screen
            Manual_Cal.tbMan_Cal.Text = bt.GetP("c", 1500)
            If Manual_Cal.ShowDialog() = DialogResult.OK Then
                If myIsNumeric(Manual_Cal.tbMan_Cal.Text) Then
                    add2ul("C", Manual_Cal.tbMan_Cal.Text)
                    cal = Manual_Cal.tbMan_Cal.Text
                End If
            End If
        Else
            ' InputBox returns an empty string on Cancel, which the length check below treats as
            ' doing nothing.
            s = InputBox("Current load in tons", "Change value")
            ' Val only accepts a period as the decimal point, so "2,5" is changed to "2.5" before
            ' parsing.
            If (s.Contains(",")) Then
                s = s.Replace(",", ".")
            End If
            If s.Length > 0 Then
                Me.TopLevelControl.Cursor = Cursors.WaitCursor

                tcal = CDbl(Val(s) * 10)
                ' Entering "2.5" gives a target of 2500 on firmware above 1.35 and 25 otherwise;
                ' the line above is always overwritten here.
                If FirmwareVersion > 1.35 Then    'dual resolution firmware gives us two decimal places
                    tcal = CDbl(Val(s) * 1000)
                Else
                    tcal = CDbl(Val(s) * 10)
                End If
                If tcal < 0 Then tcal = 0
                tcalf = CInt(tcal)
                ' Targets below 3 are rejected, for example "0.002" on new firmware gives 2.
                If tcalf < 3 Then
                    Me.TopLevelControl.Cursor = Cursors.Default
                    MsgBox(s & " is too small a load to do a clalibration with, you really should be lifting 80% of the rated load of the crane.")
                    Timer1.Enabled = True
                    Exit Sub
                End If

                'take 20 readings to get a good read
                lraw = 0
                Dim zcmd As String
                zcmd = "r"
                ' tcal is reused as the loop counter; the target has already been copied into
                ' tcalf, which the formula below uses.
                For tcal = 1 To 20
                    Wait(200)
                    tvar = SafeVal(bt.GetP(zcmd, 1500), 0, (4194240))
                    lraw += tvar
                Next tcal
                lraw = lraw / 20   'get average
                Wait(200)

                ' cal is the raw count per unit of load. For example, average 52000, zero 2000 and
                ' 2500 Kg give 20. Zero or below aborts the calibration; anything below 20 warns
                ' but is still saved.
                tcalf = CInt((lraw - myzero) / tcalf)
                If tcalf < 20 Then
                    If tcalf <= 0 Then
                        Me.TopLevelControl.Cursor = Cursors.Default
                        MsgBox("Either you don't have enough load on the hook for this calibration or there is a problem with the load sensor", MsgBoxStyle.Exclamation)
                        Timer1.Enabled = True
                        Exit Sub
                    End If
                    Me.TopLevelControl.Cursor = Cursors.Default
                    MsgBox("While this calibration will work, it won't be very accurate." + vbNewLine + "Either lift a bigger load or adjust the gain of the load sensor.", MsgBoxStyle.Information)
                End If
                ' Written directly with SetP, not queued, and the local cal is updated to match.
                bt.SetP("C", tcalf.ToString)
                Wait(200)
                cal = tcalf
                lowrate = 0
                Me.TopLevelControl.Cursor = Cursors.Default
            End If
        End If
        config2file()
        Timer1.Enabled = True
    End Sub
    ''' <summary>
    ''' Overwrites Documents\FSU_Configs\MaxOut-&lt;crane id&gt;.txt with one "key:value" line per
    ''' setting. If the file cannot be opened, for example because the crane id has characters not
    ''' allowed in a file name, it returns without writing.
    ''' </summary>
    Private Sub config2file()

        'write config file
        Dim tl As String = Environment.GetFolderPath(SpecialFolder.Personal)
        If Not IO.Directory.Exists(tl & "\FSU_Configs") Then
            IO.Directory.CreateDirectory(tl & "\FSU_Configs")
        End If
        Dim sw As StreamWriter
        Try
            sw = New StreamWriter(tl & "\FSU_Configs\MaxOut-" + craneid.Text + ".txt")
        Catch
            Exit Sub
        End Try

        'write the melratec config file
        sw.WriteLine("Zero:" & myzero)
        sw.WriteLine("cal:" & cal)
        sw.WriteLine("ID:" & craneid.Text)
        sw.WriteLine("FW:" & tb_fw_ver.Text)
        ' Only the checked input mode is written, so with no radio checked the file has no Input
        ' line.
        If rbAnalog.Checked = True Then sw.WriteLine("Input:Analog")
        If rbQlink.Checked = True Then sw.WriteLine("Input:Q-Link")
        If rbFreq.Checked = True Then sw.WriteLine("Input:F-Link")
        If rbremote.Checked = True Then sw.WriteLine("Input:Remote")
        sw.WriteLine("Bound2:" & loggerAddr)
        sw.WriteLine("Overload 0:" & tbOl0.Text)
        sw.WriteLine("Overload 1:" & tbOl1.Text)
        sw.WriteLine("Overload 2:" & tbOl2.Text)
        sw.WriteLine("Overload 3:" & tbOl3.Text)
        sw.WriteLine("Overload 4:" & tbOl4.Text)
        sw.WriteLine("Overload 5:" & tbOl5.Text)
        ' The slider value and the checkbox state are written as they are, the latter as True or
        ' False.
        sw.WriteLine("Sensitivity:" & tbSensitivity.Value)
        sw.WriteLine("Invert fault:" & cb_fault_invert.Checked)
        sw.Close()
    End Sub
    ''' <summary>
    ''' Reads every setting with a 100 ms gap between queries while tc is disabled. Setting control
    ''' values here raises their change handlers, which queue writes, so the queue is cleared at the
    ''' end to stop these echoes going back to the device.
    ''' </summary>
    Sub populate()
        'this populates the form with stuff from the FSU.
        Dim sens As Integer
        Me.Cursor = Cursors.WaitCursor
        tc.Enabled = False

        ' The bounds passed for zero start at 0 and those for cal start at 1, which keeps the cal
        ' > 0 test in the tick meaningful.
        myzero = SafeVal(bt.GetP("z", 1500), 0, 4194240)
        Wait(100)
        cal = SafeVal(bt.GetP("c", 1500), 1, 4194240)
        Wait(100)
        craneid.Text = bt.GetP("i", 1500)
        Wait(100)
        tb_fw_ver.Text = bt.GetP("v", 1500)
        Wait(100)
        Wait(100)

        ' A reply that does not convert becomes mode 0, analog; numbers outside 0 to 3 leave the
        ' radios as they were.
        Try
            sens = CInt(bt.GetP("h", 1500))
        Catch
            sens = 0
        End Try
        If sens = 0 Then
            rbQlink.Checked = False
            rbAnalog.Checked = True
            rbFreq.Checked = False
            rbremote.Checked = False
            tbWhichLogger.Visible = False
            bPickLogger.Visible = False
            lsm1.Visible = False
            lsm2.Visible = False
            tbCombinedLoad.Visible = False
            pb_raw.Maximum = 32768
        End If
        If sens = 1 Then
            rbQlink.Checked = True
            rbAnalog.Checked = False
            rbFreq.Checked = False
            rbremote.Checked = False
            tbWhichLogger.Visible = False
            bPickLogger.Visible = False
            lsm1.Visible = False
            lsm2.Visible = False
            tbCombinedLoad.Visible = False
            pb_raw.Maximum = 32768
        End If
        If sens = 2 Then
            rbQlink.Checked = False
            rbAnalog.Checked = False
            rbFreq.Checked = True
            rbremote.Checked = False
            tbWhichLogger.Visible = False
            bPickLogger.Visible = False
            lsm1.Visible = False
            lsm2.Visible = False
            tbCombinedLoad.Visible = False
            ' F-Link readings use a smaller bar scale than the other modes.
            pb_raw.Maximum = 6500
        End If
        If sens = 3 Then
            rbQlink.Checked = False
            rbAnalog.Checked = False
            rbFreq.Checked = False
            rbremote.Checked = True      'shifted up by 1 at v2.4
            tbWhichLogger.Visible = True
            bPickLogger.Visible = True
            lsm1.Visible = False
            lsm2.Visible = False
            tbCombinedLoad.Visible = False
            pb_raw.Maximum = 32768
        End If
        Wait(100)
        If FirmwareVersion > 2.4 Then
            tbCombinedLimit.Visible = True
            lcombined.Visible = True
            cbSumming.Visible = True
            ' Only the exact answer "1" checks summing.
            If bt.GetP("p", 1500) = "1" Then
                cbSumming.Checked = True
            Else
                cbSumming.Checked = False
            End If
            Wait(100)
            Try
                ' Limits are held in tenths of a ton, so a reply of 105 is shown as 10.5; a reply
                ' that does not convert shows "---".
                tbCombinedLimit.Text = Math.Round(CDbl(bt.GetP("o6", 1500)) / 10, 1).ToString
            Catch
                tbCombinedLimit.Text = "---"
            End Try
        Else
            cbSumming.Visible = False
            lcombined.Visible = False
            tbCombinedLimit.Visible = False
        End If
        Wait(100)
        loggerAddr = bt.GetP("m", 1500)
        ' The loop leaves line at the last entry it checked, so Contains is tested again to tell a
        ' match from an exhausted list; with no radios line stays "" and the text is just "Bound".
        If loggerAddr.Length > 4 Then
            Dim line As String = ""
            For i As Integer = 0 To (bt.radios.Count - 1)
                line = bt.radios.Item(i)
                If line.Contains(loggerAddr) Then
                    Exit For
                End If
            Next
            If line.Contains(loggerAddr) Then
                tbWhichLogger.Text = "Bound to " + GetBTName(line)
            Else
                tbWhichLogger.Text = "Bound"
            End If
        Else
            tbWhichLogger.Text = "Unbound"
        End If

        Wait(100)
        Try
            tbOl0.Text = Math.Round(CDbl(bt.GetP("o0", 1500)) / 10, 1).ToString
            Wait(100)
        Catch
            tbOl0.Text = "---"
        End Try
        Wait(100)
        Try
            tbOl1.Text = Math.Round(CDbl(bt.GetP("o1", 1500)) / 10, 1).ToString
            Wait(100)
        Catch
            tbOl1.Text = "---"
        End Try
        Wait(100)
        Try
            tbOl2.Text = Math.Round(CDbl(bt.GetP("o2", 1500)) / 10, 1).ToString
            Wait(100)
        Catch
            tbOl2.Text = "---"
        End Try
        Wait(100)
        Try
            tbOl3.Text = Math.Round(CDbl(bt.GetP("o3", 1500)) / 10, 1).ToString
            Wait(100)
        Catch
            tbOl3.Text = "---"
        End Try
        Wait(100)
        Try
            tbOl4.Text = Math.Round(CDbl(bt.GetP("o4", 1500)) / 10, 1).ToString
            Wait(100)
        Catch
            tbOl4.Text = "---"
        End Try
        Wait(100)
        Try
            tbOl5.Text = Math.Round(CDbl(bt.GetP("o5", 1500)) / 10, 1).ToString
            Wait(100)
        Catch
            tbOl5.Text = "---"
        End Try

        ' A sensitivity reply that does not convert falls back to 2000.
        Try
            sens = CInt(bt.GetP("x", 1500))
        Catch ex As Exception
            sens = 2000
        End Try
        setslider(tbSensitivity, sens)
        Wait(100)

        If Val(bt.GetP("w", 1500)) = 1 Then
            cb_fault_invert.Checked = True
        Else
            cb_fault_invert.Checked = False
        End If
        Wait(100)

        ' Hides the "life" page through tabMan on firmware below 1.8.
        If FirmwareVersion < 1.8 Then
            tabMan.SetInvisible(tc.TabPages("life"))
        End If

        If Connect2.foundSentinel Then
            lEmail.Visible = True
            tbEmail.Visible = True
            Wait(100)
            Me.tbEmail.Text = bt.GetP("u@", 1500)
        Else
            lEmail.Visible = False
            tbEmail.Visible = False
        End If
        Application.DoEvents()

        ' The file is written after all reads so it matches what the device reported.
        config2file()

        Application.DoEvents()

        ' Drops the writes that the handlers queued while the controls were filled. UpdateTO may
        ' still be running, so when it ends the flush finds an empty queue but still rewrites the
        ' config file.
        updatelist.Clear()
        Me.Cursor = Cursors.Default
        tc.Enabled = True
    End Sub
    Private Sub craneid_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles craneid.TextChanged
        ' Queued on each keystroke; only the final text is sent because each call replaces the
        ' pending "I".
        add2ul("I", craneid.Text)
    End Sub
    Private Sub bconnect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        'show connection dialog
        Connect2.ShowDialog()
    End Sub
    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Shift repeats the manual cal entry of bcal. Otherwise, after confirmation, it queues cal 1
    ''' and zero 0 and sets UpdateTO to 1 so the next tick sends them instead of waiting three
    ''' ticks.
    ''' </summary>
    Private Sub bReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bReset.Click
        Timer1.Enabled = False

        If My.Computer.Keyboard.ShiftKeyDown = True Then     'if shift is down, bring up manual entry screen
            Manual_Cal.tbMan_Cal.Text = bt.GetP("c", 1500)
            If Manual_Cal.ShowDialog() = DialogResult.OK Then
                If myIsNumeric(Manual_Cal.tbMan_Cal.Text) Then
                    add2ul("C", Manual_Cal.tbMan_Cal.Text)
                    cal = Manual_Cal.tbMan_Cal.Text
                End If
            End If
        Else
            If MsgBox("You may be about to do something stupid!" & vbNewLine & "Are you sure you want to reset the calibration on this Melratec?", MsgBoxStyle.Critical Or MsgBoxStyle.Question Or MsgBoxStyle.YesNo, "Warning!") <> MsgBoxResult.Yes Then
                Timer1.Enabled = True
                Exit Sub
            End If
            Me.TopLevelControl.Cursor = Cursors.WaitCursor
            add2ul("C", "1")
            add2ul("Z", "0")
            myzero = 0
            cal = 1
            UpdateTO = 1
        End If
        Timer1.Enabled = True
        Me.TopLevelControl.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Text is in tons and the device takes tenths, so "10.5" is queued as 105; CInt rounds halves
    ''' to even, so "10.25" becomes 102.
    ''' </summary>
    Private Sub tbOl_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbOl0.TextChanged
        ' An empty box, for example while retyping, queues nothing.
        If tbOl0.Text = "" Then Exit Sub
        Try
            ' Unlike the other limit boxes, a value that does not parse is ignored here without a
            ' message.
            add2ul("O0", CInt(CDbl(tbOl0.Text) * 10).ToString)
        Catch
        End Try

    End Sub

    Private Sub tbOl1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbOl1.TextChanged
        If tbOl1.Text = "" Then Exit Sub
        Try
            add2ul("O1", CInt(CDbl(tbOl1.Text) * 10).ToString)
        Catch
            MsgBox("Sorry, I couldn't make sense of the overload value you entered." & vbNewLine & "Please enter a value in tons, eg 10.5", _
                   MsgBoxStyle.Exclamation Or MsgBoxStyle.OkOnly, "Bad value")
        End Try
    End Sub
    Private Sub tbOl2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbOl2.TextChanged
        If tbOl2.Text = "" Then Exit Sub
        Try
            add2ul("O2", CInt(CDbl(tbOl2.Text) * 10).ToString)
        Catch
            MsgBox("Sorry, I couldn't make sense of the overload value you entered." & vbNewLine & "Please enter a value in tons, eg 10.5", _
                   MsgBoxStyle.Exclamation Or MsgBoxStyle.OkOnly, "Bad value")
        End Try
    End Sub
    Private Sub tbOl3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbOl3.TextChanged
        If tbOl3.Text = "" Then Exit Sub
        Try
            add2ul("O3", CInt(CDbl(tbOl3.Text) * 10).ToString)
        Catch
            MsgBox("Sorry, I couldn't make sense of the overload value you entered." & vbNewLine & "Please enter a value in tons, eg 10.5", _
                   MsgBoxStyle.Exclamation Or MsgBoxStyle.OkOnly, "Bad value")
        End Try
    End Sub
    Private Sub tbOl4_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbOl4.TextChanged
        If tbOl4.Text = "" Then Exit Sub
        Try
            add2ul("O4", CInt(CDbl(tbOl4.Text) * 10).ToString)
        Catch
            MsgBox("Sorry, I couldn't make sense of the overload value you entered." & vbNewLine & "Please enter a value in tons, eg 10.5", _
                   MsgBoxStyle.Exclamation Or MsgBoxStyle.OkOnly, "Bad value")
        End Try
    End Sub
    Private Sub tbOl5_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbOl5.TextChanged
        If tbOl5.Text = "" Then Exit Sub
        Try
            add2ul("O5", CInt(CDbl(tbOl5.Text) * 10).ToString)
        Catch
            MsgBox("Sorry, I couldn't make sense of the overload value you entered." & vbNewLine & "Please enter a value in tons, eg 10.5", _
                   MsgBoxStyle.Exclamation Or MsgBoxStyle.OkOnly, "Bad value")
        End Try
    End Sub
    ''' <summary>
    ''' Each scroll event replaces the pending "X", so only the final slider position is sent.
    ''' </summary>
    Private Sub tbSensitivity_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbSensitivity.Scroll
        add2ul("X", tbSensitivity.Value)
    End Sub
    Private Sub cb_fault_invert_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_fault_invert.CheckedChanged
        If cb_fault_invert.Checked = True Then
            add2ul("W", "1")
        Else
            add2ul("W", "0")
        End If
    End Sub
    Private Sub rbAnalog_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbAnalog.CheckedChanged
        doInputMode()
    End Sub

    Private Sub rbQlink_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbQlink.CheckedChanged
        doInputMode()
    End Sub

    Private Sub b_ControlPro_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles b_ControlPro.Click
        If MsgBox("This will configure this input chanel for connection to a Konecranes Control Pro 0-10V signal.", _
                  MsgBoxStyle.Question Or MsgBoxStyle.OkCancel, "Are you sure?") = MsgBoxResult.Cancel Then Exit Sub

        Timer1.Enabled = False
        Dim s As String = InputBox("Rated capacity of this hoist in tons, eg (6.5)", "Hoist capacity", "10.0")
        If s = "" Then
            Timer1.Enabled = True
            Exit Sub
        End If
        If s.Substring(s.Length - 1).ToUpper = "T" Then s = s.Substring(0, s.Length - 1)
        Dim capac As Double
        Try
            capac = CDbl(s)
            capac = capac * 10
        Catch ex As Exception
            MsgBox("Sorry, couldn't make sense of " & s & ", try again and enter the load in tons", MsgBoxStyle.Exclamation)
            Timer1.Enabled = True
            Exit Sub
        End Try
        If capac < 0.1 Then
            MsgBox("Sorry, couldn't make sense of " & s & ", try again and enter the load in tons", MsgBoxStyle.Exclamation)
            Timer1.Enabled = True
            Exit Sub
        End If

        cal = CInt(11850 / capac)
        myzero = 4000

        add2ul("Z", "4000")
        add2ul("C", cal.ToString)
        config2file()
        Timer1.Enabled = True
    End Sub
    ''' <summary>
    ''' Called from the CheckedChanged of each input-mode radio. If more than one fires during a
    ''' switch, the repeated "H" and "M" keys replace each other in the queue, so one value of each
    ''' is sent.
    ''' </summary>
    Private Sub doInputMode()
        If rbAnalog.Checked Then
            add2ul("H", 0)
            ' Local modes clear the binding by queueing an empty "M"; remote mode below leaves it
            ' as it is.
            add2ul("M", "")
            tbWhichLogger.Text = ""            'added
            pb_raw.Maximum = 32768
            tbWhichLogger.Visible = False
            bPickLogger.Visible = False
            lsm1.Visible = False
            lsm2.Visible = False
            cbSumming.Enabled = True
        End If
        If rbQlink.Checked Then
            pb_raw.Maximum = 32768
            add2ul("H", 1)
            add2ul("M", "")
            tbWhichLogger.Text = ""            'added
            tbWhichLogger.Visible = False
            bPickLogger.Visible = False
            lsm1.Visible = False
            lsm2.Visible = False
            cbSumming.Enabled = True
        End If
        If rbFreq.Checked Then
            add2ul("H", 2)
            add2ul("M", "")
            tbWhichLogger.Text = ""            'added
            pb_raw.Maximum = 6500
            tbWhichLogger.Visible = False
            bPickLogger.Visible = False
            lsm1.Visible = False
            lsm2.Visible = False
            cbSumming.Enabled = True
        End If

        If rbremote.Checked Then
            add2ul("H", 3)

            pb_raw.Maximum = 32768
            tbWhichLogger.Visible = True
            bPickLogger.Visible = True
            lsm1.Visible = False
            lsm2.Visible = False
            tbCombinedLoad.Visible = False
            ' When summing was checked, unchecking it raises its CheckedChanged, which queues "P"
            ' 0 and runs that handler's visibility changes after the ones above.
            cbSumming.Checked = False
            cbSumming.Enabled = False
        End If
        ' The red marker is hidden after any mode change; the tick shows it again if raw goes
        ' above 32200.
        pb_red.Visible = False
    End Sub
    Private Sub rbFreq_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbFreq.CheckedChanged
        doInputMode()
    End Sub

    Private Sub rbRemote_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbremote.CheckedChanged
        doInputMode()
    End Sub

    ''' <summary>
    ''' Shift shows the raw binding reply instead of opening the picker.
    ''' </summary>
    Private Sub bPickLogger_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bPickLogger.Click
        If My.Computer.Keyboard.ShiftKeyDown Then
            MsgBox("Bound to " + bt.GetP("m", 1500))
            Exit Sub
        End If

        If PickLogger.ShowDialog("") = DialogResult.OK Then
            PickLogger.Hide()
        End If
    End Sub

    ''' <summary>
    ''' The short wait gives the wizard time to appear before its checks start.
    ''' </summary>
    Private Sub pbCheckit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbCheckit.Click
        ConfigWizard.Show()
        Wait(250)
        ConfigWizard.doChecks("MaxOut")
    End Sub

    ''' <summary>
    ''' Opens the manual through the file's associated application; this throws if the file is
    ''' missing.
    ''' </summary>
    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbManual.Click
        Process.Start(Application.StartupPath + "\doc\MaxOut.pdf")
    End Sub
    Private Sub bRstOl_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Queued per keystroke, and only the last text is sent.
    ''' </summary>
    Private Sub tbEmail_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbEmail.TextChanged
        add2ul("U@", tbEmail.Text)
    End Sub

    ''' <summary>
    ''' The timer is stopped so a tick cannot read the counters during the reset. After it restarts,
    ''' the logging page reloads them from the device on its next tick.
    ''' </summary>
    Private Sub bRstOl_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bRstOl.Click
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        Wait(500)
        bt.SetP("U", " ")

        Me.tbOlCount.Text = "0"
        Wait(200)
        Me.tbOlSize.Text = "0"
        Wait(200)
        Me.tbOLLast.Text = "0"
        Me.Cursor = Cursors.Default
        Timer1.Enabled = True
    End Sub

    Private Sub rbSumMaster_CheckedChanged(sender As System.Object, e As System.EventArgs)
        doInputMode()
    End Sub

    Private Sub lsm1_Click(sender As System.Object, e As System.EventArgs) Handles lsm1.Click

    End Sub

    ''' <summary>
    ''' Same tenths conversion as the stage limits, under key "O6" for the combined limit.
    ''' </summary>
    Private Sub tbCombinedLimit_TextChanged(sender As System.Object, e As System.EventArgs) Handles tbCombinedLimit.TextChanged
        If tbCombinedLimit.Text = "" Then Exit Sub
        Try
            add2ul("O6", CInt(CDbl(tbCombinedLimit.Text) * 10).ToString)
        Catch
            MsgBox("Sorry, I couldn't make sense of the overload value you entered." & vbNewLine & "Please enter a value in tons, eg 10.5", _
                   MsgBoxStyle.Exclamation Or MsgBoxStyle.OkOnly, "Bad value")
        End Try
    End Sub

    ''' <summary>
    ''' Queues the summing flag and shows or hides the binding and status controls with it.
    ''' </summary>
    Private Sub cbSumming_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles cbSumming.CheckedChanged
        If cbSumming.Checked Then
            add2ul("P", 1)
            tbWhichLogger.Visible = True
            bPickLogger.Visible = True
            tbBTStatus.Visible = True
            tbCombinedLoad.Visible = True
            lsm2.Visible = True
        Else
            ' Unchecking does not hide tbCombinedLoad or lsm2; those stay as they were.
            add2ul("P", 0)
            tbWhichLogger.Visible = False
            bPickLogger.Visible = False
            tbBTStatus.Visible = False
        End If
    End Sub

End Class
