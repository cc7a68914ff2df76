' Stands in for the servers the program reaches over the network, on one loopback address:
' - the web server of the update check (http://obretia.example/fsu_version.xml, served from the
'   version file, read again at each request so it can be edited while this runs) and the page the
'   connectivity probe opens (http://www.google.com; any other path answers 200);
' - the mail servers of the unlock notices (mail.company.example:587) and of Rocket's e-mail
'   (mail.tracker.example:587): plain SMTP, each message stored as a .eml file in the mail folder.
' stubs/net/run points those names at the address.
' Usage: mono netstub.exe <address> <mail folder> <version file>

Module NetStub
    Private mailDir, versionFile As String
    Private mails As Integer

    Sub Main(args As String())
        Dim address = IPAddress.Parse(args(0))
        mailDir = args(1)
        versionFile = args(2)
        Directory.CreateDirectory(mailDir)
        Dim web As New TcpListener(address, 80)
        Dim smtp As New TcpListener(address, 587)
        web.Start()
        smtp.Start()
        Console.WriteLine("listening on " & args(0) & " (http 80, smtp 587)")
        Dim t As New Thread(Sub() Serve(smtp, AddressOf Mail)) With {.IsBackground = True}
        t.Start()
        Serve(web, AddressOf Page)
    End Sub

    Private Sub Serve(listener As TcpListener, handler As Action(Of StreamReader, StreamWriter))
        Do
            Using c = listener.AcceptTcpClient(), s = c.GetStream(),
                  r As New StreamReader(s, Encoding.ASCII), w As New StreamWriter(s, Encoding.ASCII)
                w.NewLine = vbCrLf
                w.AutoFlush = True
                Try
                    handler(r, w)
                Catch ex As Exception
                    Console.WriteLine(ex.Message)
                End Try
            End Using
        Loop
    End Sub

    Private Sub Page(r As StreamReader, w As StreamWriter)
        Dim request = r.ReadLine()
        Do While r.ReadLine() <> ""
        Loop
        Console.WriteLine("http " & request)
        Dim body = "<html></html>"
        If request.Split(" "c)(1).EndsWith("/fsu_version.xml") Then body = File.ReadAllText(versionFile)
        Dim bytes = Encoding.UTF8.GetBytes(body)
        w.Write("HTTP/1.0 200 OK" & vbCrLf & "Content-Type: text/xml" & vbCrLf & "Content-Length: " & bytes.Length & vbCrLf & "Connection: close" & vbCrLf & vbCrLf)
        w.BaseStream.Write(bytes, 0, bytes.Length)
    End Sub

    Private Sub Mail(r As StreamReader, w As StreamWriter)
        w.WriteLine("220 stand-in ESMTP")
        Dim envelope As New StringBuilder
        Do
            Dim cmd = r.ReadLine()
            If cmd Is Nothing Then Exit Do
            Dim verb = cmd.Split(" "c)(0).ToUpperInvariant()
            Select Case verb
                Case "EHLO", "HELO"
                    w.WriteLine("250 stand-in")
                Case "MAIL", "RCPT"
                    envelope.AppendLine("X-Envelope: " & cmd)
                    w.WriteLine("250 OK")
                Case "DATA"
                    w.WriteLine("354 End data with <CR><LF>.<CR><LF>")
                    Dim text As New StringBuilder(envelope.ToString())
                    Do
                        Dim l = r.ReadLine()
                        If l Is Nothing OrElse l = "." Then Exit Do
                        If l.StartsWith(".") Then l = l.Substring(1)
                        text.AppendLine(l)
                    Loop
                    mails += 1
                    Dim name = Path.Combine(mailDir, Now.ToString("yyyyMMdd-HHmmss-") & mails & ".eml")
                    File.WriteAllText(name, text.ToString())
                    Console.WriteLine("mail " & name)
                    envelope.Clear()
                    w.WriteLine("250 OK stored")
                Case "QUIT"
                    w.WriteLine("221 Bye")
                    Exit Do
                Case Else
                    w.WriteLine("250 OK")
            End Select
        Loop
    End Sub
End Module
