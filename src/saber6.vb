' Shows a Saber 6 unit's settings and usage log over a Bluetooth link through `bt`, and writes the
' operator's changes back to it. Populate reads each setting by command number into the form
' controls. While it runs, `firstLoad` keeps control events from queuing writes. Later edits go
' through add2ul into `updatelist`, and UpdateTimer_Tick sends them one `doSet` at a time after a
' short quiet period; the same tick also sends a periodic keep-alive read. PopulateUsage pauses
' that timer while it reads the event log so its reads are not interleaved with the timer's
' commands, and config2file writes a text snapshot of the settings.
Imports System.IO

Public Class Saber6

    ''' <summary>
    ''' Pending writes, keyed by command number as a string, with the value to send; only the latest
    ''' value per command is kept.
    ''' </summary>
    Dim updatelist As New System.Collections.Specialized.NameValueCollection
    ''' <summary>
    ''' Ticks left before pending writes go out; add2ul resets it to 3, and 0 means nothing is
    ''' waiting.
    ''' </summary>
    Dim UpdateTO As Integer ' this holds off any updates until things are settled down'
    Dim StartMode As Integer
    Dim add2BT As Integer
    Dim fwVer As Double
    ''' <summary>
    ''' True while Populate loads values into controls, so the change events those loads fire queue
    ''' nothing.
    ''' </summary>
    Dim firstLoad As Boolean = True

    Dim tt As New ToolTip
    Dim tt2 As New ToolTip
    Dim LoggerAddr As String
    ''' <summary>
    ''' Integer command numbers passed here become string keys such as "53". Each call restarts the
    ''' three-tick delay, so typing in a text box sends nothing until the keystrokes pause.
    ''' </summary>
    Private Sub add2ul(ByVal cmd As String, ByVal valu As String)
        If firstLoad Then Return
        UpdateTO = 3
        ' Removing an existing key first stops NameValueCollection from joining two values for the
        ' same command into one comma-separated entry.
        If Not (updatelist.Get(cmd) Is Nothing) Then updatelist.Remove(cmd)
        updatelist.Add(cmd, valu)
        Exit Sub
    End Sub

    ' Compare to Saber, with bluetooth (ASCII commands) there is no protocol, so require a complete data update
    Public Sub PopulateUsage(ByVal loadAll As Boolean)
        Dim lf As Integer
        Dim i As Integer
        Dim rdat As String
        Dim wasRunning As Boolean
        wasRunning = False
        ' The timer tick also talks to the unit, so it is paused for the whole read and restarted
        ' only if it was running before.
        If UpdateTimer.Enabled Then
            UpdateTimer.Enabled = False
            utility_functions.Wait(250)
            wasRunning = True
        End If
        tb_logons.Text = ""
        ' and read back what's in there now
        lf = utility_functions.SafeVal(bt.doGetNum(91), 0, 255) ' 91 = number in the buffer'
        utility_functions.Wait(100)
        ' Without loadAll at most 10 events are read. For example, with 35 stored, 10 lines are
        ' shown followed by "25 more events...", and Load All is enabled.
        If lf > 10 And Not loadAll Then
            i = 10
        Else
            i = lf
        End If
        ' The progress bar is used only for reads of more than 20 events, which can only happen
        ' with loadAll. The buttons are hidden meanwhile so no second load can be started from
        ' them.
        If i > 20 Then
            bRefresh.Visible = False
            bSave.Visible = False
            bLoadAll.Visible = False
            pb1.Value = 0
            pb1.Visible = True
        End If
        For k As Integer = 0 To i - 1
            ' pull back'
            rdat = bt.GetP("GET 90 " & k, 1500) ' 90 = event read by index command'
            ' Drops the first four characters of each reply ("@90="); a shorter one, such as the "*"
            ' of a timeout, gives an empty line.
            tb_logons.Text = tb_logons.Text + Mid(rdat, 5) + vbNewLine
            utility_functions.Wait(100)
            If pb1.Visible Then
                ' For example, with i = 40 and k = 20 the bar shows 50; the loop ends below 100
                ' and the bar is then hidden.
                pb1.Value = CInt(k * 100 / i)
            End If
        Next
        If lf > i Then
            tb_logons.Text = tb_logons.Text & lf - i & " more events..."
            bLoadAll.Enabled = True
        Else
            bLoadAll.Enabled = False
        End If
        If pb1.Visible Then
            bRefresh.Visible = True
            bSave.Visible = True
            bLoadAll.Visible = True
            pb1.Visible = False
        End If
        If wasRunning Then UpdateTimer.Enabled = True
    End Sub
    ''' <summary>
    ''' Overwrites Documents\FSU_Configs\Saber6-&lt;ID&gt;.txt. The name comes from the equipment
    ''' ID, so a changed ID starts a new file. If the file cannot be opened, nothing is written and
    ''' no error is raised.
    ''' </summary>
    Private Sub config2file()
        Dim tw As StreamWriter
        Dim myDocs As String = System.Environment.GetFolderPath(System.Environment.SpecialFolder.Personal)
        If Not System.IO.Directory.Exists(myDocs + "\FSU_Configs") Then System.IO.Directory.CreateDirectory(myDocs + "\FSU_Configs")
        ' we'll write out the current settings to a file'
        Try
            tw = New StreamWriter(myDocs + "\FSU_Configs\Saber6-" + tb_Equipment_ID.Text + ".txt")
        Catch
            Exit Sub
        End Try
        tw.WriteLine("ID:" + tb_Equipment_ID.Text)
        tw.WriteLine("Class:" + tbClass.Text)
        tw.WriteLine("FW:" + CType(fwVer, String))
        tw.WriteLine("Site:" + tb_Site.Text)
        tw.WriteLine("Enterprise mode:" + CType(rb_enterprise.Checked, String))
        tw.WriteLine("Bound:" + tbWhichLogger.Text)
        tw.WriteLine("Hardware Version:" + tb_fw_ver.Text)
        tw.WriteLine("ID Required:" + CType(cbIDRequired.Checked, String))
        tw.WriteLine("Site Required:" + CType(cbSiteRequired.Checked, String))
        tw.WriteLine("Class Required:" + CType(cbClassRequired.Checked, String))
        tw.WriteLine("Mifare first block:" + CType(nud_mf_start.Value, String))
        tw.WriteLine("Mifare Last:" + CType(nud_mf_end.Value, String))
        tw.Close()
    End Sub


    ''' <summary>
    ''' Counts whole days from 1 Jan 2000, with every fourth year from 2000 as a leap year. (y + 3)
    ''' \ 4 counts the leap years before year y. For example, 1 Jan 2001 gives y = 1, Days = 365 + 1
    ''' + 1 = 367, and the result is 366.
    ''' </summary>
    Private Function myDateSerial(ByVal d As DateTime) As Integer
        ' helper function to implement the IButton date format (serial day)
        ' Origin is exactly the year 2000 = 0 ( I'm ignoring the gregorian calendar gap between 1583 & 1752
        Dim dayMonCount As Integer() = {31, 28, 31, 30, 31, 30, 31, 31, 30, 31, 30, 31}
        Dim y As Integer = d.Year - 2000
        Dim m As Integer = d.Month
        Dim d0 As Integer = d.Day
        Dim Days As Integer = (365 * y) + ((y + 3) \ 4) ' number of days in the years'
        Dim i As Integer
        Days = Days + d0 ' then add the days in this month'
        If y Mod 4 = 0 Then
            dayMonCount(1) = 29
        Else
            dayMonCount(1) = 28
        End If
        For i = 0 To m - 2
            Days = Days + (dayMonCount(i))
        Next
        Return Days - 1
    End Function
    ''' <summary>
    ''' The date myDateSerial gives i: i days after 1 Jan 2000, e.g. 60 gives 1 Mar 2000.
    ''' </summary>
    Private Function mySerialDate(ByVal i As Integer) As DateTime
        Dim t As New DateTime(2000, 1, 1)
        ' Starts one day past the target and steps back at most one day. For i = 60 it tries 2 Mar
        ' 2000, whose serial 61 is too large, and returns 1 Mar.
        t = t.AddDays(i + 1)  ' since the range is 1 - 36525 days from 1/1/2000 - 31/12/NineteetyNine'
        If myDateSerial(t) > i Then t = t.AddDays(-1)
        Return t
    End Function
    ''' <summary>
    ''' If writes are pending, UpdateTO = 1 and a tick run at once send them.
    ''' </summary>
    Private Sub doExit()
        Me.TopLevelControl.Cursor = Cursors.WaitCursor
        If UpdateTO > 0 Then
            UpdateTO = 1
            UpdateTimer_Tick(Me, Nothing)
        End If
        ' The timer is stopped after the forced flush so no tick runs while the application is
        ' shutting down.
        UpdateTimer.Enabled = False
        utility_functions.KillTheApp()
        Me.TopLevelControl.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Reads every setting in a fixed order with 100 ms gaps between commands. It stops the timer
    ''' and disables the tabs until loading ends, then clears anything queued, writes the snapshot
    ''' file, and only then lets changes queue and restarts the timer.
    ''' </summary>
    Public Sub Populate()
        Dim r As String
        Dim i As Integer
        Dim LoggerBT As String = ""

        AppActiveForm = "Saber6"
        firstLoad = True
        Me.Cursor = Cursors.WaitCursor
        TabControl1.Enabled = False
        UpdateTimer.Enabled = False
        Application.DoEvents()
        bt.Flush()
        Try
            ' A version that fails to convert counts as 0, which is treated as a failed
            ' connection: the user is warned and the application exits.
            fwVer = CType(Connect2.HWVer, Double)
        Catch
            fwVer = 0
        End Try
        If fwVer = 0 Then
            MsgBox("Hmm, having some problems talking to this Saber 6." + vbNewLine + _
                   "Try turning it off then back on before reconnecting.", MsgBoxStyle.Exclamation, "A problem")
            doExit()
            Exit Sub
        End If
        bt.doSet(60, myGetDate) ' let's set the real time clock for starters'
        tbClass.Text = bt.doGet(4, 1500)      ' PIN Config works slightly differently in BT'
        utility_functions.Wait(100)
        tb_Equipment_ID.Text = bt.doGet(1, 1500)
        utility_functions.Wait(100)
        tb_Site.Text = bt.doGet(3, 1500)
        utility_functions.Wait(100)
        tb_fw_ver.Text = bt.doGet(2, 1500)
        utility_functions.Wait(100)
        utility_functions.Wait(100)
        ' Now set up the basic/enterprise button: 0 = basic (71 = current enterprise mode)'
        r = bt.doGet(53, 1500) ' enterprise mode is read from the non-active setting EPROM'
        If r <> "0" Then
            rb_basic.Checked = False
            rb_enterprise.Checked = True
            lBasic.Visible = False
        Else
            rb_basic.Checked = True
            rb_enterprise.Checked = False
            lBasic.Visible = True
        End If

        utility_functions.Wait(100)
        ' Now what Logger is ours bound to?
        ' returns an indication that it either is not bound to a logger or what Logger we're bound to'
        LoggerAddr = bt.doGet(70, 1500) ' logger bound to is read from the active setting EPROM'
        ' A reply of four characters or fewer is shown as stand-alone mode. A longer reply is
        ' taken as the address of the bound logger.
        If LoggerAddr.Length > 4 Then
            If Not LoggerAddr.Contains(":") Then LoggerAddr = colonate(LoggerAddr)
            For i = 0 To bt.radios.Count - 1   ' look for a name match in the set of paired devices'
                LoggerBT = bt.radios(i)
                If LoggerBT.Contains(LoggerAddr) Then Exit For
            Next
            ' The loop leaves LoggerBT holding the last entry it checked even when nothing
            ' matched, so the match has to be tested again here.
            If LoggerBT.Contains(LoggerAddr) Then
                tbWhichLogger.Text = "Bound to " + GetBTName(LoggerBT)
            Else
                tbWhichLogger.Text = "Bound to a Logger"
            End If
        Else
            tbWhichLogger.Text = "Stand alone mode"
        End If
        utility_functions.Wait(100)
        utility_functions.Wait(100)
        ' now what tokens are required: tokflags is AND'd with 0xE0'
        i = utility_functions.SafeVal(bt.doGet(6, 1500), 0, &HFF)    ' = 6, req tokens '
        ' what tokens are required?'
        If (i And &H80) Then cbIDRequired.Checked = True
        If (i And &H40) Then cbSiteRequired.Checked = True
        If (i And &H20) Then cbClassRequired.Checked = True
        utility_functions.Wait(100)
        utility_functions.Wait(100)
        ' Mifare start block'
        nud_mf_start.Value = utility_functions.SafeVal(bt.doGet(50, 1500), 0, &H9F)
        utility_functions.Wait(100)
        nud_mf_end.Value = utility_functions.SafeVal(bt.doGet(51, 1500), 1, &HA0)  'last block'
        utility_functions.Wait(100)
        ' Now look at PM Requirement'
        r = bt.doGet(63, 1500)
        Try
            i = CType(r, Integer)
        Catch
            i = 0
        End Try
        If i > 0 Then ' the date is returned to us as a serial dat'
            ' Goes back through mySerialDate; zero or an unreadable reply shows today's date
            ' instead.
            dtpCertDue.Value = mySerialDate(i)
        Else
            dtpCertDue.Value = Now()
        End If
        utility_functions.Wait(100)
        i = utility_functions.SafeVal(bt.doGet(61, 1500), 0, 255)  ' maint period'
        ' The unit stores the period in days. Values above 60 are shown in months of 31 days, so
        ' 93 becomes 3 months; 60 or less stays in days.
        If i > 60 Then
            rbMonths.Checked = True
            setslider(s_CertInt, CType(i / 31, Integer))
        Else
            rbDays.Checked = True
            setslider(s_CertInt, i)
        End If
        utility_functions.Wait(100)
        r = bt.doGet(62, 1500) ' how do we manage the PM requirement'
        cbCertLock.Checked = (r = "1")
        If rbDays.Checked Then
            tb_explain_5.Text = "Maintenance due every " & s_CertInt.Value & " days"
        Else
            tb_explain_5.Text = "Maintenance due every " & s_CertInt.Value & " months"
        End If
        If cbCertLock.Checked Then tb_explain_5.AppendText(vbNewLine + "Lock Equipment when due!")
        ' Start-push counts are read only for versions above 1.6. Values outside 1 to 10 become 1,
        ' and a non-numeric reply leaves the slider as it was.
        If fwVer > 1.6 Then
            tbStartPushes.Visible = True
            lStartPushes.Visible = True
            r = bt.doGet(25, 1500) ' 25 = number of pushes to the start button'
            If utility_functions.myIsNumeric(r) Then
                Try
                    i = CType(r, Integer)
                    If i < 1 Or i > 10 Then i = 1
                    tbStartPushes.Value = i
                Catch
                    tbStartPushes.Value = 1
                End Try
            End If
        End If
        ' The handlers fired while loading queued nothing because firstLoad was set, and clearing
        ' here also drops anything left from before.
        updatelist.Clear()
        config2file()
        TabControl1.Enabled = True
        Me.Cursor = Cursors.Default
        firstLoad = False
        ' This runs after firstLoad is cleared, so choosing Yes queues command 53. Checking the
        ' radio also fires its handler, which queues "1" for the same key.
        If rb_basic.Checked Then
            If MsgBox("This unit is in Basic mode." + vbNewLine + _
                      "In this configuration, ANY card will activate the equipment!" + vbNewLine + vbNewLine + _
                      "Enterprise mode requires cards programmed with tokens that match the settings of the equipment to be used." + vbNewLine + vbNewLine + _
                      "Would you like to switch the device to enterprise mode now?", _
                      MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Confirm Setting") = MsgBoxResult.Yes Then
                rb_enterprise.Checked = True
                add2ul(53, 1)
            End If
        End If
        UpdateTimer.Enabled = True
    End Sub

    Private Sub Saber6_ContextMenuChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.ContextMenuChanged

    End Sub

    ''' <summary>
    ''' Pending writes are still flushed to the unit when the form is disposed.
    ''' </summary>
    Private Sub Saber6_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        doExit()
    End Sub

    Private Sub Saber6_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        ' Chr(4) is the character Ctrl+D produces, so that key combination opens `term`.
        If e.KeyChar = Chr(4) Then term.Show()
    End Sub

    Private Sub tb_Equipment_ID_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tb_Equipment_ID.TextChanged
        add2ul(1, tb_Equipment_ID.Text)
    End Sub

    Private Sub tb_Site_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tb_Site.TextChanged
        add2ul(3, tb_Site.Text)
    End Sub

    Private Sub tbClass_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbClass.TextChanged
        add2ul(4, tbClass.Text)
    End Sub

    Private Sub bRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bRefresh.Click
        Me.TopLevelControl.Cursor = Cursors.WaitCursor
        PopulateUsage(False)
        Me.TopLevelControl.Cursor = Cursors.Default
    End Sub

    Private Sub bLoadAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bLoadAll.Click
        Me.TopLevelControl.Cursor = Cursors.WaitCursor
        PopulateUsage(True)
        Me.TopLevelControl.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Saves the usage text exactly as shown, including any "more events" line.
    ''' </summary>
    Private Sub bSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bSave.Click
        SFD.Filter = "Text File |*.txt"
        If SFD.ShowDialog = DialogResult.OK Then
            Dim usetxt As StreamWriter
            usetxt = File.CreateText(SFD.FileName)
            usetxt.Write(tb_logons.Text)
            usetxt.Close()
        Else
            Exit Sub
        End If
    End Sub

    Private Sub TabControl1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabControl1.SelectedIndexChanged
        ' Selecting the second tab loads the latest 10 events each time.
        If TabControl1.SelectedIndex = 1 Then
            PopulateUsage(False)
        End If
    End Sub

    ''' <summary>
    ''' The timer is off while the tick runs, so a tick cannot start again during the waits and
    ''' DoEvents calls below. Every fifth tick sends a harmless read as a keep-alive.
    ''' </summary>
    Private Sub UpdateTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UpdateTimer.Tick
        Static i As Integer
        Dim attr As String
        Dim valu As String
        ' very primitive multi-command buffering system'
        UpdateTimer.Enabled = False
        i = i + 1
        If i > 4 Then
            bt.doGet(2, 1500)  ' little keep alive command
            utility_functions.Wait(100)
            utility_functions.Wait(100)
            i = 0
        End If
        If UpdateTO > 0 Then
            UpdateTO = UpdateTO - 1
            If UpdateTO = 0 Then
                ' The snapshot is written before sending, so the file holds the values about to go
                ' to the unit.
                config2file()
                utility_functions.Wait(100)
                ' Need to send individual updates'
                Do While updatelist.Count > 0
                    Application.DoEvents()
                    If updatelist.Count = 0 Then Exit Do
                    attr = updatelist.Keys(0).ToString
                    valu = updatelist(0).ToString
                    updatelist.Remove(attr)
                    bt.doSet(CType(attr, Integer), valu)
                    utility_functions.Wait(100)
                    utility_functions.Wait(100)
                Loop
                updatelist.Clear()
            End If
        End If
        UpdateTimer.Enabled = True
    End Sub

    ''' <summary>
    ''' This handler and rb_basic's choose by rb_enterprise alone, so a change on either radio
    ''' queues the same value for command 53. Setting the other radio fires its handler too, which
    ''' only replaces the queued entry.
    ''' </summary>
    Private Sub rb_enterprise_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rb_enterprise.CheckedChanged
        If rb_enterprise.Checked Then
            rb_basic.Checked = False
            add2ul(53, "1")
            tb_Explain_2.Text = "Use the AccessPack Manager to configure cards."
            lBasic.Visible = False
        Else
            rb_basic.Checked = True
            add2ul(53, "0")
            tb_Explain_2.Text = "Any card grants access."
            lBasic.Visible = True
        End If
    End Sub

    Private Sub rb_basic_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rb_basic.CheckedChanged
        If rb_enterprise.Checked Then
            rb_basic.Checked = False
            add2ul(53, "1")
            tb_Explain_2.Text = "Use the AccessPack Manager to configure cards."
            lBasic.Visible = False
        Else
            rb_basic.Checked = True
            add2ul(53, "0")
            tb_Explain_2.Text = "Any card grants access."
            lBasic.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' The range loaded for the start block is 0 to &amp;H9F; the end block handler below takes its
    ''' value from a range of 1 to &amp;HA0.
    ''' </summary>
    Private Sub nud_mf_start_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nud_mf_start.ValueChanged
        tb_Explain_2.Text = "Start reading cards from block " & nud_mf_start.Value
        add2ul(50, CType(nud_mf_start.Value, String))
    End Sub

    Private Sub nud_mf_end_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nud_mf_end.ValueChanged
        tb_Explain_2.Text = "Stop reading cards at block " & nud_mf_end.Value
        add2ul(51, CType(nud_mf_end.Value, String))
    End Sub

    ''' <summary>
    ''' Uses the same bits Populate decodes. For example, ID and site give &amp;H80 + &amp;H40 =
    ''' 192, which is sent as "192".
    ''' </summary>
    Private Function calcTokFlags() As Integer
        Dim tokFlags As Integer
        tokFlags = 0
        If cbIDRequired.Checked Then tokFlags = tokFlags + &H80
        If cbClassRequired.Checked Then tokFlags = tokFlags + &H20
        If cbSiteRequired.Checked Then tokFlags = tokFlags + &H40
        Return tokFlags
    End Function

    ''' <summary>
    ''' Builds the list of required tokens from the current ID, site and class text.
    ''' </summary>
    Private Sub doExplain0()
        tb_explain_4.Text = ""
        If cbIDRequired.Checked Then tb_explain_4.Text = tb_explain_4.Text + "A " & tb_Equipment_ID.Text & " token must be on the card"
        If cbSiteRequired.Checked Then tb_explain_4.Text = tb_explain_4.Text + vbNewLine + "A " & tb_Site.Text & " token must be on the card"
        If cbClassRequired.Checked Then tb_explain_4.Text = tb_explain_4.Text + vbNewLine + "A " & tbClass.Text & " token must be on the card"
    End Sub

    Private Sub cbIDRequired_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbIDRequired.CheckedChanged
        add2ul(6, calcTokFlags.ToString)
        doExplain0()
    End Sub

    Private Sub cbSiteRequired_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbSiteRequired.CheckedChanged
        add2ul(6, calcTokFlags.ToString)
        doExplain0()
    End Sub

    Private Sub cbClassRequired_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbClassRequired.CheckedChanged
        add2ul(6, calcTokFlags.ToString)
        doExplain0()
    End Sub
    ''' <summary>
    ''' A slider value of 0 shows the reminder as disabled instead of as a period.
    ''' </summary>
    Private Sub updateMaintenanceExplain()
        If s_CertInt.Value = 0 Then
            tb_explain_5.Text = "Maintenance reminder disabled."
            Return
        End If
        If rbDays.Checked Then
            tb_explain_5.Text = "Maintenance due every " & s_CertInt.Value & " days"
        Else
            tb_explain_5.Text = "Maintenance due every " & s_CertInt.Value & " months"
        End If
        If cbCertLock.Checked Then tb_explain_5.AppendText(vbNewLine + "Lock Equipment when due!")
    End Sub

    Private Sub rbDays_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbDays.CheckedChanged
        If rbDays.Checked Then
            ' Unchecking the months radio fires its handler, which only refreshes the text because
            ' that radio is no longer checked.
            rbMonths.Checked = False
            add2ul(61, CType(s_CertInt.Value, String))
        End If
        updateMaintenanceExplain()
    End Sub

    Private Sub rbMonths_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbMonths.CheckedChanged
        If rbMonths.Checked Then
            rbDays.Checked = False
            ' A month is sent as 31 days, so 3 months are sent as "93"; Populate divides by 31
            ' again when it reads the value.
            add2ul(61, CType(s_CertInt.Value * 31, String))
        End If
        updateMaintenanceExplain()
    End Sub

    Private Sub dtpCertDue_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpCertDue.ValueChanged
        Dim secs As Integer
        ' The value is a day count from myDateSerial; for example, 1 Jan 2001 is sent as "366".
        secs = myDateSerial(dtpCertDue.Value)
        add2ul(63, CType(secs, String))
    End Sub

    Private Sub s_CertInt_Scroll(ByVal sender As Object, ByVal e As System.EventArgs) Handles s_CertInt.Scroll
        If rbDays.Checked Then
            add2ul(61, CType(s_CertInt.Value, String))
        Else
            add2ul(61, CType(s_CertInt.Value * 31, String))
        End If
        updateMaintenanceExplain()
    End Sub

    Private Sub cbCertLock_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbCertLock.CheckedChanged
        ' This return also keeps the warning box from appearing while Populate sets the box from
        ' the unit.
        If firstLoad Then Return
        If cbCertLock.Checked Then
            If MsgBox("You have selected to lock the equiment when it is overdue for maintenance or certification." + vbNewLine + vbNewLine + _
                      "Only select this option when there are no safety implications of not being able to start the equipment!", _
                      MsgBoxStyle.OkCancel Or MsgBoxStyle.Critical Or MsgBoxStyle.Question, "!IMPORTANT!") = MsgBoxResult.Ok Then
                add2ul(62, "1")
                tb_explain_5.Text = "When certification or maintenance is due, lockout the equipment."
            Else
                ' Cancel unchecks the box, which runs this handler again with Checked false and
                ' queues "0" for command 62.
                cbCertLock.Checked = False
                tb_explain_5.Text = "When certification or maintenance is due, warn the operator."
            End If
        Else
            add2ul(62, "0")
            tb_explain_5.Text = "When certification or maintenance is due, warn the operator."
        End If
    End Sub

    ''' <summary>
    ''' Queues command 7 as "1" or "0"; Populate never reads this setting back.
    ''' </summary>
    Private Sub cbTaggedOut_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbTaggedOut.CheckedChanged
        If cbTaggedOut.Checked Then
            add2ul(7, CType(1, String))
        Else
            add2ul(7, CType(0, String))
        End If
    End Sub

    ''' <summary>
    ''' Queues command 25 with the slider value, which Populate loads as 1 to 10.
    ''' </summary>
    Private Sub tbStartPushes_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbStartPushes.Scroll
        add2ul(25, CType(tbStartPushes.Value, String))
        tb_explain_4.Text = "'Push' the start button " & CType(tbStartPushes.Value, String) & " times"
    End Sub
End Class
