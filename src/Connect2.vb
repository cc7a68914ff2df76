''' <summary>
''' Lists nearby radios found through the bt object as icons in lvDevices and, on a double-click or
''' the right-click menu, dials the chosen one, reads its firmware version into HWVer and opens the
''' form for that device type. Discover fills the list. It takes each item's icon index from
''' getImageID and its text from getDeviceName, and keeps the radio address in Tag. Connect later
''' branches on that same icon index, so the img constants, the order in loadImageResources and
''' getImageID must stay in step. A thread started in Load runs pinger forever: it animates ping1 to
''' ping4 while pinging is True, which Discover and Connect set around their slow work; otherwise it
''' brings this hidden form back once the form named in AppActiveForm has closed, or after a few
''' idle passes. The public fields HWVer, isXL, isJ94 and foundSentinel carry what one connection or
''' scan learned.
''' </summary>
Public Class Connect2
    ''' <summary>
    ''' Created with the form but only started in Dialog3_Load. IsBackground is not set and its loop
    ''' has no exit, so the process ends through End in Connect_FormClosed.
    ''' </summary>
    Dim pingThread As New System.Threading.Thread(AddressOf pinger)
    ''' <summary>
    ''' Written on the UI thread and read by the pinger thread. True runs the four-step animation;
    ''' False lets pinger watch for closed forms.
    ''' </summary>
    Public pinging As Boolean = False
    Public HWVer As String
    ''' <summary>
    ''' Set True only by the MelratecXL branch of Connect. Branches that don't assign it keep the
    ''' value from the previous connection.
    ''' </summary>
    Public isXL As Boolean = False
    ''' <summary>
    ''' Not reset at the start of Connect. The gateway, jack and DX-type branches set it True, and
    ''' the imgPendant, imgPin and imgMelratecSL branches set it False. Other branches leave the
    ''' earlier value.
    ''' </summary>
    Public isJ94 As Boolean = False
    ''' <summary>
    ''' Declared without a type, so it is an Object. Discover resets it to False and sets it True
    ''' when any listed name maps to imgAPGW or imgWapgw. DoManageFirmware refuses other devices
    ''' while it is True.
    ''' </summary>
    Public foundSentinel = False
    ''' <summary>
    ''' 0 hides all four ping images; 1 to 4 picks which one shows.
    ''' </summary>
    Private pingstate As Integer = 0
    Private tt As New ToolTip
    Private ctx As New ContextMenu

    ''' <summary>
    ''' Endless loop on its own thread. Every pass sleeps 250 ms, so each animation step or idle
    ''' check takes at least a quarter second.
    ''' </summary>
    Private Sub pinger()
        ' Counts consecutive passes in which AppActiveForm is empty and this form is hidden.
        Static c As Integer = 0
        Do
            If pinging Then
                ' Wraps 4 back to 1 (1, 2, 3, 4, 1, ...), so exactly one of ping1 to ping4 is lit
                ' at a time.
                pingstate += 1
                If (pingstate > 4) Then
                    pingstate = 1
                End If
                ' SetPingState blocks in Invoke until the UI thread pumps messages. While Connect
                ' or Discover hold the UI thread, the animation therefore only steps at their
                ' Application.DoEvents calls.
                Threading.Thread.Sleep(250)
                SetPingState()
            Else
                Dim f As Object
                ' Idle: hide all ping images.
                pingstate = 0
                SetPingState()
                Threading.Thread.Sleep(250)
                ' AppActiveForm names a form that took over from this one, e.g. "Term", which
                ' Connect sets in debug mode. The name match below ignores case on both sides.
                If AppActiveForm <> "" Then
                    Dim v As Boolean = True
                    Try
                        ' f is an Object, so f.name is resolved late, at run time.
                        For Each f In Application.OpenForms
                            If f.name.ToString.ToUpper = AppActiveForm.ToUpper Then
                                v = False
                            End If
                        Next
                    Catch ex As InvalidOperationException
                        ' A form opened or closed on the UI thread meanwhile; the next loop looks again.
                        v = False
                    End Try
                    ' No open form carries that name any more, so the pinger forgets it and shows
                    ' this form again.
                    If v Then
                        AppActiveForm = ""
                        showMySelf()
                    End If
                End If
            End If
            ' After Connect hides this form without setting AppActiveForm, this counts idle
            ' passes. On the fifth consecutive one (c = 5, about 1.25 s or more), and on each pass
            ' after it until the form is visible, showMySelf runs. A visible form or a non-empty
            ' AppActiveForm resets the count.
            If (AppActiveForm = "" And Not Me.Visible) Then
                c += 1
                If (c > 4) Then
                    showMySelf()
                End If
            Else
                c = 0
            End If
        Loop
    End Sub

    ''' <summary>
    ''' Called from the pinger thread. It re-enters itself on the UI thread through Invoke, because
    ''' controls must be touched by the thread that owns them. Any exception from Invoke is
    ''' swallowed so the pinger loop keeps running.
    ''' </summary>
    Private Sub showMySelf()
        If Me.InvokeRequired Then
            Try
                Me.Invoke(New MethodInvoker(AddressOf showMySelf))
            Catch
            End Try
        Else
            Me.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Same marshalling as showMySelf. On the UI thread it makes only the ping image matching
    ''' pingstate visible; a value outside 0 to 4 changes nothing.
    ''' </summary>
    Private Sub SetPingState()
        If Me.InvokeRequired Then
            Try
                Me.Invoke(New MethodInvoker(AddressOf SetPingState))
            Catch
            End Try
        Else
            Select Case pingstate
                Case 0
                    ping1.Visible = False
                    ping2.Visible = False
                    ping3.Visible = False
                    ping4.Visible = False
                Case 1
                    ping1.Visible = True
                    ping2.Visible = False
                    ping3.Visible = False
                    ping4.Visible = False
                Case 2
                    ping1.Visible = False
                    ping2.Visible = True
                    ping3.Visible = False
                    ping4.Visible = False
                Case 3
                    ping1.Visible = False
                    ping2.Visible = False
                    ping3.Visible = True
                    ping4.Visible = False
                Case 4
                    ping1.Visible = False
                    ping2.Visible = False
                    ping3.Visible = False
                    ping4.Visible = True
            End Select
            ' Lets the changed visibility paint at once, even while the UI thread is inside a long
            ' Connect or Discover.
            Application.DoEvents()
        End If
    End Sub

    ''' <summary>
    ''' Asks for the firmware version up to three times. Each attempt sends "&lt;" with SetP, waits,
    ''' then reads parameter "v" with a 3000 ms timeout. A reply counts only if myIsNumeric accepts
    ''' it and it is neither "*" nor "0" after trimming; it is returned trimmed. Each request and
    ''' reply is appended to debug.TextBox1.
    ''' </summary>
    Private Function reallyGetFW() As String
        Dim s As String
        Dim retries As Integer
        Dim j As Short

        ' retries grows by 200 after each failed attempt and stretches both waits. Attempt 1 waits
        ' 300 ms before reading and 100 ms after; attempt 2 waits 500 and 300; attempt 3 waits 700
        ' and 500.
        retries = 0
        For j = 0 To 2
            debug.TextBox1.Text &= "Get Firmware->"
            bt.SetP("<", "")
            utility_functions.Wait(300 + retries)
            s = bt.GetP("v", 3000)
            debug.TextBox1.Text &= s & vbCrLf
            If utility_functions.myIsNumeric(s.Trim) And (s <> "*") And (s.Trim <> "0") Then
                reallyGetFW = s.Trim
                Exit For
            End If
            utility_functions.Wait(100 + retries)
            retries += 200
        Next
        ' j is 3 only when the For ran all three attempts without Exit For. The caller then gets
        ' "*".
        If j = 3 Then
            reallyGetFW = "*"
        End If
    End Function

    ''' <summary>
    ''' Dials the item's address from Tag, then branches on its ImageIndex to prime the link, read
    ''' firmware into HWVer and show that device's form. With asDebug it opens term right after
    ''' dialing instead. Every successful dial ends with pinging False and this form hidden. An icon
    ''' index with no branch, such as 0 or imgLink_2, is dialed and then only hides this form.
    ''' </summary>
    Private Sub Connect(ByRef JALNOLOR_Device As ListViewItem, ByVal asDebug As Boolean)
        'use HWVer to pass firmware version to called forms so they can do version-sensitive stuff.
        ' It is cleared first, so no form gets the version of the device connected before.
        HWVer = ""

        ' Turns on the ping animation for the whole attempt; each exit below sets it False again.
        pinging = True
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.TopLevelControl.Cursor = Cursors.WaitCursor
        pbRedo.Enabled = False
        ' The second argument is True only for items whose icon is imgAccessPackm or imgSaber6m.
        ' By getImageID's mapping, those are names with "AccessPack-3" or "AccessPack V".
        If Not bt.dial(JALNOLOR_Device.Tag, (JALNOLOR_Device.ImageIndex = imgAccessPackm) Or (JALNOLOR_Device.ImageIndex = imgSaber6m)) Then
            ' On a failed dial the pairing is cleared and this form stays visible with pbRedo
            ' enabled again, so the user can retry.
            bt.clearPair()
            MsgBox("There was a problem creating a secure connection to " & JALNOLOR_Device.Text & vbCrLf & " It may be because it's trying to connect to a Hoistnet device." & vbCrLf & " Wait 30 seconds, retry once, then power cycle the device", MsgBoxStyle.Critical, "Error")
            pinging = False
            Me.TopLevelControl.Cursor = Cursors.Default
            pbRedo.Enabled = True
            Exit Sub
        End If

        ' Debug mode sets AppActiveForm to "Term". pinger then shows this form again once no open
        ' form is named Term.
        If asDebug Then
            AppActiveForm = "Term"
            term.Show()
            pinging = False
            Me.TopLevelControl.Cursor = Cursors.Default
            Me.Hide()
            Exit Sub
        End If
        Application.DoEvents()
        utility_functions.Wait(200)
        ' The echo check does not end the If chain below, so tty opens in addition to any form
        ' chosen by the icon.
        If InStr(JALNOLOR_Device.Text, "echo") <> 0 Then
            isXL = False
            tty.Show()
            Me.TopLevelControl.Cursor = Cursors.Default
        End If
        ' This branch uses a CR LF line ending. The Melratec, MaxOut and RangePro branches use CR,
        ' and each branch sets it before reading.
        If JALNOLOR_Device.ImageIndex = imgHiBeam Then
            isXL = False
            utility_functions.Wait(200)
            bt.sport.NewLine = vbCrLf
            bt.Flush()
            bt.SetP("", "")
            bt.SetP("", "")
            utility_functions.Wait(200)
            HWVer = reallyGetFW()
            ' This test does not catch "*", which reallyGetFW returns after three failed attempts.
            If HWVer = "" Then
                HWVer = bt.GetP("v", 1500)
            End If
            HiBeam.Show()
            HiBeam.tc.SelectedIndex = 0
            HiBeam.Populate()

            Me.TopLevelControl.Cursor = Cursors.Default
        ElseIf JALNOLOR_Device.ImageIndex = imgAirWay Then

            ' AirWay (and AirWay2 below) don't set bt.sport.NewLine, so they keep whatever line
            ' ending the previous connection left.
            isXL = False
            utility_functions.Wait(200)
            bt.Flush()
            bt.SetP("", "")
            bt.SetP("", "")
            utility_functions.Wait(200)
            HWVer = reallyGetFW()
            If HWVer = "" Then
                HWVer = bt.GetP("v", 1500)
            End If
            AirWay.Show()
            AirWay.tc.SelectedIndex = 0
            AirWay.populate()
            Me.TopLevelControl.Cursor = Cursors.Default


        ElseIf ((JALNOLOR_Device.ImageIndex = imgAccessPack) Or (JALNOLOR_Device.ImageIndex = imgAccessPackm)) Then

            isXL = False
            utility_functions.Wait(200)
            bt.Flush()
            bt.SetP("", "")
            utility_functions.Wait(100)
            bt.SetP("", "")
            utility_functions.Wait(200)
            bt.sport.NewLine = vbCrLf
            HWVer = reallyGetFW()
            ' Unlike the other branches, "*", reallyGetFW's value after three failed attempts,
            ' also triggers the single direct read here.
            If HWVer = "" Or HWVer = "*" Then
                HWVer = bt.GetP("v", 1500)
            End If
            Accesspack.Show()
            Accesspack.TabControl1.SelectedIndex = 0
            Accesspack.Populate()
            Me.TopLevelControl.Cursor = Cursors.Default

        ElseIf (JALNOLOR_Device.ImageIndex = imgMelratecXL) Or (JALNOLOR_Device.ImageIndex = imgMelratecXL2) Then
            ' MelratecXL and XL2 run the "<" and firmware sequence twice, with isXL set True
            ' between the runs. The second reading overwrites the first in HWVer.
            bt.Flush()
            bt.sport.NewLine = vbCr
            bt.SetP("<", "")
            bt.SetP("<", "")
            utility_functions.Wait(200)
            HWVer = reallyGetFW()          ' newfirmware command 20-4-2011
            If HWVer = "" Then
                HWVer = bt.GetP("v", 1500)
            End If
            bt.Flush()
            isXL = True
            bt.SetP("<", "")
            bt.SetP("<", "")
            utility_functions.Wait(200)
            HWVer = reallyGetFW()          ' newfirmware command 20-4-2011
            If HWVer = "" Then
                HWVer = bt.GetP("v", 1500)
            End If

            XL.Show()
            XL.TabControl1.SelectedIndex = 0
            XL.Populate()
            Me.TopLevelControl.Cursor = Cursors.Default
        ElseIf JALNOLOR_Device.ImageIndex = imgTrafficLite Then
            isXL = False

            bt.sport.NewLine = vbCrLf
            utility_functions.Wait(200)
            bt.Flush()

            utility_functions.Wait(200)
            ' HWVer was cleared at the top of Connect, so this read normally runs. This branch has
            ' no direct GetP fallback.
            If HWVer = "" Then
                HWVer = reallyGetFW()
            End If
            Application.DoEvents()
            Traffic_Lite.Show()
            Traffic_Lite.populate()
            Me.TopLevelControl.Cursor = Cursors.Default

        ElseIf JALNOLOR_Device.ImageIndex = imgMelratec Then
            ' Melratec: everything up to Show sits inside the Try.
            Try
                isXL = False
                bt.sport.NewLine = vbCr
                utility_functions.Wait(200)
                bt.Flush()
                utility_functions.Wait(200)
                HWVer = reallyGetFW()          ' newfirmware command 20-4-2011
                If HWVer = "" Then
                    HWVer = bt.GetP("v", 1500)
                End If

                ' Val reads leading digits and one '.', whatever the culture. "4.12" gives 4.12,
                ' and "*" from three failed attempts gives 0.
                Melratec.FirmwareVersion = Val(Trim(HWVer))

                If HWVer = "" Then
                    HWVer = bt.GetP("v", 1500)
                End If
                Application.DoEvents()
                Melratec.Show()
                Melratec.populate()
            Catch u As Exception
                ' Because Show sits inside the Try, no Melratec form opens on failure, and HWVer
                ' falls back to "4.1". The MaxOut branch below works the same way.
                MsgBox("Error connecting to " & JALNOLOR_Device.Text & ". Are you sure it's a logger")
                Me.TopLevelControl.Cursor = Cursors.Default
                HWVer = "4.1"
                Me.TopLevelControl.Cursor = Cursors.Default
                pbRedo.Enabled = True
            End Try


        ElseIf JALNOLOR_Device.ImageIndex = imgMaxOut Then
            Try
                isXL = False
                bt.sport.NewLine = vbCr
                utility_functions.Wait(200)
                bt.Flush()
                utility_functions.Wait(200)
                HWVer = reallyGetFW()          ' newfirmware command 20-4-2011
                If HWVer = "" Then
                    HWVer = bt.GetP("v", 1500)
                End If

                ' As with Melratec, FirmwareVersion comes from the first reading. HWVer is then
                ' read again and keeps the second.
                Maxout.FirmwareVersion = Val(Trim(HWVer))
                Me.TopLevelControl.Cursor = Cursors.Default
                HWVer = reallyGetFW()          ' newfirmware command 20-4-2011
                If HWVer = "" Then
                    HWVer = bt.GetP("v", 1500)
                End If
                Application.DoEvents()
                Maxout.Show()
                Maxout.populate()
            Catch u As Exception
                MsgBox("Error connecting to " & JALNOLOR_Device.Text & ". Are you sure it's a MaxOut")
                Me.TopLevelControl.Cursor = Cursors.Default
                HWVer = "4.1"
                Me.TopLevelControl.Cursor = Cursors.Default
                pbRedo.Enabled = True
            End Try

        ElseIf JALNOLOR_Device.ImageIndex = imgRangePro Then
            Try
                isXL = False
                bt.sport.NewLine = vbCr
                utility_functions.Wait(200)
                bt.Flush()
                utility_functions.Wait(200)
                ' RangePro reads firmware twice and HWVer keeps the second reading. Unlike
                ' Melratec and MaxOut, no FirmwareVersion is set.
                HWVer = reallyGetFW()          ' newfirmware command 20-4-2011
                If HWVer = "" Then
                    HWVer = bt.GetP("v", 1500)
                End If
                Me.TopLevelControl.Cursor = Cursors.Default
                HWVer = reallyGetFW()          ' newfirmware command 20-4-2011
                If HWVer = "" Then
                    HWVer = bt.GetP("v", 1500)
                End If
                Application.DoEvents()


            Catch u As Exception
                MsgBox("Error connecting to " & JALNOLOR_Device.Text & ". Are you sure it's a RangePro")
                Me.TopLevelControl.Cursor = Cursors.Default
                pbRedo.Enabled = True
            End Try
            ' Show and Populate come after End Try. So, unlike Melratec and MaxOut, this form and
            ' the forms of later branches built the same way open even after the error message.
            RangePro.Show()
            RangePro.Populate()
        ElseIf ((JALNOLOR_Device.ImageIndex = imgHoistnetGW)) Then
            ' From here on, most branches read the version with bt.doGet(2, timeout) instead of
            ' reallyGetFW. Timeouts are 1500, 3000 or 5000 ms by device.
            Try
                isXL = False
                isJ94 = True
                bt.sport.NewLine = vbCrLf
                utility_functions.Wait(200)
                bt.Flush()
                utility_functions.Wait(200)
                HWVer = bt.doGet(2, 1500)
                Me.TopLevelControl.Cursor = Cursors.Default
                Application.DoEvents()

            Catch u As Exception
                MsgBox("Error connecting to " & JALNOLOR_Device.Text & ". Are you sure it's a HoistNet Gateway?")
                Me.TopLevelControl.Cursor = Cursors.Default
                pbRedo.Enabled = True
            End Try
            HoistnetGW.Show()
            HoistnetGW.populate()
        ElseIf (JALNOLOR_Device.ImageIndex = imgSaber6) Or (JALNOLOR_Device.ImageIndex = imgSaber6m) Then
            Try
                isXL = False
                isJ94 = True
                bt.sport.NewLine = vbCrLf
                utility_functions.Wait(200)
                bt.Flush()
                utility_functions.Wait(200)
                HWVer = bt.doGet(2, 1500)
                Me.TopLevelControl.Cursor = Cursors.Default
                Application.DoEvents()

            Catch u As Exception
                MsgBox("Error connecting to " & JALNOLOR_Device.Text & ". Are you sure it's a HoistNet Gateway?")
                Me.TopLevelControl.Cursor = Cursors.Default
                pbRedo.Enabled = True
            End Try
            Saber6.Show()
            Saber6.Populate()
        ElseIf JALNOLOR_Device.ImageIndex = imgDoor2 Then
            Try
                isXL = False
                isJ94 = True
                bt.sport.NewLine = vbCrLf
                utility_functions.Wait(200)
                bt.Flush()
                utility_functions.Wait(200)
                HWVer = bt.doGet(2, 1500)
                Me.TopLevelControl.Cursor = Cursors.Default
                Application.DoEvents()

            Catch u As Exception
                MsgBox("Error connecting to " & JALNOLOR_Device.Text & ". Are you sure it's a door controller?")
                Me.TopLevelControl.Cursor = Cursors.Default
                pbRedo.Enabled = True
            End Try
            Door2.Show()
            Door2.populate()

        ElseIf (JALNOLOR_Device.ImageIndex = imgAPGW) Then
            ' imgAPGW comes only from names that contain "APGW" but not "WAPGW", because
            ' getImageID tests WAPGW first. This branch leaves isXL as it was.
            Try
                isJ94 = True
                bt.sport.NewLine = vbCrLf
                utility_functions.Wait(200)
                bt.Flush()
                utility_functions.Wait(200)
                HWVer = bt.doGet(2, 3000)
                Me.TopLevelControl.Cursor = Cursors.Default
            Catch u As Exception
                MsgBox("Error connecting to " & JALNOLOR_Device.Text & ". Are you sure it's an APGW?")
                Me.TopLevelControl.Cursor = Cursors.Default
                pbRedo.Enabled = True
            End Try
            apgw.Show()
            apgw.populate()

        ElseIf (JALNOLOR_Device.ImageIndex = imgHB200) Then
            Try
                isJ94 = True
                bt.sport.NewLine = vbCrLf
                utility_functions.Wait(200)
                bt.Flush()
                utility_functions.Wait(200)
                HWVer = bt.doGet(2, 3000)
                Me.TopLevelControl.Cursor = Cursors.Default
                Application.DoEvents()
            Catch u As Exception
                MsgBox("Error connecting to " & JALNOLOR_Device.Text & ". Are you sure it's a HiBeam?")
                Me.TopLevelControl.Cursor = Cursors.Default
                pbRedo.Enabled = True
            End Try
            HB200.Show()
            HB200.Populate()
        ElseIf JALNOLOR_Device.ImageIndex = imgPendant Then
            Try
                isJ94 = False
                isXL = False

                bt.sport.NewLine = vbCrLf
                utility_functions.Wait(200)
                bt.Flush()
                utility_functions.Wait(200)
                HWVer = bt.doGet(2, 3000)
                Me.TopLevelControl.Cursor = Cursors.Default
                Application.DoEvents()
            Catch u As Exception
                MsgBox("Error connecting to " & JALNOLOR_Device.Text & ". Are you sure it's a JackPendant?")
                Me.TopLevelControl.Cursor = Cursors.Default
                pbRedo.Enabled = True
            End Try
            JackPendant.Show()
            JackPendant.populate()
            ' The form title becomes the list text: the name left after getDeviceName cut its
            ' prefix, or the address for a radio with no real name.
            JackPendant.Text = JALNOLOR_Device.Text
        ElseIf (JALNOLOR_Device.ImageIndex = imgJack) Then
            Try
                isJ94 = True
                isXL = False
                bt.sport.NewLine = vbCrLf
                utility_functions.Wait(200)
                bt.Flush()
                utility_functions.Wait(200)
                utility_functions.Wait(200)
                ' Jack Control gets two 200 ms waits back to back and the longest doGet timeout,
                ' 5000 ms.
                HWVer = bt.doGet(2, 5000)
                Me.TopLevelControl.Cursor = Cursors.Default
                Application.DoEvents()
            Catch u As Exception
                MsgBox("Error connecting to " & JALNOLOR_Device.Text & ". Are you sure it's a Jack Control?")
                Me.TopLevelControl.Cursor = Cursors.Default
                pbRedo.Enabled = True
            End Try
            JackControl.Show()
            JackControl.populate()
            JackControl.Text = JALNOLOR_Device.Text
        ElseIf JALNOLOR_Device.ImageIndex = imgPin Then
            Try
                isJ94 = False
                isXL = False
                bt.sport.NewLine = vbCrLf
                utility_functions.Wait(200)
                bt.Flush()
                utility_functions.Wait(200)
                ' Checkpoint reads the version with GetP after one empty SetP, like the older
                ' devices, rather than with doGet.
                bt.SetP("", "")
                utility_functions.Wait(200)
                HWVer = bt.GetP("v", 1500)
                Me.TopLevelControl.Cursor = Cursors.Default
                Application.DoEvents()
            Catch u As Exception
                MsgBox("Error connecting to " & JALNOLOR_Device.Text & ". Are you sure it's a Checkpoint?")
                Me.TopLevelControl.Cursor = Cursors.Default
                pbRedo.Enabled = True
            End Try
            CheckPoint.Show()
            CheckPoint.populate()
            CheckPoint.Text = JALNOLOR_Device.Text
        ElseIf JALNOLOR_Device.ImageIndex = imgMobile Then
            Try
                bt.sport.NewLine = vbCrLf
                utility_functions.Wait(200)
                bt.Flush()
                utility_functions.Wait(200)
                bt.SetP("", "")
                utility_functions.Wait(200)

                ' The first argument is the string "2" here, where the other doGet calls pass the
                ' number 2.
                HWVer = bt.doGet("2", 1500)
                Me.TopLevelControl.Cursor = Cursors.Default
                Application.DoEvents()
            Catch u As Exception
                MsgBox("Error connecting to " & JALNOLOR_Device.Text & ". Are you sure it's a Logger?")
                Me.TopLevelControl.Cursor = Cursors.Default
                pbRedo.Enabled = True
            End Try
            LogMobile.Show()
            LogMobile.populate()
            LogMobile.Text = JALNOLOR_Device.Text

        ElseIf (JALNOLOR_Device.ImageIndex = imgAirWay2) Then
            isXL = False
            utility_functions.Wait(200)
            bt.Flush()
            bt.SetP("", "")
            bt.SetP("", "")
            utility_functions.Wait(200)
            HWVer = reallyGetFW()
            If HWVer = "" Then
                HWVer = bt.GetP("v", 1500)
            End If
            AirWay2.Show()
            AirWay2.tc.SelectedIndex = 0
            AirWay2.populate()
            Me.TopLevelControl.Cursor = Cursors.Default
        ElseIf (JALNOLOR_Device.ImageIndex = imgSideWise) Then
            Try
                isJ94 = True
                bt.sport.NewLine = vbCrLf
                utility_functions.Wait(200)
                bt.Flush()
                utility_functions.Wait(200)
                HWVer = bt.doGet(2, 3000)
                Me.TopLevelControl.Cursor = Cursors.Default
                Application.DoEvents()
            Catch u As Exception
                MsgBox("Error connecting to " & JALNOLOR_Device.Text & ". Are you sure it's a SideWise?")
                Me.TopLevelControl.Cursor = Cursors.Default
                pbRedo.Enabled = True
            End Try
            SideWise.Show()
            SideWise.populate()
        ElseIf (JALNOLOR_Device.ImageIndex = imgMelratecDX) Then
            ' MelratecDX, MelratecSL, WAPGW, MaxOutDX and WiCell read no firmware in Connect, so
            ' HWVer stays empty for their forms.
            Try
                isJ94 = True
                bt.sport.NewLine = vbCrLf
                utility_functions.Wait(200)
                bt.Flush()
                utility_functions.Wait(200)
                Me.TopLevelControl.Cursor = Cursors.Default
                Application.DoEvents()
            Catch u As Exception
                MsgBox("Error connecting to " & JALNOLOR_Device.Text & ". Are you sure it's a Melratec?")
                Me.TopLevelControl.Cursor = Cursors.Default
                pbRedo.Enabled = True
            End Try
            MelratecDX.Show()
            MelratecDX.Populate()
        ElseIf (JALNOLOR_Device.ImageIndex = imgMelratecSL) Then
            Try
                isJ94 = False
                bt.sport.NewLine = vbCrLf
                utility_functions.Wait(200)
                bt.Flush()
                utility_functions.Wait(200)
                Me.TopLevelControl.Cursor = Cursors.Default
                Application.DoEvents()
            Catch u As Exception
                MsgBox("Error connecting to " & JALNOLOR_Device.Text & ". Are you sure it's a Melratec?")
                Me.TopLevelControl.Cursor = Cursors.Default
                pbRedo.Enabled = True
            End Try
            MelratecSL.Show()
            MelratecSL.Populate()

        ElseIf (JALNOLOR_Device.ImageIndex = imgRocket) Then
            ' Rocket gets no flush and no firmware read. rocketID is assigned after Show, so any
            ' Load handling on that form runs before it is set.
            isJ94 = True
            bt.sport.NewLine = vbCrLf
            Me.TopLevelControl.Cursor = Cursors.Default
            Application.DoEvents()
            rocket.Show()
            rocket.rocketID = JALNOLOR_Device.Text
        ElseIf (JALNOLOR_Device.ImageIndex = imgWapgw) Then
            Try
                isJ94 = True
                bt.sport.NewLine = vbCrLf
                utility_functions.Wait(200)
                bt.Flush()
                utility_functions.Wait(200)
                Me.TopLevelControl.Cursor = Cursors.Default
                Application.DoEvents()
            Catch u As Exception
                MsgBox("Error connecting to " & JALNOLOR_Device.Text & ". These can be quite hard to connect to because they are constantly talking to other devices." & vbCrLf & "Try waiting until the indicator on the Sentinel turns green before connecting.")
                Me.TopLevelControl.Cursor = Cursors.Default
                pbRedo.Enabled = True
            End Try
            wapgw.Show()
            wapgw.populate()
        ElseIf JALNOLOR_Device.ImageIndex = imgMaxOutDX Then
            Try
                isJ94 = True
                bt.sport.NewLine = vbCrLf
                utility_functions.Wait(200)
                bt.Flush()
                utility_functions.Wait(200)
                Me.TopLevelControl.Cursor = Cursors.Default
                Application.DoEvents()
            Catch u As Exception
                MsgBox("Error connecting to " & JALNOLOR_Device.Text & ". Are you sure it's a MaxOut?")
                Me.TopLevelControl.Cursor = Cursors.Default
            End Try
            MaxoutDX.Show()
            MaxoutDX.Populate()
        ElseIf JALNOLOR_Device.ImageIndex = imgWiCell Then
            Try
                isJ94 = True
                bt.sport.NewLine = vbCrLf
                utility_functions.Wait(200)
                bt.Flush()
                utility_functions.Wait(200)
                Me.TopLevelControl.Cursor = Cursors.Default
                Application.DoEvents()
            Catch u As Exception
                MsgBox("Error connecting to " & JALNOLOR_Device.Text & ". Are you sure it's a WiCell?")
                Me.TopLevelControl.Cursor = Cursors.Default
            End Try
            WiCell.Show()
            WiCell.Populate()
        End If
        ' Reached by every branch, including those whose Try failed and indexes with no branch.
        ' With AppActiveForm still empty, pinger re-shows this form after about five idle passes.
        pinging = False
        Me.Hide()
    End Sub



    ''' <summary>
    ''' Setting DialogResult on a form shown with ShowDialog closes it with that result.
    ''' </summary>
    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    ''' <summary>
    ''' Turns a radio name into the list label by cutting a fixed number of characters from the
    ''' front, chosen by the first name devName contains. The cut counts from index 0, not from the
    ''' match, so the device name is expected at the start followed by one separator: "AccessPack-3
    ''' Pump" gives "Pump" (12 letters plus the space). A cut past the end throws and the Catch
    ''' returns "?": plain "HiBeam" has 6 characters, so Substring(7) fails. A Nothing devName or no
    ''' match also gives "?".
    ''' </summary>
    Private Function getDeviceName(ByRef devName As String) As String
        Try
            If devName.Contains("AccessPack-3") Then
                Return devName.Substring(13)
            End If
            If devName.Contains("AccessPackIV") Then
                Return devName.Substring(12)
            End If
            If devName.Contains("AccessPack V") Then
                Return devName.Substring(12)
            End If
            ' AccessPackII has no entry of its own in getImageID, so such names get the
            ' imgAccessPack icon.
            If devName.Contains("AccessPackII") Then
                Return devName.Substring(13)
            End If
            If devName.Contains("AccessPack") Then
                Return devName.Substring(11)
            End If
            If devName.Contains("MelratecDX") Then
                Return devName.Substring(10)
            End If
            If devName.Contains("MelratecXL2") Then
                Return devName.Substring(11)
            End If
            If devName.Contains("MelratecXL") Then
                Return devName.Substring(10)
            End If
            If devName.Contains("MelratecSL") Then
                Return devName.Substring(10)
            End If
            If devName.Contains("Melratec") Then
                Return devName.Substring(8)
            End If
            If devName.Contains("MaxOutDX") Then
                Return devName.Substring(9)
            End If
            If devName.Contains("MaxOut") Then
                Return devName.Substring(7)
            End If
            If devName.Contains("HiBeamII") Then
                Return devName.Substring(9)
            End If
            If devName.Contains("HiBeam") Then
                Return devName.Substring(7)
            End If
            If devName.Contains("TrafficLite") Then
                Return devName.Substring(12)
            End If
            If devName.Contains("Link-2") Then
                Return devName.Substring(6)
            End If
            If devName.Contains("AirWay2") Then
                Return devName.Substring(8)
            End If
            If devName.Contains("AirWay") Then
                Return devName.Substring(7)
            End If
            If devName.Contains("RangePro") Then
                Return devName.Substring(9)
            End If
            If devName.Contains("HoistnetGW") Then
                Return devName.Substring(11)
            End If
            If devName.Contains("WAPGW") Then
                Return devName.Substring(6)
            End If
            If devName.Contains("APGW") Then
                Return devName.Substring(5)
            End If
            If devName.Contains("JackControl") Then
                Return devName.Substring(12)
            End If
            If devName.Contains("JackPendant") Then
                Return devName.Substring(12)
            End If
            If devName.Contains("Checkpoint") Then
                Return devName.Substring(11)
            End If
            If devName.Contains("SideWise") Then
                Return devName.Substring(9)
            End If
            If devName.Contains("LogMobile") Then
                Return devName.Substring(10)
            End If
            If devName.Contains("Rocket") Then
                Return devName.Substring(7)
            End If
            If devName.Contains("Door2") Then
                Return devName.Substring(6)
            End If
            If devName.Contains("WiLoad") Then
                Return devName.Substring(7)
            End If
        Catch t As Exception
            Return "?"
        End Try
        Return "?"
    End Function

    ''' <summary>
    ''' Contains is an ordinal, case-sensitive substring test, and the first match wins. A name must
    ''' therefore be tested before any shorter name it contains: AccessPack-3 before AccessPack,
    ''' MelratecXL2 before MelratecXL before Melratec, HiBeamII before HiBeam. There is no Try here, so
    ''' a Nothing devName throws to the caller.
    ''' </summary>
    Private Function getImageID(ByRef devName As String) As Integer

        If devName.Contains("AccessPack-3") Then
            Return imgAccessPackm
        End If
        If devName.Contains("AccessPackIV") Then
            Return imgSaber6
        End If
        If devName.Contains("AccessPack V") Then
            Return imgSaber6m
        End If
        If devName.Contains("AccessPack") Then
            Return imgAccessPack
        End If
        If devName.Contains("MelratecDX") Then
            Return imgMelratecDX
        End If
        If devName.Contains("MelratecSL") Then
            Return imgMelratecSL
        End If
        If devName.Contains("MelratecXL2") Then
            Return imgMelratecXL2
        End If
        If devName.Contains("MelratecXL") Then
            Return imgMelratecXL
        End If
        If devName.Contains("Melratec") Then
            Return imgMelratec
        End If
        If devName.Contains("MaxOutDX") Then
            Return imgMaxOutDX
        End If
        If devName.Contains("MaxOut") Then
            Return imgMaxOut
        End If
        If devName.Contains("HiBeamII") Then
            Return imgHB200
        End If
        If devName.Contains("HiBeam") Then
            Return imgHiBeam
        End If
        If devName.Contains("TrafficLite") Then
            Return imgTrafficLite
        End If
        If devName.Contains("Link-2") Then
            Return imgLink_2
        End If
        If devName.Contains("AirWay2") Then
            Return imgAirWay2
        End If
        If devName.Contains("AirWay") Then
            Return imgAirWay
        End If
        If devName.Contains("RangePro") Then
            Return imgRangePro
        End If
        If devName.Contains("HoistnetGW") Then
            Return imgHoistnetGW
        End If
        If devName.Contains("WAPGW") Then
            Return imgWapgw
        End If
        If devName.Contains("APGW") Then
            Return imgAPGW
        End If
        If devName.Contains("JackControl") Then
            Return imgJack
        End If
        If devName.Contains("JackPendant") Then
            Return imgPendant
        End If
        If devName.Contains("Checkpoint") Then
            Return imgPin
        End If
        If devName.Contains("SideWise") Then
            Return imgSideWise
        End If
        If devName.Contains("LogMobile") Then
            Return imgMobile
        End If
        If devName.Contains("Rocket") Then
            Return imgRocket
        End If
        If devName.Contains("Door2") Then
            Return imgDoor2
        End If
        If devName.Contains("WiLoad") Then
            Return imgWiCell
        End If

        ' 0 is the first image loadImageResources adds (My.Resources.unknown), so unmatched names
        ' show that icon.
        Return 0
    End Function
    ''' <summary>
    ''' Uses the same prefix-cutting scheme as getDeviceName, but its table differs. There are no
    ''' AccessPackII or MelratecXL2 entries, so XL2 names fall to MelratecXL with a cut of 10.
    ''' TrafficLite is cut at 13 where getDeviceName uses 12. It tests "CheckPoint" with a capital
    ''' P, and Contains is case-sensitive. Errors and misses return "?".
    ''' </summary>
    Private Function getShortName(ByRef devName As String) As String
        Try
            If devName.Contains("AccessPack-3") Then
                Return devName.Substring(13)
            End If
            If devName.Contains("AccessPackIV") Then
                Return devName.Substring(12)
            End If
            If devName.Contains("AccessPack V") Then
                Return devName.Substring(12)
            End If
            If devName.Contains("AccessPack") Then
                Return devName.Substring(11)
            End If
            If devName.Contains("MelratecDX") Then
                Return devName.Substring(10)
            End If
            If devName.Contains("MelratecSL") Then
                Return devName.Substring(10)
            End If
            If devName.Contains("MelratecXL") Then
                Return devName.Substring(10)
            End If
            If devName.Contains("Melratec") Then
                Return devName.Substring(8)
            End If
            If devName.Contains("HiBeamII") Then
                Return devName.Substring(9)
            End If
            If devName.Contains("HiBeam") Then
                Return devName.Substring(7)
            End If
            If devName.Contains("MaxOutDX") Then
                Return devName.Substring(9)
            End If
            If devName.Contains("MaxOut") Then
                Return devName.Substring(7)
            End If
            If devName.Contains("TrafficLite") Then
                Return devName.Substring(13)
            End If
            If devName.Contains("Link-2") Then
                Return devName.Substring(6)
            End If
            If devName.Contains("AirWay2") Then
                Return devName.Substring(8)
            End If
            If devName.Contains("AirWay") Then
                Return devName.Substring(7)
            End If
            If devName.Contains("RangePro") Then
                Return devName.Substring(9)
            End If
            If devName.Contains("HoistnetGW") Then
                Return devName.Substring(11)
            End If
            If devName.Contains("WAPGW") Then
                Return devName.Substring(6)
            End If
            If devName.Contains("APGW") Then
                Return devName.Substring(5)
            End If
            If devName.Contains("JackControl") Then
                Return devName.Substring(12)
            End If
            If devName.Contains("JackPendant") Then
                Return devName.Substring(12)
            End If
            If devName.Contains("CheckPoint") Then
                Return devName.Substring(11)
            End If
            If devName.Contains("SideWise") Then
                Return devName.Substring(9)
            End If
            If devName.Contains("LogMobile") Then
                Return devName.Substring(10)
            End If
            If devName.Contains("Rocket") Then
                Return devName.Substring(7)
            End If
            If devName.Contains("Door2") Then
                Return devName.Substring(6)
            End If
            If devName.Contains("WiLoad") Then
                Return devName.Substring(7)
            End If
        Catch t As Exception
            Return "?"
        End Try
        Return "?"
    End Function

    ''' <summary>
    ''' Rebuilds lvDevices from a fresh bt.discover scan on the UI thread, with the ping animation
    ''' running meanwhile. all reflects whether Shift was held when the scan started. Each item gets
    ''' its text from getDeviceName, its icon from getImageID and the radio address in Tag, which
    ''' Connect dials and DoManageFirmware passes on.
    ''' </summary>
    Private Sub Discover(ByVal all As Boolean)
        Dim s As String
        Dim t As String
        Dim i As Integer

        lvDevices.Enabled = True
        Me.TopLevelControl.Cursor = Cursors.WaitCursor
        foundSentinel = False
        pinging = True
        Application.DoEvents()
        pbRedo.Enabled = False
        lvDevices.Items.Clear()
        Application.DoEvents()
        ' The count returned here is overwritten by the loop counter; the loop follows
        ' bt.radios.Count instead.
        i = bt.discover(all)
        Application.DoEvents()
        For i = 0 To bt.radios.Count - 1
            bt.LookupName(i)
            s = bt.radios(i)
            If s.Length < 20 Then ' it's bluerasdec and not a real name
                ' The item text is the address and the icon is 0; Tag keeps the address as below.
                lvDevices.Items.Add(utility_functions.GetBTAddress(s), 0).Tag = utility_functions.GetBTAddress(s)
            Else
                t = utility_functions.GetBTName(s)
                ' Either gateway type marks a Sentinel as present. DoManageFirmware is then
                ' blocked for other devices until a later scan finds none.
                If (getImageID(t) = imgAPGW) Or (getImageID(t) = imgWapgw) Then
                    foundSentinel = True
                End If

                With lvDevices.Items.Add(getDeviceName(t), getImageID(t))
                    .Tag = utility_functions.GetBTAddress(s)
                End With
            End If
            ' Keeps the list painting as items arrive and lets pinger's invoked animation step
            ' run.
            Application.DoEvents()
        Next
        Me.TopLevelControl.Cursor = Cursors.Default
        pinging = False
        pbRedo.Enabled = True
    End Sub


    ''' <summary>
    ''' Closing this form ends the whole program with End, which also stops the endless pinger
    ''' thread.
    ''' </summary>
    Private Sub Connect_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        SplashScreen1.Close()
        End
    End Sub

    ''' <summary>
    ''' Each constant is an index into icons and must match the order in which loadImageResources
    ''' adds images: 0 unknown, 1 TrafficLite, 2 Melratec, 3 AccessPack, and so on up to 29 WiCell.
    ''' Inserting an image anywhere but the end shifts every later index.
    ''' </summary>
    Private Const imgAccessPack = 3
    Private Const imgMelratecXL = 5
    Private Const imgMelratecXL2 = 8
    Private Const imgMelratec = 2
    Private Const imgHiBeam = 4

    Private Const imgTrafficLite = 1
    Private Const imgLink_2 = 6
    Private Const imgAirWay = 7
    Private Const imgMaxOut = 9
    Private Const imgRangePro = 10
    Private Const imgAirWay2 = 11
    Private Const imgHoistnetGW = 12
    Private Const imgAPGW = 13
    Private Const imgHB200 = 14
    Private Const imgPendant = 15
    Private Const imgJack = 16
    Private Const imgPin = 17
    Private Const imgSideWise = 18
    Private Const imgMobile = 19
    Private Const imgMelratecDX = 20
    Private Const imgSaber6 = 21
    Private Const imgWapgw = 22
    Private Const imgRocket = 23
    Private Const imgAccessPackm = 24
    Private Const imgSaber6m = 25
    Private Const imgMaxOutDX = 26
    Private Const imgDoor2 = 27
    Private Const imgMelratecSL = 28
    Private Const imgWiCell = 29

    ''' <summary>
    ''' Appends 30 images, one for each index from 0 to 29. It is called only from dTimer_Tick,
    ''' before the first Discover, so item icons resolve. A second call would append another set
    ''' after index 29 and leave the first set in place.
    ''' </summary>
    Private Sub loadImageResources()
        Dim b As Bitmap

        b = My.Resources.unknown
        icons.Images.Add(b, Color.Transparent)
        b = My.Resources.TrafficLite_Icon
        icons.Images.Add(b, Color.Transparent)
        b = My.Resources.Melratec_icon
        icons.Images.Add(b, Color.Transparent)
        b = My.Resources.AccessPack_icon
        icons.Images.Add(b, Color.Transparent)
        b = My.Resources.HiBeam_icon
        icons.Images.Add(b, Color.Transparent)
        b = My.Resources.MelratecXL_icon
        icons.Images.Add(b, Color.Transparent)
        b = My.Resources.Link2_icon
        icons.Images.Add(b, Color.Transparent)
        b = My.Resources.AirWay_Icon
        icons.Images.Add(b, Color.Transparent)
        b = My.Resources.MelratecXL2_icon
        icons.Images.Add(b, Color.Transparent)
        b = My.Resources.MaxOut_icon
        icons.Images.Add(b, Color.Transparent)
        b = My.Resources.RangePro_Icon
        icons.Images.Add(b, Color.Transparent)
        b = My.Resources.AirWay2_Icon
        icons.Images.Add(b, Color.Transparent)
        b = My.Resources.HoistnetGW
        icons.Images.Add(b, Color.Transparent)
        ' krusty lands at index 13, the icon for imgAPGW.
        b = My.Resources.krusty
        icons.Images.Add(b, Color.Transparent)
        b = My.Resources.HB200_icon
        icons.Images.Add(b, Color.Transparent)
        b = My.Resources.pendant
        icons.Images.Add(b, Color.Transparent)
        b = My.Resources.jack
        icons.Images.Add(b, Color.Transparent)
        b = My.Resources.pin
        icons.Images.Add(b, Color.Transparent)
        b = My.Resources.sidwise_icon
        icons.Images.Add(b, Color.Transparent)
        b = My.Resources.mobile
        icons.Images.Add(b, Color.Transparent)
        b = My.Resources.MelratecDX_icon
        icons.Images.Add(b, Color.Transparent)
        b = My.Resources.saber6_icon
        icons.Images.Add(b, Color.Transparent)
        b = My.Resources.wapgw_icon
        icons.Images.Add(b, Color.Transparent)
        b = My.Resources.rocket
        icons.Images.Add(b, Color.Transparent)
        b = My.Resources.AccessPackm_icon
        icons.Images.Add(b, Color.Transparent)
        b = My.Resources.saber6m_icon
        icons.Images.Add(b, Color.Transparent)
        b = My.Resources.MaxOutDX_icon
        icons.Images.Add(b, Color.Transparent)

        b = My.Resources.Door2
        icons.Images.Add(b, Color.Transparent)
        b = My.Resources.MelratecSL_icon
        icons.Images.Add(b, Color.Transparent)
        b = My.Resources.WiCell_icon
        icons.Images.Add(b, Color.Transparent)


    End Sub
    ''' <summary>
    ''' Starts pinger at lowest priority before anything else, so the animation is running for the
    ''' first Discover.
    ''' </summary>
    Private Sub Dialog3_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        pingThread.Priority = System.Threading.ThreadPriority.Lowest
        pingThread.Start()


        ' The title shows only the Major.Minor part of the assembly version.
        Me.Text = "Field Service Utility " & My.Application.Info.Version.Major & "." & My.Application.Info.Version.Minor

        ' Clones the current culture with '.' as the decimal separator and makes it this UI
        ' thread's culture, so culture-aware number formatting and parsing here uses '.'. The
        ' pinger thread is not affected.
        Dim ci As System.Globalization.CultureInfo = System.Globalization.CultureInfo.CurrentCulture.Clone()
        ci.NumberFormat.NumberDecimalSeparator = "."
        System.Threading.Thread.CurrentThread.CurrentCulture = ci

        ' Without the Link-2 modem the timer never starts, so no icons load and no scan runs, and
        ' pbRedo is disabled.
        If bt.Link2Found Then
            If lvDevices.SelectedIndices.Count < 1 Then
                dTimer.Enabled = True
            End If
            pbRedo.Enabled = True
        Else
            pbRedo.Enabled = False
            MsgBox("Unable to connect to Link-2 modem", MsgBoxStyle.Critical)
        End If
        tt.SetToolTip(pbSupport, "Support")
        tt.SetToolTip(pbRedo, "Look again")
        ' The context menu is built once here. All three items act on lvDevices.SelectedItems(0).
        Dim mnuConnect As New MenuItem("&Connect")
        Dim mnuManageFirmware As New MenuItem("&Manage Firmware")
        Dim mnuTerm As New MenuItem("&Debug Connection")

        AddHandler mnuConnect.Click, AddressOf DoConnect
        AddHandler mnuManageFirmware.Click, AddressOf DoManageFirmware
        AddHandler mnuTerm.Click, AddressOf DoDebugConnection

        ctx.MenuItems.Add(mnuConnect)
        ctx.MenuItems.Add(mnuManageFirmware)
        ctx.MenuItems.Add(mnuTerm)
    End Sub

    ''' <summary>
    ''' Opens the menu only for a right click inside the focused item's bounds, so clicks on empty
    ''' space show nothing.
    ''' </summary>
    Private Sub lvDevices_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lvDevices.MouseClick
        If e.Button = Windows.Forms.MouseButtons.Right Then
            If lvDevices.FocusedItem IsNot Nothing AndAlso lvDevices.FocusedItem.Bounds.Contains(e.Location) = True Then
                ctx.Show(lvDevices, New Point(e.X, e.Y))
            End If
        End If
    End Sub
    Private Sub DoConnect(ByVal Sender As Object, ByVal e As EventArgs)
        Dim JALNOLOR_Device As ListViewItem

        ' SelectedItems(0) requires a selected item; with none it throws.
        JALNOLOR_Device = lvDevices.SelectedItems(0)
        Connect(JALNOLOR_Device, False)
    End Sub
    Private Sub DoManageFirmware(ByVal Sender As Object, ByVal e As EventArgs)
        Application.DoEvents()
        ' A Sentinel seen in the last scan blocks firmware work on any device except the gateways
        ' themselves (imgAPGW, imgWapgw).
        If foundSentinel And (lvDevices.SelectedItems(0).ImageIndex <> imgAPGW) And (lvDevices.SelectedItems(0).ImageIndex <> imgWapgw) Then
            MsgBox("A Site Sentinel has been detected." & vbCrLf & "To prevent interference, you must turn off all Sentinels and refresh this list before updating firmware.", MsgBoxStyle.Critical, "Unable to manage firmware")
        Else
            ' ManageFirmware gets the address and the list text joined by one space, plus the
            ' item's icon index.
            ManageFirmware.ShowDialog(lvDevices.SelectedItems(0).Tag & " " & lvDevices.SelectedItems(0).Text, lvDevices.SelectedItems(0).ImageIndex)
        End If
    End Sub
    Private Sub DoDebugConnection(ByVal Sender As Object, ByVal e As EventArgs)
        Dim JALNOLOR_Device As ListViewItem

        ' Debug mode: Connect dials, then opens term instead of a device form.
        JALNOLOR_Device = lvDevices.SelectedItems(0)
        Connect(JALNOLOR_Device, True)
    End Sub

    Private Sub pbRedo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Shift's state at click time becomes Discover's all argument.
        Discover(My.Computer.Keyboard.ShiftKeyDown)
    End Sub

    ''' <summary>
    ''' One-shot timer: disabling it first means the icons load once. The first scan runs only after
    ''' Load has returned and the message loop is running.
    ''' </summary>
    Private Sub dTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dTimer.Tick

        dTimer.Enabled = False
        loadImageResources()
        Discover(My.Computer.Keyboard.ShiftKeyDown)
    End Sub


    Private Sub lvDevices_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lvDevices.DoubleClick
        Dim JALNOLOR_Device As ListViewItem
        JALNOLOR_Device = lvDevices.SelectedItems(0)
        ' A double-click connects in normal mode, the same as the menu's Connect.
        Connect(JALNOLOR_Device, False)
    End Sub


    Private Sub pbManual_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim s As String

        ' Explorer opens the doc folder next to the executable.
        s = Application.StartupPath & "\doc"
        Process.Start("explorer.exe", s)

    End Sub

    Private Sub pbSupport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbSupport.Click
        Support.ShowDialog()
    End Sub

    ''' <summary>
    ''' This is the handler attached to pbRedo.Click; it rescans exactly as pbRedo_Click does.
    ''' </summary>
    Private Sub PictureBox2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbRedo.Click
        Discover(My.Computer.Keyboard.ShiftKeyDown)
    End Sub

End Class
