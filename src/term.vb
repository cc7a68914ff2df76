''' <summary>
''' Provides a simple serial terminal over bt.sport while pausing whichever device form
''' globals.AppActiveForm names. Loading the form clears the text box and starts the spRead timer.
''' Each tick appends any received text and switches off that device form's update timer. Keys typed
''' into tbDbg go straight to the port. Closing stops spRead and turns the device form's timer back
''' on, or, when the terminal itself is the active form, shows Connect2 and calls KillTheApp.
''' </summary>
Public Class term

    Private Sub term_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Polling stops first, so once the device form's timer resumes this window no longer
        ' drains the port.
        spRead.Enabled = False
        ' Only the timer of the form whose name equals AppActiveForm is turned back on; a name
        ' matching none of these checks leaves every timer as it was.
        If globals.AppActiveForm = "Saber6" Then
            Saber6.UpdateTimer.Enabled = True
        End If
        If globals.AppActiveForm = "Accesspack" Then
            Accesspack.UpdateTimer.Enabled = True
        End If
        If globals.AppActiveForm = "AirWay" Then
            AirWay.UpdateTimer.Enabled = True
        End If
        If globals.AppActiveForm = "AirWay2" Then
            AirWay2.updateTimer.Enabled = True
        End If
        If globals.AppActiveForm = "RangePro" Then
            RangePro.UpdateTimer.Enabled = True
        End If
        If globals.AppActiveForm = "HiBeam" Then
            HiBeam.updatetimer.Enabled = True
        End If
        If globals.AppActiveForm = "Melratec" Then
            Melratec.Timer1.Enabled = True
        End If
        If globals.AppActiveForm = "MaxOut" Then
            Maxout.Timer1.Enabled = True
        End If
        If globals.AppActiveForm = "XL" Then
            XL.updateTimer.Enabled = True
        End If
        If globals.AppActiveForm = "TrafficLite" Then
            Traffic_Lite.UpdateTimer.Enabled = True
        End If
        If globals.AppActiveForm = "HoistnetGW" Then
            HoistnetGW.updatetimer.Enabled = True
        End If
        If globals.AppActiveForm = "HB200" Then
            HB200.updateTimer.Enabled = True
        End If
        If globals.AppActiveForm = "Checkpoint" Then
            CheckPoint.updateTimer.Enabled = True
        End If
        If globals.AppActiveForm = "SideWise" Then
            SideWise.updateTimer.Enabled = True
        End If
        If globals.AppActiveForm = "LogMobile" Then
            LogMobile.updateTimer.Enabled = True
        End If
        If globals.AppActiveForm = "MelratecDX" Then
            MelratecDX.updateTimer.Enabled = True
        End If
        If globals.AppActiveForm = "MelratecSL" Then
            MelratecSL.updateTimer.Enabled = True
        End If
        If globals.AppActiveForm = "Saber6" Then
            Saber6.UpdateTimer.Enabled = True
        End If
        If globals.AppActiveForm = "MelratecDX" Then
            MelratecDX.updateTimer.Enabled = True
        End If
        If globals.AppActiveForm = "WAPGW" Then
            wapgw.updateTimer.Enabled = True
        End If
        If globals.AppActiveForm = "MaxoutDX" Then
            MaxoutDX.updateTimer.Enabled = True
        End If
        If globals.AppActiveForm = "Door2" Then
            Door2.UpdateTimer.Enabled = True
        End If
        If globals.AppActiveForm = "WiCell" Then
            WiCell.updateTimer.Enabled = True
        End If
        If globals.AppActiveForm = "JackControl" Then
            JackControl.UpdateTimer.Enabled = True
        End If
        If globals.AppActiveForm = "JackPendant" Then
            JackPendant.UpdateTimer.Enabled = True
        End If
        ' With "Term" active there is no device timer to restore, so the connection form is shown
        ' again and KillTheApp is called.
        If globals.AppActiveForm = "Term" Then
            Connect2.Visible = True
            KillTheApp()
        End If

    End Sub

    Private Sub term_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Clearing on every load means a reopened terminal starts with an empty log.
        tbDbg.Text = ""
        ' Polling starts only once the form has loaded, so the text box exists before spRead_Tick
        ' first writes to it.
        spRead.Enabled = True
    End Sub

    ''' <summary>
    ''' Each tick drains the port and then keeps the active device form's timer off.
    ''' </summary>
    Private Sub spRead_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles spRead.Tick
        ' ReadExisting is called only when bytes are waiting, so an idle tick appends nothing.
        If bt.sport.BytesToRead > 0 Then
            ' ReadExisting returns everything currently buffered, so one tick may append several
            ' characters or lines at once.
            tbDbg.AppendText(bt.sport.ReadExisting)
        End If
        ' The device timer is switched off again on every tick rather than once, so if it is
        ' re-enabled elsewhere while the terminal is open it stays on for at most one tick
        ' interval.
        If globals.AppActiveForm = "Saber6" Then
            Saber6.UpdateTimer.Enabled = False
        End If
        If globals.AppActiveForm = "WiCell" Then
            WiCell.updateTimer.Enabled = False
        End If
        If globals.AppActiveForm = "Accesspack" Then
            Accesspack.UpdateTimer.Enabled = False
        End If
        If globals.AppActiveForm = "HoistnetGW" Then
            HoistnetGW.updatetimer.Enabled = False
        End If
        If globals.AppActiveForm = "AirWay" Then
            AirWay.UpdateTimer.Enabled = False
        End If
        If globals.AppActiveForm = "Checkpoint" Then
            CheckPoint.updateTimer.Enabled = False
        End If
        If globals.AppActiveForm = "RangePro" Then
            RangePro.UpdateTimer.Enabled = False
        End If
        If globals.AppActiveForm = "AirWay2" Then
            AirWay2.updateTimer.Enabled = False
        End If
        If globals.AppActiveForm = "HiBeam" Then
            HiBeam.updatetimer.Enabled = False
        End If
        If globals.AppActiveForm = "Melratec" Then
            Melratec.Timer1.Enabled = False
        End If
        If globals.AppActiveForm = "MaxOut" Then
            Maxout.Timer1.Enabled = False
        End If
        If globals.AppActiveForm = "XL" Then
            XL.updateTimer.Enabled = False
        End If
        If globals.AppActiveForm = "TrafficLite" Then
            Traffic_Lite.UpdateTimer.Enabled = False
        End If
        If globals.AppActiveForm = "HB200" Then
            HB200.updateTimer.Enabled = False
        End If
        If globals.AppActiveForm = "SideWise" Then
            SideWise.updateTimer.Enabled = False
        End If
        If globals.AppActiveForm = "LogMobile" Then
            LogMobile.updateTimer.Enabled = False
        End If
        If globals.AppActiveForm = "MelratecDX" Then
            MelratecDX.updateTimer.Enabled = False
        End If
        If globals.AppActiveForm = "MelratecSL" Then
            MelratecSL.updateTimer.Enabled = False
        End If
        If globals.AppActiveForm = "WAPGW" Then
            wapgw.updateTimer.Enabled = False
        End If
        If globals.AppActiveForm = "MaxoutDX" Then
            MaxoutDX.updateTimer.Enabled = False
        End If
        If globals.AppActiveForm = "Door2" Then
            Door2.UpdateTimer.Enabled = False
        End If
        If globals.AppActiveForm = "JackControl" Then
            JackControl.UpdateTimer.Enabled = False
        End If
        If globals.AppActiveForm = "JackPendant" Then
            JackPendant.UpdateTimer.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Moves the caret to the end of tbDbg and scrolls there, so the newest text is in view.
    ''' </summary>
    Private Sub Scroll2End()
        'Select last character of text and scroll to it.
        If tbDbg.Text.Length > 0 Then
            ' For a 10-character text, the selection starts at index 9 with length 0, which places
            ' the caret before the last character, on the final line.
            tbDbg.Select((tbDbg.Text.Length - 1), 0)
            tbDbg.ScrollToCaret()
        End If
    End Sub

    ''' <summary>
    ''' Each keystroke is sent to the port as soon as it is pressed, one character per write.
    ''' </summary>
    Private Sub tbDbg_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tbDbg.KeyPress
        ' e.Handled is left False, so the text box's own key handling still runs after the
        ' character is sent.
        bt.sport.Write(e.KeyChar)
    End Sub

    ''' <summary>
    ''' Clearing only empties the display. Bytes still waiting in the port are appended on the next
    ''' tick.
    ''' </summary>
    Private Sub bclear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bclear.Click
        tbDbg.Text = ""
    End Sub

End Class
