''' <summary>
''' The AccessPack family (Accesspack, Saber6) and the Door2, HoistnetGW, APGW, WAPGW and Rocket
''' forms, reached from the device list against the Link-2 stand-in.
''' </summary>
<Collection("Link2")>
Public Class AccessPackTests
    Implements IDisposable
    Private ReadOnly link As Link2Fixture

    Public Sub New(ByVal fixture As Link2Fixture)
        link = fixture
    End Sub

    ''' <summary>Closes what a failed test left open, so its timer does not talk to the next device.</summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        ' Connect2 is left open because it is the device list every test opens devices from; any
        ' other visible form is closed so its update timer cannot keep polling once the next test
        ' connects to another unit.
        For Each f In Application.OpenForms.Cast(Of Form).Where(Function(x) x.Visible AndAlso x IsNot MyProject.Forms.Connect2).ToList()
            f.Close()
        Next
    End Sub

    ''' <summary>What the device (not the modem) received after the log had mark characters.</summary>
    Private Function Received(ByVal mark As Integer) As List(Of String)
        ' Mark is a log length taken earlier, so only newer entries count. An entry is kept when
        ' it has '>' at position 13 and is not a Link-2 line; its text after the first "] " is
        ' returned, leaving bare commands such as "A2" or "SET 51 585".
        Return link.Log().Substring(mark).Split({vbLf}, StringSplitOptions.RemoveEmptyEntries).
            Where(Function(l) l.Length > 14 AndAlso l(13) = ">"c AndAlso Not l.Contains("[Link-2]")).
            Select(Function(l) l.Substring(l.IndexOf("] ") + 2)).ToList()
    End Function

    ''' <summary>Waits up to 10 s for the device to receive the command.</summary>
    Private Function WaitFor(ByVal mark As Integer, ByVal command As String) As List(Of String)
        ' Polls 40 times with 250 ms between checks, 10 s in all, and stops early once the command
        ' shows up.
        For i = 1 To 40
            If Received(mark).Contains(command) Then Exit For
            utility_functions.Wait(250)
        Next
        ' The list is read once more so the caller gets it whether or not the command arrived;
        ' assertions on it then report what was received instead.
        Return Received(mark)
    End Function

    ''' <summary>
    ''' Runs the action while a timer answers the modal dialogs it raises: a message box with
    ''' reply(its title), SavePreset with the name in preset, PickLogger by picking Mel1. Returns
    ''' the titles of the message boxes.
    ''' </summary>
    Private Function Answering(ByVal action As Action, ByVal reply As Func(Of String, DialogResult), Optional ByVal preset As String = "") As List(Of String)
        ' Filled by the timer's Tick handler, which runs on the UI thread while the action blocks
        ' in a modal dialog's message loop.
        Dim titles As New List(Of String)
        Dim t As New Timer With {.Interval = 200}
        AddHandler t.Tick, Sub()
                               For Each f In Application.OpenForms.Cast(Of Form).Where(Function(x) x.Visible).ToList()
                                   ' Message boxes are matched by type name. Setting DialogResult
                                   ' closes the box, so each box adds its title once.
                                   If f.GetType().Name.Contains("MessageBox") Then
                                       titles.Add(f.Text)
                                       f.DialogResult = reply(f.Text)
                                   ElseIf TypeOf f Is SavePreset Then
                                       CType(f, SavePreset).tbName.Text = preset
                                       CType(f, SavePreset).OK_Button.PerformClick()
                                   ElseIf TypeOf f Is PickLogger AndAlso CType(f, PickLogger).ListBox1.Items.Count > 0 Then
                                       Dim p = CType(f, PickLogger)
                                       ' If the entry is missing, IndexOf gives -1 and the
                                       ' selection is cleared.
                                       p.ListBox1.SelectedIndex = p.ListBox1.Items.IndexOf("Melratec Mel1")
                                       p.OK_Button.PerformClick()
                                   End If
                               Next
                           End Sub
        t.Start()
        Try
            action()
        Finally
            ' Stopped in Finally so dialogs raised after the action, even a failed one, go back to
            ' the test and are not answered.
            t.Stop()
        End Try
        Return titles
    End Function

    Private Function Answering(ByVal action As Action, ByVal answer As DialogResult) As List(Of String)
        ' Same answer for every message box, whatever its title.
        Return Answering(action, Function(title) answer)
    End Function

    Private Shared Function Pages(ByVal tc As TabControl) As String
        Return String.Join(",", tc.TabPages.Cast(Of TabPage).Select(Function(p) p.Name))
    End Function

    ' ---- Accesspack ----

    <Fact>
    Public Sub AccessPackOpensOffersEnterpriseModeAndRebootsOnClose()
        ' Log length before opening, so Received sees only what this open sent.
        Dim mark = link.Log().Length
        ' The Yes answers the only prompt, "Confirm Setting", which leads to the unlock and A2
        ' expected below.
        Dim titles = Answering(Sub() link.Open("Crane1"), DialogResult.Yes)
        Dim f = MyProject.Forms.Accesspack
        Assert.Equal("Accesspack", AppActiveForm)
        Assert.Equal({"Confirm Setting"}, titles)
        Assert.Equal("SITE1", f.tb_Site.Text)
        Assert.Equal("6.5", f.tb_fw_ver.Text)
        Assert.Equal("121.0", f.tbRunHours.Text)
        Assert.Equal("Setup,Usage,Prestart", Pages(f.TabControl1))
        ' Gives the form's timer time to read the run state.
        utility_functions.Wait(2500)
        Assert.Equal("RUN", f.tbESState.Text)
        Dim r = WaitFor(mark, "A2")
        ' LastIndexOf, so even the last unlock came before A2.
        Assert.True(r.LastIndexOf("<unlock>") < r.IndexOf("A2"))
        f.Close()
        ' Closing ends with "*" then "+++", the reboot the test name refers to and the hang-up,
        ' after which no device is connected.
        Assert.Equal({"*", "+++"}, Received(mark).Skip(Received(mark).Count - 2))
        Assert.Equal("", bt.ConnectedDevice)
        Assert.Equal("", AppActiveForm)
    End Sub

    <Fact>
    Public Sub AccessPackQueuesEverySettingSendsItAfterUnlockAndReadsItBack()
        Answering(Sub() link.Open("Crane1"), DialogResult.No)
        Dim f = MyProject.Forms.Accesspack
        Dim mark = link.Log().Length
        ' The ID is changed and then put back, so the queued write must carry only the final
        ' value: "ICraneX" must never reach the device.
        f.tb_Equipment_ID.Text = "CraneX"
        f.tb_Equipment_ID.Text = "Crane1"
        f.tbClass.Text = "CLASSZ"
        f.s_Motion_Threshold.Value = 25
        ' Setting Value in code does not raise a TrackBar's Scroll event, so the handler that
        ' queues the write is called by name.
        Link2Fixture.CallByName2(f, "s_Motion_Threshold_Scroll", f, EventArgs.Empty)
        f.tbESDebounce.Value = 45
        Link2Fixture.CallByName2(f, "TrackBar1_Scroll", f, EventArgs.Empty)
        f.cbCrank.Checked = True
        f.cb_add2BT.Checked = Not f.cb_add2BT.Checked
        f.cbLowPower.Checked = Not f.cbLowPower.Checked
        f.cbClassRequired.Checked = True
        f.cbTaggedOut.Checked = True
        f.dtpCertDue.Value = New Date(2028, 3, 15)
        f.nud_mf_start.Value = 8
        ' The two boxes are toggled from whatever the unit held, so their values are read now to
        ' build the expected commands.
        Dim add2BT = f.cb_add2BT.Checked, lowPower = f.cbLowPower.Checked
        Dim r = WaitFor(mark, "F8")
        Dim sent = r.Skip(r.IndexOf("<unlock>") + 1).ToList()
        ' In VB CInt(True) is -1, so the negation gives "$1" or "$0". "}10301" is the cert due day
        ' serial: 28 years of 365 days from 2000 plus 7 leap days is 10227, and 74 days into the
        ' year gives 10301. "F8" comes from the start value 8 and is also the last command waited
        ' for.
        For Each c In {"ICrane1", "QCLASSZ", "M25", "O5", ";1", "$" & -CInt(add2BT), "|" & -CInt(lowPower), "=224", """1", "}10301", "F8"}
            Assert.Contains(c, sent)
        Next
        Assert.DoesNotContain("ICraneX", r)
        ' Populate reads every setting back from the unit; the No answer declines its prompt.
        Answering(Sub() f.Populate(), DialogResult.No)
        Assert.Equal("CLASSZ", f.tbClass.Text)
        Assert.Equal(25, f.s_Motion_Threshold.Value)
        Assert.Equal(45, f.tbESDebounce.Value)
        Assert.True(f.cbCrank.Checked And f.cbClassRequired.Checked And f.cbTaggedOut.Checked)
        Assert.Equal(add2BT, f.cb_add2BT.Checked)
        Assert.Equal(lowPower, f.cbLowPower.Checked)
        ' Only the day is checked; the picker's Value may carry a time part.
        Assert.Equal(New Date(2028, 3, 15), f.dtpCertDue.Value.Date)
        f.Close()
    End Sub

    <Fact>
    Public Sub ConfigLockedAccessPackRefusesEditsShowsStopAndHasItsClockSet()
        Dim mark = link.Log().Length
        ' Dock3 is config-locked; the Yes answer leads to the SSP CONFIRM entry in the log.
        Dim titles = Answering(Sub() link.Open("Dock3"), DialogResult.Yes)
        Dim f = MyProject.Forms.Accesspack
        Assert.Contains("SSP CONFIRM", link.Log().Substring(mark))
        Dim r = Received(mark)
        ' The clock command (starting with "Y") must come straight after an unlock.
        Assert.Equal("<unlock>", r(r.FindIndex(Function(c) c.StartsWith("Y")) - 1))
        utility_functions.Wait(2500)
        Assert.True(f.pbLock.Visible)
        Assert.Equal("STOP", f.tbESState.Text)
        mark = link.Log().Length
        f.tb_Site.Text = "SITE9"
        ' Waits 5 s while the OK answer closes the Config-lock message the edit raises. The site
        ' then shows the unit's SITE2 again and the edit is never sent.
        titles = Answering(Sub() utility_functions.Wait(5000), DialogResult.OK)
        Assert.Equal({"Config-lock"}, titles)
        Assert.Equal("SITE2", f.tb_Site.Text)
        Assert.DoesNotContain("SSITE9", Received(mark))
        f.Close()
    End Sub

    <Fact>
    Public Sub AccessPackStopsLoadingOnBadRepliesAndAFailedFirmwareRead()
        Answering(Sub() link.Open("Crane1"), DialogResult.No)
        Dim f = MyProject.Forms.Accesspack
        bt.SetP("|", "?")
        Answering(Sub() f.Populate(), DialogResult.No)
        Assert.False(f.cbLowPower.Checked)
        Dim mark = link.Log().Length
        bt.SetP("|", "0")
        ' The firmware read now fails, so Populate shows "A problem". After "|0", the device
        ' receives only an unlock, the reboot and the hang-up.
        MyProject.Forms.Connect2.HWVer = "*"
        Dim titles = Answering(Sub() f.Populate(), DialogResult.Yes)
        Assert.Equal({"A problem"}, titles)
        Assert.Equal({"|0", "<unlock>", "*", "+++"}, Received(mark))
        f.Close()
    End Sub

    <Fact>
    Public Sub AccessPackAdvancedTabsComeInDesignerOrderAndMaintenanceIsPolled()
        Answering(Sub() link.Open("Crane1"), DialogResult.No)
        Dim f = MyProject.Forms.Accesspack
        ' Chr(1) is Ctrl+A, which adds the advanced pages in the designer's order.
        Link2Fixture.CallByName2(f, "Accesspack_KeyPress", f, New KeyPressEventArgs(Chr(1)))
        Assert.Equal("Setup,Usage,Prestart,Motion,Card,Signals,RunHours,Advanced", Pages(f.TabControl1))
        ' Page 6 is RunHours; while it is selected the timer polls "{" and never ".".
        f.TabControl1.SelectedIndex = 6
        Dim mark = link.Log().Length
        utility_functions.Wait(2500)
        Assert.Contains("{", Received(mark))
        Assert.DoesNotContain(".", Received(mark))
        f.Close()
    End Sub

    <Fact>
    Public Sub AccessPackUsageShowsTenEventsThenAll()
        Answering(Sub() link.Open("Crane1"), DialogResult.No)
        Dim f = MyProject.Forms.Accesspack
        f.TabControl1.SelectedIndex = 1
        Dim lines = f.tb_logons.Lines
        ' Ten events plus the "2 more events..." line.
        Assert.Equal(11, lines.Length)
        Assert.Equal("2 more events...", lines(10))
        Assert.True(f.bLoadAll.Enabled)
        ' Load all adds the remaining events, so a twelfth line now exists, and the button is
        ' disabled since nothing is left to load.
        Link2Fixture.CallByName2(f, "bLoadAll_Click", f, EventArgs.Empty)
        Assert.Equal("01/03/25 08:00 configured", f.tb_logons.Lines(11))
        Assert.False(f.bLoadAll.Enabled)
        f.Close()
    End Sub

    <Fact>
    Public Sub AccessPackSavesAPresetMatchesItAndAppliesAnother()
        ' A random eight-character name, so a file left by an earlier run cannot clash; the
        ' Finally deletes it.
        Dim name = "t" & Guid.NewGuid().ToString("N").Substring(0, 8)
        Dim file = My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\FSUPresets\" & name & ".ap"
        Answering(Sub() link.Open("Crane1"), DialogResult.No)
        Dim f = MyProject.Forms.Accesspack
        Try
            Answering(Sub() Link2Fixture.CallByName2(f, "bSaveSettings_Click", f, EventArgs.Empty), Function(t) DialogResult.OK, name)
            Dim lines = IO.File.ReadAllLines(file)
            ' 24 lines, one "key,value" pair per setting, such as "$,1".
            Assert.Equal(24, lines.Length)
            Dim add2BT = If(f.cb_add2BT.Checked, "$,1", "$,0"), other = If(f.cb_add2BT.Checked, "$,0", "$,1")
            Assert.Contains(add2BT, lines)
            ' Saved, it is the preset the unit is shown to match.
            Assert.Equal(name, CStr(f.cbPresets.SelectedItem))
            Assert.True(CBool(Link2Fixture.CallByName2(f, "Compare_Preset_File", file)))
            ' Flipping the add2BT line and setting M to 33 makes the file differ from the unit, so
            ' Compare_Preset_File must now return False.
            IO.File.WriteAllLines(file, lines.Select(Function(l) If(l = add2BT, other, If(l.StartsWith("M,"), "M,33", l))))
            Assert.False(CBool(Link2Fixture.CallByName2(f, "Compare_Preset_File", file)))
            ' The selection is cleared first, so choosing the same name again raises the change
            ' that applies it.
            Answering(Sub() f.cbPresets.SelectedIndex = -1, Function(t) DialogResult.No)
            Dim mark = link.Log().Length
            ' "Confirm Setting" gets No; every other box, "Reconfigure" first and "Preset" last,
            ' gets Yes.
            Dim titles = Answering(Sub() f.cbPresets.SelectedItem = name, Function(t) If(t = "Confirm Setting", DialogResult.No, DialogResult.Yes))
            Assert.Equal("Reconfigure", titles.First())
            Assert.Equal("Preset", titles.Last())
            Dim r = Received(mark)
            ' The flipped "$" value is sent after an unlock, and the reboot "*" comes after "M33".
            Assert.True(r.IndexOf(other.Replace(",", "")) > r.IndexOf("<unlock>") And r.IndexOf("*") > r.IndexOf("M33"))
            Assert.Equal(other = "$,1", f.cb_add2BT.Checked)
            Assert.Equal(33, f.s_Motion_Threshold.Value)
        Finally
            IO.File.Delete(file)
            f.Close()
        End Try
    End Sub

    <Fact>
    Public Sub AccessPackDumpsItsSettingsBindsALoggerAndRunsCheckit()
        Answering(Sub() link.Open("Crane1"), DialogResult.No)
        Dim f = MyProject.Forms.Accesspack
        ' The debug dump lists the settings as lines such as "v=6.5" and ends with the reboot
        ' command "*".
        Link2Fixture.CallByName2(f, "bcheat_Click", f, EventArgs.Empty)
        Link2Fixture.CallByName2(MyProject.Forms.DebugForm, "bRefresh_Click", f, EventArgs.Empty)
        Assert.Contains("v=6.5", MyProject.Forms.DebugForm.tbdebug.Lines)
        Assert.Equal("*", MyProject.Forms.DebugForm.tbdebug.Lines.Last())
        MyProject.Forms.DebugForm.Close()
        Dim mark = link.Log().Length
        Answering(Sub() Link2Fixture.CallByName2(f, "bPickLogger_Click", f, EventArgs.Empty), DialogResult.OK)
        ' Binding sends "L" and then "L" with the picked logger's address.
        Assert.Equal({"L", "L00:07:80:4A:04:01"}, Received(mark).Take(2))
        ' The token flags are read again each time: 64 is the site token alone.
        bt.SetP("=", "64")
        Answering(Sub() f.Populate(), DialogResult.No)
        bt.SetP("=", "192")
        Assert.Equal("Bound to Melratec Mel1", f.tbWhichLogger.Text)
        Assert.Equal({False, True, False}, {f.cbIDRequired.Checked, f.cbSiteRequired.Checked, f.cbClassRequired.Checked})
        mark = link.Log().Length
        ' Runs Checkit, which reports in ConfigWizard and sends "%3" to the device.
        Link2Fixture.CallByName2(f, "pbCheckit_Click", f, EventArgs.Empty)
        Assert.Contains("Run finished", MyProject.Forms.ConfigWizard.Rtb1.Text)
        Assert.Contains("%3", Received(mark))
        MyProject.Forms.ConfigWizard.Close()
        f.Close()
    End Sub

    <Fact>
    Public Sub DaySerialsCountFromTheStartOf2000AndReadBackTheSameDate()
        Dim f = MyProject.Forms.Accesspack
        ' Days counted from the first day of 2000 as 0: 2000 to 2024 is 25 years of 365 days plus
        ' 7 leap days, 9132 in all, and the earlier day is 292 days before that.
        Assert.Equal(8840, f.myDateSerial(New Date(2024, 3, 15)))
        ' 2024 is the leap year before 2025.
        Assert.Equal(9132, f.myDateSerial(New Date(2025, 1, 1)))
        ' Saber6 must count days the same way; its methods are called by name.
        Assert.Equal(9132, Link2Fixture.CallByName2(MyProject.Forms.Saber6, "myDateSerial", New Date(2025, 1, 1)))
        ' Round trips include a leap day and the days on either side of a year end.
        For Each d In {New Date(2024, 3, 15), New Date(2027, 6, 30), New Date(2028, 2, 29), New Date(2029, 1, 1)}
            Assert.Equal(d, f.mySerialDate(f.myDateSerial(d)))
            Assert.Equal(d, Link2Fixture.CallByName2(MyProject.Forms.Saber6, "mySerialDate", Link2Fixture.CallByName2(MyProject.Forms.Saber6, "myDateSerial", d)))
        Next
    End Sub

    ' ---- Saber6 ----

    <Fact>
    Public Sub Saber6SetsTheClockReadsSettingsAndQueuesSets()
        Dim mark = link.Log().Length
        Answering(Sub() link.Open("Gate4"), DialogResult.No)
        Dim f = MyProject.Forms.Saber6
        ' The first SET sent on open writes the clock, parameter 60.
        Assert.StartsWith("SET 60 ", Received(mark).First(Function(c) c.StartsWith("SET")))
        Assert.Equal("GATE2", f.tb_Equipment_ID.Text)
        Assert.Equal(2, f.tbStartPushes.Value)
        Assert.True(f.cbIDRequired.Checked And f.cbSiteRequired.Checked)
        mark = link.Log().Length
        f.cbClassRequired.Checked = True
        f.tb_Site.Text = "SITE4"
        ' Waits for the site write. Requiring a class, on top of the ID and site flags shown
        ' checked above, is sent as "SET 6 224".
        Dim r = WaitFor(mark, "SET 3 SITE4")
        Assert.Contains("SET 6 224", r)
        f.Close()
        Assert.Equal("", bt.ConnectedDevice)
    End Sub

    <Fact>
    Public Sub Saber6UsageListsEventsAndSkipsOnesThatTimeOut()
        Answering(Sub() link.Open("Gate5"), DialogResult.No)
        Dim f = MyProject.Forms.Saber6
        f.TabControl1.SelectedIndex = 1
        Assert.Equal("05/03/25 06:45 card 0200 M.KING on", f.tb_logons.Lines(0))
        ' Parameter 91 now holds 2, so the refresh lists the first event and the two it cannot
        ' read time out and stay as blank lines.
        bt.doSet(91, "2")
        Link2Fixture.CallByName2(f, "bRefresh_Click", f, EventArgs.Empty)
        bt.doSet(91, "={#event}")
        Assert.Equal({"05/03/25 06:45 card 0200 M.KING on", "", ""}, f.tb_logons.Lines)
        ' With the version read failing, Populate raises only "A problem" and the device then
        ' receives just the hang-up.
        MyProject.Forms.Connect2.HWVer = "0"
        Dim mark = link.Log().Length
        Assert.Equal({"A problem"}, Answering(Sub() f.Populate(), DialogResult.OK))
        Assert.Equal({"+++"}, Received(mark))
        f.Close()
    End Sub

    ' ---- Door2, HoistnetGW, APGW, WAPGW, Rocket ----

    <Fact>
    Public Sub Door2ShowsItsTimesAndClosingSendsPendingEditsAndHangsUp()
        Dim mark = link.Log().Length
        link.Open("Shed")
        Dim f = MyProject.Forms.Door2
        Assert.Equal("09:30", f.tbFrom.Text)
        Assert.Equal("17:00", f.tbTo.Text)
        Assert.Contains("SET 50 ", Received(mark).Last())
        ' Times are minutes after midnight: 09:30 is 570, plus 15 gives 585. On the end side,
        ' 17:00 is 1020, minus 15 gives 1005.
        Link2Fixture.CallByName2(f, "bFromPlus_Click", f, EventArgs.Empty)
        Assert.Equal("SET 51 585", WaitFor(mark, "SET 51 585").Last())
        Link2Fixture.CallByName2(f, "bToMinus_Click", f, EventArgs.Empty)
        Assert.Equal("SET 52 1005", WaitFor(mark, "SET 52 1005").Last())
        ' From 00:15 both minus buttons step down to midnight.
        f.tbFrom.Text = "00:15"
        f.tbTo.Text = "00:15"
        ' From 00:15, one step down gives 0, not a negative time.
        Link2Fixture.CallByName2(f, "bFromMinus_Click", f, EventArgs.Empty)
        Link2Fixture.CallByName2(f, "bToMinus_Click", f, EventArgs.Empty)
        f.tb_Equipment_ID.Text = "DOOR-3"
        mark = link.Log().Length
        f.Close()
        ' Closing sends the pending edits in the order made, then hangs up.
        Assert.Equal({"SET 51 0", "SET 52 0", "SET 1 DOOR-3", "+++"}, Received(mark))
        Assert.Equal("", bt.ConnectedDevice)

        ' 24:00 held by the unit shows as 00:00 to start and 23:59 to end.
        link.Open("Shed")
        f = MyProject.Forms.Door2
        ' 1440 minutes is 24:00.
        bt.doSet(51, "1440")
        bt.doSet(52, "1440")
        f.populate()
        Assert.Equal({"00:00", "23:59"}, {f.tbFrom.Text, f.tbTo.Text})
        f.Close()
    End Sub

    <Fact>
    Public Sub HoistnetGWPollsTheSelectedTabWritesEditsAndBindsAChannel()
        link.Open("GW1")
        Dim f = MyProject.Forms.HoistnetGW
        Assert.Equal("0.4", f.tbOut1Zero.Text)
        Assert.Equal("19200", f.cbBaud.Text)
        utility_functions.Wait(1500)
        ' Only the selected tab is polled, so the second channel's status and button stay unset
        ' until tab 0's poll finds a bound unit.
        Assert.Equal("", f.tbBTStatus1.Text)
        Assert.False(f.b_Bound2.Enabled)
        f.tc.SelectedIndex = 1
        utility_functions.Wait(1500)
        Assert.Equal("12.3", f.tbOut1mA.Text)
        Assert.Equal("5000", f.tbLoad1.Text)
        f.tc.SelectedIndex = 3
        utility_functions.Wait(1500)
        Assert.Equal("LOAD 5.000 t", f.tb485Out.Text)
        Dim mark = link.Log().Length
        f.tbOut1Zero.Text = "4.5"
        ' The offset is written in hundredths: 4.5 becomes 450.
        WaitFor(mark, "SET 15 450")
        f.tc.SelectedIndex = 0
        mark = link.Log().Length
        Answering(Sub() Link2Fixture.CallByName2(f, "b_Bound_Click", f, EventArgs.Empty), DialogResult.OK)
        ' Binding first clears parameter 50, then writes 52, then writes the picked logger's
        ' address to 50.
        Assert.Equal({"SET 50  ", "SET 52 ?1", "SET 50 00:07:80:4A:04:01"}, Received(mark).Take(3))
        utility_functions.Wait(1500)
        Assert.Equal("Online", f.tbBTStatus1.Text)
        Assert.True(f.b_Bound2.Enabled)
        ' Chr(4) is Ctrl+D: it opens the terminal, and nothing is sent to the device while the
        ' terminal is open.
        Link2Fixture.CallByName2(f, "HoistnetGW_KeyPress", f, New KeyPressEventArgs(Chr(4)))
        mark = link.Log().Length
        utility_functions.Wait(1500)
        Assert.True(MyProject.Forms.term.Visible)
        Assert.Empty(Received(mark))
        MyProject.Forms.term.Close()
        ' Closed while a poll is under way: that poll must not start the timer again.
        Dim t As New Timer With {.Interval = 20}
        AddHandler t.Tick, Sub()
                               If Not f.updatetimer.Enabled Then t.Stop() : f.Close()
                           End Sub
        t.Start()
        utility_functions.Wait(3000)
        Assert.True(f.IsDisposed)
        Assert.False(f.updatetimer.Enabled)
    End Sub

    <Fact>
    Public Sub ApgwKeepsTheListHiddenAndNamesEveryGprsState()
        link.Open("Sentinel-A")
        Dim f = MyProject.Forms.apgw
        Assert.Equal("2.7", f.tbfw.Text)
        Assert.Equal("AS-2001", f.tbSN.Text)
        utility_functions.Wait(2000)
        Assert.False(MyProject.Forms.Connect2.Visible)
        Dim names = {"Powered Off", "Powered On", "Confirmed On", "Sync comms rate", "Check talky-talky OK", "Ask if we have found a signal", "Check response", "Initialise network connection", "Ask if we are ready to connect", "Check Response", "Connect to server", "Check for connection", "ONLINE!", "Unknown State:13"}
        ' From 13 down to 0; each value sets parameter 3 before one timer tick. 13 has no name of
        ' its own and shows as "Unknown State:13".
        For n = 13 To 0 Step -1
            bt.doSet(3, n)
            Link2Fixture.CallByName2(f, "updateTimer_Tick", f, EventArgs.Empty)
            Assert.Equal(names(n), f.tbGPRS.Text)
        Next
        ' Leaves the state at 12, online, for later tests.
        bt.doSet(3, 12)
        f.Close()
        Assert.Equal("", bt.ConnectedDevice)
    End Sub

    <Fact>
    Public Sub WapgwShowsWifiStateAndAppliesSsidEdits()
        link.Open("Sentinel-W")
        Dim f = MyProject.Forms.wapgw
        Assert.Equal("SiteWiFi", f.tbSSID.Text)
        Assert.Equal("hunter22", f.tbPass.Text)
        utility_functions.Wait(1500)
        Assert.Equal("Online", f.tbStatus.Text)
        Dim mark = link.Log().Length
        f.tbSSID.Text = "YardNet"
        Dim r = WaitFor(mark, "SET 102 1")
        ' The SSID write must be followed at once by "SET 102 1".
        Assert.Equal(r.IndexOf("SET 10 YardNet") + 1, r.IndexOf("SET 102 1"))
        f.Close()
    End Sub

    <Fact>
    Public Sub RocketFollowsTheNmeaStreamAndThePinRestartsTheTrack()
        link.Open("Alpha")
        Dim f = MyProject.Forms.rocket
        ' Gives the form time to read a fix and the satellite list from the NMEA stream.
        utility_functions.Wait(5000)
        Assert.Equal("-33.868723,151.208333", f.tbFix.Text)
        Assert.True(f.Sat8.Visible)
        Assert.False(f.Sat10.Visible)
        Link2Fixture.CallByName2(f, "pbpin_Click", f, EventArgs.Empty)
        ' The pin copies the current fix to the pad, and altitude is then shown above the pad.
        Assert.Equal(f.tbFix.Text, f.tbPad.Text)
        utility_functions.Wait(2500)
        Assert.EndsWith("m AGL", f.tbAlt.Text)
        ' The KML file should have the pad latitude on one to three lines, counting the fixes
        ' logged since the pin restarted the track.
        Dim track = IO.File.ReadAllLines("rocket.kml").Count(Function(l) l.Contains(",-33.868723"))
        Assert.InRange(track, 1, 3)
        f.Close()
        Assert.Equal("", AppActiveForm)
    End Sub
End Class
