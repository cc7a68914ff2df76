' Turns edits on the form's zone, load, unit and reset controls into numbered add2ul calls, each
' pairing a fixed slot number with a value taken from a control. Text boxes forward their text
' (the first six zone boxes only when IsNumeric passes), check boxes pair up into two-bit values,
' and the three rbTLNC buttons fold into one three-bit value through doTLInvert. Most handlers
' also set the shared lastInput field to 33. The unit choice rewrites the unit labels through
' updateUnits, and the reset button sends a command through bt and then refills the form through
' Populate.
Partial Public Class MaxoutDX
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Text that IsNumeric rejects, such as an empty box while the user is retyping, is not passed
    ''' to add2ul, yet lastInput is still set; the next five handlers follow the same pattern for
    ''' slots 41 to 45.
    ''' </summary>
    Private Sub tbzone1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbzone1.TextChanged
        If IsNumeric(tbzone1.Text) Then
            add2ul(40, tbzone1.Text)
        End If
        lastInput = 33
    End Sub

    Private Sub tbzone2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbzone2.TextChanged
        If IsNumeric(tbzone2.Text) Then
            add2ul(41, tbzone2.Text)
        End If
        lastInput = 33
    End Sub

    Private Sub tbzone3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbzone3.TextChanged
        If IsNumeric(tbzone3.Text) Then
            add2ul(42, tbzone3.Text)
        End If
        lastInput = 33
    End Sub

    Private Sub tbZone4_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbZone4.TextChanged
        If IsNumeric(tbZone4.Text) Then
            add2ul(43, tbZone4.Text)
        End If
        lastInput = 33
    End Sub

    Private Sub tbzone5_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbzone5.TextChanged
        If IsNumeric(tbzone5.Text) Then
            add2ul(44, tbzone5.Text)
        End If
        lastInput = 33
    End Sub

    Private Sub tbzone6_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbzone6.TextChanged
        If IsNumeric(tbzone6.Text) Then
            add2ul(45, tbzone6.Text)
        End If
        lastInput = 33
    End Sub

    ''' <summary>
    ''' Sends the text on every change with no numeric check and, unlike the zone boxes, leaves
    ''' lastInput untouched.
    ''' </summary>
    Private Sub tbEmail_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbEmail.TextChanged
        add2ul(25, tbEmail.Text)
    End Sub

    Private Sub reset_count_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles reset_count.Click
        ' Sends a constant 1 to slot 24 on each click, whatever state the rest of the form is in.
        add2ul(24, 1)
    End Sub

    Private Sub rbAC_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbAC.CheckedChanged
        ' The value follows rbDC rather than the sender: 1 when rbDC is checked and 0 otherwise,
        ' whichever way rbAC itself changed.
        If (rbDC.Checked = True) Then
            add2ul(23, 1)
        Else
            add2ul(23, 0)
        End If
    End Sub

    Private Sub pbManual_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbManual.Click
        ' The manual path is built from the application's startup folder; if no file is there,
        ' Process.Start throws, and nothing in this handler catches it.
        Process.Start(Application.StartupPath & "\doc\maxoutdx.pdf")
    End Sub

    ''' <summary>
    ''' Unlike tbzone1 to tbzone6, the six boxes ending in c forward their text to slots 60 to 65
    ''' without an IsNumeric check, so empty or non-numeric text reaches add2ul too.
    ''' </summary>
    Private Sub tbzone1c_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbzone1c.TextChanged

        add2ul(60, tbzone1c.Text)
        lastInput = 33

    End Sub


    Private Sub tbzone2c_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbzone2c.TextChanged

        add2ul(61, tbzone2c.Text)
        lastInput = 33

    End Sub
    Private Sub tbzone3c_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbzone3c.TextChanged

        add2ul(62, tbzone3c.Text)
        lastInput = 33

    End Sub
    Private Sub tbzone4c_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbzone4c.TextChanged

        add2ul(63, tbzone4c.Text)
        lastInput = 33

    End Sub
    Private Sub tbzone5c_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbzone5c.TextChanged

        add2ul(64, tbzone5c.Text)
        lastInput = 33

    End Sub

    Private Sub tbzone6c_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbzone6c.TextChanged

        add2ul(65, tbzone6c.Text)
        lastInput = 33

    End Sub
    ''' <summary>
    ''' The two check boxes of a zone feed one value, with h1 adding 1 and h2 adding 2: h1 alone
    ''' gives 1, h2 alone gives 2, both give 3 and neither gives 0. The h1 and h2 handlers of each
    ''' zone hold the same logic and read both boxes, so either event sends the full current value
    ''' for slots 81 to 86.
    ''' </summary>
    Private Sub cbzone1h1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbzone1h1.CheckedChanged

        lastInput = 33

        If (cbzone1h1.Checked = True) Then
            If (cbzone1h2.Checked = True) Then
                add2ul(81, 3)
            Else
                add2ul(81, 1)
            End If
        Else
            If (cbzone1h2.Checked = True) Then
                add2ul(81, 2)
            Else
                add2ul(81, 0)
            End If
        End If
    End Sub

    Private Sub cbzone1h2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbzone1h2.CheckedChanged

        lastInput = 33

        If (cbzone1h1.Checked = True) Then
            If (cbzone1h2.Checked = True) Then
                add2ul(81, 3)
            Else
                add2ul(81, 1)
            End If
        Else
            If (cbzone1h2.Checked = True) Then
                add2ul(81, 2)
            Else
                add2ul(81, 0)
            End If
        End If
    End Sub

    Private Sub cbzone2h1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbzone2h1.CheckedChanged

        lastInput = 33

        If (cbzone2h1.Checked = True) Then
            If (cbzone2h2.Checked = True) Then
                add2ul(82, 3)
            Else
                add2ul(82, 1)
            End If
        Else
            If (cbzone2h2.Checked = True) Then
                add2ul(82, 2)
            Else
                add2ul(82, 0)
            End If
        End If
    End Sub

    Private Sub cbzone2h2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbzone2h2.CheckedChanged

        lastInput = 33

        If (cbzone2h1.Checked = True) Then
            If (cbzone2h2.Checked = True) Then
                add2ul(82, 3)
            Else
                add2ul(82, 1)
            End If
        Else
            If (cbzone2h2.Checked = True) Then
                add2ul(82, 2)
            Else
                add2ul(82, 0)
            End If
        End If
    End Sub

    Private Sub cbzone3h1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbzone3h1.CheckedChanged

        lastInput = 33

        If (cbzone3h1.Checked = True) Then
            If (cbzone3h2.Checked = True) Then
                add2ul(83, 3)
            Else
                add2ul(83, 1)
            End If
        Else
            If (cbzone3h2.Checked = True) Then
                add2ul(83, 2)
            Else
                add2ul(83, 0)
            End If
        End If

    End Sub

    Private Sub cbzone3h2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbzone3h2.CheckedChanged

        lastInput = 33

        If (cbzone3h1.Checked = True) Then
            If (cbzone3h2.Checked = True) Then
                add2ul(83, 3)
            Else
                add2ul(83, 1)
            End If
        Else
            If (cbzone3h2.Checked = True) Then
                add2ul(83, 2)
            Else
                add2ul(83, 0)
            End If
        End If

    End Sub

    Private Sub cbzone4h1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbzone4h1.CheckedChanged

        lastInput = 33

        If (cbzone4h1.Checked = True) Then
            If (cbzone4h2.Checked = True) Then
                add2ul(84, 3)
            Else
                add2ul(84, 1)
            End If
        Else
            If (cbzone4h2.Checked = True) Then
                add2ul(84, 2)
            Else
                add2ul(84, 0)
            End If
        End If

    End Sub

    Private Sub cbzone4h2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbzone4h2.CheckedChanged

        lastInput = 33

        If (cbzone4h1.Checked = True) Then
            If (cbzone4h2.Checked = True) Then
                add2ul(84, 3)
            Else
                add2ul(84, 1)
            End If
        Else
            If (cbzone4h2.Checked = True) Then
                add2ul(84, 2)
            Else
                add2ul(84, 0)
            End If
        End If

    End Sub

    Private Sub cbzone5h1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbzone5h1.CheckedChanged

        lastInput = 33

        If (cbzone5h1.Checked = True) Then
            If (cbzone5h2.Checked = True) Then
                add2ul(85, 3)
            Else
                add2ul(85, 1)
            End If
        Else
            If (cbzone5h2.Checked = True) Then
                add2ul(85, 2)
            Else
                add2ul(85, 0)
            End If
        End If

    End Sub

    Private Sub cbzone5h2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbzone5h2.CheckedChanged

        lastInput = 33

        If (cbzone5h1.Checked = True) Then
            If (cbzone5h2.Checked = True) Then
                add2ul(85, 3)
            Else
                add2ul(85, 1)
            End If
        Else
            If (cbzone5h2.Checked = True) Then
                add2ul(85, 2)
            Else
                add2ul(85, 0)
            End If
        End If

    End Sub

    Private Sub cbzone6h1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbzone6h1.CheckedChanged

        lastInput = 33

        If (cbzone6h1.Checked = True) Then
            If (cbzone6h2.Checked = True) Then
                add2ul(86, 3)
            Else
                add2ul(86, 1)
            End If
        Else
            If (cbzone6h2.Checked = True) Then
                add2ul(86, 2)
            Else
                add2ul(86, 0)
            End If
        End If
    End Sub
    Private Sub bReset_Settings_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bReset_Settings.Click
        ' Any fwVersion below 21.75 is refused; a value of 21.7 shows the message, while 21.75 or
        ' 21.8 goes on to the confirmation.
        If (fwVersion < 21.75) Then
            MsgBox("This function is only available for firmware versions 21.8 and above.", vbInformation)
        Else
            If (MsgBox("Are you sure you want to rest this unit to factory default settings?", vbQuestion + vbYesNo, "Reset Settings") = vbYes) Then
                ' The timer is stopped before the command is sent so its ticks do not run while
                ' the unit resets and the form reloads.
                updateTimer.Enabled = False
                Me.Cursor = Cursors.WaitCursor
                ' Slot 998 with the value # is sent straight through bt.doSet rather than through
                ' add2ul.
                bt.doSet(998, "#")
                ' Populate is called only after the fixed two-second Wait, so the form is refilled
                ' no sooner than that after the command.
                Call Wait(2000)
                Call Populate()
                Me.Cursor = Cursors.Default
            End If
        End If
    End Sub
    Private Sub cbzone6h2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbzone6h2.CheckedChanged

        lastInput = 33

        If (cbzone6h1.Checked = True) Then
            If (cbzone6h2.Checked = True) Then
                add2ul(86, 3)
            Else
                add2ul(86, 1)
            End If
        Else
            If (cbzone6h2.Checked = True) Then
                add2ul(86, 2)
            Else
                add2ul(86, 0)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Only sets lastInput; this handler sends no value to add2ul for the choice.
    ''' </summary>
    Private Sub rbNO_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbNO.CheckedChanged
        lastInput = 33
    End Sub


    ''' <summary>
    ''' The three load boxes forward their text to slots 66 to 68 with no numeric check and do not
    ''' set lastInput.
    ''' </summary>
    Private Sub tbTLLoad1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbTLLoad1.TextChanged

        add2ul(66, tbTLLoad1.Text)

    End Sub

    Private Sub tbTLLoad2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbTLLoad2.TextChanged

        add2ul(67, tbTLLoad2.Text)

    End Sub

    Private Sub tbTLLoad3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbTLLoad3.TextChanged

        add2ul(68, tbTLLoad3.Text)

    End Sub

    ''' <summary>
    ''' Builds a bit mask from the three rbTLNC buttons, weighted 1, 2 and 4, and sends it to slot
    ''' 69; for example, buttons 1 and 3 checked give 1 + 4 = 5, and none checked gives 0. Each of
    ''' the three handlers below calls it, so any single change resends the whole mask.
    ''' </summary>
    Private Sub doTLInvert()
        Dim sum As Integer

        sum = 0

        If rbTLNC1.Checked Then
            sum += 1
        End If
        If rbTLNC2.Checked Then
            sum += 2
        End If
        If rbTLNC3.Checked Then
            sum += 4
        End If

        add2ul(69, sum)

    End Sub

    Private Sub rbTLNC1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbTLNC1.CheckedChanged
        doTLInvert()

    End Sub

    Private Sub rbTLNC2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbTLNC2.CheckedChanged
        doTLInvert()

    End Sub

    Private Sub rbTLNC3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbTLNC3.CheckedChanged
        doTLInvert()

    End Sub


    ''' <summary>
    ''' Slot 51 gets 0 for kg and 1 otherwise; updateUnits then refreshes the labels, but it decides
    ''' from rbmlb rather than rbmKg.
    ''' </summary>
    Private Sub rbKg_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbmKg.CheckedChanged
        If rbmKg.Checked Then
            add2ul(51, 0)
        Else
            add2ul(51, 1)
        End If

        updateUnits()

    End Sub

    Private Sub rblb_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbmlb.CheckedChanged

    End Sub

    ''' <summary>
    ''' displayUnits is lb only when rbmlb is checked and kg in every other case, including when
    ''' neither button is checked. The new value is written into the load caption, all twelve zone
    ''' unit boxes, and lH5 and lh7.
    ''' </summary>
    Private Sub updateUnits()

        If rbmlb.Checked Then
            displayUnits = "lb"
        Else
            displayUnits = "kg"
        End If

        lu1.Text = "Load (" & displayUnits & ")"

        tbzone1l.Text = displayUnits
        tbzone2l.Text = displayUnits
        tbzone3l.Text = displayUnits
        tbzone4l.Text = displayUnits
        tbzone5l.Text = displayUnits
        tbzone6l.Text = displayUnits

        tbZone1ll.Text = displayUnits
        tbZone2ll.Text = displayUnits
        tbZone3ll.Text = displayUnits
        tbZone4ll.Text = displayUnits
        tbZone5ll.Text = displayUnits
        tbZone6ll.Text = displayUnits

        lH5.Text = displayUnits
        lh7.Text = displayUnits
        ' updateExplain runs last, after every unit label has been set.
        updateExplain()


    End Sub


End Class
