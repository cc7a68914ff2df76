' Shared helpers for a desktop tool that talks to field devices through the bt object: a
' nibble-table checksum, string, number and date converters, a UI-friendly busy wait, a
' five-sample moving average, mailing of pending unlock logs, and the firmware-update flow.
' CheckForUpdatedFirmware holds the most state. It reads device settings with bt.GetP, shows the
' firmware dialog for each matching file, writes the settings back with bt.SetP, then hangs up.
' Wait pumps UI messages between device commands, and CheckForUpdatedFirmware and KillTheApp both
' switch off form timers. checkClock pairs myParseDate with myGetDate, which use the same
' "dd/MM/yy HH:mm" layout.
Imports System.IO
Imports System.Text
Imports System.Net
Imports System.Net.Mail

Module utility_functions
    ''' <summary>
    ''' Pause in milliseconds passed to Wait between consecutive settings commands, so the device
    ''' has time to handle each line.
    ''' </summary>
    Public Const InterLineDelay As Integer = 100
    Public Const READ_BOOT_INFO As Integer = 1
    Public Const ERASE_FLASH As Integer = 2
    Public Const PROGRAM_FLASH As Integer = 3
    Public Const READ_CRC As Integer = 4
    Public Const JMP_TO_APP As Integer = 5
    Public Const vbEot As Char = ChrW(4)
    Private numerics As String = "01234567890.+-"

    ''' <summary>
    ''' Lookup of 16 values indexed by a 4-bit value. CalculateCrc consumes each byte as two nibbles
    ''' through it.
    ''' </summary>
    Private crc_table As UShort() = New UShort(15) {&H0, &H1021, &H2042, &H3063, &H4084, &H50A5, &H60C6, &H70E7, &H8108, &H9129, &HA14A, &HB16B, &HC18C, &HD1AD, &HE1CE, &HF1EF}

    ''' <summary>
    ''' Processes len bytes from offset, high nibble first and then low nibble, shifting the running
    ''' value left 4 bits each time. Because of the And &amp;HF, only the low 4 bits of the second
    ''' XOR pick the entry. The value starts at 0, so len 0 returns 0.
    ''' </summary>
    Public Function CalculateCrc(ByRef data As Byte(), ByVal offset As ULong, ByVal len As Integer) As UShort
        Dim nibble As Integer
        Dim index As ULong = offset
        Dim crc As UShort = 0

        While len > 0
            len -= 1
            nibble = (crc >> 12) Xor (data(index) >> 4)
            crc = crc_table(nibble And &HF) Xor (crc << 4)
            nibble = (crc >> 12) Xor (data(index) >> 0)
            crc = crc_table(nibble And &HF) Xor (crc << 4)
            index += 1
        End While
        Return crc And 65535
    End Function

    ''' <summary>
    ''' Passes only if every character is a digit, '.', '+' or '-'. Order is not checked, so "1-2"
    ''' passes and the empty string fails.
    ''' </summary>
    Function myIsNumeric(ByRef s As String) As Boolean
        Dim i As Integer
        If s.Length < 1 Then
            myIsNumeric = False
            Exit Function
        End If

        For i = 0 To s.Length - 1
            If Not (numerics.Contains(s.Substring(i, 1))) Then
                myIsNumeric = False
                Exit Function
            End If
        Next i
        myIsNumeric = True
    End Function

    ''' <summary>
    ''' Treats ds as seconds counted from 0001-01-01 00:00. For example, 86400 gives 0001-01-02
    ''' 00:00.
    ''' </summary>
    Function d2s(ByVal ds As Long) As Date
        Dim d As New DateTime(1, 1, 1, 0, 0, 0)
        d = d.AddSeconds(ds)
        Return d
    End Function
    ''' <summary>
    ''' b1 is the least significant byte, so bytes 01,02,03,04 give &amp;H04030201. A b4 of &amp;H80
    ''' or more gives a negative Integer.
    ''' </summary>
    Function bytes2long(ByVal b1 As Byte, ByVal b2 As Byte, ByVal b3 As Byte, ByVal b4 As Byte) As Integer
        'Convert 4 bytes of an array into a long value (32bit integer)
        Return (CInt(b4) << 24) Or (CInt(b3) << 16) Or (CInt(b2) << 8) Or b1
    End Function

    ''' <summary>
    ''' Needs at least 12 characters. It groups the first 12 in pairs, so "001122AABBCC" becomes
    ''' "00:11:22:AA:BB:CC", and any later characters are dropped.
    ''' </summary>
    Public Function colonate(ByRef b As String) As String
        Return b.Substring(0, 2) + ":" + b.Substring(2, 2) + ":" + b.Substring(4, 2) + ":" + b.Substring(6, 2) + ":" + b.Substring(8, 2) + ":" + b.Substring(10, 2)
    End Function

    ''' <summary>
    ''' Clamps v into the slider's range before assigning it, so an out-of-range value pins the
    ''' slider to that end instead of being set directly.
    ''' </summary>
    Sub setslider(ByVal slider As TrackBar, ByVal v As Integer)
        If v > slider.Maximum Then slider.Value = slider.Maximum : Exit Sub
        If v < slider.Minimum Then slider.Value = slider.Minimum : Exit Sub
        slider.Value = v
    End Sub

    ''' <summary>
    ''' Moving average over the last five samples. The static buffer and write index are shared by
    ''' every caller. flush fills all five slots with the sample, so the average restarts at that
    ''' value at once.
    ''' </summary>
    Public Function filterLoad(ByVal nextSamp As Integer, Optional ByVal flush As Boolean = False) As Integer
        Static lastSamps As Integer() = New Integer(5) {}
        Static abi As Integer = 0
        Dim pKG As Integer
        Dim sum As Long

        If flush Then
            For x = 0 To 4
                lastSamps(x) = nextSamp
            Next
            abi = 0
            pKG = nextSamp
        Else
            lastSamps(abi) = nextSamp
            abi = abi + 1
            ' Wraps the write index so the five slots are reused as a ring buffer.
            If abi > 4 Then abi = 0
            sum = 0
            For x = 0 To 4
                sum += lastSamps(x)
            Next
            ' The Double quotient is rounded into an Integer. For example, 10,10,10,10,12 sums to
            ' 52, and 52/5 = 10.4 gives 10.
            pKG = sum / 5.0
        End If
        filterLoad = pKG
    End Function

    ''' <summary>
    ''' Busy-waits on the tick count while pumping UI messages, so the forms stay responsive. Event
    ''' handlers can therefore run during the pause.
    ''' </summary>
    Public Sub Wait(ByVal msec As Integer)
        Dim stoppit As Integer = Environment.TickCount + msec
        Application.DoEvents()
        While Environment.TickCount < stoppit
            Application.DoEvents()
        End While
    End Sub

    Public Function cleanBadChars(ByRef sin As String) As String
        For i = 0 To sin.Length - 1
        Next i
        Return sin
    End Function

    ''' <summary>
    ''' InStrRev gives 1-based positions, so starti equals the 0-based index just after the last
    ''' separator. For "C:\a\log.txt", starti=5 and lasti=9, so Substring(5,3) gives "log". The path
    ''' needs a dot after the last separator.
    ''' </summary>
    Public Function getFileBaseName(ByVal filepath As String) As String
        Dim starti As Integer = InStrRev(filepath.Replace("/", "\"), "\")
        Dim lasti As Integer = InStrRev(filepath, ".")
        Return filepath.Substring(starti, lasti - starti - 1)
    End Function

    ''' <summary>
    ''' Any failure to open the page is caught and reported as no connection.
    ''' </summary>
    Public Function CheckForInternetConnection() As Boolean
        Try
            Using client = New WebClient()
                Using stream = client.OpenRead("http://www.google.com")
                    Return True
                End Using
            End Using
        Catch
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Only runs when online. Each file in the configs folder whose path contains "_unlock_" is
    ''' mailed as an HTML body, one "&lt;br/&gt;" per line. The file is then deleted even if sending
    ''' failed, so each file is attempted only once.
    ''' </summary>
    Public Sub SendNotices()
        If CheckForInternetConnection() Then

            Dim d = Environment.GetFolderPath(Environment.SpecialFolder.Personal) + "\FSU_Configs"
            Dim di As New IO.DirectoryInfo(d)
            Dim diArr As IO.FileInfo()
            Try
                diArr = di.GetFiles()
            Catch ex As Exception
                diArr = Nothing
                ' A missing or unreadable folder ends the routine silently.
                Exit Sub
            End Try

            For Each f In diArr
                If (f.FullName.Contains("_unlock_")) Then
                    Dim SmtpMail As SmtpClient = Nothing
                    Dim myMessage As MailMessage = Nothing
                    Try 'to send'em in
                        SmtpMail = New SmtpClient()
                        SmtpMail.Credentials = New NetworkCredential("SMTP_USER", "SMTP_PASSWORD")
                        SmtpMail.Port = 587
                        SmtpMail.Host = "mail.company.example"
                        myMessage = New System.Net.Mail.MailMessage()
                        myMessage.From = New MailAddress("alerts@company.example")
                        myMessage.To.Add("support@company.example")
                        myMessage.Subject = "Crane unlock event"
                        myMessage.Body = "_______________________" + vbCrLf
                        Dim sr As New IO.StreamReader(f.FullName)
                        Do While (sr.EndOfStream = False)
                            myMessage.IsBodyHtml = True
                            myMessage.Body += sr.ReadLine + "<br/>"
                        Loop
                        sr.Close()
                        SmtpMail.Send(myMessage)
                    Catch ex As Exception
                    Finally
                        If myMessage IsNot Nothing Then myMessage.Dispose()
                        If SmtpMail IsNot Nothing Then SmtpMail.Dispose()
                        IO.File.Delete(f.FullName) ' Whether or not E-mail was sent - delete file
                    End Try
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Returns True when new firmware was applied and the device must be power cycled, or when the
    ''' version is "*". It returns False when the user declines or when no firmware file lists
    ''' loggerVersion.
    ''' </summary>
    Public Function CheckForUpdatedFirmware(ByVal loggerVersion As String, ByVal productID As String) As Boolean
        Dim e As Boolean = False
        Dim upsi As Single
        Dim strVSN As String
        Dim htv As String
        Dim savedsngs() As String = {"i", "c", "z", "g", "f", "h", "i", "o", "w", "x"}
        Dim savedsngsXL() As String = {"i", "c1", "c2", "z1", "z2", "o1", "o2", "o3", "o4", "o5", "g1", "g2", "h1",
                                       "h2", "x", "a", "q", "w", "b", "t", "j1", "j2"}
        Dim savedVals(40) As String
        Dim bii As Integer
        Dim restart_ML As Boolean = False
        Dim restart_XL As Boolean = False
        Connect2.pinging = False

        Dim firmwaredir As String = Application.StartupPath + "\firmware\" + productID
        ' "*" means the device gave no version. The user is warned and the caller is told to
        ' continue.
        If loggerVersion = "*" Then
            MsgBox("The " + productID + " didn't return a valid firmware version, you may have trouble connecting to it. If so, power cylce the device and retry?", vbInformation, "That's odd!")
            Return True 'continue
        End If
        Try
            upsi = Val(loggerVersion)
        Catch ex As Exception
        End Try
        ' Each product check below compares productID with different casing: exact "maxout" and
        ' "Melratec", and a case-insensitive contains for the XL range.
        If productID = "maxout" And upsi < 1.35 Then
            If MsgBox("This firmware update increases the accuracy of the MaxOut unit. The existing calibration of the unit will be lost!" + vbCrLf +
                          "Only apply this update if you have the means to recalibrate the hoist!" + vbCrLf +
                          "Do you wish to continue?", MsgBoxStyle.Critical + vbYesNo, "READ THIS CAREFULLY") <> MsgBoxResult.Yes Then
                Return False 'quit here
            End If
        End If
        ' Melratec versions between 7.0 and 8.35 lose their data on update, so the keys in
        ' savedsngs are read first, and restart_ML marks them for restore.
        If productID = "Melratec" And upsi > 7.0 And upsi < 8.35 Then

            If MsgBox("This firmware update will erase this loggers data (it's configuration and calibration will be preseved). Are you sure you wish to continue?", MsgBoxStyle.Critical + vbYesNo, "READ THIS CAREFULLY") <> MsgBoxResult.Yes Then
                Return False 'quit here
            End If
            SaveSettings.Show()
            bii = 0
            ' savedVals keeps the read order, and the restore loop later writes values back by the
            ' same index.
            For Each bstr In savedsngs
                savedVals(bii) = bt.GetP(bstr, 1500)
                bii += 1
                Wait(InterLineDelay)
            Next
            restart_ML = True
            SaveSettings.Hide()
        End If
        ' The XL range cannot also match the Melratec branch, so only one restart flag is set and
        ' savedVals holds one product's values.
        If upsi >= 10 And upsi < 11.5 And productID.ToUpper.Contains("MELRATECXL") Then

            If MsgBox("This firmware update will erase this loggers data (it's configuration and calibration will be preseved). Are you sure you wish to continue?", MsgBoxStyle.Critical + vbYesNo, "READ THIS CAREFULLY") <> MsgBoxResult.Yes Then
                Return False 'quit here
            End If
            bii = 0
            SaveSettings.Show()
            For Each bstr In savedsngsXL
                savedVals(bii) = bt.GetP(bstr, 1500)
                bii += 1
                Wait(InterLineDelay)
            Next
            restart_XL = True
            SaveSettings.Hide()
        End If

        ' Version 11.6 can be either XL series, so the user chooses, and series 2 reads its files
        ' from a separate folder.
        If productID = "melratecXL" And loggerVersion = "11.6" Then
            If XL1or2.ShowDialog = DialogResult.Cancel Then Return False
            If XL1or2.rbSeries2.Checked Then
                firmwaredir = Application.StartupPath + "\firmware\melratecxl2"
            End If
        End If

        Dim di As New IO.DirectoryInfo(firmwaredir)
        Dim diArr As IO.FileInfo()
        Try
            diArr = di.GetFiles()
        Catch ex As Exception
            MsgBox("There was a problem scanning for firmware updates. It's not critical, but you should reinstall FSU.", MsgBoxStyle.Information, "FSU problem")
            diArr = New IO.FileInfo() {}
        End Try
        ' Device polling timers are stopped so they don't send commands while firmware is written.
        Melratec.Timer1.Enabled = False
        Accesspack.UpdateTimer.Enabled = False
        HiBeam.updatetimer.Enabled = False
        XL.updateTimer.Enabled = False
        AirWay.UpdateTimer.Enabled = False
        Traffic_Lite.UpdateTimer.Enabled = False
        apgw.updateTimer.Enabled = False

        ' Once a file is applied, loggerVersion becomes that file's version. A later file in the
        ' same folder whose UPGRADES line lists the new version is then offered too, chaining
        ' updates in directory order.
        For Each fnu In diArr
            Dim sr As New IO.StreamReader(fnu.FullName)
            strVSN = sr.ReadLine
            htv = sr.ReadLine
            sr.Close()
            ' Each firmware file starts with its version line, then an "UPGRADES:" line listing
            ' the versions it replaces; a listed version must match whole, so a listed "11.1" does
            ' not match "1.1".
            If UCase(Left(Trim(htv), 9)) = "UPGRADES:" AndAlso
               (Text.RegularExpressions.Regex.IsMatch(htv, "(?<![0-9.])" & Text.RegularExpressions.Regex.Escape(loggerVersion) & "(?![0-9.])") Or loggerVersion = "*") Then

                ' Maps the folder to a fixed hex file name for known products. Otherwise the
                ' matched file itself is used.
                If fnu.FullName.Contains("melratecxl") Then
                    firmware.filename.Text = fnu.DirectoryName + "\melratecxl.hex"
                ElseIf fnu.FullName.Contains("apgw") Then
                    firmware.filename.Text = fnu.DirectoryName + "\apgw.hex"
                ElseIf fnu.FullName.Contains("HoistNetGW") Then
                    firmware.filename.Text = fnu.DirectoryName + "\HoistNetGW.hex"
                ElseIf fnu.FullName.Contains("JackControl") Then
                    firmware.filename.Text = fnu.DirectoryName + "\JackControl.hex"
                ElseIf fnu.FullName.Contains("HB200") Then
                    firmware.filename.Text = fnu.DirectoryName + "\HB200.hex"
                ElseIf fnu.FullName.Contains("SideWise") Then
                    firmware.filename.Text = fnu.DirectoryName + "\SideWise.hex"
                Else
                    firmware.filename.Text = fnu.FullName
                End If
                firmware.file_fw_ver.Text = strVSN
                firmware.logger_fw_ver.Text = loggerVersion
                Cursor.Current = Cursors.Default
                firmware.ShowDialog()
                If firmware.DialogResult = DialogResult.OK Then
                    loggerVersion = strVSN
                    e = True
                Else
                    ' A cancel returns at once, before the settings restore and hang-up steps
                    ' below.
                    Return False
                End If
            End If
        Next

        If (restart_ML = True) Then
            bii = 0
            RestoreSettings.Show()
            For Each bstr In savedsngs
                ' Settings are read with lower-case keys and written back with the same keys in
                ' upper case.
                bt.SetP(bstr.ToUpper, savedVals(bii))
                bii += 1
                Wait(InterLineDelay)
            Next
            Wait(InterLineDelay)
            ' "E" is sent after the values, followed by a 5 second pause before the restore form
            ' is hidden.
            bt.SetP("E", "")
            Wait(5000)
            RestoreSettings.Hide()
        End If
        If (restart_XL = True) Then
            bii = 0
            RestoreSettings.Show()
            ' "<" is sent before the first value and again after every tenth value written (10 and
            ' 20 of the 22).
            bt.SetP("<", "")
            Wait(InterLineDelay)
            For Each bstr In savedsngsXL
                bt.SetP(bstr.ToUpper, savedVals(bii))
                bii += 1
                If bii Mod 10 = 0 Then
                    Wait(InterLineDelay)
                    bt.SetP("<", "")
                End If
                Wait(InterLineDelay)
            Next
            Wait(InterLineDelay)
            bt.SetP("E", "")
            Wait(5000)
            RestoreSettings.Hide()
        End If

        If productID.ToUpper = "MELRATEC" And upsi <= 9.6 And e Then
            MsgBox("This update improved the accuracy of the device by changing the way it read the load signal." + vbCrLf +
                   "The calibration as not been affected, but you should rezero the logger with a slack rope.", vbInformation, "Notice")
        End If
        If e Then
            bt.Hangup(False)
            MsgBox("You must power cycle the " + productID + " and reconnect", vbInformation)
            Return True 'new firmware
        Else
            Return False 'old firmware
        End If
    End Function


    ''' <summary>
    ''' Expects a 17-character address, then one separator character, then the name. For
    ''' "00:11:22:33:44:55 \"Dev\"", the name is Dev with the quotes removed. Shorter input gives
    ''' "".
    ''' </summary>
    Function GetBTName(ByVal btThing As String) As String
        If btThing.Length > 17 Then
            Return btThing.Substring(18).Replace("""", "")
        Else
            Return ""
        End If
    End Function

    ''' <summary>
    ''' Takes the first 17 characters as the address, with any quotes removed.
    ''' </summary>
    Function GetBTAddress(ByVal btThing As String) As String
        If btThing.Length > 17 Then
            Return btThing.Substring(0, 17).Replace("""", "")
        Else
            Return ""
        End If
    End Function

    ''' <summary>
    ''' Uses the first character as the high nibble and the last as the low nibble, so "3F" gives
    ''' 48+15 = 63. Only digits and upper-case A–F map correctly. A one-character "A" gives
    ''' &amp;HAA.
    ''' </summary>
    Function hex2bin(ByVal s As String) As Byte
        Dim t As Integer
        Dim u As Integer
        t = Asc(s)
        u = Asc(Right(s, 1))
        If (t >= Asc("0") And t <= Asc("9")) Then
            hex2bin = 16 * (t - Asc("0"))
        Else
            hex2bin = 16 * (t - Asc("A") + 10)
        End If
        If (u >= Asc("0") And u <= Asc("9")) Then
            hex2bin = hex2bin + u - Asc("0")
        Else
            hex2bin = hex2bin + u - Asc("A") + 10
        End If
    End Function


    ''' <summary>
    ''' Keeps only the last two digits above 99, so a year of 2024 prints as "24". Values under 10
    ''' get a leading zero.
    ''' </summary>
    Private Function twoDig(ByVal i As Integer) As String
        If i < 10 Then
            Return "0" + i.ToString
        ElseIf i > 99 Then
            Return (i Mod 100).ToString
        Else
            Return i.ToString
        End If
    End Function 'twoDig 

    ''' <summary>
    ''' ASCIIEncoding replaces characters outside 0–127 with '?'.
    ''' </summary>
    Public Function String2Byte(ByVal s As String) As Byte()
        Dim encoding As ASCIIEncoding = New ASCIIEncoding()
        Return encoding.GetBytes(s)
    End Function

    ''' <summary>
    ''' Produces "dd/MM/yy HH:mm", the layout myParseDate reads.
    ''' </summary>
    Function myGetDate() As String
        Return twoDig(Now.Day) & "/" & twoDig(Now.Month) & "/" & twoDig(Now.Year) + " " + twoDig(Now.Hour) + ":" + twoDig(Now.Minute)
    End Function


    Public Function myParseDate(ByVal din As String) As Date
        Dim dout As DateTime
        Try
            ' Reads fixed positions from text like "05/03/24 14:07": day 0–1, month 3–4, two-digit
            ' year 6–7 prefixed with "20", hour 9–10, minute 12–13.
            dout = New Date("20" + din.Substring(6, 2), din.Substring(3, 2), din.Substring(0, 2), din.Substring(9, 2), din.Substring(12, 2), 0)
        Catch ex As Exception
            ' Any parse failure gives a fixed fallback date. For a current clock this is far
            ' outside the 10-minute window, so checkClock will offer to reset the device time.
            dout = New Date(2001, 1, 1, 9, 30, 0)
        End Try
        Return dout
    End Function


    Sub checkClock()
        Dim dblah As String = bt.GetP("y", 1500)
        Dim moutadiff As DateTime = myParseDate(dblah)
        ' Prompts only when the device clock differs from local time by more than 10 minutes, in
        ' either direction.
        If Math.Abs(CInt((Now - moutadiff).TotalMinutes)) > 10 Then
            If MsgBox("The Date/Time on this device is " + vbCrLf + dblah + vbCrLf + "Would you like to set it to " + vbCrLf + myGetDate(), MsgBoxStyle.YesNo, "Date/Time Warning") = MsgBoxResult.Yes Then
                ' The device is sent "<unlock>", then given a pause and a flush of pending input
                ' before the new time is written with "Y".
                bt.SetP("<unlock>", "")
                Wait(200)
                bt.Flush()
                bt.SetP("Y", myGetDate())
            End If
        End If
    End Sub

    ''' <summary>
    ''' "*" (no value from the device) and parse failures give min. Otherwise the value is clamped,
    ''' so "150" with a range of 0 to 100 gives 100, and non-numeric text yields 0 before clamping.
    ''' </summary>
    Function SafeVal(ByVal s As String, ByVal min As Integer, ByVal max As Integer) As Integer
        SafeVal = min
        If s = "*" Then
            Exit Function
        End If
        Try
            SafeVal = Val(s)
            If SafeVal < min Then SafeVal = min
            If SafeVal > max Then SafeVal = max
        Catch
        End Try
    End Function

    ''' <summary>
    ''' Returns the UI to the connect screen. Hang-up errors are ignored so the timers are still
    ''' disabled, and AppActiveForm is cleared.
    ''' </summary>
    Public Sub KillTheApp()
        Connect2.pinging = False
        Connect2.Show()
        Try
            bt.Hangup(False)
        Catch
        End Try
        Connect2.pbRedo.Enabled = True

        Melratec.Timer1.Enabled = False
        Accesspack.UpdateTimer.Enabled = False
        XL.updateTimer.Enabled = False
        debug.Timer1.Enabled = False

        AirWay.UpdateTimer.Enabled = False
        AirWay2.updateTimer.Enabled = False
        HiBeam.updatetimer.Enabled = False
        RangePro.UpdateTimer.Enabled = False
        JackControl.UpdateTimer.Enabled = False
        JackPendant.UpdateTimer.Enabled = False
        CheckPoint.updateTimer.Enabled = False
        SideWise.updateTimer.Enabled = False
        LogMobile.updateTimer.Enabled = False
        MelratecDX.updateTimer.Enabled = False
        MelratecSL.updateTimer.Enabled = False
        Saber6.UpdateTimer.Enabled = False
        wapgw.updateTimer.Enabled = False
        rocket.updateTimer.Enabled = False
        MaxoutDX.updateTimer.Enabled = False
        Door2.UpdateTimer.Enabled = False
        WiCell.updateTimer.Enabled = False

        Connect2.Cursor = Cursors.Default
        AppActiveForm = ""
    End Sub

    Public Function Byte2String(ByVal b() As Byte) As String
        Dim encoding As ASCIIEncoding = New ASCIIEncoding()
        Dim j As Integer = 0
        ' Counts leading bytes in the range 32 to 125 and stops at the first byte outside it. The
        ' array must contain such a byte, or the index runs past its end.
        While b(j) > 31 And b(j) < 126
            j += 1
        End While

        Return Trim(encoding.GetString(b, 0, j))
    End Function

    ''' <summary>
    ''' Copies bytes in the range 10 to 125 into sbuf, which keeps LF and CR but drops tab and other
    ''' control bytes. It returns the number of CRs, so "OK" CR LF gives 1.
    ''' </summary>
    Public Function B2SLF(ByRef sbuf As String, ByRef buf As Byte(), ByVal blen As Integer)
        Dim foundCR As Integer = 0
        Dim bIn As Byte
        sbuf = ""
        For ibuf = 0 To blen - 1
            bIn = buf(ibuf)
            If bIn > 9 And bIn < 126 Then
                sbuf += Chr(bIn)
            End If
            If bIn = 13 Then
                foundCR += 1
            End If
        Next ibuf
        B2SLF = foundCR
    End Function
End Module 'utility_functions
