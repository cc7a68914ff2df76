''' <summary>
''' A two-step form in which the user picks an axis in step one and a direction in step two, and the
''' choice is written out through MelratecDX.add2ul. On load, the result of bt.doGet(25, 1500)
''' preselects rbNs, rbEW or rbNone, and the step-one panel is shown. pbNext and pbPrev swap the two
''' panels, which share one position. pbDone turns the axis and direction into values for keys 26
''' and 25, then closes the form.
''' </summary>
Public Class lfc
    Private Sub lfc_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim t As String
        ' Only "1" and "3" select an axis; any other result, including an empty string, falls
        ' through to rbNone.
        t = bt.doGet(25, 1500)
        If t = CStr(1) Then
            rbNs.Checked = True
        ElseIf t = CStr(3) Then
            rbEW.Checked = True
        Else
            rbNone.Checked = True
        End If
        pStep2.Visible = False
        pStep1.Visible = True
        pbCancel1.Visible = True
        pbDone.Visible = True
        pbNext.Visible = True
        pbPrev.Visible = False
        ' All four direction buttons start unchecked, so step two begins with no direction chosen.
        rbNorth.Checked = False
        rbSouth.Checked = False
        rbWest.Checked = False
        rbEast.Checked = False
        pbDone.Visible = False
        ' pStep2 is placed exactly over pStep1, so toggling Visible swaps the steps in place.
        pStep1.Top = 10
        pStep1.Left = 10
        pStep2.Top = pStep1.Top
        pStep2.Left = pStep1.Left
    End Sub

    Private Sub rbNorth_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbNorth.CheckedChanged
        pbNext.Visible = True
    End Sub

    Private Sub rbSouth_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbSouth.CheckedChanged
        pbNext.Visible = True
    End Sub

    Private Sub rbWest_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbWest.CheckedChanged
        pbNext.Visible = True
    End Sub

    Private Sub rbEast_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbEast.CheckedChanged
        pbNext.Visible = True
    End Sub

    Private Sub pbNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbNext.Click
        pStep1.Visible = False
        pStep2.Visible = True
        pbPrev.Visible = True
        pbNext.Visible = False
        pbDone.Visible = True
    End Sub

    Private Sub pbPrev_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbPrev.Click
        pStep2.Visible = False
        pStep1.Visible = True
        pbNext.Visible = True
        pbPrev.Visible = False
        pbDone.Visible = False
    End Sub

    Private Sub pbCancel1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbCancel1.Click
        Me.Close()
    End Sub

    Private Sub cbNS_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        pbNext.Visible = True
    End Sub

    Private Sub cbEW_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        pbNext.Visible = True
    End Sub

    Private Sub pbDone_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbDone.Click
        ' With rbNone, only key 26 is written, as "0"; keys 27, 28 and 25 are not written.
        If rbNone.Checked Then
            MelratecDX.add2ul("26", "0") : Me.Close() : Exit Sub
        End If
        MelratecDX.add2ul(27, "4")
        MelratecDX.add2ul(28, "25")

        ' With rbNs and rbWest, key 26 gets "3" and key 25 gets "1"; with rbEW and rbWest, key 26
        ' gets "1" and key 25 gets "6". If no direction is checked, only keys 27 and 28 are
        ' written. The values "1" and "3" for key 26 match those compared on load.
        If rbNs.Checked Then
            'coming from North-South
            If rbNorth.Checked Then MelratecDX.add2ul("26", "1") : MelratecDX.add2ul("25", "1")
            If rbSouth.Checked Then MelratecDX.add2ul("26", "1") : MelratecDX.add2ul("25", "2")
            If rbWest.Checked Then MelratecDX.add2ul("26", "3") : MelratecDX.add2ul("25", "1")
            If rbEast.Checked Then MelratecDX.add2ul("26", "3") : MelratecDX.add2ul("25", "2")
            'coming from East-West
        Else
            If rbNorth.Checked Then MelratecDX.add2ul("26", "3") : MelratecDX.add2ul("25", "5")
            If rbSouth.Checked Then MelratecDX.add2ul("26", "3") : MelratecDX.add2ul("25", "6")
            If rbWest.Checked Then MelratecDX.add2ul("26", "1") : MelratecDX.add2ul("25", "6")
            If rbEast.Checked Then MelratecDX.add2ul("26", "1") : MelratecDX.add2ul("25", "5")
        End If
        Me.Close()
    End Sub
End Class
