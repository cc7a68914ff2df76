' A form that edits a load cell's settings and calibration table through bt, reading values by
' numeric code and writing them back. Populate fills the fields and the ten-entry calibration
' list, then starts updateTimer. Each tick shows the load and, every tenth tick, the battery
' level, and it sends queued field edits once updateTO counts down. Zeroing and calibration pause
' the timer while they take readings, write results with bt.doSet, finish with code 102 and
' restart the timer. On dispose, any pending edits are sent before KillTheApp.
Imports System.Collections.Specialized

Public Class WiCell
    ''' <summary>
    ''' Ticks left before the queued edits in updatelist are sent; add2ul resets it to 3, and 0
    ''' means nothing is pending.
    ''' </summary>
    Private updateTO As Integer
    Private updateTimerEnabled As Boolean
    ''' <summary>
    ''' Pending writes keyed by code; add2ul keeps at most one value per key.
    ''' </summary>
    Private updatelist As NameValueCollection = New NameValueCollection
    Private fwVersion As Double
    ''' <summary>
    ''' Zero reading from code 15, used as the offset when a calibration slope is worked out.
    ''' </summary>
    Private zero As Long
    Private cal As Double
    ''' <summary>
    ''' Ten calibration entries, each with a raw point and a cal slope; a point of 0 marks an unused
    ''' slot.
    ''' </summary>
    Private mptcal As ArrayList = New ArrayList(11)

    ''' <summary>
    ''' Creates the ten empty slots that Populate, b_Cal_Click and Button1_Click index from 0 to 9.
    ''' </summary>
    Private Sub WiCell_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim i As Integer
        For i = 0 To 9
            mptcal.Add(New calpt(0, 0.0))
        Next i
    End Sub

    ''' <summary>
    ''' The timer is off during the reads so a tick cannot use bt at the same time.
    ''' </summary>
    Public Sub Populate()
        AppActiveForm = "WiCell"
        Wait(100)
        updateTimer.Enabled = False
        tb_Equipment_ID.Text = bt.doGet(1, 1500)
        tb_FW.Text = bt.doGet(2, 1500)
        Try
            ' Falls back to 0.0 when the firmware text does not convert to a number.
            fwVersion = tb_FW.Text
        Catch ex As Exception
            fwVersion = 0.0
        End Try

        Dim t As String = bt.doGet(15, 1500)

        ' zero keeps its previous value when the reply is not numeric.
        If myIsNumeric(t) Then zero = CInt(t)

        tbLink2.Text = bt.doGet(70, 1500)

        Dim i As Integer

        ' Points come from codes 210 to 219 and slopes from 200 to 209, the same codes b_Cal_Click
        ' writes.
        For i = 0 To 9
            mptcal(i).point = bt.doGetNum(210 + i)
            Wait(100)
            mptcal(i).cal = bt.doGetNum(200 + i)
            Wait(100)
        Next i

        update_cal_table()
        filterLoad(bt.doGetNum(11), True)

        ' Setting the text boxes above fires their TextChanged handlers, which queue the same
        ' values; clearing the list keeps them from being written back.
        updatelist.Clear()
        updateTimer.Enabled = True
    End Sub

    ''' <summary>
    ''' Collects 20 readings of code 13 whose magnitude is over 10, and throws once more than five
    ''' smaller readings have come in.
    ''' </summary>
    Private Function average20() As Long

        Dim i As Integer
        Dim t As Integer
        Dim sum As Long = 0
        i = 0

        Dim errcnt As Integer = 0
        While (i < 20)
            Wait(100)
            t = bt.doGetNum(13)
            If Math.Abs(t) > 10 Then
                i = i + 1
                sum = sum + t
            Else
                errcnt = errcnt + 1
                If errcnt > 5 Then
                    Throw New Exception("Error reading load")
                End If
            End If
        End While
        ' Long division result is rounded to a whole number, for example a sum of 240010 gives
        ' 12001 (12000.5 rounds to the even value).
        Return sum / 20

    End Function

    Private Sub updateTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles updateTimer.Tick
        Dim t As Integer
        Dim filteredLoad As Integer

        ' Starts at 10 so the first tick already reads the battery.
        Static cmt As Integer = 10
        t = 0
        filteredLoad = 0

        Try
            t = bt.doGet(11, 1500)
        Catch ex As Exception
        Finally
            ' A failed read leaves t at 0, and filterLoad still runs with it.
            filteredLoad = filterLoad(t, False)
        End Try
        tlload.Text = filteredLoad.ToString & "lb"
        tlload.ForeColor = Color.DarkGray

        cmt += 1
        If cmt > 9 Then
            cmt = 0
            ' Battery value is clamped to 0 to 100 to fit the progress bar range.
            t = bt.doGetNum(61)
            If t < 0 Then t = 0
            If t > 100 Then t = 100
            Me.tbBattery.Value = t

        End If

        Dim s1, s2 As String
        If updateTO > 0 Then
            updateTO -= 1
            ' Sends edits only after three ticks with no new add2ul call, so a run of keystrokes
            ' goes out as one write per key.
            If updateTO = 0 And updatelist.Count > 0 Then
                Do While updatelist.Count > 0
                    Application.DoEvents()
                    If updatelist.Count = 0 Then Exit Do
                    ' Removes each entry before sending it; DoEvents can let new edits be queued
                    ' during the loop.
                    s1 = updatelist.Keys(0).ToString
                    s2 = updatelist(0).ToString
                    updatelist.Remove(s1)
                    bt.doSet(s1, s2)
                    Wait(100)
                Loop
                Wait(1000)
            End If
        End If
        ' Turning the timer off and on restarts its interval, so the next tick is counted from the
        ' end of this handler.
        If updateTimer.Enabled Then
            updateTimer.Enabled = False
            updateTimer.Enabled = True
        End If


    End Sub

    Private Sub add2ul(ByVal cmd As String, ByVal valu As String)
        updateTO = 3
        ' Removing first and then adding moves a re-edited key to the end of the queue with only
        ' its newest value.
        If updatelist.Get(cmd) IsNot Nothing Then updatelist.Remove(cmd)
        updatelist.Add(cmd, valu)

    End Sub

    Private Sub b_zero_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles b_zero.Click
        Dim z As Long

        updateTimer.Enabled = False
        ' With Shift held, the zero is typed in by hand and queued as code 15; updateTO = 1 sends
        ' it on the next tick.
        If My.Computer.Keyboard.ShiftKeyDown = True Then
            ManualZero.tbMan_Zero.Text = bt.doGet(CInt("15"), 1500)
            If ManualZero.ShowDialog = Windows.Forms.DialogResult.OK Then
                If myIsNumeric(ManualZero.tbMan_Zero.Text) = True Then
                    add2ul("15", ManualZero.tbMan_Zero.Text)
                    updateTO = 1
                    updateTimer.Enabled = True
                    Try
                        zero = CInt(ManualZero.tbMan_Zero.Text)
                    Catch ex As Exception
                    End Try
                End If
            End If
            filterLoad(bt.doGetNum(11), True)
            updateTimer.Enabled = True
            Exit Sub
        End If

        Cursor = Cursors.WaitCursor
        Try
            z = average20()
            ' An average below -100000 is refused and the stored zero is left unchanged.
            If z < -100000 Then
                MsgBox("The Melratec is indicating a large negative load. Please check the load sensor connection and re zero.", MsgBoxStyle.Exclamation, "There was a problem")
                Cursor = Cursors.Default
                updateTimer.Enabled = True
                Exit Sub
            End If
            Wait(100)
            ' Writes the averaged zero to code 15, then code 102 follows, as after every
            ' calibration write.
            bt.doSet(15, z)
            Wait(300)
            zero = z
            bt.doSet(102, 1)
            Wait(1000)
        Catch ex As Exception
            Cursor = Cursors.Default
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Zeroing error")
            updateTimer.Enabled = True
            Exit Sub
        End Try

        filterLoad(bt.doGetNum(11), True)
        Cursor = Cursors.Default
        updateTimer.Enabled = True
    End Sub

    ''' <summary>
    ''' Example output: "Zero=2000" followed by lines such as "0-12000,200.000".
    ''' </summary>
    Private Sub update_cal_table()
        Dim t As Double

        tbCals.Text = "Zero=" & zero & vbCrLf

        Dim i As Integer
        For i = 0 To 9
            t = mptcal(i).cal
            tbCals.Text += (i.ToString & "-" & mptcal(i).point & "," & t.ToString("0.000") & vbCrLf)


        Next i

    End Sub

    Private Sub b_Cal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles b_Cal.Click
        Dim i As Integer
        Dim s As Double
        Dim t As Long
        Dim z As Integer
        Dim lbs As Integer

        Dim found As Boolean

        Dim ch As Integer = 13

        updateTimer.Enabled = False
        Cursor = Cursors.WaitCursor

        pbar1.Value = 0
        pbar1.Visible = True
        Try
            ' A failed reading comes back as 0 and ends the calibration.
            For i = 0 To 19
                z = CInt(bt.doGetNum(ch))
                If z = 0 Then Throw New Exception("Error reading load")
                t = t + z
                ' The bar goes from 0 to 95 over the 20 readings.
                pbar1.Value = i * 5
                Wait(500)

            Next i

        Catch ex As Exception
            MsgBox("error:" & ex.Message)
            pbar1.Visible = False
            Cursor = Cursors.Default
            updateTimer.Enabled = True
            Exit Sub
        End Try

        pbar1.Visible = False

        Try
            ' A non-numeric reply fails the conversion and leaves without calibrating.
            lbs = InputBox("How many lb on the hook?")

        Catch ex As Exception
            updateTimer.Enabled = True
            Exit Sub
        End Try
        If lbs = 0 Then Cursor = Cursors.Default : updateTimer.Enabled = True : Exit Sub

        ' Example: readings averaging 12000 with zero 2000 and 50 lb give s = (12000 - 2000) / 50
        ' = 200.
        z = t / 20
        s = (z - zero) / lbs
        found = False
        i = 0
        ' Fills the first unused slot and re-sorts the list with CalPtComparer.
        Do While i < 10 And Not found
            If mptcal(i).point = 0 Then
                found = True
                mptcal(i).point = z
                mptcal(i).cal = s
                mptcal.Sort(New CalPtComparer)
            End If
            i += 1
        Loop

        If Not found Then
            i = 0
            ' When all ten slots are used, the new point overwrites the first entry whose point is
            ' not below z, or the last entry.
            Do While i < 9 AndAlso z > mptcal(i).point AndAlso mptcal(i).point > 0
                i += 1
            Loop

            mptcal(i).point = z
            mptcal(i).cal = s

        End If

        Wait(1000)
        pbar1.Visible = True
        ' Writes all ten slopes with three decimals and all ten points, even the slots that did
        ' not change.
        For i = 0 To 9
            s = mptcal(i).cal
            pbar1.Value = i * 10
            Application.DoEvents()

            bt.doSet(200 + i, s.ToString("0.000"))

            Wait(200)
            bt.doSet(210 + i, mptcal(i).point)

            Wait(200)
        Next i

        Wait(500)
        bt.doSet(102, "1")

        update_cal_table()
        Wait(1000)
        pbar1.Visible = False

        updateTimer.Enabled = True
        Cursor = Cursors.Default
    End Sub


    ''' <summary>
    ''' Gives a ticked-down updateTO of 1 and calls the tick handler directly, so queued edits are
    ''' sent before KillTheApp.
    ''' </summary>
    Private Sub WiCell_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Disposed
        TopLevelControl.Cursor = Cursors.WaitCursor
        updateTimer.Enabled = False
        If updateTO > 0 Then

            updateTO = 1
            updateTimer_Tick(Me, Nothing)

        End If

        updateTimer.Enabled = False
        KillTheApp()
        TopLevelControl.Cursor = Cursors.Default
    End Sub

    Private Sub WiCell_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        ' Chr(4) is the character that Ctrl+D produces; it stops the timer and opens term.
        If CStr(e.KeyChar) = Chr(4) Then
            updateTimer.Enabled = False
            term.Show()
            Exit Sub

        End If
    End Sub

    ''' <summary>
    ''' Resets every slot to slope 1.0 and point 0, both in memory and at codes 200 to 219.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Cursor = Cursors.WaitCursor
        updateTimer.Enabled = False
        For i = 0 To 9
            mptcal(i).cal = 1.0
            mptcal(i).point = 0
            bt.doSet(200 + i, "1.0")
            Wait(200)
            bt.doSet(210 + i, "0")
            Wait(200)
        Next i
        bt.doSet(102, "1")
        Wait(1000)
        update_cal_table()
        updateTimer.Enabled = True
        Cursor = Cursors.Default
    End Sub

    Private Sub tb_Equipment_ID_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tb_Equipment_ID.TextChanged
        ' Field edits are only queued here; updateTimer_Tick sends them later as code 1 or code
        ' 70.
        add2ul(1, tb_Equipment_ID.Text)
    End Sub

    Private Sub tbLink2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbLink2.TextChanged
        add2ul(70, tbLink2.Text)
    End Sub

End Class
