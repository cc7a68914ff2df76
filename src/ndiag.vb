''' <summary>
''' Plots a live trace of one polled reading, for whichever form AppActiveForm names. Load pauses
''' that form's update timer, takes a Graphics for the plot control and starts ptimer. FormClosed
''' re-enables the same timer, so the two case lists must stay matched. Each tick queries
''' bt.GetP("?1", 1500) and draws a short dash at the next x position. The dash's height shows the
''' reading's offset from a baseline, which is taken on the first tick.
''' </summary>
Public Class ndiag
    ''' <summary>
    ''' Horizontal pen position. Zero tells the next tick to clear the plot and take a new baseline.
    ''' </summary>
    Dim x As Integer = 0
    Dim g As Graphics
    ''' <summary>
    ''' The first reading after load, used as the vertical zero line.
    ''' </summary>
    Dim mean As Integer

    Private Sub ndiag_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Select Case AppActiveForm
            Case "Saber6"
                Saber6.UpdateTimer.Enabled = False
            Case "WiCell"
                WiCell.updateTimer.Enabled = False
            Case "Accesspack"
                Accesspack.UpdateTimer.Enabled = False
            Case "HoistnetGW"
                HoistnetGW.updatetimer.Enabled = False
            Case "HiBeam"
                HiBeam.updatetimer.Enabled = False
            Case "Melratec"
                Melratec.Timer1.Enabled = False
            Case "MaxOut"
                Maxout.Timer1.Enabled = False
            Case "XL"
                XL.updateTimer.Enabled = False
            Case "TrafficLite"
                Traffic_Lite.UpdateTimer.Enabled = False
            Case "HB200"
                HB200.updateTimer.Enabled = False
            Case "SideWise"
                SideWise.updateTimer.Enabled = False
            Case "LogMobile"
                LogMobile.updateTimer.Enabled = False
            Case "MelratecDX"
                MelratecDX.updateTimer.Enabled = False
            Case "MelratecSL"
                MelratecSL.updateTimer.Enabled = False
            Case "MaxoutDX"
                MaxoutDX.updateTimer.Enabled = False
        End Select
        ' Drawing goes straight onto the control, so a repaint of the control erases it.
        g = plot.CreateGraphics
        ptimer.Enabled = True
        x = 0
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Close()
    End Sub

    Private Sub ndiag_FormClosed(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.FormClosed
        Select Case AppActiveForm
            Case "Saber6"
                Saber6.UpdateTimer.Enabled = True
            Case "WiCell"
                WiCell.updateTimer.Enabled = True
            Case "Accesspack"
                Accesspack.UpdateTimer.Enabled = True
            Case "HoistnetGW"
                HoistnetGW.updatetimer.Enabled = True
            Case "HiBeam"
                HiBeam.updatetimer.Enabled = True
            Case "Melratec"
                Melratec.Timer1.Enabled = True
            Case "MaxOut"
                Maxout.Timer1.Enabled = True
            Case "XL"
                XL.updateTimer.Enabled = True
            Case "TrafficLite"
                Traffic_Lite.UpdateTimer.Enabled = True
            Case "HB200"
                HB200.updateTimer.Enabled = True
            Case "SideWise"
                SideWise.updateTimer.Enabled = True
            Case "LogMobile"
                LogMobile.updateTimer.Enabled = True
            Case "MelratecDX"
                MelratecDX.updateTimer.Enabled = True
            Case "MelratecSL"
                MelratecSL.updateTimer.Enabled = True
            Case "MaxoutDX"
                MaxoutDX.updateTimer.Enabled = True

        End Select
        ptimer.Enabled = False
        x = 0
    End Sub

    Private Sub ptimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ptimer.Tick
        Dim g2 As String
        ' The reply is converted inside the Try, so a non-numeric reply draws nothing for that
        ' tick.
        g2 = bt.GetP("?1", 1500)

        Try
            If x = 0 Then
                g.Clear(Color.White)
                mean = g2
            End If

            ' Each 100 units of offset moves one pixel from mid-height. With Height 200, mean 1000
            ' and a reading of 1500: 200 - (5 + 100) = 95, five pixels above centre.
            Dim y As Integer = plot.Height - ((CInt(g2) - mean) / 100 + plot.Height / 2)
            x += 2
            ' Wrapping clears the plot and restarts at x = 1, which keeps the existing baseline.
            If x >= plot.Width - 3 Then
                x = 1
                g.Clear(Color.White)
            End If
            g.DrawLine(Pens.Black, x, y, x + 1, y)
        Catch ex As Exception

        End Try

    End Sub
End Class
