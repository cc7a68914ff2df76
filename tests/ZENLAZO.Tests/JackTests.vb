Imports System.IO

''' <summary>
''' JackControl, JackPendant, SideWise, LogMobile, the terminals (term, tty), Support and the
''' device list's unnamed device, against the Link-2 stand-in. Message boxes the code shows are
''' answered from a timer (Answer), which keeps their texts.
''' </summary>
<Collection("Link2")>
Public Class JackTests
    Private ReadOnly link As Link2Fixture

    ''' <summary>
    ''' xUnit passes in the collection's one Link2Fixture instance, which is only stored.
    ''' </summary>
    Public Sub New(ByVal fixture As Link2Fixture)
        link = fixture
    End Sub

    ''' <summary>Runs act while a timer clicks the button named button on every message box, interval ms after it opens or sooner.</summary>
    Private Shared Function Answer(ByVal button As String, ByVal act As Action, Optional ByVal interval As Integer = 200) As String
        ' Every message box text found is kept in the order the timer finds it and joined with " |
        ' ", so a test can Split the result on a phrase to count how often it was shown.
        Dim texts As New List(Of String)
        ' This is a WinForms timer, so Tick runs on the UI thread only while messages are pumped,
        ' as a modal message box does; a box opened by act is therefore answered from inside its
        ' own modal loop.
        Dim t As New Timer With {.Interval = interval}
        AddHandler t.Tick, Sub()
                               ' Message boxes are picked out by their form type name, and
                               ' OpenForms is copied with ToList so the loop does not enumerate
                               ' the live collection while boxes are being closed.
                               For Each f In Application.OpenForms.Cast(Of Form).Where(Function(x) x.GetType().Name = "MessageBoxForm").ToList()
                                   ' The text comes from the non-public msgbox_text field, read
                                   ' through reflection.
                                   texts.Add(CStr(f.GetType().GetField("msgbox_text", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(f)))
                                   ' The & mnemonic markers are stripped before comparing, so
                                   ' "&Yes" matches "Yes"; First throws if the box has no such
                                   ' button.
                                   Dim b = f.Controls.OfType(Of Button).First(Function(x) x.Text.Replace("&", "") = button)
                                   ' The click is posted with BeginInvoke, so the box closes after
                                   ' this Tick handler returns rather than inside it.
                                   f.BeginInvoke(New MethodInvoker(AddressOf b.PerformClick))
                               Next
                           End Sub
        t.Start()
        ' act runs on this thread, so a message box it opens blocks here until the timer clicks
        ' it; the 300 ms wait afterwards catches boxes that open a little later before the timer
        ' is stopped.
        act()
        utility_functions.Wait(300)
        t.Stop()
        Return String.Join(" | ", texts)
    End Function

    ''' <summary>What the stand-in logged after the mark (a length of the log taken earlier).</summary>
    Private Function LogSince(ByVal mark As Integer) As String
        ' mark is a Log().Length taken earlier, so Substring(mark) is the text appended since, as
        ' long as the log has only grown.
        Return link.Log().Substring(mark)
    End Function

    ''' <summary>
    ''' Calls a form's private KeyPress handler directly with the form as sender, for example
    ''' ChrW(1) (Ctrl+A) or ChrW(4) (Ctrl+D).
    ''' </summary>
    Private Shared Sub Key(ByVal f As Form, ByVal handler As String, ByVal c As Char)
        Link2Fixture.CallByName2(f, handler, f, New KeyPressEventArgs(c))
    End Sub

    <Fact>
    Public Sub JackControlShowsTheJackAndItsEditsReachIt()
        link.Open("J1")
        Dim f = MyProject.Forms.JackControl
        Assert.Equal("JackControl", AppActiveForm)
        Assert.Equal({"Jack 1", "JC0001", "1.04", "25000", "5"}, {f.tb_Name.Text, f.tbSerialNumber.Text, f.tb_fw_ver.Text, f.tbCounts.Text, f.tbPosition.Text})
        Assert.Equal({1D, 5000D, 3D}, {f.udCountMode.Value, f.udScale.Value, f.ud_Channel.Value})
        ' The touch probe is polled every second.
        bt.doSet(30, "1")
        utility_functions.Wait(1500)
        Assert.True(f.cbTouchProbe.Checked)
        bt.doSet(30, "0")
        Assert.False(f.tc.TabPages.ContainsKey("Settings"))
        ' The Settings tab is absent until the KeyPress handler receives ChrW(1).
        Key(f, "JackControl_KeyPress", ChrW(1))
        Assert.True(f.tc.TabPages.ContainsKey("Settings"))

        ' Cancel puts back the channel the jack holds, asking once and sending nothing.
        Dim mark = link.Log().Length
        ' Setting Value fires the form's change handler, which asks with a message box; Split
        ' giving 2 parts means the warning appeared exactly once, and Cancel must leave 3.
        Assert.Equal(2, Split(Answer("Cancel", Sub() f.ud_Channel.Value = 7), "changing this value").Length)
        Assert.Equal(3D, f.ud_Channel.Value)
        ' So does Cancel on a typed channel (the box cleared, then 9), taken in as the focus leaves.
        Dim typed = f.ud_Channel.Controls.OfType(Of TextBox).First()
        typed.Text = ""
        typed.Text = "9"
        Answer("Cancel", Sub() Link2Fixture.CallByName2(f.ud_Channel, "OnLostFocus", EventArgs.Empty))
        ' Text and Value are checked separately because the typed text and the numeric value can
        ' differ.
        Assert.Equal("3", f.ud_Channel.Text)
        Assert.Equal(3D, f.ud_Channel.Value)
        ' A cleared name is replaced by the next one, not joined to it.
        f.tb_Name.Text = ""
        ' The log must later hold "SET 1 Jack 1a", which shows that the queued name is the latest
        ' text.
        f.tb_Name.Text = "Jack 1a"
        f.udCountMode.Value = 2
        f.udScale.Value = 4000
        ' This click must add "SET 300 1" to what is sent.
        Link2Fixture.CallByName2(f, "btnResetCounter_Click", Nothing, Nothing)
        ' This time the warning is accepted with OK, so channel 4 must go out as "SET 210 4".
        Dim texts = Answer("OK", Sub() f.ud_Channel.Value = 4)
        Assert.Contains("changing this value will make it inoperable", texts)
        ' The 2.5 s wait lets edits that are sent some time after they are made reach the log
        ' before it is read.
        utility_functions.Wait(2500)
        Dim sent = LogSince(mark)
        For Each s In {"SET 1 Jack 1a", "SET 20 2", "SET 10 4000", "SET 300 1", "SET 210 4"}
            Assert.Contains(s, sent)
        Next
        ' The cancelled channel 7 must never have been sent.
        Assert.DoesNotContain("SET 210 7", sent)
        ' The config file is named after the new name and looked up under Personal (the Documents
        ' folder), so it shows that the rename was saved.
        Assert.Contains("Name:Jack 1a", File.ReadAllText(Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.Personal), "FSU_Configs", "JackControl-Jack 1a.txt")))
        f.Close()
        ' Closing the form must also end the connection.
        Assert.Equal("", bt.ConnectedDevice)
    End Sub

    <Fact>
    Public Sub JackScaleComesFromCountsOverDistanceWithinItsLimits()
        link.Open("J1")
        Dim f = MyProject.Forms.JackControl
        ' Auto cal: counts per inch from the counts over the distance in thousandths.
        f.tbCounts.Text = "25000"
        f.ud_CalDistance.Value = 10000
        Dim mark = link.Log().Length
        ' Worked case: 25000 counts over 10000 thousandths (10 inches) gives 25000 / 10 = 2500
        ' counts per inch, confirmed and then sent as "SET 10 2500".
        Assert.Contains("Confirm set scale to 2500 counts per inch", Answer("OK", Sub() Link2Fixture.CallByName2(f, "btn_AutoCal_Click", Nothing, Nothing)))
        utility_functions.Wait(2500)
        Assert.Contains("SET 10 2500", LogSince(mark))
        f.ud_CalDistance.Value = 5000
        ' 5000 thousandths, 5 inches, is refused with a message instead of the confirm.
        Assert.Contains("You must travel at least 5 inches", Answer("OK", Sub() Link2Fixture.CallByName2(f, "btn_AutoCal_Click", Nothing, Nothing)))

        ' The wizard: the jack's counts at the start and end of a 12 inch move.
        Dim cal As New JackCalibration
        ' move sets value 301 to the given counts and presses OK, returning the heading and
        ' message together so one string shows which step the wizard reached.
        Dim move = Function(ByVal counts As String) As String
                       bt.doSet(301, counts)
                       Link2Fixture.CallByName2(cal, "btn_OK_Click", Nothing, Nothing)
                       Return cal.lbl_Heading.Text & " " & cal.rtb_Message.Text
                   End Function
        Link2Fixture.CallByName2(cal, "JackCalibration_Load", Nothing, Nothing)
        ' Worked case: the start is 1000; 6000 is only 5000 counts on and is rejected; 13000 is
        ' 12000 counts on, and 12000 / 12 inches = 1000 counts per inch.
        move("1000")
        Assert.Contains("has not moved far enough", move("6000"))
        Assert.Contains("1000 counts per inch", move("13000"))
        mark = link.Log().Length
        ' Another OK with the counts unchanged completes step 4 and sends the scale.
        Assert.StartsWith("Step 4 - Scale calibration complete", move("13000"))
        Assert.Contains("SET 10 1000", LogSince(mark))
        cal.Close()
        cal = New JackCalibration
        Link2Fixture.CallByName2(cal, "JackCalibration_Load", Nothing, Nothing)
        move("13000")
        ' A fall from 13000 to 1000 counts is reported as the wrong direction at step 2.
        Assert.StartsWith("Step 2 - Moved in the wrong direction", move("1000"))
        move("0")
        move("0")
        ' After two moves at 0, a reading of 900000 is reported as a scale factor error at step 3.
        Assert.StartsWith("Step 3 - Scale factor error", move("900000"))
        cal.Close()
        ' Values 301 and 10 are put back to 25000 and 5000, the counts and scale JackControl
        ' showed at open.
        bt.doSet(301, "25000")
        bt.doSet(10, "5000")
        f.Close()
    End Sub

    <Fact>
    Public Sub JackPendantShowsItsSettingsBindsJacksAndCommitsOnClose()
        link.Open("P1")
        Dim f = MyProject.Forms.JackPendant
        Assert.Equal({"Pendant 1", "3.85 V", "2", "SITE1", "A"}, {f.tb_Name.Text, f.lbl_Voltage.Text, f.tb_NumJacks.Text, f.tb_Site.Text, f.tb_Class.Text})
        Assert.Equal({1D, 3D, 12D, 3D}, {f.cb_DescrFE.SelectedIndex, f.ud_Channel.Value, f.ud_no_motion_time.Value, f.ud_touch_travel_limit.Value})
        ' A battery reading beyond the bar's range shows at its end.
        bt.doSet(21, "5000")
        f.populate()
        ' Worked case: 5000 lies past the bar's top, so the label shows 4.20 V, the bar's end;
        ' 3850 is put back, the value read as 3.85 V at open.
        Assert.Equal("4.20 V", f.lbl_Voltage.Text)
        bt.doSet(21, "3850")
        Key(f, "JackPendant_KeyPress", ChrW(1))
        Assert.True(f.tc.TabPages.ContainsKey("Jacks") And f.tc.TabPages.ContainsKey("Radio"))
        ' The bound addresses are listed one per line in a single message box.
        Assert.Contains("00:07:80:4A:0C:01" & vbCrLf & "00:07:80:4A:0C:02", Answer("OK", Sub() Link2Fixture.CallByName2(f, "btn_show_bound_Click", Nothing, Nothing)))

        Dim mark = link.Log().Length
        ' This is the same once-only warning that JackControl gives, and Cancel must restore
        ' channel 3 here as well.
        Assert.Equal(2, Split(Answer("Cancel", Sub() f.ud_Channel.Value = 7), "changing this value").Length)
        Assert.Equal(3D, f.ud_Channel.Value)
        f.cb_EnableAP.Checked = False
        ' Unchecking cb_EnableAP hides the site field and must send "SET 500 0".
        Assert.False(f.tb_Site.Visible)
        ' Both values go out multiplied by 1000: 15 becomes "SET 211 15000" and 4 becomes "SET 212
        ' 4000".
        f.ud_no_motion_time.Value = 15
        f.ud_touch_travel_limit.Value = 4
        utility_functions.Wait(2500)
        Dim sent = LogSince(mark)
        For Each s In {"SET 500 0", "SET 211 15000", "SET 212 4000", "GET 21", "GET 10"}
            Assert.Contains(s, sent)
        Next
        Assert.DoesNotContain("SET 210 7", sent)

        ' Bind J1 from the picker; the pendant then reads its jack count again.
        mark = link.Log().Length
        ' This second timer waits until the picker is visible, stops itself so it acts only once,
        ' chooses the J1 entry and posts the OK click; Answer then accepts the count message that
        ' follows.
        Dim t As New Timer With {.Interval = 300}
        AddHandler t.Tick, Sub()
                               Dim p = MyProject.Forms.PickJackController
                               If Not p.Visible Then Exit Sub
                               t.Stop()
                               p.ListBox1.SelectedIndex = p.ListBox1.FindString("JackControl J1")
                               p.BeginInvoke(New MethodInvoker(AddressOf p.OK_Button.PerformClick))
                           End Sub
        t.Start()
        Assert.Contains("1 items now bound", Answer("OK", Sub() Link2Fixture.CallByName2(f, "btn_BindJacks_Click", Nothing, Nothing)))
        utility_functions.Wait(1500)
        sent = LogSince(mark)
        Assert.Contains("SET 400 1", sent)
        Assert.Contains("SET 401 00:07:80:4A:0C:01", sent)
        ' Only text after "SET 402 1" is searched, so the GET 10 must follow it; if "SET 402 1" is
        ' missing, IndexOf returns -1 and Substring throws.
        Assert.Contains("GET 10", sent.Substring(sent.IndexOf("SET 402 1")))

        ' An edit still queued at close goes out before the flash commit.
        f.ud_no_motion_time.Value = 20
        mark = link.Log().Length
        f.Close()
        sent = LogSince(mark)
        ' Each check needs the first command present (>= 0) and ahead of the next; a missing later
        ' command has index -1, so the order test fails as well.
        Assert.True(sent.IndexOf("SET 211 20000") >= 0 And sent.IndexOf("SET 211 20000") < sent.IndexOf("SET 510 1"))
        Assert.True(sent.IndexOf("SET 510 1") >= 0 And sent.IndexOf("SET 510 1") < sent.IndexOf("SET 900 1"))
        Assert.Equal("", bt.ConnectedDevice)
    End Sub

    <Fact>
    Public Sub SideWiseShowsTheTiltAgainstItsLimitsAndSendsItsEdits()
        link.Open("SW1")
        Dim f = MyProject.Forms.SideWise
        Assert.Equal({"SW-1", "2.10"}, {f.tb_Equipment_ID.Text, f.tb_FW.Text})
        Assert.Equal({10D, 10D}, {f.udNS.Value, f.udEW.Value})
        Assert.Equal(25, f.tbSensitivity.Value)
        Assert.True(f.gbFailMode.Visible And f.rbFailFunctional.Checked)
        ' Firmware 2.05 itself offers the fail mode.
        bt.doSet(2, "2.05")
        ' The form first showed the fail-mode group under firmware 2.10; repopulating under 2.05
        ' checks the lower version too, and 2.10 is put back afterwards.
        f.populate()
        Assert.True(f.gbFailMode.Visible)
        bt.doSet(2, "2.10")
        ' This file is read from MyDocuments, the same folder as Personal used for JackControl's
        ' file.
        Dim config = File.ReadAllLines(Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments), "FSU_Configs", "SideWise-SW-1.txt"))
        Assert.Contains("nsZero:0", config)
        Assert.Contains("nsLimit:10", config)

        ' Tilt 2.5 NS, -1.5 EW: the bubble sits below and right of centre; a 2.0 NS limit turns the
        ' lower band red, the upper one stays green.
        Dim mark = link.Log().Length
        f.udNS.Value = 2
        utility_functions.Wait(1500)
        ' Top larger than the centred offset means below centre, and Left larger means right of
        ' centre.
        Assert.True(f.pbBubble.Top > (f.pbCompass.Height - f.pbBubble.Height) / 2 And f.pbBubble.Left > (f.pbCompass.Width - f.pbBubble.Width) / 2)
        Dim img = CType(f.pbCompass.Image, Drawing.Bitmap)
        ' Pixels 3 in from the bottom and top edges at mid width sample the lower and upper bands,
        ' where red above green marks the band past its limit.
        Dim low = img.GetPixel(img.Width \ 2, img.Height - 3), high = img.GetPixel(img.Width \ 2, 3)
        Assert.True(low.R > low.G And high.G > high.R)
        ' The limit 2 goes out multiplied by 10, as "SET 12 20".
        Assert.Contains("SET 12 20", LogSince(mark))

        ' The filter slider sends 30 less its position, never below 1.
        For Each p In {28, 30}
            mark = link.Log().Length
            f.tbSensitivity.Value = p
            ' Setting Value in code does not raise TrackBar.Scroll, so the Scroll handler is
            ' called directly; worked case: 28 gives 30 - 28 = 2, and 30 gives 0, which is raised
            ' to 1.
            Link2Fixture.CallByName2(f, "tbSensitivity_Scroll", Nothing, Nothing)
            utility_functions.Wait(1500)
            Assert.Contains("SET 16 " & If(p = 28, "2", "1"), LogSince(mark))
        Next

        ' Refused after the countdown has run out, fail safe never reaches the unit.
        mark = link.Log().Length
        ' The 1500 ms interval lets the form's countdown run out before No is clicked, and the
        ' radio button must then fall back to functional.
        Assert.Contains("Fail safe", Answer("No", Sub() f.rbFailSafe.Checked = True, 1500))
        utility_functions.Wait(1500)
        Assert.DoesNotContain("SET 17 1", LogSince(mark))
        Assert.True(f.rbFailFunctional.Checked)
        mark = link.Log().Length
        ' With Yes clicked at the default 200 ms, "SET 17 1" must go out, along with "SET 30 0"
        ' from the reset and the new ID.
        Assert.Contains("Fail safe", Answer("Yes", Sub() f.rbFailSafe.Checked = True))
        Link2Fixture.CallByName2(f, "reset_count_over_Click", Nothing, Nothing)
        f.tb_Equipment_ID.Text = "SW-2"
        utility_functions.Wait(1500)
        Dim sent = LogSince(mark)
        For Each s In {"SET 17 1", "SET 30 0", "SET 1 SW-2"}
            Assert.Contains(s, sent)
        Next
        mark = link.Log().Length
        Link2Fixture.CallByName2(f, "bVert_Over_Click", Nothing, Nothing)
        ' No wait is needed here, so these commands go out during the click; the tilt 2.5 and -1.5
        ' is sent multiplied by 10, as 25 and -15.
        sent = LogSince(mark)
        Assert.Contains("SET 10 25", sent)
        Assert.Contains("SET 11 -15", sent)
        f.Close()
    End Sub

    <Fact>
    Public Sub LogMobileShowsLoadAndInputsUploadsItsLogAndZeroes()
        link.Open("Truck4")
        Dim f = MyProject.Forms.LogMobile
        Assert.Equal({"LM-TRUCK4", "1.3", "Ignition", "Horn"}, {f.tb_Equipment_ID.Text, f.tb_FW.Text, f.in1Name.Text, f.in6Name.Text})
        utility_functions.Wait(1500)
        ' The load appears only after a poll, which is why the test waits 1.5 s after open.
        Assert.Equal("1250", f.tb_load.Text)
        ' Bits 2 to 7 light inputs 1 to 6: 20 lights inputs 1 and 3; 131 only input 6.
        Dim lamps = Function() String.Concat({f.in1Name, f.in2Name, f.in3Name, f.in4Name, f.in5Name, f.in6Name}.Select(Function(b) If(b.BackColor = Drawing.Color.Green, "1", "0")))
        Assert.Equal("101000", lamps())
        bt.doSet(13, "131")
        utility_functions.Wait(1200)
        Assert.Equal("000001", lamps())
        bt.doSet(13, "20")

        Dim mark = link.Log().Length
        f.in2Name.Text = "PTO-2"
        ' A renamed input is sent only after a longer delay, so the test waits 3.5 s.
        utility_functions.Wait(3500)
        Assert.Contains("SET 5 PTO-2", LogSince(mark))

        ' Upload: every line goes to the file until three silent seconds.
        f.updateTimer.Enabled = False
        Dim csv = Path.GetTempFileName()
        Using w As New StreamWriter(csv)
            Assert.Equal(12L, Link2Fixture.CallByName2(f, "Stream2Disk", w, "GET 41"))
        End Using
        Dim rows = File.ReadAllLines(csv)
        ' The Using block has closed the writer, so every line is on disk before the first and
        ' last rows are checked.
        Assert.Equal("05/03/25 07:58,1,0,0", rows.First())
        Assert.Equal("05/03/25 14:07,1,0,0", rows.Last())
        f.updateTimer.Enabled = True

        mark = link.Log().Length
        Link2Fixture.CallByName2(f, "bZero_Click", Nothing, Nothing)
        ' Zeroing must send "SET 15 0".
        Assert.Contains("SET 15 0", LogSince(mark))
        f.Close()
    End Sub

    <Fact>
    Public Sub TermSendsTypedKeysShowsRepliesAndPausesTheFormItCameFrom()
        ' Connecting with True opens the terminal instead of the device's form.
        Link2Fixture.CallByName2(MyProject.Forms.Connect2, "Connect", link.Item("J2"), True)
        Dim t = MyProject.Forms.term
        Assert.Equal("Term", AppActiveForm)
        For Each c In "GET 1" & vbCr
            ' Each character, ending with a carriage return, goes through the key handler, and the
            ' reply must appear as "@1=Jack 2".
            Key(t, "tbDbg_KeyPress", c)
        Next
        utility_functions.Wait(600)
        Assert.Contains("@1=Jack 2", t.tbDbg.Text)
        t.Close()
        Assert.Equal("", bt.ConnectedDevice)

        ' Ctrl+D from JackControl: its polling stops while term is open and resumes after.
        link.Open("J1")
        Dim f = MyProject.Forms.JackControl
        Key(f, "JackControl_KeyPress", ChrW(4))
        utility_functions.Wait(300)
        ' The mark is taken after term has had 300 ms to open, so the 2.5 s window holds only
        ' traffic while term is open, and that must include no "GET 30" probe poll.
        Dim mark = link.Log().Length
        utility_functions.Wait(2500)
        Dim sent = LogSince(mark)
        MyProject.Forms.term.Close()
        ' Enabled is read before f is closed, so it shows the state term left behind when it
        ' closed.
        Dim resumed = f.UpdateTimer.Enabled
        f.Close()
        Assert.DoesNotContain("GET 30", sent)
        Assert.True(resumed)
    End Sub

    <Fact>
    Public Sub TtyShowsWhatTheEchoDeviceSendsBack()
        link.Open("echo")
        Dim t = MyProject.Forms.tty
        t.cb_ping.Checked = True
        ' Ping runs for 1.5 s, and 800 ms after it stops lets the last echoes arrive before the
        ' text is checked.
        utility_functions.Wait(1500)
        t.cb_ping.Checked = False
        utility_functions.Wait(800)
        Assert.StartsWith("0123", t.tb.Text)
        Link2Fixture.CallByName2(t, "Button1_Click", Nothing, Nothing)
        ' Button1 must clear the text box.
        Assert.Equal("", t.tb.Text)
        t.Close()
        ' KillTheApp must also drop the connection.
        utility_functions.KillTheApp()
        Assert.Equal("", bt.ConnectedDevice)
    End Sub

    <Fact>
    Public Sub SupportShowsVersionAndTimeAndStartsItsPrograms()
        ' stubs/win is put first on PATH, joined with ":", and win.log is deleted, so the program
        ' starts recorded in win.log come from this test alone.
        Environment.SetEnvironmentVariable("PATH", Path.Combine(link.Root, "stubs", "win") & ":" & Environment.GetEnvironmentVariable("PATH"))
        File.Delete("win.log")
        Dim s As New Support
        Link2Fixture.CallByName2(s, "Support_Load", Nothing, Nothing)
        Assert.StartsWith("FSU version ", s.tbVer.Text)
        Assert.StartsWith("It's ", s.tbTime.Text)
        For Each h In {"Label2_Click", "Label4_Click", "PictureBox3_Click"}
            Link2Fixture.CallByName2(s, h, Nothing, Nothing)
        Next
        ' The 500 ms wait lets the started processes write their command lines to win.log.
        utility_functions.Wait(500)
        Dim started = File.ReadAllText("win.log")
        Assert.Contains("explorer.exe " & Application.StartupPath, started)
        Assert.Contains("teamViewerQS.exe " & Application.StartupPath, started)
        Assert.Contains("remotesupport.exe", started)
        s.Dispose()
    End Sub

    <Fact>
    Public Sub AnUnnamedDeviceConnectsWithoutAForm()
        Dim item = link.Item("00:07:80:4A:14:01")
        ' An item listed only by its address has image index 0.
        Assert.Equal(0, item.ImageIndex)
        ' Connecting with False opens no form, and ConnectedDevice must then be the address.
        Link2Fixture.CallByName2(MyProject.Forms.Connect2, "Connect", item, False)
        Assert.Equal("00:07:80:4A:14:01", bt.ConnectedDevice)
        utility_functions.KillTheApp()
        Assert.Equal("", bt.ConnectedDevice)
    End Sub
End Class
