' A form for viewing and changing a device's settings. populate fills the controls through
' bt.doGet while the timer is stopped, then empties the queue that those control changes built up.
' After that, each user edit is queued by add2ul as a command-code/value pair and the countdown is
' restarted. When the countdown expires, UpdateTimer_Tick saves a config file and sends each
' queued pair through bt.doSet. InitialUpdate, updatelist and UpdateTO are the state that
' populate, the edit handlers and the tick share. doExit pushes out anything still queued before
' the app is closed.
Imports System.Collections.Specialized
Public Class JackControl
    ''' <summary>
    ''' Countdown in timer ticks. Zero means nothing is pending; the queue is sent on the tick that
    ''' brings it down to zero.
    ''' </summary>
    Private UpdateTO As Integer = 0
    Private updatelist As New Specialized.NameValueCollection
    Private tt2 As New ToolTip
    Private tabMan As New clsTabManager
    Private InitialUpdate As Boolean = True
    ''' <summary>
    ''' Restarts the countdown at 2, so the queue goes out on the second tick after the last edit.
    ''' Removing before adding means the newest value wins and moves to the end. Edits to "10",
    ''' "20", then "10" leave the order "20", "10", holding the last scale.
    ''' </summary>
    Private Sub add2ul(ByVal cmd As String, ByVal valu As String)
        UpdateTO = 2
        If updatelist.Get(cmd) IsNot Nothing Then
            updatelist.Remove(cmd)
        End If
        updatelist.Add(cmd, valu)
    End Sub
    Private Sub config2file()
        Dim filename As String
        Dim writer As System.IO.StreamWriter
        filename = System.Environment.GetFolderPath(Environment.SpecialFolder.Personal)
        If Not System.IO.Directory.Exists(filename & "\FSU_Configs") Then
            System.IO.Directory.CreateDirectory(filename & "\FSU_Configs")
        End If
        Try
            ' The file is overwritten, and each device name gets its own file. If the writer can't
            ' be opened, the method returns without saving.
            writer = New System.IO.StreamWriter(filename & "\FSU_Configs\JackControl-" & tb_Name.Text & ".txt")
        Catch
            'no point in whining ... just return
            Exit Sub
        End Try
        writer.WriteLine("Name:" & tb_Name.Text)
        writer.WriteLine("FW:" & tb_fw_ver.Text)
        writer.WriteLine("Serial#:" & tbSerialNumber.Text)
        writer.WriteLine("Count Mode:" & udCountMode.Value.ToString)
        writer.WriteLine("Scale:" & udScale.Value.ToString)
        writer.Close()
    End Sub

    Private Sub JackControl_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        doExit()
    End Sub

    Private Sub JackControl_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Ctrl+D shows term, and Ctrl+A shows the Settings tab that Load hides.
        If e.KeyChar = ChrW(4) Then term.Show()
        If e.KeyChar = ChrW(1) Then
            tabMan.SetVisible("tc:Settings", Me.tc)
        End If
    End Sub

    Private Sub JackControl_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        tabMan.SetInvisible(Me.tc.TabPages.Item("Settings"))
        Me.Text = "Jack Control"
        UpdateTimer.Enabled = True
        AppActiveForm = "JackControl"
        tt2.SetToolTip(pbManual, "Installation manual")
        tt2.Active = True
        tt2.InitialDelay = 200
    End Sub
    Public Sub populate()
        Wait(100)
        ' Setting the controls below fires their ValueChanged handlers. InitialUpdate keeps the
        ' channel warning from appearing, and the Clear further down throws away the queued
        ' values. The countdown those handlers set is left running, so config2file still runs once
        ' it expires.
        InitialUpdate = True
        UpdateTimer.Enabled = False
        Me.tb_Name.Text = bt.doGet(1, 1500)
        Me.tbSerialNumber.Text = bt.doGet(4, 1500)

        Dim r As String
        r = bt.doGet(20, 1500)
        Me.udCountMode.Value = Val(r)
        r = bt.doGet(10, 1500)
        Me.udScale.Value = Val(r)
        r = bt.doGet(301, 1500)
        Me.tbCounts.Text = r
        ' Position is counts divided by scale. For example, 12000 counts at scale 2000 gives 6.
        Dim lpos As Double = Val(Me.tbCounts.Text) / Me.udScale.Value
        Me.tbPosition.Text = lpos.ToString
        r = bt.doGet(2, 1500)
        Me.tb_fw_ver.Text = r
        ud_CalDistance.Value = 5000
        Dim chan As Integer = Val(bt.doGet(210, 1500))
        ' A channel outside 1 to 12 falls back to 1.
        If chan > 0 And chan < 13 Then
            ud_Channel.Value = chan
        Else
            ud_Channel.Value = 1
        End If
        If Val(bt.doGet(30, 1500)) = 1 Then
            cbTouchProbe.CheckState = CheckState.Checked
        Else
            cbTouchProbe.CheckState = CheckState.Unchecked
        End If
        InitialUpdate = False
        updatelist.Clear()
        UpdateTimer.Enabled = True
        Wait(100)
    End Sub
    Private Sub doExit()
        Me.TopLevelControl.Cursor = Cursors.WaitCursor
        ' Setting the countdown to 1 and running the tick at once sends the queue.
        If UpdateTO > 0 Then
            UpdateTO = 1
            UpdateTimer_Tick(Me, Nothing)
        End If
        UpdateTimer.Enabled = False
        KillTheApp()
        Me.TopLevelControl.Cursor = Cursors.Default
    End Sub

    Private Sub UpdateTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UpdateTimer.Tick
        ' The timer is stopped for the length of the tick so that DoEvents in the loop can't start
        ' another tick.
        UpdateTimer.Enabled = False
        ' The touch-probe state is read again on every tick. A reply of 1 means checked, and
        ' anything else means unchecked.
        If Val(bt.doGet(30, 1500)) = 1 Then
            cbTouchProbe.CheckState = CheckState.Checked
        Else
            cbTouchProbe.CheckState = CheckState.Unchecked
        End If
        Dim c As String
        Dim v As String
        If UpdateTO > 0 Then
            UpdateTO -= 1
            If UpdateTO = 0 Then
                config2file()
                ' Each entry is taken off the front before it is sent. Edits made during DoEvents
                ' land in the same queue and go out in this loop. Because they also reset the
                ' countdown, the file is saved again later.
                Do While updatelist.Count > 0
                    Me.Text = "Jack Control..."
                    Application.DoEvents()
                    If updatelist.Count = 0 Then Exit Do
                    c = updatelist.Keys.Item(0).ToString
                    v = updatelist.Item(0).ToString
                    updatelist.Remove(c)
                    bt.doSet(c, v)
                    Wait(100)
                    Me.Text = "Jack Control"
                Loop
                updatelist.Clear()
            End If
        End If
        UpdateTimer.Enabled = True
    End Sub

    Private Sub udCountMode_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles udCountMode.ValueChanged
        add2ul("20", udCountMode.Value.ToString)
    End Sub

    Private Sub udScale_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles udScale.ValueChanged
        add2ul("10", udScale.Value.ToString)
    End Sub

    Private Sub btnResetCounter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnResetCounter.Click
        add2ul("300", "1")
    End Sub


    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub tbSerialNumber_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbSerialNumber.TextChanged

    End Sub

    Private Sub tb_Name_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tb_Name.TextChanged
        add2ul("1", tb_Name.Text)
    End Sub

   
    Private Sub btn_AutoCal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_AutoCal.Click
        If ud_CalDistance.Value > 5000 Then
            ' The distance is in thousandths of an inch, since 5000 is reported as 5 inches. For
            ' example, 24000 counts over 6000 gives 4000 counts per inch. A distance of exactly
            ' 5000 is rejected.
            Dim nscale As Integer = 1000 * Val(tbCounts.Text) / ud_CalDistance.Value
            Dim response As DialogResult
            response = MessageBox.Show("Confirm set scale to " & nscale.ToString & " counts per inch", "Auto calibration process", MessageBoxButtons.OKCancel)
            If response = Windows.Forms.DialogResult.OK Then
                ' Setting the value already queues "10" through its ValueChanged handler, and the
                ' next line queues the same value again.
                udScale.Value = nscale
                add2ul("10", nscale)
            End If
        Else
            MessageBox.Show("You must travel at least 5 inches to perform this calibration", "Auto calibration process - error", MessageBoxButtons.OK)
        End If
    End Sub

    Private Sub btn_Calibrate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Calibrate.Click
        JackCalibration.ShowDialog(Me)
        ' ShowDialog blocks until the calibration dialog closes, and then the controls are read
        ' again from the device.
        populate()
    End Sub

    Private Sub ud_Channel_ValueChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ud_Channel.ValueChanged
        ' The warning appears only for user changes, not while populate or the Cancel path below
        ' is setting the value.
        If Not InitialUpdate Then
            Dim response As DialogResult
            response = MessageBox.Show("Be aware that changing this value will make it inoperable in the group it is currently bound to. Press OK to continue or CANCEL to abort", "*** Warning, Radio channel change ***", MessageBoxButtons.OKCancel)
            If response = Windows.Forms.DialogResult.OK Then
                add2ul("210", ud_Channel.Value.ToString)
            Else
                ' On Cancel, the channel read from the device is put back, in the text too, so a
                ' typed channel still being taken in is not parsed back.
                InitialUpdate = True
                ud_Channel.Text = Val(bt.doGet(210, 1500))
                ud_Channel.Value = Val(ud_Channel.Text)
                InitialUpdate = False
            End If
        End If
    End Sub

    Private Sub pbManual_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbManual.Click
        ' Opens the manual with whatever program the shell has associated with PDF files.
        System.Diagnostics.Process.Start(Application.StartupPath & "\doc\JackMaster.pdf")
    End Sub
End Class
