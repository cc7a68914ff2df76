Imports System.Xml
Imports System.IO

Public NotInheritable Class SplashScreen1

    Const WM_CLOSE As Integer = &H10
    Const INFINITE As Integer = -1
    Const SYNCHRONIZE As Integer = &H100000


    Private Sub tStartup_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tStartup.Tick
        ' The timer is switched off first so its tick cannot fire again while the DoEvents calls
        ' below pump messages. Each DoEvents lets the status label repaint before the next
        ' blocking step.
        tStartup.Enabled = False
        tbStatus.Text = "Checking for exiting instances"
        Application.DoEvents()

        SendNotices()

        tbStatus.Text = "Checking for updated software"
        Application.DoEvents()
        ' Any failure of the update check, such as no network or a malformed feed, is swallowed so
        ' startup carries on.
        Try
            checkVersion()
        Catch ex As Exception

        End Try
        tbStatus.Text = "Looking for Link-2 Modem"
        Application.DoEvents()

        bt = New JALNOLORBlue("auto")

        ' Without a modem the application exits here instead of opening Connect2.
        If Not bt.Link2Found Then
            MsgBox("Unable to connect to Link-2 Modem.", MsgBoxStyle.Critical, "A Problem")
            Application.Exit()
            Exit Sub
        End If
        Connect2.Show()
        Me.Hide()
    End Sub

    'this checks the online xml file to compare version numbers
    Private Sub checkVersion()
        ' The local major.minor is the fallback. If the feed has no FSUVER element, the versions
        ' compare equal and no message is shown.
        Dim thisVer As String = My.Application.Info.Version.Major & "." & My.Application.Info.Version.Minor
        Dim sDesc As String
        sDesc = ""
        Dim currentVer, myVer As Version
        Dim rssReader As New XmlTextReader("http://obretia.example/fsu_version.xml")
        Try
            rssReader.DtdProcessing = DtdProcessing.Ignore
            While rssReader.Read()
                ' After a matching start tag, Read moves onto its text node, whose Value is taken.
                ' A later matching element overwrites an earlier one.
                If rssReader.Name = "FSUVER" Then
                    rssReader.Read()
                    thisVer = rssReader.Value
                    rssReader.Read()
                End If
                If rssReader.Name = "DESCRIPTION" Then
                    rssReader.Read()
                    sDesc = rssReader.Value
                    rssReader.Read()
                End If
            End While
        Finally
            rssReader.Close()
        End Try

        Try
            ' A feed value such as "2.3.1" counts as newer than the local 2.3, because the
            ' two-part local version has an undefined build, which compares lower.
            currentVer = New Version(thisVer.Trim())
            ' Major and minor are compared as separate numbers, e.g. 2.15 is newer than 2.9.
            myVer = New Version(My.Application.Info.Version.Major, My.Application.Info.Version.Minor)

            ' Only a newer release is reported, e.g. 2.4 against 2.3.
            If currentVer.CompareTo(myVer) > 0 Then
                MsgBox("A new version of this software ( v" & thisVer & ") is available." & vbCrLf & "Release notes:" & vbCrLf & sDesc & vbCrLf & vbCrLf & "You should visit http://www.obretia.example", MsgBoxStyle.Information, "Out of Date")
            End If
        Catch ex As Exception

        End Try

    End Sub

    Private Sub SplashScreen1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Copyright.Text = My.Application.Info.Copyright
        Version.Text = "Version " & My.Application.Info.Version.Major & "." & My.Application.Info.Version.Minor
        ' Starting the timer here delays the startup checks until the form has loaded and can show
        ' status.
        tStartup.Enabled = True
    End Sub
End Class
