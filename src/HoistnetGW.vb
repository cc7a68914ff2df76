''' <summary>
''' Mirrors a unit's settings and live readings. populate reads each parameter code into its field,
''' and each field's TextChanged handler queues the new value through add2ul. updatetimer_Tick polls
''' only the readings for the page selected in tc, and counts down UpdateTO so that a burst of edits
''' is sent once, after config2file has saved a text copy. Because populate's own writes fire the
''' TextChanged handlers, populate holds the timer off while it runs and clears the queue at the
''' end. Closing the form flushes any pending queue first.
''' </summary>
Public Class HoistnetGW
    Dim dac1Scale As Double
    Dim dac1Offset As Double
    Dim dac2Scale As Double
    ''' <summary>
    ''' Countdown, in timer ticks, before queued changes are sent; 0 means nothing is pending.
    ''' </summary>
    Dim UpdateTO As Integer = 0
    ''' <summary>
    ''' Pending writes keyed by parameter code as text; add2ul keeps at most one value per code, the
    ''' latest.
    ''' </summary>
    Dim updatelist As Collections.Specialized.NameValueCollection = New Collections.Specialized.NameValueCollection
    Dim tt2 As System.Windows.Forms.ToolTip = New System.Windows.Forms.ToolTip()


    ' add2ul adds configuration items to the list of entries to be sent to the unit
    ' basic reason is to eliminate writing to flash more than necessary
    Private Sub add2ul(ByVal cmd As Integer, ByVal valu As String)
        ' Each edit restarts the countdown, so typing several characters produces one write rather
        ' than one per keystroke.
        UpdateTO = 4
        ' NameValueCollection.Add would join a second value for an existing key with a comma, so
        ' the old entry is removed first and the latest value wins.
        If updatelist.Get(cmd.ToString) Is Nothing Then
        Else
            updatelist.Remove(CStr(cmd))
        End If
        updatelist.Add(cmd.ToString, valu)
    End Sub
    ' the list of items needing to change is written to a file as a backup and
    ' then written to the unit to ensure written to non-volatile memory
    Private Sub config2file()
        Dim fileName As String
        Dim myDocs As String
        Dim fid As IO.StreamWriter
        myDocs = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)
        ' Creates Documents\FSU_Configs on first use so the StreamWriter below has a folder to
        ' write into.
        If IO.Directory.Exists(myDocs & "\FSU_Configs") Then
        Else
            IO.Directory.CreateDirectory(myDocs & "\FSU_Configs")
        End If
        ' One file per unit id, overwritten on each flush; it holds a snapshot of five form
        ' fields, not the queued list itself.
        fileName = myDocs & "\FSU_Configs\Airway2-" & tb_id.Text & ".txt"
        Try
            fid = New IO.StreamWriter(fileName)
        Catch
            ' If the file cannot be opened the backup is skipped silently; the caller still goes
            ' on to send the queue to the unit.
            Exit Sub
        End Try
        fid.WriteLine("ID:" & tb_id.Text)
        fid.WriteLine("FW:" & tb_fw_ver.Text)
        fid.WriteLine("Bound:" & tbBound1.Text)
        fid.WriteLine("Bound2:" & tbBound2.Text)
        fid.WriteLine("FormatStr:" & tbFormatString.Text)
        fid.Close()
    End Sub

    Public Sub populate()
        Dim snum As String
        Dim sx As String = ""
        Dim qq As Integer
        Me.Cursor = Cursors.WaitCursor
        ' Holds off tc and the poll timer so that no tick's requests interleave with these reads.
        tc.Enabled = False
        updatetimer.Enabled = False
        tb_id.Text = bt.doGet(1, 1500)
        Wait(100)
        tb_fw_ver.Text = bt.doGet(2, 1500)
        Wait(100)
        tbFormatString.Text = bt.doGet(60, 1500)
        Wait(100)
        ' Codes 15 and 25 are stored as hundredths: 400 from the unit shows as 4.0, and the
        ' TextChanged handlers multiply by 100 on the way back.
        tbOut1Zero.Text = (bt.doGetNum(15) / 100).ToString("0.0")
        Wait(100)
        tbOut2Zero.Text = (bt.doGetNum(25) / 100).ToString("0.0")

        Wait(100)
        snum = bt.doGet(50, 1500)
        ' Values of 4 characters or fewer, such as the "." the factory reset writes, count as no
        ' binding; an empty channel 1 also disables b_Bound2.
        If snum.Length > 4 Then
            snum = snum.ToUpper
            ' Searches bt.radios case-insensitively for an entry containing the stored value and
            ' shows GetBTName of that entry, otherwise the raw value; with an empty list sx stays
            ' "" and the raw value is used.
            For qq = 0 To bt.radios.Count - 1
                sx = bt.radios.Item(qq).toupper
                If sx.Contains(snum) Then Exit For
            Next
            If sx.Contains(snum) Then
                tbBound1.Text = GetBTName(sx)
            Else
                tbBound1.Text = snum
            End If
        Else
            tbBound1.Text = ""
            b_Bound2.Enabled = False
        End If
        Wait(100)
        snum = bt.doGet(51, 1500)
        If snum.Length > 4 Then
            snum = snum.ToUpper
            For qq = 0 To bt.radios.Count - 1
                sx = bt.radios.Item(qq).toupper
                If sx.Contains(snum) Then Exit For
            Next
            If sx.Contains(snum) Then
                tbBound2.Text = GetBTName(sx)
            Else
                tbBound2.Text = snum
            End If
        Else
            tbBound2.Text = ""
        End If

        Wait(100)
        ' Code 61 is 1-based while cbBaud is 0-based, so 4 selects index 3; a reply of 0 gives -1,
        ' which clears the selection, and values past the list leave it unchanged.
        qq = CInt(bt.doGetNum(61)) - 1
        If qq < cbBaud.Items.Count Then cbBaud.SelectedIndex = qq

        Wait(100)
        TextBox8.Text = bt.doGetNum(26).ToString("0.0")

        Wait(100)
        tbOut1FSMa.Text = bt.doGetNum(16).ToString("0.0")

        ' Filling the boxes above fired their TextChanged handlers and queued every value;
        ' clearing here drops those echoes so that only later user edits are written back.
        updatelist.Clear()
        updatetimer.Enabled = True
        Me.Cursor = Cursors.Default
        tc.Enabled = True
    End Sub

    Private Sub HoistnetGW_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        Me.TopLevelControl.Cursor = Cursors.WaitCursor
        ' Setting the countdown to 1 and running the tick at once sends any queued changes instead
        ' of waiting out the full delay.
        If UpdateTO > 0 Then
            UpdateTO = 1
            updatetimer_Tick(Me, Nothing)
        End If
        ' Stopped after the forced flush so no further tick runs against a disposed form.
        updatetimer.Enabled = False
        KillTheApp()
        Me.TopLevelControl.Cursor = Cursors.Default
    End Sub

    Private Sub HoistnetGW_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' vbEot is character 4, typed as Ctrl+D; polling stops and term opens, and the tick
        ' handler returns early without re-enabling the timer while term is visible.
        If e.KeyChar = vbEot Then
            updatetimer.Enabled = False
            Call Wait(500)
            updatetimer.Enabled = False
            term.Show()
        End If
    End Sub

    Private Sub HoistnetGW_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = "HoistNet Gateway"
        updatetimer.Enabled = True
        AppActiveForm = "HoistnetGW"
        ' The tooltip appears 200 ms after hovering over the manual icon.
        tt2.SetToolTip(pbManual, "Installation manual")
        tt2.Active = True
        tt2.InitialDelay = 200

    End Sub

    Private Sub updatetimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles updatetimer.Tick
        ' Disabled on entry so that a slow pass, or re-entry through DoEvents in the flush loop,
        ' cannot start another tick; it is re-enabled at the end only while bt.ConnectedDevice is
        ' non-empty.
        updatetimer.Enabled = False
        If term.Visible = True Then Exit Sub
        Dim n, i As Integer
        Dim cmd As String
        Dim sv As String
        Dim sng As Single
        ' Only the readings for the page selected in tc are polled each tick.
        If tc.SelectedIndex = 0 Then
            'channel 1 
            If tbBound1.Text <> "" Then
                b_Bound2.Enabled = True
                cmd = bt.doGet(54, 1500)
                ' Status codes 0 to 4 map to text; any other reply leaves the previous text in
                ' place.
                Select Case cmd
                    Case "0"
                        tbBTStatus1.Text = "Disconnected"
                    Case "1"
                        tbBTStatus1.Text = "Connecting"
                    Case "2"
                        tbBTStatus1.Text = "Waiting"
                    Case "3"
                        tbBTStatus1.Text = "Online"
                    Case "4"
                        tbBTStatus1.Text = "Hanging up"
                End Select
            Else
                tbBTStatus1.Text = ""
                b_Bound2.Enabled = False
            End If
            Wait(100)
            If tbBound2.Text <> "" Then
                cmd = bt.doGet(55, 1500)
                Select Case cmd
                    Case "0"
                        tbBTStatus2.Text = "Disconnected"
                    Case "1"
                        tbBTStatus2.Text = "Connecting"
                    Case "2"
                        tbBTStatus2.Text = "Waiting"
                    Case "3"
                        tbBTStatus2.Text = "Online"
                    Case "4"
                        tbBTStatus2.Text = "Hanging up"
                End Select
            Else
                tbBTStatus2.Text = ""
            End If
            Wait(100)

        End If

        If tc.SelectedIndex = 1 Then
            ' Analog 1
            Try
                ' Code 17 is in tenths of a mA, and the bar is capped at 20, so a raw 235 shows
                ' 23.5 in the box and 20 on the bar; any conversion or range error just skips the
                ' display for this tick.
                sng = bt.doGetNum(17) / 10
                tbOut1mA.Text = sng.ToString("0.0")
                If sng > 20 Then sng = 20
                pbOut1.Value = sng
            Catch
            End Try
            cmd = bt.doGet(56, 1500)
            ' A non-numeric reply leaves the load box unchanged.
            If myIsNumeric(cmd) Then
                sng = CDbl(cmd)
                tbLoad1.Text = sng.ToString("0")
            End If
        End If

        If tc.SelectedIndex = 2 Then
            Try
                ' Same tenths-of-a-mA scaling and cap at 20 as channel 1, using code 27.
                sng = bt.doGetNum(27) / 10
                tbOut2Ma.Text = sng.ToString("0.0")
                If sng > 20 Then sng = 20
                pbOut2.Value = sng
            Catch
            End Try
            cmd = bt.doGet(57, 1500)
            If myIsNumeric(cmd) Then
                sng = CDbl(cmd)
                tbLoad2.Text = sng.ToString("0")
            End If
        End If

        If tc.SelectedIndex = 3 Then
            tb485Out.Text = bt.doGet(62, 1500)
        End If

        ' add2ul sets the countdown to 4, so the first three ticks after the last edit only
        ' decrement it and the fourth saves and sends.
        If UpdateTO > 0 Then
            UpdateTO -= 1
            If UpdateTO = 0 Then
                config2file()   'save to a file

                ' Takes the first entry, removes it, then sends it, so entries queued by edits
                ' during DoEvents go out in the same pass; the title shows "..." while each write
                ' is in progress.
                Do While updatelist.Count > 0
                    Me.Text = "HoistNet GateWay..."
                    Application.DoEvents()
                    If updatelist.Count = 0 Then Exit Do
                    n = updatelist.Keys(0).ToString
                    sv = updatelist(0).ToString()
                    updatelist.Remove(n)
                    bt.doSet(n, sv)
                    Wait(100)
                    Me.Text = "HoistNet GateWay"
                Loop
                updatelist.Clear()
            End If
        End If
        If bt.ConnectedDevice <> "" Then updatetimer.Enabled = True
    End Sub

    Private Sub b_Bound_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles b_Bound.Click
        ' On OK the dialog is only hidden.
        If PickLogger.ShowDialog("chan1") = Windows.Forms.DialogResult.OK Then
            PickLogger.Hide()
        End If
    End Sub

    Private Sub b_Bound2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles b_Bound2.Click
        If PickLogger.ShowDialog("chan2") = Windows.Forms.DialogResult.OK Then
            PickLogger.Hide()
        End If
    End Sub

    Private Sub tbFormatString_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbFormatString.TextChanged
        add2ul(60, tbFormatString.Text)
    End Sub

    Private Sub tb_id_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tb_id.TextChanged
        add2ul(1, tb_id.Text)
    End Sub

    Private Sub tbOut1Zero_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbOut1Zero.TextChanged
        Dim dbl As Double
        Try
            ' Text is converted implicitly, and non-numeric text throws, so nothing is queued;
            ' "4.0" becomes 400, matching populate's division by 100.
            dbl = tbOut1Zero.Text * 100
        Catch ex As Exception
            Exit Sub
        End Try
        add2ul(15, CInt(dbl).ToString)
    End Sub

    Private Sub tbOut2Zero_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbOut2Zero.TextChanged
        Dim dbl As Double
        Try
            dbl = tbOut2Zero.Text * 100
        Catch ex As Exception
            Exit Sub
        End Try
        add2ul(25, CInt(dbl).ToString)
    End Sub

    Private Sub TextBox8_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox8.TextChanged
        Dim dbl As Double
        Try
            ' Sent unscaled, unlike the zero values; populate shows code 26 with one decimal.
            dbl = TextBox8.Text
        Catch ex As Exception
            Exit Sub
        End Try
        add2ul(26, dbl.ToString)
    End Sub

    Private Sub tbOut1FSMa_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbOut1FSMa.TextChanged
        Dim dbl As Double
        Try
            ' Sent unscaled like code 26; text that does not convert to a number is not queued.
            dbl = tbOut1FSMa.Text
        Catch ex As Exception
            Exit Sub
        End Try
        add2ul(16, dbl.ToString)
    End Sub

    Private Sub tb_fw_ver_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles tb_fw_ver.MouseDoubleClick
        ' Shift+double-click writes a fixed set of defaults, pausing 100 ms after each write, then
        ' calls populate to reload the form, which also clears the queue its own writes filled.
        If My.Computer.Keyboard.ShiftKeyDown Then
            If MsgBox("Restore factory defaults?", MsgBoxStyle.Question + MsgBoxStyle.OkCancel, "Reset HoistnetGW") <> MsgBoxResult.Ok Then Exit Sub
            bt.doSet(1, "Unconfigured")
            Wait(100)
            bt.doSet(12, "0")
            Wait(100)
            bt.doSet(13, "9.802")
            Wait(100)
            bt.doSet(14, "-4.418")
            Wait(100)
            bt.doSet(15, "40")
            Wait(100)
            bt.doSet(16, "0.001")
            Wait(100)
            bt.doSet(22, "0")
            Wait(100)
            bt.doSet(23, "9.802")
            Wait(100)
            bt.doSet(24, "-4.418")
            Wait(100)
            bt.doSet(25, "40")
            Wait(100)
            bt.doSet(26, "0.001")
            Wait(100)
            bt.doSet(50, ".")
            Wait(100)
            bt.doSet(51, ".")
            Wait(100)
            bt.doSet(52, "?1")
            Wait(100)
            bt.doSet(53, "?1")
            Wait(100)
            bt.doSet(60, "Testing")
            Wait(100)
            bt.doSet(61, "4")
            Wait(100)
            bt.doSet(100, "0")
            Wait(100)
            populate()
            MsgBox("Reset Complete", MsgBoxStyle.Information)
        End If
    End Sub

    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbManual.Click
        ' Opens the manual from the doc folder beside the executable with the application
        ' registered for PDF files.
        System.Diagnostics.Process.Start(Application.StartupPath & "\doc\HoistnetGW.pdf")
    End Sub

End Class
