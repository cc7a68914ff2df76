Imports System.IO

''' <summary>
''' The MelratecXL form's jobs against the Link-2 stand-in's "MelratecXL2 Crane7" (firmware 22.0,
''' analog hooks) and "MelratecXL Crane3" (firmware 18.2, HoistNet hooks). The program's modal
''' dialogs are answered from a timer, in the order the test queues the answers.
''' </summary>
<Collection("Link2")>
Public Class XLTests
    Implements IDisposable

    ''' <summary>
    ''' Shared by every test in the "Link2" collection, so its Log() keeps growing across tests.
    ''' </summary>
    Private ReadOnly link As Link2Fixture
    ''' <summary>
    ''' Length of the log when this test starts; Received reads only past it, so earlier tests'
    ''' traffic never satisfies an assert.
    ''' </summary>
    Private ReadOnly mark As Integer
    ''' <summary>
    ''' Must be filled before the Click that opens a dialog, because Click returns only after the
    ''' handler and any modal dialog it shows have finished.
    ''' </summary>
    Private ReadOnly answers As New Queue(Of Action(Of Form))
    ''' <summary>
    ''' Message of each dialog answered, in order; tests check said.Last().
    ''' </summary>
    Private ReadOnly said As New List(Of String)
    Private ReadOnly answered As New List(Of Form)
    ''' <summary>
    ''' Dialog found on the previous tick; a dialog is answered only once the same form is found on
    ''' two ticks in a row, about 300 ms apart.
    ''' </summary>
    Private seen As Form
    ''' <summary>
    ''' A WinForms timer ticks on the UI thread and is also dispatched by a modal dialog's message
    ''' loop, which is what lets it answer dialogs a handler is blocked on.
    ''' </summary>
    Private ReadOnly answerer As New Windows.Forms.Timer With {.Interval = 300}

    Public Sub New(ByVal fixture As Link2Fixture)
        link = fixture
        mark = link.Log().Length
        ' xUnit builds a new instance for each test, so each test gets its own timer, queue and
        ' log mark.
        AddHandler answerer.Tick, AddressOf Answer
        answerer.Start()
    End Sub

    ' Answers the newest modal dialog, once it has stayed open for a tick, with the next queued
    ' answer (Cancel when none is left) and keeps its message.
    Private Sub Answer(ByVal sender As Object, ByVal e As EventArgs)
        ' Forgets dialogs that have closed, so a reused form instance shown again later can be
        ' answered again.
        answered.RemoveAll(Function(x) Not x.Visible)
        ' The last visible modal form is the newest one, the top of any stack of nested dialogs.
        Dim f = Application.OpenForms.Cast(Of Form).LastOrDefault(Function(x) x.Modal AndAlso x.Visible)
        ' Waits when there is no dialog, when it was already answered, or when it is newly found;
        ' for example, a dialog that opens just before a tick is answered one tick later.
        If f Is Nothing OrElse answered.Contains(f) OrElse f IsNot seen Then
            seen = f
            Return
        End If
        answered.Add(f)
        ' Forms with a non-public instance field msgbox_text report that message; any other dialog
        ' reports its caption.
        Dim text = f.GetType().GetField("msgbox_text", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)
        said.Add(If(text Is Nothing, f.Text, CStr(text.GetValue(f))))
        ' BeginInvoke runs the answer after Tick returns, so an answer that waits or opens its own
        ' dialog does not run inside the tick. With nothing queued, Cancel is pressed so an
        ' unexpected dialog cannot block the test.
        f.BeginInvoke(If(answers.Count > 0, answers.Dequeue(), Press(DialogResult.Cancel)), f)
    End Sub

    Private Shared Function Press(ByVal result As DialogResult) As Action(Of Form)
        ' Setting DialogResult on a modal form closes it, and ShowDialog returns that value.
        Return Sub(f) f.DialogResult = result
    End Function

    ' Types into an InputBox, or gives a save dialog its file name.
    Private Shared Function Type(ByVal text As String) As Action(Of Form)
        Return Sub(f)
                   Dim box As Control = f.Controls.OfType(Of TextBox).FirstOrDefault()
                   ' With no text box, the form is taken as a save dialog: the file name goes in
                   ' its plain ComboBox, skipping subclasses and the one whose text contains "(*".
                   If box Is Nothing Then box = f.Controls.OfType(Of ComboBox).First(Function(c) c.GetType() Is GetType(ComboBox) AndAlso Not c.Text.Contains("(*"))
                   box.Text = text
                   Dim save = f.Controls.OfType(Of Button).FirstOrDefault(Function(b) b.Text = "Save")
                   ' Clicking Save runs the dialog's own save handling; an InputBox is closed with
                   ' OK instead.
                   If save Is Nothing Then f.DialogResult = DialogResult.OK Else save.PerformClick()
               End Sub
    End Function

    ''' <summary>Lines the device received since the test began.</summary>
    Private Function Received() As List(Of String)
        ' Splits this test's part of the log on LF, keeps lines containing " > [Melratec", and
        ' takes the text after the first "] " without its CR, so a line ending "] B8813" yields
        ' "B8813".
        Return link.Log().Substring(mark).Split(ChrW(10)).Where(Function(l) l.Contains(" > [Melratec")).Select(Function(l) l.Substring(l.IndexOf("] ") + 2).TrimEnd(ChrW(13))).ToList()
    End Function

    Private Function WaitFor(ByVal done As Func(Of Boolean), ByVal ms As Integer) As Boolean
        ' Checks every 200 ms, ms \ 200 times, then once more; 4000 gives 20 checks plus a final
        ' one. On timeout it returns False, so the assert fails rather than hanging.
        For i = 1 To ms \ 200
            If done() Then Return True
            utility_functions.Wait(200)
        Next
        Return done()
    End Function

    Private Function WaitSent(ByVal ParamArray lines() As String) As Boolean
        ' Each line only has to appear somewhere after the mark, in any order, within 20 seconds.
        Return WaitFor(Function() lines.All(Function(l) Received().Contains(l)), 20000)
    End Function

    Private Shared Sub Click(ByVal f As Form, ByVal handler As String)
        ' Runs a form's event handler by name, with the form as sender, so a button's code runs
        ' without a visible click.
        Link2Fixture.CallByName2(f, handler, f, EventArgs.Empty)
    End Sub

    Private Shared Function ConfigFile(ByVal id As String) As String
        ' Reads the unit's saved configuration from My Documents\FSU_Configs, named by equipment
        ' ID.
        Return File.ReadAllText(Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments), "FSU_Configs", "MelratecXL-" & id & ".txt"))
    End Function

    <Fact>
    Public Sub OpensShowsTheUnitAndPollsEachTab()
        link.Open("Crane7")
        Dim f = MyProject.Forms.XL
        Assert.Equal("XL", AppActiveForm)
        Assert.Equal({"22.0", "CRANE7", "10234", "8"}, {f.tb_fw.Text, f.tb_Equipment_ID.Text, f.tb_SN.Text, f.tb_Lifts.Text})
        Assert.Matches("^\d\d/\d\d/\d\d \d\d:\d\d$", f.tb_Date.Text)
        ' On firmware 22.0 this maximum is 40; on Crane3's 18.2 it is 2000.
        Assert.Equal(40, f.tb_ol_sens.Maximum)
        ' Selecting a tab starts polling of that tab's values, so the load is awaited rather than
        ' read at once.
        f.TabControl1.SelectedIndex = 1
        Assert.True(f.rb_h1_strain.Checked)
        ' A load of 12.5 is above the overload of 10, so the box is expected to turn red.
        Assert.True(WaitFor(Function() f.tb_h1_load.Text = "12.5" AndAlso f.tb_h1_load.BackColor = Drawing.Color.Red, 4000))
        Assert.Equal("10", f.tb_h1_ol.Text)
        Assert.Equal(13750, f.pb_h1_raw.Value)
        f.TabControl1.SelectedIndex = 3
        Assert.Equal("telstra.m2m", f.tb_APN.Text)
        Assert.True(WaitFor(Function() f.tb_WAN_Satus.Text = "Connected", 6000))
        Assert.True(f.sig3.Visible)
        f.TabControl1.SelectedIndex = 6
        Assert.Equal({"10", "12", "20"}, {f.tb_h1_ol.Text, f.tb_h2_ol.Text, f.tb_cb_ol.Text})
        utility_functions.Wait(1500)
        Assert.False(f.cbLocked.Checked)
        Assert.Contains("x", Received())
        ' Closing the form must disconnect the device and send a "~" line.
        f.Close()
        Assert.Equal("", bt.ConnectedDevice)
        Assert.Contains("~", Received())
    End Sub

    ' Firmware below 21.2 gives loads in tenths of a tonne; HoistNet inputs show their link state.
    <Fact>
    Public Sub OldFirmwareLoadsAreTenthsAndInputsAndLinkShow()
        link.Open("Crane3")
        Dim f = MyProject.Forms.XL
        Assert.Equal(2000, f.tb_ol_sens.Maximum)
        f.TabControl1.SelectedIndex = 1
        Assert.True(WaitFor(Function() f.tb_h1_load.Text = "10.0", 4000))
        f.TabControl1.SelectedIndex = 2
        Assert.True(f.rb_h2_remote.Checked)
        Assert.True(WaitFor(Function() f.tb_h2_load.Text = "5.0" AndAlso f.tb_h2_btStatus.Text = "connecting", 4000))
        f.TabControl1.SelectedIndex = 4
        Assert.True(WaitFor(Function() f.cbh1up.Checked AndAlso f.cbnorth.Checked, 4000))
        Assert.False(f.cbsouth.Checked)
        f.Close()
    End Sub

    <Fact>
    Public Sub ChangedSettingsReachTheUnitAndReadBack()
        link.Open("Crane3")
        Dim f = MyProject.Forms.XL
        ' Edits span several tabs, and each becomes its own queued line; WaitSent checks them as a
        ' set.
        f.tb_Equipment_ID.Text = "CRANE3B"
        f.tb_SN.Text = "8813"
        f.TabControl1.SelectedIndex = 3
        f.tb_APN.Text = "iot.apn"
        f.tb_userID.Text = "user3"
        f.tb_password.Text = "pw3"
        f.TabControl1.SelectedIndex = 4
        f.cbHVDC.Checked = False
        f.cbToggleAux.CheckState = CheckState.Checked
        f.cmbDebounce.SelectedIndex = 2
        f.TabControl1.SelectedIndex = 6
        Assert.True(f.cbLocked.Checked)
        f.tb_h1_ol.Text = "12.5"
        f.tb_h2_ol.Text = "9"
        f.tb_cb_ol.Text = "18"
        f.tb_lo_pct.Value = 20
        f.tb_ol_sens.Value = 500
        ' The unlock comes after the new values, and the lock state is still expected to go out as
        ' its own line.
        f.cbLocked.CheckState = CheckState.Unchecked
        f.tb_h1_gain.Value = 3
        f.rb_h1_420.Checked = True
        ' Crane3 gives loads in tenths, so tb_h1_ol 12.5 is expected as O1125.
        Assert.True(WaitSent("ICRANE3B", "B8813", "Aiot.apn", "Quser3", "Wpw3", "\0", "T1", "K3", "O1125", "O290", "O3180", "O420", "O5500", "X0", "G13", "H12"))
        f.Close()

        ' Reopening reads everything back from the unit, showing the values were kept and are not
        ' just left in the form.
        link.Open("Crane3")
        f = MyProject.Forms.XL
        Assert.Equal({"CRANE3B", "8813"}, {f.tb_Equipment_ID.Text, f.tb_SN.Text})
        f.TabControl1.SelectedIndex = 1
        Assert.True(f.rb_h1_420.Checked)
        Assert.Equal(3, f.tb_h1_gain.Value)
        f.TabControl1.SelectedIndex = 3
        Assert.Equal({"iot.apn", "user3", "pw3"}, {f.tb_APN.Text, f.tb_userID.Text, f.tb_password.Text})
        f.TabControl1.SelectedIndex = 4
        Assert.False(f.cbHVDC.Checked)
        Assert.True(f.cbToggleAux.Checked)
        Assert.Equal(2, f.cmbDebounce.SelectedIndex)
        f.TabControl1.SelectedIndex = 6
        Assert.Equal({"12.5", "9", "18"}, {f.tb_h1_ol.Text, f.tb_h2_ol.Text, f.tb_cb_ol.Text})
        Assert.Equal({20, 500}, {f.tb_lo_pct.Value, f.tb_ol_sens.Value})
        Assert.False(f.cbLocked.Checked)
        f.Close()
    End Sub

    ' Each edit restarts a three-tick countdown and replaces a queued value of the same key;
    ' firmware 20 and above sets both fault contacts.
    <Fact>
    Public Sub QueuedChangesWaitForTheCountdownAndSendTheLastValue()
        link.Open("Crane7")
        Dim f = MyProject.Forms.XL
        f.TabControl1.SelectedIndex = 6
        Assert.True(f.rbNO.Checked)
        f.rbNC.Checked = True
        ' Each 1.5 s pause restarts the countdown before it runs out, so after two changes no J
        ' line has gone out.
        utility_functions.Wait(1500)
        f.rbNO.Checked = True
        utility_functions.Wait(1500)
        Assert.DoesNotContain(Received(), Function(l) l.StartsWith("J"))
        f.rbNC.Checked = True
        Assert.True(WaitSent("J11", "J21"))
        ' Only the last value is sent, so the NO value replaced in the queue never appears.
        Assert.DoesNotContain("J10", Received())
        f.Close()

        link.Open("Crane7")
        f = MyProject.Forms.XL
        f.TabControl1.SelectedIndex = 6
        ' The reopened form must read NC back from the unit.
        Assert.True(f.rbNC.Checked)
        f.Close()
    End Sub

    <Fact>
    Public Sub ZeroCalAndResetSendTheHookValues()
        link.Open("Crane7")
        Dim f = MyProject.Forms.XL
        ' Reset's confirmation takes Yes, zero asks nothing, and calibration takes 12.5. The queue
        ' order follows the order the dialogs appear.
        answers.Enqueue(Press(DialogResult.Yes))
        Click(f, "b_h2_reset_Click")
        Click(f, "b_h2_zero_Click")
        answers.Enqueue(Type("12.5"))
        Click(f, "b_h1_cal_Click")
        Assert.Equal({"C21", "Z21", "Z20", "Z211300", "C1100"}, Received().Where(Function(l) l.StartsWith("C") Or l.StartsWith("Z")))
        ' Zeroing hook 2 also records its zero in the unit's config file.
        Assert.Contains("AuxZero:11300", ConfigFile("CRANE7"))
        ' Too small a load is refused and polling goes on.
        answers.Enqueue(Type("0.1"))
        Click(f, "b_h1_cal_Click")
        Assert.Contains("too small", said.Last())
        ' Polling must resume after the refused calibration.
        Assert.True(f.updateTimer.Enabled)
        f.Close()
    End Sub

    <Fact>
    Public Sub ControlProPresetReachesTheAuxInput()
        link.Open("Crane7")
        Dim f = MyProject.Forms.XL
        f.TabControl1.SelectedIndex = 2
        ' ControlPro answers a notice with OK and then takes 10 as its typed value.
        answers.Enqueue(Press(DialogResult.OK))
        answers.Enqueue(Type("10"))
        Click(f, "b_h2_ControlPro_Click")
        Assert.True(f.rb_h2_010.Checked)
        Assert.True(WaitSent("Z24500", "C2137", "G21", "H23"))
        Assert.Contains("AuxZero:4500", ConfigFile("CRANE7"))
        ' Only the aux zero is written; the main hook's entry must not pick up this value.
        Assert.DoesNotContain("MainZero:4500", ConfigFile("CRANE7"))
        f.Close()
    End Sub

    ' XLHook asks which load to take from another XL; the binding is written to M2 for the Aux tab.
    <Fact>
    Public Sub BindsAndUnbindsALogger()
        link.Open("Crane3")
        Dim f = MyProject.Forms.XL
        f.TabControl1.SelectedIndex = 2
        ' The default PickLogger instance is used directly, because the answer's argument is just
        ' the top modal form.
        Dim p = MyProject.Forms.PickLogger
        answers.Enqueue(Sub(d)
                            p.ListBox1.SelectedIndex = p.ListBox1.Items.IndexOf("MelratecXL2 Crane7")
                            p.OK_Button.PerformClick()
                        End Sub)
        answers.Enqueue(Sub(d)
                            MyProject.Forms.XLHook.rbAux.Checked = True
                            MyProject.Forms.XLHook.OK_Button.PerformClick()
                        End Sub)
        Click(f, "b_h2_picklogger_Click")
        Assert.Equal("MelratecXL2 Crane7", f.tb_h2_WhichLogger.Text)
        ' A bare M2 line must come before the M2 line carrying the binding.
        Assert.True(Received().IndexOf("M2") < Received().IndexOf("M200:07:80:4A:03:02"))
        ' Switching away and back re-reads the tab, so the text shows the binding the unit now
        ' holds.
        f.TabControl1.SelectedIndex = 0
        f.TabControl1.SelectedIndex = 2
        Assert.Equal("Bound to MelratecXL2 Crane7", f.tb_h2_WhichLogger.Text)
        ' Button1 on the picker starts the unbind, and the Yes confirms it; the last M2 line must
        ' then be bare.
        answers.Enqueue(Sub(d) p.Button1.PerformClick())
        answers.Enqueue(Press(DialogResult.Yes))
        Click(f, "b_h2_picklogger_Click")
        Assert.Equal("M2", Received().Last(Function(l) l.StartsWith("M2")))
        f.TabControl1.SelectedIndex = 0
        f.TabControl1.SelectedIndex = 2
        Assert.Equal("Unbound", f.tb_h2_WhichLogger.Text)
        f.Close()
    End Sub

    ' The download ends on three "*" lines in a row, none of which reaches the file.
    <Fact>
    Public Sub UploadsTheLiftLogToCsv()
        link.Open("Crane7")
        Dim f = MyProject.Forms.XL
        ' A unique temp name keeps runs from colliding; the file is deleted after reading.
        Dim csv = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".csv")
        answers.Enqueue(Type(csv))
        Click(f, "b_upload_Click")
        Dim lines = File.ReadAllLines(csv)
        File.Delete(csv)
        ' Eight rows, matching the eight lifts shown when the form opens.
        Assert.Equal(8, lines.Length)
        Assert.Equal("05/03/25 08:02,1,12.4,31", lines(0))
        Assert.Equal("05/03/25 14:07,1,12.5,33", lines(7))
        Assert.Contains("u", Received())
        ' Polling must resume once the download finishes.
        Assert.True(f.updateTimer.Enabled)
        f.Close()
    End Sub

    <Fact>
    Public Sub CheckitReportsAndWritesTheResult()
        link.Open("Crane7")
        Dim f = MyProject.Forms.XL
        answers.Enqueue(Type("10"))
        answers.Enqueue(Type("0"))
        Click(f, "pbCheckit_Click")
        Dim w = MyProject.Forms.ConfigWizard
        Assert.Contains("Checking Analog Input 1", w.Rtb1.Text)
        Assert.Contains("No problems detected", w.Rtb1.Text)
        Assert.Contains("SConfig check-OK", Received())
        Assert.True(f.updateTimer.Enabled)
        w.Close()
        f.Close()

        link.Open("Crane3")
        f = MyProject.Forms.XL
        answers.Enqueue(Type("10"))
        Click(f, "pbCheckit_Click")
        ' Matched verbatim against the program's report text.
        Assert.Contains("get it's aux hoist load from a HoistNet source", MyProject.Forms.ConfigWizard.Rtb1.Text)
        Assert.Contains("SConfig check-FAIL", Received())
        MyProject.Forms.ConfigWizard.Close()
        f.Close()
    End Sub

    <Fact>
    Public Sub ModbusReadsItsValuesAndQueuesChanges()
        link.Open("Crane7")
        Dim f = MyProject.Forms.XL
        Click(f, "bmodbus_Click")
        Dim m = MyProject.Forms.Modbus
        Assert.Equal({"1", "100", "0", "4"}, {m.tbNSSlaveID.Text, m.tbNSReg.Text, m.tbNSRun.Text, m.tbNSDir.Text})
        Assert.Equal(0, m.cbBaud.SelectedIndex)
        ' Distinct "+" lines are counted, so repeated reads of a value do not change the count of
        ' 21.
        Assert.Equal(21, Received().Where(Function(l) l.StartsWith("+")).Distinct().Count())
        m.tbNSSlaveID.Text = "5"
        Assert.True(WaitSent("-0 5"))
        m.Close()
        f.Close()
    End Sub

    <Fact>
    Public Sub DiagnosticsStreamSaveAndStop()
        link.Open("Crane7")
        Dim f = MyProject.Forms.XL
        Dim txt = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".txt")
        answers.Enqueue(Sub(d)
                            ' Runs on the UI thread after the tick. The Save click opens a save
                            ' dialog, which the timer answers with the next queued Type while this
                            ' waits, and only then does the diagnostics window close.
                            WaitFor(Function() MyProject.Forms.XLDIAG.tbdiag.Text.Contains("WAN: registered"), 20000)
                            MyProject.Forms.XLDIAG.bsave.PerformClick()
                            d.Close()
                        End Sub)
        answers.Enqueue(Type(txt))
        Click(f, "Button1_Click")
        Assert.Contains("WAN: registered", File.ReadAllText(txt))
        File.Delete(txt)
        Dim r = Received()
        ' Streaming must start with D16 before the last D0 stops it.
        Assert.True(r.IndexOf("D16") < r.LastIndexOf("D0"))
        Assert.True(f.updateTimer.Enabled)
        f.Close()
    End Sub

    <Fact>
    Public Sub CardTestReformatAndServiceReference()
        link.Open("Crane7")
        Dim f = MyProject.Forms.XL
        Click(f, "bTestCard_Click")
        ' No answer is queued, so the result message is captured and dismissed with Cancel.
        Assert.Equal("Test passed", said.Last())
        answers.Enqueue(Press(DialogResult.OK))
        Click(f, "Button8_Click")
        Assert.Equal("Format complete", said.Last())
        Assert.Equal("0", f.tb_Lifts.Text)
        ' The comma is expected to arrive as a space in the sent S line.
        f.tbServiceRef.Text = "Job 42, A"
        Click(f, "bRecordService_Click")
        Assert.Equal({"D256", "E", "SJob 42  A"}, Received().Where(Function(l) l = "D256" Or l = "E" Or l.StartsWith("SJob")))
        f.Close()
    End Sub

    <Fact>
    Public Sub ModeKeysTerminalAndClose()
        link.Open("Crane7")
        Dim f = MyProject.Forms.XL
        f.TabControl1.SelectedIndex = 3
        ' Control characters 23, 3 and 4 (Ctrl+W, Ctrl+C, Ctrl+D) go to the form's key handler.
        Link2Fixture.CallByName2(f, "XL_KeyPress", f, New KeyPressEventArgs(ChrW(23)))
        Assert.Contains(")2", Received())
        Assert.True(f.pbWiFi.Visible)
        Link2Fixture.CallByName2(f, "XL_KeyPress", f, New KeyPressEventArgs(ChrW(3)))
        Assert.Contains(")1", Received())
        Assert.False(f.pbWiFi.Visible)
        Link2Fixture.CallByName2(f, "XL_KeyPress", f, New KeyPressEventArgs(ChrW(4)))
        Assert.True(MyProject.Forms.term.Visible)
        MyProject.Forms.term.Close()
        f.Close()
        ' Closing the form clears the active form and returns to the Connect2 window.
        Assert.Equal("", AppActiveForm)
        Assert.True(MyProject.Forms.Connect2.Visible)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Stops this instance's timer so it cannot answer dialogs belonging to the next test.
        answerer.Dispose()
    End Sub
End Class
