' A settings form for a device reached through the shared bt object. Populate reads the firmware
' version, ID, RSSI limits, sensitivity and bound address with GetP, fills the controls and saves
' them to a text file. Later control edits queue commands in updatelist through add2ul.
' UpdateTimer_Tick polls status and counts updateTO down, so DoUpdates sends the queue with SetP
' once edits pause. Disposing the form flushes any pending queue before the timer stops.
Imports System.IO

Public Class RangePro
    Public updatelist As New System.Collections.Specialized.NameValueCollection
    Private updateTO As Integer
    Public firmwareVersion As Single

    ''' <summary>
    ''' Queues only while the timer runs, so values Populate writes into controls (timer off) are
    ''' not sent back. Each call restarts a six-tick countdown. Removing the key first keeps only
    ''' the latest value per command, since Add would otherwise append to an existing key.
    ''' </summary>
    Public Sub add2ul(ByVal cmd As String, ByVal valu As String)
        If UpdateTimer.Enabled Then
            updateTO = 6
            If updatelist.Get(cmd) IsNot Nothing Then updatelist.Remove(cmd)
            updatelist.Add(cmd, valu)
        End If
    End Sub

    Private Sub RangePro_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        Me.TopLevelControl.Cursor = Cursors.WaitCursor
        ' Setting the countdown to 1 and running the tick at once calls DoUpdates.
        If updateTO > 0 Then
            updateTO = 1
            UpdateTimer_Tick(Me, Nothing)
        End If
        UpdateTimer.Enabled = False
        KillTheApp()
        Me.TopLevelControl.Cursor = Cursors.Default
    End Sub

    Private Sub RangePro_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Chr(4) is Ctrl+D.
        If e.KeyChar = Chr(4) Then
            My.Forms.term.Show()
        End If
    End Sub
    Private Sub RangePro_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        AppActiveForm = "RangePro"
        UpdateTimer.Enabled = True
    End Sub
    Private Sub config2File()
        Dim mydocdir As String
        mydocdir = Environment.GetFolderPath(Environment.SpecialFolder.Personal)
        If Not (Directory.Exists(mydocdir & "\FSU_Configs")) Then
            Directory.CreateDirectory(mydocdir & "\FSU_Configs")
        End If

        Dim fs As StreamWriter
        Try
            Dim cfgdir As String = Path.GetFullPath(mydocdir & "\FSU_Configs")
            Dim cfgfile As String = Path.GetFullPath(mydocdir & "\FSU_Configs\RangePro-" & craneid.Text & ".txt")
            ' Saving is skipped unless the file lands directly in FSU_Configs, since the ID text
            ' could hold separators or "..". Any exception building the path or opening the file
            ' also skips saving.
            If Not String.Equals(Path.GetDirectoryName(cfgfile), cfgdir, StringComparison.OrdinalIgnoreCase) Then Exit Sub
            fs = New StreamWriter(cfgfile)
        Catch
            Exit Sub
        End Try
        fs.Write("FW:" & tb_fw_ver.Text & vbCrLf)
        fs.Write("ID:" & craneid.Text & vbCrLf)
        fs.Write("Bound1:" & tb_bound1.Text & vbCrLf)
        fs.Write("MinRSSI:" & tbMin.Value & vbCrLf)
        fs.Write("MaxRSSI:" & tbMax.Value & vbCrLf)
        fs.Write("Sensitivity:" & tbSense.Value & vbCrLf)

        fs.Close()
    End Sub
    Sub Populate()
        Dim tnum As Integer
        Dim btname As String
        Dim v As String = ""

        UpdateTimer.Enabled = False
        Me.TopLevelControl.Cursor = Cursors.WaitCursor
        UpdateTimer.Enabled = False
        Me.Text = "RangePro ..."
        Application.DoEvents()
        bt.Flush()
        Wait(100)
        tnum = 0
        ' Retries while the device answers "*", giving up after the tenth attempt.
        Do
            tb_fw_ver.Text = bt.GetP("v", 1500)
            Wait(100)
            tnum = tnum + 1
        Loop Until tb_fw_ver.Text <> "*" Or tnum > 9
        firmwareVersion = 0
        ' firmwareVersion stays 0 when the reply is not numeric.
        If myIsNumeric(tb_fw_ver.Text) Then firmwareVersion = CSng(Me.tb_fw_ver.Text)

        Wait(100)
        craneid.Text = bt.GetP("i", 1500)
        Wait(100)
        btname = bt.GetP("n", 1500)
        ' The slider shows the stored value inverted, and tbMax_Scroll inverts back. With Maximum
        ' 100, a reply of 30 puts the slider at 70.
        If myIsNumeric(btname) Then tbMax.Value = tbMax.Maximum - CInt(btname)
        Wait(100)
        btname = bt.GetP("m", 1500)
        If myIsNumeric(btname) Then tbMin.Value = tbMin.Maximum - CInt(btname)
        Wait(100)
        btname = bt.GetP("b", 1500)
        If myIsNumeric(btname) Then tbSense.Value = CInt(btname)
        Wait(100)
        tb_bound1.Text = bt.GetP("l1", 1500)
        ' The bound address is read a second time, and this reply decides the shown text.
        btname = bt.GetP("l1", 1500)
        ' Replies longer than four characters are matched case-insensitively against bt.radios. On
        ' a match the GetBTName result is shown, otherwise the upper-cased reply; with no radios,
        ' v stays empty and the reply is shown.
        If (btname.Length > 4) Then
            btname = btname.ToUpper
            For tnum = 0 To (bt.radios.Count - 1)
                v = bt.radios.Item(tnum).toupper()
                If v.Contains(btname) Then Exit For
            Next
            If v.Contains(btname) Then tb_bound1.Text = GetBTName(v) Else tb_bound1.Text = btname
        Else
            tb_bound1.Text = ""
        End If
        config2File()
        updatelist.Clear()
        Me.Cursor = Cursors.Default
        UpdateTimer.Enabled = True
        Me.Text = "RangePro"
    End Sub
    Public Sub DoUpdates()
        Dim tstr As String, tstr2 As String
        'is there any updating to do ?
        If updatelist.Count > 0 Then
            ' The file is saved before sending, so it holds the values being written.
            config2File()
        End If
        Do While updatelist.Count > 0
            Me.Text = "RangePro..."
            Application.DoEvents()
            ' DoEvents lets handlers run, which can change the queue, so it is checked again.
            If updatelist.Count = 0 Then Exit Do
            ' Takes the first entry each pass, removes it, then waits two seconds before the next
            ' command.
            tstr = updatelist.Keys(0).ToString
            tstr2 = updatelist.Item(0).ToString
            updatelist.Remove(tstr)
            bt.SetP(tstr, tstr2)
            Wait(2000)
            Me.Text = "RangePro"
        Loop
        updatelist.Clear()
    End Sub
    Private Sub UpdateTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UpdateTimer.Tick
        Dim tstrA As String
        tstrA = bt.GetP(".", 1500)
        ' The first character of the status reply is a state code and the text from the third
        ' character is shown. In state "3" a raw reading from 0 to 110 is shown inverted on
        ' pb_raw.
        If tstrA.Length > 1 Then
            tbBTStatus.Text = tstrA.Substring(2)
            If tstrA.Substring(0, 1) = "3" Then
                tstrA = bt.GetP("r", 1500)
                If myIsNumeric(tstrA) Then
                    Dim myInt As Integer = CInt(tstrA)
                    If myInt >= 0 And myInt <= 110 Then pb_raw.Value = pb_raw.Maximum - myInt
                End If
            End If
        End If
        ' DoUpdates runs after six ticks with no further add2ul call.
        If updateTO > 0 Then
            updateTO -= 1
            If updateTO = 0 Then
                DoUpdates()
            End If
        End If
    End Sub
    Private Sub craneid_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles craneid.TextChanged
        add2ul("I", craneid.Text)
    End Sub
    Private Sub tbMax_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbMax.Scroll
        add2ul("N", CStr(tbMax.Maximum - tbMax.Value))
    End Sub
    Private Sub tbMin_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbMin.Scroll
        add2ul("M", CStr(tbMin.Maximum - tbMin.Value))
    End Sub
    Private Sub tbSense_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbSense.Scroll
        add2ul("B", CStr(tbSense.Value))
    End Sub
    Private Sub bPickLogger_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bPickLogger.Click
        If (My.Forms.PickLogger.ShowDialog("RangePro") = Windows.Forms.DialogResult.OK) Then My.Forms.PickLogger.Hide()
    End Sub
End Class
