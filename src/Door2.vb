' A form that loads an equipment ID, a firmware string and a daily from/to window through doGet
' and doGetNum, then writes edits back with doSet. The window is held as minutes since midnight
' under codes 51 and 52. Each TextChanged handler queues its value through add2ul, which restarts
' a four-tick countdown. UpdateTimer_Tick sends the queue only when that countdown reaches zero,
' so bursts of edits go out once. populate must run first: it stops the timer while filling
' fields, then clears the entries those fills queued before restarting it.
Imports ds30loader
Imports utility_functions

Public Class Door2
    Private updateTO As Integer
    Private updateTimerEnabled As Boolean
    Private updatelist As New Specialized.NameValueCollection

    Private Sub add2ul(ByVal cmd As String, ByVal valu As String)
        updateTO = 4
        ' Removing first keeps one latest value per code; a plain Add on an existing key would
        ' append a second value to it.
        If (updatelist.Get(cmd) IsNot Nothing) Then updatelist.Remove(cmd)
        updatelist.Add(cmd, valu)

    End Sub

    Public Sub populate()
        globals.AppActiveForm = "Door2"
        Me.UpdateTimer.Enabled = False
        tb_Equipment_ID.Text = bt.doGet(1, 1500)

        'Set the values for the time fields:
        Dim sch_from As Integer = CInt(bt.doGetNum(51))
        ' Out-of-range values fall back to midnight; e.g. 570 gives hours 9 and minutes
        ' 570-540=30, shown as 09:30.
        If sch_from >= 24 * 60 Or sch_from < 0 Then sch_from = 0
        tbFrom.Text = dt2text(New Date(2016, 1, 1, Math.Floor(sch_from / 60), CInt(sch_from - (Math.Floor(sch_from / 60) * 60)), 0))
        Dim sch_to As Integer = CInt(bt.doGetNum(52))
        ' An invalid end falls back to 1439, shown as 23:59.
        If sch_to >= 24 * 60 Or sch_to < 0 Then sch_to = 24 * 60 - 1
        tbTo.Text = dt2text(New Date(2016, 1, 1, Math.Floor(sch_to / 60), CInt(sch_to - (Math.Floor(sch_to / 60) * 60)), 0))

        tb_FW.Text = bt.doGet(2, 1500)

        'read info
        bt.doSet(50, myGetDate())


        ' Setting the fields above fired TextChanged and queued their own values; clearing drops
        ' them so unedited values are not written back.
        updatelist.Clear()

        Me.UpdateTimer.Enabled = True
    End Sub

    Private Sub tb_Equipment_ID_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tb_Equipment_ID.TextChanged
        ' The Integer code 1 is implicitly converted to the String key "1".
        add2ul(1, tb_Equipment_ID.Text)
    End Sub

    Private Sub UpdateTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UpdateTimer.Tick
        If updateTO > 0 Then
            updateTO = updateTO - 1
            If updateTO = 0 And updatelist.Count > 0 Then
                Do While updatelist.Count > 0
                    ' DoEvents lets other handlers change the queue mid-loop, hence the recheck
                    ' below.
                    Application.DoEvents()
                    If updatelist.Count = 0 Then Exit Do
                    Dim cmd As String = updatelist.Keys(0).ToString
                    Dim valu As String = updatelist(0).ToString
                    ' The entry is removed before sending, so a value re-queued during the send is
                    ' kept.
                    updatelist.Remove(cmd)
                    bt.doSet(CInt(cmd), valu)
                Loop
                updatelist.Clear()
            End If
        End If
    End Sub

    Private Sub Door2_Disposed(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Disposed
        Me.TopLevelControl.Cursor = Cursors.WaitCursor
        UpdateTimer.Enabled = False
        If updateTO > 0 Then
            ' Forcing the countdown to 1 makes the direct tick call reach zero and send pending
            ' edits at once.
            updateTO = 1
            UpdateTimer_Tick(Me, Nothing)
        End If
        UpdateTimer.Enabled = False
        KillTheApp()
        Me.TopLevelControl.Cursor = Cursors.Default
    End Sub

    Private Sub Door2_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Chr(4) is the character Ctrl+D produces.
        If e.KeyChar = CStr(Chr(4)) Then
            Me.UpdateTimer.Enabled = False
            term.Show()
        End If
    End Sub

    ''' <summary>
    ''' Accepts only "H:M"; other shapes give midnight, and if the minutes fail to parse the hours
    ''' already added remain.
    ''' </summary>
    Private Function parseTime(ByVal s As String) As Date
        Dim x As String() = s.Split(":")
        Dim result As Date = New Date(2016, 1, 1, 0, 0, 0)
        If x.Count = 2 Then
            Try
                result = result.AddHours(CInt(x(0)))
                result = result.AddMinutes(CInt(x(1)))
            Catch ex As Exception
                'do nothing->zero
            End Try
        End If
        Return result
    End Function

    Private Function dt2text(ByVal d As DateTime) As String
        Return d.Hour.ToString("00") & ":" & d.Minute.ToString("00")
    End Function

    Private Sub bFromMinus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bFromMinus.Click
        Dim d As Date = parseTime(tbFrom.Text)
        ' Steps back 15 minutes, borrowing an hour: 09:10 becomes 08:55, while 00:10 stays
        ' unchanged.
        If d.Minute >= 15 Then
            d = d.AddMinutes(-15)
        ElseIf d.Hour > 0 Then
            d = d.AddHours(-1)
            d = d.AddMinutes(45)
        End If
        tbFrom.Text = dt2text(d)
    End Sub

    Private Sub bFromPlus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bFromPlus.Click
        Dim d As Date = parseTime(tbFrom.Text)
        ' Steps forward 15 minutes: 09:50 becomes 10:05, while 23:50 stays so the time never
        ' passes midnight.
        If d.Minute < 45 Then
            d = d.AddMinutes(15)
        ElseIf d.Hour < 23 Then
            d = d.AddHours(1)
            d = d.AddMinutes(-45)
        End If
        tbFrom.Text = dt2text(d)
    End Sub

    Private Sub tbFrom_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbFrom.TextChanged
        ' 09:30 queues 9*60+30=570 under code 51.
        add2ul(51, (parseTime(tbFrom.Text).Hour * 60) + parseTime(tbFrom.Text).Minute)
    End Sub

    Private Sub tbTo_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbTo.TextChanged
        add2ul(52, (parseTime(tbTo.Text).Hour * 60) + parseTime(tbTo.Text).Minute)
    End Sub

    Private Sub bToPlus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bToPlus.Click
        ' Same 15-minute stepping as bFromPlus, applied to the end time.
        Dim d As Date = parseTime(tbTo.Text)
        If d.Minute < 45 Then
            d = d.AddMinutes(15)
        ElseIf d.Hour < 23 Then
            d = d.AddHours(1)
            d = d.AddMinutes(-45)
        End If
        tbTo.Text = dt2text(d)
    End Sub

    Private Sub bToMinus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bToMinus.Click
        Dim d As Date = parseTime(tbTo.Text)
        ' Same stepping as bFromMinus, applied to the end time.
        If d.Minute >= 15 Then
            d = d.AddMinutes(-15)
        ElseIf d.Hour > 0 Then
            d = d.AddHours(-1)
            d = d.AddMinutes(45)
        End If
        tbTo.Text = dt2text(d)
    End Sub

End Class
