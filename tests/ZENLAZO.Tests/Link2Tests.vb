''' <summary>
''' Checks that the Link-2 modem is found and that discovery lists one entry, each with a tag, for
''' every device line in the fixture's device file.
''' </summary>
<Collection("Link2")>
Public Class Link2Tests
    Private ReadOnly link As Link2Fixture

    Public Sub New(ByVal fixture As Link2Fixture)
        link = fixture
    End Sub

    <Fact>
    Public Sub TheModemIsFoundAndListsEveryDeviceWithItsName()
        Assert.True(bt.Link2Found)
        Dim names = IO.File.ReadAllLines(IO.Path.Combine(link.Root, "stubs", "link2", "devices.txt")).Where(Function(l) l.StartsWith("device ")).Count()
        ' Looking up any item runs discovery on first use, so the list is filled before it is
        ' counted.
        link.Item("Crane1")
        Assert.Equal(names, MyProject.Forms.Connect2.lvDevices.Items.Count)
        Assert.All(MyProject.Forms.Connect2.lvDevices.Items.Cast(Of ListViewItem), Sub(i) Assert.NotNull(i.Tag))
    End Sub
End Class
