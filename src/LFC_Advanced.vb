' Form that lights four direction labels from the status bits returned by bt.doGetNum(20) and
' sends slider changes for variables 27 and 28 back through bt.doSet. Slider moves are queued by
' name and written together only after the timer has ticked five times with no new move. While the
' form is open, MelratecDX.updateTimer stays off, and closing or Done turns it back on.
Imports ZENLAZO.globals

Public Class LFC_Advanced
    ''' <summary>
    ''' Countdown in Timer1 ticks, reset to 5 by add2ul; the queue is flushed on the tick that
    ''' brings it to 0.
    ''' </summary>
    Dim updateTO As Integer = 0
    Dim updatelist As New Collections.Specialized.NameValueCollection      ' list for adding variables to update

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        MelratecDX.updateTimer.Enabled = False
        Dim statbits As Integer = bt.doGetNum(20)
        ' Bits 8, 16, 32 and 64 map to East, West, North and South; e.g. statbits = 40 sets bits 8
        ' and 32, so East and North turn blue.
        If (statbits And 8) <> 0 Then            ' display direction arrows
            lEast.ForeColor = Color.DodgerBlue
        Else
            lEast.ForeColor = Color.Silver
        End If
        If (statbits And 16) <> 0 Then
            lWest.ForeColor = Color.DodgerBlue
        Else
            lWest.ForeColor = Color.Silver
        End If
        If (statbits And 32) <> 0 Then
            lNorth.ForeColor = Color.DodgerBlue
        Else
            lNorth.ForeColor = Color.Silver
        End If
        If (statbits And 64) <> 0 Then
            lSouth.ForeColor = Color.DodgerBlue
        Else
            lSouth.ForeColor = Color.Silver
        End If

        ' clear update queue
        If updateTO > 0 Then updateTO -= 1
        If updateTO = 0 And updatelist.Count > 0 Then
            Do While updatelist.Count > 0
                ' Always takes the first entry and removes it, so the loop ends once the
                ' collection is empty.
                Dim p As String = updatelist.Keys(0).ToString ' Get the variable name
                Dim v As String = (updatelist.Item(0).ToString)     ' Get the variable value
                updatelist.Remove(p)
                bt.doSet(p, v)                                   ' Set the variable
            Loop
            bt.doSet(102, 1)                                        ' return to idle
            Wait(200)
        End If
    End Sub

    Public Sub add2ul(ByVal cmd As String, ByVal valu As String)
        updateTO = 5
        ' Replacing the old entry keeps one value per variable, so only the slider's latest
        ' position is written.
        If updatelist.Get(cmd) IsNot Nothing Then
            updatelist.Remove(cmd)                                          ' remove old value if it exists
        End If
        updatelist.Add(cmd, valu)
    End Sub

    Private Sub LFC_Advanced_ContextMenuStripChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.FormClosing
        Timer1.Enabled = False
        MelratecDX.updateTimer.Enabled = True
    End Sub

    Private Sub LFC_Advanced_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        MelratecDX.updateTimer.Enabled = False
        Try
            ' Setting a TrackBar value outside its range throws, so a bad stored value also falls
            ' back to the default, which is written back.
            tbStart.Value = bt.doGetNum(27)
        Catch
            tbStart.Value = 4
            bt.doSet(27, "4")
        End Try
        Try
            tbStop.Value = bt.doGetNum(28)
        Catch
            tbStop.Value = 25
            bt.doSet(28, "25")
        End Try
        ' Clearing drops any changes queued before the form reopened.
        updatelist.Clear()
        Timer1.Enabled = True
    End Sub

    Private Sub tbStart_Scroll(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbStart.Scroll
        add2ul(27, tbStart.Value)
    End Sub


    Private Sub TrackBar1_Scroll(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbStop.Scroll
        add2ul(28, tbStop.Value)
    End Sub


    Private Sub pbDone_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbDone.Click
        ' With the countdown at 1, the direct tick call decrements it to 0 and flushes pending
        ' changes at once.
        updateTO = 1
        Timer1_Tick(Me, Nothing)
        Timer1.Enabled = False
        MelratecDX.updateTimer.Enabled = True
        Close()
    End Sub


End Class
