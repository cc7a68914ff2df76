''' <summary>
''' Runs a diagnostic pass over the settings of one connected device and reports the findings as
''' coloured text in Rtb1. doChecks picks a branch by the device name it is given. Each branch turns
''' off that form's update timer, clears the box, reads every setting it needs through bt, runs
''' groups of rule checks, then turns the timer back on. Every warning goes through redtext, which
''' also sets the shared problemsFound field, so each group resets that field before its tests and
''' reads it afterwards to print an all-clear or clear allGood. check4FW compares the reported
''' firmware version with firmware files stored beside the application.
''' </summary>
Public Class ConfigWizard
    ''' <summary>
    ''' Shared state between redtext and the check groups. redtext sets it True on every warning.
    ''' Each group resets it to False before its first test and reads it after its last test to
    ''' choose between the green all-clear and clearing allGood. Green notes never touch it. A new
    ''' group added to any branch must reset it first, or it inherits messages printed by earlier
    ''' groups, including the firmware and device-name warnings.
    ''' </summary>
    Dim problemsFound As Boolean
    ''' <summary>
    '''   Run a series of checks on the settings of the device given
    ''' </summary>
    ''' <param name="theDevice">The name of the device (The form that will be read settings from, not the Bluetooth Name)</param>
    Public Function doChecks(ByVal theDevice As String) As Boolean
        ' Starts True and goes False when any group's closing test finds problemsFound set. It is
        ' read in only one place: the branch for two hoist inputs uses it to choose the pass or
        ' fail string it writes back to the device with SetP. Other branches never send it
        ' anywhere.
        Dim allGood As Boolean = True
        ' A device name that matches no case falls through the whole Select, so nothing is read
        ' from the device, no timer is touched and the text box keeps its old contents.
        Select Case theDevice
            Case "HiBeam"
                ' The form's timer stays off from here until the last check of the branch, so its
                ' handler cannot tick while this sequence is issuing requests through bt. It is
                ' switched back on only at the end of the branch, after every read and every
                ' check.
                HiBeam.updatetimer.Enabled = False
                ' Clearing first means the box shows only this run's messages. With the box empty,
                ' the insertion point sits at the end, which is where redtext and greentext insert
                ' their text through SelectedText.
                Rtb1.Clear()
                greentext("Checkit Run" & vbCrLf & "Fetching configuration from " & theDevice)
                ' A longer pause comes before the first request. After that, every read is
                ' followed by a progress dot and a shorter pause. So the whole fetch completes,
                ' and its dots appear, before any check runs or any prompt is shown.
                Wait(1000)

                ' Every numeric setting is read into a local once, up front, with the parameter
                ' code passed to bt.getNumericP as it stands. All checks below work on these
                ' snapshots, so a value changed on the device during the run is not seen by this
                ' pass.
                Dim hType As Integer = bt.getNumericP("h") : Rtb1.AppendText(".") : Wait(300)
                Dim sp1 As Integer = bt.getNumericP("o1") : Rtb1.AppendText(".") : Wait(300)
                Dim sp2 As Integer = bt.getNumericP("o2") : Rtb1.AppendText(".") : Wait(300)
                Dim gain As Integer = bt.getNumericP("c") : Rtb1.AppendText(".") : Wait(300)
                Dim zero As Integer = bt.getNumericP("z") : Rtb1.AppendText(".") : Wait(300)
                Dim loadRaw As Integer = bt.getNumericP("r") : Rtb1.AppendText(".") : Wait(300)
                Dim rawADC As Integer = bt.getNumericP("?1") : Rtb1.AppendText(".") : Wait(300)
                Dim modeMT As Integer = bt.getNumericP("m") : Rtb1.AppendText(".") : Wait(300)
                Dim changeThreshold As Integer = bt.getNumericP("t") : Rtb1.AppendText(".") : Wait(300)
                Dim atog As Integer = bt.getNumericP("a") : Rtb1.AppendText(".") : Wait(300)
                Dim latency As Integer = bt.getNumericP("w") : Rtb1.AppendText(".") : Wait(300)
                ' The two strings read here are used only when the input type is 6, where each is
                ' passed to validLoadCmd for its source. devName feeds the unconfigured-name
                ' warning further down.
                Dim htype1 As String = bt.GetP("n1", 1500) : Rtb1.AppendText(".") : Wait(300)
                Dim devName As String = bt.GetP("i", 1500) : Rtb1.AppendText(".") : Wait(300)
                Dim htype2 As String = bt.GetP("n2", 1500)
                Rtb1.AppendText("done" & vbCrLf) : Wait(20)
                Wait(300)

                ' The version is fetched inline and passed straight to check4FW, together with
                ' this branch's firmware folder name. A True result only adds a warning; the
                ' remaining checks still run.
                If check4FW(bt.GetP("v", 1500), "hibeam") Then
                    redtext("A firmware update is available for this device.")
                End If

                ' Uppercasing makes the comparison ignore case, so "Unconfigured" is caught as
                ' well as the all-capitals form. Leading or trailing spaces in the name would
                ' still prevent a match.
                If devName.ToUpper = "UNCONFIGURED" Then
                    redtext("You have not assigned a unique name to this device. It may be hard to figure out what to connect to next time.")
                End If
                'Check the load settings.
                If gain = 0 Then gain = 1
                ' A gain of zero, or one above 10000, is replaced with 1. This guarantees gain is
                ' never zero in the divisions that build the warning messages below. It also makes
                ' a missing or absurd calibration show up through the gain = 1 test.
                If gain > 10000 Then gain = 1

                ' Input types below 4 get the analog calibration checks. Type 6 gets the
                ' remote-source checks. Any other type gets neither section, and goes straight to
                ' the closing all-clear test and the other-settings group.
                If hType < 4 Then
                    'We are using the Analog input, check it is calibrated!
                    greentext("----Checking Analog Inputs---")
                    problemsFound = False
                    Wait(20)
                    'Ask what size the crane is
                    Dim siz As String
                    Dim size As Single
                    ' The prompt repeats until the text converts to a positive number. A cancelled
                    ' box returns an empty string, which fails CSng and shows the error box.
                    ' Because size keeps its previous value, which is 0 on the first pass, the
                    ' loop only ends on a positive entry. Example: entering 12.5 gives size = 125,
                    ' so size is held in tenths of a ton from here on.
                    Do
                        siz = InputBox("Please enter the rated capacity of the hoist this display is connected to in tons (eg 12.5)")
                        Try
                            size = CSng(siz) * 10
                        Catch ex As Exception
                            MsgBox("Sorry, I couldn't convert " & siz & " to a number", MsgBoxStyle.Exclamation, "Ooops")
                        End Try
                    Loop Until size > 0

                    ' Either a substituted gain of 1 or a zero offset of exactly 0 counts as
                    ' uncalibrated. When both are true, only one message is printed.
                    If gain = 1 Or zero = 0 Then
                        redtext("This display has no calibration")
                    End If

                    ' Capacity, scaled by gain and 100 and shifted by zero, must stay at or under
                    ' 6553400. Example: size 125, gain 400 and zero 30000 give 125*400*100 + 30000
                    ' = 5030000, which passes. Gain 600 gives 7530000, which warns, and the
                    ' message reports ((6553400 - 30000)/600)/1000 = 10.9 t.
                    If ((size * gain * 100) + zero) > 6553400 Then
                        'Check the cal doesn't reduce the capacity of the display below'
                        redtext("The cranes capacity is " & size / 10 & "t, whereas the maximum load this unit can measure is " & Format(((6553400 - zero) / gain) / 1000, "0.0") & "t." & vbCrLf & "This display will not be able to show full load. You must recalibrate at a lower gain setting.")
                    End If

                    ' size / 10 turns tenths back into tons, so any capacity of 10 t or more warns
                    ' when modeMT is 0. Example: an entry of 12.5 gives 12.5 > 9.999 and prints
                    ' the message.
                    If size / 10 > 9.999 And modeMT = 0 Then
                        redtext("The cranes capacity is  " & size / 10 & "t but the display is set to Kg mode and can only display a maximum of 9.999t." & vbCrLf & "This is not a problem if the maximum load the crane will lift is < 10t.")
                    End If
                    ' Gain bands: 2 to 19 gets the low-quality message and 20 to 79 gets the
                    ' average one. A gain of 1, including the substituted value, or 80 and above
                    ' prints neither message.
                    If gain > 1 And gain < 80 Then
                        'Quite low gain value, maybe should've specified a cell with a higher rated load to get better accuracy.'
                        If gain < 20 Then
                            redtext("The calibration on this device is of low quality, you will see unstable readings and poor accuracy." & vbCrLf & "You should recalibrate with a higher gain setting.")
                        Else
                            redtext("The calibration on this device is only of average quality, it will work, but you will see slightly unstable readings." & vbCrLf & "You may want to recalibrate with a higher gain setting.")
                        End If
                    End If
                    'Check for quickcheck sim
                    If loadRaw > 340000 And loadRaw < 360000 Then
                        ' A loadRaw strictly between 340000 and 360000 prints this green note
                        ' only. It does not set problemsFound, and it does not suppress the noise
                        ' test that follows.
                        greentext("JALNOLOR QuickCheck load simulator detected, analog input OK")
                    End If
                    'Check for lots of load on the cell
                    If (((rawADC < (size * 10)) And loadRaw > 20000) Or zero > 20000) Then
                        ' Warns when rawADC is below ten times size while loadRaw exceeds 20000,
                        ' or when zero alone exceeds 20000. Example: size 125 gives a threshold of
                        ' 1250, so rawADC 800 with loadRaw 25000 fires, while a zero of 25000
                        ' fires whatever the other values are. And and Or evaluate both sides
                        ' here.
                        redtext("There seems to be a large signal comming from the load cell with no load on the hook. This may indicate the presense of electrical noise")
                    End If
                    'Check for setpoints too high
                    If ((sp1 * gain * 100) + zero) > 6553400 Then
                        'Setpoint too high'
                        redtext("Set Point #1 is " & sp1 / 10 & "t, whereas the maximum load this unit can measure is " & Format(((6553400 - zero) / gain) / 1000, "0.0") & "t." & vbCrLf & "This is not a problem if you aren't using this device for load limiting. If you are, then you must recalibrate at a lower gain setting.")
                    End If
                    ' Set points use the same scaling and ceiling as the capacity test, and the sp
                    ' / 10 in the messages shows they are also held in tenths of a ton. Example:
                    ' sp2 = 150 (15 t) with gain 500 and zero 0 gives 150*500*100 = 7500000, which
                    ' warns.
                    If ((sp2 * gain * 100) + zero) > 6553400 Then
                        'Setpoint too high'
                        redtext("Set Point #2 is " & sp2 / 10 & "t, whereas the maximum load this unit can measure is " & Format(((6553400 - zero) / gain) / 1000, "0.0") & "t." & vbCrLf & "This is not a problem if you aren't using this device for load limiting. If you are, then you must recalibrate at a lower gain setting.")
                    End If
                    ' 100 tenths is 10 t, so a set point above 10 t cannot be shown when modeMT is
                    ' 0. This test compares the raw set-point value, so a value of exactly 100
                    ' passes.
                    If sp1 > 100 And modeMT = 0 Then
                        'Setpoint cant be displayed'
                        redtext("Setpoint #1 is " & sp1 / 10 & "t but the display is set to Kg mode and can only display a maximum of 9.999t." & vbCrLf & "This is not a problem if the maximum load the crane will lift is < 10t.")
                    End If
                    If sp2 > 100 And modeMT = 0 Then
                        'Setpoint cant be displayed'
                        redtext("Setpoint #2 is " & sp2 / 10 & "t but the display is set to Kg mode and can only display a maximum of 9.999t." & vbCrLf & "This is not a problem if the maximum load the crane will lift is < 10t.")
                    End If
                    ' Set points below 30 (3 t) are flagged only when gain is above 1. An
                    ' uncalibrated unit, already reported above, therefore does not also get these
                    ' two messages.
                    If gain > 1 And sp1 < 30 Then
                        'Dodgy set point'
                        redtext("Setpoint1 is " & sp1 / 10 & "t, this is a little low but may not be a problem if you aren't using this device for load limiting.")
                    End If
                    If gain > 1 And sp2 < 30 Then
                        'Dodgy set point'
                        redtext("Setpoint2 is " & sp2 / 10 & "t, this is a little low but may not be a problem if you aren't using this device for load limiting.")
                    End If
                    ' Closes the analog group. Any redtext since the reset at the top of the group
                    ' leaves problemsFound True and clears allGood. The simulator note is printed
                    ' in green, so it never affects this result.
                    If problemsFound = False Then
                        greentext("No problems detected")
                    Else
                        allGood = False
                    End If
                Else
                    ' For type 6, the two source addresses are fetched here, each with its own
                    ' request, and only on this path. The first source must be a valid address.
                    ' The second source is optional and is checked only when it is non-blank.
                    If hType = 6 Then
                        'HoistNet
                        greentext("----Checking HoistNet Settings-----")
                        problemsFound = False
                        Wait(300)
                        Dim bsrc1 As String = bt.GetP("l1", 1500)
                        Wait(300)
                        Dim bsrc2 As String = bt.GetP("l2", 1500)
                        ' A malformed first address gets the rebind message. In that case the
                        ' reachability search and the load-command test are skipped for it.
                        If Not (validBTAddr(bsrc1)) Then
                            redtext("This display is configured to get it's load from a HoistNet source, but no valid device is selected!" & vbCrLf & "You should unbind and rebind from the load tab.")
                        Else
                            bsrc1 = bsrc1.ToUpper
                            Dim foundIt As Boolean = False
                            ' Reachability is a substring search of every entry in bt.radios, with
                            ' both sides uppercased, so differences in letter case do not matter.
                            ' The loop does not stop at a match, and foundIt only ever goes from
                            ' False to True. An empty radios list always reports the source as
                            ' unreachable.
                            For i = 0 To bt.radios.Count - 1
                                If bt.radios.Item(i).toupper.Contains(bsrc1) Then foundIt = True
                            Next
                            If Not foundIt Then redtext("This display is configured to get it's load from a HoistNet source, but that hoistnet source is not reachable at this point in time!" & vbCrLf & "This may not be  a problem if you know that the source device is powered off.")
                            ' The stored load command for the first source must be one of the
                            ' values validLoadCmd accepts. It is checked only after the address
                            ' has passed.
                            If Not validLoadCmd(htype1) Then redtext("This display is configured to get it's load from a HoistNet source, but the configuration doesn't look right." & vbCrLf & "You should rebind to the source.")
                        End If
                        ' A blank second address, after trimming, means no second binding is set,
                        ' so none of its checks run.
                        If Not bsrc2.Trim = "" Then
                            If Not (validBTAddr(bsrc2)) Then
                                redtext("This display is configured to add the load from a second HoistNet source, but no valid device is selected!" & vbCrLf & "You should unbind and rebind from the load tab.")
                            Else
                                bsrc2 = bsrc2.ToUpper
                                Dim foundIt As Boolean = False
                                For i = 0 To bt.radios.Count - 1
                                    If bt.radios.Item(i).toupper.Contains(bsrc2) Then foundIt = True
                                Next
                                If Not foundIt Then redtext("This display is configured to get it's load from a HoistNet source, but that hoistnet source is not reachable at this point in time!" & vbCrLf & "This may not be  a problem if you know that the source device is powered off.")
                                If Not validLoadCmd(htype2) Then redtext("This display is configured to add the load from a second HoistNet source, but the configuration doesn't look right." & vbCrLf & "You should rebind to the source.")
                            End If
                        End If
                        ' Compared after Trim and ToUpper, because each address may or may not
                        ' have been uppercased above, depending on which path ran. Example:
                        ' lower-case and upper-case forms of the same address match here. The
                        ' non-blank test on bsrc1 keeps two empty bindings from counting as a
                        ' duplicate.
                        If bsrc1.Trim.ToUpper = bsrc2.Trim.ToUpper And Not bsrc1.Trim = "" Then
                            redtext("You have specified two connections to the same device. This will not work." & vbCrLf & "If the device is a MelratecXL and you wish to sum the loads on each hook, bind the display to the summed load and leave the second binding empty.")
                        End If
                    End If
                    ' This all-clear test sits after the type 6 block, not inside it, so it also
                    ' runs for input types that are neither analog nor 6.
                    If problemsFound = False Then
                        greentext("No problems detected")
                    Else
                        allGood = False
                    End If
                End If
                ' The last group for this branch. Its reset discards the flag left by the groups
                ' above, whose outcome has already been folded into allGood.
                greentext("----Checking other settings-----")
                problemsFound = False
                ' Thresholds up to 500 pass silently. The value is printed as it was read,
                ' followed by a kg unit.
                If changeThreshold > 500 Then
                    'Adjust change threshold'
                    redtext("This display won't update unless the load changes by " & changeThreshold & "kg. You might want to adjust the 'minimum change' slider on the load tab.")
                End If
                ' Any positive value counts as enabled.
                If atog > 0 Then
                    'Check auto tare.'
                    redtext("Autotare is enabled for this display. This may not be a problem, but it's a rarely used feature.")
                End If
                ' Only values above 20 warn. Other branches apply their own limits to the values
                ' they read for the same purpose: 2000 in two branches and 25 in the branch for
                ' two hoist inputs.
                If latency > 20 Then
                    'Check sensitivity/response time.'
                    redtext("This display is configured to be insensitive to overload conditions, there could be a significant delay between an overload event occuring and the load limit contacts activaing." & _
                    "This is not a problem if you aren't using this device for load limiting. If you are, then you might want to adjust the sensitivity slider on the set points tab.")
                End If
                If problemsFound = False Then
                    greentext("No problems detected")
                Else
                    allGood = False
                End If
                ' The timer returns to enabled only here, after the last message of the branch has
                ' been produced.
                HiBeam.updatetimer.Enabled = True
                greentext("-------Run finished-------")

            Case "Melratec"

                ' Same run order as the first branch: timer off, box cleared, settings fetched,
                ' checks, timer on. The parameter codes differ, a single set point is read, and a
                ' battery status and a busy flag are fetched as well.
                Melratec.Timer1.Enabled = False
                Rtb1.Clear()
                greentext("Checkit Run" & vbCrLf & "Fetching configuration from " & theDevice)
                Wait(1000)
                Dim hType As Integer = bt.getNumericP("h") : Rtb1.AppendText(".") : Wait(300)
                Dim sp1 As Integer = bt.getNumericP("o") : Rtb1.AppendText(".") : Wait(300)
                Dim gain As Integer = bt.getNumericP("c") : Rtb1.AppendText(".") : Wait(300)
                Dim zero As Integer = bt.getNumericP("z") : Rtb1.AppendText(".") : Wait(300)
                Dim atog As Integer = bt.getNumericP("f") : Rtb1.AppendText(".") : Wait(300)
                ' batt is declared here but filled only after the string reads. That changes the
                ' order of the requests, not the value the checks use.
                Dim batt As Integer
                Dim loadRaw As Integer = bt.getNumericP("r") : Rtb1.AppendText(".") : Wait(300)
                Dim rawADC As Integer = bt.getNumericP("?1") : Rtb1.AppendText(".") : Wait(300)
                Dim latency As Integer = bt.getNumericP("x") : Rtb1.AppendText(".") : Wait(300)
                Dim loadCmd As String = bt.GetP("n", 1500) : Rtb1.AppendText(".") : Wait(300)
                Dim hbsy As String = bt.GetP("p", 1500) : Rtb1.AppendText(".") : Wait(300)
                Dim devName As String = bt.GetP("i", 1500) : Rtb1.AppendText(".") : Wait(300)
                batt = bt.getNumericP("e") : Rtb1.AppendText(".") : Wait(300)
                If check4FW(bt.GetP("v", 1500), "melratec") Then
                    redtext("A firmware update is available for this device.")
                End If
                Rtb1.AppendText(".") : Wait(300)
                Dim inputEN As Integer
                Dim mDelay As Integer
                'Check the inputs if it's a melratec2 running fw>1065 (dunno when it was actually added)
                If Melratec.FirmwareVersion > 10.65 Then
                    ' inputEN and mDelay are read only when Melratec.FirmwareVersion exceeds 10.65.
                    ' Otherwise they stay 0 and the motion-input section is skipped. The two
                    ' firmware conditions must stay identical, or that section would test zeros.
                    inputEN = bt.getNumericP("k")
                    ' Both values come from bt.getNumericP and default to 0 when the firmware test
                    ' fails. That is why the section below must stay behind the same firmware
                    ' condition.
                    mDelay = bt.getNumericP("[")
                End If

                If devName.ToUpper = "UNCONFIGURED" Then
                    redtext("You have not assigned a unique name to this device. It wont start logging until you do!")
                End If
                'Melratec 2 specific checks
                If Melratec.FirmwareVersion > 10.65 Then
                    ' Every message in this group sets problemsFound explicitly before calling
                    ' redtext. redtext sets the flag anyway, so the result is the same either way.
                    greentext("-----Checking motion inputs----")
                    problemsFound = False
                    ' Bit 0 is the up input and bit 1 is the down input, and 63 covers the low six
                    ' bits. Example: inputEN = 61 (binary 111101) has bit 1 clear, so the down
                    ' message and the some-disabled message both print. Bit 0 is set, so the up
                    ' message does not appear.
                    If (inputEN And &H1) = 0 Then
                        problemsFound = True
                        redtext("The up input is not enabled on this logger." & vbCrLf & "This may not be a problem if you are only monitoring the travel motions or only have the down input connected for both hoisting directions.")
                    End If
                    If (inputEN And &H2) = 0 Then
                        problemsFound = True
                        redtext("The down input is not enabled on this logger." & vbCrLf & "This may not be a problem if you are only monitoring the travel motions or only have the up input connected for both hoisting directions.")
                    End If
                    If (inputEN And 63) <> 63 Then
                        problemsFound = True
                        redtext("Some inputs are disabled on this logger." & vbCrLf & "This isn't a problem if those inputs are not connected.")
                    End If
                    ' The message reports the delay as (mDelay + 1) * 100 ms. The largest value
                    ' that passes silently, 5, therefore stands for 600 ms, and 6 is reported as
                    ' 700 ms.
                    If mDelay > 5 Then
                        problemsFound = True
                        redtext("This logger requires an input to be active for " & (mDelay + 1) * 100 & "ms before a move is logged." & vbCrLf & "This may result in some short moves not being recorded.")
                    End If
                End If

                'Load settings
                'Check the load settings.
                If gain = 0 Then gain = 1
                ' Same substitution as in the first branch. It has to come before the gain tests
                ' and before the divisions in the messages below.
                If gain > 10000 Then gain = 1

                ' Only type 0 counts as analog on this device, unlike the below-4 test in the
                ' first branch. Type 6 selects a remote source.
                If hType = 0 Then
                    'We are using the Analog input, check it is calibrated!
                    greentext("----Checking Analog Input---")
                    problemsFound = False
                    Wait(20)
                    Dim siz As String
                    Dim size As Single
                    Do
                        siz = InputBox("Please enter the rated capacity of the hoist this logger is connected to in tons (eg 12.5)")
                        Try
                            ' As in the first branch, size is held in tenths of a ton, and the
                            ' loop only ends on a positive number.
                            size = CSng(siz) * 10
                        Catch ex As Exception
                            MsgBox("Sorry, I couldn't convert " & siz & " to a number", MsgBoxStyle.Exclamation, "Ooops")
                        End Try
                    Loop Until size > 0

                    If gain = 1 Or zero = 0 Then
                        redtext("This logger has no calibration")
                    End If
                    ' The simulator window here is the open range 16100 to 17100, far below the
                    ' window in the first branch. Like there, it only prints a green note.
                    If loadRaw > 16100 And loadRaw < 17100 Then 'Call to a quickcheck test sim
                        greentext("JALNOLOR QuickCheck load simulator detected, analog input OK")
                    End If
                    ' The same noise rule as the first branch, but with a 12000 threshold for both
                    ' loadRaw and zero.
                    If (((rawADC < (size * 10)) And loadRaw > 12000) Or zero > 12000) Then
                        redtext("There seems to be a large signal comming from the load cell with no load on the hook. This may indicate the presense of electrical noise")
                    End If

                    ' The ceiling here is 3276800, with the same scaling as the first branch.
                    ' Example: size 125, gain 200 and zero 20000 give 2520000, which passes. Gain
                    ' 300 gives 3770000, which warns, and the message reports ((3276800 -
                    ' 20000)/300)/1000 = 10.9 t.
                    If ((size * gain * 100) + zero) > 3276800 Then
                        'Check the cal doesn't reduce the capacity of the display below'
                        redtext("The cranes capacity is " & size / 10 & "t, whereas the maximum load this unit can measure is " & Format(((3276800 - zero) / gain) / 1000, "0.0") & "t." & vbCrLf & "This logger will not be able to record full load. You must recalibrate at a lower gain setting.")
                    End If
                    If gain > 1 And gain < 80 Then
                        'Quite low gain value, maybe should've specified a cell with a higher rated load to get better accuracy.'
                        If gain < 20 Then
                            redtext("The calibration on this device is of low quality, you will see unstable readings and poor accuracy." & vbCrLf & "You should recalibrate with a higher gain setting.")
                        Else
                            redtext("The calibration on this device is only of average quality, it will work, but you will see slightly unstable readings." & vbCrLf & "You may want to recalibrate with a higher gain setting.")
                        End If
                    End If

                    ' This device has a single set point, read with its own code, and it is tested
                    ' against the same ceiling and scaling as the capacity.
                    If (((sp1 * gain * 100) + zero) > 3276800) Then
                        'Setpoint too high'
                        redtext("The load limit is set to " & sp1 / 10 & "t, whereas the maximum load this unit can measure is " & Format(((3276800 - zero) / gain) / 1000, "0.0") & "t." & vbCrLf & "This is not a problem if you aren't using this device for load limiting. If you are, then you must recalibrate at a lower gain setting.")
                    End If
                    If gain > 1 And sp1 < 30 Then
                        'Dodgy set point'
                        redtext("Hoist load limit is " & sp1 / 10 & ", this seems unusually low and you may see false overloads reported." & vbCrLf & "This is not a problem if you aren't using this device for load limiting.")
                    End If
                    If problemsFound = False Then
                        greentext("No problems detected")
                    Else
                        allGood = False
                    End If
                Else
                    ' The source address is fetched with its own request only when type 6 is set.
                    ' The address, reachability and load-command checks then run as in the first
                    ' branch, for a single source.
                    If hType = 6 Then
                        greentext("----Checking HoistNet Settings-----")
                        problemsFound = False
                        Wait(300)
                        Dim bsrc As String = bt.GetP("m", 1500)
                        If Not (validBTAddr(bsrc)) Then
                            redtext("This logger is configured to get it's load from a HoistNet source, but no valid device is selected!" & vbCrLf & "You should unbind and rebind from the load tab.")
                        Else
                            bsrc = bsrc.ToUpper
                            Dim foundIt As Boolean = False
                            For i = 0 To bt.radios.Count - 1
                                If bt.radios.Item(i).toupper.Contains(bsrc) Then foundIt = True
                            Next
                            If Not foundIt Then redtext("This logger is configured to get it's load from a HoistNet source, but that hoistnet source is not reachable at this point in time!" & vbCrLf & "This may not be  a problem if you know that the source device is powered off.")
                            If Not validLoadCmd(loadCmd) Then redtext("This logger is configured to get it's load from a HoistNet source, but the configuration doesn't look right." & vbCrLf & "You should rebind to the source.")
                        End If
                    End If
                    If problemsFound = False Then
                        greentext("No problems detected")
                    Else
                        allGood = False
                    End If
                End If
                greentext("----Checking other settings-----")
                problemsFound = False
                If atog > 0 Then
                    'Check auto tare.'
                    redtext("Autotare is enabled for this logger. This may not be a problem, but it's a rarely used feature.")
                End If
                ' Only values above 2000 warn, a much larger limit than the first branch's 20 for
                ' a value read with a different code.
                If latency > 2000 Then
                    'Check sensitivity/response time.'
                    redtext("This logger is configured to be insensitive to overload conditions, there could be a significant delay between an overload event occuring and the load limit contacts activaing." & _
                    "This is not a problem if you aren't using this device for load limiting. If you are, then you might want to adjust the sensitivity slider on the set points tab.")
                End If
                ' The busy flag must read exactly "n" after trimming. Any other reply, including
                ' an empty one, prints the motion warning.
                If hbsy.Trim <> "n" Then
                    'busy'
                    redtext("This logger is reporting that the crane is currently moving, there may be a problem with one of it's inputs.")
                End If
                ' batt is used as a bit field. 2 or 3 prints the clock message, and 1 or 3 prints
                ' the storage-card message, so a value of 3 prints both. Any other value, 0
                ' included, prints neither.
                If batt = 2 Or batt = 3 Then
                    redtext("This logger is reporting that it's clock may not be accurate. Check the battery voltage is above 1.6VDC")
                End If
                If batt = 1 Or batt = 3 Then
                    redtext("This logger has a problem with it's SD card, it may need reseating or reformatting.")
                End If
                If problemsFound = False Then
                    greentext("No problems detected")
                Else
                    allGood = False
                End If
                ' Re-enabled after the last check of the branch, the same as the timer in the
                ' first branch.
                Melratec.Timer1.Enabled = True
                greentext("----Run finished-------")
                doChecks = True

            Case "MaxOut"
                ' Same shape as the previous branch. In addition, a notify setting is read, and it
                ' is judged only when Connect2.foundSentinel is set.
                Maxout.Timer1.Enabled = False
                Rtb1.Clear()
                greentext("Checkit Run" & vbCrLf & "Fetching configuration from " & theDevice)
                Wait(1000)
                Dim hType As Integer = bt.getNumericP("h") : Rtb1.AppendText(".") : Wait(300)
                Dim sp1 As Integer = bt.getNumericP("o") : Rtb1.AppendText(".") : Wait(300)
                Dim gain As Integer = bt.getNumericP("c") : Rtb1.AppendText(".") : Wait(300)
                Dim notifyTo As String = bt.GetP("u@", 1500) : Rtb1.AppendText(".") : Wait(300)
                Dim zero As Integer = bt.getNumericP("z") : Rtb1.AppendText(".") : Wait(300)
                Dim latency As Integer = bt.getNumericP("x") : Rtb1.AppendText(".") : Wait(300)
                Dim loadCmd As String = bt.GetP("n", 1500) : Rtb1.AppendText(".") : Wait(300)
                Dim loadraw As Integer = bt.getNumericP("r") : Rtb1.AppendText(".") : Wait(300)
                Dim rawadc As Integer = bt.getNumericP("?1") : Rtb1.AppendText(".") : Wait(300)
                Dim devName As String = bt.GetP("i", 1500) : Rtb1.AppendText(".") : Wait(300)
                If check4FW(bt.GetP("v", 1500), "maxout") Then
                    redtext("A firmware update is available for this device.")
                End If
                Rtb1.AppendText(".") : Wait(300)
                'Check the load settings.
                If gain = 0 Then gain = 1
                If gain > 10000 Then gain = 1
                If devName.ToUpper = "UNCONFIGURED" Then
                    redtext("You have not assigned a unique name to this device. It may be hard to figure out what to connect to next time.")
                End If
                If hType = 0 Then
                    'We are using the Analog input, check it is calibrated!
                    greentext("----Checking Analog Input---")
                    problemsFound = False
                    Wait(20)
                    Dim siz As String
                    Dim size As Single
                    Do
                        siz = InputBox("Please enter the rated capacity of the hoist this limiter is connected to in tons (eg 12.5)")
                        Try
                            ' Unlike the other branches, the entry is scaled by 1000 here, so 12.5
                            ' becomes 12500. The ceiling test below multiplies by gain alone,
                            ' without the extra factor of 100.
                            size = CSng(siz) * 1000
                        Catch ex As Exception
                            MsgBox("Sorry, I couldn't convert " & siz & " to a number", MsgBoxStyle.Exclamation, "Ooops")
                        End Try
                    Loop Until size > 0

                    If gain = 1 Or zero = 0 Then
                        redtext("This MaxOut has no calibration")
                    End If

                    ' Example: size 12500, gain 150 and zero 10000 give 1885000, which passes.
                    ' Gain 170 gives 2135000, which is above 2071531 and warns.
                    If ((size * gain) + zero) > 2071531 Then 'Max cap of MaxoutXL'
                        'Check the cal doesn't reduce the capacity of the display below'
                        redtext("The cranes capacity is " & size / 10 & "t, whereas the maximum load this unit can measure is " & Format(((2071531 - zero) / gain) / 10, "0.0") & "t." & vbCrLf & "This device will not be able to measure full load. You must recalibrate at a lower gain setting.")
                    End If
                    If gain > 1 And gain < 80 Then
                        'Quite low gain value, maybe should've specified a cell with a higher rated load to get better accuracy.'
                        If gain < 20 Then
                            redtext("The calibration on this device is of low quality, you will see unstable readings and poor accuracy." & vbCrLf & "You should recalibrate with a higher gain setting.")
                        Else
                            redtext("The calibration on this device is only of average quality, it will work, but you will see slightly unstable readings." & vbCrLf & "You may want to recalibrate with a higher gain setting.")
                        End If
                    End If
                    ' Same simulator window as the previous branch, and likewise only a green
                    ' note.
                    If loadraw > 16100 And loadraw < 17100 Then 'Call to a quickcheck test sim
                        greentext("JALNOLOR QuickCheck load simulator detected, analog input OK")
                    End If
                    If (((rawadc < (size * 10)) And loadraw > 12000) Or zero > 12000) Then
                        redtext("There seems to be a large signal comming from the load cell with no load on the hook. This may indicate the presense of electrical noise")
                    End If
                    ' sp1 is multiplied by gain alone, without any capacity scaling. Example: a
                    ' set point of 100 with gain 170 contributes 17000 before zero is added.
                    If ((sp1 * gain) + zero) > 2071531 Then
                        'Setpoint too high (3 digt setpoint x 10000 Max)'
                        redtext("The load limit is set to " & sp1 / 10 & "t, whereas the maximum load this unit can measure is " & Format(((2071531 - zero) / gain) / 10, "0.0") & "t." & vbCrLf & "This is not a problem if you aren't using this device for load limiting. If you are, then you must recalibrate at a lower gain setting.")
                    End If
                    If gain > 1 And sp1 < 30 Then
                        'Dodgy set point'
                        redtext("Hoist load limit is " & sp1 / 10 & ", this seems unusually low and you may see false overloads reported." & vbCrLf & "This is not a problem if you aren't using this device for load limiting.")
                    End If
                    If problemsFound = False Then
                        greentext("No problems detected")
                    Else
                        allGood = False
                    End If
                Else
                    ' Type 3, not 6, selects the remote source on this device and on the next one.
                    If hType = 3 Then
                        greentext("----Checking HoistNet Settings-----")
                        problemsFound = False
                        Wait(300)
                        Dim bsrc As String = bt.GetP("m", 1500)
                        If Not (validBTAddr(bsrc)) Then
                            redtext("This MaxOut is configured to get it's load from a HoistNet source, but no valid device is selected!" & vbCrLf & "You should unbind and rebind from the load tab.")
                        Else
                            bsrc = bsrc.ToUpper
                            Dim foundIt As Boolean = False
                            For i = 0 To bt.radios.Count - 1
                                If bt.radios.Item(i).toupper.Contains(bsrc) Then foundIt = True
                            Next
                            If Not foundIt Then redtext("This MaxOut is configured to get it's load from a HoistNet source, but that hoistnet source is not reachable at this point in time!" & vbCrLf & "This may not be  a problem if you know that the source device is powered off.")
                            If Not validLoadCmd(loadCmd) Then redtext("This MaxOut is configured to get it's load from a HoistNet source, but the configuration doesn't look right." & vbCrLf & "You should rebind to the source.")
                        End If
                    End If
                    If problemsFound = False Then
                        greentext("No problems detected")
                    Else
                        allGood = False
                    End If
                End If
                greentext("----Checking other settings-----")
                problemsFound = False
                ' Warns only when the notify value is neither numeric nor contains "@", and only
                ' while Connect2.foundSentinel is True. With that flag False, the notify value is
                ' never judged.
                If Not (myIsNumeric(notifyTo) Or notifyTo.Contains("@")) And Connect2.foundSentinel Then
                    redtext("You havent told this device who to send alerts to. Enter a phone number or email address in the notify field.")
                End If
                ' Same limit of 2000 as the previous branch.
                If latency > 2000 Then
                    'Check sensitivity/response time.'
                    redtext("This MaxOut is configured to be insensitive to overload conditions, there could be a significant delay between an overload event occuring and the load limit contacts activaing." & _
                    "This is not a problem if you aren't using this device for load limiting. If you are, then you might want to adjust the sensitivity slider on the set points tab.")
                End If
                If problemsFound = False Then
                    greentext("No problems detected")
                Else
                    allGood = False
                End If
                Maxout.Timer1.Enabled = True
                greentext("----Run finished-------")
                doChecks = True

            Case "SideWise" ' Sidewise config check
                ' This branch reads through bt.doGet and bt.doGetNum with numeric codes instead of
                ' GetP and getNumericP. Several of the replies are stored straight into Integer
                ' variables.
                SideWise.updateTimer.Enabled = False
                Rtb1.Clear()
                greentext("Checkit Run" & vbCrLf & "Fetching configuration from " & theDevice)
                Wait(1000)
                Dim verZero As Integer = bt.doGet("10", 1500) : Rtb1.AppendText(".") : Wait(200)
                Dim Devname As String = bt.doGet("1", 1500) : Rtb1.AppendText(".") : Wait(200)
                Dim verScale As Integer = bt.doGet("11", 1500) : Rtb1.AppendText(".") : Wait(200)
                Dim nsRaw As Integer = bt.doGet("12", 1500) : Rtb1.AppendText(".") : Wait(200)
                Dim ewRaw As Integer = bt.doGet("13", 1500) : Rtb1.AppendText(".") : Wait(200)
                Dim nsZero As Integer = bt.doGet("20", 1500) : Rtb1.AppendText(".") : Wait(200)
                Dim ewZero As Integer = bt.doGet("21", 1500) : Rtb1.AppendText(".") : Wait(200)
                Dim resp As Integer = bt.doGet("16", 1500) : Rtb1.AppendText(".") : Wait(200)
                Dim email As String = bt.doGet("31", 1500) : Rtb1.AppendText(".") : Wait(200)
                Dim nscalEn As Boolean : Dim ewcalEn As Boolean
                ' Each protection flag becomes a Boolean: any value above 0 enables that
                ' direction, and 0 or a negative value disables it.
                If bt.doGetNum("14") > 0 Then
                    nscalEn = True
                Else
                    nscalEn = False
                End If
                Rtb1.AppendText(".") : Wait(200)
                If bt.doGetNum("15") > 0 Then
                    ewcalEn = True
                Else
                    ewcalEn = False
                End If
                Rtb1.AppendText(".") : Wait(300)

                ' The version comes from code 2 through doGet and goes to check4FW with this
                ' branch's firmware folder name.
                If check4FW(bt.doGet("2", 1500), "SideWise") Then
                    redtext("A firmware update is available for this device.")
                End If
                Rtb1.AppendText(".")

                If (Not myIsNumeric(email) Or Not email.Contains("@")) And Connect2.foundSentinel Then
                    redtext("You havent told this device who to send alerts to. Enter a phone number or email address in the notify field.")
                End If
                If Devname.ToUpper = "UNCONFIGURED" Then
                    redtext("You have not assigned a unique name to this device. It may be hard to figure out what to connect to next time.")
                End If
                'Sensor zero'
                If verZero > 10000 Or verScale > 10000 Then
                    ' Either value above 10000 is taken as missing vertical calibration, and one
                    ' message covers both cases.
                    redtext("The unit has not been calibrated for a vertical rope")
                End If
                'sensor calibration
                If Math.Abs(nsZero - verZero) > 200 And nscalEn Then
                    ' A direction is flagged when its zero differs from verZero by more than 200,
                    ' in either direction, and that direction is enabled. Example: verZero 5000
                    ' with nsZero 5250 gives a difference of 250, which warns. A value of 4850
                    ' gives 150, which passes.
                    redtext("The North-South angle of the sensor is too high, check the sensor and reset the vertical. This can happen when the fleet angle of the ropes changes near the top of travel.")
                End If
                ' The east-west test mirrors the one above, using ewZero and ewcalEn.
                If Math.Abs(ewZero - verZero) > 200 And ewcalEn Then
                    redtext("The North-South angle of the sensor is too high, check the sensor and reset the vertical. This can happen when the fleet angle of the ropes changes near the top of travel.")
                End If
                'sensitivity
                If nscalEn = False And ewcalEn = False Then
                    ' Reported whenever both directions are disabled, regardless of the
                    ' calibration tests above.
                    redtext("No directions are protected, you must enable at least one protected direction for SideWise to work.")
                End If
                'latency
                If resp > 25 Then
                    ' Only resp values above 25 warn.
                    redtext("This unit is configured with a very slow response time. This might not be a problem if the rope is very long (eg >20m)")
                End If
                If problemsFound = False Then
                    greentext("No problems detected")
                Else
                    allGood = False
                End If
                SideWise.updateTimer.Enabled = True
                greentext("----Run finished-------")
                doChecks = True

            Case "TrafficLite"
                ' Reads four set points and four invert flags. m, latency and rawADC are declared
                ' together and filled in that order, so the value read with code r lands in
                ' latency, which the analog checks below compare as a load reading.
                Traffic_Lite.UpdateTimer.Enabled = False
                Rtb1.Clear()
                greentext("Checkit Run" & vbCrLf & "Fetching configuration from " & theDevice)
                Wait(1000)
                Dim hType As Integer = bt.getNumericP("h") : Rtb1.AppendText(".") : Wait(300)
                Dim sp1 As Integer = bt.getNumericP("o1") : Rtb1.AppendText(".") : Wait(300)
                Dim sp2 As Integer = bt.getNumericP("o2") : Rtb1.AppendText(".") : Wait(300)
                Dim sp3 As Integer = bt.getNumericP("o3") : Rtb1.AppendText(".") : Wait(300)
                Dim sp4 As Integer = bt.getNumericP("o4") : Rtb1.AppendText(".") : Wait(300)
                Dim gain As Integer = bt.getNumericP("c") : Rtb1.AppendText(".") : Wait(300)
                Dim zero As Integer = bt.getNumericP("z") : Rtb1.AppendText(".") : Wait(300)
                Dim STdb As String
                STdb = bt.GetP("n", 1500) : Rtb1.AppendText(".") : Wait(300)
                Dim o1i As Integer = bt.getNumericP("w1") : Rtb1.AppendText(".") : Wait(300)
                Dim o2i As Integer = bt.getNumericP("w2") : Rtb1.AppendText(".") : Wait(300)
                Dim o3i As Integer = bt.getNumericP("w3") : Rtb1.AppendText(".") : Wait(300)
                Dim o4i As Integer = bt.getNumericP("w4") : Rtb1.AppendText(".") : Wait(300)
                Dim m As Integer : Dim latency As Integer : Dim rawADC As Integer
                m = bt.getNumericP("p") : Rtb1.AppendText(".") : Wait(300)
                latency = bt.getNumericP("r") : Rtb1.AppendText(".") : Wait(300)
                rawADC = bt.getNumericP("?1") : Rtb1.AppendText(".") : Wait(300)

                Dim devName As String = bt.GetP("i", 1500) : Rtb1.AppendText(".") : Wait(300)
                If check4FW(bt.GetP("v", 1500), "traffic_lite") Then
                    redtext("A firmware update is available for this device.")
                End If
                Rtb1.AppendText(".") : Wait(300)
                'Check the load settings.
                If gain = 0 Then gain = 1
                If gain > 10000 Then gain = 1
                If devName.ToUpper = "UNCONFIGURED" Then
                    redtext("You have not assigned a unique name to this device. It may be hard to figure out what to connect to next time.")
                End If

                If hType = 0 Then
                    'We are using the Analog input, check it is calibrated!
                    greentext("----Checking Analog Input---")
                    problemsFound = False
                    Wait(20)
                    Dim siz As String
                    Dim size As Single
                    Do
                        siz = InputBox("Please enter the rated capacity of the hoist this limiter is connected to in tons (eg 12.5)")
                        Try
                            size = CSng(siz) * 10
                        Catch ex As Exception
                            MsgBox("Sorry, I couldn't convert " & siz & " to a number", MsgBoxStyle.Exclamation, "Ooops")
                        End Try
                    Loop Until size > 0

                    If gain = 1 Or zero = 0 Then
                        redtext("This MaxOut has no calibration")
                    End If

                    ' Ceiling of 32768, with size multiplied by gain alone. Example: size 50 (5
                    ' t), gain 500 and zero 3000 give 28000, which passes. Gain 600 gives 33000,
                    ' which warns, and the message reports ((32768 - 3000)/600)/10 = 5.0 t.
                    If ((size * gain) + zero) > 32768 Then
                        'Check the cal doesn't reduce the capacity of the display below'
                        redtext("The cranes capacity is " & size / 10 & "t, whereas the maximum load this unit can measure is " & Format(((32768 - zero) / gain) / 10, "0.0") & "t." & vbCrLf & "This device will not be able to measure full load. You must recalibrate at a lower gain setting.")
                    End If
                    If gain > 1 And gain < 80 Then
                        'Quite low gain value, maybe should've specified a cell with a higher rated load to get better accuracy.'
                        If gain < 20 Then
                            redtext("The calibration on this device is of low quality, you will see unstable readings and poor accuracy." & vbCrLf & "You should recalibrate with a higher gain setting.")
                        Else
                            redtext("The calibration on this device is only of average quality, it will work, but you will see slightly unstable readings." & vbCrLf & "You may want to recalibrate with a higher gain setting.")
                        End If
                    End If
                    ' The same simulator window as the previous two branches, tested on latency,
                    ' which holds the code r reading here.
                    If latency > 16100 And latency < 17100 Then 'Call to a quickcheck test sim
                        greentext("JALNOLOR QuickCheck load simulator detected, analog input OK")
                    End If
                    If (((rawADC < (size * 10)) And latency > 12000) Or zero > 12000) Then
                        redtext("There seems to be a large signal comming from the load cell with no load on the hook. This may indicate the presense of electrical noise")
                    End If
                    ' The four set points share this ceiling, and each is tested on its own, so
                    ' one calibration can print several messages.
                    If ((sp1 * gain) + zero) > 32768 Then
                        'Setpoint too high (3 digt setpoint x 10000 Max)'
                        redtext("Setpoint#1 is set to " & sp1 / 10 & "t, whereas the maximum load this unit can measure is " & Format(((32768 - zero) / gain) / 10, "0.0") & "t." & vbCrLf & "This is not a problem if this output isn't being used. If it is, then you must recalibrate at a lower gain setting.")
                    End If
                    If ((sp2 * gain) + zero) > 32768 Then
                        'Setpoint too high (3 digt setpoint x 10000 Max)'
                        redtext("Setpoint#2 is set to " & sp2 / 10 & "t, whereas the maximum load this unit can measure is " & Format(((32768 - zero) / gain) / 10, "0.0") & "t." & vbCrLf & "This is not a problem if this output isn't being used. If it is, then you must recalibrate at a lower gain setting.")
                    End If
                    If ((sp3 * gain) + zero) > 32768 Then
                        'Setpoint too high (3 digt setpoint x 10000 Max)'
                        redtext("Setpoint#3 is set to " & sp3 / 10 & "t, whereas the maximum load this unit can measure is " & Format(((32768 - zero) / gain) / 10, "0.0") & "t." & vbCrLf & "This is not a problem if this output isn't being used. If it is, then you must recalibrate at a lower gain setting.")
                    End If
                    If ((sp4 * gain) + zero) > 32768 Then
                        'Setpoint too high (3 digt setpoint x 10000 Max)'
                        redtext("Setpoint#4 is set to " & sp4 / 10 & "t, whereas the maximum load this unit can measure is " & Format(((32768 - zero) / gain) / 10, "0.0") & "t." & vbCrLf & "This is not a problem if this output isn't being used. If it is, then you must recalibrate at a lower gain setting.")
                    End If

                    If problemsFound = False Then
                        greentext("No problems detected")
                    Else
                        allGood = False
                    End If
                Else
                    ' As in the previous branch, type 3 selects the remote source. The load
                    ' command checked below is the string read into STdb.
                    If hType = 3 Then
                        greentext("----Checking HoistNet Settings-----")
                        problemsFound = False
                        Wait(300)
                        Dim bsrc As String = bt.GetP("m", 1500)
                        If Not (validBTAddr(bsrc)) Then
                            redtext("This TrafficLite is configured to get it's load from a HoistNet source, but no valid device is selected!" & vbCrLf & "You should unbind and rebind from the load tab.")
                        Else
                            bsrc = bsrc.ToUpper
                            Dim foundIt As Boolean = False
                            For i = 0 To bt.radios.Count - 1
                                If bt.radios.Item(i).toupper.Contains(bsrc) Then foundIt = True
                            Next
                            If Not foundIt Then redtext("This TrafficLite is configured to get it's load from a HoistNet source, but that hoistnet source is not reachable at this point in time!" & vbCrLf & "This may not be  a problem if you know that the source device is powered off.")
                            If Not validLoadCmd(STdb) Then redtext("This TrafficLite is configured to get it's load from a HoistNet source, but the configuration doesn't look right." & vbCrLf & "You should rebind to the source.")
                        End If
                    End If
                    If problemsFound = False Then
                        greentext("No problems detected")
                    Else
                        allGood = False
                    End If
                End If

                ' --------------- Check Other settings --------------
                greentext("-----Checking other settings-----")

                'Output invert settings
                If o1i <> 0 And o1i <> 1 Then
                    ' Each invert flag must be exactly 0 or 1. Anything else, such as 2 or -1, is
                    ' reported as invalid.
                    redtext("The setting for invert output #1 seems to be invalid. You should check and reset this option.")
                End If
                If o2i <> 0 And o2i <> 1 Then
                    redtext("The setting for invert output #2 seems to be invalid. You should check and reset this option.")
                End If
                If o3i <> 0 And o3i <> 1 Then
                    redtext("The setting for invert output #3 seems to be invalid. You should check and reset this option.")
                End If
                If o4i <> 0 And o4i <> 1 Then
                    redtext("The setting for invert output #4 seems to be invalid. You should check and reset this option.")
                End If
                ' The output mode m follows the same 0-or-1 rule.
                If m <> 0 And m <> 1 Then
                    redtext("The setting for output mode seems to be invalid. You should check and reset this option.")
                End If
                ' This last section has no reset and no closing all-clear test, so it only adds
                ' warnings and never changes allGood.
                Traffic_Lite.UpdateTimer.Enabled = True
                greentext("----Run finished-------")
                doChecks = True
            Case "MelratecXL"
                ' This branch handles two hoist inputs, each with its own type, gain, zero and set
                ' point, plus network settings. It is the only branch that writes the overall
                ' result back to the device.
                XL.updateTimer.Enabled = False
                Rtb1.Clear()
                greentext("Checkit Run" & vbCrLf & "Fetching configuration from " & theDevice)
                Wait(1000)
                Dim hType1 As Integer = bt.getNumericP("h1") : Rtb1.AppendText(".") : Wait(300)
                Dim hType2 As Integer = bt.getNumericP("h2") : Rtb1.AppendText(".") : Wait(300)
                Dim sp1 As Integer = bt.getNumericP("o1") : Rtb1.AppendText(".") : Wait(300)
                Dim sp2 As Integer = bt.getNumericP("o2") : Rtb1.AppendText(".") : Wait(300)
                Dim gain1 As Integer : Dim gain2 As Integer : Dim zero1 As Integer : Dim zero2 As Integer
                bt.getNumericP("o3") : Rtb1.AppendText(".") : Wait(300)
                gain1 = bt.getNumericP("c1") : Rtb1.AppendText(".") : Wait(300)
                gain2 = bt.getNumericP("c2") : Rtb1.AppendText(".") : Wait(300)
                zero1 = bt.getNumericP("z1") : Rtb1.AppendText(".") : Wait(300)
                zero2 = bt.getNumericP("z2") : Rtb1.AppendText(".") : Wait(300)
                ' A Dim with several names and one As clause gives every name that type, so all
                ' three are Integer.
                Dim lockOut, latency, pcell As Integer
                latency = bt.getNumericP("o5") : Rtb1.AppendText(".") : Wait(300)
                '-----Silly workaround for secondary cell getting readings first after power on.
                bt.SetP("<", "") : Wait(300)
                lockOut = bt.getNumericP("o4") : Rtb1.AppendText(".") : Wait(300)
                Dim busy As String = bt.GetP("p", 1500) : Rtb1.AppendText(".") : Wait(300)
                Dim src1 As String = bt.GetP("m1", 1500) : Rtb1.AppendText(".") : Wait(300)
                Dim APN As String = bt.GetP("a", 1500) : Rtb1.AppendText(".") : Wait(300)
                Dim sNum As String = bt.GetP("b", 1500) : Rtb1.AppendText(".") : Wait(300)
                Dim username As String = bt.GetP("q", 1500) : Rtb1.AppendText(".") : Wait(300)
                Dim pass As String = bt.GetP("w", 1500) : Rtb1.AppendText(".") : Wait(300)
                Dim Devname As String = bt.GetP("i", 1500) : Rtb1.AppendText(".") : Wait(300)
                ' The value read with code "." is held in pcell and tested later against the range
                ' 16 to 21.
                pcell = bt.getNumericP(".") : Rtb1.AppendText(".") : Wait(300)
                Dim src2 As String = bt.GetP("m2", 1500) : Wait(300)
                If check4FW(bt.GetP("v", 1500), "melratecxl2") Then
                    redtext("A firmware update is available for this device.")
                End If
                Rtb1.AppendText(".") : Wait(300)
                Rtb1.AppendText("done" & vbCrLf)
                'Load settings
                'Check the load settings.
                If gain1 = 0 Then gain1 = 1
                ' Each input gets its own substitution, so neither gain1 nor gain2 can be zero
                ' when the messages divide by it.
                If gain1 > 10000 Then gain1 = 1
                If gain2 = 0 Then gain2 = 1
                If gain2 > 10000 Then gain2 = 1
                If Devname.ToUpper = "UNCONFIGURED" Then
                    redtext("You have not assigned a unique name to this device. It may be hard to figure out what to connect to next time.")
                End If
                ' Only the first input's type decides this group. The second input is judged
                ' separately below.
                If hType1 < 4 Then
                    'We are using the Analog input, check it is calibrated! (assume same device type on both inputs!)
                    greentext("----Checking Analog Input 1---")
                    problemsFound = False
                    Wait(20)
                    Dim siz As String
                    Dim size As Single
                    Do
                        siz = InputBox("Please enter the rated capacity of the main hoist this XL is connected to in tons (eg 12.5)")
                        Try
                            size = CSng(siz) * 10
                        Catch ex As Exception
                            MsgBox("Sorry, I couldn't convert " & siz & " to a number", MsgBoxStyle.Exclamation, "Ooops")
                        End Try
                    Loop Until size > 0
                    If gain1 = 1 Or zero1 = 0 Then
                        redtext("This logger has no calibration for its main hoist input")
                    End If
                    ' The ceiling here is 65536, with size multiplied by gain1 alone. Example:
                    ' size 125, gain1 400 and zero1 8000 give 58000, which passes. Gain1 500 gives
                    ' 70500, which warns, and the message reports ((65536 - 8000)/500)/10 = 11.5
                    ' t.
                    If ((size * gain1) + zero1) > 65536 Then 'Max cap differs on the XL'
                        'Check the cal doesn't reduce the capacity of the display below'
                        redtext("The main hoists capacity is " & size / 10 & "t, whereas the maximum load this unit can measure is " & Format(((65536 - zero1) / gain1) / 10, "0.0") & "t." & vbCrLf & "This display will not be able to show full load. You must recalibrate at a lower gain setting.")
                    End If
                    If gain1 > 1 And gain1 < 80 Then
                        'Quite low gain value, maybe should've specified a cell with a higher rated load to get better accuracy.'
                        If gain1 < 20 Then
                            redtext("The calibration on the main hoist is of low quality, you will see unstable readings and poor accuracy." & vbCrLf & "You should recalibrate with a higher gain setting.")
                        Else
                            redtext("The calibration on the main hoist is only of average quality, it will work, but you will see slightly unstable readings." & vbCrLf & "You may want to recalibrate with a higher gain setting.")
                        End If
                    End If
                    If ((sp1 * gain1) + zero1) > 65536 Then
                        'Setpoint too high (3 digt setpoint x 10000 Max)'
                        redtext("Main hoist load limit is " & sp1 / 10 & "t, whereas the maximum load this unit can measure is " & Format(((65536 - zero1) / gain1) / 10, "0.0") & "t." & vbCrLf & "This is not a problem if you aren't using this device for load limiting. If you are, then you must recalibrate at a lower gain setting.")
                    End If
                    If gain1 > 1 And sp1 < 30 Then
                        'Dodgy set point'
                        redtext("Main hoist load limit is " & sp1 / 10 & ", this seems unusually low and you may see false overloads reported.")
                    End If
                    If problemsFound = False Then
                        greentext("No problems detected")
                    Else
                        allGood = False
                    End If
                Else
                    ' Unlike the single-input branches, this path does not validate a load
                    ' command. The address was already fetched in the read block, not on demand.
                    If hType1 = 6 Then
                        greentext("----Checking HoistNet Settings-----")
                        problemsFound = False
                        If Not (validBTAddr(src1)) Then
                            redtext("This logger is configured to get it's main hoist load from a HoistNet source, but no valid device is selected!" & vbCrLf & "You should unbind and rebind from the load tab.")
                        Else
                            src1 = src1.ToUpper
                            Dim foundIt As Boolean = False
                            For i = 0 To bt.radios.Count - 1
                                If bt.radios.Item(i).toupper.Contains(src1) Then foundIt = True
                            Next
                            If Not foundIt Then redtext("This logger is configured to get it's main hoist from a HoistNet source, but that hoistnet source is not reachable at this point in time!" & vbCrLf & "This may not be  a problem if you know that the source device is powered off.")
                        End If
                    End If
                    If problemsFound = False Then
                        greentext("No problems detected")
                    Else
                        allGood = False
                    End If
                End If

                'Aux hoist settings...
                If hType2 < 4 Then
                    'We are using the Analog input, check it is calibrated! (assume same device type on both inputs!)
                    greentext("----Checking Analog Input 2---")
                    ' The second input repeats the analog checks with gain2, zero2 and sp2. The
                    ' difference is that it accepts a capacity of 0 to mean the input is unused.
                    problemsFound = False
                    Wait(20)
                    Dim siz As String
                    Dim size As Single
                    ' The loop ends on any value of 0 or more. size starts at 0 and keeps that
                    ' value when CSng fails, so text that cannot be converted, including a
                    ' cancelled box, leaves the loop at once with size 0, which counts as unused.
                    ' Negative entries repeat the prompt.
                    Do
                        siz = InputBox("Please enter the rated capacity of the aux hoist this XL is connected to in tons (eg 12.5)" & vbCrLf & "Enter 0 if the input is unused.")
                        Try
                            size = CSng(siz) * 10
                        Catch ex As Exception
                            MsgBox("Sorry, I couldn't convert " & siz & " to a number", MsgBoxStyle.Exclamation, "Ooops")
                        End Try
                    Loop Until size >= 0

                    ' Capacities of 0.1 tenths or less, that is entries of 0.01 t or less, skip
                    ' every check for the second input, including this group's own all-clear line.
                    If size <= 0.1 Then 'Auxhoist disabled'
                    Else 'Auxhoist capacity is <> 0'
                        If gain2 = 1 Or zero2 = 0 Then
                            redtext("This logger has no calibration for its aux hoist input")
                            ' This sits inside the no-calibration test, so the input-type warning
                            ' appears only when the second input also looks uncalibrated. Types 2
                            ' and 3 never get it.
                            If hType2 <> 2 And hType2 <> 3 Then
                                redtext("The auxiliary load input seems to be unused, but the input type is not set to mA or V." & vbCrLf & "this may lead to spurious reports of overloads on the aux hoist.")
                            End If
                        End If
                        If ((size * gain2) + zero2) > 65536 Then 'Max cap differs on the XL'
                            'Check the cal doesn't reduce the capacity of the display below'
                            redtext("The aux hoists capacity is " & size / 10 & "t, whereas the maximum load this unit can measure is " & Format(((65536 - zero2) / gain2) / 10, "0.0") & "t." & vbCrLf & "This display will not be able to show full load. You must recalibrate at a lower gain setting.")
                        End If
                        If gain2 > 1 And gain2 < 80 Then
                            'Quite low gain value, maybe should've specified a cell with a higher rated load to get better accuracy.'
                            If gain2 < 20 Then
                                redtext("The calibration on the aux hoist is of low quality, you will see unstable readings and poor accuracy." & vbCrLf & "You should recalibrate with a higher gain setting.")
                            Else
                                redtext("The calibration on the aux hoist is only of average quality, it will work, but you will see slightly unstable readings." & vbCrLf & "You may want to recalibrate with a higher gain setting.")
                            End If
                        End If
                        If ((sp2 * gain2) + zero2) > 65536 Then
                            'Setpoint too high (3 digt setpoint x 10000 Max)'
                            redtext("Main hoist load limit is " & sp2 / 10 & "t, whereas the maximum load this unit can measure is " & Format(((65536 - zero2) / gain2) / 10, "0.0") & "t." & vbCrLf & "This is not a problem if you aren't using this device for load limiting. If you are, then you must recalibrate at a lower gain setting.")
                        End If
                        If gain2 > 1 And sp2 < 30 Then
                            'Dodgy set point'
                            redtext("Main hoist load limit is " & sp2 / 10 & ", this seems unusually low and you may see false overloads reported.")
                        End If
                        If problemsFound = False Then
                            greentext("No problems detected")
                        Else
                            allGood = False
                        End If
                    End If
                    ' Runs only for an analog second input. It compares the two source strings
                    ' after trimming and uppercasing, and a blank first source never counts as a
                    ' match.
                    If src1.Trim.ToUpper = src2.Trim.ToUpper And src1.Trim <> "" Then
                        redtext("Both the main and aux loads are set to come from the same hoistnet device. This will not work.")
                    End If

                ElseIf hType2 = 6 Then
                    greentext("----Checking HoistNet Settings-----")
                    problemsFound = False
                    If Not (validBTAddr(src2)) Then
                        redtext("This logger is configured to get it's aux hoist load from a HoistNet source, but no valid device is selected!" & vbCrLf & "You should unbind and rebind from the load tab.")
                    Else
                        src2 = src2.ToUpper
                        Dim foundIt As Boolean = False
                        For i = 0 To bt.radios.Count - 1
                            If bt.radios.Item(i).toupper.Contains(src2) Then foundIt = True
                        Next
                        If Not foundIt Then redtext("This logger is configured to get it's aux hoist from a HoistNet source, but that hoistnet source is not reachable at this point in time!" & vbCrLf & "This may not be  a problem if you know that the source device is powered off.")
                    End If
                End If
                If problemsFound = False Then
                    greentext("No problems detected")
                Else
                    allGood = False
                End If

                ' -----Losing cellular connection check-----
                greentext("----Checking comms settings-----")
                problemsFound = False
                ' Only a blank APN after trimming is reported. Its content is not checked.
                If APN.Trim = "" Then
                    'Bad APN name
                    redtext("There is no APN setting for this connection. It is unlikely that this logger will be able to send data.")
                End If
                ' pcell values from 16 through 21 pass. Anything outside that range, including 0,
                ' prints the not-connected warning.
                If pcell < 16 Or pcell > 21 Then
                    redtext("This logger is not currently connected to a network, there may be a problem with the antenna, SIM card or APN settings." & vbCrLf & "disregard this warning if the logger has been powered up in the last 5 minutes.")
                End If

                ' A non-blank username or password each prints a warning, and the message includes
                ' the stored value itself in the text box.
                If username.Trim <> "" Then
                    redtext("A username '" & username & "' is configured for the network connection. Whilst not necessarily a problem, it's unusual to have to do this.")
                End If
                If pass.Trim <> "" Then
                    redtext("A password '" & pass & "' is configured for the network connection. Whilst not necessarily a problem, it's unusual to have to do this.")
                End If
                If problemsFound = False Then
                    greentext("No problems detected")
                Else
                    allGood = False
                End If

                greentext("----Checking other settings-----")
                problemsFound = False

                ' An exactly empty serial prints the missing-serial message. The test that follows
                ' then runs on the empty value as well.
                If sNum = "" Then
                    'Bad serial number
                    redtext("This unit has no serial number specified.")
                End If
                ' A serial passes when myIsNumeric accepts it after trimming. Otherwise it passes
                ' only if it starts with a lowercase "u" and myIsNumeric accepts the rest. An
                ' uppercase "U" or any other first letter gets the reset message. The Length test
                ' before Substring keeps an empty string from raising an exception.
                If myIsNumeric(sNum.Trim) = False Then
                    If sNum.Length > 0 AndAlso sNum.Substring(0, 1) = "u" Then
                        If myIsNumeric(sNum.Substring(1).Trim) = False Then
                            redtext("The serial number of this device may need to be reset.")
                        End If
                    Else
                        redtext("The serial number of this device may need to be reset.")
                    End If
                End If
                ' lockOut above 50 is reported as invalid, and 1 to 4 gets the too-low message.
                ' Values of 0, and 5 to 50, pass silently.
                If lockOut > 50 Then
                    redtext("The value for lock out percent seems to be invalid. You should set re do this setting." & vbCrLf & "This is not a problem if the unit is not used for load limiting.")
                End If
                If lockOut < 5 And lockOut > 0 Then
                    redtext("This melratec is configured to lock the crane out if a load " & lockOut & "% greater than the limit is seen... You may want to set this higher." & vbCrLf & "This is not a problem if the unit is not used for load limiting.")
                End If
                ' Here the latency value comes from code o5, and values above 25 warn.
                If latency > 25 Then
                    'Check sensitivity/response time.'
                    redtext("This logger is configured to be insensitive to overload conditions, there could be a significant delay between an overload event occuring and the load limit contacts activaing." & _
                    "This is not a problem if you aren't using this device for load limiting. If you are, then you might want to adjust the sensitivity slider on the set points tab.")
                End If
                ' Any non-blank busy reply warns. The earlier single-input branch instead expects
                ' exactly "n".
                If busy.Trim <> "" Then
                    'busy'
                    redtext("This logger is reporting that the crane is in motion or that a limit is active, there may be a problem with an input.")
                End If
                If problemsFound = False Then
                    greentext("No problems detected")
                Else
                    allGood = False
                End If
                ' allGood now reflects every group in this branch whose closing test cleared it.
                ' After a pause, the matching string is written to the device with SetP, and only
                ' after that write is the timer turned back on.
                Wait(300)
                If allGood Then
                    bt.SetP("S", "Config check-OK")
                Else
                    bt.SetP("S", "Config check-FAIL")
                End If

                XL.updateTimer.Enabled = True
                greentext("-------Run finished-------")
                doChecks = True

            Case "AccessPack"
                Accesspack.UpdateTimer.Enabled = False
                Rtb1.Clear()
                greentext("Checkit Run" & vbCrLf & "Fetching configuration from " & theDevice)
                ' This branch resets problemsFound once, before any message, and has no groups.
                ' Its only all-clear test comes after the finished banner.
                problemsFound = False
                Wait(1000)
                ' Three string settings and twelve numeric ones are read before any check runs.
                Dim devName As String = bt.GetP("i", 1500) : Rtb1.AppendText(".") : Wait(300)
                Dim siteId As String = bt.GetP("s", 1500) : Rtb1.AppendText(".") : Wait(300)
                Dim classId As String = bt.GetP("q", 1500) : Rtb1.AppendText(".") : Wait(300)
                Dim MiStart As Integer = bt.getNumericP("f") : Rtb1.AppendText(".") : Wait(300)
                Dim MiEnd As Integer = bt.getNumericP("w") : Rtb1.AppendText(".") : Wait(300)
                Dim crank As Integer = bt.getNumericP(":") : Rtb1.AppendText(".") : Wait(300)
                Dim sleepTh As Integer = bt.getNumericP("m") : Rtb1.AppendText(".") : Wait(300)
                Dim idmode As Integer = bt.getNumericP("a") : Rtb1.AppendText(".") : Wait(300)
                Dim logout As Integer = bt.getNumericP("o") : Rtb1.AppendText(".") : Wait(300)
                Dim cnmode As Integer = bt.getNumericP("j") : Rtb1.AppendText(".") : Wait(300)
                Dim doMode As Integer = bt.getNumericP("x") : Rtb1.AppendText(".") : Wait(300)
                Dim pnMode As Integer = bt.getNumericP("n") : Rtb1.AppendText(".") : Wait(300)
                Dim overdue As Integer = bt.getNumericP("[") : Rtb1.AppendText(".") : Wait(300)
                Dim outlaw As Integer = bt.getNumericP("'") : Rtb1.AppendText(".") : Wait(300)
                Dim locked As Integer = bt.getNumericP("%3") : Rtb1.AppendText(".") : Wait(300)

                If check4FW(bt.GetP("v", 1500), "accesspack") Then
                    redtext("A firmware update is available for this device.")
                End If
                Rtb1.AppendText(".") : Wait(300)

                'General
                greentext("----------Checking Settings---------")
                If devName.ToUpper = "UNCONFIGURED" Then
                    redtext("You have not assigned a unique name to this device. It may be hard to figure out what to connect to next time.")
                End If
                ' Names shorter than two characters after trimming are reported, alongside the
                ' unconfigured-name test above. The same under-two rule applies to the class and
                ' site values.
                If devName.Trim.Length < 2 Then
                    redtext("This AccessPack has no equipment id. You should set the equipment ID the same as the label of the icon on the web page.")
                End If
                If classId.Trim.Length < 2 Then
                    redtext("This AccessPack has no class id. You should set the class the same as the label of the permit icon on the web page.")
                End If
                If siteId.Trim.Length < 2 Then
                    redtext("This AccessPack has no site id. You should set the equipment ID the same as the label of the location icon on the web page.")
                End If
                ' idmode is a bit field. Bit 0 means basic mode, and any of bits 5 to 7 (&HE0)
                ' marks tokens as required. Example: &H21 prints both messages, while &H02 prints
                ' neither.
                If (idmode And &H1) > 0 Then
                    redtext("This AccessPack is in basic mode, ANY card will activate it." & vbCrLf & "This may not be a problem if this is a small site or a trial.")
                End If
                If (idmode And &HE0) > 0 Then
                    redtext("Some tokens (id/site/or class are marked as required). This may not be a problem, but it's an uncommon setting, be sure that you understand how the required checkboxes work.")
                End If
                ' The message describes values above 10 as more than one second.
                If logout > 10 Then
                    redtext("This AccessPack is configured to log off more than 1 second after the EStop is activated." & vbCrLf & "This may not be a problem, but you might want to check the sensitivity slider on the signals tab.")
                End If
                ' The expected values are 0 for the start and 160 for the end. If either differs,
                ' one message is printed.
                If MiStart <> 0 Or MiEnd <> 160 Then
                    redtext("The default MIFARE settings (start block/end block) have been changed." & vbCrLf & "This may not be a problem if you are using an existing corporate card system.")
                End If
                ' crank is expected to be 0 or 1, and a value above 1 is reported. Only crank = 1
                ' runs the two delay tests below, which accept cnmode from 1 to 10.
                If crank > 1 Then
                    redtext("Crank mode is active but the setting doesn't look right, check that it is set up correctly")
                End If
                If crank = 1 And cnmode < 1 Then
                    redtext("Crank mode is selected but the delay before cranking the engine is very short." & vbCrLf & "This may not be a problem on a petrol or gas angine.")
                End If
                If crank = 1 And cnmode > 10 Then
                    redtext("Crank mode is selected but the delay before cranking the engine is very long.")
                End If
                If pnMode > 1 Then
                    redtext("The setting for pendant mode seems to be invalid, please check it")
                End If
                If doMode > 1 Then
                    redtext("The setting for door mode seems to be invalid, please check it")
                End If
                ' Each mode is expected to be 0 or 1, so a sum above 1 means more than one is on.
                ' Example: pendant 1 and door 1 give 2 and warn. A single mode set above 1 also
                ' raises the sum, so it can print this message too.
                If pnMode + doMode + crank > 1 Then
                    redtext("Only one of pendant, door, or crank modes may be enabled at a time. Please check.")
                End If
                ' sleepTh must lie between 5 and 35. Below 5 the unit is warned about never
                ' sleeping, and above 35 about never waking.
                If sleepTh < 5 Then
                    redtext("Motion threshold is set very low. It is unlikley that the AccessPack will ever enter sleep mode." & vbCrLf & "This may not be a problem if the unit is not operating from batteries.")
                End If
                If sleepTh > 35 Then
                    redtext("Motion threshold is set very high. It is unlikley that the AccessPack will ever wake from sleep mode." & vbCrLf & "This may not be a problem in high vibration applications.")
                End If
                ' Each of these three flags warns on any positive value.
                If overdue > 0 Then
                    redtext("The AccessPack is configured to Lock when overdue for maintenance. Be sure you are happy with this and your operators are informed.")
                End If
                If outlaw > 0 Then
                    redtext("The AccessPack is tagged out and cant be accessed by anyone.")
                End If
                If locked > 0 Then
                    redtext("The AccessPack's configuration is locked." & vbCrLf & "You must unlock it with the same Config-Lock card used to lock it before settings can be changed.")
                End If

                Accesspack.UpdateTimer.Enabled = True
                greentext("-------Run finished-------")
                ' Every redtext in this branch sets the flag, including the firmware and name
                ' messages, because it was reset only once at the start.
                If problemsFound = False Then
                    greentext("No problems detected")
                End If
        End Select
    End Function


    ''' <summary>
    ''' Close button click
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub


    ''' <summary>
    ''' Accepts a string whose trimmed length is 17 and that splits into six parts on ":", the
    ''' layout of a Bluetooth address such as 00:11:22:33:44:55. The characters between the colons
    ''' are not examined.
    ''' </summary>
    Private Function validBTAddr(ByRef a As String) As Boolean
        If a.Trim.Length <> 17 Then : validBTAddr = False : Exit Function
        Else
            ' Split works on the untrimmed string. Spaces around the address add no separators, so
            ' the part count is unaffected.
            If a.Split(":"c).Count <> 6 Then : validBTAddr = False : Exit Function
            Else : validBTAddr = True : Exit Function
            End If
        End If
    End Function

    ''' <summary>
    ''' Accepts only the three exact strings ?1, ?2 and ?3, after trimming. Any other value fails.
    ''' </summary>
    Private Function validLoadCmd(ByRef c As String) As Boolean
        If c.Trim = "?1" Then Return True
        If c.Trim = "?2" Then Return True
        If c.Trim = "?3" Then Return True
        Return False
    End Function

    ''' <summary>
    ''' Inserts the message in dark red, between line breaks, at the insertion point, and sets
    ''' problemsFound, so every call counts as a problem for the current group. Informational text
    ''' sent through here would mark the group as failed.
    ''' </summary>
    Private Sub redtext(ByRef s As String)
        Rtb1.SelectionColor = Drawing.Color.DarkRed
        Rtb1.SelectedText = vbCrLf & s & vbCrLf
        problemsFound = True
    End Sub

    ''' <summary>
    ''' Prints in green with a leading line break only, and leaves problemsFound untouched, so green
    ''' notes never count as problems.
    ''' </summary>
    Private Sub greentext(ByRef s As String)
        Rtb1.SelectionColor = Drawing.Color.Green
        Rtb1.SelectedText = vbCrLf & s
    End Sub

    ''' <summary>
    ''' Returns True when an .fmx file for the device type lists the reported version on its second
    ''' line and holds a higher number on its first line. Files are checked in the order GetFiles
    ''' returns them, and the first qualifying file ends the search.
    ''' </summary>
    Private Function check4FW(ByVal fwVer As String, ByVal myDevType As String) As Boolean
        'Get the device version from the bluetooth class as type (fwver)
        ' Get the latest FW version from the .fmx file for the given device type (myDevType)
        'Return true if there's a fw upgrade available..
        check4FW = False
        ' The folder is the application's startup path, then firmware, then the device type
        ' string. Each branch's type argument must therefore match a folder name there.
        Dim di As IO.DirectoryInfo = New IO.DirectoryInfo(System.Windows.Forms.Application.StartupPath & "\firmware\" & myDevType)
        Dim files() As System.IO.FileInfo

        'Check directory exists
        Try
            ' GetFiles raises an exception when the folder does not exist. That case, and any
            ' other failure here, returns False, so a missing folder simply means no update is
            ' reported.
            files = di.GetFiles("*.fmx")
        Catch ex As Exception
            Return False
        End Try
        Dim thisFw As System.IO.FileInfo
        Dim thisVer As Single
        ' Each file is opened with a StreamReader, and its first three lines are read before the
        ' comparison.
        For Each thisFw In files
            'Look at first two lines in the file
            Dim inFile As New System.IO.StreamReader(thisFw.FullName)
            Dim fwv As String = inFile.ReadLine
            Dim comments As String = inFile.ReadLine
            Dim devtype As String = inFile.ReadLine
            If myIsNumeric(fwv) = True Then
                thisVer = CSng(fwv)
            End If
            'Compare the fw version in the file with the fwVer in the param'
            ' A file without a second line, or a version that is not a number, is skipped.
            If comments IsNot Nothing AndAlso myIsNumeric(fwVer) AndAlso comments.Contains(fwVer) Then
                ' fwVer is a String compared with a Single, so it is converted to a number at run
                ' time. Example: a device reporting 10.65 against a file whose first line is 10.7
                ' returns True.
                If fwVer < thisVer Then

                    ' The reader is closed before the early return, so a match does not leave the
                    ' file open.
                    inFile.Close()
                    Return True
                End If
            End If
            ' Each non-matching file is closed before the next one is opened. If no file
            ' qualifies, the function keeps the False set at the top.
            inFile.Close()
        Next

    End Function

End Class
