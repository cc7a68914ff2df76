Imports System.IO

''' <summary>
''' Starts the Link-2 stand-in (stubs/link2) with a fresh copy of its device file behind a
''' pseudo-terminal linked as COM1 in the test folder, as stubs/start does, and lets the program's
''' own JALNOLORBlue find it. One stand-in serves the whole run; tests reach devices through the
''' device list (Connect2) as a user does.
''' </summary>
Public Class Link2Fixture
    Implements IDisposable

    Public ReadOnly Root As String
    Public ReadOnly LogPath As String
    Private ReadOnly socat As Process
    Private discovered As Boolean

    Public Sub New()
        Root = Directory.GetCurrentDirectory()
        While Not Directory.Exists(Path.Combine(Root, "stubs", "link2"))
            Root = Path.GetDirectoryName(Root)
        End While
        Dim data = Path.Combine(Path.GetTempPath(), "link2-" & Guid.NewGuid().ToString("N") & ".txt")
        File.Copy(Path.Combine(Root, "stubs", "link2", "devices.txt"), data)
        LogPath = Path.ChangeExtension(data, ".log")
        File.Delete("COM1")
        Dim exe = Path.Combine(Root, "stubs", "link2", "bin", "Debug", "net48", "link2.exe")
        socat = Process.Start(New ProcessStartInfo("socat", "pty,raw,echo=0,link=COM1 EXEC:""mono " & exe & " " & data & " " & LogPath & """") With {.UseShellExecute = False})
        For i = 1 To 100
            If File.Exists("COM1") Then Exit For
            Threading.Thread.Sleep(100)
        Next
        bt = New JALNOLORBlue("auto")
    End Sub

    ''' <summary>What the stand-in has received and sent so far.</summary>
    Public Function Log() As String
        Using r As New StreamReader(New FileStream(LogPath, FileMode.Open, FileAccess.Read, FileShare.ReadWrite))
            Return r.ReadToEnd()
        End Using
    End Function

    ''' <summary>The device list's item for the first device whose name holds the text.</summary>
    Public Function Item(ByVal name As String) As ListViewItem
        If Not discovered Then
            MyProject.Forms.Connect2.CreateControl()
            CallByName2(MyProject.Forms.Connect2, "Discover", False)
            discovered = True
        End If
        Return MyProject.Forms.Connect2.lvDevices.Items.Cast(Of ListViewItem).First(Function(i) i.Text.Contains(name))
    End Function

    ''' <summary>Connects to the device as a double-click in the device list does.</summary>
    Public Sub Open(ByVal name As String)
        CallByName2(MyProject.Forms.Connect2, "Connect", Item(name), False)
    End Sub

    ''' <summary>Calls one of the form's own private handlers.</summary>
    Public Shared Function CallByName2(ByVal target As Object, ByVal method As String, ParamArray args() As Object) As Object
        Dim m = target.GetType().GetMethod(method, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public)
        Try
            Return m.Invoke(target, args)
        Catch ex As Reflection.TargetInvocationException
            Throw ex.InnerException
        End Try
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        If bt.sport.IsOpen Then bt.sport.Close()
        If Not socat.HasExited Then socat.Kill()
        File.Delete("COM1")
    End Sub
End Class

<CollectionDefinition("Link2")>
Public Class Link2Collection
    Implements ICollectionFixture(Of Link2Fixture)
End Class
