''' <summary>
''' Shows a live diagnostic log. On the first t1 tick it sends "D" with "16" through bt.SetP and
''' stops XL.updateTimer, then each tick appends whatever bt.sport holds to tbdiag. Text changes
''' keep the box scrolled to the end and gate saving. Disposal sends "&lt;" then "D" with "0" and
''' restarts XL.updateTimer.
''' </summary>
Public Class XLDIAG
    Private Sub XLDIAG_Disposed(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Disposed
        bt.SetP("<", "")
        System.Threading.Thread.Sleep(100)
        stat("Disabling diags")
        bt.SetP("D", "0")
        stat("Ready")
        inDiagMode = False
        XL.updateTimer.Enabled = True
    End Sub

    ''' <summary>
    ''' Makes the enable sequence in t1_Tick run once per form and is cleared on dispose.
    ''' </summary>
    Dim inDiagMode As Boolean = False
    Private Sub XLDIAG_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        t1.Enabled = True
        bsave.Enabled = False
    End Sub

    Private Sub stat(ByVal s As String)
        status.Text = s
        Windows.Forms.Application.DoEvents()
    End Sub

    Private Sub t1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t1.Tick
        If Not inDiagMode Then
            ' The flag is set before stat runs. stat calls DoEvents, which can deliver another
            ' tick, and that tick must not repeat the enable sequence.
            inDiagMode = True
            stat("Enabling diags")
            bt.SetP("D", "16") ' enable diag mode
            stat("Ready")
            XL.updateTimer.Enabled = False
        End If


        If (bt.sport.BytesToRead > 0) Then
            ' Appending keeps the whole session, and each append fires tbdiag_TextChanged.
            tbdiag.Text &= bt.sport.ReadExisting()
        End If
    End Sub
    Private Sub bsave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bsave.Click
        With sfd
            .Filter = "Text files (*.txt)|*.txt|All files (*.*)|*.*"
            .FilterIndex = 1
            .Title = "Save diagnostic data as"
        End With
        If sfd.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Using sw As New System.IO.StreamWriter(sfd.FileName)
                sw.Write(tbdiag.Text)
                sw.Close()
            End Using
        End If
    End Sub

    Private Sub tbdiag_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbdiag.TextChanged
        bsave.Enabled = tbdiag.Text.Length > 0
        With tbdiag
            ' A start equal to the length puts the caret after the last character (length 120
            ' gives 120), so ScrollToCaret shows the newest data.
            .SelectionStart = .Text.LongCount
            .ScrollToCaret()
            .Refresh()
        End With
    End Sub


End Class
