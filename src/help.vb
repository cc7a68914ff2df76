''' <summary>
''' Form class whose Load handler is empty, so loading it runs no custom setup.
''' </summary>
Public Class help
    Private Sub help_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub
End Class
