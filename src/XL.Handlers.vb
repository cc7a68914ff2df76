' Event handlers for a device configuration form. Most setting controls pass a command key and
' value to add2ul, which keeps one pending value per key in updatelist. The timer-driven DoUpdates
' sends that list; add2ul ignores changes while updateTimer is disabled. Direct device actions go
' straight through bt: log download to a CSV file, erase, card test, WiFi or cellular switching,
' service record and exit. Most of these turn updateTimer off for the exchange and back on
' afterwards, and doExit flushes the pending list before the application is shut down.
Partial Public Class XL
    Inherits System.Windows.Forms.Form

    Private Sub Stream2Disk(ByRef s As System.IO.StreamWriter, ByVal cmd As String)
        Dim a As Integer
        Dim z As String
        Dim nla As Long = 0
        Dim bias As Integer = 200

        ' The bar's maximum is the lift count times 1.15, e.g. 1000 lifts gives 1150, which leaves
        ' room for reply lines beyond the count; a non-numeric count throws here and is reported
        ' by b_upload_Click's Try.
        pbar.Value = 0
        pbar.Maximum = CInt(tb_Lifts.Text) * 1.15
        pbar.Visible = True
        Application.DoEvents()

        'make sure debug mode is disabled
        a = 0

        ' The same "<" with an empty value is also sent before each mode switch in XL_KeyPress;
        ' the two Wait(100) calls give the unit 200 ms before the log request.
        bt.SetP("<", "")
        Wait(100)
        Wait(100)

        bt.sport.WriteLine("u")  ' was cmd
        ' NewLine is changed only after "u" has been written, so "u" goes out with the port's
        ' earlier terminator; only later sport calls that use NewLine see vbCr.
        bt.sport.NewLine = vbCr
        ' would do a while loop here but I want a progress bar.. 

        While (a < 3)                   'until we read 3 loops of the asterisk we keep going - this will fail if the data contains *** 
            z = bt.ReadLn()
            ' Asterisk lines are counted but never written to the file, and each one is followed
            ' by a 100 ms wait.
            If (z = "*") Then
                a += 1
                Wait(100)
            Else
                a = 0
                nla += 1
                If (nla > bias) Then 'update the progress bar if we need to
                    If (nla < pbar.Maximum) Then
                        pbar.Value = nla
                    Else
                        ' Once the line count reaches the estimate, the bar stays at Maximum - 1,
                        ' e.g. 1149 of 1150.
                        pbar.Value = pbar.Maximum - 1
                    End If
                    bias += 200
                    Application.DoEvents()
                End If
                s.WriteLine(z)
            End If
        End While
        pbar.Visible = False
    End Sub
    Private Sub b_upload_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles b_upload.Click
        ' The timer stays off for the whole upload, so any add2ul call during it is dropped; every
        ' path below re-enables it, including Cancel on the dialog.
        updateTimer.Enabled = False

        sfd.Filter = "comma separated value files (*.csv)|*.csv|All files (*.*)|*.*"
        ' The default name is the equipment ID plus "_log", e.g. "C12" becomes "C12_log".
        sfd.FileName = tb_Equipment_ID.Text & "_log"     'set the default filename

        If sfd.ShowDialog = Windows.Forms.DialogResult.OK Then 'create a new file at the user specified location
            Dim s As IO.StreamWriter
            Me.TopLevelControl.Cursor = Cursors.WaitCursor
            Try
                ' If the file cannot be created, timer and cursor are restored before leaving, and
                ' the device is never asked for the log.
                s = New IO.StreamWriter(sfd.FileName)
            Catch ex As Exception
                MsgBox("There was a problem creating the file on your computer", MsgBoxStyle.Exclamation, "A problem")
                updateTimer.Enabled = True
                Me.TopLevelControl.Cursor = Cursors.Default
                Exit Sub
            End Try

            Try
                ' Any exception from Stream2Disk ends up in the message below; Finally still hides
                ' the bar, closes the file with whatever lines were written and restores the
                ' cursor.
                Stream2Disk(s, "u")  ' was "P4,*"
            Catch ex As Exception
                MsgBox("There was a problem reading the log from the unit", MsgBoxStyle.Exclamation, "A problem")
            Finally
                pbar.Visible = False
                s.Close()
                Me.TopLevelControl.Cursor = Cursors.Default
            End Try
        End If
        updateTimer.Enabled = True
    End Sub

    ''' <summary>
    ''' Values arrive as strings; numeric callers such as the gain and slider handlers are converted
    ''' on the call. Items added while the timer is off are lost, not deferred.
    ''' </summary>
    Sub add2ul(ByVal cmd As String, ByVal valu As String)
        If updateTimer.Enabled = False Then     ' A bit messy - not threadsafe at all!!, but allows manual changes when the updater is running.  
            Exit Sub                            ' Don't add anything if the updater is running (it shouldn't be) 
        End If
        ' updateTO is set to 3 on every accepted change; b_test_wan_Click and doExit lower it to 1
        ' or 0 when they want pending items sent sooner.
        updateTO = 3                            ' increase timeout if adding items to update list
        'allows any "add2ul" in the Form_load procedure to be ignored
        If updatelist.Get(cmd) IsNot Nothing Then 'remove any items already in list
            updatelist.Remove(cmd)
        End If
        updatelist.Add(cmd, valu)  'add new setting
    End Sub
    Private Sub tb_APN_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tb_APN.TextChanged
        add2ul("A", tb_APN.Text)
        ' WanChanged is read by b_test_wan_Click to decide whether the unit must be restarted.
        WanChanged = True
    End Sub

    Private Sub tb_userID_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tb_userID.TextChanged
        add2ul("Q", tb_userID.Text)
        WanChanged = True
    End Sub

    Private Sub tb_password_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tb_password.TextChanged
        add2ul("W", tb_password.Text)
        WanChanged = True
    End Sub

    Private Sub tb_h2_ol_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If IsNumeric(tb_h2_ol.Text) Then
            add2ul("O2", CInt(tb_h2_ol.Text * 10))
        End If
        'load as an int in tons
    End Sub

    Private Sub tb_h1_ol_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If IsNumeric(tb_h1_ol.Text) Then
            add2ul("O1", CInt(tb_h1_ol.Text * 10))
        End If

    End Sub

    Private Sub tb_Equipment_ID_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tb_Equipment_ID.TextChanged

        add2ul("I", tb_Equipment_ID.Text)
    End Sub

    ''' <summary>
    ''' H1 value and mainChan agree across these handlers: 420 gives 2, strain 1, 010 3, Qlink 4,
    ''' FLink 5; the remote button sends 6 but leaves mainChan unchanged. Nothing is queued when a
    ''' button is unchecked.
    ''' </summary>
    Private Sub rb_h1_420_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rb_h1_420.CheckedChanged
        If rb_h1_420.Checked Then
            add2ul("H1", "2")
            doH1ShowHide()
            mainChan = 2
        End If
    End Sub

    Private Sub rb_h1_strain_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rb_h1_strain.CheckedChanged
        If rb_h1_strain.Checked Then
            doH1ShowHide()
            add2ul("H1", "1")
            mainChan = 1
        End If
        ' skipping 0-5 (H1,2)
        '6 is remote logger
    End Sub

    Private Sub rb_h1_010_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rb_h1_010.CheckedChanged
        If rb_h1_010.Checked Then
            add2ul("H1", "3")
            doH1ShowHide()
            mainChan = 3
        End If
    End Sub

    ''' <summary>
    ''' Same numbering for H2 and auxChan as for H1 and mainChan.
    ''' </summary>
    Private Sub rb_h2_420_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rb_h2_420.CheckedChanged
        If rb_h2_420.Checked Then
            add2ul("H2", "2")
            doH2ShowHide()
            auxChan = 2
        End If
    End Sub

    Private Sub rb_h2_010_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rb_h2_010.CheckedChanged
        If rb_h2_010.Checked Then
            add2ul("H2", "3")
            doH2ShowHide()
            auxChan = 3
        End If
    End Sub

    Private Sub rb_h2_strain_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rb_h2_strain.CheckedChanged
        If rb_h2_strain.Checked Then
            add2ul("H2", "1")
            doH2ShowHide()
            auxChan = 1
        End If
    End Sub

    Private Sub tb_h1_gain_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tb_h1_gain.ValueChanged
        ' The numeric slider value is converted to a string for add2ul.
        add2ul("G1", tb_h1_gain.Value)
    End Sub

    Private Sub tb_h2_gain_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tb_h2_gain.ValueChanged

        add2ul("G2", tb_h2_gain.Value)
    End Sub

    'watch out for the control codes sent when toggling wifi/cell modes!
    Private Sub XL_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        Dim i As Integer

        ' Chr(4) is Ctrl+D and opens the terminal form; Chr(23) below is Ctrl+W and Chr(3) is
        ' Ctrl+C.
        If e.KeyChar = Chr(4) Then
            term.Show()
        End If

        'CTL-W = wifi mode
        If e.KeyChar = Chr(23) Then
            XL_Mode_Switch.Show()
            XL_Mode_Switch.lstatus.Focus()
            ' The timer is disabled here and not re-enabled in this handler; the call to
            ' MyTabControl_SelectedIndexChanged at the end is the only follow-up step.
            updateTimer.Enabled = False
            XL_Mode_Switch.lstatus.Text = "Switching to WiFi mode"

            bt.SetP("<", "")    ' was CTRL("w")

            ' do we need to enter experiment mode first? 
            ' our char will be responded to after 1 sec (flush input to clear the C)
            Wait(100)
            'next chars are set/get commmands 
            ' short command mode....
            bt.SetP(")", "2")

            ' The WiFi switch waits 10 × 1500 ms = 15 s with a dot per step, against 5 × 100 ms =
            ' 0.5 s for cellular below.
            For i = 1 To 10
                XL_Mode_Switch.lstatus.Text &= "."
                Wait(1500)
            Next

            XL_Mode_Switch.Hide()
            ' The tab handler is called directly with Nothing arguments to rerun its work for the
            ' current tab after the switch.
            MyTabControl_SelectedIndexChanged(Nothing, Nothing)
        End If

        If e.KeyChar = Chr(3) Then
            XL_Mode_Switch.Show()
            XL_Mode_Switch.lstatus.Focus()
            updateTimer.Enabled = False
            XL_Mode_Switch.lstatus.Text = "Switching to cellular mode"

            bt.SetP("<", "")

            ' do we need to enter experiment mode first? 
            ' our char will be responded to after 1 sec (flush input to clear the C)
            Wait(100)
            'next chars are set/get commmands 
            ' short command mode....
            bt.SetP(")", "1")

            For i = 1 To 5
                XL_Mode_Switch.lstatus.Text &= "."
                Wait(100)
            Next

            XL_Mode_Switch.Hide()
            MyTabControl_SelectedIndexChanged(Nothing, Nothing)
        End If

    End Sub
#Region "form open close"
    Private Sub XL_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.Text = "MelratecXL"
        AppActiveForm = "XL"
        ' Only the first of the six connection images is shown when the form loads.
        pbConnect1.Visible = True
        pbConnect2.Visible = False
        pbConnect3.Visible = False
        pbConnect4.Visible = False
        pbConnect5.Visible = False
        pbConnect6.Visible = False
        tt.SetToolTip(pbCheckit, "Checkit Diagnostics")
        tt.Active = True
        tt.InitialDelay = 200

        tt2.SetToolTip(pbManual, "Installation manual")
        tt2.Active = True
        tt2.InitialDelay = 200

    End Sub
    ''' <summary>
    ''' Disposal runs doExit, so closing the form still flushes pending settings and sends the exit
    ''' command.
    ''' </summary>
    Private Sub XL_Close(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Disposed
        doExit()
    End Sub
#End Region

    Private Sub b_test_wan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' If updates are pending, updateTO is dropped to 1 and the handler waits 10 s for the
        ' timer to send them; a WAN change then forces an immediate DoUpdates with the timer
        ' paused, sends "*" and waits 30 s.
        Me.TopLevelControl.Cursor = Cursors.WaitCursor
        If updateTO > 0 Then
            updateTO = 1
            Wait(10000)
        End If
        If WanChanged = True Then
            MsgBox("WAN settings have changed, melratec will be restarted before test, this may take a minute or so", MsgBoxStyle.Information)
            If updateTO > 0 Then
                updateTO = 0
                updateTimer.Enabled = False
                DoUpdates()
                updateTimer.Enabled = True
            End If
            bt.SetP("*", "")
            Wait(30000)
            WanChanged = False
        End If
    End Sub
    Public Sub doExit()

        Me.TopLevelControl.Cursor = Cursors.WaitCursor
        ' What is pending is sent at once, and the 2 second wait gives the timer time to finish
        ' before it is disabled. KillTheApp runs only after that.
        updateTO = 1                            ' trigger updatetimer shutdown
        DoUpdates()                         ' send any pending actions
        Wait(2000)                          ' wait for any pending actions to complete
        updateTimer.Enabled = False         ' prevent any more updates from being processed

        'set exit mode mode for card 
        Try
            ' The text is converted for the numeric comparison: "20.1" sends "~", "19.5" does not,
            ' and empty or non-numeric text throws and is silently skipped so KillTheApp still
            ' runs.
            If tb_fw.Text > 19.99 Then
                bt.SetP("~", "")            ' was  CTRL("d")
            End If
        Catch
        End Try

        KillTheApp()
        Me.TopLevelControl.Cursor = Cursors.Default
    End Sub

    Private Sub TrackBar1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tb_lo_pct.ValueChanged

        ' Zero means lockout disabled; e.g. 10 reads "crane will lock on a 10% additional
        ' overload". O4 is queued in both cases.
        If tb_lo_pct.Value = 0 Then
            tb_lo_explain.Text = "Overload lockout disabled"
        Else
            tb_lo_explain.Text = "crane will lock on a " & tb_lo_pct.Value & "% additional overload"
        End If
        add2ul("O4", tb_lo_pct.Value)
    End Sub

    Private Sub tb_h1_ol_TextChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tb_h1_ol.TextChanged

        If IsNumeric(tb_h1_ol.Text) Then
            ' The text is queued in tenths of a ton: "2.5" gives 25, and "2.45" gives 24.5, which
            ' CInt rounds to the even 24; non-numeric text queues nothing.
            add2ul("O1", CInt(tb_h1_ol.Text * 10))
        End If

    End Sub

    Private Sub tb_h2_ol_TextChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tb_h2_ol.TextChanged
        If IsNumeric(tb_h2_ol.Text) Then
            add2ul("O2", CInt(tb_h2_ol.Text * 10))
        End If
    End Sub

    Private Sub tb_cb_ol_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tb_cb_ol.TextChanged
        If IsNumeric(tb_cb_ol.Text) Then
            ' Same tenths scaling as the H1 and H2 boxes, under key O3.
            add2ul("O3", CInt(tb_cb_ol.Text * 10))
        End If
    End Sub

    Private Sub cbLocked_CheckStateChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbLocked.CheckStateChanged
        ' X is 1 with a red background when checked, 0 with light grey (224,224,224) when not.
        If cbLocked.Checked = True Then
            add2ul("X", "1")
            cbLocked.BackColor = Color.Red
        Else
            add2ul("X", "0")
            cbLocked.BackColor = Color.FromArgb(224, 224, 224)
        End If
    End Sub

    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        'we are exiting
        doExit()
    End Sub

    Private Sub tb_ol_sens_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tb_ol_sens.ValueChanged
        add2ul("O5", tb_ol_sens.Value)
        ' Firmware above 20 uses the 3/10/25 scale, anything else, including exactly 20, the
        ' 100/700/1200 scale; e.g. 15 reads "Noisy crane or rough tracks" on the first and "Very
        ' sensitive to any shock load" on the second.
        If fwVersion > 20 Then
            Select Case tb_ol_sens.Value
                Case Is < 3
                    tb_lo_explain.Text = "Very sensitive to any shock load"
                Case 3 To 10
                    tb_lo_explain.Text = "Normal sensitivity"
                Case 11 To 25
                    tb_lo_explain.Text = "Noisy crane or rough tracks"
                Case Is > 25
                    tb_lo_explain.Text = "Very low sensitivity, CAUTION!"
            End Select
        Else
            Select Case tb_ol_sens.Value
                Case Is < 100
                    tb_lo_explain.Text = "Very sensitive to any shock load"
                Case 100 To 700
                    tb_lo_explain.Text = "Normal sensitivity"
                Case 701 To 1200
                    tb_lo_explain.Text = "Noisy crane or rough tracks"
                Case Is > 1200
                    tb_lo_explain.Text = "Very low sensitivity, CAUTION!"
            End Select
        End If
    End Sub
    Private Sub cbToggleAux_CheckStateChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbToggleAux.CheckStateChanged
        If cbToggleAux.Checked = True Then
            add2ul("T", "1")
        Else
            add2ul("T", "0")
        End If

    End Sub

    Private Sub tb_SN_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tb_SN.TextChanged
        ' changing serial number for future build cards only...

        add2ul("B", tb_SN.Text)
    End Sub

    Private Sub rbNO_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbNO.CheckedChanged

        ' This local fwVersion hides the class field and is parsed from tb_fw; if the text will
        ' not convert, the handler exits without queuing anything.
        Dim fwVersion As Single
        Try
            fwVersion = tb_fw.Text
        Catch
            Exit Sub
        End Try
        ' Firmware below 20 takes a single J key; 20 and above take J1 and J2 with the same value.
        ' Flipping the pair fires both this and rbNC's handler, and both queue the same values,
        ' e.g. choosing NO on 20+ gives J1=J2=0 from each.
        If fwVersion < 20 Then
            If rbNO.Checked Then
                add2ul("J", "1")
            Else
                add2ul("J", "0")
            End If
        Else
            If rbNO.Checked Then
                add2ul("J1", "0") 'NO
                add2ul("J2", "0") 'NO
            Else
                add2ul("J1", "1") 'NO
                add2ul("J2", "1") 'NO
            End If
        End If
        ' The label is set whether this button became checked or unchecked.
        tb_lo_explain.Text = "Fault contacts normally open"
    End Sub

    Private Sub rbNC_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbNC.CheckedChanged
        Dim fwVersion As Single
        Try
            fwVersion = tb_fw.Text
        Catch
            Exit Sub
        End Try

        If fwVersion < 20 Then
            If rbNC.Checked Then
                add2ul("J", "0")
            Else
                add2ul("J", "1")
            End If
        Else
            If rbNC.Checked Then
                add2ul("J1", "1") 'NC
                add2ul("J2", "1") 'NC
            Else
                add2ul("J1", "0") 'NC
                add2ul("J2", "0") 'NC
            End If

        End If
        tb_lo_explain.Text = "Fault contacts normally closed"
    End Sub

    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click

        If MsgBox("You may be about to do something stupid!" _
                  & vbCrLf & "Are you sure you want to erase all lift data on this unit?", MsgBoxStyle.OkCancel + MsgBoxStyle.Critical, "Think about it!") = MsgBoxResult.Ok Then
            bt.SetP("E", "")        'was "erase"
            updateTimer.Enabled = False
            Me.TopLevelControl.Cursor = Cursors.WaitCursor
            Dim i As Integer

            ' The erase is followed by a fixed 16 s of progress, steps 0 to 15 one second apart,
            ' not by any reply from the unit.
            pberase.Value = 0
            pberase.Visible = (True)
            lFormatting.Visible = True
            For i = 0 To 15
                Wait(1000)
                pberase.Value = i
            Next

            pberase.Visible = (False)
            lFormatting.Visible = False
            Me.TopLevelControl.Cursor = Cursors.Default
            updateTimer.Enabled = True
            MsgBox("Format complete", MsgBoxStyle.Information, Nothing)

            ' The lift count is reset to 0; Stream2Disk sizes its progress bar from this box.
            tb_Lifts.Text = "0"
        End If
    End Sub

    Private Sub Reset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Reset.Click
    End Sub

    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        'Button9.click is shutdown button
        'We are exiting
        doExit()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        ' The default instance is closed and disposed after the modal dialog returns, so the next
        ' use starts from a new instance.
        XLDIAG.ShowDialog()
        XLDIAG.Close()
        XLDIAG.Dispose()

    End Sub
    'c1 and c2 are cal values.  Scaling value = mV required for full scale, 1 ton in this case.

    Private Function SetControlPro(ByVal chan As Integer) As Boolean
        Dim l As String
        Dim aa As Double
        Dim cal As Integer


        If MsgBox("This will configure this input chanel for connection to a Konecranes Control Pro 0-10V signal.", MsgBoxStyle.OkCancel + MsgBoxStyle.Question, "Are you sure?") = MsgBoxResult.Cancel Then
            Return False
        Else
            updateTimer.Enabled = False
            ' InputBox returns "" for both Cancel and an empty entry; either way the timer is
            ' restored and False is returned.
            l = InputBox("Rated capacity of this hoist in tons, eg (6.5)", "Hoist capacity", "10.0")

            If l = "" Then
                updateTimer.Enabled = True
                Return False
            End If

            ' A trailing T in either case is dropped, e.g. "6.5t" becomes "6.5".
            If (l.Substring(l.Length - 1)).ToUpper = "T" Then l = l.Substring(0, l.Length - 1)
            Try
                ' The string-times-number conversion gives tenths of a ton, e.g. "6.5" gives 65;
                ' text that will not convert throws and is reported below.
                aa = l * 10
            Catch ex As Exception
                MsgBox("Sorry, couldn't make sense of " & l & ", try again and enter the load in tons", MsgBoxStyle.Exclamation, Nothing)
                updateTimer.Enabled = True
                Return False
            End Try
            ' Zero and negative capacities are rejected, e.g. "0" gives 0 and "-2" gives -20.
            If aa < 0.1 Then
                MsgBox("Sorry, couldn't make sense of " & l & ", try again and enter the load in tons", MsgBoxStyle.Exclamation, Nothing)
                updateTimer.Enabled = True
                Return False
            End If

            ' populate our variables:
            cal = 13668 / aa

            ' The timer must be on before the add2ul calls below, since add2ul drops items while
            ' it is off.
            updateTimer.Enabled = True
            'add to update list (so we can update with melratecXL now)
            add2ul("Z" & chan.ToString, "4500")   ' was "setp("Z" & chan & ",4500")     
            add2ul("C" & chan.ToString, cal.ToString) ' was "setp("C" & chan & "," & z1.ToString) 

            add2ul("G" & chan.ToString, "1") ' was "setp("G" & chan & ",1") 
            add2ul("H" & chan.ToString, "3") ' was "setp("H" & chan & ",3") 
            ' Channel 1 updates the main-channel fields; any other value updates the auxiliary
            ' ones.
            If chan = 1 Then
                mainChan = 3
                z1 = 4500
                c1 = cal
            Else
                auxChan = 3
                z2 = 4500
                c2 = cal
            End If

            Return True
        End If

    End Function

    Private Sub bControlPro_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bControlPro.Click
        ' Checking rb_h1_010 fires its handler, which queues H1="3" again (replacing the earlier
        ' entry) and sets mainChan; config2File runs whether or not the setup went ahead.
        If SetControlPro(1) Then
            tb_h1_gain.Value = 1 'mainChan=3, 420,strain,010,FLink,Qlink,remote = 012345
            rb_h1_420.Checked = False
            rb_h1_strain.Checked = False
            rb_h1_010.Checked = True

        End If
        config2File()
    End Sub

    Private Sub b_h2_ControlPro_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles b_h2_ControlPro.Click
        If SetControlPro(2) Then
            tb_h2_gain.Value = 1

            rb_h2_420.Checked = False
            rb_h2_strain.Checked = False
            rb_h2_010.Checked = True
        End If
        config2File()
    End Sub

    Private Sub bTestCard_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bTestCard.Click
        Dim z As String
        Me.Cursor = Cursors.WaitCursor
        updateTimer.Enabled = False
        ' Input is flushed first so stale bytes are not taken as the reply; only an exact "1"
        ' passes.
        bt.Flush()
        z = bt.GetP("D256", 15000)
        ' should get a one byte back
        ' byte0 set - sd card ready
        If z = "1" Then
            Me.Cursor = Cursors.Default
            MsgBox("Test passed", MsgBoxStyle.Information, "SD Card Test")
        Else
            Me.Cursor = Cursors.Default
            MsgBox("Test failed", MsgBoxStyle.Exclamation, "SD Card Test")
        End If

        updateTimer.Enabled = True
    End Sub

    Private Sub rb_h1_Qlink_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rb_h1_Qlink.CheckedChanged
        If rb_h1_Qlink.Checked Then
            add2ul("H1", "4")
            doH1ShowHide()
            mainChan = 4
        End If
    End Sub

    Private Sub rb_h1_FLink_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rb_h1_FLink.CheckedChanged
        If rb_h1_FLink.Checked Then
            add2ul("H1", "5")
            doH1ShowHide()
            mainChan = 5
        End If
    End Sub

    Private Sub rb_h2_QLink_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rb_h2_QLink.CheckedChanged
        If rb_h2_QLink.Checked Then
            add2ul("H2", "4")
            doH2ShowHide()
            auxChan = 4
        End If
    End Sub

    Private Sub rb_h2_FLink_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rb_h2_FLink.CheckedChanged
        If rb_h2_FLink.Checked Then
            add2ul("H2", "5")
            doH2ShowHide()
            auxChan = 5
        End If

    End Sub

    Private Sub bRecordService_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bRecordService.Click
        Dim l As String
        l = tbServiceRef.Text

        ' Commas become spaces before sending, e.g. "Job 12, pump" goes out as "Job 12  pump".
        l = l.Replace(",", " ")
        bt.SetP("S", l)     'was setp("S," & l)
        MsgBox("Done")
    End Sub

    Private Sub cmbDebounce_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbDebounce.SelectedIndexChanged
        ' Index 0 is queued as 1; with no selection (-1) the value queued is 0.
        add2ul("K", cmbDebounce.SelectedIndex + 1)
    End Sub

    Private Sub doH1ShowHide()
        ' The logger controls follow the remote button; gain, its label and both bars show only
        ' when none of remote, FLink or Qlink is checked, e.g. strain shows them and FLink hides
        ' them.
        b_H1_PickLogger.Visible = rb_h1_Remote.Checked
        tb_H1_BTStatus.Visible = rb_h1_Remote.Checked
        tb_H1_WhichLogger.Visible = rb_h1_Remote.Checked
        tb_h1_gain.Visible = Not rb_h1_Remote.Checked And Not rb_h1_FLink.Checked And Not rb_h1_Qlink.Checked
        lH1Gain.Visible = tb_h1_gain.Visible
        pb_h1_raw.Visible = tb_h1_gain.Visible
        pb_h1_red.Visible = tb_h1_gain.Visible
    End Sub

    Private Sub doH2ShowHide()
        b_h2_picklogger.Visible = rb_h2_remote.Checked
        tb_h2_btStatus.Visible = rb_h2_remote.Checked
        tb_h2_WhichLogger.Visible = rb_h2_remote.Checked

        tb_h2_gain.Visible = Not rb_h2_remote.Checked And Not rb_h2_FLink.Checked And Not rb_h2_QLink.Checked
        lH2Gain.Visible = tb_h2_gain.Visible
        pb_h2_raw.Visible = tb_h2_gain.Visible
        pb_h2_red.Visible = tb_h2_gain.Visible
    End Sub
    'sourceH1=6 - remote logger

    Private Sub rbRemote_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rb_h1_Remote.CheckedChanged

        If rb_h1_Remote.Checked Then
            ' Source 6 is queued, but mainChan is left at its previous value.
            add2ul("H1", "6")
            doH1ShowHide()
        End If
    End Sub

    Private Sub RadioButton1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rb_h2_remote.CheckedChanged

        If rb_h2_remote.Checked Then
            add2ul("H2", "6")
            doH2ShowHide()
        End If
    End Sub

    Private Sub b_H1_PickLogger_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles b_H1_PickLogger.Click
        ' Holding Shift queries "m1" and shows the reply instead of opening the picker.
        If My.Computer.Keyboard.ShiftKeyDown Then
            MsgBox("Bound to " & bt.GetP("m1", 1500))
        Else
            If PickLogger.ShowDialog("") = DialogResult.OK Then
                PickLogger.Hide()
            End If
        End If
    End Sub

    Private Sub b_h2_picklogger_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles b_h2_picklogger.Click
        If My.Computer.Keyboard.ShiftKeyDown Then
            MsgBox("Bound to " & bt.GetP("m2", 1500))
        Else
            If PickLogger.ShowDialog("") = DialogResult.OK Then
                PickLogger.Hide()
            End If
        End If
    End Sub

    Private Sub bmodbus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bmodbus.Click
        Me.TopLevelControl.Cursor = Cursors.WaitCursor
        ' Show is modeless, so the cursor is restored as soon as the form opens.
        Modbus.Show()
        Me.TopLevelControl.Cursor = Cursors.Default
    End Sub

    Private Sub pbCheckit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbCheckit.Click
        ConfigWizard.Show()
        ' The wizard is shown and given 250 ms before its checks are started.
        Wait(250)
        ConfigWizard.doChecks("MelratecXL")
    End Sub

    Private Sub cbHVDC_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbHVDC.CheckedChanged
        If cbHVDC.Checked Then
            ' The key sent for this setting is a single backslash.
            add2ul("\", "1")
        Else
            add2ul("\", "0")
        End If
    End Sub

    Private Sub Label11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lAPN.Click
    End Sub


    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbManual.Click
        ' The manual is opened from the doc folder under the startup path with the system's
        ' handler for PDF files.
        Process.Start(Application.StartupPath + "\doc\MelratecXL.pdf")
    End Sub

    Private Sub Label11_Click_1(ByVal sender As Object, ByVal e As EventArgs)
    End Sub
End Class
