''' <summary>
''' Lists the entries of bt.radios whose text contains one of six name fragments, lets the user pick
''' one, and writes the chosen device's address into a binding slot of whichever form AppActiveForm
''' names, or clears that slot. Load disables OK and runs Discover, which fills ListBox1 and
''' MelratecDevices side by side. A selection enables OK. OK_Button_Click maps the list position
''' back to the bt.radios entry, derives the address and runs the matching form branch. ShowDialog
''' stores a selector that, in some branches, picks the second slot instead of the first, and both
''' OK_Button_Click and Button1_Click read it.
''' </summary>
Public Class PickLogger
    ''' <summary>
    ''' Positions in MelratecDevices line up with ListBox1 items, and each entry holds that logger's
    ''' index into bt.radios; Discover fills both together and OK_Button_Click relies on the match.
    ''' </summary>
    Dim Loggers As New ArrayList
    Public Address As String
    Dim MelratecDevices As New ArrayList
    ''' <summary>
    ''' Set by the shadowing ShowDialog on each call and defaulting to "". Each form branch compares
    ''' it with one fixed string ("AirWay2", "chan2" or "SumLoad"), so any other value, including
    ''' the default, selects the first slot.
    ''' </summary>
    Private sParam As String

    'Dialog to discover and bind to the appropriate device

    Private Sub Discover()
        ' The DoEvents calls around clearing the list let the wait cursor appear and the emptied
        ' ListBox1 repaint before the loop runs.
        Application.DoEvents()
        Me.TopLevelControl.Cursor = Cursors.WaitCursor
        ListBox1.Items.Clear()
        Application.DoEvents()

        ' Clearing MelratecDevices together with ListBox1 keeps their positions aligned. If only
        ' the list were cleared, old indexes would remain in front and OK would read the wrong
        ' radio entry.
        MelratecDevices.Clear()
        For i = 0 To bt.radios.Count - 1
            Dim sTemp As String = CStr(bt.radios(i))
            ' This is a case-sensitive substring test, so an entry with the fragment in different
            ' case is not listed. The radio's position i is stored, not its text, so OK reads the
            ' full entry again from bt.radios.
            If sTemp.Contains("HiBeam") Or sTemp.Contains("TrafficLite") Or sTemp.Contains("Melratec") Or sTemp.Contains("MaxOut") Or sTemp.Contains("AirWay") Or sTemp.Contains("Side") Then
                ListBox1.Items.Add(GetBTName(sTemp))
                MelratecDevices.Add(i)
            End If
        Next


        Me.TopLevelControl.Cursor = Cursors.Default
    End Sub ' Discover()

    ''' <summary>
    ''' Shadows hides Form.ShowDialog rather than overriding it. A call made through a Form-typed
    ''' reference reaches the base method and leaves sParam at whatever the previous call set.
    ''' </summary>
    Public Shadows Function ShowDialog(Optional ByVal strParam As String = "") As System.Windows.Forms.DialogResult
        sParam = strParam
        Return MyBase.ShowDialog()
    End Function

    Private Sub ListBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox1.SelectedIndexChanged

        ' When the selection becomes Nothing, the guard skips the update, so OK keeps its previous
        ' state. Otherwise any item whose text contains "Error" keeps OK disabled.
        If ListBox1.SelectedItem <> Nothing Then
            OK_Button.Enabled = (ListBox1.SelectedItem <> Nothing) And Not ListBox1.SelectedItem.ToString.Contains("Error")
        End If

    End Sub

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        ' Needs a selection; OK_Button stays disabled until one is made, and MelratecDevices maps
        ' the list position back to the radio entry.
        Dim strName As String = CStr(bt.radios(CInt(MelratecDevices.Item(ListBox1.SelectedIndex))))
        Dim sAddress As String
        ' "?1" is the default channel, and the XLHook choice can change it to "?2" or "?3". Only
        ' branches that write a channel (N, N1, N2, &H34, &H35) send it. The others ignore it.
        Dim sChannel As String = "?1"

        'If an Excel Logger, select the sampling channel
        If strName.Contains("XL") And AppActiveForm <> "Accesspack" Then
            WindowState = FormWindowState.Minimized
            XLHook.ShowDialog()
            WindowState = FormWindowState.Normal
            If XLHook.rbAux.Checked Then
                sChannel = "?2"
            End If
            If XLHook.rbCombined.Checked Then
                sChannel = "?3"
            End If
        End If

        ' GetBTAddress receives the whole radio entry. The labels below show GetBTName of that
        ' same entry.
        sAddress = GetBTAddress(strName)
        ' Setting DialogResult before the branches means the caller sees OK even when no branch
        ' matches AppActiveForm.
        DialogResult = Windows.Forms.DialogResult.OK
        ' Each branch follows the same order: disable the form's update timer, set its bound
        ' label, write an empty value to the slot, write the address (and channel where used)
        ' separated by Wait calls, call Flush, then re-enable the timer.
        If AppActiveForm = "Accesspack" Then
            Accesspack.UpdateTimer.Enabled = False
            Accesspack.tbWhichLogger.Text = "bound to " & GetBTName(strName)
            Wait(200)
            bt.SetP("L", "")
            Wait(500)
            ' When Connect2.HWVer is above 10, the colons are removed, so "00:11:22" becomes
            ' "001122". Lower versions get the address unchanged.
            If Connect2.HWVer > 10 Then     'MaxOut
                sAddress = sAddress.Replace(":", "")
            End If
            bt.SetP("L", sAddress)
            Wait(200)
            bt.Flush()
            Accesspack.UpdateTimer.Enabled = True

        End If
        If AppActiveForm = "AirWay" Then
            AirWay.UpdateTimer.Enabled = False
            AirWay.tbBound.Text = GetBTName(strName)
            Wait(200)
            bt.SetP("LL", "")
            Wait(500)
            bt.SetP("LL", sAddress)
            Wait(200)
            bt.Flush()
            AirWay.UpdateTimer.Enabled = True

        End If
        If AppActiveForm = "AirWay2" Then
            AirWay2.updateTimer.Enabled = False
            If sParam = "AirWay2" Then
                AirWay2.tbBound2.Text = GetBTName(strName)
                Wait(200)
                ' The two waits add up to 700 before the address is written. This branch writes no
                ' empty value to L1 or L2 first, unlike most other branches.
                Wait(500)
                bt.SetP("L2", sAddress)
                Wait(500)
                ' Unlike the discovery filter, this check ignores case; names with MAXOUT, MELRATEC
                ' or SIDE set M to "1", all others "0".
                If GetBTName(strName).ToUpper.Contains("MAXOUT") Or GetBTName(strName).ToUpper.Contains("MELRATEC") Or GetBTName(strName).ToUpper.Contains("SIDE") Then
                    bt.SetP("M", "1")
                Else
                    bt.SetP("M", "0")
                End If
                Wait(200)
                bt.Flush()
            Else
                AirWay2.tbBound.Text = GetBTName(strName)
                Wait(200)
                Wait(500)
                bt.SetP("L1", sAddress)
                Wait(500)
                If GetBTName(strName).ToUpper.Contains("MAXOUT") Or GetBTName(strName).ToUpper.Contains("MELRATEC") Or GetBTName(strName).ToUpper.Contains("SIDE") Then
                    bt.SetP("M", "1")
                Else
                    bt.SetP("M", "0")
                End If
                Wait(200)
                bt.Flush()

            End If
            AirWay2.updateTimer.Enabled = True

        End If

        ' Slot 2 ("chan2") uses codes &H33 for the address and &H35 for the channel. Slot 1 uses
        ' &H32 and &H34. The slot is cleared by writing a single space before the channel and
        ' address.
        If AppActiveForm = "HoistnetGW" Then
            HoistnetGW.updatetimer.Enabled = False
            If sParam = "chan2" Then
                HoistnetGW.tbBound2.Text = GetBTName(strName)
                Wait(200)
                bt.doSet(&H33, " ")
                Wait(500)
                bt.doSet(&H35, sChannel)
                Wait(200)
                bt.doSet(&H33, sAddress)
                Wait(200)
                bt.Flush()
            Else
                HoistnetGW.tbBound1.Text = GetBTName(strName)
                Wait(200)
                bt.doSet(&H32, " ")
                Wait(500)
                bt.doSet(&H34, sChannel)
                Wait(200)
                bt.doSet(&H32, sAddress)
                Wait(200)
                bt.Flush()
            End If
            HoistnetGW.updatetimer.Enabled = True
        End If
        If AppActiveForm = "RangePro" Then
            RangePro.UpdateTimer.Enabled = False
            RangePro.tb_bound1.Text = GetBTName(strName)
            Wait(200)
            bt.SetP("L1", "")
            Wait(500)
            bt.SetP("L1", sAddress)
            Wait(200)
            bt.Flush()
            RangePro.UpdateTimer.Enabled = True

        End If
        ' After the clearing write, this branch waits 2000, longer than the 500 most branches use.
        ' The channel (N1 or N2) is written between clearing and writing the address.
        If AppActiveForm = "HiBeam" Then
            If sParam = "SumLoad" Then
                HiBeam.updatetimer.Enabled = False
                HiBeam.tbBound2.Text = GetBTName(strName)
                Wait(250)
                bt.SetP("L2", "")
                Wait(2000)
                bt.SetP("N2", sChannel)
                Wait(250)
                bt.SetP("L2", sAddress)
                Wait(250)
            Else
                HiBeam.updatetimer.Enabled = False
                HiBeam.tbBound.Text = GetBTName(strName)
                Wait(250)
                bt.SetP("L1", "")
                Wait(2000)
                bt.SetP("N1", sChannel)
                Wait(250)
                bt.SetP("L1", sAddress)
                Wait(250)
            End If
            bt.Flush()
            HiBeam.updatetimer.Enabled = True
        End If
        ' Uses the same doSet codes as HoistnetGW (&H32/&H34 for the first slot, &H33/&H35 for the
        ' second), but clears with an empty string instead of a space.
        If AppActiveForm = "HB200" Then
            HB200.updateTimer.Enabled = False

            If sParam = "SumLoad" Then
                HB200.tbBound2.Text = GetBTName(strName)
                Wait(250)
                bt.doSet(&H33, "")
                Wait(2000)
                bt.doSet(&H35, sChannel)
                Wait(250)
                bt.doSet(&H33, sAddress)
                Wait(250)
            Else
                HB200.tbBound.Text = GetBTName(strName)
                Wait(250)
                bt.doSet(&H32, "")
                Wait(2000)
                bt.doSet(&H34, sChannel)
                Wait(250)
                bt.doSet(&H32, sAddress)
                Wait(250)
            End If
            bt.Flush()
            HB200.updateTimer.Enabled = True
        End If
        If AppActiveForm = "Melratec" Then
            Melratec.Timer1.Enabled = False
            Melratec.tbWhichLogger.Text = GetBTName(strName)
            Wait(200)
            bt.SetP("M", "")
            Wait(500)
            bt.SetP("N", sChannel)
            Wait(250)
            ' No Wait separates the address write from Flush here, unlike the MaxOut and
            ' TrafficLite branches.
            bt.SetP("M", sAddress)
            bt.Flush()
            Melratec.Timer1.Enabled = True
        End If

        If AppActiveForm = "MaxOut" Then
            Maxout.Timer1.Enabled = False
            Maxout.tbWhichLogger.Text = GetBTName(strName)
            Wait(200)
            bt.SetP("M", "")
            Wait(500)
            bt.SetP("N", sChannel)
            Wait(250)
            bt.SetP("M", sAddress)
            Wait(250)
            bt.Flush()
            Maxout.Timer1.Enabled = True
        End If


        If AppActiveForm = "XL" Then
            XL.updateTimer.Enabled = False
            ' Tab index 1 writes M1 and the tb_H1 label. Every other index, including 0, writes M2
            ' and tb_h2.
            If XL.TabControl1.SelectedIndex = 1 Then
                XL.tb_H1_WhichLogger.Text = GetBTName(strName)
                Wait(200)
                bt.SetP("M1", "")
                Wait(500)
                bt.SetP("M1", sAddress)
            Else
                XL.tb_h2_WhichLogger.Text = GetBTName(strName)
                Wait(200)
                bt.SetP("M2", "")
                Wait(500)
                bt.SetP("M2", sAddress)
            End If
            Wait(250)
            bt.Flush()
            XL.updateTimer.Enabled = True
        End If

        If AppActiveForm = "TrafficLite" Then
            Traffic_Lite.UpdateTimer.Enabled = False
            Traffic_Lite.tbWhichLogger.Text = GetBTName(strName)
            Wait(200)
            bt.SetP("M", "")
            Wait(500)
            bt.SetP("N", sChannel)
            Wait(250)
            bt.SetP("M", sAddress)
            Wait(250)
            bt.Flush()
            Traffic_Lite.UpdateTimer.Enabled = True

        End If
        ' If AppActiveForm matches no branch, nothing is written and only the DialogResult set
        ' earlier reaches the caller.
        Close()
    End Sub

    Private Sub CANCELBUTTON_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CANCELBUTTON.Click
        ' Closes without writing any slot.
        Close()
    End Sub

    Private Sub PickLogger_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' OK starts disabled, so it cannot be pressed until ListBox1_SelectedIndexChanged enables
        ' it for a valid selection.
        OK_Button.Enabled = False
        Discover()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        'Un-Bind the logger.
        Dim iResult As MsgBoxResult = MsgBox("This will erase the current binding of this device.", MsgBoxStyle.YesNo, "Are you sure?")
        ' With a Yes/No box, only No stops here. Yes goes on to clear the active form's slot.
        If iResult = MsgBoxResult.No Then
            Exit Sub
        End If
        ' Unbinding mirrors binding: timer off, label set to "Unbound" or "", slot written empty,
        ' timer back on. Some branches below skip the Wait or Flush steps.
        If AppActiveForm = "Accesspack" Then
            Accesspack.UpdateTimer.Enabled = False
            Accesspack.tbWhichLogger.Text = "Unbound"
            Wait(200)
            bt.SetP("L", "")
            Wait(200)
            bt.Flush()
            Accesspack.UpdateTimer.Enabled = True
        End If

        If AppActiveForm = "AirWay" Then
            AirWay.UpdateTimer.Enabled = False
            AirWay.tbBound.Text = "Unbound"
            Wait(200)
            bt.SetP("LL", "")
            Wait(200)
            bt.Flush()
            AirWay.UpdateTimer.Enabled = True
        End If
        If AppActiveForm = "AirWay2" Then
            AirWay2.updateTimer.Enabled = False

            If sParam = "AirWay2" Then
                AirWay2.tbBound2.Text = ""
                Wait(200)
                bt.SetP("L2", "")
                Wait(200)
            Else
                ' The first slot cannot be cleared while the second slot's label is non-empty. The
                ' message appears, but the Wait, Flush and timer restart after it still run and
                ' the dialog still closes.
                If AirWay2.tbBound2.Text <> "" Then
                    MsgBox("You must unbind the second device first.", MsgBoxStyle.Information, "Error")
                Else
                    AirWay2.tbBound.Text = ""
                    Wait(200)
                    bt.SetP("L1", "")
                End If
            End If
            Wait(200)
            bt.Flush()
            AirWay2.updateTimer.Enabled = True

        End If
        If AppActiveForm = "HoistnetGW" Then
            HoistnetGW.updatetimer.Enabled = False
            If sParam = "chan2" Then
                HoistnetGW.tbBound2.Text = ""
                Wait(200)
                bt.doSet(&H33, " ")
                Wait(200)
            Else
                If HoistnetGW.tbBound2.Text <> "" Then
                    MsgBox("You must unbind the second device first.", MsgBoxStyle.Information, "Error")
                Else
                    HoistnetGW.tbBound1.Text = ""
                    Wait(200)
                    bt.doSet(&H32, " ")
                End If
            End If
            Wait(200)
            bt.Flush()
            HoistnetGW.updatetimer.Enabled = True
        End If
        If AppActiveForm = "RangePro" Then
            RangePro.UpdateTimer.Enabled = False
            RangePro.tb_bound1.Text = ""
            Wait(200)
            bt.SetP("L1", "")
            Wait(500)
            bt.Flush()
            RangePro.UpdateTimer.Enabled = True

        End If

        If AppActiveForm = "HiBeam" Then
            HiBeam.updatetimer.Enabled = False
            ' Tab pages 1 and 2 are enabled whichever slot is cleared.
            HiBeam.tc.TabPages.Item(1).Enabled = True
            HiBeam.tc.TabPages.Item(2).Enabled = True

            If sParam = "SumLoad" Then
                HiBeam.tbBound2.Text = "Unbound"
                bt.SetP("L2", "")
            Else
                HiBeam.tbBound.Text = "Unbound"
                bt.SetP("L1", "")
            End If

            HiBeam.updatetimer.Enabled = True
        End If
        If AppActiveForm = "HB200" Then
            HB200.updateTimer.Enabled = False

            If sParam = "SumLoad" Then
                HB200.tbBound2.Text = "Unbound"
                bt.doSet(&H33, "")
            Else
                HB200.tbBound.Text = "Unbound"
                bt.doSet(&H32, "")
            End If

            HB200.updateTimer.Enabled = True
        End If
        If AppActiveForm = "Melratec" Then
            Melratec.Timer1.Enabled = False
            Melratec.tbWhichLogger.Text = "Unbound"
            ' Clears M with no Wait and no Flush, and the MaxOut branch does the same.
            bt.SetP("M", "")
            Melratec.Timer1.Enabled = True
        End If

        If AppActiveForm = "MaxOut" Then
            Maxout.Timer1.Enabled = False
            Maxout.tbWhichLogger.Text = "Unbound"
            bt.SetP("M", "")
            Maxout.Timer1.Enabled = True
        End If


        If AppActiveForm = "XL" Then
            XL.updateTimer.Enabled = False
            If XL.TabControl1.SelectedIndex = 1 Then
                XL.tb_H1_WhichLogger.Text = "Unbound"
                Wait(200)
                bt.SetP("M1", "")
            Else
                XL.tb_h2_WhichLogger.Text = "Unbound"
                Wait(200)
                bt.SetP("M2", "")
            End If
            ' The XL unbind path ends with a Wait but calls no Flush.
            Wait(250)
            XL.updateTimer.Enabled = True
        End If

        If AppActiveForm = "TrafficLite" Then
            Traffic_Lite.UpdateTimer.Enabled = False
            Traffic_Lite.tbWhichLogger.Text = "Unbound"
            Wait(200)
            bt.SetP("M", "")
            Wait(250)
            bt.Flush()
            Traffic_Lite.UpdateTimer.Enabled = True
        End If

        ' DialogResult is not set here, so the caller does not get OK from an unbind.
        Close()
    End Sub
End Class
