' MaxOut, MaxOutDX, MelratecDX, MelratecSL and WiLoad (WiCell) jobs against the Link-2 stand-in.
<Collection("Link2")>
Public Class MaxoutTests
    Implements IDisposable

    ''' <summary>
    ''' Link2 is an xUnit collection fixture, so every test class in that collection shares this
    ''' object and its log keeps growing across tests. Each test therefore takes a mark from
    ''' Log().Length and reads only the text after it.
    ''' </summary>
    Private ReadOnly link As Link2Fixture
    ''' <summary>
    ''' xUnit builds a new instance of this class for each test. The queue, seen and the timer
    ''' therefore start fresh every time, and Dispose stops only this test's timer.
    ''' </summary>
    Private ReadOnly answers As New Queue(Of String)
    ''' <summary>
    ''' Holds the message of every dialog the timer handled, oldest first, whether it was answered
    ''' or cancelled. Tests check seen.Last() for the most recent one.
    ''' </summary>
    Private ReadOnly seen As New List(Of String)
    ''' <summary>
    ''' This is a Windows Forms timer, so its ticks come through the message loop. They still arrive
    ''' while a modal dialog, opened by a handler the test called, runs its own loop. That lets
    ''' dialogs be answered without a second thread.
    ''' </summary>
    Private WithEvents dialogs As New Timer With {.Interval = 300, .Enabled = True}
    ''' <summary>
    ''' A one-shot hook that runs when the next dialog is found, after its message is recorded and
    ''' before it is answered. It is then cleared, so it fires only once.
    ''' </summary>
    Private onDialog As Action

    Public Sub New(ByVal fixture As Link2Fixture)
        link = fixture
    End Sub

    ''' <summary>Answers the program's modal dialogs in turn. An answer is steps joined by "|": "=text"
    ''' fills the dialog's box or picks the list item holding text; any other step names a button
    ''' caption or a control (a radio button is checked, anything else clicked). A dialog with no
    ''' answer left is cancelled. Every dialog's message is kept in seen.</summary>
    Private Sub Answer(ParamArray texts() As String)
        ' Each text answers one dialog, in the order the dialogs appear. Answers left over from an
        ' earlier call are used before these.
        Array.ForEach(texts, AddressOf answers.Enqueue)
    End Sub

    Private Sub dialogs_Tick(sender As Object, e As EventArgs) Handles dialogs.Tick
        ' OpenForms lists forms in the order they were opened, so the last visible modal form is
        ' the innermost dialog. A tick with no modal form does nothing.
        Dim f = Application.OpenForms.Cast(Of Form).LastOrDefault(Function(x) x.Modal AndAlso x.Visible)
        If f Is Nothing Then Return
        ' The control tree is flattened once per tick, so the searches below all see the same
        ' snapshot.
        Dim all = Descendants(f).ToList()
        ' A list is filled in its form's Load, which lets this timer tick first: wait for the item.
        Dim first = If(answers.Count > 0, answers.Peek().Split("|"c)(0), "")
        ' If any list box has no item containing the text after "=", the tick returns without
        ' recording or answering. A later tick retries once the form's Load has filled the list.
        ' With nothing queued, first does not start with "=" and the check is skipped.
        If first.StartsWith("=") AndAlso all.OfType(Of ListBox).Any(Function(l) Not l.Items.Cast(Of Object).Any(Function(i) i.ToString().Contains(first.Substring(1)))) Then Return
        ' The message comes from the dialog's private msgbox_text field, read by reflection when
        ' its class has one. Otherwise it is all label texts joined by spaces.
        Dim msg = f.GetType().GetField("msgbox_text", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)
        seen.Add(If(msg IsNot Nothing, CStr(msg.GetValue(f)), String.Join(" ", all.OfType(Of Label).Select(Function(l) l.Text))))
        If onDialog IsNot Nothing Then onDialog()
        onDialog = Nothing
        ' Setting DialogResult on a modal form closes it, so an unexpected dialog is cancelled
        ' rather than blocking the test.
        If answers.Count = 0 Then
            f.DialogResult = DialogResult.Cancel
            Return
        End If
        ' All steps of one answer are applied in the same tick, in order. For example "=5|OK"
        ' fills the box with 5 and then clicks OK.
        For Each stepText In answers.Dequeue().Split("|"c)
            ' Only "=" steps use text; a step naming a button or control is matched on the whole
            ' stepText below.
            Dim text = stepText.Substring(1)
            ' Only the first list box is used. A dialog with a list gets its "=" step as a
            ' selection, never as typed text.
            Dim list = all.OfType(Of ListBox).FirstOrDefault()
            If stepText.StartsWith("=") AndAlso list IsNot Nothing Then
                list.SelectedItem = list.Items.Cast(Of Object).First(Function(i) i.ToString().Contains(text))
            ElseIf stepText.StartsWith("=") Then
                ' A DropDownList combo box is skipped because its Text cannot take free input. The
                ' first text box or editable combo box gets the text.
                all.First(Function(c) TypeOf c Is TextBox OrElse (TypeOf c Is ComboBox AndAlso CType(c, ComboBox).DropDownStyle <> ComboBoxStyle.DropDownList)).Text = text
            Else
                ' Matches a control's Name exactly, or a button's caption with the "&" mnemonic
                ' marker removed, so "&Yes" matches "Yes". First throws if nothing matches, which
                ' fails the test inside the tick.
                Dim c = all.First(Function(x) x.Name = stepText OrElse (TypeOf x Is Button AndAlso x.Text.Replace("&", "") = stepText))
                If TypeOf c Is RadioButton Then CType(c, RadioButton).Checked = True Else Click(c)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Calls the protected Control.OnClick by reflection. This raises Click on any control,
    ''' including picture boxes and other controls that have no PerformClick.
    ''' </summary>
    Private Shared Sub Click(ByVal c As Control)
        GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(c, {EventArgs.Empty})
    End Sub

    Private Shared Function Descendants(c As Control) As IEnumerable(Of Control)
        ' Depth-first: each control is followed by all of its own descendants before its next
        ' sibling.
        Return c.Controls.Cast(Of Control).SelectMany(Function(k) {k}.Concat(Descendants(k)))
    End Function

    ''' <summary>The stand-in's log from mark on, once it holds text (or after the time).</summary>
    Private Function LogFor(ByVal mark As Integer, ByVal text As String, Optional ByVal seconds As Integer = 10) As String
        Dim until = Now.AddSeconds(seconds)
        ' Polls until the text appears after mark or the deadline passes; a timeout does not
        ' throw. The log past mark is returned either way, and the caller's assertions decide.
        Do
            utility_functions.Wait(200)
        Loop Until link.Log().Substring(mark).Contains(text) OrElse Now > until
        Return link.Log().Substring(mark)
    End Function

    ''' <summary>The calibration points the form lists, "point,factor", up to the first empty slot.</summary>
    Private Shared Function CalPoints(ByVal f As WiCell) As IEnumerable(Of String)
        ' Lines(0) is the "Zero=" line and is skipped. Each following line is "slot-point,factor",
        ' and the first empty slot ("n-0,…") ends the list. For example "Zero=20000",
        ' "0-520000,250.000", "1-0,1.000" gives just "520000,250.000". ToList fixes the result
        ' before the form changes again.
        Return f.tbCals.Lines.Skip(1).TakeWhile(Function(l) l.Contains(",") AndAlso Not l.Contains("-0,")).Select(Function(l) l.Substring(l.IndexOf("-") + 1)).ToList()
    End Function

    ''' <summary>MelratecDX and MaxOutDX alike: nothing on the hook calibrates nothing, list entry 4
    ''' (Stahl CANBus) is unit code 8, and unit code 10 reads back as X-Scale. Leaves code 3.</summary>
    Private Sub ZeroLoadAndInputCodes(ByVal f As Form, ByVal inputType As ComboBox, ByVal updateTimer As Timer, ByVal populate As Action)
        Dim mark = link.Log().Length
        ' Answers, in order: Yes to the calibration warning, a load of 0, then OK to the message
        ' that follows.
        Answer("Yes", "=0|OK", "OK")
        Link2Fixture.CallByName2(f, "b_Cal_Click", f, EventArgs.Empty)
        Assert.DoesNotContain("] SET 14 ", link.Log().Substring(mark))
        Assert.True(updateTimer.Enabled)
        ' Setting SelectedIndex raises the form's change handler, just as a user pick would, and
        ' that handler writes register 10.
        inputType.SelectedIndex = 4
        Assert.Contains("] SET 10 8" & vbLf, LogFor(mark, "SET 10 8"))
        ' The register is changed behind the form and then populate is run, so the displayed type
        ' comes only from the value read back.
        bt.doSet(10, "10")
        populate()
        Assert.Equal("X-Scale", inputType.Text)
        bt.doSet(10, "3")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        dialogs.Dispose()
    End Sub

    ''' <summary>
    ''' Covers one MaxOut session from load to hang-up. It then reopens the form with altered W, O6
    ''' and R replies, which are restored in the Finally block whatever happens.
    ''' </summary>
    <Fact>
    Public Sub MaxOutReadsShowsWritesZeroesCalibratesAndHangsUp()
        link.Open("Runway")
        Dim f = MyProject.Forms.Maxout
        Assert.Equal("MaxOut", AppActiveForm)
        Assert.Equal("MAXOUT-1", f.craneid.Text)
        ' The five overload slots and the combined limit, as read when the form loaded.
        Assert.Equal({"5", "6", "7", "8", "9", "10", "20"}, {f.tbOl0, f.tbOl1, f.tbOl2, f.tbOl3, f.tbOl4, f.tbOl5, f.tbCombinedLimit}.Select(Function(t) t.Text))
        Assert.True(f.rbAnalog.Checked)
        Assert.Equal(2000, f.tbSensitivity.Value)
        ' Each tab switch is followed by a wait before that tab's fields are checked.
        f.tc.SelectedIndex = 1
        utility_functions.Wait(2500)
        Assert.Equal("5000 Kg", f.cload.Text)
        ' Expected is 1100000 / 64 = 17187.5, and CInt rounds halves to even, giving 17188.
        Assert.Equal(CInt(1100000 / 64), f.pb_raw.Value)
        f.tc.SelectedIndex = 2
        utility_functions.Wait(1500)
        Assert.Equal(Drawing.Color.Black, f.tbOl2.ForeColor)
        f.tc.SelectedIndex = 3
        utility_functions.Wait(1500)
        Assert.Equal({"3", "5200", "4800"}, {f.tbOlCount.Text, f.tbOlSize.Text, f.tbOLLast.Text})

        Dim mark = link.Log().Length
        f.tbOl1.Text = "10.5"
        f.tbCombinedLimit.Text = "25"
        f.cb_fault_invert.Checked = True
        f.tbSensitivity.Value = 1500
        ' TrackBar.Scroll is raised only by user input, not by setting Value, so the handler is
        ' called directly to send the new sensitivity.
        Link2Fixture.CallByName2(f, "tbSensitivity_Scroll", f, EventArgs.Empty)
        f.cbSumming.Checked = True
        f.rbQlink.Checked = True
        f.tbEmail.Text = "crane@site.example"
        f.craneid.Text = "Unconfigured"
        ' Waits up to 20 seconds for a write starting with I, the ID write expected last. The list
        ' then checks every edit, for example slot 1 at 10.5 as O1105 and the combined limit of 25
        ' as O6250.
        Dim log = LogFor(mark, "] I", 20)
        For Each l In {"O1105", "O6250", "W1", "X1500", "P1", "H1", "U@crane@site.example", "IUnconfigured"}
            Assert.Contains("] " & l, log)
        Next
        mark = link.Log().Length
        ' The load entered in the calibration dialog; calibrate and zero then run back to back.
        Answer("=5|OK")
        Link2Fixture.CallByName2(f, "bcal_Click", f, EventArgs.Empty)
        Link2Fixture.CallByName2(f, "bzero_Click", f, EventArgs.Empty)
        log = LogFor(mark, "] Z1100000")
        Assert.Contains("] C200", log)
        Assert.Contains("] Z0", log)
        ' Counts the log lines ending in this device's r request. Calibrate and zero together are
        ' expected to send exactly 40 of them.
        Assert.Equal(40, log.Split(CChar(vbLf)).Count(Function(l) l.EndsWith("> [MaxOut Runway] r")))
        mark = link.Log().Length
        ' These answers are consumed across the three calls below, in the order their dialogs
        ' appear: Yes and OK for the reset, then the load of 10 and OK.
        Answer("Yes", "OK", "=10|OK")
        Link2Fixture.CallByName2(f, "bReset_Click", f, EventArgs.Empty)
        Assert.Contains("] C1" & vbLf, LogFor(mark, "] Z0"))
        Link2Fixture.CallByName2(f, "bRstOl_Click_1", f, EventArgs.Empty)
        Link2Fixture.CallByName2(f, "b_ControlPro_Click", f, EventArgs.Empty)
        log = LogFor(mark, "] C118")
        For Each l In {"U ", "Z4000", "C118"}
            Assert.Contains("] " & l, log)
        Next
        mark = link.Log().Length
        ' Picks the list item containing Mel1 in the logger chooser and confirms with OK.
        Answer("=Mel1|OK")
        Link2Fixture.CallByName2(f, "bPickLogger_Click", f, EventArgs.Empty)
        Assert.Contains("] N?1", link.Log().Substring(mark))
        ' Check it in remote (HoistNet) mode checks the binding.
        f.rbremote.Checked = True
        LogFor(mark, "] H3", 20)
        ' A package file with one line is passed over.
        Dim package = IO.Path.Combine(Application.StartupPath, "firmware", "maxout", "one-line.fmx")
        IO.Directory.CreateDirectory(IO.Path.GetDirectoryName(package))
        IO.File.WriteAllText(package, "9.9")
        ' The Finally block deletes the package even if the handler throws, so no later run finds
        ' it.
        Try
            Link2Fixture.CallByName2(f, "pbCheckit_Click", f, EventArgs.Empty)
        Finally
            IO.File.Delete(package)
        End Try
        ' Checks the report the check run leaves in ConfigWizard's text box; the wizard is closed
        ' before the form is.
        Assert.Contains("Checking HoistNet Settings", MyProject.Forms.ConfigWizard.Rtb1.Text)
        Assert.Contains("You have not assigned a unique name", MyProject.Forms.ConfigWizard.Rtb1.Text)
        Assert.Contains("Run finished", MyProject.Forms.ConfigWizard.Rtb1.Text)
        MyProject.Forms.ConfigWizard.Close()
        ' Replies are changed before the close, so the reopen below loads with them. The Finally
        ' block at the end sets them back for the tests that follow in the shared collection.
        bt.SetP("W", "x")
        bt.SetP("O6", "x")
        bt.SetP("R", "1000")
        mark = link.Log().Length
        ' Closing the form is expected to send ~~.
        f.Close()
        Assert.Contains("] ~~", link.Log().Substring(mark))
        Assert.Equal("", AppActiveForm)

        ' Unreadable w and o6 replies still load the form; a reading below the zero gives no
        ' calibration.
        link.Open("Runway")
        f = MyProject.Forms.Maxout
        Try
            ' With the altered replies, the combined limit shows "---", the tabs stay usable and
            ' fault invert stays unchecked.
            Assert.Equal({"---", "True", "False"}, {f.tbCombinedLimit.Text, CStr(f.tc.Enabled), CStr(f.cb_fault_invert.Checked)})
            mark = link.Log().Length
            Answer("=5|OK", "OK")
            Link2Fixture.CallByName2(f, "bcal_Click", f, EventArgs.Empty)
            Assert.StartsWith("Either you don't have enough load", seen.Last())
            ' The refused calibration writes no C command at all.
            Assert.DoesNotContain("] C", link.Log().Substring(mark))
        Finally
            bt.SetP("W", "1")
            bt.SetP("O6", "250")
            bt.SetP("R", "1100000")
            f.Close()
        End Try
    End Sub

    <Fact>
    Public Sub MaxOutDXReadsShowsZonesWritesBindsZeroesCalibratesAndResets()
        link.Open("Gantry-DX")
        Dim f = MyProject.Forms.MaxoutDX
        Assert.Equal("MaxoutDX", AppActiveForm)
        ' ID, firmware, zone 1, zone 1 combined and combined limit, as loaded.
        Assert.Equal({"MX-GANTRY", "22.0", "6000", "9000", "9000"}, {f.tb_Equipment_ID.Text, f.tb_FW.Text, f.tbzone1.Text, f.tbzone1c.Text, f.tbCLL.Text})
        Assert.True(f.rbNC.Checked)
        Assert.Equal(0, f.cbInputType.SelectedIndex)
        Assert.Equal(3, f.cbBaud.SelectedIndex)
        Assert.True(f.cbzone1h1.Checked)
        utility_functions.Wait(1500)
        Assert.Equal("5000kg", f.tlload.Text)
        ' White here with zone 1 at 6000; after zone 1 drops to 4000 below, the same box is
        ' expected to turn red.
        Assert.Equal(Drawing.Color.White, f.tbzone1.BackColor)
        Assert.Equal("disconnected", f.tbHoistNet1Status.Text)
        Assert.Equal({"4", "6100", "5000"}, {f.tbOlCount.Text, f.tbOlSize.Text, f.tbOLLast.Text})

        ' The edits are made two ticks after the form last read register 24 (each tick reads 73),
        ' so the next read comes while they wait to be sent.
        Dim mark = link.Log().Length
        ' Waits for the next read of register 24 and then for two reads of 73 after it. Split
        ' yields one more piece than there are matches, so more than 2 pieces means at least two.
        LogFor(mark, "GET 24")
        Dim read24 = link.Log().LastIndexOf("GET 24")
        ' This loop has no deadline of its own and spins until the form has read 73 twice.
        Do
            utility_functions.Wait(50)
        Loop Until Split(link.Log().Substring(read24), "GET 73").Length > 2
        mark = link.Log().Length
        f.tbzone1.Text = "4000"
        f.tbzone2c.Text = "7500"
        f.cbzone1h2.Checked = True
        f.cbSum.Checked = True
        f.cbBaud.SelectedIndex = 5
        f.rbNO.Checked = True
        f.rbDC.Checked = True
        f.tbCLL.Text = "9500"
        f.tbTLLoad1.Text = "2500"
        f.rbTLNC2.Checked = True
        f.rbmlb.Checked = True
        ' The form is activated and the email and ID boxes take focus before their edits, unlike
        ' the other fields.
        f.Activate()
        f.tbEmail.Focus()
        f.tbEmail.Text = "dx@site.example"
        f.tb_Equipment_ID.Focus()
        f.tb_Equipment_ID.Text = "MX-GANTRY2"
        Dim log = LogFor(mark, "SET 102 1")
        ' Each entry is "register value". For example zone 1 at 4000 gives SET 40 4000, and baud
        ' index 5 gives SET 80 5. SET 102 1 is awaited as the last write.
        For Each l In {"40 4000", "61 7500", "81 3", "74 1", "80 5", "18 1", "23 1", "46 9500", "66 2500", "69 2", "51 1", "25 dx@site.example", "1 MX-GANTRY2"}
            Assert.Contains("] SET " & l & vbLf, log)
        Next
        Assert.Equal("dx@site.example", f.tbEmail.Text)
        utility_functions.Wait(1500)
        Assert.Equal(Drawing.Color.Red, f.tbzone1.BackColor)
        ' Only the unit label changes after switching to pounds; the number shown stays 5000.
        Assert.Equal("5000lb", f.tlload.Text)

        mark = link.Log().Length
        ' Yes to the calibration warning, then a 1000 load; zero follows with no dialog answer
        ' queued.
        Answer("Yes", "=1000|OK")
        Link2Fixture.CallByName2(f, "b_Cal_Click", f, EventArgs.Empty)
        Link2Fixture.CallByName2(f, "b_zero_Click", f, EventArgs.Empty)
        log = link.Log().Substring(mark)
        Assert.Contains("] SET 14 250.000" & vbLf, log)
        Assert.Contains("] SET 15 450000" & vbLf, log)
        ' Answering No to the calibration warning leaves polling on.
        Answer("No")
        Link2Fixture.CallByName2(f, "b_Cal_Click", f, EventArgs.Empty)
        Assert.True(f.updateTimer.Enabled)

        mark = link.Log().Length
        ' Choosing input type 2 raises a chain of dialogs: one Yes and four OKs. The last message
        ' is checked below.
        Answer("Yes", "OK", "OK", "OK", "OK")
        f.cbInputType.SelectedIndex = 2
        log = link.Log().Substring(mark)
        Assert.Contains("] SET 15 3065322" & vbLf, log)
        Assert.Contains("] SET 14 919.5967" & vbLf, log)
        Assert.Equal("ControlPro/NovaMaster setup complete", seen.Last())
        ZeroLoadAndInputCodes(f, f.cbInputType, f.updateTimer, AddressOf f.Populate)
        ' Populate is run again after the helper has written code 3 back.
        f.Populate()

        mark = link.Log().Length
        ' Selects the list item containing Mel1, then clicks the control named pbBind, all in one
        ' dialog.
        Answer("=Mel1|pbBind")
        Link2Fixture.CallByName2(f, "bPickNet1_Click", f, EventArgs.Empty)
        Assert.Equal("Melratec Mel1", f.tbHoistNet1.Text)
        Answer("pbUnbind")
        Link2Fixture.CallByName2(f, "bPickNet2_Click", f, EventArgs.Empty)
        Assert.Equal("Unbound", f.tbHoistNet2.Text)
        Answer("Yes")
        Link2Fixture.CallByName2(f, "bReset_Settings_Click", f, EventArgs.Empty)
        Link2Fixture.CallByName2(f, "reset_count_Click", f, EventArgs.Empty)
        log = LogFor(mark, "SET 24 1")
        ' The binding, the unbind, the settings reset and the count reset each leave one expected
        ' write.
        For Each l In {"70 00:07:80:4A:04:01", "71  ", "998 #", "24 1"}
            Assert.Contains("] SET " & l & vbLf, log)
        Next
        ' The form saves its settings as MaxOutDX-<ID>.txt under Documents\FSU_Configs, using the
        ' ID as just changed.
        Dim file = IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments), "FSU_Configs", "MaxOutDX-MX-GANTRY2.txt")
        Assert.Contains("Traffic Lite limit 2:4000, N/C", IO.File.ReadAllText(file))
        f.Close()
        Assert.Equal("", AppActiveForm)
    End Sub

    <Fact>
    Public Sub MelratecDXReadsPollsWritesZeroesAndCalibrates()
        link.Open("Hoist-DX")
        Dim f = MyProject.Forms.MelratecDX
        Assert.Equal("MelratecDX", AppActiveForm)
        Assert.Equal({"DX-HOIST1", "24.0", "8000", "5"}, {f.tb_Equipment_ID.Text, f.tb_FW.Text, f.tbCLL.Text, f.tbSWL.Text})
        Assert.Equal({2, 3, 3}, {f.cbHClass.SelectedIndex, f.cbCClass.SelectedIndex, f.cbBaud.SelectedIndex})
        ' This settings file already exists right after load; its name uses the ID read from the
        ' unit.
        Dim config = IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments), "FSU_Configs", "MelratecDX-DX-HOIST1.txt")
        Assert.Contains("Overload lockout enabled", IO.File.ReadAllText(config))
        ' Register 20 is set to 33 for the live checks below and back to 0 after them.
        bt.doSet(20, "33")
        utility_functions.Wait(1500)
        Assert.Equal("5000kg", f.tlload.Text)
        Assert.Equal({Drawing.Color.DodgerBlue, Drawing.Color.Silver, Drawing.Color.DodgerBlue}, {f.lUp.ForeColor, f.lDown.ForeColor, f.lNorth.ForeColor})
        Assert.Equal("online", f.tbHoistNet1Status.Text)
        Assert.Equal("31 C", f.tbCabTemp.Text)
        Assert.Equal({"12", "3", "5200", "05/03/25 14:07"}, {f.tbMoves.Text, f.tbOLCount.Text, f.tbOLLast.Text, f.tbOLLastAt.Text})
        bt.doSet(20, "0")

        Dim mark = link.Log().Length
        f.tbLimit.Text = "7000"
        f.tbCLL.Text = "9000"
        f.rbNO.Checked = True
        f.rbDC.Checked = True
        f.cbBaud.SelectedIndex = 5
        f.cbHClass.SelectedIndex = 4
        f.cbCClass.SelectedIndex = 5
        ' A safe working load of 6.5 is expected as SET 42 65, a tenth-unit integer.
        f.tbSWL.Text = "6.5"
        f.cbSum.Checked = True
        f.tbTLLoad1.Text = "2500"
        f.rbTLNC1.Checked = True
        f.rblb.Checked = True
        Dim log = LogFor(mark, "SET 43 1")
        For Each l In {"16 7000", "19 9000", "18 1", "23 1", "80 5", "40 4", "41 5", "42 65", "74 1", "71 ", "66 2500", "69 1", "43 1"}
            Assert.Contains("] SET " & l & vbLf, log)
        Next
        utility_functions.Wait(1000)
        Assert.Equal("5000lb", f.tlload.Text)

        mark = link.Log().Length
        ' Answers for calibrate (Yes, 1000), zero (Yes) and the input type change (four OKs),
        ' taken in that order.
        Answer("Yes", "=1000|OK", "Yes", "OK", "OK", "OK", "OK")
        Link2Fixture.CallByName2(f, "b_Cal_Click", f, EventArgs.Empty)
        Link2Fixture.CallByName2(f, "b_zero_Click", f, EventArgs.Empty)
        f.cbInputType.SelectedIndex = 2
        log = link.Log().Substring(mark)
        For Each l In {"14 250.000", "15 450000", "15 3065322", "14 919.5967"}
            Assert.Contains("] SET " & l & vbLf, log)
        Next
        ZeroLoadAndInputCodes(f, f.cbInputType, f.updateTimer, AddressOf f.Populate)
        f.Close()
    End Sub

    <Fact>
    Public Sub MelratecDXDownloadsItsLogAndRunsTheTravelWizardsAndPlot()
        link.Open("Hoist-DX")
        Dim f = MyProject.Forms.MelratecDX
        utility_functions.Wait(1500)
        ' A fresh file name in the temp folder, so runs never collide.
        Dim csv = IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".csv")
        ' In the save dialog the full path is typed and Save is pressed; the OK closes the message
        ' that follows.
        Answer("=" & csv & "|Save", "OK")
        Link2Fixture.CallByName2(f, "bupload_Click", f, EventArgs.Empty)
        ' Takes the Hoist-DX block of the device list: from its header to the first blank line. It
        ' keeps lines starting with ">" and drops everything up to the first space, so ">1 a,b"
        ' gives "a,b".
        Dim stored = IO.File.ReadAllLines(IO.Path.Combine(link.Root, "stubs", "link2", "devices.txt")).SkipWhile(Function(l) Not l.EndsWith("Hoist-DX")).TakeWhile(Function(l) l <> "").Where(Function(l) l.StartsWith(">")).Select(Function(l) l.Substring(l.IndexOf(" ") + 1))
        ' Both sides are sorted, so only the set of lines counts, plus the "-Data-" header the
        ' download adds.
        Assert.Equal(stored.Concat({"-Data-"}).OrderBy(Function(l) l), IO.File.ReadAllLines(csv).OrderBy(Function(l) l))
        Assert.StartsWith("Done, total records=12,", seen.Last())

        Dim mark = link.Log().Length
        ' One dialog takes all four steps in one tick: a radio, Next, another radio, then Done.
        Answer("rbSouth|pbNext|rbNs|pbDone")
        Link2Fixture.CallByName2(f, "lfc_Click", f, EventArgs.Empty)
        Dim log = LogFor(mark, "SET 25 2")
        For Each l In {"27 4", "28 25", "26 1", "25 2"}
            Assert.Contains("] SET " & l & vbLf, log)
        Next

        mark = link.Log().Length
        Dim adv = MyProject.Forms.LFC_Advanced
        ' LFC_Advanced is shown modeless, so the dialog timer ignores it and the test drives its
        ' controls directly.
        adv.Show()
        Assert.Equal({4, 25}, {adv.tbStart.Value, adv.tbStop.Value})
        adv.tbStop.Value = 30
        ' Setting Value does not raise Scroll, so the handler is called to register the new stop
        ' of 30.
        Link2Fixture.CallByName2(adv, "TrackBar1_Scroll", adv, EventArgs.Empty)
        Click(adv.pbDone)
        Assert.Contains("] SET 28 30" & vbLf, LogFor(mark, "SET 28 30", 4))
        Assert.True(f.updateTimer.Enabled)

        mark = link.Log().Length
        ' Character code 14 is what Ctrl+N types. It opens ndiag, which is expected to stop
        ' polling and send at least three ?1 requests.
        Link2Fixture.CallByName2(f, "MelratecDX_KeyPress", f, New KeyPressEventArgs(ChrW(14)))
        utility_functions.Wait(1500)
        Assert.False(f.updateTimer.Enabled)
        Assert.True(link.Log().Substring(mark).Split(CChar(vbLf)).Count(Function(l) l.EndsWith("] ?1")) >= 3)
        ' Clicking ndiag's Button1 is expected to restart the form's polling.
        Click(MyProject.Forms.ndiag.Button1)
        Assert.True(f.updateTimer.Enabled)
        mark = link.Log().Length
        Link2Fixture.CallByName2(f, "MelratecDX_KeyPress", f, New KeyPressEventArgs(ChrW(14)))
        utility_functions.Wait(1500)
        Assert.Contains("] ?1", link.Log().Substring(mark))
        Click(MyProject.Forms.ndiag.Button1)
        f.Close()
    End Sub


    <Fact>
    Public Sub MelratecSLReadsPollsWritesReevesFetchesAShockUnlocksAndResets()
        link.Open("Hoist-SL")
        Dim f = MyProject.Forms.MelratecSL
        Assert.Equal("MelratecSL", AppActiveForm)
        Assert.Equal({"SL-HOIST2", "4000"}, {f.tb_Equipment_ID.Text, f.tbLimit.Text})
        Assert.True(f.rbNO.Checked)
        Assert.True(f.rbAC.Checked)
        utility_functions.Wait(1500)
        Assert.Equal({"3000kg", "27", "1"}, {f.tlload.Text, f.tbMoves.Text, f.tbShocks.Text})

        Dim mark = link.Log().Length
        f.tbLimit.Text = "4500"
        f.rbNC.Checked = True
        f.rbDC.Checked = True
        f.tb_Equipment_ID.Text = "SL-HOIST3"
        Dim log = LogFor(mark, "SET 102 1")
        For Each l In {"16 4500", "18 0", "23 1", "1 SL-HOIST3"}
            Assert.Contains("] SET " & l & vbLf, log)
        Next
        mark = link.Log().Length
        Answer("Yes", "=1000|OK")
        ' Register 34 is 1 until set back after the calibration checks. While it is 1 the form
        ' shows a limit of 3800 and limit edits go to register 162, not 16 as above.
        bt.doSet(34, "1")
        utility_functions.Wait(1000)
        Assert.Equal("3800", f.tbLimit.Text)
        Link2Fixture.CallByName2(f, "b_Cal_Click", f, EventArgs.Empty)
        Link2Fixture.CallByName2(f, "b_zero_Click", f, EventArgs.Empty)
        f.tbLimit.Text = "3900"
        log = LogFor(mark, "SET 162 3900")
        For Each l In {"15 350000", "142 150.000", "162 3900"}
            Assert.Contains("] SET " & l & vbLf, log)
        Next
        ' Nothing on the hook calibrates nothing.
        mark = link.Log().Length
        Answer("Yes", "=0|OK", "OK")
        Link2Fixture.CallByName2(f, "b_Cal_Click", f, EventArgs.Empty)
        Assert.Equal("Calibration cancelled unrecognised load", seen.Last())
        Assert.DoesNotContain("] SET 14", link.Log().Substring(mark))
        bt.doSet(34, "0")

        ' Fetches shock 1, then dismisses the result message.
        Answer("=1|OK", "OK")
        Link2Fixture.CallByName2(f, "Button1_Click", f, EventArgs.Empty)
        ' The expected event time is formatted with the current culture, so this check follows the
        ' machine's date format.
        Assert.StartsWith("404 bytes read" & vbCrLf & "Event time=" & New Date(25, 3, 5, 14, 7, 0).ToString(), seen.Last())
        Assert.True(f.shockPlot.Visible)
        Assert.True(f.updateTimer.Enabled)

        ' This device gives no ?1 reading, so the plot's first reading is *.
        MyProject.Forms.ndiag.Show()
        utility_functions.Wait(2000)
        MyProject.Forms.ndiag.Close()
        Assert.DoesNotContain(seen, Function(m) m.Contains("*"))

        mark = link.Log().Length
        f.cbLocked.Checked = True
        LogFor(mark, "SET 33 1")
        ' Answers for two unlock attempts: No refuses the first, then Yes, a name and a final Yes
        ' complete the second.
        Answer("No", "Yes", "=SL Tester|OK", "Yes")
        f.cbLocked.Checked = False
        ' The refused unlock puts the box back to checked and leaves polling on.
        Assert.True(f.cbLocked.Checked)
        Assert.True(f.updateTimer.Enabled)
        f.cbLocked.Checked = False
        Assert.Contains("] SET 33 0", LogFor(mark, "SET 33 0"))
        Link2Fixture.CallByName2(f, "bReset_Settings_Click_1", f, EventArgs.Empty)
        Assert.Contains("] SET 103 1", link.Log().Substring(mark))
        Assert.False(f.cbLocked.Checked)
        f.Close()
    End Sub

    <Fact>
    Public Sub WiLoadReadsItsTableShowsLoadAndBatteryZeroesCalibratesAndClears()
        link.Open("Cell1")
        Dim f = MyProject.Forms.WiCell
        Assert.Equal("WiCell", AppActiveForm)
        Assert.Equal({"WL-1", "1.2", "Link-2 WL-1"}, {f.tb_Equipment_ID.Text, f.tb_FW.Text, f.tbLink2.Text})
        ' The table is a Zero line followed by "slot-point,factor" lines; slot 1 is still empty.
        Assert.StartsWith("Zero=20000" & vbCrLf & "0-520000,250.000" & vbCrLf & "1-0,1.000" & vbCrLf, f.tbCals.Text)
        utility_functions.Wait(1500)
        Assert.Equal("2000lb", f.tlload.Text)
        Assert.Equal(80, f.tbBattery.Value)

        Dim mark = link.Log().Length
        f.tb_Equipment_ID.Text = "WL-2"
        f.tbLink2.Text = "Link-2 WL-2"
        Dim log = LogFor(mark, "SET 70 Link-2 WL-2")
        Assert.Contains("] SET 1 WL-2" & vbLf, log)

        ' With a reading of 270000 and a load of 1000, the new point is listed ahead of the
        ' existing 520000 one.
        bt.doSet(13, "270000")
        Answer("=1000|OK")
        Link2Fixture.CallByName2(f, "b_Cal_Click", f, EventArgs.Empty)
        Assert.Equal({"270000,250.000", "520000,250.000"}, CalPoints(f))
        ' Nothing on the hook, or a reading that fails, adds no point.
        Answer("=0|OK")
        Link2Fixture.CallByName2(f, "b_Cal_Click", f, EventArgs.Empty)
        ' A reading of * makes the load read fail. The error message is recorded, and the
        ' cancellation leaves the table unchanged.
        bt.doSet(13, "*")
        Link2Fixture.CallByName2(f, "b_Cal_Click", f, EventArgs.Empty)
        Assert.Equal("error:Error reading load", seen.Last())
        Assert.Equal({"270000,250.000", "520000,250.000"}, CalPoints(f))
        bt.doSet(13, "270000")
        ' Fills slots 210 to 219 with 100000 to 190000 in steps of 10000; Populate then loads all
        ' ten.
        For i = 0 To 9
            bt.doSet(210 + i, CStr(100000 + 10000 * i))
        Next
        f.Populate()
        Answer("=1000|OK")
        Link2Fixture.CallByName2(f, "b_Cal_Click", f, EventArgs.Empty)
        ' With all slots full, the expected list holds the nine lowest points (100000 to 180000)
        ' and then 270000, so 190000 is gone.
        Assert.Equal(Enumerable.Range(0, 9).Select(Function(i) (100000 + 10000 * i) & ",").Concat({"270000,"}), CalPoints(f).Select(Function(p) p.Substring(0, p.IndexOf(",") + 1)))

        mark = link.Log().Length
        Link2Fixture.CallByName2(f, "Button1_Click", f, EventArgs.Empty)
        Link2Fixture.CallByName2(f, "b_zero_Click", f, EventArgs.Empty)
        log = link.Log().Substring(mark)
        Assert.Contains("] SET 209 1.0" & vbLf, log)
        Assert.Contains("] SET 219 0" & vbLf, log)
        Assert.Contains("] SET 15 270000" & vbLf, log)
        ' After the clear and zero, CalPoints stops at an empty first slot.
        Assert.Empty(CalPoints(f))
        ' Puts the reading back to the value the table started with.
        bt.doSet(13, "520000")
        f.Close()
    End Sub

    <Fact>
    Public Sub MelratecDXUnlocksBindsResetsAndSendsOldFirmwareToUpdate()
        link.Open("Hoist-DX")
        Dim f = MyProject.Forms.MelratecDX
        Dim mark = link.Log().Length
        f.cbLocked.Checked = True
        LogFor(mark, "SET 33 1")
        Answer("No")
        f.cbLocked.Checked = False
        Assert.True(f.cbLocked.Checked)
        Assert.True(f.updateTimer.Enabled)
        ' An unlock whose log file cannot be made leaves the unit locked and polled.
        f.tb_Equipment_ID.Text = "DX/HOIST1"
        ' The ID is part of the unlock file's name, as the search further down shows. The slash in
        ' it is what stops that file from being made.
        Answer("Yes", "=DX Tester|OK")
        f.cbLocked.Checked = False
        Assert.True(f.cbLocked.Checked And f.updateTimer.Enabled)
        f.tb_Equipment_ID.Text = "DX-HOIST1"
        mark = link.Log().Length
        Answer("Yes", "=DX Tester|OK")
        f.cbLocked.Checked = False
        Assert.Contains("] SET 33 0", LogFor(mark, "SET 33 0"))
        utility_functions.Wait(3500)
        Assert.False(f.cbLocked.Checked)
        Dim folder = IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments), "FSU_Configs")
        ' Offline, the unlock file is expected to stay with the unlocking name in it. Max() picks
        ' the latest by name.
        If Not utility_functions.CheckForInternetConnection() Then
            Assert.Contains(" by DX Tester ", IO.File.ReadAllText(IO.Directory.GetFiles(folder, "MelratecDX-DX-HOIST1_unlock_*").Max()))
        End If

        mark = link.Log().Length
        Answer("=Mel1|pbBind", "Yes")
        Link2Fixture.CallByName2(f, "bPickNet1_Click", f, EventArgs.Empty)
        Link2Fixture.CallByName2(f, "reset_count_Click", f, EventArgs.Empty)
        Assert.Equal({"0", "Not logged", "never"}, {f.tbOLCount.Text, f.tbOLLast.Text, f.tbOLLastAt.Text})
        ' Register 40 is what the class box writes. It is set to 10 before the reset, the box is
        ' expected at index 0 after it, and then the register goes back to 2.
        bt.doSet(40, "10")
        Link2Fixture.CallByName2(f, "bReset_Settings_Click_1", f, EventArgs.Empty)
        Assert.Equal(0, f.cbHClass.SelectedIndex)
        bt.doSet(40, "2")
        Dim log = link.Log().Substring(mark)
        For Each l In {"70 00:07:80:4A:04:01", "34 1", "998 #"}
            Assert.Contains("] SET " & l & vbLf, log)
        Next

        bt.doSet(2, "21.2")
        ' Firmware reads 21.2 for this Populate only. The hook sets it back to 24.0 as soon as the
        ' update dialog appears. The dialog is then cancelled, leaving no form active.
        onDialog = Sub() bt.doSet(2, "24.0")
        f.Populate()
        Assert.StartsWith("There is a required firmware update", seen.Last())
        Assert.Equal("", AppActiveForm)
    End Sub
End Class
