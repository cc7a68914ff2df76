''' <summary>
''' Shows and edits the side-tilt settings of a connected device through `globals.bt`, and polls its
''' live tilt on `updateTimer`. `populate` loads every control from the device and then starts the
''' timer. Each tick reads the north-south and east-west tilt and subtracts the stored zero offsets.
''' It then moves `pbBubble` over `pbCompass` and calls `drawLimits` to shade the allowed and
''' blocked bands. Control handlers never write to the device directly. They queue command/value
''' pairs with `add2ul`, and the tick sends them once `updateTO` counts down to zero, after saving a
''' text snapshot with `config2File`. Disposal flushes any pending queue before the app is closed.
''' </summary>
Public Class SideWise
    Private updateTO As Integer             ' When an edit is made to a value, the timeout starts.
    ''' <summary>
    ''' Keyed by command number as a string. `add2ul` removes an existing key before adding, so each
    ''' command holds only its latest value.
    ''' </summary>
    Private updatelist As New Collections.Specialized.NameValueCollection()
    Dim tt2 As New ToolTip                  ' Like a pop-up tag, but when you hover over something in the app.
    Dim tt3 As New ToolTip
    Dim fwVer As Single
    ''' <summary>
    ''' Raw readings of commands 20 and 21 have these offsets subtracted on every tick. The vertical
    ''' button recalculates them.
    ''' </summary>
    Dim nsZero, ewZero As Integer
    ''' <summary>
    ''' Limits are stored in tenths. The up-down controls show them divided by 10, so 125 shows as
    ''' 12.5.
    ''' </summary>
    Dim nsLimit, ewLimit As Integer
    Dim nsTilt, ewTilt As Integer
    Dim limiting As Boolean
    Dim slowUpdate As Integer
    ''' <summary>
    ''' Only the fail-safe handler checks this flag, so it can skip its confirmation prompt while
    ''' `populate` sets the radio buttons.
    ''' </summary>
    Dim populating As Object = True
    ''' <summary>
    ''' One bitmap is reused by every `drawLimits` call and handed to `pbCompass.Image`.
    ''' </summary>
    Dim output As New Bitmap(429, 419)

    Public Sub New()
        InitializeComponent()
    End Sub

    'By adding items to the update list (ul), we can easily tell if the edit box has the same
    '    thing as the item in the update list, and delete it from the ul if it does, thus
    '    keeping duplication down. Also, by resetting the updateTimeout to 2, this avoids
    '    the situation of the app missing a block change when the timer is active.

    Private Sub add2ul(ByVal cmd As String, ByVal valu As String)
        ' Each tick lowers this count, and the queue is sent on the tick where it reaches 0. Any
        ' new edit restarts the count, so sending waits for three ticks without edits.
        updateTO = 3                                        ' Will count in 250 ms intervals
        If updatelist.Get(cmd) IsNot Nothing Then
            updatelist.Remove(cmd)
        End If
        updatelist.Add(cmd, valu)                               'Stores pending updates.
    End Sub

    ''' <summary>
    ''' Settings are read one at a time with 100 ms pauses between reads. Setting the controls here
    ''' fires their change handlers, which queue echoes of the loaded values.
    ''' </summary>
    Public Sub populate()
        populating = True
        Me.Text = "SideWise"                        ' Window title text, app name.
        globals.AppActiveForm = "SideWise"
        tb_Equipment_ID.Text = globals.bt.doGet(1, 1500)
        utility_functions.Wait(100)
        cb_NS_Enable.Checked = globals.bt.doGet(14, 1500) = "1"
        utility_functions.Wait(100)
        cb_EW_ENABLE.Checked = globals.bt.doGet(15, 1500) = "1"
        utility_functions.Wait(100)
        nsZero = globals.bt.doGetNum(10)
        utility_functions.Wait(100)
        ewZero = globals.bt.doGetNum(11)
        utility_functions.Wait(100)
        nsLimit = globals.bt.doGetNum(12)
        ' If the stored limit divided by 10 is outside `udNS`'s Minimum and Maximum, setting Value
        ' throws. The limit then falls back to 100 (10.0), and that value is written back to the
        ' device.
        Try
            udNS.Value = nsLimit / 10
        Catch
            nsLimit = 100
            udNS.Value = nsLimit / 10
            globals.bt.doSet(12, "100")
        End Try
        utility_functions.Wait(100)
        ewLimit = globals.bt.doGetNum(13)
        Try
            udEW.Value = ewLimit / 10
        Catch
            ewLimit = 100
            udEW.Value = ewLimit / 10
            globals.bt.doSet(13, "100")
        End Try
        utility_functions.Wait(100)
        Try
            ' The slider runs opposite to the device value. With a Maximum of 10, a stored 3 puts
            ' the slider at 7.
            tbSensitivity.Value = tbSensitivity.Maximum - globals.bt.doGetNum(16)
        Catch
            tbSensitivity.Value = 10
            utility_functions.Wait(100)
            globals.bt.doSet(16, 5)
            utility_functions.Wait(100)
        End Try
        utility_functions.Wait(100)

        event_count.Text = "There have been " + globals.bt.doGet(30, 1500) + " side pull events."
        utility_functions.Wait(100)
        ' The notify text box and its label appear only when `Connect2.foundSentinel` is set.
        If Connect2.foundSentinel Then
            tbNotify.Visible = True
            lNotify.Visible = True
            tbNotify.Text = globals.bt.doGet(31, 1500)              ' Sent to string. 
        Else
            tbNotify.Visible = False
            lNotify.Visible = False
        End If
        utility_functions.Wait(100)

        tb_FW.Text = globals.bt.doGet(2, 1500)
        Try
            ' Implicit conversion from text. Non-numeric firmware text throws, and the fallback
            ' 999.9 counts as new enough to show the fail-mode group.
            fwVer = tb_FW.Text
        Catch ex As Exception
            fwVer = 999.9
        End Try
        ' Firmware below 2.05 hides the fail-mode choice and skips reading setting 17.
        If fwVer < 2.05! Then
            gbFailMode.Visible = False
        Else
            gbFailMode.Visible = True
            If globals.bt.doGet(17, 1500) = "1" Then
                rbFailSafe.Checked = True
            Else
                rbFailFunctional.Checked = True
            End If
        End If
        ' This order matters. Clearing the queue after loading discards the echoes the handlers
        ' queued, and the timer starts only after that. If the timer started first, the loaded
        ' values would be sent back to the device.
        populating = False
        updatelist.Clear()
        config2File()
        updateTimer.Enabled = True
    End Sub

    Private Sub SideWise_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        Me.TopLevelControl.Cursor = Cursors.WaitCursor

        tt2.SetToolTip(Me.pbBubble, "")
        ' Setting 1 and running the tick at once sends the pending list before the timer stops.
        If updateTO > 0 Then                               ' Update the block with any pending changes 
            ' With the count at 1, the tick's decrement reaches 0 and sends the queue at once.
            updateTO = 1
            updateTimer_Tick(Me, Nothing)
        End If

        updateTimer.Enabled = False
        utility_functions.Wait(500)
        utility_functions.KillTheApp()
        Me.TopLevelControl.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Overwrites Documents\FSU_Configs\SideWise-&lt;ID&gt;.txt. If the file cannot be opened, for
    ''' example because the ID contains characters not allowed in a path, nothing is written and no
    ''' error is shown.
    ''' </summary>
    Private Sub config2File()
        Dim srcPath As String = System.Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)
        If Not IO.Directory.Exists(srcPath & "\FSU_Configs") Then
            IO.Directory.CreateDirectory(srcPath & "\FSU_Configs")
        End If
        Dim configFile As IO.StreamWriter
        Try
            configFile = New IO.StreamWriter(srcPath & "\FSU_Configs\" & "SideWise-" & tb_Equipment_ID.Text & ".txt")
        Catch
            Exit Sub
        End Try
        configFile.WriteLine("ID:" & tb_Equipment_ID.Text)
        configFile.WriteLine("FW:" & tb_FW.Text)
        configFile.WriteLine("nsZero:" & nsZero)
        configFile.WriteLine("ewZero:" & ewZero)
        ' Written in units rather than tenths, so 125 becomes 12.5.
        configFile.WriteLine("nsLimit:" & nsLimit / 10.0F)
        configFile.WriteLine("ewLimit:" & ewLimit / 10.0F)
        configFile.WriteLine("Filter:" & tbSensitivity.Value)
        configFile.WriteLine("event count:" & event_count.Text)
        configFile.WriteLine("notify:" & tbNotify.Text)

        configFile.Close()
    End Sub

    Private Sub drawLimits()
        Dim image2bDrawnOn As Graphics = Graphics.FromImage(Me.output)

        image2bDrawnOn.Clear(Color.White)

        Try
            ' Without a background image the constructor throws, and the method returns without
            ' changing `pbCompass.Image`.
            Using background As New Bitmap(pbCompass.BackgroundImage)
                image2bDrawnOn.DrawImage(background, 0, 0)
            End Using
        Catch
            Exit Sub
        End Try

        Dim allow As New SolidBrush(Color.FromArgb(40, 0, 250, 0))
        Dim nallow As New SolidBrush(Color.FromArgb(40, 250, 0, 0))
        ' Band width on each side shrinks as the limit grows. With `ewLimit` 100 and a 420-pixel
        ' box: (50/150)*400/2 ≈ 66.7 px. A limit of 150 gives 0, and a limit of 0 gives 200.
        Dim limitx As Single = (((150 - ewLimit) / 150) * (pbCompass.Width - 20)) / 2
        Dim limity As Single = (((150 - nsLimit) / 150) * (pbCompass.Height - 20)) / 2

        ' Cleared on every redraw, so the tick sets it again after calling this.
        limiting = False

        '    Shade allowed and not allowed bars in each direction. Set inacitve directions to invisible.

        If cb_EW_ENABLE.Checked = True Then

            ' The bubble's x position is mirrored, so positive tilt moves it left. A tilt at or
            ' past +limit therefore turns the left band red, and a tilt at or past -limit turns
            ' the right band red.
            If ewTilt < ewLimit Then
                image2bDrawnOn.FillRectangle(allow, 0, 0, limitx, pbCompass.Height)

            Else
                image2bDrawnOn.FillRectangle(nallow, 0, 0, limitx, pbCompass.Height)
            End If
            If ewTilt > 0 - ewLimit Then
                image2bDrawnOn.FillRectangle(allow, (pbCompass.Width - limitx), 0, limitx, pbCompass.Height)

            Else
                image2bDrawnOn.FillRectangle(nallow, (pbCompass.Width - limitx), 0, limitx, pbCompass.Height)
            End If
            udEW.Visible = True
            ewlabel.Visible = True
        Else
            udEW.Visible = False
            ewlabel.Visible = False
        End If

        If cb_NS_Enable.Checked = True Then
            ' Negative north-south tilt moves the bubble up, so a tilt at or past -limit turns the
            ' top band red.
            If nsTilt > 0 - nsLimit Then
                image2bDrawnOn.FillRectangle(allow, 0, 0, pbCompass.Width, limity)
            Else
                image2bDrawnOn.FillRectangle(nallow, 0, 0, pbCompass.Width, limity)
            End If
            If nsTilt < nsLimit Then
                image2bDrawnOn.FillRectangle(allow, 0, (pbCompass.Height - limity), pbCompass.Width, limity)
            Else
                image2bDrawnOn.FillRectangle(nallow, 0, (pbCompass.Height - limity), pbCompass.Width, limity)
            End If
            udNS.Visible = True
            nsLable.Visible = True
        Else
            udNS.Visible = False
            nsLable.Visible = False
        End If

        pbCompass.Image = Me.output
        allow.Dispose()
        nallow.Dispose()
        image2bDrawnOn.Dispose()
    End Sub

    Private Sub updateTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles updateTimer.Tick
        pbBubble.Parent = pbCompass
        pbBubble.BackColor = Color.Transparent
        updateTimer.Enabled = False                     ' Turn off the timer while we fetch.
        globals.bt.Flush()           ' Get any status messages out of the way.
        nsTilt = globals.bt.doGetNum(20)
        utility_functions.Wait(100)
        ewTilt = globals.bt.doGetNum(21)
        nsTilt -= nsZero
        ewTilt -= ewZero
        Dim i As Integer

        ' The bubble moves only while both axes are within ±150. Beyond that it keeps its last
        ' position. With `nsTilt` 75, a height of 400 and a 20-pixel bubble, Top = 200 + 100 − 10
        ' = 290.
        If Math.Abs(nsTilt) < 150 And Math.Abs(ewTilt) < 150 Then
            Dim yper As Single = nsTilt / 150
            Dim xper As Single = ewTilt / 150

            pbBubble.Left = Me.pbCompass.Width - ((Me.pbCompass.Width / 2) + ((Me.pbCompass.Width / 2) * xper) - (Me.pbBubble.Width / 2))
            pbBubble.Top = (Me.pbCompass.Height / 2) + ((Me.pbCompass.Height / 2) * yper) - (Me.pbBubble.Height / 2)

            ' The tooltip shows both tilts in units, north-south first, for example "7.5,-2".
            tt2.Show(nsTilt / 10 & "," & ewTilt / 10, pbBubble, pbBubble.Width, 0)
        End If

        ' The `limiting` flag tracks whether either axis was past its limit at the last check.
        ' Redrawing on a change makes the bands turn red or green on the crossing.
        If Math.Abs(nsTilt) > nsLimit Or Math.Abs(ewTilt) > ewLimit Then
            If limiting = False Then
                drawLimits()
                limiting = True
            End If
        ElseIf limiting = True Then
            drawLimits()
            limiting = False
        End If

        slowUpdate += 1
        ' The count reaches 11 before resetting, so the event count is refreshed every 11th tick.
        If slowUpdate > 10 Then
            slowUpdate = 0
            utility_functions.Wait(100)
            event_count.Text = "There have been " + globals.bt.doGet(30, 1500) + " side pull events."
        End If

        drawLimits()
        If updateTO > 0 Then
            updateTO -= 1                           ' Time expired, do the updates.
            If updateTO = 0 Then
                ' The snapshot uses the current control values, before the queued edits are sent.
                config2File()
                utility_functions.Wait(100)
                Do While updatelist.Count > 0
                    Me.Text = "SideWise..."
                    ' `DoEvents` lets handlers queue more edits during the loop. A new value for a
                    ' key that is still pending replaces it before it is read, and new keys are
                    ' sent in the same loop.
                    Application.DoEvents()
                    If updatelist.Count = 0 Then Exit Do

                    Dim cmd As String = updatelist.Keys(0).ToString
                    Dim valu As String = updatelist.Item(0).ToString
                    updatelist.Remove(cmd)

                    globals.bt.doSet(cmd, valu)
                    utility_functions.Wait(100)
                Loop
                updatelist.Clear()
            End If
        End If
        Me.Text = "SideWise"
        ' Polling resumes only while `ConnectedDevice` is non-empty.
        If globals.bt.ConnectedDevice <> "" Then updateTimer.Enabled = True
    End Sub

    Private Sub cb_NS_Enable_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_NS_Enable.CheckedChanged
        If cb_NS_Enable.Checked = True Then
            add2ul(14, "1")
        Else
            add2ul(14, "0")
        End If
        drawLimits()
    End Sub

    Private Sub cb_EW_ENABLE_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_EW_ENABLE.CheckedChanged
        If cb_EW_ENABLE.Checked = True Then
            add2ul(15, "1")
        Else
            add2ul(15, "0")
        End If
        drawLimits()
    End Sub

    Private Sub udNS_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles udNS.ValueChanged
        ' `Convert.ToInt32` on a Decimal rounds to the nearest value, with ties going to the even
        ' number, so 12.5 becomes 125.
        nsLimit = Convert.ToInt32(udNS.Value * 10)              ' Convert the fractional value to integer.
        add2ul("12", nsLimit.ToString)
        drawLimits()
    End Sub

    Private Sub udEW_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles udEW.ValueChanged
        ewLimit = Convert.ToInt32(udEW.Value * 10)              ' Convert the fractional value to integer.
        add2ul("13", ewLimit.ToString)
        drawLimits()
    End Sub

    Private Sub SideWise_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress       ' For exposure of secret terminal
        ' Character code 4 opens the `term` form.
        If e.KeyChar = Microsoft.VisualBasic.ChrW(4) Then            'Bring up the terminal window to access secrets.
            term.Show()
        End If
    End Sub

    Private Sub pbManual_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbManual.Click
        Try
            ' Opens doc\SideWise.pdf under the startup folder with the system's default program
            ' for that file type.
            System.Diagnostics.Process.Start(Application.StartupPath & "\doc\SideWise.pdf")
        Catch
            MsgBox("There was a problem opening the document. Try downloading it from the website.", MsgBoxStyle.OkOnly + MsgBoxStyle.Information, "Ooops!")
        End Try
    End Sub

    Private Sub pbCheckit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' The 250 ms wait gives the wizard time to show before its checks for "SideWise" run.
        ConfigWizard.Show()
        utility_functions.Wait(250)
        ConfigWizard.doChecks("SideWise")
    End Sub

    Private Sub reset_count_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles reset_count.MouseEnter
        ' Two overlapping controls swap visibility to give a hover image. Clicks are handled on
        ' the `_over` control.
        reset_count_over.Visible = True
        reset_count.Visible = False
        reset_count_over.BringToFront()
    End Sub

    Private Sub reset_count_over_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles reset_count_over.Click
        ' The label changes at once, while the zero for command 30 waits in the queue like any
        ' other edit.
        event_count.Text = "There have been 0 side pull events."
        add2ul(30, "0")
    End Sub

    Private Sub reset_count_over_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles reset_count_over.MouseLeave
        reset_count.BringToFront()
        reset_count.Visible = True
        reset_count_over.Visible = False
    End Sub

    Private Sub bVert_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bVert.MouseEnter
        bVert_Over.BringToFront()
        bVert_Over.Visible = True
        bVert.Visible = False
    End Sub

    ''' <summary>
    ''' Averages ten readings of each raw tilt, taken 200 ms apart, and stores them as the new zero
    ''' offsets. The timer is paused so polling does not interleave with the reads.
    ''' </summary>
    Private Sub bVert_Over_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bVert_Over.Click
        Me.Cursor = Cursors.WaitCursor
        updateTimer.Enabled = False
        utility_functions.Wait(500)
        Dim xTotal As Integer = 0
        Dim yTotal As Integer = 0
        Dim j As Integer = 1
        While j <= 10
            xTotal += globals.bt.doGet(20, 1500)                  ' nsZero
            utility_functions.Wait(200)
            yTotal += globals.bt.doGet(21, 1500)                  ' ewZero
            utility_functions.Wait(200)
            j += 1
        End While

        ' `CInt` rounds, so readings summing to 1234 store an offset of 123.
        globals.bt.doSet(10, CInt(xTotal / 10))
        utility_functions.Wait(200)
        globals.bt.doSet(11, CInt(yTotal / 10))
        utility_functions.Wait(200)
        ewZero = yTotal / 10
        nsZero = xTotal / 10
        updateTimer.Enabled = True
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub bVert_Over_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bVert_Over.MouseLeave
        bVert.BringToFront()
        bVert.Visible = True
        bVert_Over.Visible = False
    End Sub

    Private Sub tb_Equipment_ID_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tb_Equipment_ID.TextChanged
        ' Each keystroke replaces the queued ID and restarts the countdown, so only the text
        ' present when typing stops is sent.
        add2ul(1, tb_Equipment_ID.Text)
    End Sub

    Private Sub tbSensitivity_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbSensitivity.Scroll
        Dim temp As Integer = tbSensitivity.Maximum - tbSensitivity.Value
        ' At full slider (Maximum − Value = 0) the device is sent 1, so this handler never sends
        ' 0.
        If temp = 0 Then temp = 1       '    Force minimum FSU value
        add2ul("16", temp.ToString)
    End Sub

    Private Sub tbNotify_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbNotify.TextChanged
        add2ul("31", tbNotify.Text)
    End Sub

    Private Sub rbFailFunctional_CheckedChanged(sender As Object, e As EventArgs) Handles rbFailFunctional.CheckedChanged
        ' Each change of the pair fires both radio handlers. This one queues command 17 according
        ' to its own checked state.
        If rbFailFunctional.Checked Then
            add2ul("17", "0")
        Else
            add2ul("17", "1")
        End If
    End Sub

    Private Sub rbFailSafe_CheckedChanged(sender As Object, e As EventArgs) Handles rbFailSafe.CheckedChanged
        ' During `populate` no prompt is shown, and the queue is cleared afterwards anyway.
        If populating Then Exit Sub
        If rbFailSafe.Checked Then
            ' The timer waits while the box is open, so the "1" that rbFailFunctional just queued
            ' is not sent before the answer.
            updateTimer.Enabled = False
            Dim ret As Integer = MsgBox("You may be about to do something stupid!" & vbNewLine & vbNewLine &
                        "'Fail safe' means that a technician will need to turn this setting off before the crane can be moved should the sensor fail." & vbNewLine & vbNewLine &
                        "Are you sure you want to do this?", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.Critical, "Important!")
            updateTimer.Enabled = True
            If ret = MsgBoxResult.Yes Then
                add2ul("17", "1")
            Else
                ' Declining checks the functional button again, which fires both handlers. Each of
                ' them queues "0" for command 17.
                rbFailFunctional.Checked = True
            End If
        Else
            add2ul("17", "0")
        End If
    End Sub
End Class
