' Drives a serial-attached Bluetooth modem with text commands. It finds the modem at construction,
' discovers and names nearby radios, dials one over RFCOMM, and then reads and writes parameters
' on the connected device. Every method shares one SerialPort, sport, and the response field.
' Find_Dongle must have succeeded in the constructor before other calls make sense. dial sets
' ConnectedDevice, and doGet, doSet and GetP refuse to act while it is empty. testReady and Hangup
' work as a recovery pair: when the modem doesn't answer, a forced hangup is tried and readiness
' is checked again. Two small classes at the end hold a point/calibration pair and order such
' pairs for sorting.
Imports Microsoft.Win32
Imports System.IO.Ports
Public Class JALNOLORBlue
    Public sport As SerialPort
    ''' <summary>
    ''' Filled by discover with address text; LookupName later rewrites an entry as "ADDRESS name",
    ''' keeping the address in the first 17 characters that dial uses.
    ''' </summary>
    Public radios As New ArrayList
    Public portID As String
    Private response As String
    ''' <summary>
    ''' Counts doGet replies that lack '@'. It is reset only when a reply containing '=' arrives,
    ''' and once it passes 10 the connection is torn down.
    ''' </summary>
    Private errCnt As Integer = 0
    ''' <summary>
    ''' Empty means no link. Only a successful dial sets it; Hangup, doGet and GetP clear it.
    ''' </summary>
    Public ConnectedDevice As String
    Public Link2Found As Boolean = False




    ''' <summary>
    ''' The 1 s timeout or any read error yields "*", the same failure sentinel that doGet and GetP
    ''' return.
    ''' </summary>
    Public Function ReadLn() As String
        sport.ReadTimeout = 1000
        Try
            ReadLn = sport.ReadLine()
        Catch
            ReadLn = "*"
        End Try
    End Function

    ''' <summary>
    ''' Probes COM i at 115200 first; if "SET" gets a non-empty line back, the modem is told to
    ''' switch to 230400 and the port is reopened at that rate. If that probe fails, a second try at
    ''' 230400 covers a modem already running there. On success the port stays open at 230400; on
    ''' failure it is closed.
    ''' </summary>
    Private Function test4dongle(i As Integer) As Boolean
        sport.PortName = "COM" & i
        sport.BaudRate = 115200
        sport.RtsEnable = True
        sport.ReadTimeout = 1000
        sport.WriteTimeout = 1000
        sport.ReadBufferSize = 100000
        Try
            sport.Open()
            Wait(500)
            ' Dropping buffered input makes the following ReadLine see the reply to SET rather
            ' than earlier output.
            sport.DiscardInBuffer()
            sport.WriteLine("SET")
            ' With no device, ReadLine throws after 1 s and control falls to the Catch, then on to
            ' the 230400 attempt.
            If sport.ReadLine() <> "" Then
                sport.WriteLine(" ")
                Wait(100)
                sport.WriteLine("set control baud 230400,8n1")
                Wait(100)
                ' The host side must close and reopen for the new rate to take effect, and only
                ' after the modem has been told to change.
                sport.Close()

                sport.BaudRate = 230400
                sport.Open()
                test4dongle = True
                Exit Function
            Else
                sport.Close()
            End If
        Catch ex As Exception
            If sport.IsOpen Then sport.Close()
        End Try
        If sport.IsOpen Then sport.Close()
        sport.BaudRate = 230400
        Try
            sport.Open()
            Wait(500)
            sport.DiscardInBuffer()
            sport.WriteLine("SET")
            If sport.ReadLine() <> "" Then
                test4dongle = True
                Exit Function
            Else
                sport.Close()
            End If
        Catch ex As Exception
            If sport.IsOpen Then sport.Close()
        End Try
        test4dongle = False
    End Function

    ''' <summary>
    ''' First searches the registry serial device map for value names containing either listed
    ''' substring and tests each listed port. Any registry failure, such as a missing key, skips to
    ''' a plain scan of COM1 through COM20. The first port that answers is stored in portID.
    ''' </summary>
    Private Function Find_Dongle() As Boolean
        Dim portnames As String() = SerialPort.GetPortNames()
        Dim portName As String, comNumber As String
        Dim key As RegistryKey
        Dim port As Integer
        Try
            key = Registry.LocalMachine.OpenSubKey("HARDWARE\DEVICEMAP\SERIALCOMM", False)
            For Each portName In key.GetValueNames
                If portName.ToUpper.Contains("SILABSER") Or portName.ToUpper.Contains("SLABSER") Then
                    comNumber = key.GetValue(portName)
                    ' Substring(3) drops the "COM" prefix, so data "COM7" gives port 7; a
                    ' non-numeric remainder is skipped.
                    If myIsNumeric(comNumber.Substring(3)) Then
                        port = comNumber.Substring(3)
                        If test4dongle(port) Then
                            portID = "COM" & port
                            Return True
                        Else
                            'dongle may be held by OS. Try to release it!
                            Try
                                ' sport still holds the name and 230400 rate from the failed
                                ' probe, so this reopens that same port to send a forced hangup
                                ' before probing again.
                                sport.Open()
                                Hangup(True)
                                sport.Close()
                                If test4dongle(port) Then
                                    portID = "COM" & port
                                    Return True
                                End If
                            Catch ex As Exception
                            End Try
                        End If
                    End If
                End If
            Next
        Catch ex As Exception
        End Try
        For port = 1 To 20
            If test4dongle(port) Then
                portID = "COM" & port
                Return True
            End If
        Next
        Return False
    End Function

    ''' <summary>
    ''' True only when the modem rejects "---" with "SYNTAX ERROR", which shows it is in command
    ''' mode. Any other reply, including remote data or silence, means not ready. "ic" is sent first
    ''' and its output discarded.
    ''' </summary>
    Private Function testReady() As Boolean
        Wait(200)
        Try
            sport.Open()
        Catch ex As Exception
            ' Opening an already-open port throws, so failure is reported only when the port
            ' really is closed.
            If Not sport.IsOpen Then Return False
        End Try
        sport.DiscardInBuffer()
        sport.ReadTimeout = 500
        sport.NewLine = vbCrLf
        Try
            sport.WriteLine("ic")
        Catch
            Return False
        End Try

        Wait(200)
        sport.DiscardInBuffer()
        If Not sport.IsOpen Then
            Try
                sport.Open()
            Catch ex As Exception
                Return False
            End Try
        End If
        Try
            sport.WriteLine("---")
        Catch
            Return False
        End Try
        Wait(200)
        Try
            ' The first line after "---" is discarded; the verdict rests on the second.
            sport.ReadLine()
        Catch
            Return False
        End Try
        Try
            response = sport.ReadLine()
        Catch
            Return False
        End Try
        If response.Trim <> "SYNTAX ERROR" Then
            Return False
        Else
            Return True
        End If
    End Function

    ''' <summary>
    ''' After a successful probe the port stays open at 230400 and the fixed configuration lines are
    ''' sent. If no modem is found, Link2Found stays False and sport is a closed port with default
    ''' settings.
    ''' </summary>
    Sub New(Optional ByVal comPort As String = "auto")
        sport = New SerialPort
        sport.ReadBufferSize = 100000
        If Find_Dongle() Then
            Link2Found = True
            sport.NewLine = vbCrLf
            sport.WriteLine("")
            sport.WriteLine("set bt auth * 0000")
            sport.WriteLine("set bt power 19 19 19")
            sport.WriteLine("set control echo 7")
            sport.WriteLine("set control config 0F")
        End If
    End Sub

    Public Function isConnected() As Boolean
        Return sport.IsOpen
    End Function

    ''' <summary>
    ''' Makes sure the modem is in command mode, retrying once after a forced hangup, then sends the
    ''' same pair-clearing command dial uses to discard a stored link key.
    ''' </summary>
    Public Function clearPair() As Boolean
        If Not testReady() Then
            Hangup(True)
            If Not testReady() Then
                MsgBox("modem not ready", vbCritical)
                Return False
            End If
        End If
        Wait(500)
        sport.WriteLine("SET BT PAIR *")
        Return True
    End Function

    ''' <summary>
    ''' Sets the SSP mode from mm, resets the modem, then calls the first 17 characters of btaddr,
    ''' so a trailing name added by LookupName is ignored. A key-missing or SSP-auth-fail reply
    ''' clears pairing and repeats the whole sequence, once per such reply. Any other non-CONNECT
    ''' reply returns False.
    ''' </summary>
    Public Function dial(ByVal btaddr As String, Optional ByVal mm As Boolean = False) As Boolean
        Dim cmd As String
        Dim response As String
        Dim Again As Boolean
        Do
            Again = False
            ConnectedDevice = ""
            If Not testReady() Then
                Hangup(True)
                If Not testReady() Then
                    MsgBox("modem not ready", vbCritical)
                    Return False
                End If
            End If

            If mm Then
                sport.WriteLine("SET BT SSP 1 1")
            Else
                sport.WriteLine("SET BT SSP 3 0")
            End If
            Wait(100)
            sport.WriteLine("RESET")
            ' Two seconds lets the modem restart; ReadExisting then drops whatever it printed
            ' while starting.
            Wait(2000)
            sport.ReadExisting() ' clear input buffer

            sport.ReadTimeout = 1000
            ' btaddr shorter than 17 characters makes Substring throw here, outside any Try.
            cmd = "CALL " & btaddr.Substring(0, 17) & " 1 RFCOMM"
            sport.WriteLine(cmd)
            Wait(200)
            Try
                response = sport.ReadLine()
                response = sport.ReadLine()
            Catch
                'gracefully handle no response
                bt.sport.Close()
                Wait(1000)
                bt.sport.Open()
                MsgBox("There was a problem making the connection. Please try again.", vbCritical)
                Return False
            End Try

            'check for CALL_AUTHORISATION in case we are using SSP
            sport.ReadTimeout = 31000
            Try
                response = sport.ReadLine
                ' When a confirmation prompt arrives, it is accepted and two more lines are read
                ' so that response ends up holding the connection result.
                If response.Contains("CONFIRM") Then
                    sport.WriteLine("SSP CONFIRM " & btaddr.Substring(0, 17) & " OK")
                    Wait(100)
                    response = sport.ReadLine
                    response = sport.ReadLine
                End If

            Catch ex As Exception
                bt.sport.Close()
                Wait(1000)
                bt.sport.Open()
                MsgBox("There was a problem making the connection. Please try again.", vbCritical)
                Return False
            End Try

            If response.Contains("CONNECT ") And Not response.Contains("FAIL") Then
                ConnectedDevice = btaddr
                Return True
            End If
            If response.Contains("RFC_CONNECTION_KEY_MISSING") Or response.Contains("RFC_CONNECTION_REJ_SSP_AUTH_FAIL") Then
                ' probably a re-programmed Link-2 - have another shot
                sport.WriteLine("SET BT PAIR *") ' discard bad link key
                Again = True
            End If
        Loop While Again
        Return False
    End Function
    ''' <summary>
    ''' Reopens the port, checks readiness and starts an inquiry, keeping only INQUIRY_PARTIAL lines
    ''' whose address starts with one of the four listed prefixes. Reading stops at a line
    ''' containing "INQUIRY " (the trailing space excludes INQUIRY_PARTIAL) or after 11 consecutive
    ''' 1 s timeouts. It then sends "ic" and returns how many radios were kept.
    ''' </summary>
    Public Function discover(all As Boolean) As Integer
        radios.Clear()
        sport.Close()
        Wait(300)
        Try
            sport.Open()
        Catch
            MsgBox("Hmm, the Link-2 modem isn't responding, check it's plugged in and try again", MsgBoxStyle.Exclamation, "A problem")
            Return 0
        End Try
        Wait(500)
        sport.DiscardInBuffer()
        If Not testReady() Then
            ' Without NoReally, Hangup only acts when a device is connected.
            Hangup()
            If Not testReady() Then
                Return 0
            End If
        End If
        sport.DiscardInBuffer()
        sport.WriteLine("inquiry 48")
        sport.ReadTimeout = 1000

        Wait(300)
        bt.Flush()
        Dim ecount As Integer = 0
        Do
            Try
                response = sport.ReadLine().Trim()
                ecount = 0
                Application.DoEvents()
                response = response.ToUpper
                If response.Contains("INQUIRY_PARTIAL") And (response.Contains(" 00:07:80") Or response.Contains(" 00:18:96") Or response.Contains(" 5C:B6:CC") Or response.Contains(" 88:6B:0F")) Then
                    ' Takes 18 characters from a fixed column 16. A shorter line throws, and the
                    ' Catch counts it in ecount like a timeout.
                    radios.Add(response.Substring(16, 18))
                End If
            Catch
                ' ecount resets on every good line, so only a run of silence ends the loop;
                ' response keeps its last value across timeouts.
                ecount += 1
            End Try
            Application.DoEvents()
        Loop Until response.Contains("INQUIRY ") Or ecount > 10
        sport.WriteLine("ic")
        Wait(500)
        sport.DiscardInBuffer()
        Return radios.Count
    End Function


    ''' <summary>
    ''' Sends NAME for radios(i) and reads lines, each with 4 s allowed, until one holds a double
    ''' quote or ERROR. A timeout, ERROR or parse failure returns "". On success radios(i) becomes
    ''' the upper-cased address plus the name.
    ''' </summary>
    Public Function LookupName(ByVal i As Integer) As String
        Dim cmd As String
        LookupName = ""
        Try
            sport.ReadTimeout = 4000
            sport.DiscardInBuffer()
            sport.WriteLine("NAME " & radios(i))
            cmd = ""
            Do Until cmd.Contains(Chr(34)) Or cmd.Contains("ERROR")
                Try
                    cmd = sport.ReadLine
                Catch ex As Exception
                    Return ""
                End Try
            Loop
            If Not cmd.Contains("ERROR") Then
                Dim dadd As String = cmd.Substring(5, 18).Trim.ToUpper
                ' The name starts at column 24 and its length is Length-25, which drops the final
                ' character; for a 40-character line that gives characters 24 to 38.
                LookupName = (cmd.Substring(24, cmd.Length - 25)).Trim
                radios(i) = dadd & " " & LookupName
            End If
        Catch
        End Try
        Return LookupName
    End Function

    Public Sub Flush()
        sport.BaseStream.Flush()
        sport.DiscardInBuffer()
    End Sub

    Public Sub ReleasePort()
        If sport.IsOpen Then sport.Close()
    End Sub
    Public Sub GrabPort()
        Try
            sport.Open()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Without NoReally, returns at once when nothing is connected. Otherwise it waits a second,
    ''' sends "+++" and reads up to two lines with 3 s allowed. READY or an echoed "+++" leads to
    ''' CLOSE 0 and clears ConnectedDevice. A timeout pulses RTS and DTR low for half a second and
    ''' returns False, and any other reply falls back to testReady.
    ''' </summary>
    Public Function Hangup(Optional ByVal NoReally As Boolean = False) As Boolean
        If Not sport.IsOpen Then Return False
        Dim cs As Cursor = Cursor.Current
        Cursor.Current = Cursors.WaitCursor
        If ConnectedDevice = "" And Not NoReally Then Exit Function
        sport.DiscardInBuffer()
        sport.ReadTimeout = 600
        Threading.Thread.Sleep(1000)
        sport.Write("+++")
        sport.ReadTimeout = 3000
        Try
            response = sport.ReadLine
            ' An empty first line is skipped so the second line is judged instead.
            If response.Trim = "" Then response = sport.ReadLine
        Catch
            sport.RtsEnable = False
            sport.DtrEnable = False
            Wait(500)
            sport.RtsEnable = True
            sport.DtrEnable = True
            Wait(1000)
            Cursor.Current = cs
            Return False
        End Try
        If response.Contains("READY") Or response.Contains("+++") Then
            sport.WriteLine("CLOSE 0")
            ConnectedDevice = ""
            Cursor.Current = cs
            Return True
        End If
        Cursor.Current = cs
        Return testReady()
    End Function

    Public Sub KeepAlive()
        sport.WriteLine("<")
    End Sub
    Public Function CharsWaiting() As Boolean
        Return sport.BytesToRead > 0
    End Function

    Public Function doGet(ByVal param As Integer, Optional ByVal waitFor As Integer = 1500) As String
        If ConnectedDevice = "" Then Return "*"
        sport.DiscardInBuffer()
        sport.WriteLine("GET " & param.ToString)
        response = ""
        Dim cntr As Integer = 0
        Dim resr(10) As String
        While Not response.Contains("@") And cntr < 5
            sport.ReadTimeout = waitFor / 5
            Try
                resr(cntr) = ""
                response = sport.ReadLine
                resr(cntr) = response
            Catch
            End Try
            cntr += 1
        End While
        If Not response.Contains("@") Then
            ' Over 10 failed replies, the form named by AppActiveForm has its timer stopped and is
            ' closed, the user is told, and KillTheApp is called.
            errCnt += 1
            ' repeated error - drop the connection
            If errCnt > 10 Then
                Select Case AppActiveForm
                    Case "HB200"
                        HB200.updateTimer.Enabled = False
                        HB200.Close()
                        HB200.Dispose()
                    Case "MelratecDX"
                        MelratecDX.updateTimer.Enabled = False
                        MelratecDX.Close()
                        MelratecDX.Dispose()
                End Select
                Application.DoEvents()
                MsgBox("That's odd! The " & GetBTName(ConnectedDevice) & " has disconnected." & vbCrLf & _
                       "Check that it is powered up and try to reconnect.", MsgBoxStyle.Question)
                ConnectedDevice = ""
                KillTheApp()
            End If

            Return "*"
        End If
        Dim lines() As String
        If response.Contains("=") Then
            lines = response.Substring(1).Split("=")
            errCnt = 0
            If lines.Count > 1 Then
                Dim p = lines(0)
                p.Replace("0", " ")
                Try
                    If CInt(p) = param Then
                        Return response.Substring(response.IndexOf("=") + 1)
                    End If
                Catch
                    Return ""
                End Try
            ElseIf response.Contains(param) Then
                Return ""
            End If
        End If
        Return "*"
    End Function

    ''' <summary>
    ''' doGet's "*" or "" and any non-numeric reply all come back as 0.0, so zero can't be told
    ''' apart from failure.
    ''' </summary>
    Public Function doGetNum(ByVal param) As Double
        doGetNum = 0.0
        Dim reply As String = doGet(param)
        If reply.Contains("@") Then
            Return 0.0
        End If
        If myIsNumeric(reply) Then
            Try
                doGetNum = Val(reply)
            Catch ex As Exception
                Return 0.0
            End Try
        End If

    End Function

    ''' <summary>
    ''' Success only means some line arrived within the current ReadTimeout; its content is never
    ''' checked.
    ''' </summary>
    Public Function doSet(ByVal param As Integer, ByVal setting As String) As Boolean
        If ConnectedDevice = "" Then Return False
        sport.DiscardInBuffer()
        sport.WriteLine("SET " & param.ToString & " " & setting)
        response = ""
        Try
            response = sport.ReadLine
        Catch
            Return False
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Writes id as-is and returns one trimmed line read within waitFor ms, or "*" when writing or
    ''' reading fails. A reply of "&lt;", "SYNTAX ERROR" or "NO CARRIER" is taken as a lost link:
    ''' the user is told, the connection is cleared, the named form is closed and KillTheApp is
    ''' called.
    ''' </summary>
    Public Function GetP(ByVal id As String, Optional ByVal waitFor As Integer = 1500) As String
        If ConnectedDevice = "" Then Return "*"
        Try
            sport.DiscardInBuffer()
            sport.WriteLine(id)
        Catch
            Return "*"
        End Try
        Try
            response = ""
            sport.ReadTimeout = waitFor
            response = sport.ReadLine
        Catch ex As Exception
            Return "*"
        End Try
        If response = "<" Or response.Contains("SYNTAX ERROR") Or response.Contains("NO CARRIER") Then
            MsgBox("That's odd! The " & GetBTName(ConnectedDevice) & " has disconnected." & vbCrLf & _
                   "Check that it is powered up and try to reconnect.", MsgBoxStyle.Question)
            ConnectedDevice = ""
            Select Case AppActiveForm
                Case "Accesspack"
                    Accesspack.Close()
                    Accesspack.Dispose()
                Case "XL"
                    XL.Close()
                    XL.Dispose()
                Case "Melratec"
                    Melratec.Close()
                    Melratec.Dispose()
                Case "MaxOut"
                    Maxout.Close()
                    Maxout.Dispose()
                Case "TrafficLite"
                    Traffic_Lite.Close()
                    Traffic_Lite.Dispose()
                Case "HiBeam"
                    HiBeam.Close()
                    HiBeam.Dispose()
                Case "AirWay"
                    AirWay.Close()
                    AirWay.Dispose()
            End Select
            KillTheApp()
        End If

        Return response.Trim
    End Function

    ''' <summary>
    ''' Tries GetP a second time after 500 ms; two failures or a reply that isn't an integer give
    ''' -1.
    ''' </summary>
    Public Function getNumericP(cmd As String) As Integer
        Dim ret = GetP(cmd)
        If ret = "*" Then
            Wait(500)
            ret = GetP(cmd)
            If ret = "*" Then
                Return -1
            End If
        End If

        Try
            Return CInt(ret)
        Catch ex As Exception
            Return -1
        End Try

    End Function

    Public Sub SetP(ByVal id As String, ByVal value As String)
        ' id and value are joined with no separator, and no reply is read.
        sport.WriteLine(id & value)
    End Sub

End Class


''' <summary>
''' Holds a point index and a calibration value; the ByRef constructor arguments are only read.
''' </summary>
Public Class calpt
    Private pt As Integer
    Private cl As Double
    Public Sub New(ByRef p As Integer, ByRef c As Double)
        pt = p
        cl = c
    End Sub
    Public Property point() As Integer
        Get
            point = pt
        End Get
        Set(ByVal value As Integer)
            pt = value
        End Set
    End Property
    Public Property cal() As Double
        Get
            cal = cl
        End Get
        Set(ByVal value As Double)
            cl = value
        End Set
    End Property
End Class

Public Class CalPtComparer : Implements IComparer
    ''' <summary>
    ''' Sorts by point ascending but puts every point of 0 after all others, so points 3, 0, 1 sort
    ''' to 1, 3, 0. The point members are accessed late-bound, so objects without them fail at
    ''' runtime.
    ''' </summary>
    Function Compare(ByVal x As Object, ByVal y As Object) As _
    Integer Implements IComparer.Compare
        Dim val As Integer
        If y.point = 0 And x.point <> 0 Then
            val = -1
        ElseIf x.point = y.point Then
            val = 0
        ElseIf x.point < y.point And x.point <> 0 Then
            val = -1
        Else
            val = 1
        End If
        Return val
    End Function
End Class
