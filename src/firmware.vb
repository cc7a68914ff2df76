' Runs a firmware update when bUpdate is clicked, taking one of two paths. If Connect2 reports
' isXL or isJ94, fjUpgrade hands the hex file to the ds30Loader library. ds30LoaderEventHandler,
' registered on load, mirrors that library's progress events into pb. Other devices get a
' hand-built exchange over bt.sport: a wake sequence, a probe that expects 'A', then a 'K'
' acknowledgment. After that, each text line of the file goes out as raw bytes and must be
' answered with 'K'. Send and Rcv are the one-byte write and the timed one-byte read that this
' exchange is built on.
Imports System.Windows.Forms
Imports System.Threading
Imports System.IO
Imports System.IO.Ports
Imports ds30Loader.clsds30Loader
Imports ds30Loader.clsds30Base
Imports ds30Loader


Public Class firmware


    ''' <summary>
    ''' Only the first element of the three-byte array is written, so each call puts exactly one
    ''' byte on bt.sport.
    ''' </summary>
    Public Sub Send(ByVal b As Byte)
        Dim temp(2) As Byte
        temp(0) = b
        bt.sport.Write(temp, 0, 1)
    End Sub

    ''' <summary>
    ''' Blocks for up to timeout milliseconds for one byte. Any exception, a timeout included,
    ''' yields 0, so callers treat 0 as no reply; a received zero byte looks the same.
    ''' </summary>
    Public Function Rcv(ByVal timeout As Integer) As Integer
        bt.sport.ReadTimeout = timeout
        Try
            Rcv = bt.sport.ReadByte()
        Catch ex As Exception
            Rcv = 0
        End Try
    End Function


    ''' <summary>
    ''' The form starts with pb and both warnings hidden, and it subscribes to the shared ds30Loader
    ''' event so that library progress reaches this form.
    ''' </summary>
    Private Sub Firmware_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        pb.Visible = False
        warn1.Visible = False
        warn2.Visible = False
        ' register ds30Loader events
        AddHandler clsds30Events.ds30Event, AddressOf ds30LoaderEventHandler
    End Sub

    Private Sub bUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bUpdate.Click
        Dim num As Integer
        Dim sr As StreamReader
        Dim line() As String

        ' The indices run from 0 to 70, so one file line can carry at most 71 space-separated
        ' tokens.
        Dim buffer(70) As Byte
        Dim reply As Integer
        Dim progress As Integer

        'new code for ds30Loader verying new logger types
        If My.Forms.Connect2.isXL = True Or My.Forms.Connect2.isJ94 Then
            ' using ds30Loader, share the same code base for xL devices
            Dim result As Boolean

            ' The Boolean from fjUpgrade becomes the dialog result here. On success fjUpgrade has
            ' already closed the form.
            result = fjUpgrade(filename.Text)
            If result = True Then
                Me.DialogResult = Windows.Forms.DialogResult.OK
            Else
                Me.DialogResult = Windows.Forms.DialogResult.Cancel
            End If

            pb.Visible = False
            warn1.Visible = False
            warn2.Visible = False
            Exit Sub
        End If

        ' old code for older less evolved logger types
        pb.Value = 0
        pb.Visible = True
        warn1.Visible = True
        warn2.Visible = True

        ' Priority is lowered for the current thread during the transfer. Each exit path below
        ' sets it back to Normal, together with the cursor and the hidden controls.
        Thread.CurrentThread.Priority = ThreadPriority.BelowNormal

        Me.TopLevelControl.Cursor = Cursors.WaitCursor

        Wait(200)
        bt.Flush()

        Try
            sr = New StreamReader(filename.Text)
        Catch
            MsgBox("Unable to open firmware file")
            Thread.CurrentThread.Priority = ThreadPriority.Normal
            Me.TopLevelControl.Cursor = Cursors.Default
            pb.Visible = False
            warn1.Visible = False
            warn2.Visible = False
            Exit Sub
        End Try

        'Jump to end of header info and begin reading file
        sr.ReadLine()
        sr.ReadLine()
        Application.DoEvents()

        'set vars and start loading
        Send(&HD)
        ' The bytes 0D, 0D, 2A, 0D go out one at a time, each followed by a flush and a 1 ms wait.
        ' The last three match the resetCommandSequence that fjUpgrade gives ds30Loader.
        bt.Flush()
        Wait(1)
        Send(&HD)
        bt.Flush()
        Wait(1)
        Send(&H2A)
        bt.Flush()
        Wait(1)
        Send(&HD)

        Application.DoEvents()
        bt.Flush()
        ' There are up to eight probes, each waiting 350 ms for 'A', so the worst case is about 8
        ' × 350 = 2.8 s. If no probe succeeds, the loop ends with num = 9, which the check below
        ' catches.
        For num = 1 To 8
            'attempt to connect
            Send(&HC1)          'get version
            bt.Flush()
            reply = Rcv(350)
            If reply = Asc("A") Then Exit For
        Next

        If num > 8 Then
            MsgBox("Error connecting to device")
            sr.Close()
            pb.Visible = False
            warn1.Visible = False
            warn2.Visible = False
            Me.TopLevelControl.Cursor = Cursors.Default
            Thread.CurrentThread.Priority = ThreadPriority.Normal
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
            Me.Close()
            Exit Sub
        End If
        Application.DoEvents()

        ' After 'A', a second byte 'K' must arrive within 350 ms before any file data is sent. Any
        ' other reply falls through to the Else branch.
        reply = Rcv(350)
        If reply = Asc("K") Then    'Wait for the AVR to respond with a 'K')
            Wait(100)

            Dim i As Integer = 0
            Application.DoEvents()
            Do Until sr.EndOfStream
                'Read line and store bytes
                line = sr.ReadLine.Split(" "c)
                ' num now counts send attempts for this line. The same bytes are resent while the
                ' reply is neither 0 nor 'K'. Sending stops after the seventh attempt, because num
                ' > 6 then holds.
                num = 0
                Do
                    num += 1
                    For pp = 0 To line.Length - 1
                        ' Each token becomes one byte of buffer, so line.Length is also the number
                        ' of bytes written.
                        buffer(pp) = hex2bin(line(pp))
                    Next
                    bt.sport.Write(buffer, 0, line.Length)
                    bt.Flush()
                    ' This is the percentage of the file the reader has consumed; for example,
                    ' position 5,000 of 20,000 bytes gives 25. StreamReader reads ahead in blocks,
                    ' so this value advances in steps rather than once per line.
                    progress = sr.BaseStream.Position * 100 / sr.BaseStream.Length
                    ' The guard keeps the value from going past pb.Maximum.
                    If progress <= pb.Maximum Then pb.Value = progress
                    Application.DoEvents()
                    reply = Rcv(350)
                Loop Until reply = 0 Or reply = Asc("K") Or num > 6

                ' Only 'K' counts as acceptance. A timeout (0), or seven replies that are not 'K',
                ' abort the whole update.
                If reply <> Asc("K") Then
                    MsgBox("Update timed out")
                    sr.Close()
                    pb.Visible = False
                    warn1.Visible = False
                    warn2.Visible = False
                    Me.TopLevelControl.Cursor = Cursors.Default
                    Thread.CurrentThread.Priority = ThreadPriority.Normal
                    Me.DialogResult = Windows.Forms.DialogResult.Cancel
                    Me.Close()
                    Exit Sub
                End If
                i += 1
            Loop
            Application.DoEvents()
            sr.Close()

            '*Finish Load Code*
            For num = 1 To 5
                ' Five one-second waits follow the last line. Each one nudges pb up by 5 while it
                ' is more than 5 below Maximum.
                Wait(1000)
                If pb.Value < pb.Maximum - 5 Then pb.Value += 5
            Next

            bt.Flush()
            pb.Visible = False
            warn1.Visible = False
            warn2.Visible = False

            Me.TopLevelControl.Cursor = Cursors.Default
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Thread.CurrentThread.Priority = ThreadPriority.Normal
            Me.Close()

        Else
            ' This branch is reached when the device answered 'A' but not 'K'. Unlike the other
            ' failure exits, it does not call Me.Close.
            Me.TopLevelControl.Cursor = Cursors.Default
            MsgBox("Unable to begin update. Reset logger.")
            sr.Close()
            pb.Visible = False
            warn1.Visible = False
            warn2.Visible = False
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
            Thread.CurrentThread.Priority = ThreadPriority.Normal
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bCancel.Click
        ' throw back to connect menu if user declines
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    ' this procedure recieves events from ds30Loader
    Private Sub ds30LoaderEventHandler(ByVal obj As Object, ByVal e As ds30Loader.clsds30EventArgs)
        Dim tmpInt As Integer
        Dim tmpInt2 As Integer

        ' Status types other than the four listed return without touching pb.
        Select Case e.status
            Case clsds30EventArgs.StatusType.deviceUnlockedWithErrors
                If TypeOf (e.data1) Is Boolean Then

                    tmpInt = CBool(e.data1)
                End If
                ' An unlock with errors hides pb.
                pb.Visible = False
            Case clsds30EventArgs.StatusType.progressUpdate
                ' a progress bar update event
                tmpInt = CInt(e.data1)
                ' Values at or above Maximum are dropped rather than assigned, so pb keeps its
                ' last value.
                If tmpInt < pb.Maximum Then
                    pb.Value = tmpInt
                End If
            Case clsds30EventArgs.StatusType.progressDone
                ' a progress bar update event
                pb.Value = 0
                pb.Visible = False
            Case clsds30EventArgs.StatusType.progressStart
                ' event sent when progress bar starts counting
                tmpInt = CInt(e.data1)
                tmpInt2 = CInt(e.data2)
                ' Value is reset first, then data1 and data2 become the new Minimum and Maximum.
                pb.Value = 0
                pb.Minimum = tmpInt
                pb.Maximum = tmpInt2
                pb.Visible = True
            Case Else
                Exit Sub
        End Select
    End Sub

    Public Function fjUpgrade(ByRef fwPath As String) As Boolean
        Dim codeBaseDir As String
        Dim success As Boolean

        'get codebase of the application
        codeBaseDir = Path.GetDirectoryName(System.Diagnostics.Process.GetCurrentProcess.MainModule.FileName)

        ' start ds30Loader
        success = False

        warn1.Visible = True
        warn2.Visible = True
        ' Initialization is guarded by ds30InitDone. The outcome comes back in success, and the
        ' flag is set only when that is True, so a failed start is tried again on the next call.
        If ds30InitDone = False Then
            ds30Loader.clsds30Loader.Initialize(codeBaseDir, 0, success)
            ' check to make sure the DLL successfully loaded before continuing (could fail if missing files or Windows XP<SP2)
            If success = False Then
                MessageBox.Show("Failed to initialize ds30 Loader.", "", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Me.Cursor = Cursors.Default
                Return False
            End If
            ds30InitDone = True
        End If

        ' change cursor
        Me.Cursor = Cursors.WaitCursor

        Dim device As ds30Loader.clsds30Device
        'select case device type code from file or dialog (we assume fj here)
        If My.Forms.Connect2.isJ94 Then
            ' Only two device names are looked up: isJ94 picks pic18FJ67J94, and anything else
            ' picks pic18FJ67J10.
            device = clsds30DeviceDb.DeviceGet("pic18FJ67J94")
        Else
            device = clsds30DeviceDb.DeviceGet("pic18FJ67J10")
        End If
        ' if device is not found, abort (should never happen in our situation)
        If device Is Nothing Then
            MessageBox.Show("Unknown device, write aborted.", "", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Me.Cursor = Cursors.Default
            Return False
        End If


        '
        'load HEX file
        '

        ' tell ds30Loader to load the HEX file
        Dim hexfile As clsds30Hex
        hexfile = New ds30Loader.clsds30Hex(fwPath)
        Dim parseOk As Boolean = False

        ' parse HEX file
        Dim settings As ds30Loader.clsds30ParseSettings
        settings = New ds30Loader.clsds30ParseSettings
        settings.device = device
        settings.addChecksum = False
        settings.allowBlOverwrite = False
        settings.dontWriteEmptyPages = False
        settings.noGotoBl = False

        settings.noGotoUserApp = False
        settings.writeConfigs = False

        If My.Forms.Connect2.isJ94 Then
            ' For J94, the same placement and size of 3 set here are given again as
            ' customBlPlacementP and customBlSizeP in the write settings below.
            settings.blPlacementP = 3
            settings.blSizeP = 3
        End If

        ' The result of the parse is read back from parseOk.
        hexfile.ParseHexFile(settings, False, 0, parseOk)

        ' verify parse of HEX file worked
        If parseOk = False Then
            MessageBox.Show("Parse of hex file failed, write aborted.", "", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Me.Cursor = Cursors.Default
            Return False
        End If


        '
        ' program the file
        '

        Dim settings2 As ds30Loader.clsds30Settings
        settings2 = New ds30Loader.clsds30Settings
        clsds30Base.debugMode = True

        settings2.writeFlash = True

        If My.Forms.Connect2.isJ94 Then
            settings2.customBl = True
            settings2.customBlPlacementP = 3
            settings2.customBlSizeP = 3
        End If


        settings2.dontWriteEmptyPages = True
        settings2.helloTimeout = 10000          ' overwrite default timeout!
        settings2.polltime = 500                ' add higher polltime value than the 100 default, since other settings reset or change the bt chip state
        settings2.timeout = 2000                ' overwrite default timeout!
        settings2.portOpenDelay = 0             ' don't delay after openning port before talking
        settings2.resetRts = True
        settings2.resetDtr = True
        settings2.resetTime = 350
        ' Later checks override earlier ones. resetTime is 350 ms by default, 500 with Shift held,
        ' and 1500 with Ctrl held, even if Shift is held too. For J94 it is always 1500.
        If My.Computer.Keyboard.ShiftKeyDown = True Then
            settings2.resetTime = 500
        End If
        If My.Computer.Keyboard.CtrlKeyDown = True Then
            settings2.resetTime = 1500
        End If
        If My.Forms.Connect2.isJ94 Then
            settings2.resetTime = 1500
        End If

        settings2.resetCommand = True
        settings2.resetCommandSequence = "0d;2a;0d"
        settings2.resetBaudRate = 115200
        settings2.activateDtr = True
        settings2.activateRts = True

        ' add notice of current Serial port if choosen to be used (serial media active?)
        settings2.portObject = bt.sport


        ' write device
        separateThread = False
        Dim loaderOk As Boolean = False
        ' The write runs with device, hexfile and settings2, and loaderOk is read afterward to
        ' decide the result.
        WriteDevice(device, hexfile, settings2, 0, loaderOk)

        ' error conditions return back
        If loaderOk = False Then
            Me.Cursor = Cursors.Default
            Return False
        End If

        Me.Cursor = Cursors.Default
        pb.Visible = False
        warn1.Visible = False
        warn2.Visible = False

        ' On success the form closes itself here, before bUpdate_Click sets DialogResult to OK.
        Me.Close()

        Return True
    End Function

End Class
