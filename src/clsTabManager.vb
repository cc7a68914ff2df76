''' <summary>
''' Hides tab pages and shows them again in their designer order. Pages are kept under
''' "TabControlName:PageName" together with the page order the TabControl had when it first
''' lost a page.
''' </summary>
Public Class clsTabManager
    Private hidden As New Dictionary(Of String, TabPage)
    Private designOrder As New Dictionary(Of String, List(Of TabPage))

    Public Sub SetInvisible(ByVal page As TabPage)
        If page Is Nothing Then Exit Sub
        Dim tc As TabControl = CType(page.Parent, TabControl)
        If Not designOrder.ContainsKey(tc.Name) Then designOrder(tc.Name) = tc.TabPages.Cast(Of TabPage).ToList()
        hidden(tc.Name & ":" & page.Name) = page
        tc.TabPages.Remove(page)
    End Sub

    ' Inserts the page before the first shown page that followed it in the designer order, keeping
    ' the selected page selected.
    Public Sub SetVisible(ByVal key As String, ByVal tc As TabControl)
        Dim page As TabPage = Nothing
        If Not hidden.TryGetValue(key, page) OrElse tc.TabPages.Contains(page) Then Exit Sub
        Dim order As List(Of TabPage) = designOrder(tc.Name)
        Dim pos As Integer = 0
        For i As Integer = 0 To order.IndexOf(page) - 1
            If tc.TabPages.Contains(order(i)) Then pos += 1
        Next
        Dim selected As TabPage = tc.SelectedTab
        tc.TabPages.Insert(pos, page)
        If selected IsNot Nothing Then tc.SelectedTab = selected
    End Sub
End Class
