''' <summary>
''' Settings panel for an AirWay device reached through the shared `bt` link: `populate` reads each
''' setting with `bt.GetP` into the controls, and the control change handlers queue writes through
''' `add2ul`. `UpdateTimer_Tick` polls connection and I/O state, counts down `UpdateTO` and sends
''' the queued writes once edits stop, saving a text snapshot first. `updatelist` and `UpdateTO` are
''' the shared state between the handlers and the tick. Both `populate` and `Reboot` stop the timer
''' so its polling does not run during their blocking exchanges.
''' </summary>
Public Class AirWay
    ''' <summary>
    ''' Countdown in timer ticks until queued changes are sent; zero means nothing is pending.
    ''' </summary>
    Dim UpdateTO As Integer = 0
    ''' <summary>
    ''' Pending writes keyed by the uppercase command letter, holding the latest value for each key.
    ''' </summary>
    Dim updatelist As New System.Collections.Specialized.NameValueCollection
    Dim myzero As Integer
    Dim firmwareVersion As Single

    ''' <summary>
    ''' Every edit resets the countdown to 3, so sending waits until three ticks pass with no
    ''' further edits. Removing the old entry first keeps one value per key, the newest, so dragging
    ''' a combo across five items queues one write, not five.
    ''' </summary>
    Private Sub add2ul(ByVal cmd As String, ByVal valu As String)
        UpdateTO = 3
        If updatelist.Get(cmd) IsNot Nothing Then
            updatelist.Remove(cmd)
        End If
        updatelist.Add(cmd, valu)
    End Sub

    ''' <summary>
    ''' Snapshot goes to Documents\FSU_Configs\Airway-&lt;id&gt;.txt and overwrites any earlier file
    ''' for the same ID; if the file can't be opened, the save is silently skipped. Checkbox values
    ''' are written as True or False text.
    ''' </summary>
    Private Sub config2file()
        Dim myDocsPath As String = Environment.GetFolderPath(Environment.SpecialFolder.Personal)
        If Not System.IO.Directory.Exists(myDocsPath & "\FSU_Configs") Then
            System.IO.Directory.CreateDirectory(myDocsPath & "\FSU_Configs")
        End If

        Dim cfile As System.IO.StreamWriter
        Try
            cfile = New System.IO.StreamWriter(myDocsPath & "\FSU_Configs\Airway-" & tb_id.Text & ".txt")
        Catch
            Exit Sub : End Try

        cfile.WriteLine("ID:" & tb_id.Text)
        cfile.WriteLine("FW:" & tb_fw_ver.Text)
        cfile.WriteLine("Bound:" & tbBound.Text)
        cfile.WriteLine("binding1:" & COMBOX_Input1.SelectedIndex)
        cfile.WriteLine("binding2:" & COMBOX_Input2.SelectedIndex)
        cfile.WriteLine("binding3:" & COMBOX_Input3.SelectedIndex)
        cfile.WriteLine("binding4:" & COMBOX_Input4.SelectedIndex)
        cfile.WriteLine("Invert1:" & cb_Invert1.Checked)
        cfile.WriteLine("Invert2:" & cb_Invert2.Checked)
        cfile.WriteLine("Invert3:" & cb_Invert3.Checked)
        cfile.WriteLine("Invert4:" & cb_Invert4.Checked)
        cfile.Close()

    End Sub

    ''' <summary>
    ''' Reads use lowercase command letters and writes use uppercase ones; each read waits up to
    ''' 1500 and is spaced by wait(100).
    ''' </summary>
    Public Sub populate()
        Dim qty As Integer

        Dim st As String = ""
        Dim m As String

        wait(100)

        UpdateTimer.Enabled = False
        tb_id.Text = bt.GetP("i", 1500)
        wait(100)

        tb_fw_ver.Text = bt.GetP("v", 1500)
        wait(100)
        ' A reply of four characters or fewer means no bound unit. A longer one is matched,
        ' case-insensitively, against the known radio entries so a friendly name can be shown.
        m = bt.GetP("l", 1500)
        If m.Length > 4 Then
            m = m.ToUpper
            For i = 0 To bt.radios.Count - 1 Step 1
                st = bt.radios.Item(i).toupper
                If st.Contains(m) Then
                    Exit For
                End If
            Next
            ' Retested because `st` holds the last entry tried when the loop ends without a match,
            ' or is empty if there are no radios; either way the raw reply is shown.
            If st.Contains(m) Then
                tbBound.Text = GetBTName(st)
            Else
                tbBound.Text = m
            End If
        Else
            tbBound.Text = "Stand alone mode"
        End If
        wait(100)
        Try
            ' Val turns a non-numeric reply into 0. An index past the end of the 23-item list
            ' (above 22) falls back to 0, "Nothing".
            qty = Val(bt.GetP("h1", 1500))
        Catch
            qty = 0 : End Try
        If qty > COMBOX_Input1.Items.Count - 1 Then
            qty = 0
        End If
        COMBOX_Input1.SelectedIndex = qty
        wait(100)
        Try
            qty = Val(bt.GetP("h2", 1500))
        Catch
            qty = 0 : End Try
        If qty > COMBOX_Input2.Items.Count - 1 Then
            qty = 0
        End If
        COMBOX_Input2.SelectedIndex = qty
        wait(100)
        Try
            qty = Val(bt.GetP("h3", 1500))
        Catch
            qty = 0 : End Try
        If qty > COMBOX_Input3.Items.Count - 1 Then
            qty = 0
        End If
        COMBOX_Input3.SelectedIndex = qty
        wait(100)
        Try
            qty = Val(bt.GetP("h4", 1500))
        Catch
            qty = 0 : End Try
        If qty > COMBOX_Input4.Items.Count - 1 Then
            qty = 0
        End If
        COMBOX_Input4.SelectedIndex = qty
        wait(100)
        If (bt.GetP("w1", 1500) = "1") Then
            cb_Invert1.Checked = True
        Else
            cb_Invert1.Checked = False
        End If
        wait(100)
        If (bt.GetP("w2", 1500) = "1") Then
            cb_Invert2.Checked = True
        Else
            cb_Invert2.Checked = False
        End If
        wait(100)
        If (bt.GetP("w3", 1500) = "1") Then
            cb_Invert3.Checked = True
        Else
            cb_Invert3.Checked = False
        End If

        wait(100)
        If (bt.GetP("w4", 1500) = "1") Then
            cb_Invert4.Checked = True
        Else
            cb_Invert4.Checked = False
        End If
        ' Setting the controls above fired their change handlers, which queued every loaded value
        ' as a write. Clearing the queue drops those echoes so the device isn't sent back what it
        ' just reported. `UpdateTO` is left running, so the countdown still ends in a file save
        ' with nothing to send.
        config2file()
        updatelist.Clear()

        UpdateTimer.Enabled = True
    End Sub

    ''' <summary>
    ''' Sends "*" with an empty value, flushing before and after a two-second pause to discard
    ''' replies. The timer stays off afterwards until something re-enables it.
    ''' </summary>
    Public Sub Reboot()
        UpdateTimer.Enabled = False
        wait(100)
        bt.Flush()
        bt.SetP("*", "")
        wait(2000)
        bt.Flush()
    End Sub

    Private Sub doExit()
        Me.TopLevelControl.Cursor = Cursors.WaitCursor

        ' Pending changes get the countdown cut to one tick, and the tick is run at once to send them.
        If UpdateTO > 0 Then
            UpdateTO = 1
            ' Must come before the disable below, because the tick turns the timer back on when it
            ' finishes.
            UpdateTimer_Tick(Me, Nothing)
        End If

        UpdateTimer.Enabled = False

        KillTheApp()
        Me.TopLevelControl.Cursor = Cursors.Default
    End Sub

    Private Sub AirWay_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Disposed
        doExit()
    End Sub

    Private Sub AirWay_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        ' Chr(4) is the character Ctrl+D produces.
        If e.KeyChar = Chr(4) Then  ' ctrl-D
            term.Show()
        End If
    End Sub

    Private Sub AirWay_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' All four inputs share this list, so a stored or sent binding value is a position in it.
        ' For example, "North" is 5 and "Aux Limit 2" is 22.
        Dim slist() As String = New String() {"Nothing", "Output 1", "Output 2", "Output 3", "Output 4", "North", "South", "NS Fast", "East", "West", "EW Fast", "Up", "Down", "UD Fast", "Aux1", "Aux2", "Aux3", "Main Top Limit", "Aux Top Limit", "Main Side Pull", "Aux Side Pull", "Aux Limit 1", "Aux Limit 2"}

        COMBOX_Input1.Items.AddRange(slist)
        COMBOX_Input2.Items.AddRange(slist)
        COMBOX_Input3.Items.AddRange(slist)
        COMBOX_Input4.Items.AddRange(slist)

        Me.Text = "AirWay"
        UpdateTimer.Enabled = True
        AppActiveForm = "AirWay"

    End Sub

    Private Sub UpdateTimer_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles UpdateTimer.Tick
        Dim st As String
        Dim param As String

        ' Stopped for the whole tick, so the blocking calls and `DoEvents` below can't start a
        ' second tick on top of this one.
        UpdateTimer.Enabled = False

        If bt.GetP("c", 1500) = "1" Then
            lConnected.Text = "Connected"
            lConnected.ForeColor = Color.DarkGreen
        Else
            lConnected.Text = "Offline"
            lConnected.ForeColor = Color.DarkRed
        End If

        ' The reply lists active lines by digit: 1-4 are the inputs and 5-8 are the outputs. For
        ' example, "26" lights Input2 and Output2 and greys the rest.
        param = bt.GetP("p", 1500)

        If param.Contains("1") Then
            lInput1.BackColor = Color.Green
        Else
            lInput1.BackColor = Color.LightGray
        End If

        If param.Contains("2") Then
            lInput2.BackColor = Color.Green
        Else
            lInput2.BackColor = Color.LightGray
        End If

        If param.Contains("3") Then
            lInput3.BackColor = Color.Green
        Else
            lInput3.BackColor = Color.LightGray
        End If
        If param.Contains("4") Then
            lInput4.BackColor = Color.Green
        Else
            lInput4.BackColor = Color.LightGray
        End If
        If param.Contains("5") Then
            lOutput1.BackColor = Color.Green
        Else
            lOutput1.BackColor = Color.LightGray
        End If
        If param.Contains("6") Then
            lOutput2.BackColor = Color.Green
        Else
            lOutput2.BackColor = Color.LightGray
        End If

        If param.Contains("7") Then
            lOutput3.BackColor = Color.Green
        Else
            lOutput3.BackColor = Color.LightGray
        End If

        If param.Contains("8") Then
            lOutput4.BackColor = Color.Green
        Else
            lOutput4.BackColor = Color.LightGray
        End If

        ' With no new edits, the queue is sent on the third tick after the last change; any edit
        ' in between restarts the count at 3.
        If (UpdateTO > 0) Then
            UpdateTO -= 1
            If (UpdateTO = 0) Then
                wait(1000)
                config2file()
                ' A copy is sent and the live queue is emptied first, so edits made while
                ' `DoEvents` runs are queued for a later send rather than lost or mixed into this
                ' loop.
                Dim sendlist As New System.Collections.Specialized.NameValueCollection(updatelist)
                updatelist.Clear()
                For i As Integer = 0 To sendlist.Count - 1
                    Me.Text = "AirWay..."
                    Application.DoEvents()
                    st = sendlist.Keys.Item(i).ToString
                    param = sendlist.Item(i).ToString
                    ' One command per entry with a one-second gap, for example "H2" with "5" after
                    ' Input2 is set to North.
                    bt.SetP(st, param)
                    wait(1000)
                    Me.Text = "AirWay"
                Next
            End If
        End If

        UpdateTimer.Enabled = True
    End Sub

    Private Sub tb_id_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tb_id.TextChanged
        ' Fires on each keystroke; the countdown collapses typing into one write of the final
        ' text.
        add2ul("I", tb_id.Text)
    End Sub

    Private Sub COMBOX_Input1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles COMBOX_Input1.SelectedIndexChanged
        ' The integer index becomes the value text, for example "0" for "Nothing".
        add2ul("H1", COMBOX_Input1.SelectedIndex)
    End Sub

    Private Sub COMBOX_Input2_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles COMBOX_Input2.SelectedIndexChanged
        add2ul("H2", COMBOX_Input2.SelectedIndex)
    End Sub

    Private Sub COMBOX_Input3_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles COMBOX_Input3.SelectedIndexChanged
        add2ul("H3", COMBOX_Input3.SelectedIndex)
    End Sub

    Private Sub COMBOX_Input4_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles COMBOX_Input4.SelectedIndexChanged
        add2ul("H4", COMBOX_Input4.SelectedIndex)
    End Sub

    Private Sub cb_Invert1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cb_Invert1.CheckedChanged
        If (cb_Invert1.Checked) Then
            add2ul("W1", "1")
        Else
            add2ul("W1", "0")
        End If
    End Sub

    Private Sub cb_Invert2_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cb_Invert2.CheckedChanged
        If (cb_Invert2.Checked) Then
            add2ul("W2", "1")
        Else
            add2ul("W2", "0")
        End If
    End Sub

    Private Sub cb_Invert3_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cb_Invert3.CheckedChanged
        If (cb_Invert3.Checked) Then
            add2ul("W3", "1")
        Else
            add2ul("W3", "0")
        End If
    End Sub

    Private Sub cb_Invert4_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cb_Invert4.CheckedChanged
        If (cb_Invert4.Checked) Then
            add2ul("W4", "1")
        Else
            add2ul("W4", "0")
        End If
    End Sub


    Private Sub b_Bound_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles b_Bound.Click

        ' The dialog result is only used to hide the picker.
        If PickLogger.ShowDialog("") = Windows.Forms.DialogResult.OK Then
            PickLogger.Hide()
        End If
    End Sub
End Class
