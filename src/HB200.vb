' Provides a settings form for a load-display unit that it reaches through the shared `bt` link,
' where each setting is addressed by number. Populate switches the poll timer off, reads every
' setting into the controls, then discards the writes that those control changes queued. After
' that, control handlers queue writes through add2ul, and the timer tick sends them once the
' countdown runs out. The tick also polls link status and the live load, and on every sixth tick
' it reads the overload figures, zero and gain. Zeroing and calibration talk to the unit directly
' with the timer switched off, so that polling does not mix with their reads.
Imports System.IO

Public Class HB200
    ''' <summary>
    ''' Countdown in timer ticks before queued writes are sent. add2ul sets it to 4 on every edit,
    ''' so a run of edits goes out together four ticks after the last one.
    ''' </summary>
    Private updateTO As Integer
    ''' <summary>
    ''' Pending writes, keyed by setting number as text, with the value as text. add2ul keeps only
    ''' one entry per key.
    ''' </summary>
    Dim updatelist As New System.Collections.Specialized.NameValueCollection
    Declare Function SendMessage Lib "user32" Alias "SendMessageA" (ByVal hwnd As Integer, ByVal wMsg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer
    Private tt2 As New ToolTip
    ''' <summary>
    ''' Zero reading from setting 11. A value of 0 makes the tick show "No Zero" for input indexes 1
    ''' and 2.
    ''' </summary>
    Private z As Integer
    Private mainChan As Integer
    ''' <summary>
    ''' Gain from setting 12. A value between 0.99 and 1.01 makes the tick show "No Cal" for input
    ''' indexes 1 and 2.
    ''' </summary>
    Private calVal As Double
    ''' <summary>
    ''' Firmware version parsed in Populate. It gates which controls and settings are used, and a
    ''' version that fails to parse is stored as 0.
    ''' </summary>
    Private fwVer As Single
    Private displayUnits As String = "kg"
    Dim tabMan As New clsTabManager

    ''' <summary>
    ''' Copies the rbmlb choice into displayUnits and onto every unit label. It is called after
    ''' Populate reads setting 61 and whenever rbmKg changes.
    ''' </summary>
    Private Sub updateUnits()
        If Me.rbmlb.Checked Then
            displayUnits = "lb"
        Else
            displayUnits = "kg"
        End If
        Me.lH5.Text = displayUnits
        Me.lh7.Text = displayUnits
        Me.ll1.Text = displayUnits
        Me.ll2.Text = displayUnits
        Me.rbKg.Text = "Show " & displayUnits
    End Sub

    ''' <summary>
    ''' Averages 20 raw readings, each at least 200 ms apart, after a 2 s pause. With the pause,
    ''' this takes at least 6 s. It returns 0 if the unit stops responding, with the cursor reset
    ''' and the timer back on.
    ''' </summary>
    Public Function getHookAverage() As Long
        Dim avgVal, readVal As Long
        Dim retries As Integer
        Dim i As Integer

        Me.TopLevelControl.Cursor = Cursors.WaitCursor
        ' The timer is held off so the tick does not put its own queries on the link between these
        ' readings.
        updateTimer.Enabled = False
        utility_functions.Wait(2000)      'allow the timer to run out, or get in the way of zero

        avgVal = 0
        For i = 1 To 20
            retries = 0
            Do
                utility_Functions.Wait(200)
                readVal = bt.doGetNum(10)
                retries = retries + 1
            Loop Until readVal > -10000000 And readVal < 50000000 Or retries > 15
            If retries > 15 Then
                MsgBox("There was a problem getting an average value, the unit didn't respond.", vbExclamation, "A problem")
                Me.TopLevelControl.Cursor = Cursors.Default
                updateTimer.Enabled = True
                Return 0
            End If
            avgVal = avgVal + readVal
        Next
        ' The sum is divided as a Double and rounded back into the Long. For example, a sum of
        ' 2,000,040 gives 100,002.
        avgVal = avgVal / 20
        updateTimer.Enabled = True
        utility_Functions.Wait(200)
        Me.TopLevelControl.Cursor = Cursors.Default
        Return avgVal
    End Function

    ''' <summary>
    ''' Any earlier value for the same setting is replaced. For example, typing "AB" into the ID box
    ''' first queues 1="A", which is then replaced by 1="AB". Each call also restarts the countdown.
    ''' </summary>
    Private Sub add2ul(ByVal cmd As Integer, ByVal valu As String)
        updateTO = 4
        If Not updatelist.Get(cmd.ToString) Is Nothing Then
            updatelist.Remove(cmd)
        End If
        updatelist.Add(cmd, valu)
    End Sub

    Private Sub tb_Equipment_ID_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tb_Equipment_ID.TextChanged
        add2ul(1, tb_Equipment_ID.Text)
    End Sub

    ''' <summary>
    ''' Does nothing at all while term is visible. The local i is Static, so it counts ticks across
    ''' calls.
    ''' </summary>
    Private Sub updateTimer_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles updateTimer.Tick
        Dim myID As Integer
        Dim value As String
        Static Dim i As Integer
        Dim valF As Single

        If Not term.Visible Then

            If Not tbBound.Text = "Unbound" Then
                bBind2.Enabled = True
                ' Setting 54 returns a status code from 0 to 4. Any other reply leaves the status
                ' box as it was.
                value = bt.doGet(54, 1500)
                Select Case value
                    Case Is = "0"
                        tb_BTStatus.Text = "Disconnected"
                    Case Is = "1"
                        tb_BTStatus.Text = "Connecting"
                    Case Is = "2"
                        tb_BTStatus.Text = "Waiting"
                    Case Is = "3"
                        tb_BTStatus.Text = "Online"
                    Case Is = "4"
                        tb_BTStatus.Text = "Hanging up"
                End Select
            Else
                tb_BTStatus.Text = ""
                bBind2.Enabled = False
            End If

            utility_Functions.Wait(100)

            If Not tbBound2.Text = "Unbound" Then
                value = bt.doGet(55, 1500)
                Select Case value
                    Case Is = "0"
                        tb_BTStatus2.Text = "Disconnected"
                    Case Is = "1"
                        tb_BTStatus2.Text = "Connecting"
                    Case Is = "2"
                        tb_BTStatus2.Text = "Waiting"
                    Case Is = "3"
                        tb_BTStatus2.Text = "Online"
                    Case Is = "4"
                        tb_BTStatus2.Text = "Hanging up"
                End Select
            Else
                tb_BTStatus2.Text = ""
            End If

            utility_Functions.Wait(100)

            Try
                ' The reply is rounded by CInt. If the query or the conversion throws, valF stays
                ' at 0, because it is a fresh local on each tick.
                value = bt.GetP("?1", 1500)
                valF = CInt(value)
            Catch
            End Try


            ' Input indexes 1, 2, 3 and 5 go through the zero and calibration checks. Index 3 and
            ' index 5 skip both checks because of the index<3 tests, and every other index always
            ' shows the load.
            If cbInput.SelectedIndex = 1 Or cbInput.SelectedIndex = 2 Or cbInput.SelectedIndex = 3 Or cbInput.SelectedIndex = 5 Then
                If (z = 0) And (cbInput.SelectedIndex < 3) Then
                    tb_h1_load.Text = "No Zero"
                    tb_h1_load.ForeColor = Color.Orange
                Else
                    If (calVal > 0.99 And calVal < 1.01) And (cbInput.SelectedIndex < 3) Then ' this must be a loadcell type input
                        tb_h1_load.Text = "No Cal"
                        tb_h1_load.ForeColor = Color.Orange
                    Else
                        tb_h1_load.ForeColor = Color.DarkGray
                        If Me.rbTons.Checked Then
                            ' Tons are lb/2000 or kg/1000. For example, 4560 lb gives 2.28, which
                            ' shows as "2.3 t" here and as "2.28 t" in the branch below.
                            Dim tempVal As Single = valF
                            If Me.rbmlb.Checked Then
                                tempVal = tempVal / 2000
                            Else
                                tempVal = tempVal / 1000
                            End If
                            tb_h1_load.Text = tempVal.ToString("0.0") & " t"
                        Else
                            tb_h1_load.Text = valF.ToString & " " & displayUnits
                        End If

                    End If
                End If
            Else
                If rbTons.Checked Then
                    Dim tempVal As Single = valF
                    If Me.rbmlb.Checked Then
                        tempVal = tempVal / 2000
                    Else
                        tempVal = tempVal / 1000
                    End If
                    tb_h1_load.Text = tempVal.ToString("0.00") & " t"
                Else
                    tb_h1_load.Text = valF.ToString & " " & displayUnits
                End If
            End If


            ' The combined value from setting 31 goes into tbcload, and tbCombinedLoad stays
            ' hidden in every branch.
            If fwVer > 4.25 Then
                If cbSum.Checked Then
                    lload2.Visible = True
                    tbcload.Visible = True
                    ll2.Visible = True
                    tbCombinedLoad.Visible = False
                    tbcload.Text = bt.doGet(31, 1500)
                Else
                    lload2.Visible = False
                    tbcload.Visible = False
                    ll2.Visible = False
                    tbCombinedLoad.Visible = False
                End If
            Else
                tbCombinedLoad.Visible = False
            End If


            'Update
            If updateTO > 0 Then
                updateTO -= 1
                If updateTO = 0 Then
                    ' The snapshot file is written before the queue is drained. DoEvents lets the
                    ' UI run, and handlers that run during it can add entries, so Count is checked
                    ' again before each one is taken.
                    config2File()
                    Do While updatelist.Count > 0
                        Me.Text = "HB200..."
                        Application.DoEvents()
                        If updatelist.Count = 0 Then Exit Do
                        ' The key text is converted to Integer for doSet. The entry is removed
                        ' before it is sent, so a failed send does not block the rest of the
                        ' queue.
                        myID = updatelist.Keys(0).ToString
                        value = updatelist.Item(0).ToString
                        updatelist.Remove(myID)
                        bt.doSet(myID, value)
                        utility_Functions.Wait(100)
                        utility_Functions.Wait(100)
                        Me.Text = "HB200"
                    Loop
                    updatelist.Clear()
                End If
            End If

            'This happens every 6 seconds
            i += 1
            ' When i reaches 6 it is reset, so this block runs on every sixth tick.
            If i > 5 Then
                i = 0
                ' Setting 26 is expected to return exactly three comma-separated fields: count,
                ' size and last. Any other field count leaves the boxes unchanged.
                Dim olar() As String = bt.doGet(26, 1500).Split(",")
                If olar.Count = 3 Then
                    tbOlCount.Text = olar(0)
                    tbOlSize.Text = olar(1)
                    tbOLLast.Text = olar(2)
                End If

                utility_Functions.Wait(100)

                Try
                    z = bt.doGetNum("11")
                    utility_Functions.Wait(100)
                    calVal = bt.doGetNum("12")
                Catch ex As Exception
                    ' These fallback values fall outside both the "No Zero" and the "No Cal"
                    ' tests, so the load keeps showing after a failed read.
                    z = 1
                    calVal = 5
                End Try

            End If
            ' Restarting the timer makes the next interval count from the end of this tick, which
            ' may have spent many 100 ms waits.
            updateTimer.Stop()
            updateTimer.Start()
        End If  ' if term not visible

    End Sub

    ''' get Data and display on screen
    Public Sub Populate()    ' get Data from Table
        Dim value As String
        Dim ibt As Integer
        Dim myString As String = ""

        Me.Cursor = Cursors.WaitCursor

        updateTimer.Enabled = False
        utility_Functions.Wait(100)
        tb_Equipment_ID.Text = bt.doGet(1, 1500)
        tb_fw.Text = bt.doGetNum(2)
        Try
            ' Implicit conversion of the text. A non-numeric reply leaves fwVer at 0, which hides
            ' or skips every version-gated feature below.
            fwVer = tb_fw.Text
        Catch ex As Exception
            MsgBox("Having trouble making sense of the firmware version of this display." & vbCrLf & _
                   "If this causes problems, try power cylcing and reconnecting.", MsgBoxStyle.Information, "Problem")
            fwVer = 0
        End Try

        Try
            z = bt.doGetNum(11)
            calVal = bt.doGetNum(12)
        Catch
        End Try
        Try
            ibt = bt.doGetNum(14)
        Catch ex As Exception
            ibt = 1
        End Try
        ' Setting 14 counts from 1 while the combo counts from 0. A failed read gives 1, which
        ' selects index 0.
        Me.cbInput.SelectedIndex = ibt - 1
        doShowHide()

        value = bt.doGet(50, 1500)
        ' A reply of four characters or fewer counts as unbound. Otherwise the reply is matched,
        ' ignoring case, as a substring of the known radios.
        If value.Length > 4 Then
            value = value.ToUpper
            For i = 0 To bt.radios.Count - 1
                myString = bt.radios(i).toupper
                If myString.Contains(value) Then Exit For
            Next
            ' The Contains test is repeated to tell whether the loop stopped on a match or ran out
            ' of radios.
            If myString.Contains(value) Then
                tbBound.Text = utility_Functions.GetBTName(myString)
            Else
                tbBound.Text = value
            End If
        Else
            tbBound.Text = "Unbound"
        End If

        value = bt.doGet(51, 1500)
        If value.Length > 4 Then
            value = value.ToUpper
            For i = 0 To bt.radios.Count - 1
                myString = bt.radios(i).toupper
                If myString.Contains(value) Then Exit For
            Next
            If myString.Contains(value) Then
                tbBound2.Text = utility_Functions.GetBTName(myString)
            Else
                tbBound2.Text = value
            End If
        Else
            tbBound2.Text = "Unbound"
        End If

        Try
            utility_Functions.setslider(tbHyst, bt.doGetNum(13))
        Catch ex As Exception
            utility_Functions.setslider(tbHyst, 1)
        End Try

        Try
            ' Sensitivity is stored inverted: slider = 31 − device value. For example, a device
            ' value of 16 gives slider 15, and tbSense_Scroll applies the same inversion when
            ' writing.
            utility_Functions.setslider(tbSense, 31 - bt.doGetNum(16))
        Catch
            utility_Functions.setslider(tbSense, 15)
        End Try

        If bt.doGetNum(17) = 1 Then
            rbNO1.Checked = True
        Else
            rbNC1.Checked = True
        End If

        Try
            ' The overload limit is stored in hundreds. For example, 200 on the device shows as
            ' 20000, and tb_ol1_TextChanged divides by 100 when writing.
            tb_ol1.Text = bt.doGetNum(15) * 100
        Catch
            'nothing to do but let the user retype the number 
        End Try

        If fwVer > 5.85! Then
            Me.rbmlb.Checked = (bt.doGet(61, 1500) = "1")
            updateUnits()
        Else
            Me.gbUnits.Visible = False
        End If

        If fwVer > 2.1! Then
            ibt = bt.doGetNum(27)
            ' A baud index outside 0 to 4 falls back to 0.
            If ibt > 4 Or ibt < 0 Then
                ibt = 0
            End If
            cbBaud.SelectedIndex = ibt
        End If

        If fwVer > 3.21! Then
            cbpersistTare.Visible = True
            ibt = bt.doGetNum(28)
            If ibt = 1 Then
                cbpersistTare.Checked = True
            Else
                cbpersistTare.Checked = False
            End If
        Else
            cbpersistTare.Visible = False
        End If

        If fwVer > 3.31! Then
            cbSum.Visible = True
            ibt = bt.doGetNum(74)
            If ibt = 1 Then
                cbSum.Checked = True
            Else
                cbSum.Checked = False
            End If
        End If

        If fwVer > 1.7! Then
            gbTons.Visible = True
            If bt.doGet(19, 1500) = "1" Then
                rbTons.Checked = True
            Else
                rbKg.Checked = True
            End If
        Else
            rbKg.Checked = True
            gbTons.Visible = False
        End If

        tbEmail.Text = bt.doGet(25, 1500)

        If tb_Equipment_ID.Text = "*" Then 'don't add this name to the list of hoists with renamed displays
            tb_Equipment_ID.Text = bt.doGet(1, 1500)
        End If


        ' The only write left queued after Populate is 104="0". It is sent once the countdown
        ' expires, and the config snapshot is written now from the freshly read values.
        updatelist.Clear()
        add2ul(104, "0")  'reset ack the HiBeam
        config2File()
        Me.Cursor = Cursors.Default
        updateTimer.Enabled = True
    End Sub

    Private Sub doChart()
        Dim v() As Integer
        Dim l() As String

        v = {80, 30, 10, 10, 15, 13, 17, 20, 15, 5}
        l = {"10%", "20%", "30%", "40%", "50%", "60%", "70%", "80%", "90%", "100%"}
    End Sub

    ''' <summary>
    ''' Chooses one of three state values by band: Value up to 50, from 51 to 85, or 86 and above.
    ''' </summary>
    Private Sub setPbColour(ByRef pb As ProgressBar)
        If pb.Value < 51 Then
            SendMessage(pb.Handle, &H410, 1, 0)
        ElseIf pb.Value < 86 Then
            SendMessage(pb.Handle, &H410, 3, 0)
        Else
            SendMessage(pb.Handle, &H410, 2, 0)
        End If
    End Sub

    ''' <summary>
    ''' Overwrites a text file named after the equipment ID with nine key:value lines. If the writer
    ''' cannot be opened, for example because the ID contains characters not allowed in a file name,
    ''' it returns silently.
    ''' </summary>
    Private Sub config2File()
        Dim myDocs As String

        myDocs = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)
        If Not Directory.Exists(myDocs + "\FSU_Configs") Then
            Directory.CreateDirectory(myDocs + "\FSU_Configs")
        End If

        Dim file As System.IO.StreamWriter
        Try
            file = New System.IO.StreamWriter(myDocs + "\FSU_Configs\HiBeamII-" + tb_Equipment_ID.Text + ".txt")
        Catch
            Exit Sub
        End Try

        file.WriteLine("ID:" & tb_Equipment_ID.Text)
        file.WriteLine("FW:" & tb_fw.Text)
        file.WriteLine("Bound:" & tbBound.Text)
        file.WriteLine("Zero:" & z)
        file.WriteLine("cal:" & calVal)
        file.WriteLine("Invert1:" & rbNO1.Checked)
        file.WriteLine("Input:" & mainChan)
        file.WriteLine("Overload1:" & tb_ol1.Text)
        file.WriteLine("Sensitivity:" & tbSense.Value)
        file.Close()
    End Sub

    Private Sub HB200_Disposed(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Disposed
        Me.TopLevelControl.Cursor = Cursors.WaitCursor
        ' Dropping the countdown to 1 and running the tick at once flushes any queued writes
        ' before the timer is stopped.
        If updateTO > 0 Then
            updateTO = 1
            updateTimer_Tick(Me, Nothing)
        End If

        updateTimer.Enabled = False
        ' Called only after the timer is switched off, so no further tick can run.
        utility_functions.KillTheApp()
        Me.TopLevelControl.Cursor = Cursors.Default
    End Sub

    Private Sub HB200_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Chr(4) is Ctrl+D and Chr(1) is Ctrl+A.
        If e.KeyChar = Chr(4) Then term.Show()
        If e.KeyChar = Chr(1) Then ndiag.Show()
    End Sub

    Private Sub HB200_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = "HB200"
        updateTimer.Enabled = True
        AppActiveForm = "HB200"
        tt2.SetToolTip(pbManual, "Installation manual")
        tt2.Active = True
        tt2.InitialDelay = 200
    End Sub

    Private Sub pbManual_Click(sender As Object, e As EventArgs) Handles pbManual.Click
        Process.Start(Application.StartupPath & "\doc\HB200.pdf")
    End Sub

    ''' <summary>
    ''' The binding controls are enabled only for input index 5 or when summing is checked. The tick
    ''' separately enables or disables bBind2 based on whether tbBound is "Unbound".
    ''' </summary>
    Private Sub doShowHide()
        Me.bBind.Enabled = ((cbInput.SelectedIndex = 5) Or Me.cbSum.Checked)
        Me.lBind.Enabled = Me.bBind.Enabled
        tb_BTStatus.Enabled = Me.bBind.Enabled
        tbBound.Enabled = Me.bBind.Enabled
        Me.bBind2.Enabled = Me.bBind.Enabled
        Me.lBind2.Enabled = Me.bBind.Enabled
        tb_BTStatus2.Enabled = Me.bBind.Enabled
        tbBound2.Enabled = Me.bBind.Enabled

        cbBaud.Enabled = (cbInput.SelectedIndex = 6)
    End Sub

    Private Sub dozero2ten()
        Dim mySWL As String = ""

        ' A wait cursor means Populate or another routine is busy, so no prompt is shown.
        If Me.Cursor = Cursors.WaitCursor Then Exit Sub
        If MsgBox("You have selected a 0-10V input, is this unit connected to a ControlPro or NovaMaster?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            Dim hSWL, slope, off As Integer
            Try
                mySWL = InputBox("What is the capacity of the hoist in " & displayUnits & "?", "Enter SWL", "10000")
                ' hSWL is an Integer, so the entered capacity is rounded. With firmware 4.95 or
                ' later and 10000, slope = CInt(487.28574) = 487, sent as "487.0000" with offset
                ' 1636300. Older firmware gives 204 with offset 2042032.
                hSWL = CDbl(mySWL)
            Catch
                MsgBox("The your entry '" & mySWL & "' was not a number", MsgBoxStyle.Exclamation)
                Exit Sub
            End Try
            If fwVer < 4.95! Then ' if less than version 4.95 80% was hard coded, so just 2000
                off = 2042032
                slope = CInt(2042031.8538 / hSWL)
            Else
                off = 1636300
                slope = CInt(4872857.4 / hSWL)
            End If
            utility_Functions.Wait(100)
            ' These writes go straight to the unit rather than through the queue.
            bt.doSet(11, off)  ' offset
            utility_Functions.Wait(100)
            bt.doSet(12, slope.ToString("0.0000")) ' gain
            MsgBox("ControlPro/NovaMaster setup complete", MsgBoxStyle.Information)
        End If

    End Sub

    Private Sub bBind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bBind.Click
        If My.Computer.Keyboard.ShiftKeyDown Then
            MsgBox("Bound to " & bt.doGetNum(51))
        Else
            ' PickLogger takes a string argument: "" here and "SumLoad" for the second binding.
            If PickLogger.ShowDialog("") = Windows.Forms.DialogResult.OK Then
                PickLogger.Hide()
            End If
        End If
    End Sub

    Private Sub bBind2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bBind2.Click
        If My.Computer.Keyboard.ShiftKeyDown Then
            MsgBox("Bound to " & bt.doGetNum(51))
        Else
            If PickLogger.ShowDialog("SumLoad") = Windows.Forms.DialogResult.OK Then
                PickLogger.Hide()
            End If
        End If
    End Sub

    Private Sub tbHyst_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbHyst.Scroll
        ' The slider value is shown next to the cursor, and HB200_MouseUp hides it again.
        tt.Show(tbHyst.Value.ToString & "kg", Me, Me.PointToClient(Cursor.Position))
        add2ul(13, tbHyst.Value)  ' hyst2
    End Sub

    Private Function doCal(ByVal hook As Integer) As Boolean
        Dim currentLoad As Integer
        Dim mycal As Double

        Dim myValue As String
        updateTimer.Enabled = False
        myValue = InputBox("Load on hook (in " & displayUnits & ")", "Change value")

        ' A comma is taken as the decimal separator, so "1,5" is read as 1.5.
        If myValue.Contains(",") Then
            myValue = myValue.Replace(",", ".")
        End If

        If myValue.Length > 0 And myIsNumeric(myValue) Then
            Me.TopLevelControl.Cursor = Cursors.WaitCursor
            Try
                mycal = CDbl(myValue)
            Catch
                MsgBox("That isn't a numeric value!", MsgBoxStyle.Exclamation)
                updateTimer.Enabled = True
                Me.TopLevelControl.Cursor = Cursors.Default
                Return False
            End Try
            ' Loads over 1,000,000 are rejected, and negative loads are clamped to 0. The integer
            ' check below then rejects anything that rounds below 2, so 1.4 fails and any negative
            ' entry fails.
            If mycal > 1000000 Then
                Me.TopLevelControl.Cursor = Cursors.Default
                MsgBox("Either this is the worlds biggest crane or you mistyped the load on the hook!", MsgBoxStyle.Exclamation)
                Me.TopLevelControl.Cursor = Cursors.Default
                updateTimer.Enabled = True
                Return False
            ElseIf mycal < 0 Then
                mycal = 0
            End If

            currentLoad = CInt(mycal)

            If currentLoad < 2 Then
                Me.TopLevelControl.Cursor = Cursors.Default
                MsgBox(myValue & " is too small a load to do a clalibration with, you really should be lifting 80% of the rated load of the crane.")
                updateTimer.Enabled = True
                Return False
            End If

            utility_Functions.Wait(100)

            Try
                ' The zero is re-read from setting 11 so that the gain uses the value the unit
                ' currently holds, not the cached z.
                z = bt.doGetNum(11)    ' filter tau
            Catch
                MsgBox("Hmm, got a strange response from the HiBeam, try again and power cycle if the problem persists.", MsgBoxStyle.Exclamation, "That's odd")
                Me.TopLevelControl.Cursor = Cursors.Default
                updateTimer.Enabled = True
                Return False
            End Try

            utility_Functions.Wait(100)
            bt.Flush()
            Dim avgVal As Double = getHookAverage()
            ' Gain is counts per load unit. For example, an average of 250,000 with a zero of
            ' 50,000 and a load of 2000 gives 100.
            calVal = (avgVal - z) / currentLoad   ' this is the gain calculation

            If calVal < 1 Then
                ' A gain of zero or below aborts without writing and returns False. A gain between
                ' 0 and 1 only warns and is still written.
                If calVal <= 0 Then
                    Me.TopLevelControl.Cursor = Cursors.Default
                    MsgBox("Either you don't have enough load on the hook for this calibration, there is a problem with the load sensor, or the gain is set too low.", MsgBoxStyle.Exclamation)
                    updateTimer.Enabled = True
                    Exit Function
                End If
                Me.TopLevelControl.Cursor = Cursors.Default
                MsgBox("While this calibration will work, it won't be very accurate." & vbCrLf & _
                       "Either lift a bigger load or adjust the gain of the load sensor.", MsgBoxStyle.Information)
            End If
            ' The "###.00" format drops a leading zero, so a gain of 0.5 is sent as ".50" and 100
            ' as "100.00".
            bt.doSet(12, calVal.ToString("###.00"))

            updateTimer.Enabled = True  'bring back the timer so we can see what is happening
            Me.TopLevelControl.Cursor = Cursors.Default
            Return True
        Else
            Me.TopLevelControl.Cursor = Cursors.Default
            updateTimer.Enabled = True
        End If
    End Function

    Private Sub pbCheckit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub


    Private Sub bTest_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bTest.Click
        bt.doSet(102, "1")  ' start display test
    End Sub

    Private Sub tb_ol1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tb_ol1.TextChanged
        If tb_ol1.Text.Length > 0 Then
            If myIsNumeric(tb_ol1.Text) Then
                Try
                    ' The text is divided by 100 and rounded. For example, 20070 queues "201", and
                    ' text that cannot convert is ignored.
                    add2ul(15, CInt(tb_ol1.Text / 100).ToString)
                Catch
                End Try
            End If
        End If
    End Sub

    Private Sub tb_cload_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbcload.TextChanged

    End Sub

    Private Sub tbSense_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbSense.Scroll
        Dim msg As String = ""
        ' Bands by slider value: above 25, 16 to 25, 11 to 15, and 10 or below.
        If tbSense.Value > 25 Then msg = "Very sensitive"
        If tbSense.Value <= 25 And tbSense.Value > 15 Then msg = "Normal sensitivity"
        If tbSense.Value <= 15 And tbSense.Value > 10 Then msg = "Noisy crane or rough rails"
        If tbSense.Value <= 10 Then msg = "Very low sensitivity"
        tt.Show(msg, Me, Me.PointToClient(Cursor.Position))
        ' Queued inverted, matching how Populate reads setting 16.
        add2ul(16, (31 - tbSense.Value).ToString)
    End Sub

    Private Sub HB200_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseUp
        tt.Hide(Me)
    End Sub

    Private Sub rbNO1_CheckedChanged(sender As Object, e As EventArgs) Handles rbNO1.CheckedChanged
        ' Only the button that becomes checked queues setting 17, with 1 for NO and 0 for NC.
        If rbNO1.Checked Then add2ul(17, 1)      ' invert1
    End Sub

    Private Sub rbNC1_CheckedChanged(sender As Object, e As EventArgs) Handles rbNC1.CheckedChanged
        If rbNC1.Checked Then add2ul(17, 0)    ' invert1
    End Sub

    Private Sub tb_fw_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles tb_fw.MouseDoubleClick
        Dim x As Integer
        ' Shift+double-click writes each default straight to the unit, 100 ms apart, then Populate
        ' re-reads everything, which also clears the queue.
        If My.Computer.Keyboard.ShiftKeyDown Then
            x = MsgBox("Restore factory defaults?", MsgBoxStyle.Question + MsgBoxStyle.OkCancel, "Reset Display")
            If x = MsgBoxResult.Ok Then
                bt.doSet(1, "Unconfigured")
                utility_Functions.Wait(100)
                bt.doSet(11, "0")
                utility_Functions.Wait(100)
                bt.doSet(12, "1")
                utility_Functions.Wait(100)
                bt.doSet(14, "1")
                utility_Functions.Wait(100)
                bt.doSet(15, "1000")
                utility_Functions.Wait(100)
                bt.doSet(16, "15")
                utility_Functions.Wait(100)
                bt.doSet(17, "0")
                utility_Functions.Wait(100)
                bt.doSet(50, " ")
                utility_Functions.Wait(100)
                bt.doSet(51, " ")
                utility_Functions.Wait(100)
                bt.doSet(52, "?1")
                utility_Functions.Wait(100)
                bt.doSet(53, "?1")
                utility_Functions.Wait(100)
                bt.doSet(100, "0")
                utility_Functions.Wait(100)
                Populate()
                MsgBox("Reset Complete", MsgBoxStyle.Information)
            End If
        End If
    End Sub

    Private Sub tb_fw_TextChanged(sender As Object, e As EventArgs) Handles tb_fw.TextChanged

    End Sub

    Private Sub rbKg_CheckedChanged(sender As Object, e As EventArgs) Handles rbKg.CheckedChanged
        ' Both tons handlers queue setting 19 from rbTons, so a switch fires both handlers and
        ' add2ul keeps one entry.
        If rbTons.Checked Then
            add2ul(19, "1")
        Else
            add2ul(19, "0")
        End If
    End Sub

    Private Sub rbTons_CheckedChanged(sender As Object, e As EventArgs) Handles rbTons.CheckedChanged
        If rbTons.Checked Then
            add2ul(19, "1")
        Else
            add2ul(19, "0")
        End If
    End Sub

    Private Sub tbEmail_TextChanged(sender As Object, e As EventArgs) Handles tbEmail.TextChanged
        add2ul(25, tbEmail.Text)
    End Sub

    Private Sub PictureBox1_Click(sender As Object, e As EventArgs)
        Process.Start(Application.StartupPath & "\doc\reports\Demo Display 11-3-15.pdf")
    End Sub

    Private Sub cbBaud_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbBaud.SelectedIndexChanged
        ' The combo index is sent as is, and Populate clamps read-back values to 0 to 4.
        add2ul(27, cbBaud.SelectedIndex)
    End Sub

    Private Sub b_zero_Click(sender As Object, e As EventArgs) Handles b_zero.Click
        ' Shift opens a manual entry prefilled with the unit's setting 11. The value is queued,
        ' and z is updated locally at once.
        If My.Computer.Keyboard.ShiftKeyDown Then
            updateTimer.Enabled = False
            ManualZero.tbMan_Zero.Text = bt.doGetNum(11)
            If ManualZero.ShowDialog() = Windows.Forms.DialogResult.OK Then
                If myIsNumeric(ManualZero.tbMan_Zero.Text) Then
                    add2ul(11, ManualZero.tbMan_Zero.Text)
                    z = CInt(ManualZero.tbMan_Zero.Text)
                End If
            End If
            updateTimer.Enabled = True
        Else
            utility_Functions.Wait(100)
            ' Setting 11 is cleared to 0 before averaging, and the average is then written back as
            ' setting 11. If the average fails it returns 0, so setting 11 and z both end at 0 and
            ' the tick shows "No Zero" for inputs 1 and 2.
            bt.doSet(11, "0")               ' Set Tau to Zero
            utility_Functions.Wait(100)
            z = getHookAverage()
            bt.doSet(11, z)
        End If
    End Sub

    Private Sub b_Cal_Click(sender As Object, e As EventArgs) Handles b_Cal.Click
        If My.Computer.Keyboard.ShiftKeyDown Then
            updateTimer.Enabled = False
            Manual_Cal.tbMan_Cal.Text = bt.doGetNum(12)
            If Manual_Cal.ShowDialog() = Windows.Forms.DialogResult.OK Then
                If myIsNumeric(Manual_Cal.tbMan_Cal.Text) Then
                    add2ul(12, Manual_Cal.tbMan_Cal.Text)
                    ' CInt rounds the local copy, for example 98.6 to 99, while the queue keeps
                    ' the typed text.
                    calVal = CInt(Manual_Cal.tbMan_Cal.Text)
                End If
            End If
            updateTimer.Enabled = True
        Else
            doCal(1)
        End If
    End Sub


    Private Sub reset_count_Click(sender As Object, e As EventArgs) Handles reset_count.Click
        updateTimer.Enabled = False
        Me.Cursor = Cursors.WaitCursor

        utility_Functions.Wait(500)
        ' Setting 24 is written directly and the boxes are cleared locally. The next sixth-tick
        ' poll of setting 26 refreshes them from the unit.
        bt.doSet(24, 0)
        tbOlCount.Text = "0"
        utility_Functions.Wait(200)
        tbOlSize.Text = "0"
        utility_Functions.Wait(200)
        tbOLLast.Text = "0"
        utility_Functions.Wait(200)
        Me.Cursor = Cursors.Default
        updateTimer.Enabled = True
    End Sub

    Private Sub cbpersistTare_CheckedChanged(sender As Object, e As EventArgs) Handles cbpersistTare.CheckedChanged
        If cbpersistTare.Checked = True Then
            add2ul(28, 1)   ' tw 28
        Else
            add2ul(28, 0)   ' tw 28
        End If
    End Sub

    Private Sub cbSum_CheckedChanged(sender As Object, e As EventArgs) Handles cbSum.CheckedChanged
        If cbSum.Checked Then
            add2ul(74, "1")
        Else
            add2ul(74, "0")
        End If
        doShowHide()
    End Sub

    Private Sub bReset_Settings_Click(sender As Object, e As EventArgs) Handles bReset_Settings.Click
        Dim ans As Integer

        ans = MsgBox("Are you sure you want to rest this unit to factory default settings?", CType(MsgBoxStyle.YesNo + MsgBoxStyle.Question, MsgBoxStyle), "Reset Settings")
        If ans = MsgBoxResult.Yes Then
            ' Each default is written straight to the unit, 200 ms apart, with the timer off.
            ' Populate then re-reads everything and switches the timer back on itself.
            updateTimer.Enabled = False
            Me.Cursor = Cursors.WaitCursor
            bt.doSet(1, "Unconfigured")
            utility_Functions.Wait(200)
            bt.doSet(11, "0")
            utility_Functions.Wait(200)
            bt.doSet(12, "1.0")
            utility_Functions.Wait(200)
            bt.doSet(13, "50")
            utility_Functions.Wait(200)
            bt.doSet(14, "1")
            utility_Functions.Wait(200)
            bt.doSet(15, "20000")
            utility_Functions.Wait(200)
            bt.doSet(16, "5")
            utility_Functions.Wait(200)
            bt.doSet(17, "0")
            utility_Functions.Wait(200)
            bt.doSet(18, "0")
            utility_Functions.Wait(200)
            bt.doSet(19, "2")
            utility_Functions.Wait(200)
            bt.doSet(24, "1")
            utility_Functions.Wait(200)
            bt.doSet(25, "your@email.com")
            utility_Functions.Wait(200)
            bt.doSet(27, "0")
            utility_Functions.Wait(200)
            bt.doSet(28, "0")
            utility_Functions.Wait(200)
            bt.doSet(29, "0")
            utility_Functions.Wait(200)
            bt.doSet(50, "flubber")
            utility_Functions.Wait(200)
            bt.doSet(51, "flubber")
            utility_Functions.Wait(200)
            bt.doSet(52, "?1")
            utility_Functions.Wait(200)
            bt.doSet(53, "?1")
            utility_Functions.Wait(200)
            bt.doSet(74, "0")
            utility_Functions.Wait(200)
            bt.doSet(61, "0")
            utility_Functions.Wait(200)
            If fwVer > 4.05! Then
                multipointCal.resetCal()
            End If
            Populate()
            Me.Cursor = Cursors.Default
            updateTimer.Enabled = True
        End If
    End Sub

    Private Sub doDataPro()
        If MsgBox("You have selected an RS232 input, is this unit connected to a DataPro45?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            ' Changing the index fires cbBaud_SelectedIndexChanged, which queues setting 27.
            cbBaud.SelectedIndex = 0
        End If
    End Sub

    Private Sub cbInput_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbInput.SelectedIndexChanged
        ' Setting 14 is queued as a 1-based value. The prompts run only while the timer is
        ' enabled, which keeps them out of Populate and the reset routines.
        add2ul(14, cbInput.SelectedIndex + 1)
        doShowHide()
        If updateTimer.Enabled AndAlso cbInput.SelectedIndex = 2 Then
            dozero2ten()
        End If
        If updateTimer.Enabled AndAlso cbInput.SelectedIndex = 6 Then
            doDataPro()
        End If
    End Sub

    Private Sub bTest_Disposed(sender As Object, e As EventArgs) Handles bTest.Disposed
    End Sub

    Private Sub tbcload_TextChanged(sender As Object, e As EventArgs) Handles tbcload.TextChanged

    End Sub

    Private Sub rbmKg_CheckedChanged(sender As Object, e As EventArgs) Handles rbmKg.CheckedChanged
        If rbmKg.Checked Then
            ' Setting 61 is 0 for kg and 1 otherwise. updateUnits then reads rbmlb to relabel the
            ' form.
            add2ul(61, 0)
        Else
            add2ul(61, 1)
        End If
        updateUnits()
    End Sub
End Class
