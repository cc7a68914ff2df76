' Loads a device's settings over bt into this form, writes a text snapshot of them to the user's
' Documents folder, and describes in words how the active zone's limit contacts behave. Populate
' does the loading: it stops updateTimer, reads each parameter and fills the matching controls,
' skipping or hiding features the firmware version cannot support. At the end it clears
' updatelist, writes the snapshot through config2File and restarts the timer. add2ul queues
' pending setting changes keyed by command, and average20 averages twenty load readings for
' callers that need a steady value.
Partial Public Class MaxoutDX
    Inherits System.Windows.Forms.Form



    ''' <summary>
    ''' Builds the sentence from currentZone, currentLLimit, currentRLimit and displayUnits; with
    ''' rbNC checked the contacts are said to open on overload, otherwise to close.
    ''' </summary>
    Private Sub updateExplain()
        tbExplain.Text = "Zone " & currentZone & " is active. " & vbCrLf & "The contacts will "
        If rbNC.Checked Then
            tbExplain.AppendText("open ")
        Else
            tbExplain.AppendText("close ")
        End If
        tbExplain.AppendText("if the load on this device exceeds " & currentLLimit & displayUnits)
        ' The summing clause appears only when summing is on and at least one HoistNet flag is
        ' set; with both set it reads "load from A and the load from B exceeds ...".
        If (cbSum.Checked And (currentH1 Or currentH2)) Then
            tbExplain.AppendText(" or the sum of the local load and the load from ")
            If currentH1 Then tbExplain.AppendText(tbHoistNet1.Text)
            If currentH2 Then
                If currentH1 Then tbExplain.AppendText(" and the load from ")
                tbExplain.AppendText(tbHoistNet2.Text)
            End If
            tbExplain.AppendText(" exceeds " & currentRLimit & displayUnits)
        End If
    End Sub

    ''' <summary>
    ''' States 1 and 2 show as connecting and 3 to 5 as online; any value outside 0 to 5 leaves the
    ''' box's text unchanged.
    ''' </summary>
    Private Sub updateHNStatus(ByRef statTB As TextBox, state As Integer)
        Select Case state
            Case 0
                statTB.Text = "disconnected"
            Case 1, 2
                statTB.Text = "connecting"
            Case 3, 4, 5
                statTB.Text = "online"
        End Select

    End Sub

    ''' <summary>
    ''' Each call resets updateTO to 4, so every new change restarts that count.
    ''' </summary>
    Private Sub add2ul(cmd As String, valu As String)
        updateTO = 4
        ' Removing an existing entry first keeps a single, latest value per command rather than
        ' depending on how Add treats a key already present.
        If Not updatelist.Get(cmd) Is Nothing Then
            updatelist.Remove(cmd)
        End If
        updatelist.Add(cmd, valu)
    End Sub


    ''' <summary>
    ''' The file name comes from the equipment ID, so each device keeps one snapshot that is
    ''' overwritten on every save.
    ''' </summary>
    Private Sub config2File()
        Dim sfn As String
        Dim cf As IO.StreamWriter

        sfn = System.Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)
        If Not IO.Directory.Exists(sfn & "\FSU_Configs") Then
            IO.Directory.CreateDirectory(sfn & "\FSU_Configs")
        End If

        ' If the writer cannot be created (for example, the ID holds characters not allowed in a
        ' path), the snapshot is silently skipped.
        Try
            cf = New IO.StreamWriter(sfn & "\FSU_Configs\MaxOutDX-" & tb_Equipment_ID.Text & ".txt")
        Catch
            Exit Sub
        End Try
        cf.WriteLine("ID:" & tb_Equipment_ID.Text)
        cf.WriteLine("FW:" & tb_FW.Text)
        cf.WriteLine("cal:" & cal.ToString)
        cf.WriteLine("zero:" & zero.ToString)
        cf.WriteLine("Input:" & cbInputType.SelectedItem)
        cf.WriteLine("bound1:" & tbHoistNet1.Text)
        cf.WriteLine("bound2:" & tbHoistNet2.Text)
        cf.WriteLine("overload1:" & tbzone1.Text)
        cf.WriteLine("combined1:" & tbzone1c.Text)
        ' A zone's HoistNet lines are written only when checked, so readers must treat a missing
        ' line as unchecked.
        If cbzone1h1.Checked Then cf.WriteLine("zone1 HoistNet#1")
        If cbzone1h2.Checked Then cf.WriteLine("zone1 HoistNet#2")
        cf.WriteLine("overload2:" & tbzone2.Text)
        cf.WriteLine("combined2:" & tbzone2c.Text)
        If cbzone2h1.Checked Then cf.WriteLine("zone2 HoistNet#1")
        If cbzone2h2.Checked Then cf.WriteLine("zone2 HoistNet#2")
        cf.WriteLine("overload3:" & tbzone3.Text)
        cf.WriteLine("combined3:" & tbzone3c.Text)
        If cbzone3h1.Checked Then cf.WriteLine("zone3 HoistNet#1")
        If cbzone3h2.Checked Then cf.WriteLine("zone3 HoistNet#2")
        cf.WriteLine("overload4:" & tbZone4.Text)
        cf.WriteLine("combined4:" & tbzone4c.Text)
        If cbzone4h1.Checked Then cf.WriteLine("zone4 HoistNet#1")
        If cbzone4h2.Checked Then cf.WriteLine("zone4 HoistNet#2")
        cf.WriteLine("overload5:" & tbzone5.Text)
        cf.WriteLine("combined5:" & tbzone5c.Text)
        If cbzone5h1.Checked Then cf.WriteLine("zone5 HoistNet#1")
        If cbzone5h2.Checked Then cf.WriteLine("zone5 HoistNet#2")
        cf.WriteLine("overload6:" & tbzone6.Text)
        cf.WriteLine("combined6:" & tbzone6c.Text)
        If cbzone6h1.Checked Then cf.WriteLine("zone6 HoistNet#1")
        If cbzone6h2.Checked Then cf.WriteLine("zone6 HoistNet#2")
        cf.WriteLine("combined load:" & tbCLL.Text)
        cf.WriteLine("email:" & tbEmail.Text)
        If cbSum.Checked Then cf.WriteLine("Load Summing Enabled") Else cf.WriteLine("Load Summing Disabled")

        If rbNC.Checked Then
            cf.WriteLine("Limit contacts normally closed")
        Else
            cf.WriteLine("Limit contacts normally open")
        End If
        ' Uses the same version test as Populate, so traffic-light limits are saved only when
        ' their controls were loaded.
        If fwVersion > 21.21 Then
            cf.Write("Traffic Lite limit 1:" & tbTLLoad1.Text)
            If rbTLNC1.Checked Then cf.WriteLine(", N/C") Else cf.WriteLine(", N/O")
            cf.Write("Traffic Lite limit 2:" & tbTLLoad2.Text)
            If rbTLNC2.Checked Then cf.WriteLine(", N/C") Else cf.WriteLine(", N/O")
            cf.Write("Traffic Lite limit 3:" & tbTLLoad3.Text)
            If rbTLNC3.Checked Then cf.WriteLine(", N/C") Else cf.WriteLine(", N/O")
        End If
        cf.Close()

    End Sub

    Sub Populate()
        Dim temp As String
        Dim tlb As String
        Dim btn As String = ""
        Dim i As Integer

        ' The short wait gives the device link time to settle before the first reads.
        globals.AppActiveForm = "MaxoutDX"
        Wait(100)

        cload.Visible = False
        sumOff = 0
        ' The timer stays off while the controls are filled and is restarted only at the end of
        ' this method.
        updateTimer.Enabled = False

        tb_Equipment_ID.Text = bt.doGet(1, 1500)
        tb_FW.Text = bt.doGet(2, 1500)

        ' Firmware text that is not a number gives version 0, which hides every version-gated
        ' group below.
        Try
            fwVersion = CDbl(tb_FW.Text)
        Catch ex As Exception
            fwVersion = 0
        End Try

        If bt.doGet(18, 1500) = "0" Then rbNC.Checked = True Else rbNO.Checked = True

        ' Retries while the device replies "*", up to five reads; once five reads have been made,
        ' temp is forced to "1" whatever the last reply was.
        i = 0
        Do
            temp = bt.doGet(10, 1500)
            Wait(100)
            i += 1
        Loop While temp = "*" And i < 5

        If i > 4 Then
            temp = "1"
        End If
        ' Device codes map to list positions out of order, for example "4" to 5 and "7" to 3;
        ' codes not listed leave the selection unchanged.
        If temp = "1" Then cbInputType.SelectedIndex = 0
        If temp = "2" Then cbInputType.SelectedIndex = 1
        If temp = "3" Then cbInputType.SelectedIndex = 2
        If temp = "4" Then cbInputType.SelectedIndex = 5
        If temp = "5" Then cbInputType.SelectedIndex = 8
        ' Only input type 6 enables the HoistNet group and disables load summing; every other
        ' value disables the group and enables summing.
        If temp = "6" Then cbInputType.SelectedIndex = 7 : gbHoistNet.Enabled = True : cbSum.Enabled = False Else gbHoistNet.Enabled = False : cbSum.Enabled = True
        If temp = "7" Then cbInputType.SelectedIndex = 3
        If temp = "8" Then cbInputType.SelectedIndex = 4
        If temp = "10" Then cbInputType.SelectedIndex = 6

        ' The baud panel shows only for list position 3, that is device code "7".
        pBaud.Visible = cbInputType.SelectedIndex = 3

        ' A baud index above 7 falls back to 0.
        i = CInt(bt.doGetNum(80))
        If i > 7 Then i = 0
        cbBaud.SelectedIndex = i

        bt.doSet(50, myGetDate)
        tlb = bt.doGet(70, 1500)
        ' Addresses of four characters or fewer mean no binding. Longer ones are matched as
        ' substrings against known radios. After the loop, btn holds the last radio tried (or ""
        ' when there are none), so the test is repeated: a match shows the radio's name, otherwise
        ' the raw uppercase address.
        If tlb.Length > 4 Then
            tlb = tlb.ToUpper
            For i = 0 To bt.radios.Count - 1
                btn = bt.radios(i).toupper()
                If btn.Contains(tlb) Then Exit For
            Next
            If btn.Contains(tlb) Then tbHoistNet1.Text = GetBTName(btn) Else tbHoistNet1.Text = tlb
        Else
            tbHoistNet1.Text = "Unbound"
        End If

        If fwVersion > 21.75 Then
            gbUnits.Visible = True
            rbmlb.Checked = (bt.doGet(51, 1500) = "1")
            updateUnits()
        Else
            gbUnits.Visible = False
        End If

        tlb = bt.doGet(71, 1500)
        If tlb.Length > 4 Then
            tlb = tlb.ToUpper
            For i = 0 To bt.radios.Count - 1
                btn = bt.radios(i).toupper()
                If btn.Contains(tlb) Then Exit For
            Next
            If btn.Contains(tlb) Then tbHoistNet2.Text = GetBTName(btn) Else tbHoistNet2.Text = tlb
        Else
            tbHoistNet2.Text = "Unbound"
        End If

        tbCLL.Text = bt.doGet(19, 1500)

        If bt.doGet(74, 1500) = "0" Then cbSum.Checked = False Else cbSum.Checked = True

        If bt.doGet(23, 1500) = "1" Then rbDC.Checked = True Else rbAC.Checked = True

        tbzone1.Text = bt.doGet(40, 1500)
        tbzone2.Text = bt.doGet(41, 1500)
        tbzone3.Text = bt.doGet(42, 1500)
        tbZone4.Text = bt.doGet(43, 1500)
        tbzone5.Text = bt.doGet(44, 1500)
        tbzone6.Text = bt.doGet(45, 1500)
        If fwVersion > 20.7 Then
            pCLL.Visible = False
            tbzone1c.Text = bt.doGet(60, 1500)
            tbzone2c.Text = bt.doGet(61, 1500)
            tbzone3c.Text = bt.doGet(62, 1500)
            tbzone4c.Text = bt.doGet(63, 1500)
            tbzone5c.Text = bt.doGet(64, 1500)
            tbzone6c.Text = bt.doGet(65, 1500)
            ' Each zone's reply is a bitmask: bit 1 selects HoistNet 1 and bit 2 HoistNet 2, so 3
            ' checks both. A failed read leaves that zone's boxes as they were.
            Try
                i = CInt(bt.doGetNum(81))
                cbzone1h1.Checked = (i And 1) > 0
                cbzone1h2.Checked = (i And 2) > 0
            Catch ex As Exception
            End Try
            Try
                i = CInt(bt.doGetNum(82))
                cbzone2h1.Checked = (i And 1) > 0
                cbzone2h2.Checked = (i And 2) > 0
            Catch ex As Exception
            End Try
            Try
                i = CInt(bt.doGetNum(83))
                cbzone3h1.Checked = (i And 1) > 0
                cbzone3h2.Checked = (i And 2) > 0
            Catch ex As Exception
            End Try
            Try
                i = CInt(bt.doGetNum(84))
                cbzone4h1.Checked = (i And 1) > 0
                cbzone4h2.Checked = (i And 2) > 0
            Catch ex As Exception
            End Try
            Try
                i = CInt(bt.doGetNum(85))
                cbzone5h1.Checked = (i And 1) > 0
                cbzone5h2.Checked = (i And 2) > 0
            Catch ex As Exception
            End Try
            Try
                i = CInt(bt.doGetNum(86))
                cbzone6h1.Checked = (i And 1) > 0
                cbzone6h2.Checked = (i And 2) > 0
            Catch ex As Exception
            End Try
            loadSumEnables()


            ' Inside this branch, the warning fires only for versions above 20.7 and below 20.8.
            If cbSum.Checked AndAlso (fwVersion < 20.8) Then
                MsgBox("Please apply the latest firmware update before using load summation.", MsgBoxStyle.Exclamation)
            End If
            tbExplain.Visible = True
        Else
            tbExplain.Visible = False
        End If
        If fwVersion > 21.21 Then
            gbTrafficLite.Visible = True
            tbTLLoad1.Text = bt.doGet(66, 1500)
            tbTLLoad2.Text = bt.doGet(67, 1500)
            tbTLLoad3.Text = bt.doGet(68, 1500)
            ' Bits 1, 2 and 4 set normally closed for outputs 1 to 3; for example 5 makes outputs
            ' 1 and 3 N/C and output 2 N/O.
            i = CInt(bt.doGetNum(69))
            rbTLNC1.Checked = (i And 1) > 0
            rbTLNC2.Checked = (i And 2) > 0
            rbTLNC3.Checked = (i And 4) > 0
            rbTLNO1.Checked = Not rbTLNC1.Checked
            rbTLNO2.Checked = Not rbTLNC2.Checked
            rbTLNO3.Checked = Not rbTLNC3.Checked
        Else
            gbTrafficLite.Visible = False
        End If


        tbCLL.Text = bt.doGet(46, 1500)
        zero = CInt(bt.doGetNum("15"))
        cal = bt.doGetNum("14")
        filterLoad(bt.doGetNum(11), True)
        ' Entries queued before this point are discarded, then the snapshot is written from the
        ' freshly loaded controls.
        updatelist.Clear()
        config2File()
        updateTimer.Enabled = True
    End Sub


    ''' <summary>
    ''' Collects twenty readings whose magnitude exceeds 10, waiting 100 ms before each, so it takes
    ''' at least two seconds. Readings of magnitude 10 or less count as errors, and a sixth error
    ''' throws.
    ''' </summary>
    Private Function average20() As Long
        Dim j As Integer
        Dim r As Integer
        Dim x As Long
        Dim errs As Integer

        x = 0
        j = 0
        errs = 0
        Do While j < 20
            Wait(100)
            r = CInt(bt.doGetNum(13))
            If Math.Abs(r) > 10 Then
                j += 1
                x += r
            Else
                errs += 1
                If errs > 5 Then Throw New Exception("Error reading load")
            End If
        Loop
        ' The division gives a Double that is rounded to Long with banker's rounding, so a sum of
        ' 2010 gives 100.5 and returns 100.
        average20 = x / 20
    End Function

End Class
