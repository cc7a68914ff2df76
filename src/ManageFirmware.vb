' Runs a modal window that updates a device's firmware over a serial link. ShowDialog maps the
' icon index to a device type string and starts Bw, whose DoWork makes the dial call on a
' background thread. When that finishes, bw_ConnectDone reads the current version and ScanFWFiles
' lists matching .fmx files from the firmware folder. Clicking the update image sends the chosen
' image by one of three routes: MZ32Upgrade for MelratecSL, fjUpgrade through ds30 Loader for the
' fj94Micros names, or an in-line byte protocol for the rest. Any step that sets BugOut lets the
' next Animator tick wait for inProc to clear, call Hangup and close the form.
Imports System.Threading

Public Class ManageFirmware

    ''' <summary>
    ''' Set by ShowDialog and cleared once the connection attempt ends or the form closes;
    ''' Animator_Tick cycles the four ping images only while it is True.
    ''' </summary>
    Dim animating As Boolean = False
    ''' <summary>
    ''' Which ping image is shown next, cycling 1 to 4; it is not reset, so a reopened dialog
    ''' resumes where the last one stopped.
    ''' </summary>
    Dim anistate As Integer = 1
    Dim myDev As String
    Dim myDevType As String
    ''' <summary>
    ''' Numeric device version, or 0 when the Shift path skips the read or the conversion fails;
    ''' ScanFWFiles compares it with each file's first line.
    ''' </summary>
    Dim fwVer As Single
    ''' <summary>
    ''' The same version as text; ScanFWFiles searches each file's second line for it.
    ''' </summary>
    Dim mySVer As String
    Dim fj94Micros As String
    ''' <summary>
    ''' Teardown request raised by error paths and at the end of every update. The next Animator
    ''' tick acts on it, so the handler that sets it and its message box return first.
    ''' </summary>
    Dim BugOut As Boolean = False
    ''' <summary>
    ''' SentTimer_Tick polls the device only while this is True; it becomes True just before the
    ''' version read and False when an update starts or the form closes.
    ''' </summary>
    Dim KeepAwake As Boolean = False
    Dim myNdx As Integer
    ''' <summary>
    ''' True while DoWork is inside the dial call; the closing code spins on it so Hangup never runs
    ''' during a dial.
    ''' </summary>
    Dim inProc As Boolean = False


    ''' <summary>
    ''' Overloads the base ShowDialog with the device address and icon index. Every control and flag
    ''' is reset because the same instance can be shown again. The background dial starts before the
    ''' modal loop is entered.
    ''' </summary>
    Public Overloads Function ShowDialog(ByVal dev As String, ByVal imgNdx As Integer) As System.Windows.Forms.DialogResult
        myDev = dev
        myNdx = imgNdx
        BugOut = False
        KeepAwake = False
        Me.DialogResult = Windows.Forms.DialogResult.None
        pbUpdate.Visible = False
        pbupdateover.Visible = False
        pbupdateover.BringToFront()
        warn1.Visible = False
        warn2.Visible = False
        pb.Visible = False
        animating = True
        cbOldVersions.Checked = False
        lbFirmwares.Visible = False
        lAvailable.Visible = False
        lLike.Visible = False
        lComplete.Visible = False
        pberror.Visible = False
        lConnecting.Visible = True
        cbOldVersions.Visible = False
        lbFirmwares.Items.Clear()
        lConnecting.Text = "Connecting"
        lFW.Visible = False
        lConnecting.Visible = True
        lDevID.Text = utility_functions.GetBTName(myDev)
        pbIcon.Image = Connect2.icons.Images(myNdx)

        ' Indexes 10, 16, 23 and any unlisted index give an empty type. Contains("") is True, so
        ' such a device reads its version with doGet(2), updates through fjUpgrade with the J94
        ' part, and takes its files from the firmware folder itself.
        Select Case myNdx
            Case 3
                myDevType = "accesspack"
            Case 5
                myDevType = "melratecxl"
            Case 8
                myDevType = "melratecxl2"
            Case 2
                myDevType = "melratec"
            Case 4
                myDevType = "HiBeam"
            Case 1
                myDevType = "Traffic_Lite"
            Case 7
                myDevType = "AirWay"
            Case 9
                myDevType = "MaxOut"
            Case 10
                myDevType = ""
            Case 11
                myDevType = "AirWay2"
            Case 12
                myDevType = "HoistNetGW"
            Case 13
                myDevType = "apgw"
            Case 14
                myDevType = "HB200"
            Case 15
                myDevType = "JackControl"
            Case 16
                myDevType = ""
            Case 17
                myDevType = "Checkpoint"
            Case 18
                myDevType = "SideWise"
            Case 19
                myDevType = "logMobile"
            Case 20
                myDevType = "MelratecDX"
            Case 21
                myDevType = "Saber6"
            Case 22
                myDevType = "wapgw"
            Case 23
                myDevType = ""
            Case 24
                myDevType = "accesspackm"
            Case 25
                myDevType = "saber6m"
            Case 26
                myDevType = "MaxOutDX"
            Case 27
                myDevType = "Door2"
            Case 28
                myDevType = "MelratecSL"
            Case 29
                myDevType = "WiLoad"
            Case Else
                myDevType = ""
        End Select
        ' Matched with String.Contains, so any substring counts: "melratec", "AirWay" and "MaxOut"
        ' match inside longer names, and an empty device type matches too. Callers that must keep
        ' the shorter names out test for them explicitly.
        fj94Micros = "melratecxl2,melratecxl,HB200,JackControl,apgw,HoistNetGW,SideWise,Saber6,logMobile,MelratecDX,wapgw,saber6m,MaxOutDX,Door2,AirWay2,WiLoad"

        ' RunWorkerAsync throws if Bw is still busy from an earlier run; the exception is
        ' discarded and the dialog opens without a new dial.
        Try
            Bw.RunWorkerAsync()
        Catch
        End Try
        Return MyBase.ShowDialog()
    End Function
    ''' <summary>
    ''' Runs on the UI thread. The BugOut branch disables both timers before waiting, so no further
    ''' tick re-enters while it spins on inProc.
    ''' </summary>
    Private Sub Animator_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Animator.Tick
        If BugOut Then
            KeepAwake = False
            animating = False
            BugOut = False
            Animator.Enabled = False
            SentTimer.Enabled = False
            ' The form must not close while DoWork is still inside the dial, so this spins in 100
            ' ms steps until inProc clears.
            While inProc
                Wait(100)
            End While
            bt.Hangup(False)
            Me.Close()
            Me.Dispose()
        End If

        ' After a teardown above, animating is already False, so this block does nothing on that
        ' tick. Otherwise exactly one ping image is shown per tick, in the order 1, 2, 3, 4, 1.
        If animating = True Then
            Select Case anistate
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
            anistate += 1
            If anistate > 4 Then anistate = 1
        End If
    End Sub
    Public Sub CheckFirmware()

    End Sub
    ''' <summary>
    ''' inProc brackets the dial so FormClosing and Animator_Tick can wait for it before hanging up;
    ''' it is cleared even when dial throws (under Mono ReadExisting times out when nothing waits).
    ''' The second argument is True only for accesspackm and saber6m.
    ''' </summary>
    Private Sub Bw_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles Bw.DoWork
        Dim bg As System.ComponentModel.BackgroundWorker = CType(sender, System.ComponentModel.BackgroundWorker)
        inProc = True
        Try
            bt.dial(GetBTAddress(myDev), (myDevType = "accesspackm") Or (myDevType = "saber6m"))
        Finally
            inProc = False
        End Try
    End Sub
    ''' <summary>
    ''' Owner-draw handler: each item is painted with its own brush, green or dark grey as chosen in
    ''' ScanFWFiles, over a light grey fill when selected. Index is -1 when the list is empty, so
    ''' only the background and focus are drawn.
    ''' </summary>
    Private Sub lFirmwwares_DrawItem(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles lbFirmwares.DrawItem
        ' Draw the background of the ListBox control for each item.
        e.DrawBackground()
        If e.Index >= 0 Then
            If (e.State And DrawItemState.Selected) = DrawItemState.Selected Then
                e.Graphics.FillRectangle(Brushes.LightGray, e.Bounds)
            End If
            e.Graphics.DrawString(lbFirmwares.Items(e.Index).ToString(), e.Font, lbFirmwares.Items(e.Index).brush, New PointF(e.Bounds.X, e.Bounds.Y))
        End If
        e.DrawFocusRectangle()
    End Sub

    ''' <summary>
    ''' Runs on the UI thread after DoWork returns. An empty ConnectedDevice means the dial did not
    ''' connect, and the form is torn down through BugOut. Holding Shift skips the version read.
    ''' Holding Ctrl as well lets a local .hex file be flashed straight away.
    ''' </summary>
    Private Sub bw_ConnectDone(ByVal sender As System.Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles Bw.RunWorkerCompleted
        animating = False
        ping1.Visible = False
        ping2.Visible = False
        ping3.Visible = False
        ping4.Visible = False
        If bt.ConnectedDevice = "" Then
            lConnecting.Visible = False
            pberror.Visible = True
            MsgBox("There was a problem making a connection to the device." & vbCrLf & "You may need to turn it off and on." _
                    , MsgBoxStyle.Exclamation, "Firmware")
            BugOut = True
            Exit Sub
        End If
        Dim v As String
        If My.Computer.Keyboard.ShiftKeyDown = False Then
            lConnecting.Text = "Get FW Ver"
            Dim n As Integer = 0
            ' Seeded with a non-numeric value so the loop below runs at least once.
            v = "fubar"
            bt.sport.NewLine = vbCr
            KeepAwake = True
            ' Up to three attempts, each waiting up to 3000 ms for a reply plus short pauses; the
            ' loop stops at the first numeric reply.
            While myIsNumeric(v) = False And n < 3
                ' fj94 devices outside the melratec family, AirWay, AirWay2 and MaxOut read the
                ' version with doGet(2); all others send "<" and then read "v".
                If ((fj94Micros.Contains(myDevType))) And myDevType.Contains("melratecxl") = False And myDevType <> "AirWay" And myDevType <> "AirWay2" And myDevType <> "MaxOut" And (myDevType.Contains("melratec") = False Or myDevType = "saber6m") Then
                    ' Contains is case-sensitive, so MelratecDX is not caught by the melratec test
                    ' and reads with doGet(2). MelratecSL is absent from fj94Micros and uses the
                    ' "<" then "v" exchange.
                    v = bt.doGet(2, 3000)
                Else
                    bt.SetP("<", "")
                    Wait(100)
                    v = bt.GetP("v", 3000)
                End If
                Wait(100)
                n += 1
            End While
            If myIsNumeric(v) Then
                Try
                    ' The string converts to Single by late conversion; if that fails fwVer
                    ' becomes 0 while mySVer still keeps the text that was read.
                    fwVer = v
                Catch
                    fwVer = 0
                End Try

                mySVer = v
                lFW.Text = "Firmware Version: " & v
                lFW.Visible = True
                lConnecting.Visible = False
            Else
                pberror.Visible = True
                lConnecting.Visible = False
                MsgBox("There was a problem fetching the current firmware version from this device. Try turning it off and back on again.", MsgBoxStyle.Information, "A problem")
                BugOut = True
                pberror.Visible = True
                lConnecting.Visible = False
                Exit Sub
            End If
        Else
            ' With fwVer 0 and mySVer "0", ScanFWFiles lists a file whose version is not above 0,
            ' or one whose second line contains "0". A file above 0 is shown green.
            fwVer = 0
            mySVer = 0
            v = "?"
            ' After a .hex file is picked, ofd.FileName contains ".hex", which every update route
            ' tests to use that file instead of the list selection. Cancelling the picker closes
            ' the form.
            If My.Computer.Keyboard.CtrlKeyDown Then
                ofd.FileName = ""
                ofd.Filter = "hex files (*.hex)|*.hex|All files (*.*)|*.*"
                If ofd.ShowDialog() <> Windows.Forms.DialogResult.OK Then
                    Me.Close()
                Else
                    ' The update runs synchronously here. When it returns, execution continues
                    ' below and the list is still filled before the next Animator tick closes the
                    ' form.
                    pbupdateover_Click(Nothing, Nothing)
                End If
            End If

        End If
        lFW.Text = "Firmware Version: " & v
        lFW.Visible = True
        lConnecting.Visible = False

        ScanFWFiles()

        lAvailable.Visible = True
        lbFirmwares.Visible = True
        cbOldVersions.Visible = True
    End Sub

    ''' <summary>
    ''' Writes one byte; the array has three slots but only index 0 is sent.
    ''' </summary>
    Sub Send(ByVal b As Byte)
        Dim d(2) As Byte
        d(0) = b
        bt.sport.Write(d, 0, 1)
    End Sub
    ''' <summary>
    ''' Returns the next byte, or 0 when the read fails or times out; callers treat 0 as no reply.
    ''' ReadTimeout stays at the last value set.
    ''' </summary>
    Function Rcv(ByVal timeout As Integer) As Integer
        bt.sport.ReadTimeout = timeout
        Try
            Return bt.sport.ReadByte
        Catch ex As Exception
            Return 0
        End Try

    End Function
    ''' <summary>
    ''' Lists .fmx files from firmware\&lt;type&gt; under the program folder; accesspackm and
    ''' saber6m share the folders of accesspack and saber6. A file's first three lines are the
    ''' numeric version, a line searched for the current version text, and a description. The item
    ''' shows "version: description" and keeps the full path. A folder that cannot be read starts
    ''' teardown through BugOut.
    ''' </summary>
    Private Sub ScanFWFiles()

        Dim d As String = Application.StartupPath & "\firmware\" & myDevType
        If myDevType = "accesspackm" Then d = Application.StartupPath & "\firmware\accesspack"
        If myDevType = "saber6m" Then d = Application.StartupPath & "\firmware\saber6"

        Dim di As IO.DirectoryInfo = New IO.DirectoryInfo(d)
        Dim filesFound() As System.IO.FileInfo
        Try
            filesFound = di.GetFiles("*.fmx")
        Catch ex As Exception
            MsgBox("There was a problem scanning for firmware updates. It's not critical, but you should reinstall FSU.", MsgBoxStyle.Information, "FSU problem")
            BugOut = True
            Exit Sub
        End Try
        lbFirmwares.Items.Clear()
        pbUpdate.Visible = False
        pbupdateover.Visible = False
        Dim fi As IO.FileInfo
        Dim ffirm As Single

        For Each fi In filesFound
            Dim x As New IO.StreamReader(fi.FullName)
            Dim zero = x.ReadLine
            Dim Tle = x.ReadLine
            Dim ver As String = x.ReadLine

            ' If the first line is not numeric, ffirm keeps the previous file's value, or 0 for
            ' the first file.
            If myIsNumeric(zero) Then ffirm = zero


            ' A newer file passes only when its second line contains the current version text; an
            ' equal or older file always passes. Newer files are shown green, and the rest appear
            ' in grey only when cbOldVersions is checked. Example: device 1.2 has a file 1.5 whose
            ' second line is "1.0,1.2", which shows green. A file 1.5 with "1.0" stays hidden, and
            ' a file 1.1 shows grey only when old versions are on.
            If (fwVer <= ffirm And Tle.Contains(mySVer)) Or ffirm <= fwVer Then
                If fwVer < ffirm Then
                    lbFirmwares.Items.Add(New MyListItem(zero & ": " & ver, fi.FullName, Brushes.Green))
                ElseIf cbOldVersions.Checked Then
                    lbFirmwares.Items.Add(New MyListItem(zero & ": " & ver, fi.FullName, Brushes.DarkGray))
                End If
            End If
            x.Close()
        Next
    End Sub
    ''' <summary>
    ''' Stops polling and animation, then waits under a wait cursor until any dial in progress
    ''' finishes. Hangup is called only when a device is connected. The ds30 handler added in Load
    ''' is removed so later loader events no longer reach this form.
    ''' </summary>
    Private Sub ManageFirmware_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        KeepAwake = False
        animating = False
        lConnecting.Text = "Cancelling"
        Me.TopLevelControl.Cursor = Cursors.WaitCursor
        While inProc
            Wait(100)
        End While
        Me.TopLevelControl.Cursor = Cursors.Default
        If bt.ConnectedDevice <> "" Then
            bt.Hangup(False)
        End If
        RemoveHandler ds30Loader.clsds30Events.ds30Event, AddressOf ds30LoaderEventHandler
    End Sub

    Private Sub ManageFirmware_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Animator.Enabled = True
        SentTimer.Enabled = False
        ' Routes ds30 Loader progress events to this form's progress bar until it closes.
        AddHandler ds30Loader.clsds30Events.ds30Event, AddressOf ds30LoaderEventHandler

    End Sub

    ''' <summary>
    ''' The update image appears once an item is selected; only a rescan hides it again.
    ''' </summary>
    Private Sub lbFirmwares_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbFirmwares.SelectedIndexChanged
        If lbFirmwares.SelectedItems.Count > 0 Then
            pbUpdate.Visible = True
        End If

    End Sub

    ''' <summary>
    ''' Rebuilds the list so older grey entries are added or dropped; the selection is lost and the
    ''' update images are hidden.
    ''' </summary>
    Private Sub cbOldVersions_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbOldVersions.CheckedChanged
        ScanFWFiles()

    End Sub

    ''' <summary>
    ''' Flashes the chosen image. pbupdateover shows only while the pointer is over pbUpdate, which
    ''' appears after a selection, so a selected item normally exists; the Ctrl path in
    ''' bw_ConnectDone calls this directly with a .hex file instead. Each route leaves its outcome
    ''' in DialogResult for the shared tail below, and BugOut then closes the form.
    ''' </summary>
    Private Sub pbupdateover_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbupdateover.Click

        Dim fwrdr As IO.StreamReader
        Dim btbfr(70) As Byte
        KeepAwake = False

        ' Hides the selection controls so a second update cannot start while this one runs.
        cbOldVersions.Visible = False
        pbUpdate.Visible = False
        pbupdateover.Visible = False
        lbFirmwares.Visible = False
        lAvailable.Visible = False


        If myDevType = "MelratecSL" Then
            Dim path As String
            If ofd.FileName.Contains(".hex") Then
                path = "whatever"
                lConnecting.Visible = False
            Else
                ' The item's value is the .fmx full path; the upgrade routines swap its extension
                ' for .hex.
                path = lbFirmwares.SelectedItems(0).value
            End If
            If MZ32Upgrade(path) Then
                Me.DialogResult = Windows.Forms.DialogResult.OK
            Else
                Me.DialogResult = Windows.Forms.DialogResult.Cancel
            End If
            ' melratec, AirWay and MaxOut are excluded by name because the substring test matches
            ' them inside melratecxl, AirWay2 and MaxOutDX. Devices not taken here use the
            ' byte-level protocol below.
        ElseIf (fj94Micros.Contains(myDevType)) And myDevType <> "melratec" And myDevType <> "AirWay" And myDevType <> "MaxOut" Then
            Dim path As String
            If ofd.FileName.Contains(".hex") Then
                path = "whatever"
                lConnecting.Visible = False
            Else
                path = lbFirmwares.SelectedItems(0).value
            End If
            If myDevType = "WiLoad" Then
                bt.sport.WriteLine("")
                Wait(500)
                bt.sport.WriteLine("")
                Wait(500)
            End If
            If fjUpgrade(path) Then
                Me.DialogResult = Windows.Forms.DialogResult.OK
            Else
                Me.DialogResult = Windows.Forms.DialogResult.Cancel
            End If
        Else

            ' Byte protocol for devices outside both loaders. The .fmx file's first three lines
            ' are headers, and each remaining line holds space-separated hex bytes sent as one
            ' frame.
            pb.Value = 0
            pb.Visible = True
            warn1.Visible = True
            warn2.Visible = True

            ' Priority is put back to Normal on every exit from this branch, including the open
            ' failure just below.
            Threading.Thread.CurrentThread.Priority = ThreadPriority.BelowNormal
            Me.TopLevelControl.Cursor = Cursors.WaitCursor

            Wait(200)
            bt.Flush()

            Try
                fwrdr = New IO.StreamReader(lbFirmwares.SelectedItems(0).value.ToString())
            Catch ex As Exception
                MsgBox("Unable to open firmware file")
                Me.TopLevelControl.Cursor = Cursors.Default
                Threading.Thread.CurrentThread.Priority = ThreadPriority.Normal
                pb.Visible = False
                warn1.Visible = False
                warn2.Visible = False
                Me.DialogResult = Windows.Forms.DialogResult.Cancel
                Exit Sub
            End Try

            ' The first header, the version, is appended to the label; the next two header lines
            ' are read only to skip them.
            lFW.Text = lFW.Text & "-> " & fwrdr.ReadLine
            Dim v As String = fwrdr.ReadLine
            Dim d As String = fwrdr.ReadLine

            Application.DoEvents()
            ' The bytes 13, 13, 42, 13 match the "0d;2a;0d" reset sequence used in fjUpgrade, with
            ' one extra leading 13.
            Send(13)
            bt.Flush()
            Wait(1)
            Send(13)
            bt.Flush()
            Wait(1)
            Send(42)
            bt.Flush()
            Wait(1)
            Send(13)
            Application.DoEvents()

            bt.Flush()
            Wait(20)

            Dim j As Integer
            j = 1
            ' Sends 193 and reads with a 350 ms timeout, up to 800 times, about 280 s in the worst
            ' case, until the device answers 65. A following 75 is then required before any data
            ' is sent. Without it nothing is sent and DialogResult keeps its earlier value, so the
            ' tail reports an error.
            Do
                Send(193)
                If Rcv(350) = 65 Then Exit Do
                j += 1
            Loop While j <= 800
            If j >= 800 Then
                MsgBox("Error connecting to device")
                Me.DialogResult = Windows.Forms.DialogResult.Cancel
            Else
                Application.DoEvents()
                If Rcv(350) = 75 Then
                    Wait(100)
                    Dim linecount As Integer = 0
                    Dim i As Integer
                    Dim c As Integer
                    Dim tx() As String

                    Application.DoEvents()

                    ' For each frame, a 75 reply accepts it, 0 or no reply aborts, and any other
                    ' byte resends the same frame, with at most seven sends per line.
                    Do While fwrdr.EndOfStream = False
                        tx = fwrdr.ReadLine.Split(" ")
                        j = 0
                        Do
                            j += 1

                            ' btbfr holds 71 bytes, so a line may carry at most 71 tokens.
                            For i = 0 To tx.Length - 1
                                btbfr(i) = hex2bin(tx(i))
                            Next

                            bt.sport.Write(btbfr, 0, tx.Length)
                            bt.Flush()
                            ' The percentage uses the underlying stream position, which
                            ' StreamReader moves ahead in buffered chunks. Example: position 5000
                            ' of 20000 bytes gives 25.
                            c = fwrdr.BaseStream.Position * 100 / fwrdr.BaseStream.Length
                            If c <= pb.Maximum Then pb.Value = c
                            Application.DoEvents()

                            c = Rcv(350)

                        Loop Until c = 0 Or c = 75 Or j > 6

                        ' An abort closes the reader, sets Cancel and leaves the line loop; the
                        ' reader is closed again just below.
                        If c = 0 Or j > 6 Then
                            MsgBox("Update timed out")
                            fwrdr.Close()
                            Me.DialogResult = Windows.Forms.DialogResult.Cancel
                            Exit Do
                        End If

                        linecount = linecount + 1
                    Loop

                    Application.DoEvents()
                    fwrdr.Close()
                    bt.Flush()
                    ' OK is set only when no frame aborted with Cancel.
                    If Me.DialogResult <> Windows.Forms.DialogResult.Cancel Then Me.DialogResult = Windows.Forms.DialogResult.OK
                End If
            End If
        End If
        ' Shared tail for all three routes: it reports the result held in DialogResult.
        pb.Visible = False
        warn1.Visible = False
        warn2.Visible = False
        Threading.Thread.CurrentThread.Priority = ThreadPriority.Normal
        lComplete.Visible = True
        lLike.Visible = True
        If Me.DialogResult = Windows.Forms.DialogResult.OK Then
            lLike.Visible = True
            lComplete.Visible = True
            Application.DoEvents()
            MsgBox("You should power cycle the device before connecting.", MsgBoxStyle.Information, "Firmware")
        Else
            pberror.Visible = True
            lLike.Visible = False
            lComplete.Visible = False
            lConnecting.Visible = False
            Application.DoEvents()
            MsgBox("An error occured updating firmware. Power cycle the device and check that it is still functioning before continuing.", MsgBoxStyle.Exclamation, "Firmware")
        End If
        ' Set after every route, so the next Animator tick calls Hangup and closes the form.
        BugOut = True

    End Sub

    ''' <summary>
    ''' pbupdateover covers pbUpdate while the pointer is over it, and clicks land on pbupdateover.
    ''' </summary>
    Private Sub pbupdateover_unHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles pbupdateover.MouseLeave
        pbupdateover.Visible = False
    End Sub

    Private Sub pbupdate_Hover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbUpdate.MouseEnter
        pbupdateover.Visible = True
        pbupdateover.BringToFront()
    End Sub

    ''' <summary>
    ''' writeFlashProgress resets pb's Value and sets its range from data1 and data2.
    ''' writeEepromProgress writes data1 only while it is below Maximum, so no assignment goes out
    ''' of range. busyInfo and writeEepromReady hide pb, and other statuses do nothing.
    ''' </summary>
    Private Sub ds30LoaderEventHandler(ByVal obj As Object, ByVal e As ds30Loader.clsds30EventArgs)
        Select Case (e.status)
            Case ds30Loader.clsds30EventArgs.StatusType.debug

            Case ds30Loader.clsds30EventArgs.StatusType.busyInfo
                If TypeOf (e.data1) Is Boolean Then
                    Dim userInteraction As Boolean
                    userInteraction = CBool(e.data1)
                End If
                pb.Visible = False

            Case (ds30Loader.clsds30EventArgs.StatusType.writeEepromProgress)
                Dim progress As Integer
                progress = CInt(e.data1)
                If progress < pb.Maximum Then pb.Value = progress
            Case (ds30Loader.clsds30EventArgs.StatusType.writeEepromReady)

                pb.Value = 0
                pb.Visible = False

            Case (ds30Loader.clsds30EventArgs.StatusType.writeFlashProgress)
                Dim minimum As Integer
                Dim maximum As Integer

                minimum = CInt(e.data1)
                maximum = CInt(e.data2)

                pb.Value = 0
                pb.Minimum = minimum
                pb.Maximum = maximum
                pb.Visible = True

            Case (ds30Loader.clsds30EventArgs.StatusType.writeFlashReady)
            Case Else

        End Select

    End Sub

    ''' <summary>
    ''' Flashes MelratecSL through MZ32_Bootloader on the existing port. A boot-info reply must
    ''' report "1.4" within three tries. The hex is then loaded, flash is erased and programmed with
    ''' pb showing GetProgress, and the device is told to jump to its application. Every failure
    ''' closes the port and returns False, and the caller turns the result into DialogResult.
    ''' </summary>
    Public Function MZ32Upgrade(ByRef fwPath As String) As Boolean
        Dim binPath As String = System.IO.Path.GetDirectoryName(Process.GetCurrentProcess().MainModule.FileName)
        warn1.Visible = True
        warn2.Visible = True
        Dim myPath As String
        If ofd.FileName.Contains(".hex") Then
            myPath = ofd.FileName
            lFW.Text = "Custom hex"
        Else
            ' Removes the last four characters and appends .hex, so fw12.fmx becomes fw12.hex in
            ' the same folder; this assumes a four-character extension.
            myPath = fwPath.Substring(0, fwPath.Length - 4) & ".hex"
            ' Appends the first space-separated word of the item text. Example: "1.5: Release"
            ' gives "Firmware Version: 1.2 -> 1.5:".
            lFW.Text = lFW.Text & " -> " & lbFirmwares.SelectedItems(0).text.ToString.Split(" ")(0)
        End If

        Dim mz32 As MZ32_Bootloader = New MZ32_Bootloader(bt.sport)
        Wait(500)
        Dim [try] As Integer = 0
        ' Each try sends READ_BOOT_INFO and pauses 200 ms before VerStr is checked.
        While [try] < 3
            mz32.SendCommand(READ_BOOT_INFO, 30, 200)
            Wait(200)
            If mz32.VerStr = "1.4" Then
                Exit While
            End If
            [try] += 1
        End While

        If mz32.VerStr <> "1.4" Then
            MsgBox("Error connecting to the update service", MsgBoxStyle.Exclamation, "Error")
            mz32.ClosePort()
            Return False
        End If

        If mz32.LoadHexFile(myPath) = False Then
            MsgBox("Hmm, that firmware file looks odd!", MsgBoxStyle.Exclamation, "Error")
            mz32.ClosePort()
            Return False
        End If

        mz32.SendCommand(ERASE_FLASH, 3, 5000)
        ' The erase wait ends at the erase reply or when its retries are used up (GetProgress 0);
        ' the write wait ends when every frame is acknowledged or the device stops acknowledging.
        While mz32.flashErased = False And mz32.GetProgress(0, 100) > 0
            Wait(100)
        End While
        Wait(100)

        mz32.SendCommand(PROGRAM_FLASH, 3, 500)
        pb.Visible = True
        ' Polls every 500 ms and copies GetProgress into pb until the write completes or the
        ' device times out.
        While mz32.flashWritten = False And mz32.deviceTimedOut = False
            pb.Value = mz32.GetProgress(0, 100)
            Wait(500)
        End While
        pb.Visible = False
        If mz32.deviceTimedOut Then
            mz32.ClosePort()
            Return False
        End If
        MsgBox("!!Woo bloody hoo!!", MsgBoxStyle.Information, "lalala")

        ' Only reached after a successful write; the port is closed 100 ms after the jump command.
        mz32.SendCommand(JMP_TO_APP, 1, 500)
        Wait(100)
        mz32.ClosePort()
        Return True
    End Function
    ''' <summary>
    ''' Flashes through ds30 Loader. The library is initialised once, guarded by ds30InitDone. The
    ''' routine then picks the part, parses the hex with the bootloader layout, configures the reset
    ''' over the existing port, and writes synchronously. Init, device and parse failures show a
    ''' message and return False. A failed write returns False quietly, and the caller's tail
    ''' reports it.
    ''' </summary>
    Public Function fjUpgrade(ByRef fwPath As String) As Boolean
        Dim _84 As Boolean = False
        Dim binPath As String = System.IO.Path.GetDirectoryName(Process.GetCurrentProcess().MainModule.FileName)


        'Perform one-time ds30Loader initialization...
        Dim initError As Boolean = False
        warn1.Visible = True
        warn2.Visible = True
        If ds30InitDone = False Then

            ds30Loader.clsds30Loader.Initialize(binPath, 0, initError)

            If (initError) Then
                MessageBox.Show("Failed to initialize ds30 Loader.", "", _
                    MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Me.Cursor = Cursors.Default
                Return False
            End If
            ds30InitDone = True
        End If

        Me.Cursor = Cursors.WaitCursor

        'Specify the target device...
        Dim ds30LoaderDevice As ds30Loader.clsds30Device
        ' Contains("melratecxl") matches melratecxl and melratecxl2; they get the J10 part, every
        ' other device here the J94 part, flagged by _84.
        If myDevType.Contains("melratecxl") Then
            ' Contains("melratecxl") covers melratecxl and melratecxl2.
            ds30LoaderDevice = ds30Loader.clsds30DeviceDb.DeviceGet(("pic18FJ67J10"))
        Else
            ds30LoaderDevice = ds30Loader.clsds30DeviceDb.DeviceGet(("pic18FJ67J94"))
            _84 = True
        End If

        If (ds30LoaderDevice Is Nothing) Then
            MessageBox.Show("Unknown device, write aborted.", "", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

            Me.Cursor = Cursors.Default
            Return False

        Else
            'Download contents of selected HEX file...
            Dim ds30LoaderHex As ds30Loader.clsds30Hex
            Dim hexPath As String
            If ofd.FileName.Contains(".hex") Then
                hexPath = ofd.FileName
                lFW.Text = "Custom hex"
            Else
                hexPath = fwPath.Substring(0, fwPath.Length - 4) & ".hex"
                lFW.Text = lFW.Text & " -> " & lbFirmwares.SelectedItems(0).text.ToString.Split(" ")(0)
            End If
            ds30LoaderHex = New ds30Loader.clsds30Hex(hexPath)

            Dim parseOk As Boolean = False
            Dim parseSettings As New ds30Loader.clsds30ParseSettings
            parseSettings.device = ds30LoaderDevice
            parseSettings.addChecksum = False
            parseSettings.allowBlOverwrite = False
            parseSettings.dontWriteEmptyPages = False
            parseSettings.noGotoBl = False
            parseSettings.noGotoUserApp = False
            parseSettings.writeConfigs = False
            ' Bootloader placement and size here must agree with customBlPlacementP and
            ' customBlSizeP in the loader settings below; melratecxl parts use the loader defaults
            ' in both places.
            If myDevType.Contains("melratecxl") = False Then
                parseSettings.blPlacementP = &H3
                parseSettings.blSizeP = &H3
            End If

            ds30LoaderHex.ParseHexFile(parseSettings, False, 0, parseOk)

            If (parseOk = False) Then
                MessageBox.Show("There was something wrong with the firmware file." & vbCrLf & "Its not a big deal but you can't update this device right now.", "", _
                    MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Me.Cursor = Cursors.Default
                Return False
            End If

            'Configure ds30Loader...
            Dim ds30LoaderSettings As New ds30Loader.clsds30Settings

            ' Settings below use timeouts in milliseconds: 10000 for hello, 2000 per reply, and
            ' polling every 500.
            ds30Loader.clsds30Base.debugMode = True
            ds30LoaderSettings.writeFlash = True
            If myDevType.Contains("melratecxl") = False Then
                ds30LoaderSettings.customBl = True
                ds30LoaderSettings.customBlPlacementP = &H3
                ds30LoaderSettings.customBlSizeP = &H3
            End If
            ds30LoaderSettings.dontWriteEmptyPages = True
            ds30LoaderSettings.helloTimeout = 10000
            ds30LoaderSettings.polltime = 500
            ds30LoaderSettings.timeout = 2000
            ds30LoaderSettings.portOpenDelay = 0
            ds30LoaderSettings.resetRts = True
            ds30LoaderSettings.resetDtr = True
            ' Later assignments win. The base is 350; Shift gives 500 and Ctrl 1500. Every J94
            ' part is then forced to 1500, AirWay2 goes back to 500, and Saber6 and WiLoad end at
            ' 2000. Example: AirWay2 with Ctrl held ends at 500, so Shift and Ctrl only matter for
            ' the melratecxl parts.
            ds30LoaderSettings.resetTime = 350
            If My.Computer.Keyboard.ShiftKeyDown Then
                ds30LoaderSettings.resetTime = 500
            End If
            If My.Computer.Keyboard.CtrlKeyDown Then
                ds30LoaderSettings.resetTime = 1500
            End If
            If _84 = True Then ds30LoaderSettings.resetTime = 1500
            If myDevType.Contains("AirWay2") Then ds30LoaderSettings.resetTime = 500
            ds30LoaderSettings.resetCommand = True
            ' The reset sequence is sent at 115200 baud; Saber6 and WiLoad instead send "2a;0d" at
            ' 9600.
            ds30LoaderSettings.resetCommandSequence = "0d;2a;0d"
            ds30LoaderSettings.resetBaudRate = 115200
            If myDevType = "Saber6" Or myDevType = "WiLoad" Then
                ds30LoaderSettings.portOpenDelay = 0
                ds30LoaderSettings.resetBaudRate = 9600
                ds30LoaderSettings.resetCommandSequence = "2a;0d"
                ds30LoaderSettings.resetTime = 2000
            End If
            ds30LoaderSettings.activateDtr = True
            ds30LoaderSettings.activateRts = True

            'Use existing serial port...
            ds30LoaderSettings.portObject = bt.sport

            'Don't throw another thread...
            ds30Loader.clsds30Loader.separateThread = False


            'Write to device...
            Dim writeSucceeded As Boolean = False

            ds30Loader.clsds30Loader.WriteDevice(ds30LoaderDevice, ds30LoaderHex, _
                ds30LoaderSettings, 0, writeSucceeded)
            ' After the write the port is reopened if it is closed, whatever the outcome.
            If bt.sport.IsOpen = False Then bt.sport.Open()
            If (writeSucceeded = False) Then
                Me.Cursor = Cursors.Default
                Return False
            End If


            Return True

        End If
    End Function

    ''' <summary>
    ''' Polls apgw and wapgw with doGet(3) and Saber6 with doGet(2), only while KeepAwake is set;
    ''' other device types receive nothing.
    ''' </summary>
    Private Sub SentTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SentTimer.Tick
        If myDevType = "apgw" And KeepAwake Then
            bt.doGet(3, 1500)
        End If
        If myDevType = "wapgw" And KeepAwake Then
            bt.doGet(3, 1500)
        End If
        If myDevType = "Saber6" And KeepAwake Then
            bt.doGet(2, 1500)
        End If
    End Sub
End Class
