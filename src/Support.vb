''' <summary>
''' A support dialog whose clickable labels and picture boxes open the "doc" folder under the
''' executable's directory in Explorer, open a website, or start a remote support program, showing
''' any launch error in a message box. Label2 and pbManual do the same thing, as do Label3 and
''' PictureBox2. On load it fills in a clock line and the version, and hides the "opening" overlay,
''' which Label4 later stretches over the whole form and shows while its tool starts.
''' </summary>
Public Class Support

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        ' Setting DialogResult before Close lets a caller that opened the form with ShowDialog get
        ' OK back.
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub Label2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label2.Click
        'on click, open the doc folder in the FSU app folder
        Dim startDir As String = Application.StartupPath & "\doc"
        Process.Start("explorer.exe", startDir)

    End Sub

    Private Sub Label3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label3.Click
        'on click open website
        Try
            ' Process.Start hands the address to the shell, which opens the default browser.
            Process.Start("http://www.obretia.com.au/")
        Catch ex As Exception
            MsgBox("There was a problem opening the web page:" & vbCrLf & ex.Message)
        End Try


    End Sub

    Private Sub Label4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label4.Click
        ' The overlay is sized to the whole form so that it covers every other control.
        opening.Top = 0
        opening.Left = 0
        opening.Width = Me.Width
        opening.Height = Me.Height

        ' Alpha 128 out of 255 makes the white overlay about half see-through.
        opening.BackColor = Color.FromArgb(128, Color.White)
        Application.DoEvents()

        ' The overlay is hidden again only by Load.
        opening.Visible = True

        Try
            Dim startDir As String = Application.StartupPath

            Process.Start("teamViewerQS.exe", startDir)

        Catch ex As Exception
            MsgBox("There was a problem opening the remote support tool:" & vbCrLf & ex.Message)
        End Try

    End Sub

    Private Sub pbManual_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbManual.Click
        'on click, open the doc folder in the FSU app folder
        Dim startDir As String = Application.StartupPath & "\doc"
        Process.Start("explorer.exe", startDir)
    End Sub

    Private Sub PictureBox2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox2.Click
        'on click open website
        Try
            Process.Start("http://www.obretia.com.au/")
        Catch ex As Exception
            MsgBox("There was a problem opening the web page:" & vbCrLf & ex.Message)
        End Try

    End Sub

    Private Sub PictureBox3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox3.Click
        Try
            ' Unlike Label4, this launch shows no overlay.
            Process.Start("remotesupport.exe")

        Catch ex As Exception
            MsgBox("There was a problem opening the remote support tool:" & vbCrLf & ex.Message)
        End Try


    End Sub

    Private Sub Support_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        '9/3/15 add the time
        tbTime.Text = "It's " & DateTime.UtcNow.AddHours(8).ToString("hh:mm tt, dddd") & " where we are."

        'get version from assembly
        tbVer.Text = "FSU version " & My.Application.Info.Version.Major & "." & My.Application.Info.Version.Minor
        opening.Visible = False

        ' This lets the form accept back colours that have an alpha below 255.
        Me.SetStyle(ControlStyles.SupportsTransparentBackColor, True)

    End Sub

End Class
