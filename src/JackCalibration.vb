''' <summary>
''' Guides the user through a jack scale calibration as a state machine driven by the Next button,
''' and Cancel closes the form at any step. The field state holds which step the next click runs.
''' Readings from bt.doGet(301, 1500) are taken at the start and end marks, and their difference is
''' divided by a fixed 12-inch distance to give a whole-number counts-per-inch factor. An accepted
''' factor is then sent with bt.doSet(10, ...).
''' </summary>
Public Class JackCalibration
    Dim Initial_counts As Int64
    Dim current_counts As Int64
    Dim moved_counts As Int64
    Dim lscale As Int64
    Dim dscale As Double
    Dim Cal_Distance As Double
    ''' <summary>
    ''' Step the next Next click will run: 1 takes the start reading, 2 takes the end reading, 3
    ''' saves the factor, 4 and 5 close the form, and 6 restarts at step 1.
    ''' </summary>
    Dim state As Integer

    Private Sub JackCalibration_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.lbl_Heading.Text = "Step 1 - Move to Start position"
        Me.rtb_Message.Clear()
        Me.rtb_Message.AppendText("Move the Jack to the starting position indicated by the calibration mark. Press Next to continue.")
        ' Set on load so that the first Next click takes the starting reading.
        state = 1
    End Sub

    Private Sub btn_OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_OK.Click
        Select Case state
            Case 1
                Initial_counts = bt.doGet(301, 1500)
                Me.lbl_Heading.Text = "Step 2 - Move to End position"
                Me.rtb_Message.Clear()
                Me.rtb_Message.AppendText("Move the Jack to the final position indicated by the calibration marker. Press Next to continue.")
                state = 2
            Case 2
                current_counts = bt.doGet(301, 1500)
                ' Positive when the end reading is above the start reading, and the sign and size
                ' of this value pick the branch below.
                moved_counts = current_counts - Initial_counts

                If moved_counts > 5000 Then 'At least 5000 counts - we have certainly moved the jack far enough
                    Cal_Distance = 12 'inches
                    dscale = moved_counts
                    dscale = dscale / Cal_Distance
                    ' Assigning the Double to Int64 rounds to the nearest whole number, with ties
                    ' going to even; for example 24000 / 12 gives 2000 counts per inch, and 24006
                    ' / 12 = 2000.5 also becomes 2000.
                    lscale = dscale

                    ' Because moved_counts is over 5000, dscale is above 416, so the lower bound
                    ' always passes in this branch. The upper bound rejects moves of roughly
                    ' 780000 counts or more.
                    If lscale > 100 And lscale < 65000 Then
                        Me.lbl_Heading.Text = "Step 3 - Accept scale factor"
                        Me.rtb_Message.Clear()
                        Me.rtb_Message.AppendText("The scale calibration has been successful. The new scale calibration factor is :")
                        Me.rtb_Message.AppendText(lscale.ToString + " counts per inch. Press Next to accept or Cancel to abort.")
                        state = 3
                    Else
                        Me.lbl_Heading.Text = "Step 3 - Scale factor error"
                        Me.rtb_Message.Clear()
                        Me.rtb_Message.AppendText("The scale calibration has been unsuccessful. Either the encoder counter system is faulty OR you have failed to move the Jack far enough.")
                        Me.rtb_Message.AppendText(" Press Next to restart OR Cancel to abort.")
                        state = 6
                    End If
                Else
                    Me.lbl_Heading.Text = "Step 2 - Move to End position"
                    Me.rtb_Message.Clear()
                    ' Zero or a small forward move keeps state 2, so the user can move further and
                    ' retake only the end reading against the same start reading.
                    If moved_counts >= 0 Then
                        Me.rtb_Message.AppendText("It seems that the Jack has not moved far enough or the number of counts from the encoder is insufficient. Ensure the Jack is moved to the final position indicated by the calibration marker & then press Next to continue.")
                        state = 2
                    Else
                        ' Replaces the heading set a few lines up. State 6 makes the next click
                        ' return to step 1 for a fresh start reading.
                        Me.lbl_Heading.Text = "Step 2 - Moved in the wrong direction"
                        Me.rtb_Message.AppendText("It seems that the Jack has moved backwards or the encoder is wired incorrectly. Press Next to start again or Cancel to abort")
                        state = 6
                    End If


                End If

            Case 3
                ' we shall write the 'lscale' value into the Jack
                'if it fails write again - try twice then give up and display message
                If bt.doSet(10, (lscale.ToString())) Then
                    Me.lbl_Heading.Text = "Step 4 - Scale calibration complete"
                    Me.rtb_Message.Clear()
                    Me.rtb_Message.AppendText("The new scale factor has been written to EEProm in the Jack controller. Press either Next or Cancel to finsh.")
                    state = 4
                Else
                    If bt.doSet(10, (lscale.ToString())) Then
                        Me.lbl_Heading.Text = "Step 4 - Scale calibration complete"
                        Me.rtb_Message.Clear()
                        Me.rtb_Message.AppendText("The new scale factor has been written to EEProm in the Jack controller. Press either Next or Cancel to finsh.")
                        state = 4
                    Else
                        Me.lbl_Heading.Text = "Step 4 - Failed to save scale factor"
                        Me.rtb_Message.Clear()
                        Me.rtb_Message.AppendText("There has been a problem writing the scale factor to EEProm. Please ensure the Jack is still powered and in range.")
                        state = 5

                    End If
                End If

            Case 4
                'Simply close out the form
                Me.Close()
            Case 5
                'Simply close out the form
                Me.Close()
            Case 6
                'Start again
                Me.lbl_Heading.Text = "Step 1 - Move to Start position"
                Me.rtb_Message.Clear()
                Me.rtb_Message.AppendText("Move the Jack to the starting position indicated by the calibration mark. Press Next to continue.")
                ' Only the prompt and state are reset here; the old readings stay in their fields
                ' until steps 1 and 2 overwrite them.
                state = 1
        End Select
    End Sub

    Private Sub btn_Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Cancel.Click
        Me.Close()

    End Sub
End Class
