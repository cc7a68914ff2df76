' Stands in for the Link-2 USB Bluetooth modem and the devices it reaches. It reads the program's
' bytes on stdin and answers on stdout (socat links it to a pseudo-terminal named COM1). In command
' mode it is the modem; after CONNECT it is the called device, whose keys, lists and family come
' from the data file. Every line received and sent goes to the log file; images written by a
' firmware update are saved beside it.
' Usage: mono link2.exe <datafile> <logfile>

Module Link2
    Class Device
        Public Address, Name, Family, Eol As String
        Public Boot As String = "legacy"
        Public Off As Boolean
        Public Keys As New List(Of String)
        Public Values As New Dictionary(Of String, String)
        Public Clocks As New Dictionary(Of String, TimeSpan)
        Public Lists As New Dictionary(Of String, List(Of String))
        Public WriteMap As New Dictionary(Of String, String)
        Public Locked As String = ""        ' write keys refused until "<unlock>" in this call
        Public Unlocked As Boolean

        Function List(name As String) As List(Of String)
            If Lists.ContainsKey(name) Then Return Lists(name)
            Return New List(Of String)
        End Function
    End Class

    Private devices As New List(Of Device)
    Private dev As Device               ' the device on the link, Nothing when there is none
    Private dataMode As Boolean
    Private ssp As Boolean              ' SET BT SSP 1 1: calls ask for confirmation
    Private confirming As Device
    Private settings As New SortedDictionary(Of String, String) From {{"BT NAME", "Link-2"}}

    Private stdin As Stream
    Private stdout As Stream
    Private inbox As New Queue(Of Byte)
    Private inEnd As Boolean
    Private logw As StreamWriter
    Private logPath As String
    Private clock As Stopwatch = Stopwatch.StartNew()
    Private inv As CultureInfo = CultureInfo.InvariantCulture

    Private line As New List(Of Byte)
    Private binKind As Byte             ' &HBF upload request, 1 MZ32 frame, 0 none
    Private bin As New List(Of Byte)
    Private dle As Boolean
    Private flashing As Boolean         ' legacy / ds30 byte upload after the C1 hello
    Private packet As New List(Of Byte)
    Private lastByteAt As Long
    Private raw As New List(Of Byte)    ' every acknowledged packet, as received
    Private image As New SortedDictionary(Of Long, Byte)
    Private records As Integer
    Private extAddress As Long
    Private streamName As String        ' "nmea" or "diag" while a device streams by itself
    Private streamPos As Integer
    Private streamDue As Long

    Sub Main(args As String())
        LoadDevices(args(0))
        logPath = args(1)
        logw = New StreamWriter(logPath, True) With {.AutoFlush = True}
        Note("start", devices.Count & " devices from " & args(0))
        stdin = Console.OpenStandardInput()
        stdout = Console.OpenStandardOutput()
        Dim reader As New Thread(AddressOf ReadInput) With {.IsBackground = True}
        reader.Start()
        Do
            Dim b = NextByte(WaitTime())
            If b = -2 Then Exit Do
            If b = -1 Then Idle() Else Take(CByte(b))
            Stream()
        Loop
        EndFlash()
        Note("stop", "input closed")
    End Sub

    ' ---- data file ----

    Sub LoadDevices(path As String)
        Dim d As Device = Nothing
        For Each l In File.ReadAllLines(path)
            l = l.TrimEnd()
            If l = "" Or l.StartsWith("//") Then Continue For
            Dim sp = l.IndexOf(" "c)
            Dim key = If(sp < 0, l, l.Substring(0, sp))
            Dim value = If(sp < 0, "", l.Substring(sp + 1))
            If key = "device" Then
                Dim p = value.Split(New Char() {" "c}, 4)
                d = New Device With {.Address = p(0).ToUpper, .Family = p(1), .Eol = If(p(2) = "CR", vbCr, vbCrLf), .Name = p(3)}
                devices.Add(d)
            ElseIf key.StartsWith(">") Then
                If Not d.Lists.ContainsKey(key.Substring(1)) Then d.Lists(key.Substring(1)) = New List(Of String)
                d.Lists(key.Substring(1)).Add(value)
            ElseIf key = "write" Then
                For Each pair In value.Split(" "c)
                    d.WriteMap(pair.Substring(0, pair.Length - 1)) = pair.Substring(pair.Length - 1)
                Next
            ElseIf key = "boot" Then
                d.Boot = value
            ElseIf key = "locked" Then
                d.Locked = value.Replace(" ", "")
            ElseIf key = "off" Then
                d.Off = True
            Else
                d.Keys.Add(key)
                d.Values(key) = value
                If value.StartsWith("=clock ") Then d.Clocks(key) = TimeSpan.Zero
            End If
        Next
    End Sub

    ' A value "=clock <format>" is the device's clock; "=<expression>" is worked out from other
    ' keys: numbers, + - * / ( ), {key} and {#list} (a list's length), rounded to an integer. In
    ' any other value, {key} is replaced by that key's value.
    Function ReadValue(d As Device, key As String) As String
        Dim v = d.Values(key)
        If d.Clocks.ContainsKey(key) Then Return (Now + d.Clocks(key)).ToString(v.Substring(7), inv)
        If Not v.StartsWith("=") Then Return RegularExpressions.Regex.Replace(v, "\{([^}]+)\}", Function(x) ReadValue(d, x.Groups(1).Value))
        Dim pos = 1
        Return Math.Round(Expr(d, v, pos)).ToString(inv)
    End Function

    Sub Store(d As Device, key As String, v As String)
        If d.Clocks.ContainsKey(key) Then
            Dim t As Date
            If Date.TryParseExact(v, {"dd/MM/yy HH:mm:ss", "dd/MM/yy HH:mm", "dd/MM/yyyy HH:mm:ss", "dd/MM/yyyy HH:mm"}, inv, DateTimeStyles.None, t) Then
                d.Clocks(key) = t - Now
                Return
            End If
            d.Clocks.Remove(key)
        End If
        If Not d.Values.ContainsKey(key) Then d.Keys.Add(key)
        d.Values(key) = v
    End Sub

    Function Expr(d As Device, s As String, ByRef pos As Integer) As Double
        Dim r = Term(d, s, pos)
        While pos < s.Length AndAlso (s(pos) = "+"c Or s(pos) = "-"c)
            Dim op = s(pos)
            pos += 1
            If op = "+"c Then r += Term(d, s, pos) Else r -= Term(d, s, pos)
        End While
        Return r
    End Function

    Function Term(d As Device, s As String, ByRef pos As Integer) As Double
        Dim r = Factor(d, s, pos)
        While pos < s.Length AndAlso (s(pos) = "*"c Or s(pos) = "/"c)
            Dim op = s(pos)
            pos += 1
            Dim f = Factor(d, s, pos)
            r = If(op = "*"c, r * f, If(f = 0, 0, r / f))
        End While
        Return r
    End Function

    Function Factor(d As Device, s As String, ByRef pos As Integer) As Double
        If s(pos) = "("c Then
            pos += 1
            Dim r = Expr(d, s, pos)
            pos += 1
            Return r
        End If
        If s(pos) = "{"c Then
            Dim e = s.IndexOf("}"c, pos)
            Dim key = s.Substring(pos + 1, e - pos - 1)
            pos = e + 1
            If key.StartsWith("#") Then Return d.List(key.Substring(1)).Count
            Dim v As Double
            Double.TryParse(ReadValue(d, key), NumberStyles.Float, inv, v)
            Return v
        End If
        Dim st = pos
        While pos < s.Length AndAlso (Char.IsDigit(s(pos)) Or s(pos) = "."c)
            pos += 1
        End While
        Return Double.Parse(s.Substring(st, pos - st), inv)
    End Function

    ' ---- input and output ----

    Sub ReadInput()
        Dim buf(4095) As Byte
        Dim n As Integer
        Do
            Try
                n = stdin.Read(buf, 0, buf.Length)
            Catch
                n = 0
            End Try
            SyncLock inbox
                For i = 0 To n - 1
                    inbox.Enqueue(buf(i))
                Next
                inEnd = n <= 0
                Monitor.PulseAll(inbox)
            End SyncLock
        Loop Until n <= 0
    End Sub

    ' The next byte, -1 after timeout ms without one, -2 once the input has closed.
    Function NextByte(timeout As Integer) As Integer
        SyncLock inbox
            If inbox.Count = 0 AndAlso Not inEnd Then Monitor.Wait(inbox, Math.Max(timeout, 1))
            If inbox.Count = 0 Then Return If(inEnd, -2, -1)
            lastByteAt = clock.ElapsedMilliseconds
            Return inbox.Dequeue()
        End SyncLock
    End Function

    Function InboxEmpty() As Boolean
        SyncLock inbox
            Return inbox.Count = 0
        End SyncLock
    End Function

    Function Latin(b As IEnumerable(Of Byte)) As String
        Return New String(b.Select(Function(x) ChrW(x)).ToArray())
    End Function

    Function HexOf(b As IEnumerable(Of Byte)) As String
        Return String.Join(" ", b.Select(Function(x) x.ToString("X2")))
    End Function

    Sub Send(b As Byte(), what As String)
        Note("<", what)
        stdout.Write(b, 0, b.Length)
        stdout.Flush()
    End Sub

    ' Modem lines end in CRLF, device lines in the line end its type uses.
    Sub Say(text As String)
        Send((text & If(dataMode, dev.Eol, vbCrLf)).Select(Function(c) CByte(AscW(c) And 255)).ToArray(), text)
    End Sub

    Sub Note(dir As String, text As String)
        logw.WriteLine(Now.ToString("HH:mm:ss.fff", inv) & " " & dir & " " & If(dataMode, "[" & dev.Name & "] ", "[Link-2] ") & text)
    End Sub

    Function WaitTime() As Integer
        Dim t = If(packet.Count > 0, 30, 1000)
        If streamName IsNot Nothing Then t = CInt(Math.Min(t, Math.Max(streamDue - clock.ElapsedMilliseconds, 1)))
        Return t
    End Function

    Sub Idle()
        Dim quiet = clock.ElapsedMilliseconds - lastByteAt
        If packet.Count > 0 AndAlso quiet >= 30 Then EndPacket()
        If flashing AndAlso quiet > 3000 Then EndFlash()
    End Sub

    ' ---- bytes to lines, frames and packets ----

    Private lastWasCr As Boolean

    Sub Take(b As Byte)
        If flashing Then
            packet.Add(b)
            If packet.Count = packet(0) + 5 AndAlso InboxEmpty() AndAlso Checksum(packet, 0) Then EndPacket()
            Return
        End If
        If binKind <> 0 Then
            TakeBinary(b)
            Return
        End If
        If dataMode AndAlso line.Count = 0 Then
            If b = &HBF Then
                binKind = b
                bin.Clear()
                bin.Add(b)
                Return
            End If
            If b = 1 AndAlso dev.Boot.Contains("mz32") Then
                binKind = b
                bin.Clear()
                dle = False
                Return
            End If
            If b = &HC1 AndAlso dev.Boot.Contains("legacy") Then
                Hello()
                Return
            End If
        End If
        Dim skip = b = 10 And lastWasCr
        lastWasCr = False
        If skip Then Return
        If dataMode AndAlso dev.Family = "echo" Then
            Echo(b)
            Return
        End If
        If b = 13 Or b = 10 Then
            lastWasCr = b = 13
            Dim text = Latin(line)
            line.Clear()
            If dataMode Then DeviceLine(text) Else CommandLine(text)
            Return
        End If
        line.Add(b)
        If Latin(line).EndsWith("+++") Then
            line.Clear()
            Escape()
        End If
    End Sub

    ' The echo device sends every byte back, except an escape in progress.
    Sub Echo(b As Byte)
        line.Add(b)
        Dim t = Latin(line)
        If "+++".StartsWith(t) Then
            If t = "+++" Then
                line.Clear()
                Escape()
            End If
            Return
        End If
        Dim out = line.ToArray()
        line.Clear()
        Note(">", t)
        Send(out, t)
    End Sub

    Sub Escape()
        Note(">", "+++")
        EndFlash()
        flashing = False
        streamName = Nothing
        dataMode = False
        Say("READY.")
    End Sub

    ' ---- modem (command mode) ----

    Sub CommandLine(text As String)
        Note(">", text)
        Dim t = text.Trim()
        If t = "" Then Return
        Say(t)
        Dim w = t.Split(" "c)
        Select Case w(0).ToUpperInvariant()
            Case "SET"
                If w.Length = 1 Then
                    For Each kv In settings
                        Say("SET " & kv.Key & " " & kv.Value)
                    Next
                ElseIf w.Length > 2 Then
                    settings((w(1) & " " & w(2)).ToUpperInvariant()) = String.Join(" ", w.Skip(3))
                    If (w(1) & " " & w(2)).ToUpperInvariant() = "BT SSP" Then ssp = w.Last() = "1"
                End If
            Case "INQUIRY"
                Thread.Sleep(1000)
                Dim n = 0
                For Each d In devices.Where(Function(x) Not x.Off)
                    Say("INQUIRY_PARTIAL " & d.Address & " 001f00")
                    n += 1
                    Thread.Sleep(20)
                Next
                Say("INQUIRY " & n)
            Case "NAME"
                Dim d = Find(w(1))
                If d Is Nothing Then Say("NAME ERROR 0x104 " & w(1)) Else Say("NAME " & d.Address & " """ & d.Name & """")
            Case "CALL"
                Say("CALL 0")
                Thread.Sleep(300)
                Dim d = Find(w(1))
                If d Is Nothing Then
                    Thread.Sleep(700)
                    Say("NO CARRIER 0 ERROR 406 RFC_CONNECTION_FAILED")
                ElseIf ssp Then
                    confirming = d
                    Say("SSP CONFIRM " & d.Address & " 492706 ?")
                Else
                    Connect(d)
                End If
            Case "SSP"
                If confirming IsNot Nothing AndAlso w.Last().ToUpperInvariant() = "OK" Then Connect(confirming)
            Case "RESET", "CLOSE"
                dev = Nothing
            Case Else
                Say("SYNTAX ERROR")
        End Select
    End Sub

    Function Find(address As String) As Device
        Return devices.FirstOrDefault(Function(x) Not x.Off AndAlso x.Address = address.ToUpperInvariant())
    End Function

    Sub Connect(d As Device)
        confirming = Nothing
        Say("CONNECT 0 RFCOMM 1")
        dev = d
        d.Unlocked = False
        dataMode = True
        line.Clear()
        If d.Lists.ContainsKey("nmea") Then StartStream("nmea", 1000)
    End Sub

    ' ---- devices (data mode) ----

    Sub DeviceLine(text As String)
        Note(">", text)
        If text = "<unlock>" Then dev.Unlocked = True
        If text.Trim() = "" OrElse text.StartsWith("<") Then Return
        If dev.Locked.Contains(text(0)) AndAlso Not dev.Unlocked Then
            Note("!", "refused without <unlock>: " & text)
            Return
        End If
        If dev.Family = "letters" Then LettersLine(dev, text) Else RegistersLine(dev, text)
    End Sub

    ' A key that is the whole line is read. Otherwise an upper-case first character (or a start the
    ' device's write map names) writes the longest key the line starts with, the rest being the
    ' value; any other line reads the longest key it starts with.
    Sub LettersLine(d As Device, l As String)
        Dim k As Integer
        Dim m = d.WriteMap.Keys.Where(Function(x) l.StartsWith(x, StringComparison.Ordinal)).OrderByDescending(Function(x) x.Length).FirstOrDefault()
        If l = "?" Then
            For Each key In d.Keys
                Say(key & "=" & ReadValue(d, key))
            Next
            Say("*")
        ElseIf l = "u" AndAlso d.Lists.ContainsKey("log") Then
            For Each r In d.List("log")
                Say(r)
            Next
            Say("*")
            Say("*")
            Say("*")
        ElseIf l.StartsWith("u") AndAlso Integer.TryParse(l.Substring(1), k) AndAlso d.Lists.ContainsKey("event") Then
            If k >= 0 AndAlso k < d.List("event").Count Then Say(d.List("event")(k))
        ElseIf l = "D16" AndAlso d.Lists.ContainsKey("diag") Then
            StartStream("diag", 500)
        ElseIf l = "D0" AndAlso streamName = "diag" Then
            streamName = Nothing
        ElseIf d.Values.ContainsKey(l) Then
            Say(ReadValue(d, l))
        ElseIf m IsNot Nothing OrElse Char.IsUpper(l(0)) Then
            Dim w = If(m Is Nothing, Char.ToLowerInvariant(l(0)) & l.Substring(1), d.WriteMap(m) & l.Substring(m.Length))
            Dim key = LongestKey(d, w)
            If key Is Nothing Then Note("!", "no key for " & l) Else Store(d, key, w.Substring(key.Length).Trim())
        Else
            Dim key = LongestKey(d, l)
            If key Is Nothing Then Note("!", "no key for " & l) Else Say(ReadValue(d, key))
        End If
    End Sub

    Function LongestKey(d As Device, l As String) As String
        Return d.Keys.Where(Function(x) l.StartsWith(x, StringComparison.Ordinal)).OrderByDescending(Function(x) x.Length).FirstOrDefault()
    End Function

    ' GET n answers @n=<value>, SET n v stores v and answers @n=v; a line that is a key that is
    ' not a number (?1, v) is read as the letter family does.
    Sub RegistersLine(d As Device, l As String)
        Dim p = l.Split(New Char() {" "c}, 3)
        Dim n As Integer
        If p.Length < 2 OrElse (p(0) <> "GET" And p(0) <> "SET") OrElse Not Integer.TryParse(p(1), n) Then
            If d.Values.ContainsKey(l) AndAlso Not Integer.TryParse(l, n) Then Say(ReadValue(d, l)) Else Note("!", "no key for " & l)
            Return
        End If
        Dim key = n.ToString(inv)
        If p(0) = "SET" Then
            Dim v = If(p.Length > 2, p(2), "")
            If n = 109 AndAlso d.Lists.ContainsKey("shock") Then
                SendShock(v)
            Else
                Store(d, key, v)
                Say("@" & key & "=" & v)
            End If
        ElseIf n = 41 AndAlso d.Lists.ContainsKey("log") AndAlso Not d.Values.ContainsKey(key) Then
            For Each r In d.List("log")
                Say(r)
            Next
        ElseIf n = 108 AndAlso d.Lists.ContainsKey("log") Then
            Say("@108=" & d.List("log").Count)
            For Each r In d.List("head")
                Say(r)
            Next
            Say("-Data-")
        ElseIf n = 90 AndAlso p.Length > 2 AndAlso d.Lists.ContainsKey("event") Then
            Dim k As Integer
            If Integer.TryParse(p(2), k) AndAlso k >= 0 AndAlso k < d.List("event").Count Then Say("@90=" & d.List("event")(k))
        ElseIf d.Values.ContainsKey(key) Then
            Say("@" & key & "=" & ReadValue(d, key))
        Else
            Note("!", "no register " & key)
        End If
    End Sub

    Sub StartStream(name As String, period As Integer)
        streamName = name
        streamPos = 0
        streamPeriod = period
        streamDue = clock.ElapsedMilliseconds + period
    End Sub

    Private streamPeriod As Integer

    Sub Stream()
        If streamName Is Nothing OrElse Not dataMode OrElse clock.ElapsedMilliseconds < streamDue Then Return
        Dim l = dev.List(streamName)
        Say(l(streamPos Mod l.Count))
        streamPos += 1
        streamDue += streamPeriod
    End Sub

    ' Time stamps the device keeps: seconds from 1 Jan 0001 to the date 2000 years earlier, which
    ' the program prints with two-digit years as the date itself.
    Function Stamp(text As String) As Byte()
        Dim t = Date.ParseExact(text, "dd/MM/yy HH:mm", inv)
        Return BitConverter.GetBytes(CInt((New Date(t.Year - 2000, t.Month, t.Day, t.Hour, t.Minute, 0) - New Date(1, 1, 1)).TotalSeconds))
    End Function

    ' Upload request BF 01 00 LL <index digits> 0D FE: 100 records of 11 bytes from that index
    ' (1-based) of the log, each "dd/MM/yy HH:mm,1,,c1,w1,b" line as time (LE), c1 and w1 (BE),
    ' b and FE; records past the end are blank (no FE).
    Sub TakeBinary(b As Byte)
        If binKind = &HBF Then
            bin.Add(b)
            If b <> &HFE Then Return
            binKind = 0
            Note(">", "upload request " & HexOf(bin))
            Dim first As Integer
            Integer.TryParse(Latin(bin.Skip(4).Take(bin.Count - 6)), first)
            Dim log = dev.List("log")
            Dim out As New List(Of Byte)
            For i = first - 1 To first + 98
                Dim rec(10) As Byte
                If i >= 0 AndAlso i < log.Count Then
                    Dim f = log(i).Split(","c)
                    Stamp(f(0)).CopyTo(rec, 0)
                    rec(4) = CByte(CInt(f(3)) >> 8)
                    rec(5) = CByte(CInt(f(3)) And 255)
                    rec(6) = CByte(CInt(f(4)) >> 8)
                    rec(7) = CByte(CInt(f(4)) And 255)
                    rec(8) = CByte(f(5))
                    rec(10) = &HFE
                End If
                out.AddRange(rec)
            Next
            Send(out.ToArray(), "100 records from " & first & " (" & Math.Max(0, Math.Min(100, log.Count - first + 1)) & " stored), 1100 bytes")
            Return
        End If
        If dle Then
            bin.Add(b)
            dle = False
        ElseIf b = &H10 Then
            dle = True
        ElseIf b = 1 Then
            bin.Clear()
        ElseIf b = 4 Then
            binKind = 0
            Frame()
        Else
            bin.Add(b)
        End If
    End Sub

    ' SET 109 n: shock record n (from 1) of the list, "dd/MM/yy HH:mm,s1,…,s100": time then 100
    ' samples, LE 32-bit each, 404 bytes and no line.
    Sub SendShock(v As String)
        Dim n As Integer
        Integer.TryParse(v, n)
        Dim shocks = dev.List("shock")
        If n < 1 Or n > shocks.Count Then
            Note("!", "no shock record " & v)
            Return
        End If
        Dim f = shocks(n - 1).Split(","c)
        Dim out As New List(Of Byte)(Stamp(f(0)))
        For i = 1 To 100
            out.AddRange(BitConverter.GetBytes(If(i < f.Length, CInt(f(i)), 0)))
        Next
        Send(out.ToArray(), "shock record " & n & ", 404 bytes")
    End Sub

    ' ---- firmware ----

    ' Intel HEX record at offset i: count, address hi, lo, type, data, checksum (sum is 0).
    Function Checksum(b As IList(Of Byte), i As Integer) As Boolean
        Dim s = 0
        For j = i To i + b(i) + 4
            s += b(j)
        Next
        Return (s And 255) = 0
    End Function

    Sub Record(b As IList(Of Byte), i As Integer)
        Dim address = b(i + 1) * 256 + b(i + 2)
        Select Case b(i + 3)
            Case 0
                For j = 0 To b(i) - 1
                    image(extAddress + address + j) = b(i + 4 + j)
                Next
            Case 2
                extAddress = (b(i + 4) * 256L + b(i + 5)) * 16
            Case 4
                extAddress = (b(i + 4) * 256L + b(i + 5)) * 65536
        End Select
        records += 1
    End Sub

    ' The byte upload (ManageFirmware's .fmx path and the ds30 engine): hello C1 is answered 41 4B,
    ' then each packet 4B. A packet shaped as a HEX record must pass its checksum (else 4E, and the
    ' program sends it again) and is laid into the image by address; any other packet is kept as is.
    Sub Hello()
        Note(">", "C1")
        flashing = True
        packet.Clear()
        raw.Clear()
        image.Clear()
        records = 0
        extAddress = 0
        Thread.Sleep(5)
        Send({&H41, &H4B}, "41 4B")
    End Sub

    Sub EndPacket()
        Dim p = packet.ToArray()
        packet.Clear()
        If Latin(p) = "+++" Then
            flashing = False
            Escape()
            Return
        End If
        Dim isRecord = p.Length = p(0) + 5
        Note(">", HexOf(p))
        Thread.Sleep(5)
        If isRecord AndAlso Not Checksum(p, 0) Then
            Send({&H4E}, "4E (record checksum wrong)")
            Return
        End If
        If isRecord Then Record(p, 0)
        raw.AddRange(p)
        Send({&H4B}, "4B")
        If isRecord AndAlso p(3) = 1 Then EndFlash()
    End Sub

    ' MZ32 bootloader frames: SOH, payload with DLE before any 01/04/10, CRC-16 (XMODEM, low byte
    ' first), EOT. Version 1.4; erase clears the image; a program frame carries HEX records.
    Sub Frame()
        Note(">", "frame " & HexOf(bin))
        If bin.Count < 3 OrElse Crc(bin, bin.Count - 2) <> bin(bin.Count - 2) + 256 * bin(bin.Count - 1) Then
            Note("!", "frame CRC wrong")
            Return
        End If
        Select Case bin(0)
            Case 1
                ReplyFrame(1, 1, 4)
            Case 2
                raw.Clear()
                image.Clear()
                records = 0
                extAddress = 0
                ReplyFrame(2)
            Case 3
                Dim i = 1
                While i < bin.Count - 2
                    If i + bin(i) + 5 > bin.Count - 2 OrElse Not Checksum(bin, i) Then
                        Note("!", "record checksum wrong")
                        Return
                    End If
                    Record(bin, i)
                    i += bin(i) + 5
                End While
                raw.AddRange(bin.Take(bin.Count - 2).Skip(1))
                ReplyFrame(3)
            Case 5
                EndFlash()
            Case Else
                Note("!", "no such bootloader command")
        End Select
    End Sub

    Function Crc(b As IList(Of Byte), n As Integer) As Integer
        Dim c = 0
        For i = 0 To n - 1
            c = c Xor (CInt(b(i)) << 8)
            For j = 1 To 8
                c = If((c And &H8000) <> 0, (c << 1) Xor &H1021, c << 1) And &HFFFF
            Next
        Next
        Return c
    End Function

    Sub ReplyFrame(ParamArray p As Byte())
        Dim c = Crc(p, p.Length)
        Dim out As New List(Of Byte) From {1}
        For Each x In p.Concat({CByte(c And 255), CByte(c >> 8)})
            If x = 1 Or x = 4 Or x = &H10 Then out.Add(&H10)
            out.Add(x)
        Next
        out.Add(4)
        Send(out.ToArray(), "frame " & HexOf(out))
    End Sub

    ' The device's new image: <log>.<address>.bin holds every accepted packet as received; when
    ' they were HEX records, <log>.<address>.hex holds the memory they filled.
    Sub EndFlash()
        flashing = False
        If raw.Count = 0 Then Return
        Dim name = logPath & "." & dev.Address.Replace(":", "")
        File.WriteAllBytes(name & ".bin", raw.ToArray())
        Dim md5 = Security.Cryptography.MD5.Create()
        Note("image", name & ".bin " & raw.Count & " bytes md5 " & HexOf(md5.ComputeHash(raw.ToArray())).Replace(" ", ""))
        If records > 0 Then
            File.WriteAllText(name & ".hex", HexText())
            Note("image", name & ".hex " & records & " records, " & image.Count & " data bytes, md5 by address " & HexOf(md5.ComputeHash(image.Values.ToArray())).Replace(" ", ""))
        End If
        raw.Clear()
    End Sub

    Function HexText() As String
        Dim sb As New StringBuilder
        Dim upper = -1L
        Dim keys = image.Keys.ToList()
        Dim i = 0
        While i < keys.Count
            If keys(i) >> 16 <> upper Then
                upper = keys(i) >> 16
                sb.AppendLine(HexLine(0, 4, {CByte(upper >> 8), CByte(upper And 255)}))
            End If
            Dim n = 1
            While n < 16 AndAlso i + n < keys.Count AndAlso keys(i + n) = keys(i) + n AndAlso keys(i + n) >> 16 = upper
                n += 1
            End While
            sb.AppendLine(HexLine(CInt(keys(i) And &HFFFF), 0, keys.Skip(i).Take(n).Select(Function(k) image(k)).ToArray()))
            i += n
        End While
        sb.AppendLine(":00000001FF")
        Return sb.ToString()
    End Function

    Function HexLine(address As Integer, type As Byte, data As Byte()) As String
        Dim b = New Byte() {CByte(data.Length), CByte(address >> 8), CByte(address And 255), type}.Concat(data).ToList()
        b.Add(CByte((256 - b.Sum(Function(x) CInt(x)) Mod 256) Mod 256))
        Return ":" & HexOf(b).Replace(" ", "")
    End Function
End Module
