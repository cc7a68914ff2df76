''' <summary>
''' Shows and edits four groups of settings (NS, EW, MainUD and AuxUD), each with a slave ID,
''' register, run value, direction value and reverse flag, plus a baud choice, all addressed by one
''' shared index from 0 to 20. On load the form disables XL.updateTimer, lets XL.DoUpdates run if
''' XL.updatelist has entries, then fills every control from bt.GetP with a "+N" key. Each change
''' handler passes the new value to XL.add2ul under the matching "-N " key, so index N is read as
''' "+N" and written as "-N ". Filling the controls raises those same change handlers, so the load
''' ends by clearing XL.updatelist before re-enabling the timer.
''' </summary>
Public Class Modbus

    Private Sub Modbus_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.TopLevelControl.Cursor = Cursors.WaitCursor

        ' The timer stays disabled for all the reads below and is enabled again only at the end of
        ' this handler.
        XL.updateTimer.Enabled = False
        ' This runs before any read and before the Clear at the end of load, so entries present
        ' when the form opens reach DoUpdates before the list's contents are removed.
        If XL.updatelist.Count > 0 Then XL.DoUpdates()

        Wait(100)
        ' Indices 0 to 3 fill the slave ID boxes in the order NS, EW, MainUD, AuxUD. Every read
        ' here follows Wait(100) and passes 1500 to bt.GetP, and each Text assignment raises that
        ' box's TextChanged handler.
        tbNSSlaveID.Text = bt.GetP("+0", 1500)
        Wait(100)
        tbEWSlaveID.Text = bt.GetP("+1", 1500)
        Wait(100)
        tbMainUDSlaveID.Text = bt.GetP("+2", 1500)
        Wait(100)
        tbAuxUDSlaveId.Text = bt.GetP("+3", 1500)

        Wait(100)
        ' Register boxes take indices 16 to 19 and are read before the run and direction groups,
        ' even though those groups have lower indices.
        tbNSReg.Text = bt.GetP("+16", 1500)
        Wait(100)
        tbEWReg.Text = bt.GetP("+17", 1500)
        Wait(100)
        tbMainUDReg.Text = bt.GetP("+18", 1500)
        Wait(100)
        tbAuxUDReg.Text = bt.GetP("+19", 1500)

        Wait(100)
        ' Run boxes take indices 4 to 7, and direction boxes below take 8 to 11.
        tbNSRun.Text = bt.GetP("+4", 1500)
        Wait(100)
        tbEWRun.Text = bt.GetP("+5", 1500)
        Wait(100)
        tbMainUDRun.Text = bt.GetP("+6", 1500)
        Wait(100)
        tbAuxUDRun.Text = bt.GetP("+7", 1500)

        Wait(100)
        tbNSDir.Text = bt.GetP("+8", 1500)
        Wait(100)
        tbEWDir.Text = bt.GetP("+9", 1500)
        Wait(100)
        tbMainUDDir.Text = bt.GetP("+10", 1500)
        Wait(100)
        tbAuxUDDir.Text = bt.GetP("+11", 1500)

        Wait(100)
        ' A reverse box is checked only when the returned text is exactly "1". Any other result
        ' leaves it unchecked, and CheckedChanged fires only when the state actually changes.
        cbNSRev.Checked = (bt.GetP("+12", 1500) = "1")
        Wait(100)
        cbEWRev.Checked = (bt.GetP("+13", 1500) = "1")
        Wait(100)
        cbMainUDRev.Checked = (bt.GetP("+14", 1500) = "1")
        Wait(100)
        cbAuxUDRev.Checked = (bt.GetP("+15", 1500) = "1")

        Wait(100)
        ' Index 20 maps to a combo position: 12 goes to 0, 6 to 1, 3 to 2, 2 to 3 and 1 to 4. A
        ' result that matches none of these leaves SelectedIndex as it was, so no
        ' SelectedIndexChanged is raised.
        Select Case bt.GetP("+20", 1500)
            Case 12
                cbBaud.SelectedIndex = 0
            Case 6
                cbBaud.SelectedIndex = 1
            Case 3
                cbBaud.SelectedIndex = 2
            Case 2
                cbBaud.SelectedIndex = 3
            Case 1
                cbBaud.SelectedIndex = 4
        End Select

        ' The assignments above have already run the change handlers, which called XL.add2ul with
        ' the values just read. This Clear happens before the timer is enabled again.
        XL.updatelist.Clear()
        XL.updateTimer.Enabled = True

        Me.TopLevelControl.Cursor = Cursors.Default
    End Sub

    Private Sub bclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bclose.Click
        Me.Close()
    End Sub

    Private Sub tbNSSlaveID_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbNSSlaveID.TextChanged
        Dim s As String = tbNSSlaveID.Text
        ' Only text that myIsNumeric accepts is passed on, so a rejected partial or blank entry
        ' calls nothing. The key's number matches the "+N" read used for this box (0 here), and
        ' the key carries a trailing space.
        If myIsNumeric(s) Then
            XL.add2ul("-0 ", s)
        End If
    End Sub

    Private Sub tbEWSlaveID_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbEWSlaveID.TextChanged
        Dim s As String = tbEWSlaveID.Text
        If myIsNumeric(s) Then
            XL.add2ul("-1 ", s)
        End If
    End Sub

    Private Sub tbMainUDSlaveID_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbMainUDSlaveID.TextChanged
        Dim s As String = tbMainUDSlaveID.Text
        If myIsNumeric(s) Then
            XL.add2ul("-2 ", s)
        End If
    End Sub

    Private Sub tbAuxUDSlaveId_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbAuxUDSlaveId.TextChanged
        Dim s As String = tbAuxUDSlaveId.Text
        If myIsNumeric(s) Then
            XL.add2ul("-3 ", s)
        End If
    End Sub



    ''' <summary>
    ''' Register handlers write keys -16 to -19, matching the +16 to +19 reads.
    ''' </summary>
    Private Sub tbNSReg_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbNSReg.TextChanged
        Dim s As String = tbNSReg.Text
        If myIsNumeric(s) Then
            XL.add2ul("-16 ", s)
        End If
    End Sub

    Private Sub tbEWReg_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbEWReg.TextChanged
        Dim s As String = tbEWReg.Text
        If myIsNumeric(s) Then
            XL.add2ul("-17 ", s)
        End If
    End Sub

    Private Sub tbMainUDReg_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbMainUDReg.TextChanged
        Dim s As String = tbMainUDReg.Text
        If myIsNumeric(s) Then
            XL.add2ul("-18 ", s)
        End If
    End Sub

    Private Sub tbAuxUDReg_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbAuxUDReg.TextChanged
        Dim s As String = tbAuxUDReg.Text
        If myIsNumeric(s) Then
            XL.add2ul("-19 ", s)
        End If
    End Sub


    ''' <summary>
    ''' Run handlers write keys -4 to -7, matching the +4 to +7 reads.
    ''' </summary>
    Private Sub tbNSRun_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbNSRun.TextChanged
        Dim s As String = tbNSRun.Text
        If myIsNumeric(s) Then
            XL.add2ul("-4 ", s)
        End If
    End Sub

    Private Sub tbEWRun_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbEWRun.TextChanged
        Dim s As String = tbEWRun.Text
        If myIsNumeric(s) Then
            XL.add2ul("-5 ", s)
        End If
    End Sub

    Private Sub tbMainUDRun_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbMainUDRun.TextChanged
        Dim s As String = tbMainUDRun.Text
        If myIsNumeric(s) Then
            XL.add2ul("-6 ", s)
        End If
    End Sub

    Private Sub tbAuxUDRun_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbAuxUDRun.TextChanged
        Dim s As String = tbAuxUDRun.Text
        If myIsNumeric(s) Then
            XL.add2ul("-7 ", s)
        End If
    End Sub


    ''' <summary>
    ''' Direction handlers write keys -8 to -11, matching the +8 to +11 reads.
    ''' </summary>
    Private Sub tbNSDir_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbNSDir.TextChanged
        Dim s As String = tbNSDir.Text
        If myIsNumeric(s) Then
            XL.add2ul("-8 ", s)
        End If
    End Sub

    Private Sub tbEWDir_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbEWDir.TextChanged
        Dim s As String = tbEWDir.Text
        If myIsNumeric(s) Then
            XL.add2ul("-9 ", s)
        End If
    End Sub

    Private Sub tbMainUDDir_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbMainUDDir.TextChanged
        Dim s As String = tbMainUDDir.Text
        If myIsNumeric(s) Then
            XL.add2ul("-10 ", s)
        End If
    End Sub

    Private Sub tbAuxUDDir_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbAuxUDDir.TextChanged
        Dim s As String = tbAuxUDDir.Text
        If myIsNumeric(s) Then
            XL.add2ul("-11 ", s)
        End If
    End Sub

    ''' <summary>
    ''' Unlike the text handlers, these have no numeric check. The checkbox state always becomes "1"
    ''' or "0", the same text the load handler tests for, under keys -12 to -15.
    ''' </summary>
    Private Sub cbNSRev_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbNSRev.CheckedChanged
        Dim s As String
        If cbNSRev.Checked Then
            s = "1"
        Else
            s = "0"
        End If
        XL.add2ul("-12 ", s)
    End Sub

    Private Sub cbEWRev_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbEWRev.CheckedChanged
        Dim s As String
        If cbEWRev.Checked Then
            s = "1"
        Else
            s = "0"
        End If
        XL.add2ul("-13 ", s)
    End Sub

    Private Sub cbMainUDRev_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbMainUDRev.CheckedChanged
        Dim s As String
        If cbMainUDRev.Checked Then
            s = "1"
        Else
            s = "0"
        End If
        XL.add2ul("-14 ", s)
    End Sub

    Private Sub cbAuxUDRev_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbAuxUDRev.CheckedChanged
        Dim s As String
        If cbAuxUDRev.Checked Then
            s = "1"
        Else
            s = "0"
        End If
        XL.add2ul("-15 ", s)
    End Sub

    ''' <summary>
    ''' Each position 0 to 4 sends the count that the load handler maps to that position, under key
    ''' "-20 ". For example, position 2 sends 3. A SelectedIndex of -1 matches no case and sends
    ''' nothing.
    ''' </summary>
    Private Sub cbBaud_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbBaud.SelectedIndexChanged
        Select Case cbBaud.SelectedIndex
            Case 0
                XL.add2ul("-20 ", 12)
            Case 1
                XL.add2ul("-20 ", "6")
            Case 2
                XL.add2ul("-20 ", "3")
            Case 3
                XL.add2ul("-20 ", "2")
            Case 4
                XL.add2ul("-20 ", "1")
        End Select


    End Sub
End Class
