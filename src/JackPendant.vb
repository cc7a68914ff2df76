' A settings form for a pendant that reads the device's values over bt, lets the user edit them,
' and writes the changes back in batches. Each edit goes into updatelist under its command number
' and resets the UpdateTO countdown. UpdateTimer_Tick counts that down and, when it reaches zero,
' saves a text summary, sends every queued command, and re-reads the battery, descriptor and jack
' count. initialupdate marks the stretch in which populate fills the controls, so those changes
' are not sent back. Closing the form or disposing it first forces any pending flush.
Imports System.IO

Public Class JackPendant
    ''' <summary>
    ''' Countdown in timer ticks until queued edits are sent; zero means no flush is pending.
    ''' </summary>
    Dim UpdateTO As Integer = 0
    ''' <summary>
    ''' Pending writes keyed by command number as text; add2ul keeps one value per key, and the
    ''' latest edit wins.
    ''' </summary>
    Dim updatelist As New Specialized.NameValueCollection
    Dim tt2 As New ToolTip
    Dim stemp As String
    Dim dtemp As Double
    Dim itemp As Integer
    ''' <summary>
    ''' Thirteen slots (0 to 12); config2file writes only the first NumJacksBound entries.
    ''' </summary>
    Public JacksBound(12) As String
    Public NumJacksBound As Integer
    ''' <summary>
    ''' While True, the site, class, AP-enable and channel handlers do not queue changes, so filling
    ''' controls from the device is not echoed back.
    ''' </summary>
    Dim initialupdate As Boolean = True
    Dim tabMan As New clsTabManager
    ''' <summary>
    ''' Removing the key before Add stops NameValueCollection from joining old and new values under
    ''' one key. Resetting to 2 means the flush runs on the second tick after the last edit.
    ''' </summary>
    Private Sub add2ul(ByVal cmd As String, ByVal valu As String)
        UpdateTO = 2
        If updatelist.Get(cmd) IsNot Nothing Then updatelist.Remove(cmd)
        updatelist.Add(cmd, valu)
    End Sub
    ''' <summary>
    ''' Overwrites a per-name text file in Documents\FSU_Configs; if the writer cannot be opened,
    ''' nothing is saved and no error is shown.
    ''' </summary>
    Private Sub config2file()
        Dim folder As String = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)

        ' If Directory not exist, create
        If Not Directory.Exists(folder & "\FSU_Configs") Then
            Directory.CreateDirectory(folder & "\FSU_Configs")
        End If

        Dim filestream As StreamWriter
        Try
            filestream = New StreamWriter(folder & "\FSU_Configs\JackPendant-" & tb_Name.Text & ".txt")
        Catch
            Exit Sub
        End Try
        filestream.WriteLine("Name:" & tb_Name.Text)
        filestream.WriteLine("FW:" & tb_fw_ver.Text)
        filestream.WriteLine("MAC:" & tbBTADDR.Text)
        filestream.WriteLine("#Jacks:" & tb_NumJacks.Text)
        For i As Integer = 0 To NumJacksBound - 1
            filestream.WriteLine("Bound jack #" & i.ToString & " " & JacksBound(i))
        Next
        filestream.WriteLine("AP Enabled: " & cb_EnableAP.Checked.ToString)
        filestream.WriteLine("AP Site: " & tb_Site.Text)
        filestream.WriteLine("AP Class: " & tb_Class.Text)
        filestream.Close()
    End Sub
    Private Sub JackPendant_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        doExit()
    End Sub

    Private Sub JackPendant_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        ' Ctrl+D (character 4) opens the terminal window, and Ctrl+A (character 1) reveals the
        ' tabs hidden at load.
        If CStr(e.KeyChar) = Chr(4) Then
            term.Show()
        End If
        If CStr(e.KeyChar) = Chr(1) Then
            tabMan.SetVisible("tc:Jacks", tc)
            tabMan.SetVisible("tc:Radio", tc)
        End If
    End Sub

    Private Sub JackPendant_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        tabMan.SetInvisible(tc.TabPages.Item("Jacks"))
        tabMan.SetInvisible(tc.TabPages.Item("Radio"))
        Me.Text = "Jack Pendant"
        UpdateTimer.Enabled = True
        AppActiveForm = "JackPendant"
        tt2.SetToolTip(pbManual, "Installation manual")
        tt2.Active = True
        tt2.InitialDelay = 200
    End Sub
    Public Sub populate()
        ' The timer is turned off while reading so that a tick cannot flush half-filled values.
        ' Each read waits up to 1500 ms.
        Wait(100)
        initialupdate = True
        UpdateTimer.Enabled = False

        tb_Name.Text = bt.doGet(1, 1500)
        tb_fw_ver.Text = bt.doGet(2, 1500)
        tbBTADDR.Text = bt.doGet(3, 1500)
        ' The battery reading is in millivolts, kept within the bar's 3300 to 4200 range, e.g. 3850
        ' shows as 3.85 V and 5000 as 4.20 V.
        pbar_Battery.Value = SafeVal(bt.doGet(21, 1500), 3300, 4200)
        dtemp = pbar_Battery.Value / 1000
        lbl_Voltage.Text = dtemp.ToString("0.00") & " V"

        tb_NumJacks.Text = bt.doGet(10, 1500)

        ' Jack Pendant control and status
        Dim descr As Integer = Val(bt.doGet(202, 1500))
        ' Only descriptor values 0 to 2 are applied; any other reply leaves the combo box as it
        ' was.
        If descr >= 0 And descr < 3 Then
            cb_DescrFE.SelectedIndex = descr
            cb_DescrFE.Update()
        End If

        tb_Class.Text = bt.doGet(503, 1500)
        tb_Site.Text = bt.doGet(502, 1500)
        stemp = bt.doGet(500, 1500)
        ' Val of an empty or non-numeric reply is 0, so such a reply shows AP as disabled and
        ' hides the site and class fields.
        If Val(stemp) = 0 Then
            cb_EnableAP.CheckState = CheckState.Unchecked
            tb_Site.Visible = False
            lbl_Site.Visible = False
            tb_Class.Visible = False
            lbl_Class.Visible = False
        Else
            cb_EnableAP.CheckState = CheckState.Checked
            tb_Class.Visible = True
            lbl_Class.Visible = True
            tb_Site.Visible = True
            lbl_Site.Visible = True
        End If

        ' Wireless Parameters
        itemp = Val(bt.doGet(210, 1500))
        ' A channel outside 1 to 12 shows as 1, e.g. a reply of 0 or 13. initialupdate is still
        ' True here, so setting the value skips the warning prompt.
        If itemp > 0 And itemp < 13 Then
            ud_Channel.Value = itemp
        Else
            ud_Channel.Value = 1
        End If

        itemp = Val(bt.doGet(211, 1500))
        ' The device holds these values in thousandths, e.g. 2500 shows as 2.5.
        ud_no_motion_time.Value = CType(itemp / 1000, Decimal)
        itemp = Val(bt.doGet(212, 1500))
        ud_touch_travel_limit.Value = CType(itemp / 1000, Decimal)
        initialupdate = False
        ' Clearing drops the entries queued during the fill by handlers that do not check
        ' initialupdate (name, descriptor and the two times).
        updatelist.Clear()
        UpdateTimer.Enabled = True
        Wait(100)
    End Sub
    Private Sub doExit()
        Me.TopLevelControl.Cursor = Cursors.WaitCursor
        ' Setting the countdown to 1 and running the tick at once flushes the pending changes
        ' before the app is shut down.
        If UpdateTO > 0 Then
            UpdateTO = 1
            UpdateTimer_Tick(Me, Nothing)
        End If

        UpdateTimer.Enabled = False
        KillTheApp()
        Me.TopLevelControl.Cursor = Cursors.Default
    End Sub

    Private Sub UpdateTimer_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles UpdateTimer.Tick
        ' The timer is paused during the tick, so the DoEvents inside the send loop cannot start
        ' the tick again.
        UpdateTimer.Enabled = False
        If UpdateTO > 0 Then
            UpdateTO -= 1
            If UpdateTO = 0 Then
                ' The summary file is written before the queued commands are sent, from the values
                ' currently in the controls.
                config2file()
                Do While updatelist.Count > 0
                    Me.Text = "Jack Pendant..."
                    ' DoEvents lets handlers add or replace entries mid-loop, which is why the
                    ' count is checked again before taking the first key.
                    Application.DoEvents()
                    If updatelist.Count = 0 Then Exit Do
                    Dim cmd As String = updatelist.Keys(0).ToString
                    Dim valu As String = updatelist.Item(0).ToString
                    ' The entry is removed before it is sent, so a newer value for the same
                    ' command queued later in the loop is kept for the next pass.
                    updatelist.Remove(cmd)
                    bt.doSet(CType(cmd, Integer), valu)
                    Wait(100)
                    Me.Text = "Jack Pendant"
                Loop

                ' After sending, the device is read again so the form shows the values it actually
                ' holds.
                pbar_Battery.Value = SafeVal(bt.doGet(21, 1500), 3300, 4200)
                dtemp = pbar_Battery.Value / 1000
                lbl_Voltage.Text = dtemp.ToString("0.00") & " V"

                ' Jack Pendant control and status
                Dim descr As Integer = Val(bt.doGet(202, 1500))
                If descr >= 0 And descr < 3 Then
                    cb_DescrFE.SelectedIndex = descr
                    cb_DescrFE.Update()
                End If

                tb_NumJacks.Text = bt.doGet(10, 1500)

                ' Whatever is still queued at this point is discarded.
                updatelist.Clear()
            End If
        End If

        UpdateTimer.Enabled = True
    End Sub

    Private Sub Button1_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        add2ul("*", "1")
    End Sub

    Private Sub tb_Name_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tb_Name.TextChanged
        add2ul("1", tb_Name.Text)
    End Sub

    Private Sub cb_DescrFE_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cb_DescrFE.SelectedIndexChanged
        add2ul("202", cb_DescrFE.SelectedIndex.ToString)
    End Sub

    Private Sub btn_commit2flash2_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        add2ul("900", "1")
    End Sub

    Private Sub btn_BindJacks_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_BindJacks.Click
        Dim mydlg As DialogResult = PickJackController.ShowDialog("")
        If mydlg = Windows.Forms.DialogResult.OK Then
            PickJackController.Hide()
            ' Setting the countdown to 1 makes the next tick flush, saving the file and refreshing
            ' the fields even when nothing is queued.
            UpdateTO = 1 ' update immediately
        End If
    End Sub

    Private Sub cb_EnableAP_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_EnableAP.CheckedChanged
        If Not initialupdate Then
            If cb_EnableAP.CheckState = CheckState.Checked Then
                add2ul("500", "1")
                lbl_Class.Visible = True
                tb_Class.Visible = True
                lbl_Site.Visible = True
                tb_Site.Visible = True
            Else
                add2ul("500", "0")
                lbl_Class.Visible = False
                tb_Class.Visible = False
                lbl_Site.Visible = False
                tb_Site.Visible = False
            End If
        End If
    End Sub

    Private Sub JackPendant_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Pending edits are sent first, so the flash commit holds them. Command 510 is written
        ' before 900, with a 100 ms gap between them.
        If UpdateTO > 0 Then UpdateTO = 1 : UpdateTimer_Tick(Me, Nothing)
        ' A failed write only shows a message; the form still closes, and the 900 write is still
        ' attempted.
        If Not bt.doSet(510, "1") Then
            MessageBox.Show("Unable to save AP parameters to flash", "Flash parameter write error", MessageBoxButtons.RetryCancel)
        End If
        Wait(100)

        If Not bt.doSet(900, "1") Then
            MessageBox.Show("Unable to save Pendant parameters to flash", "Flash parameter write error", MessageBoxButtons.RetryCancel)
        End If
        config2file()
    End Sub

    Private Sub tb_Site_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tb_Site.TextChanged
        If Not initialupdate Then
            add2ul("502", tb_Site.Text)
        End If
    End Sub

    Private Sub tb_Class_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tb_Class.TextChanged
        If Not initialupdate Then
            add2ul("503", tb_Class.Text)
        End If
    End Sub

    Private Sub ud_Channel_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ud_Channel.ValueChanged
        If Not initialupdate Then
            Dim mydlg As DialogResult = MessageBox.Show("Be aware that changing this value will make it inoperable in the group it is currently bound to. Press OK to continue or CANCEL to abort", "*** Warning, Radio channel change ***", MessageBoxButtons.OKCancel)
            If mydlg = Windows.Forms.DialogResult.OK Then
                add2ul("210", ud_Channel.Value.ToString)
            Else
                ' Cancel restores the device's channel. initialupdate is raised so that resetting
                ' the value does not prompt again or queue a write.
                initialupdate = True
                ud_Channel.Text = Val(bt.doGet(210, 1500))
                ud_Channel.Value = Val(ud_Channel.Text)
                initialupdate = False
            End If
        End If
    End Sub

    Private Sub ud_no_motion_time_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ud_no_motion_time.ValueChanged
        Dim itemp As Integer
        ' The value is scaled back to thousandths for the device, e.g. 2.5 becomes 2500.
        itemp = ud_no_motion_time.Value * 1000
        add2ul("211", itemp.ToString)
    End Sub

    Private Sub ud_touch_travel_limit_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ud_touch_travel_limit.ValueChanged
        Dim itemp As Integer
        itemp = ud_touch_travel_limit.Value * 1000
        add2ul("212", itemp.ToString)
    End Sub

    Private Sub btn_show_bound_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_show_bound.Click
        ' The device returns the bound controllers separated by spaces; each one is shown on its
        ' own line.
        MessageBox.Show(bt.doGet(14, 1500).Replace(" ", Chr(13) & Chr(10)), "List of Bound Jack Controllers", MessageBoxButtons.OK)
    End Sub

    Private Sub pbManual_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbManual.Click
        ' Opens the manual from the doc folder beside the executable, using the viewer the system
        ' associates with PDF files.
        System.Diagnostics.Process.Start(Application.StartupPath & "\doc\JackMaster.pdf")
    End Sub
End Class
