' Reads a device's settings into this form's controls and writes queued changes back to it,
' through calls on bt that each send a short code. Populate does a full refresh: it asks for the
' firmware value until a reply other than "*" arrives, adjusts which controls are shown for that
' firmware, and fills the identity fields. The tab-change handler reads only the settings for the
' tab just selected. DoUpdates first saves the current control values to a text file, then sends
' every pending key/value in updatelist and empties it. Each reading path disables updateTimer for
' the whole exchange and re-enables it at the end.
Partial Public Class XL
  Inherits System.Windows.Forms.Form

  Private Sub config2File()
    Dim tf As String = System.Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)
    If Not System.IO.Directory.Exists(tf + "\FSU_Configs") Then
      System.IO.Directory.CreateDirectory(tf + "\FSU_Configs")
    End If
    Dim file As System.IO.StreamWriter
    Try
      ' The file name includes the equipment ID, so each ID keeps its own file, and each save
      ' replaces that file. If the writer cannot be opened, the method returns and nothing is
      ' saved.
      file = New System.IO.StreamWriter(tf + "\FSU_Configs\MelratecXL-" + tb_Equipment_ID.Text + ".txt")
    Catch
      Exit Sub
    End Try

    file.Write("FW:" + tb_fw.Text + vbCrLf)
    file.Write("ID:" + tb_Equipment_ID.Text + vbCrLf)
    file.Write("SN:" + tb_SN.Text + vbCrLf)
    file.Write("Lifts:" + tb_Lifts.Text + vbCrLf)

    file.Write("WANPW:" + tb_password.Text + vbCrLf)
    file.Write("APN:" + tb_APN.Text + vbCrLf)
    file.Write("WANUSER:" + tb_userID.Text + vbCrLf)

    file.Write("MainGain:" + CStr(tb_h1_gain.Value) + vbCrLf)
    ' z1, c1, z2 and c2 hold whatever the tab handlers last read. A failed read leaves their
    ' earlier values in place.
    file.Write("MainZero:" + CStr(z1) + vbCrLf)
    file.Write("MainCal:" + CStr(c1) + vbCrLf)

    file.Write("AuxGain:" + CStr(tb_h2_gain.Value) + vbCrLf)
    file.Write("AuxZero:" + CStr(z2) + vbCrLf)
    file.Write("AuxCal:" + CStr(c2) + vbCrLf)

    ' The reading code changes these channel numbers only for replies 1 to 5. A reply of "6"
    ' selects the remote button but keeps the old number.
    file.Write("MainChan:" + CStr(mainChan) + vbCrLf)
    file.Write("AuxChan:" + CStr(auxChan) + vbCrLf)

    file.Write("MainOverload:" + tb_h1_ol.Text + vbCrLf)
    file.Write("AuxOverload:" + tb_h2_ol.Text + vbCrLf)
    file.Write("CombinedOverload:" + tb_cb_ol.Text + vbCrLf)

    file.Write("Lockout:" + CStr(tb_lo_pct.Value) + vbCrLf)
    file.Write("Sensitivity:" + CStr(tb_ol_sens.Value) + vbCrLf)
    file.Write("Locked:" + CStr(cbLocked.Checked) + vbCrLf)
    file.Write("Inverted:" + CStr(rbNC.Checked) + vbCrLf)
    file.Write("Toggle:" + CStr(cbToggleAux.Checked) + vbCrLf)
    ' Adds one to the list index, which reverses the minus one applied when the k reply is read.
    ' For example, index 2 is written as 3.
    file.Write("SwDebounce:" + CStr(cmbDebounce.SelectedIndex + 1) + vbCrLf)

    file.Write("Main bound to:" + tb_H1_WhichLogger.Text + vbCrLf)
    file.Write("Aux bound to:" + tb_h2_WhichLogger.Text + vbCrLf)

    file.Close()

  End Sub

  Sub Populate()

    ' Cleared both at the start and at the end, so no WAN change counts as pending after a
    ' refresh.
    WanChanged = False
    Me.TopLevelControl.Cursor = Cursors.WaitCursor
    ' The timer stays off for every query below and is switched back on near the end.
    updateTimer.Enabled = False

    Me.Text = "MelratecXL ..."
    Application.DoEvents()
    bt.Flush()
    bt.KeepAlive()

    Wait(100)
    bt.KeepAlive()

    Dim i As Integer = 0

    ' Tries at most 10 times. If every reply is "*", the text box keeps "*" and fwVersion stays 0
    ' unless that text tests as numeric.
    Do
      tb_fw.Text = bt.GetP("v", 1500)
      Wait(100)
      i = i + 1
    Loop While tb_fw.Text = "*" And i < 10
    fwVersion = 0

    If myIsNumeric(tb_fw.Text) Then
      fwVersion = CDbl(tb_fw.Text)
      ' A reply of 18 gives the older layout, with the link, fast-move and side-pull options
      ' hidden and a sensitivity range of 2000. A reply of 21 gives the newer layout, with
      ' relabelled aux boxes, hidden travel controls and a range of 40.
      If (fwVersion < 20) Then
        rb_h1_Qlink.Visible = False
        rb_h1_FLink.Visible = False
        rb_h2_QLink.Visible = False
        rb_h2_FLink.Visible = False
        cb_movefast.Visible = False
        cb_h1_sidepull.Visible = False
        cb_h2_SidePull.Visible = False
        cbauxlim2.Visible = False
        tb_ol_sens.Maximum = 2000
        tb_ol_sens.TickFrequency = 200
        tb_ol_sens.SmallChange = 5
      Else
        cbMagnet.Text = "Aux3"
        cbOR.Text = "Aux2"
        cbewfast.Visible = False
        cbnsfast.Visible = False
        lTravel.Visible = False
        cbbl1.Visible = False
        cbbl2.Visible = False
        cbnorthlim.Visible = False
        cbsouthlim.Visible = False
        cbeastlim.Visible = False
        cbwestlim.Visible = False
        tb_ol_sens.Maximum = 40
        tb_ol_sens.TickFrequency = 4
        tb_ol_sens.SmallChange = 1
      End If

    End If
    Wait(100)
    bt.KeepAlive()
    Wait(100)
    tb_Equipment_ID.Text = bt.GetP("i", 1500)
    Wait(100)

    tb_SN.Text = bt.GetP("b", 1500)
    Wait(100)

    tb_Date.Text = bt.GetP("y", 1500)
    Wait(100)

    tb_Lifts.Text = bt.GetP("n", 1500)
    Wait(100)

    ' Discards pending updates, so a later DoUpdates will not send changes queued before this
    ' refresh.
    updatelist.Clear()
    Me.TopLevelControl.Cursor = Cursors.Default

    tb_WAN_Satus.Text = ""

    updateTimer.Enabled = True
    WanChanged = False

  End Sub
  Private Sub MyTabControl_SelectedIndexChanged(sender As Object, e As EventArgs) Handles TabControl1.SelectedIndexChanged
    Dim b As String
    Dim i As Integer
    Dim x As String = ""

    ' As in Populate, the timer is paused while this tab's values are read.
    updateTimer.Enabled = False
    bt.Flush()
    Select Case TabControl1.SelectedIndex

      Case 0
        tb_Equipment_ID.Text = bt.GetP("i", 1500)
        Wait(100)
        tb_SN.Text = bt.GetP("b", 1500)
        Wait(100)
        tb_Date.Text = bt.GetP("y", 1500)
        Wait(100)
        tb_Lifts.Text = bt.GetP("n", 1500)

      Case 1

        b = bt.GetP("g1", 1500)
        If myIsNumeric(b) Then
          i = CInt(b)
          setslider(tb_h1_gain, i)
        End If
        Wait(100)

        ' If a reply cannot be converted, the Catch leaves the remaining values unchanged, and the
        ' rest of the tab still loads.
        Try
          z1 = CInt(bt.GetP("z1", 1500))
          Wait(100)
          c1 = CInt(bt.GetP("c1", 1500))
          Wait(100)
        Catch
        End Try


        Wait(100)
        ' Unlike the matching aux query, this code is sent with a leading carriage return.
        b = bt.GetP(vbCr + "h1", 1500)

        Select Case b
          Case "6"
            rb_h1_Remote.Checked = True
          Case "4"
            rb_h1_Qlink.Checked = True
            mainChan = 4
          Case "5"
            rb_h1_FLink.Checked = True
            mainChan = 5
          Case "3"
            rb_h1_010.Checked = True
            mainChan = 3
          Case "2"
            rb_h1_420.Checked = True
            mainChan = 2
          Case "1"
            rb_h1_strain.Checked = True
            mainChan = 1
        End Select
        Wait(100)

        loggerAddr1 = bt.GetP("m1", 1500).ToUpper()
        ' An address longer than 4 characters counts as bound. The loop stops at the first radio
        ' entry that contains it.
        If (loggerAddr1.Length > 4) Then
          For i = 0 To bt.radios.Count - 1
            x = bt.radios.Item(i)
            If x.Contains(loggerAddr1) Then Exit For
          Next
          ' The test runs again because, without a match, x holds the last entry, or "" when the
          ' list is empty. In that case the text shows only "Bound".
          If x.Contains(loggerAddr1) Then
            tb_H1_WhichLogger.Text = "Bound to " + GetBTName(x)
          Else
            tb_H1_WhichLogger.Text = "Bound"
          End If
        Else
          tb_H1_WhichLogger.Text = "Unbound"
        End If
        doH1ShowHide()

      Case 2
        b = bt.GetP("g2", 1500)
        If myIsNumeric(b) Then
          i = CInt(b)
          setslider(tb_h2_gain, i)
        End If


        Try
          Wait(100)
          z2 = CInt(bt.GetP("z2", 1500))
          Wait(100)
          c2 = CInt(bt.GetP("c2", 1500))
          Wait(100)
        Catch
        End Try


        Wait(100)
        b = bt.GetP("h2", 1500)
        Select Case b
          Case "6"
            rb_h2_remote.Checked = True
          Case "4"
            rb_h2_QLink.Checked = True
            auxChan = 4
          Case "5"
            rb_h2_FLink.Checked = True
            auxChan = 5
          Case "3"
            rb_h2_010.Checked = True
            auxChan = 3
          Case "2"
            rb_h2_420.Checked = True
            auxChan = 2
          Case "1"
            rb_h2_strain.Checked = True
            auxChan = 1
        End Select
        Wait(100)


        Wait(100)
        loggerAddr2 = bt.GetP("m2", 1500).ToUpper()
        If (loggerAddr2.Length > 4) Then
          For i = 0 To bt.radios.Count - 1
            x = bt.radios.Item(i)
            If x.Contains(loggerAddr2) Then Exit For
          Next
          If x.Contains(loggerAddr2) Then
            tb_h2_WhichLogger.Text = "Bound to " + GetBTName(x)
          Else
            tb_h2_WhichLogger.Text = "Bound"
          End If
        Else
          tb_h2_WhichLogger.Text = "Unbound"

        End If
        doH2ShowHide()


      Case 3
        tb_password.Text = bt.GetP("w", 1500)
        Wait(100)
        tb_APN.Text = bt.GetP("a", 1500)
        Wait(100)
        tb_userID.Text = bt.GetP("q", 1500)


        'If this is WiFi, then the password textbox has been overloaded
        '  Deconflict
        b = bt.GetP("(", 1500)
        ' Hides the cellular labels and shows the WiFi ones instead. Any reply other than "2",
        ' including an empty one, keeps the cellular layout.
        If (b = "2") Then
          lAPN.Visible = False
          lPasswd.Visible = False
          lUser.Visible = False
          tb_userID.Visible = False
          pbWiFi.Visible = True
          lPassPhrase.Visible = True
          lSSID.Visible = True
        Else
          lAPN.Visible = True
          lPasswd.Visible = True
          lUser.Visible = True
          tb_userID.Visible = True
          pbWiFi.Visible = False
          lPassPhrase.Visible = False
          lSSID.Visible = False
        End If

      Case 4

        ' Any reply other than "1" clears the box.
        If bt.GetP("/", 1500) = "1" Then
          cbHVDC.Checked = True
        Else
          cbHVDC.Checked = False
        End If
        Wait(100)


        b = bt.GetP("t", 1500)
        ' Replies other than "1" or "0" leave the checkbox as it was.
        If b = "1" Then cbToggleAux.Checked = True
        If b = "0" Then cbToggleAux.Checked = False
        Wait(100)

        Try
          ' For example, a reply of "3" selects index 2. A reply that cannot be converted, or an
          ' index the list rejects, falls back to the first entry.
          cmbDebounce.SelectedIndex = CDbl(bt.GetP("k", 1500)) - 1
        Catch
          cmbDebounce.SelectedIndex = 0
        End Try


      Case 6

        'OVERLOAD THRESHHOLD ------------------------------------------
        b = bt.GetP("o1", 1500)
        If myIsNumeric(b) Then
          ' The device value is divided by ten for display, so a reply of 125 shows 12.5.
          tb_h1_ol.Text = CDbl(b) / 10.0

        End If
        Wait(100)
        b = bt.GetP("o2", 1500)
        If myIsNumeric(b) Then
          tb_h2_ol.Text = CDbl(b) / 10.0
        End If
        Wait(100)
        b = bt.GetP("o3", 1500)
        If myIsNumeric(b) Then
          tb_cb_ol.Text = CDbl(b) / 10.0
        End If

        Wait(100)
        b = bt.GetP("o4", 1500)
        If myIsNumeric(b) Then
          i = CInt(b)
          ' Lockout values outside 0 to 50 are ignored and the slider is left unchanged.
          If i >= 0 And i <= 50 Then setslider(tb_lo_pct, CInt(b))
        End If
        Wait(100)

        b = bt.GetP("o5", 1500)
        If myIsNumeric(b) Then
          i = CInt(b)
          ' Values from 0 to 2000 are accepted here. That range matches the larger slider maximum
          ' set for older firmware.
          If (i >= 0 And i <= 2000) Then
            setslider(tb_ol_sens, CInt(b))
          End If
        End If
        Wait(100)

        b = bt.GetP("x", 1500)
        If b = "1" Then
          cbLocked.BackColor = Color.Red
          cbLocked.Checked = True
          ' A locked reply also forces the overload tab to be the selected one.
          TabControl1.SelectedIndex = 6
        End If
        If b = "0" Then
          cbLocked.BackColor = Color.FromArgb(224, 224, 224)
          cbLocked.Checked = False
        End If
        Wait(100)

        b = bt.GetP("j1", 1500)
        If b = "0" Then
          rbNO.Checked = True
          rbNC.Checked = False
        End If
        If b = "1" Then
          rbNO.Checked = False
          rbNC.Checked = True
        End If

      ' Tabs 5, 7 and 8 read nothing. Tab 5 has no Case, so it only restarts the timer.
      Case 7 'live update
      Case 8 'Log Download
    End Select
    updateTimer.Enabled = True
  End Sub

  Sub DoUpdates()
    Dim key, val As String
    Dim WanChg As Boolean

    WanChg = False

    ' The snapshot is written before anything is sent, and only when changes are pending. It
    ' records the control values, not the device's reply.
    If updatelist.Count > 0 Then
      config2File()
    End If

    For i = 0 To updatelist.Count - 1
      Me.Text = "MelratecXL..."
      Application.DoEvents()
      ' Keys(i) and Item(i) read the i-th pending key and value by position.
      key = updatelist.Keys(i).ToString()
      val = updatelist.Item(i).ToString

      Wait(100)

      ' Each setting is preceded by a "<" command with an empty value and a longer wait.
      bt.SetP("<", "")
      Wait(500)
      bt.SetP(key, val)
      ' Counts as a WiFi credential change only for keys "A" or "W" while the WiFi panel is
      ' visible.
      If ((key = "A" Or key = "W") And pbWiFi.Visible = True) Then WanChg = True

      Me.Text = "MelratecXL"

    Next
    ' After this, calls to DoUpdates do nothing until new entries are queued.
    updatelist.Clear()

    If WanChg Then
      MsgBox("You have changed the credentials used to access a WiFi network. " +
                  "To activate these settings, switch to cellar <CRTL>-C, then back to WiFi <CRTL>-W modes.")
    End If
  End Sub

End Class
