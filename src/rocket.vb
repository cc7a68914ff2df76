' Polls a serial port on a timer for GGA position sentences, shows satellite count, fix state,
' altitude and apogee on this form, and logs each fix into parallel arrays. Every logged fix
' rewrites a KML track file from those arrays. Clicking the pin button records the current fix as
' the pad, which is the reference for altitude above ground, and restarts the track. Another click
' mails a map link for the last fix.
Imports System.IO.Ports


Imports System.Net
Imports System.Net.Mail


Public Class rocket

    ''' <summary>
    ''' Counts every GGA line handed to parseGPS, including ones later rejected as too short.
    ''' </summary>
    Private pktCnt As Integer

    Private lat As Double
    Private lon As Double
    Private alt As Double
    Private padLat As Double
    Private padlon As Double
    Private padAlt As Double

    Private maxAlt As Double


    Public rocketID As String

    ''' <summary>
    ''' Parallel track arrays indexed 0 to logSize - 1; entry i of each belongs to the same fix.
    ''' </summary>
    Private latLog(5000) As Double
    Private lonlog(5000) As Double
    Private altlog(5000) As Double
    Private logSize As Integer

    Private Sub rocket_Disposed(sender As Object, e As EventArgs) Handles Me.Disposed
        Me.TopLevelControl.Cursor = Cursors.WaitCursor

        ' Stops ticks so no serial read or parse runs while the form is being torn down.
        updateTimer.Enabled = False
        ' close the app
        KillTheApp()


        Me.TopLevelControl.Cursor = Cursors.Default

    End Sub

    Private Sub rocket_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        updateTimer.Enabled = True
        AppActiveForm = "Rocket"
        pktCnt = 0
        maxAlt = 0

        logSize = 0
        ' Discards bytes already buffered on the port so stale lines are not parsed as fresh
        ' fixes.
        bt.sport.ReadExisting()

    End Sub

    Private Sub parseGPS(ByRef s As String)
        pktCnt += 1
        tbPackets.Text = pktCnt.ToString

        Dim fields() As String = s.Split(","c)
        ' GGA fields used go up to index 9 (0 tag, 2 latitude, 4 longitude, 6 fix quality, 7
        ' satellites, 9 altitude), so shorter lines are dropped.
        If fields.Count < 12 Then Exit Sub

        Try
            ' CInt runs before any icon is hidden, so a non-numeric count throws into the Catch
            ' and leaves the icons as they were; otherwise the first nsat icons are shown, at most
            ' 12.
            Dim nsat As Integer = CInt(fields(7))
            Sat1.Visible = False
            Sat2.Visible = False
            Sat3.Visible = False
            Sat4.Visible = False
            Sat5.Visible = False
            Sat6.Visible = False
            Sat7.Visible = False
            Sat8.Visible = False
            Sat8.Visible = False
            Sat9.Visible = False
            Sat10.Visible = False
            Sat11.Visible = False
            Sat12.Visible = False
            If nsat > 0 Then Sat1.Visible = True
            If nsat > 1 Then Sat2.Visible = True
            If nsat > 2 Then Sat3.Visible = True
            If nsat > 3 Then Sat4.Visible = True
            If nsat > 4 Then Sat5.Visible = True
            If nsat > 5 Then Sat6.Visible = True
            If nsat > 6 Then Sat7.Visible = True
            If nsat > 7 Then Sat8.Visible = True
            If nsat > 8 Then Sat9.Visible = True
            If nsat > 9 Then Sat10.Visible = True
            If nsat > 10 Then Sat11.Visible = True
            If nsat > 11 Then Sat12.Visible = True
        Catch ex As Exception

        End Try

        ' Fix quality "0" means no fix, so position fields are ignored.
        If fields(6) = "0" Then
            gotLock.ForeColor = Color.Gray

        Else
            gotLock.ForeColor = Color.Green
            ' got lock

            Try
                ' Degrees come from the leading digits and minutes from the rest, e.g. "3351.1234"
                ' gives 33 + 51.1234/60 = 33.852057, stored as -33.852057; longitude "15112.3456"
                ' gives 151 + 12.3456/60 = 151.205760. The hemisphere fields 3 and 5 are not read.
                lat = -1 * (CDbl(fields(2).Substring(0, 2)) + (CDbl(fields(2).Substring(2)) / 60))
                lon = CDbl((fields(4).Substring(0, 3))) + (CDbl(fields(4).Substring(3)) / 60)
                alt = CDbl(fields(9))

                latLog(logSize) = lat
                lonlog(logSize) = lon


                altlog(logSize) = alt
                logSize += 1

                writeKML()

            Catch ex As Exception
            End Try


            tbFix.Text = lat.ToString("0.000000") + "," + lon.ToString("0.000000")
            ' Pad text is only set by the pin click, so height above ground is shown only after a
            ' pad is pinned.
            If (Not tbPad.Text = "") Then
                Dim agl As Double = alt - padAlt
                tbAlt.Text = (agl).ToString("0.0m AGL")
                ' maxAlt starts at 0 and only rises, so readings at or below the pad never change
                ' the apogee.
                If agl > maxAlt Then
                    maxAlt = agl
                    tbApogee.Text = maxAlt.ToString("0.0m")
                End If
            End If

        End If


    End Sub

    Private Sub writeKML()
        ' False overwrites the file, so each call writes the whole track from index 0.
        Dim s As New System.IO.StreamWriter("rocket.kml", False)

        s.WriteLine("<?xml version=""1.0"" encoding=""UTF-8""?>")
        s.WriteLine("<kml xmlns=""http://www.opengis.net/kml/2.2"">")
        s.WriteLine("<Document>")
        s.WriteLine("<name>Paths</name>")
        s.WriteLine("<description>Examples of paths. Note that the tessellate tag is by default")
        s.WriteLine("set to 0. If you want to create tessellated lines, they must be authored")
        s.WriteLine("  (or edited) directly in KML.</description>")
        s.WriteLine("<Style id=""yellowLineGreenPoly"">")
        s.WriteLine("  <LineStyle>")
        s.WriteLine("    <color>7f00ffff</color>")
        s.WriteLine("    <width>4</width>")
        s.WriteLine("  </LineStyle>")
        s.WriteLine("  <PolyStyle>")
        s.WriteLine("    <color>7f00ff00</color>")
        s.WriteLine("  </PolyStyle>")
        s.WriteLine("</Style>")
        s.WriteLine("<Placemark>")
        s.WriteLine("<name>Absolute Extruded</name>")
        s.WriteLine("<description>Transparent green wall with yellow outlines</description>")
        s.WriteLine("  <styleUrl>#yellowLineGreenPoly</styleUrl>")
        s.WriteLine("  <LineString>")
        s.WriteLine("    <extrude>1</extrude>")
        s.WriteLine("    <tessellate>1</tessellate>")
        s.WriteLine("    <altitudeMode>absolute</altitudeMode>")
        ' Write rather than WriteLine puts the first coordinate on the tag's own line.
        s.Write("    <coordinates>")

        For ix As Integer = 0 To logSize - 1
            ' KML wants longitude,latitude,altitude; invariant culture keeps a dot as the decimal
            ' separator.
            s.WriteLine(lonlog(ix).ToString(System.Globalization.CultureInfo.InvariantCulture) & "," & latLog(ix).ToString(System.Globalization.CultureInfo.InvariantCulture) & "," & altlog(ix).ToString(System.Globalization.CultureInfo.InvariantCulture))
        Next

        s.WriteLine("    </coordinates>")
        s.WriteLine("    </LineString>")
        s.WriteLine("    </Placemark>")
        s.WriteLine("  </Document>")
        s.WriteLine("</kml>")

        s.Close()
    End Sub

    Private Sub updateTimer_Tick(sender As Object, e As EventArgs) Handles updateTimer.Tick
        ' With a 100 ms timeout, ReadLine throws once no complete line arrives, and the Catch ends
        ' the loop, so each tick drains all waiting lines.
        bt.sport.ReadTimeout = 100
        Try
            While True
                Dim s As String = bt.sport.ReadLine
                ' look for a packet start 
                If s.Substring(0, 7) = "$GPGGA," Then
                    parseGPS(s)

                End If

            End While
        Catch ex As Exception

        End Try


    End Sub

    Private Sub pbpin_Click(sender As Object, e As EventArgs) Handles pbpin.Click
        tbPad.Text = tbFix.Text
        padLat = lat
        padlon = lon
        padAlt = alt
        ' Resetting logSize restarts the KML track from the pad; maxAlt is not reset.
        logSize = 0
    End Sub
    Private Sub PictureBox1_Click(sender As Object, e As EventArgs) Handles PictureBox1.Click
        ' Uses the last parsed lat and lon, whether or not a fix is currently held.
        Dim url As String = "http://www.google.com/maps/place/" + lat.ToString("0.000000") + "," + lon.ToString("0.000000")
        Dim Sml As New Net.Mail.SmtpClient
        Dim Msg As Net.Mail.MailMessage = Nothing
        Try

            Sml.Credentials = New System.Net.NetworkCredential("MAIL_USER_PLACEHOLDER", "MAIL_PASSWORD_PLACEHOLDER")

            Sml.Port = 587
            Sml.Host = "mail.tracker.example"

            Msg = New Net.Mail.MailMessage
            Msg.From = New Net.Mail.MailAddress("tracker@mail.tracker.example")
            Msg.To.Add("tracker@mail.tracker.example")
            Msg.Subject = rocketID + " Location"
            Msg.Body = url


            ' Result or exception text is shown in a message box; Finally disposes the message and
            ' client either way.
            Sml.Send(Msg)

            MsgBox("mail send")

        Catch ex As Exception
            MsgBox(ex.ToString)
        Finally
            If Msg IsNot Nothing Then Msg.Dispose()
            Sml.Dispose()
        End Try

    End Sub

End Class
