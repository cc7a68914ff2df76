Module multipointCal

    Dim mptcal As New ArrayList(11)

    ''' <summary>
    ''' Slots 200-209 hold the cal factors and 210-219 the raw points. Each of the ten pairs is set
    ''' to factor 1.0 and point 0, which marks every slot as free.
    ''' </summary>
    Public Function resetCal() As Boolean
        'reset the cal curve allowed by the firmware
        'and set the zero to 0
        For ptr As Integer = 0 To 9
            bt.doSet(200 + ptr, "1.0")

            bt.doSet(210 + ptr, "0")

        Next
    End Function
    'add cal/zero point
    'add in the coorect place in the list AFTER the zero and all cal points lower than it... NO

    '1 calling this function with an index of 0 (zero standards) will replace the existing cal 
    '2 calling this function with an index > 0 will ADD the cal point and reposition IFF it being
    '  added IS NOT ALREADY PRESENT i.e. it is a new cal point.
    Public Function addCal(ByVal rawparam As Integer, ByVal zeroparam As Integer, ByVal kg As Integer) As Boolean
        Dim tempMptCall As Integer
        Dim averaged As Double
        Dim frig As Integer
        'read the existing points from micro
        'add/replace the new point

        Dim localmptcal As New ArrayList(11)
        For frig = 0 To 9
            ' Each calpt pairs raw point 210+n with factor 200+n, so list index n always maps back
            ' to the same slot pair.
            localmptcal.Add(New calpt(bt.doGetNum(210 + frig), bt.doGet(200 + frig, 1500)))
        Next

        'read in and average raw
        tempMptCall = 0
        Try
            ' 20 samples taken 500 ms apart make one point take about ten seconds.
            For frig = 0 To 19
                tempMptCall += CInt(bt.doGetNum(rawparam))
                Wait(500)
            Next
        Catch ex As Exception
            MsgBox("error:" & ex.Message)
            Return False
        End Try

        ' For example, samples summing to 70000 average 3500.0.
        averaged = CDbl(tempMptCall) / 20.0

        'cal - is zero - raw/350 - have already read in zero separately
        Dim fuz As Double
        ' Factor is counts per kg above zero: (3500 - 700) / 10 kg = 280. Because the division is
        ' floating point, kg = 0 gives an infinite or NaN factor rather than an exception.
        fuz = CDbl(averaged) - bt.doGet(zeroparam, 1500)
        fuz = fuz / kg
        Dim found As Boolean
        'modify or add cal. point
        'check for an identical Raw parameter
        found = False
        frig = 0
        ' A slot whose point is 0 counts as free. The new point fills the first free slot, and the
        ' list is re-sorted with CalPtComparer so points stay in ascending order.
        Do While frig < 10 And Not found
            If (localmptcal.Item(frig).point = (0)) Then
                found = True
                localmptcal.Item(frig).point = averaged
                localmptcal.Item(frig).cal = fuz
                localmptcal.Sort(New CalPtComparer)
            End If
            frig = frig + 1
        Loop
        If Not found Then

            'insert the point in the list in numerical order
            frig = 0
            ' This branch runs only when all ten slots are in use. It overwrites the first point
            ' that is not below the new average, or the last point if every point is below it.
            Do While (frig < 9) AndAlso (averaged > localmptcal.Item(frig).point) AndAlso (localmptcal.Item(frig).point > 0)
                frig = frig + 1
            Loop

            localmptcal.Item(frig).point = averaged
            localmptcal.Item(frig).cal = fuz
        End If



        'write all cal points back to micro
        For frig = 0 To 9
            'okay so now we have a nice sorted set of points with no repeats, lets chuck em back in 
            Dim factor As Double = localmptcal.Item(frig).cal
            ' Factors are written with three decimals. Each pair is written factor first, with a
            ' 50 ms pause after each write.
            bt.doSet(200 + frig, factor.ToString("0.000"))
            Wait(50)
            bt.doSet(210 + frig, localmptcal.Item(frig).point)
            Wait(50)
        Next

    End Function

End Module
