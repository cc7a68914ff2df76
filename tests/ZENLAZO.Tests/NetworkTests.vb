Imports System.IO

''' <summary>
''' Starts the network stand-in (stubs/net) on the address that stubs/net/run points the program's
''' server names at (NET_ADDR), with its own mail folder and version file.
''' </summary>
Public Class NetStubFixture
    Implements IDisposable

    ''' <summary>
    ''' A unique folder name in the temp directory per fixture; the version file is a sibling with
    ''' the same name plus .xml.
    ''' </summary>
    Public ReadOnly MailDir As String = Path.Combine(Path.GetTempPath(), "netstub-" & Guid.NewGuid().ToString("N"))
    Public ReadOnly VersionFile As String = MailDir & ".xml"
    Private ReadOnly stub As Process

    Public Sub New()
        Dim address = Environment.GetEnvironmentVariable("NET_ADDR")
        If address Is Nothing Then Throw New InvalidOperationException("NET_ADDR is not set: run the tests through stubs/net/run, as tests/run does.")
        Dim root = Directory.GetCurrentDirectory()
        ' Walks up from the working directory until a folder holding stubs/net is found. If no
        ' ancestor has one, root becomes Nothing and Path.Combine throws.
        While Not Directory.Exists(Path.Combine(root, "stubs", "net"))
            root = Path.GetDirectoryName(root)
        End While
        ' The version file starts empty; each update-check test writes its own contents before
        ' calling.
        File.WriteAllText(VersionFile, "")
        Dim exe = Path.Combine(root, "stubs", "net", "bin", "Debug", "net48", "netstub.exe")
        ' Runs the stub under mono with the address, mail folder and version file as arguments.
        ' Standard output is redirected so its first line can be read.
        stub = Process.Start(New ProcessStartInfo("mono", String.Join(" ", exe, address, MailDir, VersionFile)) With {.UseShellExecute = False, .RedirectStandardOutput = True})
        ' Its first line says it listens.
        stub.StandardOutput.ReadLine()
    End Sub

    ''' <summary>The stored mails, as received.</summary>
    Public Function Mails() As String()
        ' One string per stored file, in the order Directory.GetFiles returns them.
        Return Directory.GetFiles(MailDir).Select(Function(f) File.ReadAllText(f)).ToArray()
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Kills the stub if it is still running, then removes the mail folder with everything in
        ' it and the version file.
        If Not stub.HasExited Then stub.Kill()
        Directory.Delete(MailDir, True)
        File.Delete(VersionFile)
    End Sub
End Class

''' <summary>
''' Link2Fixture comes from the shared collection. NetStubFixture is a class fixture, so one stub
''' process serves all tests here.
''' </summary>
<Collection("Link2")>
Public Class NetworkTests
    Implements IClassFixture(Of NetStubFixture)

    Private ReadOnly link As Link2Fixture
    Private ReadOnly net As NetStubFixture

    Public Sub New(ByVal fixture As Link2Fixture, ByVal stub As NetStubFixture)
        link = fixture
        net = stub
    End Sub

    ''' <summary>
    ''' Runs the action while a timer answers each dialog it opens (a name typed into its text box,
    ''' then Yes or OK) and returns the dialogs' titles.
    ''' </summary>
    Private Shared Function Answering(ByVal action As Action) As List(Of String)
        Dim titles As New List(Of String)
        ' Forms already open are listed first, so only dialogs opened by the action are answered.
        ' Each handled dialog is added to the list so it is never answered twice.
        Dim before = Application.OpenForms.Cast(Of Form).ToList()
        ' A Windows Forms timer, so it ticks inside the modal loops the action opens on this
        ' thread.
        Dim t As New Timer With {.Interval = 300}
        AddHandler t.Tick, Sub()
                               For Each f In Application.OpenForms.Cast(Of Form).Except(before).Where(Function(x) x.Visible).ToList()
                                   titles.Add(f.Text)
                                   before.Add(f)
                                   Dim all = Descendants(f)
                                   For Each box In all.OfType(Of TextBox)()
                                       box.Text = "Net Tester"
                                   Next
                                   ' Clicks the first Yes or OK button, ignoring the & marker; a
                                   ' dialog with neither is closed.
                                   Dim answer = all.OfType(Of Button).FirstOrDefault(Function(b) {"Yes", "OK"}.Contains(b.Text.Replace("&", "")))
                                   If answer IsNot Nothing Then answer.PerformClick() Else f.Close()
                               Next
                           End Sub
        t.Start()
        Try
            action()
        Finally
            ' Stopping in Finally keeps the timer from answering dialogs after a failing action.
            t.Stop()
        End Try
        Return titles
    End Function

    Private Shared Function Descendants(ByVal c As Control) As List(Of Control)
        Return c.Controls.Cast(Of Control).SelectMany(Function(x) {x}.Concat(Descendants(x))).ToList()
    End Function

    <Fact>
    Public Sub TheUpdateCheckTellsOfANewerVersionOnly()
        Dim v = MyProject.Application.Info.Version
        ' A version one major above the running one, for example 4.0 against 3.x, must raise
        ' exactly one dialog titled Out of Date.
        File.WriteAllText(net.VersionFile, "<FSU><FSUVER>" & (v.Major + 1) & ".0</FSUVER><DESCRIPTION>Notes</DESCRIPTION></FSU>")
        Assert.Equal({"Out of Date"}, Answering(Sub() Link2Fixture.CallByName2(MyProject.Forms.SplashScreen1, "checkVersion")))
        ' The same major and minor must raise no dialog at all.
        File.WriteAllText(net.VersionFile, "<FSU><FSUVER>" & v.Major & "." & v.Minor & "</FSUVER></FSU>")
        Assert.Empty(Answering(Sub() Link2Fixture.CallByName2(MyProject.Forms.SplashScreen1, "checkVersion")))
    End Sub

    <Fact>
    Public Sub AMelratecDXUnlockIsMailedAndItsFileDeleted()
        link.Open("Hoist-DX")
        Dim dx = MyProject.Forms.MelratecDX
        dx.updateTimer.Enabled = False
        dx.cbLocked.Checked = True
        dx.updateTimer.Enabled = True
        ' Unchecking asks for the unlock. The timer answers a warning and then the authorisation,
        ' typing Net Tester as the name.
        Dim titles = Answering(Sub() dx.cbLocked.Checked = False)
        Dim id = dx.tb_Equipment_ID.Text
        dx.Close()
        Assert.Equal({"Critical", "Unlock authorisation"}, titles)
        ' Exactly one mail must carry the unlock subject, the unit ID and the typed name.
        Assert.Single(net.Mails(), Function(m) m.Contains("Subject: Crane unlock event") AndAlso m.Contains(id & " was unlocked at ") AndAlso m.Contains(" by Net Tester "))
        Dim folder = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments), "FSU_Configs")
        ' After a successful mail, no unlock file for this ID is left; offline, the Melratec DX
        ' test expects it to remain.
        Assert.Empty(Directory.GetFiles(folder, "MelratecDX-" & id & "_unlock_*"))
    End Sub

    <Fact>
    Public Sub RocketsEmailButtonMailsTheMapLink()
        link.Open("Alpha")
        ' The handler is called with a Nothing sender; one dialog is expected and is answered.
        Dim titles = Answering(Sub() Link2Fixture.CallByName2(MyProject.Forms.rocket, "PictureBox1_Click", Nothing, EventArgs.Empty))
        MyProject.Forms.rocket.Close()
        Assert.Single(titles)
        ' The mail subject is the Alpha item's text followed by Location, and the body holds a
        ' maps place link.
        Assert.Single(net.Mails(), Function(m) m.Contains("Subject: " & link.Item("Alpha").Text & " Location") AndAlso m.Contains("http://www.google.com/maps/place/"))
    End Sub
End Class
