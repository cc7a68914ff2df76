' Provides the settings window for an AccessPack unit reached over the bt link. Populate reads
' each setting with a lower-case or symbol read command, caches the replies and fills the
' controls, holding firstLoad so that filling them sends nothing back. User edits go through
' add2ul into updatelist, keyed by the matching write command. UpdateTimer_Tick sends that batch
' once UpdateTO has counted down three ticks with no further edit, after saving a text snapshot
' with config2file, and between batches the same timer polls EStop, lock and certificate state.
' Presets are text files of write commands: they are compared against the cached reads to pick the
' matching one, or sent to the unit followed by a reboot and a fresh Populate.
Imports System.IO

Public Class Accesspack

    ''' <summary>
    ''' Read commands, paired by index with writPearameterList: entry i here reads the setting that
    ''' entry i there writes, e.g. b reads and B writes the button timeout, and # and $ the
    ''' run-hours-in-name flag. Both arrays hold 22 entries and must stay in step, since
    ''' bSaveSettings_Click walks them together and Compare_Preset_File maps back through
    ''' GetCmdIndex.
    ''' </summary>
    Dim readParameterList() As String = {"b", "c", "e", "f", "g", "j", "k", "m", "n", "o", "p", "r", "t", "w", "x", "#", "[", "(", "-", "'", "\", ":"}
    Dim writPearameterList() As String = {"B", "C", "E", "F", "G", "J", "K", "M", "N", "O", "P", "R", "T", "W", "X", "$", "]", ")", "=", """", "|", ";"}
    ''' <summary>
    ''' Last reply to each read command, keyed by that command. lGetP fills it and every Populate
    ''' clears it first, so it reflects the most recent load only. Compare_Preset_File matches
    ''' presets against it without going back to the unit.
    ''' </summary>
    Dim checkParameterList As New Specialized.NameValueCollection
    Dim tabMan As New clsTabManager 'class to manage TC SelectIndex and visibility.
    Dim commErr As Integer = 0
    Dim Button_Timeout As Integer
    Dim Motion_Settle_Time As Integer
    Dim Motion_Threshold As Integer
    Dim Motion_Timeout As Integer
    Dim Put_Down_Timeout As Integer
    Dim RFID_Scan_Timeout As Integer
    Dim AccessPack_Mode As Integer
    Dim EStop_Invert As Integer
    Dim EStop_Edge As Integer
    Dim Pendant_Mode As Integer
    Dim log_Unauthorised As Integer
    Dim Door_Mode As Integer

    ''' <summary>
    ''' Bound logger address as read with l, put into colon form by colonate when it has none, then
    ''' compared by substring against the entries of bt.radios.
    ''' </summary>
    Dim LoggerAddr As String
    ''' <summary>
    ''' Mifare first and last block as loaded; they are only written into the config snapshot.
    ''' </summary>
    Dim mf_first As Integer
    Dim mf_last As Integer
    Dim updateCountDown As Integer = 100

    ''' <summary>
    ''' Edits waiting to be sent, as write command to value, with at most one value per command;
    ''' UpdateTimer_Tick sends them in insertion order.
    ''' </summary>
    Dim updatelist As New Specialized.NameValueCollection
    Dim UpdateTO As Integer 'update time out. Need to send a * to reboot when we get no error
    Dim StartMode As Integer
    Dim add2BT As Integer
    Dim invertESO As Integer
    Dim fwVer As Double

    ''' <summary>
    ''' Counts timer ticks; once it passes ten, the certificate date is re-read and the count starts
    ''' again.
    ''' </summary>
    Dim certDueTimer As Integer = 0
    Dim firstLoad As Boolean = True 'use to stop unwanted firing of events. Particularly when filling combo boxes.

    Dim tt As New ToolTip
    Dim tt2 As New ToolTip

    ''' <summary>
    ''' Position of a write command in writPearameterList, used to find its read command at the same
    ''' index. A string not in the list leaves ret at 0, so it maps to the first read command, b.
    ''' </summary>
    Private Function GetCmdIndex(ByVal s As String) As Integer
        Dim ret As Integer
        For i As Integer = 0 To writPearameterList.Length - 1
            If s = writPearameterList(i) Then
                ret = i
                Exit For
            End If
        Next
        Return ret
    End Function

    ''' <summary>
    ''' Reads one setting with a 1500 timeout and records the reply in checkParameterList. The old
    ''' entry is removed first because NameValueCollection.Add on an existing key appends to it as a
    ''' comma-joined list, which would never match a preset value.
    ''' </summary>
    Private Function lGetP(ByVal p As Object) As String
        Dim s As String
        If checkParameterList.Get(p) <> Nothing Then checkParameterList.Remove(p)
        s = bt.GetP(p, 1500)
        checkParameterList.Add(p, s)
        Return s
    End Function

    ''' <summary>
    ''' True when every setting line in the preset agrees with the cached reading. Lines before
    ''' #start# are the description. After it, only lines longer than two characters, not starting
    ''' with # and splitting into exactly two fields are checked. For a line B,30 the key B maps to
    ''' b, and the cached b reply must equal 30 once both are trimmed. A key not read since the last
    ''' Populate, or a differing value, ends the scan with False, and the reader is closed on every
    ''' return.
    ''' </summary>
    Private Function Compare_Preset_File(ByVal prePath As String) As Boolean
        Dim rdr As New StreamReader(prePath)
        Dim s As String
        Dim spl() As String
        Dim cmd As String
        Dim curVal As String

        ' Skip the description lines; if #start# never appears, the whole file is consumed here
        ' and no lines are compared.
        Do
            s = rdr.ReadLine
        Loop Until (s = "#start#" Or rdr.EndOfStream)

        While Not (rdr.EndOfStream)
            s = rdr.ReadLine
            If s.Length > 2 Then
                If s.Substring(0, 1) <> "#" Then
                    spl = s.Split(",")
                    ' A value that itself holds a comma splits into more than two fields, so that
                    ' line is not compared.
                    If spl.Count = 2 Then
                        cmd = readParameterList(GetCmdIndex(spl(0)))
                        curVal = checkParameterList.Get(cmd)
                        If curVal = Nothing Then
                            rdr.Close()
                            Return False
                        End If
                        If curVal.Trim <> spl(1).Trim Then
                            rdr.Close()
                            Return False
                        End If
                    End If
                End If
            End If
        End While
        rdr.Close()
        Return True
    End Function

    ''' <summary>
    ''' Returns the name of the first preset file whose settings all match the unit, trying the
    ''' application's presets folder before the user's FSUPresets folder. Every file in each folder
    ''' is tried, not only .ap ones. Returns an empty string when nothing matches or neither folder
    ''' exists.
    ''' </summary>
    Private Function Scan_All_Presets() As String
        Dim d1 As String = Application.StartupPath & "\presets"
        Dim d2 As String = My.Computer.FileSystem.SpecialDirectories.MyDocuments.ToString & "\FSUPresets"

        If Directory.Exists(d1) Then
            For Each pFile As String In Directory.GetFiles(d1)
                If Compare_Preset_File(pFile) Then Return getFileBaseName(pFile)
            Next
        End If

        If Directory.Exists(d2) Then
            For Each pFile As String In Directory.GetFiles(d2)
                If Compare_Preset_File(pFile) Then Return getFileBaseName(pFile)
            Next
        End If

        Return ""
    End Function

    ''' <summary>
    ''' Queues a write for UpdateTimer_Tick and restarts the three-tick countdown, so a burst of
    ''' edits such as typing an ID goes out as one batch three ticks after the last keystroke. While
    ''' firstLoad is set nothing is queued, which stops Populate's own control updates echoing back
    ''' to the unit. An existing entry for the command is replaced, keeping only the newest value.
    ''' </summary>
    Private Sub add2ul(ByVal cmd As String, ByVal valu As String)
        If firstLoad = False Then
            UpdateTO = 3
            If updatelist.Get(cmd) IsNot Nothing Then updatelist.Remove(cmd)
            updatelist.Add(cmd, valu)
        End If
    End Sub

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
    End Sub

    ''' <summary>
    ''' Blanks the text boxes and zeroes the five sliders. Zeroing a slider raises its ValueChanged
    ''' handler, which rewrites the explanation text but queues nothing, since writes are queued
    ''' from the Scroll handlers.
    ''' </summary>
    Private Sub Reset_Fields()
        tbClass.Text = ""
        tb_Equipment_ID.Text = ""
        tb_Explain_2.Text = ""
        tb_explain1.Text = ""
        tb_Site.Text = ""
        tb_logons.Text = ""
        tbRunHours.Text = ""
        s_Button_Timeout.Value = 0
        s_Motion_Threshold.Value = 0
        s_Motion_Timeout.Value = 0
        s_Put_Down_Timeout.Value = 0
        s_RFID_Scan_Timeout.Value = 0
    End Sub

    ''' <summary>
    ''' Fills tb_logons with the swipe log: z gives the count, then u0, u1 and so on give one entry
    ''' each. With loadAll False at most 10 entries are read; e.g. z = 37 reads u0 to u9, adds "27
    ''' more events..." and enables bLoadAll. With loadAll True all 37 are read, and since that is
    ''' more than 20 the buttons are swapped for a progress bar until done.
    ''' </summary>
    Sub PopulateUsage(ByVal loadAll As Boolean)
        Dim dtotal As Integer
        Dim nolines As Integer
        Dim wasTimer As Boolean = False 'remember state of update timer so we can restore it at the end
        ' Pause the update timer so its polls do not interleave with these reads; it is restored
        ' at the end only if it was running here.
        If UpdateTimer.Enabled = True Then
            UpdateTimer.Enabled = False
            Wait(250)
            wasTimer = True
        End If

        tb_logons.Text = ""
        dtotal = SafeVal(bt.GetP("z", 1500), 0, 255) 'serial num of latest swipe

        Wait(100)

        If dtotal > 10 And loadAll = False Then 'if we are not loading all, only get the past 10
            nolines = 10
        Else
            nolines = dtotal
        End If

        If nolines > 20 Then
            bRefresh.Visible = False
            bSave.Visible = False
            bLoadAll.Visible = False
            pb1.Value = 0
            pb1.Visible = True
        End If

        For i As Integer = 0 To nolines - 1
            tb_logons.Text = tb_logons.Text & bt.GetP("u" & CStr(i), 1500) & vbCrLf
            Wait(100)
            If pb1.Visible = True Then pb1.Value = CInt(i * 100 / nolines)
        Next

        If dtotal > nolines Then
            tb_logons.Text = tb_logons.Text & CInt(dtotal - nolines) & " more events..."
            bLoadAll.Enabled = True
        Else
            bLoadAll.Enabled = False
        End If

        If pb1.Visible = True Then
            bRefresh.Visible = True
            bSave.Visible = True
            bLoadAll.Visible = True
            pb1.Visible = False
        End If
        If wasTimer Then UpdateTimer.Enabled = True 'restore timer.
    End Sub

    ''' <summary>
    ''' Sends the * command with no value, calling bt.Flush before and after and pausing two seconds
    ''' for the unit. UpdateTimer is left off; the preset loader runs Populate afterwards, which
    ''' turns it back on.
    ''' </summary>
    Public Sub APReboot()
        UpdateTimer.Enabled = False
        Wait(100)
        bt.Flush()
        bt.SetP("*", "")
        Wait(2000)
        bt.Flush()
    End Sub

    ''' <summary>
    ''' Writes a Label:value snapshot of the form to AccessPack-&lt;ID&gt;.txt under FSU_Configs in
    ''' the user's Personal folder, replacing any earlier file for that ID. Check boxes are written
    ''' as True or False through CStr. If the file cannot be opened, for example because the ID
    ''' holds characters not allowed in file names, it returns without writing.
    ''' </summary>
    Private Sub config2file()
        Dim st As String
        st = Environment.GetFolderPath(Environment.SpecialFolder.Personal)
        If Directory.Exists(st & "\FSU_Configs") = False Then
            Directory.CreateDirectory(st & "\FSU_Configs")
        End If

        Dim s As StreamWriter
        Try
            s = New StreamWriter(st & "\FSU_Configs\AccessPack-" & tb_Equipment_ID.Text & ".txt")
        Catch
            Exit Sub
        End Try
        s.WriteLine("ID:" & tb_Equipment_ID.Text)
        s.WriteLine("Class:" & tbClass.Text)
        s.WriteLine("FW:" & CStr(fwVer))
        s.WriteLine("Site:" & tb_Site.Text)
        s.WriteLine("Button Timeout:" & CStr(s_Button_Timeout.Value))
        s.WriteLine("Motion Threshold:" & CStr(s_Motion_Threshold.Value))
        s.WriteLine("Motion Timeout:" & CStr(s_Motion_Timeout.Value))
        s.WriteLine("PutDown Timeout:" & CStr(s_Put_Down_Timeout.Value))
        s.WriteLine("RFID Scan Timeout:" & CStr(s_RFID_Scan_Timeout.Value))
        s.WriteLine("Enterprise mode:" & CStr(rb_enterprise.Checked))
        s.WriteLine("EStop Input Inveted:" & CStr(cb_E_Stop.Checked))
        s.WriteLine("Edge Trig EStop:" & CStr(cbEStop_Edge.Checked))
        s.WriteLine("Pendant Mode:" & CStr(cbPendant.Checked))
        s.WriteLine("Start Pushes:" & CStr(tbStart_Pushes.Value))
        s.WriteLine("Door Mode:" & CStr(cbDoor.Checked))
        s.WriteLine("Bound:" & tbWhichLogger.Text)
        s.WriteLine("Hardware Version:" & tb_fw_ver.Text)
        s.WriteLine("Run Hours:" & tbRunHours.Text)
        s.WriteLine("Run Hours in BT Name:" & CStr(cb_add2BT.Checked))
        s.WriteLine("Invert ESTop Output:" & CStr(cb_invert_eso.Checked))
        s.WriteLine("Recert Due:" & CStr(dtpCertDue.Value))
        s.WriteLine("Cert Interval:" & CStr(s_CertInt.Value))
        s.WriteLine("Cert Lockout:" & CStr(cbCertLock.Checked))
        s.WriteLine("ID Required:" & CStr(cbIDRequired.Checked))
        s.WriteLine("Site Required:" & CStr(cbSiteRequired.Checked))
        s.WriteLine("Class Required:" & CStr(cbClassRequired.Checked))
        s.WriteLine("TaggedOut:" & CStr(cbTaggedOut.Checked))
        s.WriteLine("Mifare first block:" & CStr(mf_first))
        s.WriteLine("Mifare Last:" & CStr(mf_last))
        s.WriteLine("Power Mode:" & CStr(cbLowPower.Checked))
        s.Close()
    End Sub

    ''' <summary>
    ''' Days from 1 Jan 2000 to d, counting 1 Jan 2000 as 0; this is the form used for the } and _4
    ''' writes. (y0 + 3) \ 4 counts the leap years before year y0, taking every fourth year from
    ''' 2000 as leap. Example, 1 Mar 2004: y0 = 4 gives 1460 + 1 = 1461 and d0 = 0, then January's
    ''' 31 and the leap February's 29 add 60, for 1521.
    ''' </summary>
    Function myDateSerial(ByVal d As Date) As Integer
        Dim y0 As Integer
        Dim ds As Integer
        Dim md() As Integer = {31, 28, 31, 30, 31, 30, 31, 31, 30, 31, 30, 31} ' no. of days in each month
        y0 = d.Year - 2000 ' y0 = no. of year past 2000
        Dim m0 As Integer = d.Month
        Dim d0 As Integer = d.Day - 1
        ds = 365 * y0 + (y0 + 3) \ 4 ' days in years past 2000 plus leap days
        ds = ds + d0 ' plus days since start of year

        If y0 Mod 4 = 0 Then
            md(1) = 29
        Else
            md(1) = 28
        End If

        ' Add the full months before m0; for January the loop runs zero times.
        For i As Integer = 0 To m0 - 2
            ds = ds + md(i)
        Next i

        Return ds

    End Function

    ''' <summary>
    ''' Turns a unit serial into the date myDateSerial gives it: i days after 1 Jan 2000.
    ''' </summary>
    Function mySerialDate(ByVal i As Integer) As Date
        ' Example i = 1521: 1 Jan 2000 plus 1522 days is 2 Mar 2004, whose serial 1522 is above i,
        ' so one day is taken off, giving 1 Mar 2004.
        Dim d As New Date(2000, 1, 1)
        d = d.AddDays(i + 1)
        If myDateSerial(d) > i Then d = d.AddDays(-1)
        Return d
    End Function

    ''' <summary>
    ''' Loads every setting from the unit into the form as a fixed sequence of reads, each followed
    ''' by Wait(100), and leaves the timer running. firstLoad stays True throughout, so the change
    ''' handlers fired by filling controls queue nothing; afterwards updatelist is cleared, the
    ''' preset combo rebuilt and the snapshot file written. A read tied to a firmware threshold is
    ''' only made when the version is above it. Within this class it also runs after a preset is
    ''' applied and when pending edits are dropped on a config-locked unit.
    ''' </summary>
    Public Sub Populate()
        Dim I As Integer
        Dim cardCon As String = ""
        firstLoad = True
        checkParameterList.Clear()
        Dim et As String
        et = ""
        Cursor = Cursors.WaitCursor
        TabControl1.Enabled = False
        UpdateTimer.Enabled = False
        Me.Text = "AccessPack ..."
        Application.DoEvents()
        ' The same <unlock> command is sent before every batch of writes and before a preset is
        ' loaded.
        bt.SetP("<unlock>", "")
        bt.Flush()

        Try
            fwVer = Connect2.HWVer
        Catch
            fwVer = 0
        End Try

        ' A version of 0, whether returned or set after a thrown read, means the unit is not
        ' answering; doExit then sends the reboot and calls KillTheApp, and nothing below runs.
        If fwVer = 0 Then
            MsgBox("Hmm, having some problems talking to this AccessPack." & vbCrLf & "Try turning it off then back on before reconnecting.", MsgBoxStyle.Exclamation, "A problem")
            doExit()
            Exit Sub
        End If

        tbClass.Text = lGetP("q")
        Wait(100)

        tb_Equipment_ID.Text = lGetP("i") 'equipment ID
        Wait(100)

        tb_Site.Text = lGetP("s") 'site token
        Wait(100)

        tb_fw_ver.Text = lGetP("v") 'F/W version
        Wait(100)

        ' The : reply is the crank flag: anything other than 0 checks cbCrank.
        If lGetP(":") <> "0" Then
            cbCrank.Checked = True
        Else
            cbCrank.Checked = False
            Pendant_Mode = 0
        End If
        Wait(100)

        ' Each slider is set through setslider, with the reply passed through SafeVal and the
        ' bounds shown, e.g. 0 to 63 for the motion threshold. The slider's ValueChanged handler
        ' only updates text, so nothing is queued.
        setslider(s_Button_Timeout, SafeVal(lGetP("b"), 0, 255))
        Button_Timeout = s_Button_Timeout.Value
        Wait(100)

        setslider(s_Motion_Threshold, SafeVal(lGetP("m"), 0, 63))
        Motion_Threshold = s_Motion_Threshold.Value
        Wait(100)

        setslider(s_Motion_Timeout, SafeVal(lGetP("t"), 0, 255))
        Motion_Timeout = s_Motion_Timeout.Value
        Wait(100)

        setslider(s_Put_Down_Timeout, SafeVal(lGetP("p"), 0, 255))
        Put_Down_Timeout = s_Put_Down_Timeout.Value
        Wait(100)

        setslider(s_RFID_Scan_Timeout, SafeVal(lGetP("r"), 0, 255))
        RFID_Scan_Timeout = s_RFID_Scan_Timeout.Value
        Wait(100)

        ' Only a reply of 2 means enterprise; any other reply, including a failed read, shows
        ' basic mode.
        If lGetP("a") = "2" Then 'AccessPack mode
            rb_basic.Checked = False
            rb_enterprise.Checked = True
            AccessPack_Mode = 2
            lBasic.Visible = False
        Else
            rb_basic.Checked = True
            rb_enterprise.Checked = False
            AccessPack_Mode = 1
            lBasic.Visible = True
        End If
        Wait(100)

        ' e has three states: 1 inverted, 2 EStop ignored, anything else normal. Loading 2 checks
        ' cbESIgnore, whose handler disables the invert and edge boxes.
        et = lGetP("e")
        cb_E_Stop.Checked = (et = "1") 'invert EStop
        If et = "2" Then
            cbESIgnore.Checked = True
        Else
            cbESIgnore.Checked = False
        End If

        Wait(100)

        cbEStop_Edge.Checked = (lGetP("c") = "1")
        If cbEStop_Edge.Checked = True Then
            EStop_Edge = 1
        Else
            EStop_Edge = 0
        End If

        Wait(100)

        If lGetP("n") = "1" Then
            cbPendant.Checked = True
            Pendant_Mode = 1
        Else
            cbPendant.Checked = False
            Pendant_Mode = 0
        End If

        Wait(100)

        ' j is the start push count. Firmware above 3.2 stores the count itself, with 0 taken as 1
        ' and rewritten to the unit at once by a direct SetP outside the queue. Older firmware
        ' stores one less than the shown value, so a reply of 1 shows 2; tbStart_Pushes_Scroll
        ' writes 0 for a shown 1 and 1 for anything higher.
        I = SafeVal(lGetP("j"), 0, 5)
        If fwVer > 3.2 Then
            If I = 0 Then
                Wait(100)
                I = 1 '0 is actually 1.
                bt.SetP("J", "1")
                Wait(100)

            End If
            setslider(tbStart_Pushes, I)
        Else
            setslider(tbStart_Pushes, I + 1)
        End If

        Wait(100)

        ' Door mode disables logger picking, as cbDoor_CheckedChanged does.
        If lGetP("x") = "1" Then 'Door Mode
            cbDoor.Checked = True
            Door_Mode = 1
            bPickLogger.Enabled = False
        Else
            cbDoor.Checked = False
            Door_Mode = 0
            bPickLogger.Enabled = True
        End If

        Wait(100)
        ' An address reply of four characters or fewer is taken as no binding. A longer one is put
        ' in colon form and searched for in the radio list. When nothing matches, the loop leaves
        ' cardCon at the last entry, or empty, and the second Contains test then rejects it.
        LoggerAddr = lGetP("l")
        If LoggerAddr.Length > 4 Then
            If LoggerAddr.Contains(":") = False Then
                LoggerAddr = colonate(LoggerAddr)
            End If

            For I = 0 To bt.radios.Count - 1
                cardCon = CStr(bt.radios.Item(I))
                If cardCon.Contains(LoggerAddr) = True Then Exit For
            Next

            If cardCon.Contains(LoggerAddr) = True Then
                tbWhichLogger.Text = "Bound to " & GetBTName(cardCon)
            Else
                tbWhichLogger.Text = "Bound to a Logger"
            End If
        Else
            tbWhichLogger.Text = "Stand alone mode"
        End If

        Wait(100)
        s_CertInt.Enabled = False
        dtpCertDue.Enabled = False
        lNExtDue.Enabled = False
        lCert.Enabled = False
        cbCertLock.Enabled = False
        rbDays.Enabled = False
        rbMonths.Enabled = False

        ' A reply whose trimmed first character is 1 takes the n/a branch, so run hours, the name
        ' flag and the certificate controls are not loaded. An empty reply skips both branches and
        ' leaves run hours as they were.
        et = lGetP("h") 'read run hours as no. of minutes. 1 = clock lost power
        If (et.Length > 0) Then
            If et.Trim.Substring(0, 1) <> "1" Then
                checkClock()
                Wait(100)
                ' @ is run time in minutes, so 150 shows as 2.5.
                tbRunHours.Text = (Val(lGetP("@")) / 60).ToString("0.0")
                Wait(100)

                If Val(Connect2.HWVer) > 2.4 Then 'Add run hours to bluetooth name

                    If lGetP("#") = "1" Then
                        cb_add2BT.Checked = True
                        add2BT = 1
                    Else
                        cb_add2BT.Checked = False
                        add2BT = 0
                    End If
                    Wait(100)

                    If lGetP("(") = "1" Then
                        cb_invert_eso.Checked = True
                        invertESO = 1
                    Else
                        cb_invert_eso.Checked = False
                        invertESO = 0
                    End If
                End If

                ' The certificate controls disabled above are only enabled for hardware above 5.9
                ' with a working clock.
                If Val(Connect2.HWVer) > 5.9 Then 'cert stuff
                    s_CertInt.Enabled = True
                    dtpCertDue.Enabled = True
                    lNExtDue.Enabled = True
                    lCert.Enabled = True
                    cbCertLock.Enabled = True
                    rbDays.Enabled = True
                    rbMonths.Enabled = True

                    Wait(100)
                    'CERT stuff
                    et = lGetP("{") 'Cert serial date
                    ' A serial that is not numeric or not positive shows today's date instead.
                    ' Setting dtpCertDue raises its ValueChanged handler, which queues nothing
                    ' here because firstLoad is still set.
                    Try
                        I = CInt(et)
                    Catch
                        I = 0
                    End Try

                    If I > 0 Then
                        dtpCertDue.Value = mySerialDate(I)
                    Else
                        dtpCertDue.Value = Now
                    End If
                    Wait(100)

                    ' k is the interval in days. Above 60 it is shown in months of 31 days, e.g.
                    ' 93 gives 3 months, and the writers multiply months by 31 to match. At 60 or
                    ' below it is shown as days.
                    I = SafeVal(lGetP("k"), 0, 255)

                    If I > 60 Then
                        rbMonths.Checked = True
                        setslider(s_CertInt, I / 31)
                    Else
                        rbDays.Checked = True
                        setslider(s_CertInt, I)
                    End If

                    Wait(100)
                    et = lGetP("[") 'Cert lock flag

                    cbCertLock.Checked = (et = "1")

                    If rbDays.Checked Then
                        tb_explain_5.Text = "Maintenance due every " & s_CertInt.Value & " days"
                    Else
                        tb_explain_5.Text = "Maintenance due every " & s_CertInt.Value & " months"
                    End If

                    If cbCertLock.Checked Then
                        tb_explain_5.AppendText(vbCrLf & "Lock Equipment when due!")
                    End If
                End If
            Else
                tbRunHours.Text = "n/a"
                cb_add2BT.Checked = False
                add2BT = 0
                cb_add2BT.Enabled = False
            End If
        End If

        Wait(100)
        If fwVer > 3.7 Then
            Dim tokFlags As Integer
            ' The token flags are read twice with a pause, and only the second reply is used. Bits
            ' 128, 64 and 32 require ID, site and class tokens; e.g. 192 requires ID and site but
            ' not class.
            Dim dummy As Integer = SafeVal(lGetP("-"), 0, 255)
            Wait(100)
            tokFlags = SafeVal(lGetP("-"), 0, 255)

            If (tokFlags And 128) Then 'id
                cbIDRequired.Checked = True
            Else
                cbIDRequired.Checked = False
            End If
            If (tokFlags And 64) Then 'site
                cbSiteRequired.Checked = True
            Else
                cbSiteRequired.Checked = False
            End If

            If (tokFlags And 32) Then 'class
                cbClassRequired.Checked = True
            Else
                cbClassRequired.Checked = False
            End If
        End If

        If fwVer > 4.3 Then
            cbTaggedOut.Visible = True
            ' Only a reply of 0 counts as not tagged out.
            If lGetP("'") = "0" Then
                cbTaggedOut.Checked = False
            Else
                cbTaggedOut.Checked = True
            End If

        Else
            cbTaggedOut.Visible = False
        End If
        If fwVer > 5.0 Then
            Wait(100)
            ' The slider shows 50 minus o, so a device value of 5 shows as 45. TrackBar1_Scroll
            ' writes 50 minus the slider back.
            setslider(tbESDebounce, CInt(50 - SafeVal(lGetP("o"), 0, 49)))
            tbESDebounce.Visible = True
            lESSens.Visible = True
        Else
            tbESDebounce.Visible = False
            lESSens.Visible = False
        End If

        If fwVer > 5.3 Then
            Wait(100)
            If lGetP("\") = "1" Then
                cbLowPower.Checked = True
            Else
                cbLowPower.Checked = False
            End If
        End If


        ' And binds tighter than Or, so this means firmware between 6.2 and 10.0, or above 10.6.
        ' The prestart date is read with %4 but written with _4.
        If fwVer > 6.2 And fwVer < 10.0 Or fwVer > 10.6 Then 'PREstart
            tabMan.SetVisible("TabControl1:Prestart", TabControl1)
            Wait(100)
            et = lGetP("%4") 'Pre-op serial date
            Try
                I = CInt(et)
            Catch
                I = 0
            End Try

            ' A serial of 0 means prestart is off, matching cbPreEnabled_CheckedChanged, which
            ' writes 0 when the box is unchecked.
            If I > 0 Then
                dtpPreDue.Value = mySerialDate(I)
                cbPreEnabled.Checked = True
            Else
                dtpPreDue.Value = Now
                cbPreEnabled.Checked = False
            End If
        End If


        Wait(100)
        ' f and w bound the Mifare block range, read within 0 to 159 and 1 to 160.
        nud_mf_start.Value = SafeVal(lGetP("f"), 0, 159)
        mf_first = CInt(nud_mf_start.Value)
        Wait(100)
        nud_mf_end.Value = SafeVal(lGetP("w"), 1, 160)
        mf_last = CInt(nud_mf_end.Value)
        ' g is shown nowhere, but saved presets hold it, so it is read for Compare_Preset_File.
        lGetP("g")

        '*************** Build presets file ************************
        buildPresetList()
        '************** save settings to file **************
        updatelist.Clear()
        ' The snapshot is written from the freshly loaded controls, so each load refreshes the
        ' file for this ID.
        config2file()
        '*************************************************************
        TabControl1.Enabled = True
        Cursor = Cursors.Default
        ' From here control changes queue writes again, so answering Yes below sets rb_enterprise,
        ' whose handler queues A = 2 for the next batch.
        firstLoad = False
        If rb_basic.Checked Then
            If MsgBox("This unit is in Basic mode." & vbCrLf & _
            "In this configuration, ANY card will activate the equipment!" & vbCrLf & vbCrLf & _
            "Enterprise mode requires cards programmed with tokens that match the settings of the equipment to be used." & vbCrLf & vbCrLf & _
            "Would you like to switch the device to enterprise mode now?", _
            MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Confirm Setting") = MsgBoxResult.Yes Then rb_enterprise.Checked = True

        End If

        UpdateTimer.Enabled = True

    End Sub
    ''' <summary>
    ''' Fills cbPresets with a blank entry, then the .ap names from the user's FSUPresets folder and
    ''' then the application's presets folder, creating either folder if missing. It then selects
    ''' the entry that Scan_All_Presets reports as matching the unit. Setting SelectedIndex raises
    ''' cbPresets_SelectedIndexChanged_1, so callers keep firstLoad True around this call to stop it
    ''' offering to apply the preset.
    ''' </summary>
    Private Sub buildPresetList() 'build the combobox of all the presets
        Dim p As String
        Dim pdir As String
        Dim pFile As String

        cbPresets.Items.Clear()
        cbPresets.Items.Add("")
        cbPresets.SelectedItem = 1 'Blank
        pdir = My.Computer.FileSystem.SpecialDirectories.MyDocuments.ToString & "\FSUPresets"
        If Directory.Exists(pdir) = False Then
            Directory.CreateDirectory(pdir)
        End If


        For Each pFile In Directory.GetFiles(pdir)
            ' This is a Contains test rather than an extension check, so any path with .ap
            ' anywhere in it is listed.
            If pFile.Contains(".ap") Then
                cbPresets.Items.Add(getFileBaseName(pFile))
            End If
        Next

        pdir = Application.StartupPath & "\presets"
        If Directory.Exists(pdir) = False Then
            Directory.CreateDirectory(pdir)
        End If

        For Each pFile In Directory.GetFiles(pdir)
            If pFile.Contains(".ap") Then
                cbPresets.Items.Add(getFileBaseName(pFile))
            End If
        Next

        p = Scan_All_Presets()
        If p <> Nothing Then
            ' A name found in both folders is listed twice, and the loop leaves the later one
            ' selected.
            For i = 0 To cbPresets.Items.Count - 1
                If cbPresets.Items(i) = p Then cbPresets.SelectedIndex = i
            Next
        End If


    End Sub

    ''' <summary>
    ''' The slider ValueChanged handlers only rewrite the explanation and highlight the label being
    ''' explained, 150 grey against 224 for the others. Writes are queued from the matching Scroll
    ''' handler, which fires only for user moves, so setslider during Populate sends nothing. Slider
    ''' units are tenths, e.g. 25 shows 2.5, and with crank mode on the text says minutes instead of
    ''' seconds.
    ''' </summary>
    Private Sub s_Button_Timeout_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles s_Button_Timeout.ValueChanged
        tb_explain_3.Text = "Wait  " & Math.Round(s_Button_Timeout.Value / 10, 1)
        If cbCrank.Checked Then tb_explain_3.Text &= " minutes " Else tb_explain_3.Text &= " seconds "
        tb_explain_3.Text &= "after equipment stops before logging out. Set to 0 to disable."
        lestop.BackColor = Color.FromArgb(224, 224, 224)
        lbutton_Timeout.BackColor = Color.FromArgb(150, 150, 150)
        lPendant_Mode.BackColor = Color.FromArgb(224, 224, 224)
        updateCountDown = 10


    End Sub

    ''' <summary>
    ''' The CheckStateChanged handlers give the explanation; the CheckedChanged handlers further
    ''' down queue the write.
    ''' </summary>
    Private Sub cb_E_Stop_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cb_E_Stop.CheckStateChanged
        If cb_E_Stop.Checked = True Then tb_explain_3.Text = "The EStop input is inverted." Else tb_explain_3.Text = "The EStop input is not inverted."

        lestop.BackColor = Color.FromArgb(150, 150, 150)
        lbutton_Timeout.BackColor = Color.FromArgb(224, 224, 224)
        lPendant_Mode.BackColor = Color.FromArgb(224, 224, 224)
    End Sub

    Private Sub cbEStop_Edge_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbEStop_Edge.CheckStateChanged
        If cbEStop_Edge.Checked = True Then tb_explain_3.Text = "EStop triggers on an out to in transition" Else tb_explain_3.Text = "Stop triggers when in"

        lestop.BackColor = Color.FromArgb(150, 150, 150)
        lbutton_Timeout.BackColor = Color.FromArgb(224, 224, 224)
        lPendant_Mode.BackColor = Color.FromArgb(224, 224, 224)
    End Sub

    Private Sub s_RFID_Scan_Timeout_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles s_RFID_Scan_Timeout.ValueChanged
        tb_Explain_2.Text = "Look for a card swipe for " & Math.Round(s_RFID_Scan_Timeout.Value / 10, 1) & " seconds."
        lRFID_Scan_Timeout.BackColor = Color.FromArgb(150, 150, 150)
        lAccesspack_mode.BackColor = Color.FromArgb(224, 224, 224)
        lMifare.BackColor = Color.FromArgb(224, 224, 224)
        updateCountDown = 10
    End Sub

    ''' <summary>
    ''' Both radio handlers follow one rule: the state of rb_enterprise decides, so whichever one
    ''' fires, A is queued as 2 or 1 and the other button is set to match. A change fires both, and
    ''' add2ul keeps only the last A value.
    ''' </summary>
    Private Sub rb_enterprise_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rb_enterprise.CheckedChanged

        If rb_enterprise.Checked = True Then
            rb_basic.Checked = False
            add2ul("A", "2")
            tb_Explain_2.Text = "Use the AccessPack Manager to configure cards."
            lBasic.Visible = False
        Else
            rb_basic.Checked = True
            add2ul("A", "1")
            tb_Explain_2.Text = "Any card grants access."
            lBasic.Visible = True
        End If

        lRFID_Scan_Timeout.BackColor = Color.FromArgb(224, 224, 224)
        lAccesspack_mode.BackColor = Color.FromArgb(150, 150, 150)
        lMifare.BackColor = Color.FromArgb(224, 224, 224)
    End Sub

    Private Sub rb_basic_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rb_basic.CheckedChanged

        If rb_enterprise.Checked = True Then
            rb_basic.Checked = False
            add2ul("A", "2")
            tb_Explain_2.Text = "Use the AccessPack Manager to configure cards."
            lBasic.Visible = False
        Else
            rb_basic.Checked = True
            add2ul("A", "1")
            tb_Explain_2.Text = "Any card grants access."
            lBasic.Visible = True
        End If

        lRFID_Scan_Timeout.BackColor = Color.FromArgb(224, 224, 224)
        lAccesspack_mode.BackColor = Color.FromArgb(150, 150, 150)
        lMifare.BackColor = Color.FromArgb(224, 224, 224)


    End Sub

    Private Sub s_Motion_Threshold_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles s_Motion_Threshold.ValueChanged
        tb_explain1.Text = "Set motion sensitivity to " & s_Motion_Threshold.Value & ", Smaller is more sensitive, zero disables all motion timeouts"
        lMotion_Timeout.BackColor = Color.FromArgb(224, 224, 224)
        lMotion_Threshold.BackColor = Color.FromArgb(150, 150, 150)
        lPut_down_timeout.BackColor = Color.FromArgb(224, 224, 224)
        updateCountDown = 10
    End Sub

    Private Sub s_Motion_Timeout_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles s_Motion_Timeout.ValueChanged
        tb_explain1.Text = "After " & Math.Round(s_Motion_Timeout.Value / 10, 1) & " seconds of no motion, assume we are stopped or put down"
        lMotion_Timeout.BackColor = Color.FromArgb(150, 150, 150)
        lMotion_Threshold.BackColor = Color.FromArgb(224, 224, 224)
        lPut_down_timeout.BackColor = Color.FromArgb(224, 224, 224)
        updateCountDown = 10

    End Sub

    Private Sub s_Put_Down_Timeout_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles s_Put_Down_Timeout.ValueChanged
        If cbDoor.Checked = True Then
            tb_explain1.Text = "Hold the door open for " & Math.Round(s_Put_Down_Timeout.Value / 10, 1) & " seconds after a good swipe"
        Else
            tb_explain1.Text = Math.Round(s_Put_Down_Timeout.Value / 10, 1) & " seconds after put down or stopped, log off. Zero disables motion logoff"
        End If
        lMotion_Timeout.BackColor = Color.FromArgb(224, 224, 224)
        lMotion_Threshold.BackColor = Color.FromArgb(224, 224, 224)
        lPut_down_timeout.BackColor = Color.FromArgb(150, 150, 150)
        updateCountDown = 10

    End Sub

    ''' <summary>
    ''' Each keystroke re-queues the whole ID and restarts the countdown.
    ''' </summary>
    Private Sub tb_Equipment_ID_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tb_Equipment_ID.TextChanged
        add2ul("I", tb_Equipment_ID.Text)
    End Sub

    Private Sub tb_Site_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tb_Site.TextChanged
        add2ul("S", tb_Site.Text)
    End Sub

    ''' <summary>
    ''' Writes M, T, P and O straight to the unit with fixed values, outside the queue and the
    ''' countdown.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        bt.SetP("M", 20)
        Wait(100)
        bt.SetP("T", 5)
        Wait(100)
        bt.SetP("P", 20)
        Wait(100)
        bt.SetP("O", 10)
        Wait(100)
    End Sub
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If PickLogger.ShowDialog("") = Windows.Forms.DialogResult.OK Then PickLogger.Hide()
    End Sub

    ''' <summary>
    ''' Clicking the tab background clears the four explanation boxes.
    ''' </summary>
    Private Sub TabPage1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Setup.Click

        tb_explain1.Text = ""
        tb_Explain_2.Text = ""
        tb_explain_3.Text = ""
        tb_explain_4.Text = ""

    End Sub

    ''' <summary>
    ''' Each tick polls the unit and counts down pending edits. The timer is switched off on entry
    ''' and only switched back on at the end while a device is connected, so a slow read or a
    ''' message box cannot let a second tick start inside this one. On tab index 6 the certificate
    ''' date is polled, and on any other tab the EStop state is. The config-lock flag is read on
    ''' every tick.
    ''' </summary>
    Private Sub UpdateTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UpdateTimer.Tick
        Dim I As Integer
        Dim cmd As String
        Dim Data As String
        Dim c As String
        UpdateTimer.Enabled = False 'disable this timer for every exit from this function
        Wait(100)

        If TabControl1.SelectedIndex = 6 Then
            c = bt.GetP("{", 1500)
            ' The polled date is only applied when the user is not in the picker and nothing is
            ' queued, so it never overwrites an edit in progress.
            If Me.dtpCertDue.ContainsFocus = False And updatelist.Count = 0 Then
                Try
                    I = CInt(c)
                Catch
                    I = 0
                End Try

                If I > 0 Then
                    dtpCertDue.Value = mySerialDate(I)
                    ' Setting the picker has just queued } through dtpCertDue_ValueChanged, and
                    ' clearing the list drops that echo of the unit's own value.
                    updatelist.Clear() 'user forgot to hit update. Not our problem
                End If
            End If

        Else
            If bt.GetP(".", 1500) = "e_stopped" Then 'ES state
                tbESState.Text = "STOP"
                tbESState.ForeColor = Color.Red
            Else
                tbESState.Text = "RUN"
                tbESState.ForeColor = Color.Green
            End If
        End If

        If bt.GetP("%3", 1500) = "1" Then
            pbLock.Visible = True
        Else
            pbLock.Visible = False
        End If

        certDueTimer += 1
        ' Every eleventh tick, with nothing queued and the picker unfocused, the date is re-read.
        ' Only an 8-character reply is parsed, as dd/MM/yy, and one that fails to parse is
        ' ignored.
        If certDueTimer > 10 And updatelist.Count = 0 And dtpCertDue.Focused = False Then
            Wait(100)
            c = bt.GetP("{", 1500)
            If c.Length = 8 Then
                Try
                    Dim isp As Globalization.CultureInfo = New Globalization.CultureInfo("en-US")
                    dtpCertDue.Value = Date.ParseExact(c, "dd/MM/yy", isp)
                Catch
                    'do nothing
                End Try
            End If
            certDueTimer = 0
        End If

        Wait(100)
        'process out going list of updates
        If UpdateTO > 0 Then
            ' After the last edit UpdateTO is 3, so the batch goes out on the third tick: 3 to 2,
            ' 2 to 1, then 1 to 0.
            UpdateTO -= 1 'make update countdown
            If UpdateTO = 0 Then 'if timeout then send everything to unit
                ' A config-locked unit does not take edits, so the queue is dropped and Populate
                ' reloads the unit's values into the form.
                If pbLock.Visible Then
                    MsgBox("The changes you have made have been discarded because this device is config-locked." & vbCrLf & "You must unlock it before any settings can be altered.", MsgBoxStyle.Critical, "Config-lock")
                    Populate()
                Else
                    ' Otherwise the snapshot is saved from the edited form and the unit unlocked.
                    ' Each queued pair is then sent oldest first, and removed before sending so
                    ' the loop ends when the list is empty. DoEvents keeps the form responsive
                    ' during a long batch and may run handlers that add to the list.
                    config2file()
                    bt.SetP("<unlock>", "")
                    Wait(100)
                    Do While updatelist.Count > 0
                        Application.DoEvents()
                        If updatelist.Count = 0 Then Exit Do
                        cmd = updatelist.Keys(0).ToString
                        Data = updatelist.Item(0).ToString
                        updatelist.Remove(cmd)
                        bt.SetP(cmd, Data)
                        Wait(100)
                    Loop
                End If
                updatelist.Clear()
            End If
        End If

        Me.Text = "AccessPack"

        ' If the link has dropped, the timer stays off until Populate turns it on again.
        If bt.ConnectedDevice <> "" Then UpdateTimer.Enabled = True

    End Sub

    ''' <summary>
    ''' True when the screen point pt lies within ctrl's vertical extent. Only Y is checked, so a
    ''' click anywhere across the label's row on the tab counts.
    ''' </summary>
    Private Function DidIClickOnIt(ByVal ctrl As Control, ByVal pt As Point) As Boolean
        Dim pt2 As Point
        Dim ret As Boolean
        pt2 = ctrl.PointToClient(pt)
        If pt2.Y <= ctrl.Height And pt2.Y >= 0 Then
            ret = True
        Else
            ret = False
        End If
        Return ret
    End Function


    ''' <summary>
    ''' Clicking beside a label on a tab page replays that setting's explanation handler, showing
    ''' its text and highlight again without changing the value. sender.MousePosition is the shared
    ''' Control.MousePosition, in screen coordinates as DidIClickOnIt expects.
    ''' </summary>
    Private Sub TabPage2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Motion.Click
        Dim p As Point

        p = sender.MousePosition
        If DidIClickOnIt(lMotion_Timeout, p) Then s_Motion_Timeout_ValueChanged(sender, e)
        If DidIClickOnIt(lMotion_Threshold, p) Then s_Motion_Threshold_ValueChanged(sender, e)
        If DidIClickOnIt(lPut_down_timeout, p) Then s_Put_Down_Timeout_ValueChanged(sender, e)

    End Sub

    Private Sub TabPage3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Card.Click
        Dim p As Point
        p = sender.MousePosition
        If DidIClickOnIt(lRFID_Scan_Timeout, p) Then s_RFID_Scan_Timeout_ValueChanged(sender, e)
        ' Replaying rb_enterprise_CheckedChanged also queues A with the current mode, which starts
        ' the countdown.
        If DidIClickOnIt(lAccesspack_mode, p) Then rb_enterprise_CheckedChanged(sender, e)

    End Sub


    Private Sub TabPage4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Signals.Click
        Dim p As Point
        p = sender.MousePosition
        If DidIClickOnIt(lbutton_Timeout, p) Then s_Button_Timeout_ValueChanged(sender, e)
        If DidIClickOnIt(lestop, p) Then cb_E_Stop_CheckStateChanged(sender, e)
        If DidIClickOnIt(lPendant_Mode, p) Then cbPendant_CheckStateChanged(sender, e)

    End Sub

    Private Sub TabPage5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Advanced.Click
        Dim p As Point
        p = sender.MousePosition


    End Sub

    Private Sub cbPendant_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbPendant.CheckStateChanged

        If cbPendant.Checked = True Then tb_explain_3.Text = "Pulse the Aux out signal at logon." Else tb_explain_3.Text = "Toggle the Aux out signal at logon."
        lestop.BackColor = Color.FromArgb(224, 224, 224)
        lbutton_Timeout.BackColor = Color.FromArgb(224, 224, 224)
        lPendant_Mode.BackColor = Color.FromArgb(150, 150, 150)

    End Sub


    Private Sub bcheat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bcheat.Click
        DebugForm.tbdebug.Text = ""
        DebugForm.Show()
    End Sub

    ''' <summary>
    ''' Ctrl+D, character 4, shows term. Ctrl+A, character 1, shows five of the tabs hidden in
    ''' Accesspack_Load, leaving Power and Prestart hidden.
    ''' </summary>
    Private Sub Accesspack_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        If e.KeyChar = Chr(4) Then term.Show()
        If e.KeyChar = Chr(1) Then
            tabMan.SetVisible("TabControl1:Advanced", TabControl1)
            tabMan.SetVisible("TabControl1:RunHours", TabControl1)
            tabMan.SetVisible("TabControl1:Signals", TabControl1)
            tabMan.SetVisible("TabControl1:Card", TabControl1)
            tabMan.SetVisible("TabControl1:Motion", TabControl1)
        End If
    End Sub


    ''' <summary>
    ''' Hides seven tabs through tabMan. Populate shows Prestart again for firmware that has it, and
    ''' Ctrl+A shows five of the others.
    ''' </summary>
    Private Sub Accesspack_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        tabMan.SetInvisible(TabControl1.TabPages("Motion"))
        tabMan.SetInvisible(TabControl1.TabPages("Card"))
        tabMan.SetInvisible(TabControl1.TabPages("Signals"))
        tabMan.SetInvisible(TabControl1.TabPages("RunHours"))
        tabMan.SetInvisible(TabControl1.TabPages("Power"))
        tabMan.SetInvisible(TabControl1.TabPages("Advanced"))
        tabMan.SetInvisible(TabControl1.TabPages("Prestart"))
        AppActiveForm = "Accesspack"
        tt.SetToolTip(pbCheckit, "Checkit diagnostics")
        tt.SetToolTip(pbLock, "Config-Lock")
        tt.SetToolTip(lBasic, "Basic Mode. Any card will activate the equipment")
        tt.Active = True
        tt.InitialDelay = 200
        tt2.SetToolTip(pbManual, "Installation manual")
        tt2.Active = True
        tt2.InitialDelay = 200
    End Sub
    ''' <summary>
    ''' Runs doExit when the form is disposed, so closing the window sends pending edits and then
    ''' the reboot.
    ''' </summary>
    Private Sub Accesspack_Close(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Disposed
        doExit()
    End Sub

    Private Sub doExit()
        TopLevelControl.Cursor = Cursors.WaitCursor
        ' Pending edits are forced out by setting the countdown to 1 and running the tick at once,
        ' before the unit is restarted.
        If UpdateTO > 0 Then
            UpdateTO = 1
            UpdateTimer_Tick(Me, Nothing)
        End If
        ' Stop the timer before APReboot, since the tick just run may have turned it back on.
        UpdateTimer.Enabled = False
        APReboot()
        KillTheApp()
        TopLevelControl.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' UpdateTimer is off while Populate loads, so this explanation only appears for a user change.
    ''' </summary>
    Private Sub cbDoor_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbDoor.CheckStateChanged
        If UpdateTimer.Enabled Then
            lestop.BackColor = Color.FromArgb(224, 224, 224)
            lbutton_Timeout.BackColor = Color.FromArgb(224, 224, 224)
            lPendant_Mode.BackColor = Color.FromArgb(150, 150, 150)
            tb_explain_3.Text = "The estop output will pulse for <Put Down Timeout> seconds after a good swipe and the LEDs will indicate the (locked/unlocked) state of the door"
        End If

    End Sub

    Private Sub bRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bRefresh.Click
        TopLevelControl.Cursor = Cursors.WaitCursor
        PopulateUsage(False)
        TopLevelControl.Cursor = Cursors.Default
    End Sub

    Private Sub bLoadAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bLoadAll.Click
        TopLevelControl.Cursor = Cursors.WaitCursor
        PopulateUsage(True)
        TopLevelControl.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Saves the log text as shown, replacing any existing file of that name.
    ''' </summary>
    Private Sub bSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bSave.Click
        Dim s As StreamWriter
        SFD.Filter = "Text File |*.txt"
        If SFD.ShowDialog = Windows.Forms.DialogResult.OK Then
            s = File.CreateText(SFD.FileName)
            s.Write(tb_logons.Text)
            s.Close()
        End If
    End Sub

    ''' <summary>
    ''' Selecting tab index 1 re-reads the swipe log from the unit on every visit.
    ''' </summary>
    Private Sub TabControl1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabControl1.SelectedIndexChanged
        If TabControl1.SelectedIndex = 1 Then
            PopulateUsage(False) 'get 10 most recent swipes
        End If
    End Sub

    ''' <summary>
    ''' NumericUpDown.ValueChanged fires for changes made in code too, so during Populate the write
    ''' is held back only by firstLoad inside add2ul.
    ''' </summary>
    Private Sub nud_mf_start_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nud_mf_start.ValueChanged
        tb_Explain_2.Text = "Start reading cards from block " & nud_mf_start.Value
        lRFID_Scan_Timeout.BackColor = Color.FromArgb(224, 224, 224)
        lAccesspack_mode.BackColor = Color.FromArgb(224, 224, 224)
        lMifare.BackColor = Color.FromArgb(150, 150, 150)
        add2ul("F", nud_mf_start.Value)

    End Sub

    Private Sub nud_mf_end_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nud_mf_end.ValueChanged
        tb_Explain_2.Text = "Stop reading cards at block " & nud_mf_end.Value
        lRFID_Scan_Timeout.BackColor = Color.FromArgb(224, 224, 224)
        lAccesspack_mode.BackColor = Color.FromArgb(224, 224, 224)
        lMifare.BackColor = Color.FromArgb(150, 150, 150)
        add2ul("W", nud_mf_end.Value)
    End Sub

    Private Sub cb_add2BT_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cb_add2BT.CheckStateChanged
        lPendant_Mode.BackColor = Color.FromArgb(150, 150, 150)
        If cb_add2BT.Checked = True Then
            ' This is a preview only; e.g. ID Saw1 with 12.7 run hours gives
            ' AccessPackII:Saw1-12hrs, with Math.Floor dropping the fraction.
            ' cb_add2BT_CheckedChanged queues $.
            tb_explain_5.Text = "The Devices bluetooth name will be:" & vbCrLf & "AccessPackII:" & tb_Equipment_ID.Text & "-" & CStr(Math.Floor(Val(tbRunHours.Text))) & "hrs"
        Else
            tb_explain_5.Text = "The Devices bluetooth name will be:" & vbCrLf & "AccessPackII:" & tb_Equipment_ID.Text
        End If

    End Sub

    Private Sub bExit7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        doExit()
    End Sub

    Private Sub cb_invert_eso_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cb_invert_eso.CheckStateChanged
        If cb_invert_eso.Checked = True Then tb_explain_3.Text = "The EStop output is inverted." Else tb_explain_3.Text = "The EStop output is not inverted."

        lestop.BackColor = Color.FromArgb(150, 150, 150)
        lbutton_Timeout.BackColor = Color.FromArgb(224, 224, 224)
        lPendant_Mode.BackColor = Color.FromArgb(224, 224, 224)
    End Sub

    Private Sub tbClass_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbClass.TextChanged
        add2ul("Q", tbClass.Text)
    End Sub
    ''' <summary>
    ''' Each Scroll handler queues the slider value under the write command that matches the read
    ''' Populate used.
    ''' </summary>
    Private Sub s_Motion_Threshold_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles s_Motion_Threshold.Scroll
        add2ul("M", CStr(s_Motion_Threshold.Value))
    End Sub
    Private Sub s_Motion_Timeout_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles s_Motion_Timeout.Scroll
        add2ul("T", CStr(s_Motion_Timeout.Value))
    End Sub

    Private Sub s_Put_Down_Timeout_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles s_Put_Down_Timeout.Scroll
        add2ul("P", CStr(s_Put_Down_Timeout.Value))
    End Sub

    Private Sub s_RFID_Scan_Timeout_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles s_RFID_Scan_Timeout.Scroll
        add2ul("R", CStr(s_RFID_Scan_Timeout.Value))
    End Sub

    Private Sub s_Button_Timeout_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles s_Button_Timeout.Scroll
        add2ul("B", CStr(s_Button_Timeout.Value))
    End Sub

    Private Sub cb_E_Stop_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_E_Stop.CheckedChanged
        If cb_E_Stop.Checked = True Then
            add2ul("E", "1")
        Else
            add2ul("E", "0")
        End If
    End Sub

    Private Sub cb_invert_eso_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_invert_eso.CheckedChanged
        If cb_invert_eso.Checked = True Then
            add2ul(")", "1")
        Else
            add2ul(")", "0")
        End If
    End Sub

    Private Sub cbEStop_Edge_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbEStop_Edge.CheckedChanged
        If cbEStop_Edge.Checked = True Then
            add2ul("C", "1")
        Else
            add2ul("C", "0")
        End If
    End Sub

    ''' <summary>
    ''' Pendant, door and crank modes exclude each other: checking one unchecks the others, whose
    ''' CheckedChanged handlers then queue their own 0. So checking pendant can queue N = 1 along
    ''' with X = 0 and ; = 0.
    ''' </summary>
    Private Sub cbPendant_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbPendant.CheckedChanged
        If cbPendant.Checked = True Then
            add2ul("N", "1")
            bPickLogger.Enabled = True
            cbDoor.Checked = False
            cbCrank.Checked = False
        Else
            add2ul("N", "0")
        End If
        lStartCount.Text = "Start Pushes"
    End Sub

    Private Sub cbDoor_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbDoor.CheckedChanged
        If cbDoor.Checked = True Then
            add2ul("X", "1")
            cbPendant.Checked = False
            bPickLogger.Enabled = False
            cbCrank.Checked = False
        Else
            add2ul("X", "0")
        End If
        lStartCount.Text = "Start Pushes"
    End Sub

    Private Sub cb_add2BT_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_add2BT.CheckedChanged
        If cb_add2BT.Checked = True Then
            add2ul("$", "1")
        Else
            add2ul("$", "0")
        End If
    End Sub

    ''' <summary>
    ''' Firmware above 3.2 takes the count as shown, while older firmware takes 0 for one push and 1
    ''' otherwise, the reverse of the mapping in Populate. In crank mode each step is half a second,
    ''' so 4 shows 2 seconds.
    ''' </summary>
    Private Sub tbStart_Pushes_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbStart_Pushes.Scroll
        If fwVer > 3.2 Then
            add2ul("J", CStr(tbStart_Pushes.Value))
        Else
            If tbStart_Pushes.Value = 1 Then
                add2ul("J", CStr(0))
            Else
                add2ul("J", CStr(1))
            End If
        End If
        If cbCrank.Checked = False Then
            tb_explain_3.Text = "Push the start button " & CStr(tbStart_Pushes.Value) & " times to start the equipment"
        Else
            tb_explain_3.Text = "Wait " & CStr(tbStart_Pushes.Value * 0.5) & " Seconds before cranking the engine"
        End If
        lestop.BackColor = Color.FromArgb(224, 224, 224)
        lbutton_Timeout.BackColor = Color.FromArgb(224, 224, 224)
        lPendant_Mode.BackColor = Color.FromArgb(150, 150, 150)
    End Sub

    Private Sub Label5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lCert.Click
    End Sub

    ''' <summary>
    ''' Queues } with the date in myDateSerial form, e.g. 1 Mar 2004 as 1521.
    ''' </summary>
    Private Sub dtpCertDue_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpCertDue.ValueChanged
        Dim s As Integer
        s = myDateSerial(dtpCertDue.Value)
        add2ul("}", CStr(s))
    End Sub

    ''' <summary>
    ''' Shared by the interval slider, its focus handler and the unit radios; an interval of 0 shows
    ''' the reminder as disabled.
    ''' </summary>
    Private Sub updateMaintenanceExplain()
        If s_CertInt.Value = 0 Then
            tb_explain_5.Text = "Maintenance reminder disabled."
        Else
            If rbDays.Checked = True Then
                tb_explain_5.Text = "Maintenance due every " & s_CertInt.Value & " days"
            Else
                tb_explain_5.Text = "Maintenance due every " & s_CertInt.Value & " months"
            End If
            If cbCertLock.Checked Then tb_explain_5.AppendText(vbCrLf & "Lock Equipment when due!")
        End If
    End Sub

    ''' <summary>
    ''' K is always in days, with months sent as 31 days each. So 2 months goes as 62, which
    ''' Populate reads back as 2 months because it is above 60.
    ''' </summary>
    Private Sub tbCertInt_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles s_CertInt.Scroll
        If rbDays.Checked = True Then
            add2ul("K", CStr(s_CertInt.Value))
        Else
            add2ul("K", CStr(s_CertInt.Value * 31))
        End If
        updateMaintenanceExplain()
    End Sub

    ''' <summary>
    ''' Skipped while loading. Turning the lock on needs confirmation; cancelling unchecks the box,
    ''' which re-enters this handler with it unchecked and queues ] = 0.
    ''' </summary>
    Private Sub cbCertLock_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbCertLock.CheckedChanged
        If firstLoad Then Exit Sub
        If cbCertLock.Checked Then
            If MsgBox("You have selected to lock the equiment when it is overdue for maintenance or certification." & vbCrLf & vbCrLf & "Only select this option when there are no safety implications of not being able to start the equipment!", MsgBoxStyle.OkCancel + MsgBoxStyle.Exclamation, "!IMPORTANT!") = MsgBoxResult.Ok Then
                add2ul("]", "1")
                tb_explain_5.Text = "When certification or maintenance is due, lockout the equipment."
            Else
                cbCertLock.Checked = False
                tb_explain_5.Text = "When certification or maintenance is due, warn the operator."
            End If
        Else
            add2ul("]", "0")
            tb_explain_5.Text = "When certification or maintenance is due, warn the operator."
        End If
    End Sub

    Private Sub tbCertInt_focus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles s_CertInt.GotFocus
        updateMaintenanceExplain()
    End Sub

    ''' <summary>
    ''' Rebuilds the token flag byte that Populate decodes: ID 128, site 64, class 32, so ID and
    ''' class give 160. Each of the three boxes queues the whole value under =, so the last one
    ''' changed carries all three.
    ''' </summary>
    Private Function calcTokFlags() As Integer
        Dim tmp As Integer = 0
        If cbIDRequired.Checked Then tmp += 128
        If cbClassRequired.Checked Then tmp += 32
        If cbSiteRequired.Checked Then tmp += 64

        Return tmp
    End Function

    ''' <summary>
    ''' Lists the tokens a card must carry; when ID is not required, the text starts with a line
    ''' break.
    ''' </summary>
    Private Sub doExplain0()
        tb_explain_4.Text = ""
        If cbIDRequired.Checked Then tb_explain_4.Text = "A " & tb_Equipment_ID.Text & " token must be on the card"
        If cbSiteRequired.Checked Then tb_explain_4.Text &= vbCrLf & "A " & tb_Site.Text & " token must be on the card"
        If cbClassRequired.Checked Then tb_explain_4.Text &= vbCrLf & "A " & tbClass.Text & " token must be on the card"
    End Sub

    Private Sub cbTaggedOut_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbTaggedOut.CheckedChanged
        If cbTaggedOut.Checked = True Then
            add2ul("""", CStr(1))
        Else
            add2ul("""", CStr(0))
        End If
    End Sub

    Private Sub cbCrank_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbCrank.CheckedChanged
        If cbCrank.Checked = True Then
            add2ul(";", "1")
            bPickLogger.Enabled = False
            cbDoor.Checked = False
            cbPendant.Checked = False
            lStartCount.Text = "Crank Delay"
        Else
            add2ul(";", "0")
            lStartCount.Text = "Start Pushes"
        End If
    End Sub

    Private Sub pbCheckit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbCheckit.Click
        ConfigWizard.Show()
        Wait(250)
        ConfigWizard.doChecks("AccessPack")
    End Sub

    ''' <summary>
    ''' For example, a slider at 45 queues 5 and shows 500 ms.
    ''' </summary>
    Private Sub TrackBar1_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbESDebounce.Scroll

        add2ul("O", CStr(50 - tbESDebounce.Value))
        tb_explain_3.Text = "The EStop must be active for " & CStr((50 - tbESDebounce.Value) * 100) & "ms"
    End Sub

    ''' <summary>
    ''' Ignore overrides both other EStop options by writing E = 2 and disabling their boxes;
    ''' unchecking it writes E again from the invert box.
    ''' </summary>
    Private Sub cbESIgnore_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbESIgnore.CheckedChanged
        If cbESIgnore.Checked = True Then
            cb_E_Stop.Enabled = False 'invert EStop
            cbEStop_Edge.Enabled = False
            add2ul("E", "2")
        Else
            cb_E_Stop.Enabled = True 'invert EStop
            cbEStop_Edge.Enabled = True

            If cb_E_Stop.Checked = True Then
                add2ul("E", "1")
            Else
                add2ul("E", "0")
            End If
        End If

    End Sub

    Private Sub cbLowPower_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbLowPower.CheckedChanged
        If cbLowPower.Checked = True Then
            add2ul("|", "1")
        Else
            add2ul("|", "0")
        End If
    End Sub

    ''' <summary>
    ''' Opens the manual from the doc folder beside the executable, using the program associated
    ''' with PDF files.
    ''' </summary>
    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbManual.Click
        System.Diagnostics.Process.Start(Application.StartupPath() & "\doc\AccessPack.pdf")

    End Sub

    ''' <summary>
    ''' Switching units re-queues K in days for the same slider value, e.g. 3 becomes 3 days, or 93
    ''' when months are chosen.
    ''' </summary>
    Private Sub rbDays_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbDays.CheckedChanged
        If rbDays.Checked = True Then
            rbMonths.Checked = False
            add2ul("K", CStr(s_CertInt.Value))
        End If
        updateMaintenanceExplain()
    End Sub

    Private Sub rbMonths_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbMonths.CheckedChanged

        If rbMonths.Checked = True Then
            rbDays.Checked = False
            add2ul("K", CStr(s_CertInt.Value * 31))
        End If
        updateMaintenanceExplain()
    End Sub

    ''' <summary>
    ''' Saves the unit's current settings as a named preset in the user's FSUPresets folder,
    ''' replacing any preset of the same name. Line one is the description, then #start#, then one
    ''' write-command,value line for each pair. Each value is read fresh from the unit rather than
    ''' taken from the cache. The list is then rebuilt with firstLoad set, so selecting the new
    ''' match does not offer to apply it.
    ''' </summary>
    Private Sub bSaveSettings_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bSaveSettings.Click
        Dim dirname As String = My.Computer.FileSystem.SpecialDirectories.MyDocuments.ToString & "\FSUPresets" 'Try to save the user storage first
        Dim s As StreamWriter
        Dim I As Integer

        SavePreset.tbName.Text = ""
        SavePreset.tbDesc.Text = ""
        If SavePreset.ShowDialog() <> Windows.Forms.DialogResult.Cancel Then
            If Directory.Exists(dirname) = False Then
                Directory.CreateDirectory(dirname)
            End If
            s = New StreamWriter(dirname & "\" & SavePreset.tbName.Text & ".ap", False)
            s.WriteLine(SavePreset.tbDesc.Text)
            s.WriteLine("#start#")
            For I = 0 To readParameterList.Length - 1
                Wait(100)
                s.WriteLine(writPearameterList(I) & "," & bt.GetP(readParameterList(I), 1500))
            Next
            s.Close()
            firstLoad = True
            buildPresetList()
            firstLoad = False
        End If

    End Sub

    Private Sub cbPresets_SelectedIndexChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbPresets.SelectedIndexChanged
        Dim foundIt As Boolean = False
        Dim spl() As String
        Dim rdr As StreamReader = Nothing
        Dim pfile As String
        Dim s As String
        ' Both candidate paths come from the selected name; the application folder is tried first,
        ' then the user's.
        Dim d1 As String = Application.StartupPath & "\presets\" & cbPresets.SelectedItem & ".ap"
        Dim d2 As String = My.Computer.FileSystem.SpecialDirectories.MyDocuments.ToString & "\FSUPresets\" & cbPresets.SelectedItem & ".ap"
        ' Selections made while the list is being built are ignored.
        If firstLoad Then Exit Sub
        pfile = cbPresets.SelectedItem
        If MsgBox("Would you like to configure this unit to control a " & cbPresets.SelectedItem & "?", MsgBoxStyle.YesNo, "Reconfigure") = MsgBoxResult.No Then Exit Sub

        'open the preset file. Try the application's preset folder first
        Try
            rdr = New StreamReader(d1)
            foundIt = True
        Catch ex As Exception
        End Try

        If foundIt = False Then
            Try
                rdr = New StreamReader(d2)
                foundIt = True
            Catch ex As Exception
            End Try
        End If

        If foundIt = False Then
            MsgBox("There was a problem loading the " & cbPresets.SelectedItem & " preset.", MsgBoxStyle.Critical, "Load error")
            Exit Sub
        End If

        Me.TopLevelControl.Cursor = Cursors.WaitCursor
        UpdateTimer.Enabled = False
        bPickLogger.Enabled = True
        ' Preset lines are sent directly as write command and value, skipping the queue. The unit
        ' is then rebooted and reloaded, so the form shows the values it reports.
        bt.SetP("<unlock>", "")

        s = rdr.ReadLine
        ' The header is skipped as in Compare_Preset_File, and the same line filter applies below.
        Do Until (s = "#start#" Or rdr.EndOfStream)
            s = rdr.ReadLine
        Loop

        While Not (rdr.EndOfStream)
            s = rdr.ReadLine
            If s.Length > 2 Then
                If s.Substring(0, 1) <> "#" Then
                    spl = s.Split(",")
                    If spl.Count = 2 Then
                        Wait(100)
                        bt.SetP(spl(0), spl(1))
                    End If
                End If
            End If
        End While
        rdr.Close()
        APReboot()
        Populate()
        MsgBox(pfile & " preset set", MsgBoxStyle.Information, "Preset")
        Me.TopLevelControl.Cursor = Cursors.Default
    End Sub

    Private Sub cbIDRequired_CheckedChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbIDRequired.CheckedChanged
        add2ul("=", calcTokFlags.ToString)
        doExplain0()
    End Sub

    Private Sub cbSiteRequired_CheckedChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbSiteRequired.CheckedChanged
        add2ul("=", calcTokFlags.ToString)
        doExplain0()
    End Sub

    Private Sub cbClassRequired_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbClassRequired.CheckedChanged
        add2ul("=", calcTokFlags.ToString)
        doExplain0()
    End Sub

    Private Sub bPickLogger_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bPickLogger.Click
        If PickLogger.ShowDialog("") = Windows.Forms.DialogResult.OK Then PickLogger.Hide()
    End Sub


    ''' <summary>
    ''' The prestart due date is queued under _4 in myDateSerial form.
    ''' </summary>
    Private Sub DateTimePicker1_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpPreDue.ValueChanged
        Dim s As Integer
        s = myDateSerial(dtpPreDue.Value)
        add2ul("_4", CStr(s))
    End Sub

    ''' <summary>
    ''' Unchecking sends 0, which Populate reads back as prestart off; checking sends the picker's
    ''' date.
    ''' </summary>
    Private Sub cbPreEnabled_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbPreEnabled.CheckedChanged
        Dim s As Integer

        If cbPreEnabled.Checked Then
            dtpPreDue.Enabled = True
            s = myDateSerial(dtpPreDue.Value)
            add2ul("_4", CStr(s))
        Else
            dtpPreDue.Enabled = False
            add2ul("_4", CStr(0))
        End If

    End Sub
    ''' <summary>
    ''' Reads the firmware version with v up to three times, each after a 300 ms wait and with a
    ''' 3000 timeout. A reply longer than two characters that is not * is returned at once; after
    ''' three failures, * is returned.
    ''' </summary>
    Private Function GetFW() As String
        Dim tf As String = ""

        For I As Int16 = 0 To 2
            Wait(300)
            tf = bt.GetP("v", 3000)
            If tf.Length > 2 And tf <> "*" Then
                Return tf
            Else
                Wait(100)
            End If

        Next
        Return "*"
    End Function

End Class
