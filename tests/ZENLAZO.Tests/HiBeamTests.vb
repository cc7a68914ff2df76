Imports System.IO
Imports System.Text.RegularExpressions

''' <summary>
''' HiBeam, HB200, AirWay, AirWay2, TrafficLite, RangePro and Checkpoint against the Link-2
''' stand-in, opened from the device list. Dialogs the code shows are answered from a timer
''' (Answering); what reached the device is read from the stand-in's log.
''' </summary>
<Collection("Link2")>
Public Class HiBeamTests
    Implements IDisposable
    Private ReadOnly link As Link2Fixture
    Private Const Mel1 As String = "00:07:80:4A:04:01", Bay1 As String = "00:18:96:4A:06:02", Bay2 As String = "00:18:96:4A:06:01"

    Public Sub New(ByVal fixture As Link2Fixture)
        link = fixture
    End Sub

    ''' <summary>Closes a device form a failed test left open, so the next test starts from the list.</summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        For Each f In Application.OpenForms.Cast(Of Form).Where(Function(x) {"HiBeam", "HB200", "AirWay", "AirWay2", "TrafficLite", "RangePro", "CheckPoint"}.Contains(x.Name)).ToList()
            f.Close()
        Next
    End Sub

    ''' <summary>
    ''' Runs act while a timer answers each dialog it opens, in turn: "Button" or "Button:text", the
    ''' text typed into its text boxes or picked in its list. Returns the dialogs' messages.
    ''' </summary>
    Private Shared Function Answering(ByVal replies As String(), ByVal act As Action) As String
        Dim texts As New List(Of String)
        Dim before = Application.OpenForms.Cast(Of Form).Where(Function(x) x.Visible).ToList()
        Dim t As New Timer With {.Interval = 300}
        AddHandler t.Tick, Sub()
                               For Each f In Application.OpenForms.Cast(Of Form).Except(before).Where(Function(x) x.Visible And x.Modal).ToList()
                                   before.Add(f)
                                   Dim m = f.GetType().GetField("msgbox_text", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)
                                   texts.Add(If(m Is Nothing, f.Text, CStr(m.GetValue(f))))
                                   If texts.Count > replies.Length Then
                                       f.Close()
                                       Continue For
                                   End If
                                   Dim r = replies(texts.Count - 1).Split({":"c}, 2)
                                   Dim all = Descendants(f)
                                   If r.Length > 1 Then
                                       For Each box In all.OfType(Of TextBox)()
                                           box.Text = r(1)
                                       Next
                                       For Each list In all.OfType(Of ListBox)()
                                           list.SelectedIndex = list.FindString(r(1))
                                       Next
                                       If all.OfType(Of ListBox).Any(Function(x) x.SelectedIndex < 0) Then
                                           f.Close()
                                           Continue For
                                       End If
                                   End If
                                   Dim b = all.OfType(Of Button).First(Function(x) x.Text.Replace("&", "") = r(0))
                                   f.BeginInvoke(New MethodInvoker(AddressOf b.PerformClick))
                               Next
                           End Sub
        t.Start()
        Try
            act()
            utility_functions.Wait(300)
        Finally
            t.Stop()
        End Try
        Return String.Join(" | ", texts)
    End Function

    Private Shared Function Descendants(ByVal c As Control) As List(Of Control)
        Return c.Controls.Cast(Of Control).SelectMany(Function(x) {x}.Concat(Descendants(x))).ToList()
    End Function

    Private Shared Sub Handler(ByVal f As Form, ByVal name As String)
        Link2Fixture.CallByName2(f, name, f, EventArgs.Empty)
    End Sub

    ''' <summary>The lines sent to the device after the mark, with the stand-in's times.</summary>
    Private Function Sent(ByVal mark As Integer) As List(Of Tuple(Of TimeSpan, String))
        Return Regex.Matches(link.Log().Substring(mark), "^(\S+) > \[[^\]]*\] (.*?)\r?$", RegexOptions.Multiline).Cast(Of Match)() _
            .Select(Function(m) Tuple.Create(TimeSpan.Parse(m.Groups(1).Value), m.Groups(2).Value)).ToList()
    End Function

    ''' <summary>
    ''' Asserts that the lines went out after the mark in this order, waiting up to 10 s for each,
    ''' as a line written without a reply can reach the stand-in's log later; returns their times.
    ''' </summary>
    Private Function InOrder(ByVal mark As Integer, ParamArray lines As String()) As List(Of TimeSpan)
        Dim s = Sent(mark)
        Dim times As New List(Of TimeSpan)
        Dim i = -1
        For Each l In lines
            Dim from = i + 1
            For w = 0 To 40
                i = s.FindIndex(from, Function(x) x.Item2 = l)
                If i >= 0 OrElse w = 40 Then Exit For
                utility_functions.Wait(250)
                s = Sent(mark)
            Next
            Assert.True(i >= 0, l & " not sent in order: " & String.Join(" / ", s.Select(Function(x) x.Item2)))
            times.Add(s(i).Item1)
        Next
        Return times
    End Function

    ''' <summary>The device's latest reply to the line.</summary>
    Private Function Reply(ByVal line As String) As String
        Dim m = Regex.Matches(link.Log(), "> \[[^\]]*\] " & Regex.Escape(line) & "\r?\n\S+ < \[[^\]]*\] (.*?)\r?\n")
        Return m(m.Count - 1).Groups(1).Value
    End Function

    Private Function Mark() As Integer
        Return link.Log().Length
    End Function

    ''' <summary>Closes the form from a timer while its own tick is waiting inside, as a click can.</summary>
    Private Shared Sub CloseDuringTick(ByVal f As Form, ByVal timer As Timer, ByVal tick As String)
        timer.Enabled = False
        Dim t As New Timer With {.Interval = 50}
        AddHandler t.Tick, Sub()
                               t.Stop()
                               f.Close()
                           End Sub
        t.Start()
        Handler(f, tick)
        Assert.False(timer.Enabled)
    End Sub

    <Fact>
    Public Sub HiBeamShowsTheLoadAndItsEditsReachIt()
        link.Open("Bay1")
        Dim f = MyProject.Forms.HiBeam
        Assert.Equal("HiBeam", AppActiveForm)
        Assert.Equal({"HB-BAY1", "4.3", "2.5", "5", "Unbound"}, {f.tb_Equipment_ID.Text, f.tb_fw.Text, f.tb_ol1.Text, f.tb_ol2.Text, f.tbBound.Text})
        ' The device holds sensitivity as 31 - slider, so w 10 shows 21.
        Assert.Equal(21, f.tbSense.Value)
        f.tc.SelectedIndex = 1
        For Each units In {f.rbKg, f.rbTons, f.rbAuto}
            units.Checked = True
            utility_functions.Wait(2500)
            Dim kg = CInt(Reply("?1"))
            Assert.Equal(If(units Is f.rbKg OrElse (units Is f.rbAuto AndAlso kg < 999), kg.ToString, Math.Round(kg / 1000, 1).ToString), f.tb_h1_load.Text)
        Next
        Assert.Equal(CInt(Reply("r")), f.pb_h1_raw.Value)

        Dim m = Mark()
        f.tb_Equipment_ID.Text = "HB-BAY1A"
        f.rb_h1_420.Checked = True
        f.tb_h1_gain.Value = 3
        Handler(f, "tb_h1_gain_Scroll")
        f.tbHyst.Value = 80
        Handler(f, "tbHyst_Scroll")
        f.tbSense.Value = 30
        Handler(f, "tbSense_Scroll")
        f.rbNC1.Checked = True
        f.cbAutoTare.Checked = True
        f.tb_ol1.Text = "3.5"
        Handler(f, "bTest_Click")
        utility_functions.Wait(8000)
        ' Queued writes go out in the order first queued, 200 ms apart.
        Dim times = InOrder(m, "IHB-BAY1A", "H2", "G3", "T80", "W1", "J10", "A1", "O135", "q")
        Assert.True((times(1) - times(0)).TotalMilliseconds >= 190)
        f.Close()
        Assert.Equal("", AppActiveForm)

        link.Open("Bay1")
        f = MyProject.Forms.HiBeam
        Assert.Equal({"HB-BAY1A", "3.5"}, {f.tb_Equipment_ID.Text, f.tb_ol1.Text})
        Assert.Equal({30, 3, 80}, {f.tbSense.Value, f.tb_h1_gain.Value, f.tbHyst.Value})
        Assert.True(f.rbNC1.Checked And f.cbAutoTare.Checked And f.rb_h1_420.Checked)

        ' Links 1 and 2 are bound from the picker, then link 2 is unbound.
        f.tc.SelectedIndex = 1
        f.rbHoistnet.Checked = True
        m = Mark()
        Answering({"OK:HiBeamII Bay2"}, Sub() Handler(f, "bBind_Click_1"))
        Answering({"OK:TrafficLite Dock-TL"}, Sub() Handler(f, "bBind2_Click"))
        InOrder(m, "L1", "N1?1", "L1" & Bay2, "L2", "N2?1", "L2" & "00:07:80:4A:07:01")
        utility_functions.Wait(2500)
        Assert.Equal({"HiBeamII Bay2", "TrafficLite Dock-TL", "Disconnected"}, {f.tbBound.Text, f.tbBound2.Text, f.tb_BTStatus.Text})
        m = Mark()
        Answering({"Unbind", "Yes"}, Sub() Handler(f, "bBind2_Click"))
        InOrder(m, "L2")
        Assert.Equal("Unbound", f.tbBound2.Text)

        ' Check it reads the settings (Hoistnet: no capacity asked); Ctrl+D opens the terminal.
        Answering({"OK:10"}, Sub() Handler(f, "pbCheckit_Click"))
        Assert.Contains("Run finished", MyProject.Forms.ConfigWizard.Rtb1.Text)
        MyProject.Forms.ConfigWizard.Close()
        Link2Fixture.CallByName2(f, "HiBeam_KeyPress", f, New KeyPressEventArgs(ChrW(4)))
        Assert.True(MyProject.Forms.term.Visible)
        MyProject.Forms.term.Close()
        f.Close()
    End Sub

    <Fact>
    Public Sub HiBeamCalibrationComesFromTheDeviceZeroAndAverage()
        link.Open("Bay1")
        Dim f = MyProject.Forms.HiBeam
        f.tc.SelectedIndex = 1
        Dim m = Mark()
        f.rbTons.Checked = True
        f.rbKg.Checked = True
        ' Control Pro for 10 t: 6792330 / 10000 rounds to 679.
        Answering({"OK", "OK:10"}, Sub() Handler(f, "bControlPro_Click"))
        utility_functions.Wait(6000)
        InOrder(m, "M0", "Z227200", "C679", "G1", "H3")
        ' A comma decimal separator reads as a point: 6792330 / 6500.
        m = Mark()
        Answering({"OK", "OK:6,5"}, Sub() Handler(f, "bControlPro_Click"))
        utility_functions.Wait(6000)
        InOrder(m, "Z227200", "C1045")

        ' Cal with 5 t on the hook: (average r - z) * 10 / kg, (300000 - 227200) * 10 / 5000.
        m = Mark()
        Answering({"OK:5"}, Sub() Handler(f, "b_h1_cal_Click"))
        InOrder(m, "z", "C146")

        ' Check it on the 0-10 V input in kg mode: a 5 t hoist fits; 12.5 t is told in tons.
        Answering({"OK:5"}, Sub() Handler(f, "pbCheckit_Click"))
        Assert.DoesNotContain("Kg mode", MyProject.Forms.ConfigWizard.Rtb1.Text)
        Answering({"OK:12.5"}, Sub() Handler(f, "pbCheckit_Click"))
        Assert.Contains("capacity is  12.5t but", MyProject.Forms.ConfigWizard.Rtb1.Text)
        MyProject.Forms.ConfigWizard.Close()

        ' A refused load leaves the display polling.
        Assert.Contains("too small a load", Answering({"OK:0.001", "OK"}, Sub() Handler(f, "b_h1_cal_Click")))
        m = Mark()
        utility_functions.Wait(2500)
        InOrder(m, "?1", "r")

        ' Reset sends C1 then Z0 a second apart; Zero sends Z0 then the average of r.
        m = Mark()
        Answering({"Yes"}, Sub() Handler(f, "b_h1_reset_Click"))
        Dim times = InOrder(m, "C1", "Z0")
        Assert.True((times(1) - times(0)).TotalMilliseconds >= 950)
        m = Mark()
        Handler(f, "b_h1_zero_Click")
        InOrder(m, "Z0", "Z300000")

        ' Readings that never come (r 0) give no calibration, and the display polls on.
        bt.SetP("R", "0")
        m = Mark()
        Assert.Contains("enough load", Answering({"OK:5", "OK", "OK"}, Sub() Handler(f, "b_h1_cal_Click")))
        Assert.DoesNotContain(Sent(m), Function(x) x.Item2.StartsWith("C"))
        ' So does a zero, which leaves the normal cursor, as does a zero reply that is not a number.
        Assert.Contains("didn't respond", Answering({"OK"}, Sub() Handler(f, "b_h1_zero_Click")))
        Assert.Equal(Cursors.Default, f.Cursor)
        bt.SetP("Z", "x")
        Assert.Contains("strange response", Answering({"OK:5", "OK"}, Sub() Handler(f, "b_h1_cal_Click")))
        Assert.Equal(Cursors.Default, f.Cursor)
        bt.SetP("Z", "300000")
        bt.SetP("R", "300000")
        m = Mark()
        utility_functions.Wait(2500)
        InOrder(m, "?1", "r")
        f.Close()
    End Sub

    <Fact>
    Public Sub HB200ShowsLoadAndHistoryAndItsEditsReachIt()
        link.Open("Bay2")
        Dim f = MyProject.Forms.HB200
        Assert.Equal("HB200", AppActiveForm)
        Assert.Equal("6", f.tb_fw.Text)
        utility_functions.Wait(10000)
        Assert.Equal(Reply("?1") & " kg", f.tb_h1_load.Text)
        Assert.Equal({"3", "15000", "12000"}, {f.tbOlCount.Text, f.tbOlSize.Text, f.tbOLLast.Text})
        f.rbTons.Checked = True
        utility_functions.Wait(1500)
        Assert.Equal((CSng(Reply("?1")) / 1000).ToString("0.00") & " t", f.tb_h1_load.Text)
        Assert.False(f.tbCombinedLoad.Visible)

        Dim m = Mark()
        f.tb_Equipment_ID.Text = "HB-BAY2A"
        f.cbBaud.SelectedIndex = 3
        f.cbpersistTare.Checked = True
        f.cbSum.Checked = True
        f.rbmlb.Checked = True
        Dim relay = If(f.rbNO1.Checked, f.rbNC1, f.rbNO1)
        relay.Checked = True
        f.tbHyst.Value = 120
        Handler(f, "tbHyst_Scroll")
        f.tbSense.Value = 25
        Handler(f, "tbSense_Scroll")
        f.tb_ol1.Text = "12345"
        f.tbEmail.Text = "crane@site.example"
        utility_functions.Wait(9000)
        InOrder(m, "SET 1 HB-BAY2A", "SET 27 3", "SET 28 1", "SET 74 1", "SET 61 1", "SET 17 " & If(relay Is f.rbNO1, 1, 0), "SET 13 120", "SET 16 6", "SET 15 123", "SET 25 crane@site.example")
        ' Load summing shows the combined load in its labelled box; lb mode relabels the units.
        Assert.Equal({"3500", "Show lb"}, {f.tbcload.Text, f.rbKg.Text})
        Assert.False(f.tbCombinedLoad.Visible)

        m = Mark()
        Answering({"OK:HiBeam Bay1"}, Sub() Handler(f, "bBind_Click"))
        Answering({"OK:AirWay East"}, Sub() Handler(f, "bBind2_Click"))
        Handler(f, "reset_count_Click")
        Assert.Equal({"0", "0", "0"}, {f.tbOlCount.Text, f.tbOlSize.Text, f.tbOLLast.Text})
        Handler(f, "bTest_Click")
        InOrder(m, "SET 50 ", "SET 52 ?1", "SET 50 " & Bay1, "SET 51 ", "SET 53 ?1", "SET 51 00:07:80:4A:08:01", "SET 24 0", "SET 102 1")
        Assert.Equal({"HiBeam Bay1", "AirWay East"}, {f.tbBound.Text, f.tbBound2.Text})

        ' Ctrl+A plots ?1 in ndiag with the form's polling paused.
        Link2Fixture.CallByName2(f, "HB200_KeyPress", f, New KeyPressEventArgs(ChrW(1)))
        Assert.False(f.updateTimer.Enabled)
        m = Mark()
        utility_functions.Wait(1000)
        InOrder(m, "?1", "?1")
        Handler(MyProject.Forms.ndiag, "Button1_Click")
        Assert.True(f.updateTimer.Enabled)
        f.Close()

        link.Open("Bay2")
        f = MyProject.Forms.HB200
        Assert.Equal({"HB-BAY2A", "12300", "crane@site.example"}, {f.tb_Equipment_ID.Text, f.tb_ol1.Text, f.tbEmail.Text})
        Assert.Equal({25, 120, 3}, {f.tbSense.Value, f.tbHyst.Value, f.cbBaud.SelectedIndex})
        f.Close()
    End Sub

    <Fact>
    Public Sub HB200CalibrationZeroTenVoltAndResets()
        link.Open("Bay2")
        Dim f = MyProject.Forms.HB200
        ' Cal with 2000 kg: (average of register 10 - register 11) / load, as "###.00".
        Dim m = Mark()
        Answering({"OK:2000"}, Sub() Handler(f, "b_Cal_Click"))
        Dim zero = CInt(Reply("GET 11").Substring(4))
        InOrder(m, "GET 11", "SET 12 " & ((250000 - zero) / 2000).ToString("###.00"))
        ' A comma decimal separator reads as a point.
        m = Mark()
        Answering({"OK:2000,0"}, Sub() Handler(f, "b_Cal_Click"))
        InOrder(m, "GET 11", "SET 12 " & ((250000 - zero) / 2000).ToString("###.00"))
        m = Mark()
        Handler(f, "b_zero_Click")
        InOrder(m, "SET 11 0", "GET 10", "SET 11 250000")

        ' 0-10 V for a 10000 kg hoist, on firmware 6.00 and below 4.95.
        m = Mark()
        Answering({"Yes", "OK:10000", "OK"}, Sub() f.cbInput.SelectedIndex = 2)
        InOrder(m, "SET 11 1636300", "SET 12 487.0000")
        f.GetType().GetField("fwVer", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).SetValue(f, 4.5!)
        m = Mark()
        Answering({"Yes", "OK:10000", "OK"}, Sub() Link2Fixture.CallByName2(f, "dozero2ten"))
        InOrder(m, "SET 11 2042032", "SET 12 204.0000")

        ' Reset Settings: the defaults, the multipoint table, then a fresh read.
        m = Mark()
        Answering({"Yes"}, Sub() Handler(f, "bReset_Settings_Click"))
        InOrder(m, "SET 1 Unconfigured", "SET 12 1.0", "SET 50 flubber", "SET 61 0", "SET 200 1.0", "SET 210 0", "SET 209 1.0", "SET 219 0", "GET 1")
        Assert.Equal("Unconfigured", f.tb_Equipment_ID.Text)

        ' Readings out of range give no gain, and polling goes on.
        bt.doSet(11, "50000")
        bt.doSet(10, "60000000")
        m = Mark()
        Assert.Contains("enough load", Answering({"OK:2000", "OK", "OK"}, Sub() Handler(f, "b_Cal_Click")))
        Assert.DoesNotContain(Sent(m), Function(x) x.Item2.StartsWith("SET 12"))
        Assert.True(f.updateTimer.Enabled)
        bt.doSet(10, "250000")
        f.Close()
    End Sub

    <Fact>
    Public Sub AirWayShowsItsLampsAndItsEditsReachIt()
        link.Open("East")
        Dim f = MyProject.Forms.AirWay
        Assert.Equal({"AirWay", "AW-EAST", "2.3", "Stand alone mode"}, {AppActiveForm, f.tb_id.Text, f.tb_fw_ver.Text, f.tbBound.Text})
        Assert.Equal({5, 6, 1, 0}, {f.COMBOX_Input1.SelectedIndex, f.COMBOX_Input2.SelectedIndex, f.COMBOX_Input3.SelectedIndex, f.COMBOX_Input4.SelectedIndex})
        Assert.True(f.cb_Invert2.Checked And Not f.cb_Invert1.Checked)
        utility_functions.Wait(2000)
        ' p "15": input 1 and output 1 lit.
        Assert.Equal("Connected", f.lConnected.Text)
        Assert.Equal({Drawing.Color.Green, Drawing.Color.LightGray, Drawing.Color.Green, Drawing.Color.LightGray}, {f.lInput1.BackColor, f.lInput2.BackColor, f.lOutput1.BackColor, f.lOutput2.BackColor})

        Dim m = Mark()
        f.COMBOX_Input1.SelectedIndex = 8
        f.cb_Invert3.Checked = True
        f.tb_id.Text = "AW-EAST2"
        utility_functions.Wait(9000)
        ' The queue goes out a second after the third tick, a second apart.
        Dim times = InOrder(m, "H18", "W31", "IAW-EAST2")
        Assert.True((times(1) - times(0)).TotalMilliseconds >= 950)
        m = Mark()
        Answering({"OK:HiBeam Bay1"}, Sub() Handler(f, "b_Bound_Click"))
        InOrder(m, "LL", "LL" & Bay1)
        Assert.Equal("HiBeam Bay1", f.tbBound.Text)
        f.Close()
    End Sub

    <Fact>
    Public Sub AirWay2ShowsItsSignalsAndItsEditsReachIt()
        link.Open("North")
        Dim f = MyProject.Forms.AirWay2
        Assert.Equal({"AirWay2", "AW2-NORTH", "30.1"}, {AppActiveForm, f.tb_id.Text, f.tb_fw_ver.Text})
        Assert.True(f.cb_Invert4.Checked And Not f.bBound2.Enabled)
        ' Firmware above 30.05 shows Disable and bridge invert.
        f.tc.SelectedIndex = 1
        Assert.True(f.cbendis.Visible And f.cbbi.Visible)
        utility_functions.Wait(2500)
        ' p "1B": input 1 and enable lit; b1 3 and b2 0.
        Assert.Equal({Drawing.Color.Green, Drawing.Color.LightGray, Drawing.Color.Green, Drawing.Color.LightGray}, {f.lInput1.BackColor, f.lInput2.BackColor, f.lEnable.BackColor, f.lBridge.BackColor})
        Assert.Equal({"Connected", "Offline"}, {f.tbBTStaus1.Text, f.tbBTStatus2.Text})

        Dim m = Mark()
        f.cb_Invert1.Checked = True
        f.cbendis.Checked = True
        f.cbbi.Checked = True
        f.tb_id.Text = "AW2-NORTH2"
        utility_functions.Wait(6000)
        InOrder(m, "W11", "E1", "F1", "IAW2-NORTH2")

        ' Link 1 to a Melratec (M1), link 2 to a HiBeamII (M0); link 1 is refused while 2 is bound.
        m = Mark()
        Answering({"OK:Melratec Mel1"}, Sub() Handler(f, "b_Bound_Click"))
        Answering({"OK:HiBeamII Bay2"}, Sub() Handler(f, "bBound2_Click"))
        InOrder(m, "L1" & Mel1, "M1", "L2" & Bay2, "M0")
        Assert.Contains("unbind the second device first", Answering({"OK"}, Sub() Handler(f, "b_Bound_Click")))
        m = Mark()
        Answering({"Unbind", "Yes"}, Sub() Handler(f, "bBound2_Click"))
        InOrder(m, "L2")
        Assert.Equal({"Melratec Mel1", ""}, {f.tbBound.Text, f.tbBound2.Text})
        ' An edit still queued when the form closes is sent on the way out.
        f.tb_id.Text = "AW2-NORTH"
        m = Mark()
        f.Close()
        InOrder(m, "IAW2-NORTH")
        ' Closed mid-tick, its polling stays off.
        link.Open("North")
        f = MyProject.Forms.AirWay2
        CloseDuringTick(f, f.updateTimer, "updateTimer_Tick")
    End Sub

    <Fact>
    Public Sub TrafficLiteShowsTheLoadAndItsEditsReachIt()
        ' The list's first showing starts its watch on the open form (and a search).
        MyProject.Forms.Connect2.Show()
        utility_functions.Wait(3000)
        ' The version left by a device opened before is not taken for this one's.
        MyProject.Forms.Connect2.HWVer = "4.3"
        link.Open("Dock-TL")
        Assert.Equal("1.5", MyProject.Forms.Connect2.HWVer)
        Dim f = MyProject.Forms.Traffic_Lite
        utility_functions.Wait(2000)
        ' The device list stays hidden while the form is open.
        Assert.Equal("TrafficLite", AppActiveForm)
        Assert.False(MyProject.Forms.Connect2.Visible)
        Assert.Equal({"TL-DOCK", "1.5", "2", "4", "8"}, {f.craneid.Text, f.tb_fw_ver.Text, f.tbOl1.Text, f.tbOl2.Text, f.tbOl4.Text})
        Assert.True(f.rbAnalog.Checked And f.cb_invert1.Checked)
        f.tc.SelectedIndex = 1
        utility_functions.Wait(1500)
        ' Firmware above 1.1 sends kg; the form shows tonnes to one place.
        Assert.Equal(Format(Math.Round(CInt(Reply("?1")) / 1000, 1), "0.0") & "t", f.cload.Text)

        Dim m = Mark()
        f.craneid.Text = "TL-DOCK2"
        f.tbOl4.Text = "9.5"
        f.cb_invert3.Checked = True
        f.rbRemote.Checked = True
        ' An edit made while the queue goes out is sent too.
        Dim t As New Timer With {.Interval = 100, .Enabled = True}
        AddHandler t.Tick, Sub()
                               If Not link.Log().Substring(m).Contains("ITL-DOCK2") Then Return
                               t.Stop()
                               f.tbOl1.Text = "3"
                           End Sub
        Dim until = Now.AddSeconds(30)
        Do
            utility_functions.Wait(200)
        Loop Until link.Log().Substring(m).Contains("O130") OrElse Now > until
        InOrder(m, "ITL-DOCK2", "O495", "W31", "H3", "O130")
        m = Mark()
        Answering({"OK:HiBeam Bay1"}, Sub() Handler(f, "bPickLogger_Click"))
        InOrder(m, "M", "N?1", "M" & Bay1)
        Assert.Equal("HiBeam Bay1", f.tbWhichLogger.Text)
        Answering({"OK:10"}, Sub() Handler(f, "pbCheckit_Click"))
        Assert.Contains("Run finished", MyProject.Forms.ConfigWizard.Rtb1.Text)
        MyProject.Forms.ConfigWizard.Close()
        ' Closed mid-tick, its polling stays off.
        CloseDuringTick(f, f.UpdateTimer, "UpdateTimer_Tick")
    End Sub

    <Fact>
    Public Sub TrafficLiteOutputsAndCalibration()
        link.Open("Dock-TL")
        Dim f = MyProject.Forms.Traffic_Lite
        f.tc.SelectedIndex = 1
        ' Control Pro for 10 t: zero 4000, cal CInt(11850 / 100) = 118, so r 9000 reads 4.2 t,
        ' between limits 2 (4 t) and 3 (6 t).
        Dim start = Mark()
        Answering({"OK", "OK:10"}, Sub() Handler(f, "b_ControlPro_Click"))
        f.rbCumulative.Checked = True
        utility_functions.Wait(9000)
        InOrder(start, "Z4000", "C118")
        Assert.Equal("4.2t", f.cload.Text)
        Assert.True(f.rbOut_1.Checked And f.rbOut_2.Checked And Not f.rbOut_3.Checked)
        f.rbSingle.Checked = True
        utility_functions.Wait(1500)
        Assert.True(Not f.rbOut_1.Checked And f.rbOut_2.Checked)

        ' Cal with 5 t: (average r - zero) / 50, (9000 - 4000) / 50.
        Dim m = Mark()
        Answering({"OK:5"}, Sub() Handler(f, "bcal_Click"))
        InOrder(m, "r", "C100")
        ' A load that is not a number is refused, and polling goes on.
        Assert.Contains("couldn't make sense of 5t", Answering({"OK:5t", "OK"}, Sub() Handler(f, "bcal_Click")))
        Assert.True(f.UpdateTimer.Enabled)
        m = Mark()
        Answering({"Yes"}, Sub() Handler(f, "bReset_Click"))
        utility_functions.Wait(4000)
        InOrder(m, "C1", "Z0")
        m = Mark()
        Handler(f, "BZero_Click")
        InOrder(m, "Z0", "Z9000")
        InOrder(start, "P1")
        f.Close()
    End Sub

    <Fact>
    Public Sub RangeProShowsTheRangeAndItsEditsReachIt()
        link.Open("Yard")
        Dim f = MyProject.Forms.RangePro
        Assert.Equal({"RangePro", "RP-1", "1.2"}, {AppActiveForm, f.craneid.Text, f.tb_fw_ver.Text})
        ' Max and Min are held as 110 - slider, like the bar: n 10 and m 100 show 100 and 10.
        Assert.Equal({100, 10, 50}, {f.tbMax.Value, f.tbMin.Value, f.tbSense.Value})
        utility_functions.Wait(1000)
        Assert.Equal({"Online", "80"}, {f.tbBTStatus.Text, f.pb_raw.Value.ToString})

        Dim m = Mark()
        f.tbMax.Value = 30
        Handler(f, "tbMax_Scroll")
        f.tbSense.Value = 60
        Handler(f, "tbSense_Scroll")
        f.craneid.Text = "RP-2"
        utility_functions.Wait(11000)
        Dim times = InOrder(m, "N80", "B60", "IRP-2")
        Assert.True((times(1) - times(0)).TotalMilliseconds >= 1950)
        Assert.Contains("MaxRSSI:30", File.ReadAllText(Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.Personal), "FSU_Configs", "RangePro-RP-2.txt")))
        m = Mark()
        Answering({"OK:HiBeam Bay1"}, Sub() Handler(f, "bPickLogger_Click"))
        InOrder(m, "L1", "L1" & Bay1)
        f.Close()

        link.Open("Yard")
        f = MyProject.Forms.RangePro
        Assert.Equal({"RP-2", "HIBEAM BAY1"}, {f.craneid.Text, f.tb_bound1.Text})
        Assert.Equal({30, 60}, {f.tbMax.Value, f.tbSense.Value})
        f.Close()
    End Sub

    <Fact>
    Public Sub CheckpointListsEventsAndWritesAfterUnlock()
        Dim m = Mark()
        link.Open("Gate-C")
        Dim f = MyProject.Forms.CheckPoint
        InOrder(m, "D0", "v", "i", "z", "u0", "u9")
        Assert.Equal({"Checkpoint", "2.0"}, {AppActiveForm, f.tb_fw_ver.Text})
        Assert.Equal(7D, f.nud_id.Value)
        Assert.EndsWith("2 more events...", f.tb_logons.Text)
        Assert.Equal(11, f.tb_logons.Lines.Count(Function(l) l <> ""))
        Handler(f, "bLoadAll_Click")
        Assert.Equal(12, f.tb_logons.Lines.Count(Function(l) l <> ""))
        Assert.False(f.bLoadAll.Enabled)

        utility_functions.Wait(1500)
        Assert.Matches("^\d\d/\d\d/\d\d \d\d:\d\d:\d\d$", f.tb_time.Text)
        m = Mark()
        Handler(f, "tb_time_DoubleClick")
        Dim s = Sent(m).Select(Function(x) x.Item2).ToList()
        Dim y = s.FindIndex(Function(x) x.StartsWith("Y"))
        Assert.Equal("<unlock>", s(y - 1))
        Assert.Matches("^Y\d\d/\d\d/\d\d \d\d:\d\d:\d\d$", s(y))
        m = Mark()
        f.nud_id.Value = 9
        utility_functions.Wait(5500)
        InOrder(m, "<unlock>", "I9")

        ' An ID the box cannot hold is clamped instead of stopping the read.
        bt.SetP("<unlock>", "")
        bt.SetP("I", "300")
        f.populate()
        Assert.Equal(255D, f.nud_id.Value)
        f.nud_id.Value = 7
        f.Close()
    End Sub
End Class
