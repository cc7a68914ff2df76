''' <summary>
''' Dialog that stores OK or Cancel in DialogResult and then closes, so the ShowDialog caller learns
''' which button ended it.
''' </summary>
Public Class SaveSettings

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

End Class
