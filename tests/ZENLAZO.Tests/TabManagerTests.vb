''' <summary>
''' Hides five of seven pages through clsTabManager, plus Nothing from looking up the absent name
''' "life", which must not throw. It then restores four pages by "tc:Name" keys, one of them twice,
''' and expects them back in their original order, each once, with Power still hidden.
''' </summary>
Public Class TabManagerTests
    Private Function Names(ByVal tc As TabControl) As String
        ' Joins the page names in their current order, so the position of each page is asserted as
        ' well as its presence.
        Return String.Join(",", tc.TabPages.Cast(Of TabPage).Select(Function(p) p.Name))
    End Function

    <Fact>
    Public Sub PagesComeBackInDesignerOrderOnceEach()
        Dim tc As New TabControl With {.Name = "tc"}
        For Each n In {"Setup", "Usage", "Prestart", "Motion", "Card", "RunHours", "Power"}
            tc.TabPages.Add(New TabPage With {.Name = n})
        Next
        Dim man As New clsTabManager
        For Each n In {"Motion", "Card", "RunHours", "Power", "Prestart"}
            man.SetInvisible(tc.TabPages(n))
        Next
        man.SetInvisible(tc.TabPages("life"))
        Assert.Equal("Setup,Usage", Names(tc))

        man.SetVisible("tc:Prestart", tc)
        man.SetVisible("tc:RunHours", tc)
        man.SetVisible("tc:Card", tc)
        man.SetVisible("tc:Motion", tc)
        man.SetVisible("tc:Motion", tc)
        Assert.Equal("Setup,Usage,Prestart,Motion,Card,RunHours", Names(tc))
    End Sub
End Class
