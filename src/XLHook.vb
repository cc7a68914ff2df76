''' <summary>
''' Small dialog that checks rbMain on load and, on OK_Button, sets DialogResult.OK for the caller
''' and closes; the cancel handler sets Cancel the same way.
''' </summary>
Public Class XLHook

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub XLHook_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        rbMain.Checked = True
    End Sub
End Class
