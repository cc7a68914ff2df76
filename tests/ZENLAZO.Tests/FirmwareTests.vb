Imports System.IO

''' <summary>
''' Manage Firmware's three upload paths (legacy .fmx lines, ds30 .hex, MZ32 frames) against the
''' Link-2 stand-in. Each test writes a small package into the program's firmware folder, opens
''' Manage Firmware as the device list's menu item does, picks the package and clicks Update; a
''' timer closes every message box the update shows and keeps its text.
''' </summary>
<Collection("Link2")>
Public Class FirmwareTests
    Private ReadOnly link As Link2Fixture

    Public Sub New(ByVal fixture As Link2Fixture)
        link = fixture
    End Sub

    ' Intel HEX records from 1FFE0h to last (80 bytes, one MZ32 frame, unless told): a 04 record per
    ' 64 KiB page, 16 data bytes a record, the end record; badRecord gets a wrong checksum.
    Private Shared Function Records(Optional ByVal badRecord As Integer = -1, Optional ByVal last As Integer = &H2002F) As List(Of Byte())
        Dim list As New List(Of Byte())
        For a As Integer = &H1FFE0 To last Step 16
            If a = &H1FFE0 Or (a And &HFFFF) = 0 Then list.Add(Rec(0, 4, New Byte() {0, CByte(a >> 16)}))
            list.Add(Rec(a And &HFFFF, 0, Enumerable.Range(a, 16).Select(Function(i) CByte(i * 7 And 255)).ToArray()))
        Next
        list.Add(Rec(0, 1, New Byte() {}))
        If badRecord >= 0 Then list(badRecord)(list(badRecord).Length - 1) = list(badRecord)(list(badRecord).Length - 1) Xor CByte(1)
        Return list
    End Function

    Private Shared Function Rec(ByVal address As Integer, ByVal type As Byte, ByVal data As Byte()) As Byte()
        Dim r = New Byte() {CByte(data.Length), CByte(address >> 8), CByte(address And 255), type}.Concat(data).ToList()
        r.Add(CByte((256 - r.Sum(Function(b) CInt(b)) Mod 256) Mod 256))
        Return r.ToArray()
    End Function

    Private Shared Function HexText(ByVal recs As List(Of Byte())) As String()
        Return recs.Select(Function(r) ":" & String.Concat(r.Select(Function(b) b.ToString("X2")))).ToArray()
    End Function

    ''' <summary>
    ''' Writes firmware\type\version.fmx (three header lines, then the records as .fmx data lines
    ''' when legacy) and version.hex, flashes it to the device from Manage Firmware and returns the
    ''' message boxes' texts. Its image file starts deleted, so Image is Nothing when nothing was
    ''' written.
    ''' </summary>
    Private Function Flash(ByVal name As String, ByVal type As String, ByVal version As String, ByVal upgrades As String, ByVal recs As List(Of Byte()), ByVal legacy As Boolean) As String
        Dim dir = Path.Combine(Application.StartupPath, "firmware", type)
        Directory.CreateDirectory(dir)
        Dim data = If(legacy, recs.Select(Function(r) String.Join(" ", r.Select(Function(b) b.ToString("X2")))), Enumerable.Empty(Of String)())
        File.WriteAllLines(Path.Combine(dir, version & ".fmx"), {version, upgrades, "Test package"}.Concat(data))
        File.WriteAllLines(Path.Combine(dir, version & ".hex"), HexText(recs))
        Dim item = link.Item(name)
        File.Delete(ImagePath(name))
        ' The list's icons are loaded by the list's first timer tick, which a test never runs.
        If MyProject.Forms.Connect2.icons.Images.Count = 0 Then Link2Fixture.CallByName2(MyProject.Forms.Connect2, "loadImageResources")

        Dim mf = MyProject.Forms.ManageFirmware
        Dim texts As New List(Of String)
        Dim started As Boolean = False
        Dim clock = Stopwatch.StartNew()
        Dim t As New Timer With {.Interval = 200}
        AddHandler t.Tick, Sub()
                               For Each f In Application.OpenForms.Cast(Of Form).Where(Function(x) x.GetType().Name = "MessageBoxForm").ToList()
                                   texts.Add(CStr(f.GetType().GetField("msgbox_text", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(f)))
                                   f.Close()
                               Next
                               If Not started AndAlso mf.lbFirmwares.Visible Then
                                   started = True
                                   mf.lbFirmwares.SelectedIndex = mf.lbFirmwares.FindString(version & ":")
                                   If mf.lbFirmwares.SelectedIndex < 0 Then mf.Close() Else mf.BeginInvoke(New MethodInvoker(Sub() Link2Fixture.CallByName2(mf, "pbupdateover_Click", Nothing, Nothing)))
                               End If
                               ' The watchdog closes the dialog once; closing waits for a running dial.
                               If clock.Elapsed.TotalSeconds > 120 Then clock.Reset() : mf.Close()
                           End Sub
        t.Start()
        mf.ShowDialog(item.Tag & " " & item.Text, item.ImageIndex)
        utility_functions.Wait(500)
        t.Stop()
        Assert.True(started, "the package was not listed")
        Return String.Join(" | ", texts)
    End Function

    ' The memory the stand-in holds for the device after its last update, as HEX lines.
    Private Function ImagePath(ByVal name As String) As String
        Return link.LogPath & "." & CStr(link.Item(name).Tag).Replace(":", "") & ".hex"
    End Function

    Private Function Image(ByVal name As String) As String()
        If Not File.Exists(ImagePath(name)) Then Return Nothing
        Return File.ReadAllLines(ImagePath(name))
    End Function

    <Fact>
    Public Sub LegacyUploadSendsEveryFmxLineAndReportsSuccess()
        Dim texts = Flash("Crane1", "accesspack", "99.1", "6.5", Records(), True)
        Assert.Equal(HexText(Records()), Image("Crane1"))
        Assert.Contains("You should power cycle the device", texts)
    End Sub

    <Fact>
    Public Sub Ds30WritesTheHexBesideTheFmx()
        Dim texts = Flash("Hoist-DX", "MelratecDX", "99.1", "24.0", Records(), False)
        Assert.Equal(HexText(Records()), Image("Hoist-DX"))
        Assert.Contains("You should power cycle the device", texts)
        ' The closed dialog no longer listens to the loader.
        Assert.Null(GetType(ds30Loader.clsds30Events).GetField("ds30EventEvent", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Static).GetValue(Nothing))
    End Sub

    <Fact>
    Public Sub Mz32FramesCarryTheHexAndTheUpdateEndsThere()
        Dim texts = Flash("Hoist-SL", "MelratecSL", "99.1", "1.1", Records(), False)
        Assert.Equal(HexText(Records()), Image("Hoist-SL"))
        Assert.Contains("You should power cycle the device", texts)
        Assert.DoesNotContain("An error occured", texts)
    End Sub

    ' The stand-in acknowledges no frame that holds a bad record: in the only frame, or in the second
    ' of two after the first was written.
    <Fact>
    Public Sub AnMz32UpdateTheDeviceStopsAcknowledgingTimesOutAndFails()
        For Each recs In {Records(2), Records(15, &H200FF)}
            ' The same version each time: the failed update has closed its .hex.
            Dim texts = Flash("Hoist-SL", "MelratecSL", "99.2", "1.1", recs, False)
            Assert.Contains("Timeout", texts)
            Assert.Contains("An error occured", texts)
            Assert.DoesNotContain("You should power cycle the device", texts)
            Assert.NotEqual(HexText(recs), Image("Hoist-SL"))
        Next
    End Sub

    <Fact>
    Public Sub AHexRecordWithABadChecksumIsRefusedBeforeAnythingIsSent()
        Dim texts = Flash("Hoist-DX", "MelratecDX", "99.2", "24.0", Records(2), False)
        Assert.Contains("There was something wrong with the firmware file", texts)
        Assert.Contains("An error occured", texts)
        Assert.Null(Image("Hoist-DX"))
    End Sub

    <Fact>
    Public Sub ADeviceThatNeverAnswersTheHelloGetsNothingAndTheUpdateFails()
        Dim texts = Flash("Mute", "Door2", "99.1", "1.4", Records(), False)
        Assert.Contains("An error occured", texts)
        Assert.DoesNotContain("You should power cycle the device", texts)
        Assert.Null(Image("Mute"))
    End Sub
End Class
