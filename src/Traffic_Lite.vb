' A configuration form that reads a load-sensing device's settings through bt.GetP, shows them in
' controls, and queues the user's edits as uppercase key/value commands that are sent later
' through bt.SetP. Populate fills the controls and must run before load is shown, since cal stays
' 0 until then and the tick shows "-----". Each edit handler calls add2ul, which stores the
' command and restarts the UpdateTO countdown. UpdateTimer_Tick polls the load and raw reading,
' colours the four limit boxes, and sends the queued commands once the countdown reaches zero.
' myzero, cal, firmwareVersion, mainChan and loggerAddr are shared between the reading,
' calibration and snapshot code, and config2file writes them to a text file.
Imports System.IO

Public Class Traffic_Lite
    ''' <summary>
    ''' Countdown in timer ticks before queued commands are sent; 0 means nothing is scheduled.
    ''' </summary>
    Private UpdateTO As Integer = 0
    ''' <summary>
    ''' Pending commands keyed by command letter, so only the latest value for each key is kept.
    ''' </summary>
    Private updatelist As New Collections.Specialized.NameValueCollection
    ''' <summary>
    ''' Raw reading that corresponds to zero load; older firmware subtracts it before dividing by
    ''' cal.
    ''' </summary>
    Private myzero As Integer
    Private firmwareVersion As Single
    ''' <summary>
    ''' Raw counts per tenth of a tonne above myzero; 0 disables the load display in the tick.
    ''' </summary>
    Private cal As Integer
    Private mainChan As Integer
    Private tt As New ToolTip
    Private loggerAddr As String
    Private tt2 As New ToolTip

    ''' <summary>
    ''' Each edit sets the countdown back to 3, so commands go out only after three ticks pass with
    ''' no further edits. The old entry is removed before Add because NameValueCollection.Add on an
    ''' existing key would append a second value to it. The replaced key then moves to the end of
    ''' the send order.
    ''' </summary>
    Private Sub add2ul(ByVal cmd As String, ByVal valu As String)
        ' adds to the update list UpdateList
        ' assumes UpdateList is a collection object
        UpdateTO = 3
        If updatelist.Get(cmd) IsNot Nothing Then
            updatelist.Remove(cmd)
        End If
        updatelist.Add(cmd, valu)
    End Sub

    ''' <summary>
    ''' Writes a "Key:value" text snapshot of the current settings to Documents\FSU_Configs, named
    ''' after the crane ID. Booleans are written as True/False.
    ''' </summary>
    Private Sub config2file()
        Dim mydocs, fname As String
        Dim strm As StreamWriter
        mydocs = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)
        If (IO.Directory.Exists(mydocs & "\FSU_Configs") = False) Then
            IO.Directory.CreateDirectory(mydocs & "\FSU_Configs")
        End If
        fname = mydocs & "\FSU_Configs\TrafficLite-" & craneid.Text & ".txt"
        Try
            ' The ID text becomes part of the file name, so the path is normalised and must still
            ' lie inside the config folder. An ID containing "..\" segments resolves outside it,
            ' and the method returns without writing.
            Dim configDir As String = Path.GetFullPath(mydocs & "\FSU_Configs") & Path.DirectorySeparatorChar
            fname = Path.GetFullPath(fname)
            If Not fname.StartsWith(configDir, StringComparison.OrdinalIgnoreCase) Then
                Exit Sub
            End If
            strm = New StreamWriter(fname)
        Catch ex As Exception
            Exit Sub
        End Try
        strm.WriteLine("ID:" & craneid.Text)
        strm.WriteLine("FW:" & tb_fw_ver.Text)
        strm.WriteLine("Zero:" & myzero)
        strm.WriteLine("Cal:" & cal)
        strm.WriteLine("Limit1:" & tbOl1.Text)
        strm.WriteLine("Limit2:" & tbOl2.Text)
        strm.WriteLine("Limit3:" & tbOl3.Text)
        strm.WriteLine("Limit4:" & tbOl4.Text)
        strm.WriteLine("Invert1:" & cb_invert1.Checked)
        strm.WriteLine("Invert2:" & cb_invert2.Checked)
        strm.WriteLine("Invert3:" & cb_invert3.Checked)
        strm.WriteLine("Invert4:" & cb_invert4.Checked)
        strm.WriteLine("Cumulative mode:" & rbCumulative.Checked)
        strm.WriteLine("Input:" & mainChan)
        strm.WriteLine("Bound2:" & loggerAddr)
        strm.Close()
    End Sub

    ''' <summary>
    ''' Sets each control from a device read, with a 100 ms Wait between requests. Setting the
    ''' controls fires their change handlers, which queue commands, and those are discarded at the
    ''' end.
    ''' </summary>
    Sub Populate()
        ' reads all the stuff from the FSU that we like to show the user
        ' and updates the controls
        Dim tempVar As Integer
        Dim xx As String = ""

        ' Disabling tc and the timer stops a tick from interleaving its own reads with these.
        Cursor = Cursors.WaitCursor
        tc.Enabled = False
        UpdateTimer.Enabled = False
        Wait(100)
        bt.SetP("<", "")
        Wait(100)
        craneid.Text = bt.GetP("i", 1500)
        Wait(100)
        tb_fw_ver.Text = bt.GetP("v", 1500)
        Try
            ' If the version text does not parse, firmwareVersion keeps its previous value
            ' (initially 0), which selects the older load formula and skips the binding read.
            firmwareVersion = CSng(tb_fw_ver.Text)
        Catch ex As System.Exception
        End Try
        Wait(100)
        myzero = SafeVal(bt.GetP("z", 1500), 0, 32768)
        Wait(100)
        bt.SetP("<", "")
        Wait(100)
        cal = SafeVal(bt.GetP("c", 1500), 0, 32768)
        Wait(100)

        ' The device stores limits in tenths of a tonne, so a reply of 105 is shown as 10.5.
        tbOl1.Text = SafeVal(bt.GetP("o1", 1500), 0, 10000) / 10
        Wait(100)
        tbOl2.Text = SafeVal(bt.GetP("o2", 1500), 0, 10000) / 10
        Wait(100)
        tbOl3.Text = SafeVal(bt.GetP("o3", 1500), 0, 10000) / 10
        Wait(100)
        tbOl4.Text = SafeVal(bt.GetP("o4", 1500), 0, 10000) / 10
        Wait(100)
        cb_invert1.Checked = False
        ' Only a reply of exactly "1" checks the box; any other reply, including a timeout, leaves
        ' it cleared.
        If bt.GetP("w1", 1500) = "1" Then cb_invert1.Checked = True
        Wait(100)
        cb_invert2.Checked = False
        If bt.GetP("w2", 1500) = "1" Then cb_invert2.Checked = True
        Wait(100)
        cb_invert3.Checked = False
        If bt.GetP("w3", 1500) = "1" Then cb_invert3.Checked = True
        Wait(100)
        bt.SetP("<", "")
        Wait(100)
        cb_invert4.Checked = False
        If bt.GetP("w4", 1500) = "1" Then cb_invert4.Checked = True
        Wait(100)
        bt.Flush()
        Wait(100)
        Try
            ' mainChan is updated only when the reply parses; a bad reply is treated as mode 0
            ' (analog) for the controls, but mainChan keeps its old value.
            tempVar = CInt(bt.GetP("h", 1500))
            mainChan = tempVar
        Catch ex As Exception
            tempVar = 0
        End Try
        ' Values outside 0 to 3 match no block and leave the mode controls as they were. Frequency
        ' mode uses a smaller progress-bar range of 6500.
        If tempVar = 0 Then
            rbQlink.Checked = False
            rbAnalog.Checked = True
            rbFreq.Checked = False
            rbRemote.Checked = False
            tbWhichLogger.Visible = False
            bPickLogger.Visible = False
            pb_raw.Maximum = 32768
        End If
        If tempVar = 1 Then
            rbQlink.Checked = True
            rbAnalog.Checked = False
            rbFreq.Checked = False
            rbRemote.Checked = False
            tbWhichLogger.Visible = False
            bPickLogger.Visible = False
            pb_raw.Maximum = 32768
        End If
        If tempVar = 2 Then
            rbQlink.Checked = False
            rbAnalog.Checked = False
            rbFreq.Checked = True
            rbRemote.Checked = False
            tbWhichLogger.Visible = False
            bPickLogger.Visible = False
            pb_raw.Maximum = 6500
        End If
        If tempVar = 3 Then
            rbQlink.Checked = False
            rbAnalog.Checked = False
            rbFreq.Checked = False
            rbRemote.Checked = True
            tbWhichLogger.Visible = True
            bPickLogger.Visible = True
            pb_raw.Maximum = 32768
        End If
        Wait(100)
        ' "0" means cumulative outputs; any other reply selects single-output mode.
        If bt.GetP("p", 1500) = "0" Then
            rbSingle.Checked = False
            rbCumulative.Checked = True
        Else
            rbSingle.Checked = True
            rbCumulative.Checked = False
        End If
        Wait(100)
        bt.SetP("<", "")
        Wait(100)
        If firmwareVersion > 1.1 Then
            ' added binding capability in version 1.2
            loggerAddr = bt.GetP("m", 1500)
            ' A reply longer than 4 characters counts as a bound address, and the code looks for
            ' it inside the entries of bt.radios.
            If loggerAddr.Length > 4 Then
                For i = 0 To bt.radios.Count - 1
                    xx = bt.radios.Item(i)
                    If xx.Contains(loggerAddr) Then
                        Exit For
                    End If
                Next
                ' After the loop, xx holds either the matching entry or the last one scanned (""
                ' if the list is empty), so the match is tested again before the name is used.
                If xx.Contains(loggerAddr) Then
                    tbWhichLogger.Text = "Bound to " & GetBTName(xx)
                Else
                    tbWhichLogger.Text = "Bound"
                End If
            Else
                tbWhichLogger.Text = "Unbound"
            End If
            Wait(100)
        End If
        config2file()
        ' Clearing here throws away the commands that the change handlers queued while the
        ' controls were being filled, so the values just read are not written back. UpdateTO is
        ' still counting, but when it expires the send loop finds nothing to do.
        updatelist.Clear()
        UpdateTimer.Enabled = True
        Cursor = Cursors.Default
        tc.Enabled = True
    End Sub

    Private Sub Form1_close(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Disposed
        TopLevelControl.Cursor = Cursors.WaitCursor
        ' Pending updates get a countdown of 1 and the tick is run at once to send them before the
        ' timer stops.
        If UpdateTO > 0 Then
            UpdateTO = 1
            UpdateTimer_Tick(Me, Nothing)
        End If
        TopLevelControl.Cursor = Cursors.Default
        UpdateTimer.Enabled = False
        KillTheApp()
    End Sub

    ''' <summary>
    ''' Each tick polls the device, updates the load display and outputs, and flushes the update
    ''' list when the countdown expires.
    ''' </summary>
    Private Sub UpdateTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UpdateTimer.Tick
        Dim newval As Integer
        Dim myload As Single
        Dim s As String
        Dim ix As Integer
        Dim strToSend As String
        ' The tick can block for several seconds on link reads and Waits. Disabling the timer
        ' stops ticks from overlapping, and it is re-enabled at the end while a device is connected.
        UpdateTimer.Enabled = False
        Try
            ' The raw bar is hidden in Qlink and frequency modes.
            If rbQlink.Checked Or rbFreq.Checked Then
                pb_raw.Visible = False
                pb_red.Visible = False
            Else
                pb_raw.Visible = True
            End If
            ' A cal of 0 would divide by zero in the older formula, so no load is read until cal
            ' is set.
            If cal > 0 Then
                s = bt.GetP("?1", 1500)
                Try
                    newval = CInt(s)
                    ' Newer firmware reports the load itself, in thousandths of a tonne (12345
                    ' becomes 12.3 t). Older firmware sends a raw value: with newval 20000, myzero
                    ' 4000 and cal 100 the load is (16000/100)/10 = 16.0 t.
                    If firmwareVersion > 1.1 Then
                        myload = Math.Round(newval / 1000, 1)
                    Else
                        myload = Math.Round(((newval - myzero) / cal) / 10, 1)
                    End If
                    cload.Text = Format(myload, "0.0") & "t"
                    Wait(100)
                    newval = SafeVal(bt.GetP("r", 1500), pb_raw.Minimum, pb_raw.Maximum)
                Catch ex As System.Exception
                    ' A reply that does not parse keeps the bar where it was, and myload stays 0
                    ' for this tick.
                    newval = pb_raw.Value
                End Try
                ' The limit texts are converted to numbers for the comparison, and the first
                ' matching Case wins. A load exactly equal to a limit falls in the lower range,
                ' e.g. 10.0 with limit 2 at 10 selects output 1. This relies on the limits being
                ' ascending. A non-numeric limit throws here, and the outer Catch skips the rest
                ' of this tick's display update.
                Select Case myload
                    Case Is < tbOl1.Text
                        tbOl1.BackColor = Color.White
                        tbOl2.BackColor = Color.White
                        tbOl3.BackColor = Color.White
                        tbOl4.BackColor = Color.White
                        rbOut_1.Checked = False
                        rbOut_2.Checked = False
                        rbOut_3.Checked = False
                        rbOut_4.Checked = False
                    Case tbOl1.Text To tbOl2.Text
                        tbOl1.BackColor = Color.Red
                        tbOl2.BackColor = Color.White
                        tbOl3.BackColor = Color.White
                        tbOl4.BackColor = Color.White
                        rbOut_1.Checked = True
                        rbOut_2.Checked = False
                        rbOut_3.Checked = False
                        rbOut_4.Checked = False
                    ' Single mode lights only the highest output reached; cumulative lights every
                    ' output below it as well. With limits 5, 10, 15, 20 and a load of 12 t,
                    ' single turns on output 2 only, while cumulative turns on outputs 1 and 2.
                    Case tbOl2.Text To tbOl3.Text
                        tbOl2.BackColor = Color.Red
                        tbOl3.BackColor = Color.White
                        tbOl4.BackColor = Color.White
                        rbOut_2.Checked = True
                        rbOut_3.Checked = False
                        rbOut_4.Checked = False
                        If rbSingle.Checked = True Then
                            tbOl1.BackColor = Color.White
                            rbOut_1.Checked = False
                        Else
                            tbOl1.BackColor = Color.Red
                            rbOut_1.Checked = True
                        End If
                    Case tbOl3.Text To tbOl4.Text
                        tbOl3.BackColor = Color.Red
                        tbOl4.BackColor = Color.White
                        rbOut_3.Checked = True
                        rbOut_4.Checked = False
                        If rbSingle.Checked = True Then
                            tbOl1.BackColor = Color.White
                            rbOut_1.Checked = False
                            tbOl2.BackColor = Color.White
                            rbOut_2.Checked = False
                        Else
                            tbOl1.BackColor = Color.Red
                            tbOl2.BackColor = Color.Red
                            rbOut_1.Checked = True
                            rbOut_2.Checked = True
                        End If
                    Case Is > tbOl4.Text
                        tbOl4.BackColor = Color.Red
                        rbOut_4.Checked = True
                        If rbSingle.Checked = True Then
                            tbOl1.BackColor = Color.White
                            rbOut_1.Checked = False
                            tbOl2.BackColor = Color.White
                            rbOut_2.Checked = False
                            tbOl3.BackColor = Color.White
                            rbOut_3.Checked = False
                        Else
                            tbOl1.BackColor = Color.Red
                            tbOl2.BackColor = Color.Red
                            tbOl3.BackColor = Color.Red
                            rbOut_1.Checked = True
                            rbOut_2.Checked = True
                            rbOut_3.Checked = True
                        End If
                End Select
                ' The value is limited to the bar's current range before it is assigned, because
                ' ProgressBar.Value throws outside Minimum..Maximum.
                If newval < 0 Then newval = 0
                If newval > pb_raw.Maximum Then newval = pb_raw.Maximum
                pb_raw.Value = newval
                ' pb_red is shown when the raw value is above 32200.
                If newval > 32200 Then
                    pb_red.Visible = True
                Else
                    pb_red.Visible = False
                End If
            Else
                cload.Text = "-----"
            End If
            If rbRemote.Checked Then
                ' in remote / hoistnet mode
                Select Case bt.GetP(".", 1500)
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
        Catch
        End Try

        ' deal with updates
        If UpdateTO > 0 Then
            ' When the countdown reaches zero, the snapshot is written first and then the queued
            ' commands are sent oldest first, one second apart.
            UpdateTO -= 1
            If UpdateTO = 0 Then
                Wait(1000)
                config2file()
                Do While updatelist.Count > 0
                    Me.Text = "TrafficLite..."
                    ' DoEvents lets handlers run during the send, and they may add entries. The
                    ' loop re-checks Count, so those entries are sent in the same pass.
                    System.Windows.Forms.Application.DoEvents()
                    If updatelist.Count = 0 Then Exit Do
                    ' first extract the keys from the name/value pairs
                    ' commands in updatelist
                    s = updatelist.Keys(0).ToString
                    strToSend = updatelist(0).ToString
                    updatelist.Remove(s)
                    bt.SetP(s, strToSend)
                    Wait(1000)
                    Me.Text = "TrafficLite"
                Loop
                updatelist.Clear()
            End If
        End If
        ' Polling resumes only while a device is connected, so a lost connection stops the timer
        ' until something re-enables it.
        If bt.ConnectedDevice <> "" Then UpdateTimer.Enabled = True
    End Sub

    Private Sub Traffic_Lite_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Ctrl+D (character 4) opens term.
        If e.KeyChar = Chr(4) Then
            term.Show()
        End If
    End Sub

    Private Sub Traffic_Lite_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        AppActiveForm = "TrafficLite"
        Dim appVer As System.Version
        appVer = System.Reflection.Assembly.GetExecutingAssembly.GetName.Version
        Me.Text = "FSU " & appVer.ToString(3)
        ' Shows the current firmwareVersion, which is 0 until Populate parses a version.
        tb_fw_ver.Text = firmwareVersion
        tt.SetToolTip(pbCheckit, "Checkit diagnostics")
        tt.Active = True
        tt.InitialDelay = 200
        tt2.SetToolTip(pbManual, "Installation manual")
        tt2.Active = True
        tt2.InitialDelay = 200
    End Sub

    Private Sub craneid_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles craneid.TextChanged
        add2ul("I", craneid.Text)
    End Sub

    ''' <summary>
    ''' Queues the input-mode command H (0 analog, 1 Qlink, 2 frequency, 3 remote) and adjusts the
    ''' bar range and the logger controls. Every mode except remote also queues M with an empty
    ''' value. Switching modes fires the handlers of both radio buttons, but add2ul keeps a single H
    ''' entry.
    ''' </summary>
    Private Sub doInputMode()
        If rbAnalog.Checked Then
            add2ul("H", "0")
            add2ul("M", "")
            tbWhichLogger.Text = ""
            pb_raw.Maximum = 32768
            tbWhichLogger.Visible = False
            bPickLogger.Visible = False
        End If
        If rbQlink.Checked Then
            pb_raw.Maximum = 32768
            add2ul("H", "1")
            add2ul("M", "")
            tbWhichLogger.Text = ""
            tbWhichLogger.Visible = False
            bPickLogger.Visible = False
        End If
        If rbFreq.Checked Then
            add2ul("H", "2")
            add2ul("M", "")
            tbWhichLogger.Text = ""
            pb_raw.Maximum = 6500
            tbWhichLogger.Visible = False
            bPickLogger.Visible = False
        End If
        If rbRemote.Checked Then
            add2ul("H", "3")
            pb_raw.Maximum = 32768
            tbWhichLogger.Visible = True
            bPickLogger.Visible = True
        End If
    End Sub

    Private Sub rbAnalog_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbAnalog.CheckedChanged
        doInputMode()
    End Sub

    Private Sub rbQlink_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbQlink.CheckedChanged
        doInputMode()
    End Sub

    Private Sub tbOl1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbOl1.TextChanged
        Try
            ' Converts tonnes to tenths, so "10.5" is queued as O1=105. The handler runs on every
            ' keystroke, so partial text such as "" or "." shows the message.
            add2ul("O1", CInt(tbOl1.Text * 10).ToString)
        Catch ex As Exception
            MsgBox("Sorry, I couldn't make sense of the output 1 value you entered." & vbCrLf & "Please enter a value in tons, eg 10.5", MsgBoxStyle.Exclamation, "Bad value")
        End Try
    End Sub

    Private Sub tbOl2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbOl2.TextChanged
        Try
            add2ul("O2", CInt(tbOl2.Text * 10).ToString)
        Catch ex As Exception
            MsgBox("Sorry, I couldn't make sense of the output 2 value you entered." & vbCrLf & "Please enter a value in tons, eg 10.5", MsgBoxStyle.Exclamation, "Bad value")
        End Try
    End Sub

    Private Sub tbOl3_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbOl3.TextChanged
        Try
            add2ul("O3", CInt(tbOl3.Text * 10).ToString)
        Catch ex As Exception
            MsgBox("Sorry, I couldn't make sense of the output 3 value you entered." & vbCrLf & "Please enter a value in tons, eg 10.5", MsgBoxStyle.Exclamation, "Bad value")
        End Try
    End Sub

    Private Sub tbOl4_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbOl4.TextChanged
        Try
            add2ul("O4", CInt(tbOl4.Text * 10).ToString)
        Catch ex As Exception
            MsgBox("Sorry, I couldn't make sense of the output 4 value you entered." & vbCrLf & "Please enter a value in tons, eg 10.5", MsgBoxStyle.Exclamation, "Bad value")
        End Try
    End Sub

    Private Sub cb_invert1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_invert1.CheckedChanged
        If cb_invert1.Checked Then
            add2ul("W1", "1")
        Else
            add2ul("W1", "0")
        End If
    End Sub

    Private Sub cb_invert2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_invert2.CheckedChanged
        If cb_invert2.Checked Then
            add2ul("W2", "1")
        Else
            add2ul("W2", "0")
        End If
    End Sub

    Private Sub cb_invert3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_invert3.CheckedChanged
        If cb_invert3.Checked Then
            add2ul("W3", "1")
        Else
            add2ul("W3", "0")
        End If
    End Sub

    Private Sub cb_invert4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_invert4.CheckedChanged
        If cb_invert4.Checked Then
            add2ul("W4", "1")
        Else
            add2ul("W4", "0")
        End If
    End Sub

    ''' <summary>
    ''' Shift+click edits the zero by hand and queues it, so it is sent on a later tick. A normal
    ''' click sets zero on the device immediately from measured readings.
    ''' </summary>
    Private Sub BZero_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BZero.Click
        Dim mylval As Long
        Dim reading As Integer

        ' zero is the ADC reading with no load
        If My.Computer.Keyboard.ShiftKeyDown Then
            ManualZero.tbMan_Zero.Text = bt.GetP("z", 1500)
            If ManualZero.ShowDialog() = Windows.Forms.DialogResult.OK Then
                If myIsNumeric(ManualZero.tbMan_Zero.Text) = True Then
                    add2ul("Z", ManualZero.tbMan_Zero.Text)
                    myzero = CInt(ManualZero.tbMan_Zero.Text)
                End If
            End If
        Else
            TopLevelControl.Cursor = Cursors.WaitCursor
            UpdateTimer.Enabled = False
            ' Z is set to 0 first, then the code waits 4 s before taking readings.
            bt.SetP("Z", "0")
            Wait(4000)
            mylval = 0
            ' Takes 20 readings 200 ms apart, bounded 0 to 65535, and averages them; a total of
            ' 160000 gives a zero of 8000. The result is sent at once rather than queued.
            For i = 1 To 20
                Wait(200)
                reading = SafeVal(bt.GetP("r", 1500), 0, 65535)
                mylval += reading
            Next
            mylval = CLng(mylval / 20)
            Wait(200)
            bt.SetP("Z", mylval)
            myzero = mylval
            Wait(200)
        End If
        UpdateTimer.Enabled = True
        config2file()
        TopLevelControl.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Shift+click edits cal by hand and queues it. Otherwise cal is computed from a known load on
    ''' the hook and sent immediately.
    ''' </summary>
    Private Sub bcal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bcal.Click
        ' tell the 1500 it's cal factor is myval
        ' you would need a load at 80% of the cranes rated capacity
        ' cal is the increase over zero volts for each ton of weight
        Dim myval As Integer
        Dim calx As Double
        ' This local shadows the cload label, which is why the label is reached through Me.cload.
        Dim cload As String
        Dim newl As Long
        UpdateTimer.Enabled = False
        If My.Computer.Keyboard.ShiftKeyDown Then
            Manual_Cal.tbMan_Cal.Text = bt.GetP("c", 1500)
            If Manual_Cal.ShowDialog() = Windows.Forms.DialogResult.OK Then
                If myIsNumeric(Manual_Cal.tbMan_Cal.Text) = True Then
                    add2ul("C", Manual_Cal.tbMan_Cal.Text)
                    cal = CInt(Manual_Cal.tbMan_Cal.Text)
                End If
            End If
        Else
            ' The default answer is the displayed load with its trailing "t" removed. Cancel
            ' returns "" and aborts.
            cload = InputBox("Current load", "Change value", Me.cload.Text.Substring(0, Me.cload.Text.Length - 1))
            If cload.Length = 0 Then
                UpdateTimer.Enabled = True
                Exit Sub
            End If
            TopLevelControl.Cursor = Cursors.WaitCursor
            Try
                calx = CDbl(cload) * 10
            Catch ex As System.Exception
                TopLevelControl.Cursor = Cursors.Default
                MsgBox("Sorry, couldn't make sense of " & cload & ", try again and enter the load in tons", MsgBoxStyle.Exclamation)
                UpdateTimer.Enabled = True
                Exit Sub
            End Try
            ' The load is held in tenths, so anything above 3000 t is rejected, and anything under
            ' 0.3 t is rejected below.
            If calx > 30000 Then
                TopLevelControl.Cursor = Cursors.Default
                MsgBox("Either this is the worlds biggest crane or you mistyped the load on the hook!", MsgBoxStyle.Exclamation)
                UpdateTimer.Enabled = True
                Exit Sub
            End If
            If calx < 0 Then calx = 0
            myval = calx
            If myval < 3 Then
                TopLevelControl.Cursor = Cursors.Default
                MsgBox(cload & " is too small a load to do a clalibration with, you really should be lifting 80% of the rated load of the crane.")
                UpdateTimer.Enabled = True
                Exit Sub
            End If
            For i = 1 To 20
                Wait(200)
                newl = newl + SafeVal(bt.GetP("r", 1500), 0, 32768)
            Next
            newl = CLng(newl / 20)
            Wait(200)
            ' cal is raw counts per tenth of a tonne above zero. With an average of 24000, myzero
            ' 4000 and a 10.0 t load (myval 100), cal = 20000/100 = 200. The tick then gives
            ' (20000/200)/10 = 10.0 t.
            myval = CInt((newl - CInt(myzero)) / myval)
            ' A result of 0 aborts; results from 1 to 19 are still used, after a warning about
            ' accuracy.
            If myval < 20 Then
                If myval = 0 Then
                    TopLevelControl.Cursor = Cursors.Default
                    MsgBox("Either you don't have enough load on the hook for this calibration or there is a problem with the load sensor", MsgBoxStyle.Exclamation)
                    UpdateTimer.Enabled = True
                    Exit Sub
                End If
                TopLevelControl.Cursor = Cursors.Default
                MsgBox("While this calibration will work, it won't be very accurate." & vbCrLf & "Either lift a bigger load or adjust the gain of the load sensor.", MsgBoxStyle.Information)
            End If
            bt.SetP("C", myval.ToString)
            Wait(200)
            cal = myval
            TopLevelControl.Cursor = Cursors.Default
        End If
        config2file()
        UpdateTimer.Enabled = True
    End Sub

    ''' <summary>
    ''' Presets zero and cal for a 0-10V input, given the hoist's rated capacity in tonnes; a
    ''' trailing "T" is stripped.
    ''' </summary>
    Private Sub b_ControlPro_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles b_ControlPro.Click
        Dim mult As Double
        Dim myload As String

        If MsgBox("This will configure this input chanel for connection to a Konecranes Control Pro 0-10V signal.", MsgBoxStyle.OkCancel Or MsgBoxStyle.Question, "Are you sure?") = MsgBoxResult.Cancel Then Exit Sub
        UpdateTimer.Enabled = False
        myload = InputBox("Rated capacity of this hoist in tons, eg (6.5)", "Hoist capacity", "10.0")
        If myload = "" Then
            UpdateTimer.Enabled = True
            Exit Sub
        End If
        If myload.Substring(myload.Length - 1).ToUpper = "T" Then myload = myload.Substring(0, myload.Length - 1)
        Try
            mult = CDbl(myload) * 10
        Catch ex As System.Exception
            MsgBox("Sorry, couldn't make sense of " & myload & ", try again and enter the load in tons", MsgBoxStyle.Exclamation)
            UpdateTimer.Enabled = True
            Exit Sub
        End Try
        ' Rejects zero and negative capacities before the division.
        If mult < 0.1 Then
            MsgBox("Sorry, couldn't make sense of " & myload & ", try again and enter the load in tons", MsgBoxStyle.Exclamation)
            UpdateTimer.Enabled = True
            Exit Sub
        End If
        ' For a capacity of 10 t, mult is 100 and cal = CInt(118.5) = 118, since CInt rounds
        ' halves to even. Both values are queued, not sent directly.
        cal = CInt(11850 / mult)
        myzero = 4000
        add2ul("Z", "4000")
        add2ul("C", cal.ToString)
        config2file()
        UpdateTimer.Enabled = True
    End Sub

    Private Sub rbSingle_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbSingle.CheckedChanged
        If rbSingle.Checked Then
            add2ul("P", "1")
        Else
            add2ul("P", "0")
        End If
    End Sub

    ''' <summary>
    ''' Both handlers look at rbSingle, so either one queues P=1 for single and P=0 for cumulative,
    ''' which matches how Populate reads p. The duplicate entry is replaced.
    ''' </summary>
    Private Sub rbCumulative_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbCumulative.CheckedChanged
        If rbSingle.Checked Then
            add2ul("P", "1")
        Else
            add2ul("P", "0")
        End If
    End Sub

    ''' <summary>
    ''' Shift+click opens the same manual-cal dialog as bcal. Otherwise, after confirmation, the
    ''' code queues cal 1 and zero 0.
    ''' </summary>
    Private Sub bReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bReset.Click
        UpdateTimer.Enabled = False
        If My.Computer.Keyboard.ShiftKeyDown Then
            Manual_Cal.tbMan_Cal.Text = bt.GetP("c", 1500)
            If Manual_Cal.ShowDialog = Windows.Forms.DialogResult.OK Then
                If myIsNumeric(Manual_Cal.tbMan_Cal.Text) = True Then
                    add2ul("C", Manual_Cal.tbMan_Cal.Text)
                    cal = CInt(Manual_Cal.tbMan_Cal.Text)
                End If
            End If
        Else
            Select Case MsgBox("You may be about to do something stupid!" & vbCrLf & "Are you sure you want to reset the calibration on this TrafficLite?", MsgBoxStyle.Exclamation Or MsgBoxStyle.YesNo, "Warning!")
                Case MsgBoxResult.Yes
                    TopLevelControl.Cursor = Cursors.WaitCursor
                    add2ul("C", "1")
                    add2ul("Z", "0")
                    myzero = 0
                    cal = 1
                    ' add2ul has just set the countdown to 3; forcing it to 1 sends the reset on
                    ' the next tick.
                    UpdateTO = 1
            End Select
        End If
        UpdateTimer.Enabled = True
        TopLevelControl.Cursor = Cursors.Default
    End Sub

    Private Sub rbFreq_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbFreq.CheckedChanged
        doInputMode()
    End Sub

    Private Sub bPickLogger_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bPickLogger.Click
        ' Shift+click shows the raw bound address read from m instead of opening the picker.
        If My.Computer.Keyboard.ShiftKeyDown = True Then
            MsgBox("Bound to " & bt.GetP("m", 1500))
        Else
            If (PickLogger.ShowDialog("") = Windows.Forms.DialogResult.OK) Then
                PickLogger.Hide()
            End If
        End If
    End Sub

    Private Sub tc_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tc.SelectedIndexChanged

    End Sub

    Private Sub rbRemote_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbRemote.CheckedChanged
        doInputMode()
    End Sub

    Private Sub pbCheckit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbCheckit.Click
        ' The 250 ms Wait gives the wizard time to show before its checks are started.
        ConfigWizard.Show()
        Wait(250)
        ConfigWizard.doChecks("TrafficLite")
    End Sub

    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbManual.Click
        ' Opens the manual from the doc folder beside the executable, using the file's associated
        ' viewer.
        System.Diagnostics.Process.Start(Application.StartupPath & "\doc\TrafficLite.pdf")
    End Sub
End Class
