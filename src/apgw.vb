''' <summary>
''' Shows values read through bt.doGet in a form. populate disables the update timer, reads
''' parameters 2 and 1 into tbfw and tbSN with a 100 ms pause between them, and then starts the
''' timer again. On each tick, parameter 3 is converted to an integer and mapped through the States
''' enum to a text for tbGPRS, and values outside 0 to 12 show as "Unknown State:" followed by the
''' number. A failed read or conversion on a tick is ignored, so the previous text stays. Closing
''' the form calls Utility_Functions.KillTheApp.
''' </summary>
Public Class apgw
    ' GPRS states that parameter 3 reports, numbered 0 to 12 in this order.
    Private Enum States
        powerOff
        powerOn
        confirmedOn
        syncingRate
        talkyTalky
        checkingSig
        checkSigResp
        initConn
        notReadySoWait
        checkReadyResp
        openingConn
        checkConn
        Bedded
    End Enum

    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub
    Public Sub populate()

        AppActiveForm = "apgw"
        updateTimer.Enabled = False

        tbfw.Text = bt.doGet(2, 1500)
        Wait(100)
        tbSN.Text = bt.doGet(1, 1500)

        updateTimer.Enabled = True

    End Sub

    Private Sub updateTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles updateTimer.Tick
        Dim state As Integer

        Try
            state = CInt(bt.doGet(3, 1500))
            Select Case state
                Case States.powerOff
                    tbGPRS.Text = "Powered Off"
                Case States.powerOn
                    tbGPRS.Text = "Powered On"
                Case States.confirmedOn
                    tbGPRS.Text = "Confirmed On"
                Case States.syncingRate
                    tbGPRS.Text = "Sync comms rate"
                Case States.talkyTalky
                    tbGPRS.Text = "Check talky-talky OK"
                Case States.checkingSig
                    tbGPRS.Text = "Ask if we have found a signal"
                Case States.checkSigResp
                    tbGPRS.Text = "Check response"
                Case States.initConn
                    tbGPRS.Text = "Initialise network connection"
                Case States.notReadySoWait
                    tbGPRS.Text = "Ask if we are ready to connect"
                Case States.checkReadyResp
                    tbGPRS.Text = "Check Response"
                Case States.openingConn
                    tbGPRS.Text = "Connect to server"
                Case States.checkConn
                    tbGPRS.Text = "Check for connection"
                Case States.Bedded
                    tbGPRS.Text = "ONLINE!"
                Case Else
                    tbGPRS.Text = "Unknown State:" & state
            End Select

        Catch

        End Try


    End Sub

    Private Sub apgw_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Utility_Functions.KillTheApp()
    End Sub
End Class
