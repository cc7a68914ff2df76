Public Class Melratec
    Public FirmwareVersion As Single
    Dim loggerAddr As String

    Sub populate()
        'this populates the form with stuff from the logger.
        ' The timer stays off while reading, so no tick interleaves requests on the link.
        Me.Cursor = Cursors.WaitCursor
        Timer1.Enabled = False

        craneid.Text = bt.GetP("i", 1500)
        Wait(100)
        tb_fw_ver.Text = bt.GetP("v", 1500)
        Wait(100)
        tbZero.Text = bt.GetP("z", 1500)
        Wait(100)
        tbCal.Text = bt.GetP("c", 1500)
        Wait(100)
        tbInputType.Text = bt.GetP("h", 1500)
        Wait(100)
        ' The set point is stored in tenths of a ton, so 125 shows as 12.5.
        tbSetPoint.Text = SafeVal(bt.GetP("o", 1500), 0, 10000) / 10
        Wait(100)
        ' m returns the bound logger address. An address longer than four characters counts as
        ' bound. If no radio entry contains it, only "Bound" is shown.
        loggerAddr = bt.GetP("m", 1500)
        If loggerAddr.Length > 4 Then
            Dim line As String = ""
            For i As Integer = 0 To (bt.radios.Count - 1)
                line = bt.radios.Item(i)
                If line.Contains(loggerAddr) Then
                    Exit For
                End If
            Next
            If line.Contains(loggerAddr) Then
                tbWhichLogger.Text = "Bound to " + GetBTName(line)
            Else
                tbWhichLogger.Text = "Bound"
            End If
        Else
            tbWhichLogger.Text = "Unbound"
        End If

        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' ?1 reports the live load in Kg. No reply shows as -1.
        cload.Text = bt.getNumericP("?1").ToString + " Kg"

        ' Disabling and re-enabling restarts the 1000 ms interval, so the next tick is counted
        ' from the end of this tick's read.
        If bt.ConnectedDevice <> "" Then
            Timer1.Enabled = False
            Timer1.Enabled = True
        End If
    End Sub

    Private Sub Melratec_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        AppActiveForm = "Melratec"
        Timer1.Enabled = True
    End Sub

    Private Sub Melratec_close(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        Timer1.Enabled = False
        KillTheApp()
    End Sub
End Class
