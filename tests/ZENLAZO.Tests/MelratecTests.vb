''' <summary>
''' Opens the Melratec form for Mel1 and checks its firmware, ID, set point and logger binding. It
''' then blanks the load box to see the next reading fill it, and checks that closing clears both
''' the connected device and the active form.
''' </summary>
<Collection("Link2")>
Public Class MelratecTests
    Private ReadOnly link As Link2Fixture

    Public Sub New(ByVal fixture As Link2Fixture)
        link = fixture
    End Sub

    <Fact>
    Public Sub OpensFromTheListShowsTheLoggerAndTicksTheLoad()
        link.Open("Mel1")
        Dim f = MyProject.Forms.Melratec
        Assert.Equal("Melratec", AppActiveForm)
        Assert.Equal(10.8!, f.FirmwareVersion)
        Assert.Equal("MEL-1", f.craneid.Text)
        Assert.Equal("10", f.tbSetPoint.Text)
        Assert.StartsWith("Bound to ", f.tbWhichLogger.Text)
        f.cload.Text = ""
        utility_functions.Wait(2500)
        Assert.Equal("5000 Kg", f.cload.Text)
        f.Close()
        Assert.Equal("", bt.ConnectedDevice)
        Assert.Equal("", AppActiveForm)
    End Sub
End Class
