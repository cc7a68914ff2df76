''' <summary>
''' Lists the radios whose entries contain "JackControl" and, when the active form is JackPendant,
''' binds the selected ones to the pendant. Load disables OK and runs Discover, which fills ListBox1
''' and Jacks in step so that each row keeps its bt.radios index. OK pauses JackPendant's update
''' timer and sends command 400, then command 401 for each address, retrying a failure once. Each
''' entry that succeeds is stored in JackPendant.JacksBound. Only when no row failed is the result
''' committed with command 402, and then the timer resumes.
''' </summary>
Public Class PickJackController
    ''' <summary>
    ''' Row n of ListBox1 came from bt.radios index Jacks(n), because both lists are appended
    ''' together in Discover.
    ''' </summary>
    Dim Jacks As New ArrayList
    Public Address As String 'selected jack address
    Private sParam As String

    Private Sub Discover()

        Application.DoEvents()
        Me.TopLevelControl.Cursor = Cursors.WaitCursor

        ListBox1.Items.Clear()
        Application.DoEvents()
        Jacks.Clear()
        Dim s As String
        Dim i As Integer
        For i = 0 To bt.radios.Count - 1
            s = bt.radios.Item(i)
            ' For example, if only radios 0 and 2 match, ListBox1 gets two rows and Jacks holds 0
            ' and 2.
            If (s.Contains("JackControl")) Then
                ListBox1.Items.Add(GetBTName(s))
                Jacks.Add(i)
            End If
        Next

        Me.TopLevelControl.Cursor = Cursors.Default

    End Sub
    ''' <summary>
    ''' Stores the argument in sParam before showing the dialog modally.
    ''' </summary>
    Public Overloads Function ShowDialog(Optional ByVal strParam As String = "") As System.Windows.Forms.DialogResult
        sParam = strParam
        Return MyBase.ShowDialog
    End Function

    Private Sub ListBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox1.SelectedIndexChanged
        If ListBox1.SelectedItem <> Nothing Then
            ' A row whose text contains "Error" can be selected but can't be confirmed.
            OK_Button.Enabled = (ListBox1.SelectedItem <> Nothing) And Not ListBox1.SelectedItem.ToString.Contains("Error")
        Else
            OK_Button.Enabled = False
        End If

    End Sub

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Dim s As String
        Dim BTaddy As String = ""
        Dim index As Integer
        Dim errors As Integer
        Dim added As Integer
        Dim Success As Boolean
        Dim sam As String = ""
        errors = 0
        added = 0
        ' Thirteen or more selections abort before any device command is sent, though the dialog
        ' still closes with OK.
        If ListBox1.SelectedItems().Count > 12 Then
            MessageBox.Show("Please select 12 or less Jacks, binding aborted", "Too many Jacks selected", MessageBoxButtons.OK)
        Else
            If AppActiveForm = "JackPendant" Then
                JackPendant.UpdateTimer.Enabled = False
                ' If command 400 fails, nothing is bound and NumJacksBound keeps its old count.
                If bt.doSet(400, "1") Then
                    JackPendant.NumJacksBound = 0
                    For Each index In ListBox1.SelectedIndices
                        s = ListBox1.Items(index).ToString
                        ' The radio entry recorded for this row in Jacks supplies the address.
                        sam = bt.radios.Item(CInt(Jacks(index)))
                        BTaddy = GetBTAddress(sam)
                        ' A failed add waits 500 ms and retries once. A second failure is reported
                        ' and counted, but the loop goes on to the next row.
                        Success = bt.doSet(401, BTaddy)
                        If Success = True Then
                            Wait(200)
                            added += 1
                        Else
                            Wait(500)
                            Success = bt.doSet(401, BTaddy)
                            If Success = True Then
                                Wait(200)
                                added += 1
                            Else
                                MessageBox.Show("Failed to add item :" & s, "Jack Bind failure", MessageBoxButtons.OK)
                                errors += 1
                            End If
                        End If
                        ' The full radio entry is stored, not the listed name, and only for rows
                        ' that succeeded.
                        If Success = True Then JackPendant.JacksBound(JackPendant.NumJacksBound) = sam : JackPendant.NumJacksBound += 1
                    Next
                    ' Any failed row skips both the success message and the flash commit, which is
                    ' tried twice.
                    If errors = 0 Then
                        MessageBox.Show(added.ToString & " items now bound to Pendant", "Jack Bind Success", MessageBoxButtons.OK)
                        If (bt.doSet(402, "1") <> True) Then
                            If (bt.doSet(402, "1") <> True) Then

                                MessageBox.Show("Failed to commit bindings to flash", "Jack Bind failure", MessageBoxButtons.OK)
                            End If
                        End If
                    End If
                End If
                JackPendant.UpdateTimer.Enabled = True
            End If

        End If
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub CANCELBUTTON_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CANCELBUTTON.Click
        Me.Close()
    End Sub

    Private Sub PickLogger_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        OK_Button.Enabled = False

        Discover()
    End Sub
End Class
