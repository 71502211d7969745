' Finds where a polyline that runs leftward from x = 0 crosses four fixed lines, and writes each
' crossing into mokhtasat1's text boxes. The polyline starts at (0, hajm.txt5) and continues
' through (-t1, t2), (-t3, t4), (-t5, t6) and (-t7, t8) of hajm, with as many segments as the
' count in hajm.txt6, from 1 to 4. Two of the lines pass through (txt5, txt6) at the angles in
' txt39 and txt35. The other two pass through (txt9, txt10), one horizontal and one at the angle
' in txt37. moon11 walks the segments in order, so a crossing on a later segment replaces an
' earlier one, and a companion "h" box records the 0-based index of the segment kept. The
' variables x01, y01, x03, y03, m1, x02, y02, m2, X and Y are not declared in the method and are
' overwritten by every test, so only their last values survive a call.
Partial Module halat
    ''' <summary>
    ''' Takes no arguments and returns nothing: all input is read from text boxes on hajm and
    ''' mokhtasat1, and all output is written back into mokhtasat1. Output boxes are only assigned
    ''' when a crossing passes its checks and are never cleared, so a box keeps its earlier content
    ''' whenever no tested segment crosses its line within range.
    ''' </summary>
    Public Sub moon11()
        ' The text is converted to a number for this comparison, so text that is not numeric
        ' raises a conversion error here. The four branches are separate If blocks, not ElseIf,
        ' but they test distinct counts, so one call runs at most one of them. A count outside 1
        ' to 4 leaves every output box as it was.
        If hajm.txt6.Text = 4 Then
            ' The first segment always begins on the line x = 0 at height hajm.txt5. For every
            ' segment x01 is the right end and x03 the left end, and the range test below depends
            ' on that order.
            x01 = 0
            y01 = Val(hajm.txt5.Text)
            ' Each polyline x coordinate is the negated box value, so positive entries in t1, t3,
            ' t5 and t7 place the points left of x = 0, and growing entries make each segment run
            ' further left.
            x03 = -Val(hajm.t1.Text)
            y03 = Val(hajm.t2.Text)
            ' Slope of the first segment, rise over run from (0, txt5) to (-t1, t2). Example: txt5
            ' = 10, t1 = 4, t2 = 6 gives (6 - 10) / (-4 - 0) = 1. When t1 is 0 the run is zero,
            ' and this Double division gives infinity or NaN instead of an exception.
            m1 = (Val(hajm.t2.Text) - Val(hajm.txt5.Text)) / (-Val(hajm.t1.Text) - 0)
            ' The first two lines tested on every segment both pass through the anchor point
            ' (txt5, txt6).
            x02 = Val(mokhtasat1.txt5.Text)
            y02 = Val(mokhtasat1.txt6.Text)
            ' Math.Tan works in radians, so txt39 is read as an angle in radians and turned into
            ' the line's slope. An angle near pi/2 gives a very large finite slope, not a truly
            ' vertical line.
            m2 = Math.Tan(Val(mokhtasat1.txt39.Text))
            ' Exactly equal slopes mean the lines are parallel and have no single crossing. Only
            ' this line is then skipped on this segment, and its results keep what they held.
            If m1 = m2 Then
            Else
                ' Solves y01 + m1(X - x01) = y02 + m2(X - x02) for X, which sets the point-slope
                ' forms of the segment's line and the tested line equal. Example: segment line
                ' through (0, 10) with m1 = 1, tested line through (-2, 0) with m2 = -1, gives X =
                ' (10 - 0 - 0 + (-1)(-2)) / (-1 - 1) = -6.
                X = ((y01 - y02) - (m1 * x01) + (m2 * x02)) / (m2 - m1)
                ' Y is taken from the segment's own line, so the crossing lies exactly on it. In
                ' the example Y = 10 + 1 * (-6) = 4, which also fits the tested line: 0 - 1 * (-6
                ' + 2) = 4.
                Y = (y01 - m1 * x01) + (m1 * X)
                ' Only the x range is checked: a point already on the segment's line lies within
                ' the segment when X falls between the left end x03 and the right end x01, both
                ' ends included. The example X = -6 with x03 = -4 fails, so nothing is written. If
                ' the ends are not ordered leftward (x03 > x01), no X can pass, and that segment
                ' never reports a crossing.
                If (X >= x03 And X <= x01) Then
                    ' The crossing for the txt39 line goes into txt47 and txt48, and each number
                    ' is converted to text when it is assigned.
                    mokhtasat1.txt47.Text = X
                    mokhtasat1.txt48.Text = Y
                    ' The h box records which segment produced the kept crossing: 0 for the first
                    ' segment, then 1, 2 and 3 for the later ones.
                    mokhtasat1.txt47h.Text = 0
                End If
            End If
            '///////////////////////////////
            x02 = Val(mokhtasat1.txt5.Text)
            y02 = Val(mokhtasat1.txt6.Text)
            ' Second line through the same anchor, at the angle in txt35. Its result goes to its
            ' own boxes, txt41, txt42 and txt41h, so both lines through the first anchor can
            ' report crossings on the same segment.
            m2 = Math.Tan(Val(mokhtasat1.txt35.Text))
            ' The parallel test is exact, so nearly equal slopes go on to divide by a very small
            ' m2 - m1. The X that results lies far away and usually fails the range test.
            If m1 = m2 Then
            Else
                X = ((y01 - y02) - (m1 * x01) + (m2 * x02)) / (m2 - m1)
                Y = (y01 - m1 * x01) + (m1 * X)
                If (X >= x03 And X <= x01) Then
                    mokhtasat1.txt41.Text = X
                    mokhtasat1.txt42.Text = Y
                    mokhtasat1.txt41h.Text = 0
                End If
            End If
            '///////////////////////////////////////////////
            x02 = Val(mokhtasat1.txt9.Text)
            ' Second anchor point (txt9, txt10). For the horizontal line below only its height
            ' matters, because m2 = 0 removes x02 from the crossing formula.
            y02 = Val(mokhtasat1.txt10.Text)
            ' This line is horizontal, so a level segment (both ends at the same height) matches
            ' it in the parallel test below and skips only this line.
            m2 = 0
            If m1 = m2 Then
            Else
                ' With m2 = 0 this reduces to X = (y01 - y02 - m1 * x01) / (-m1). Example: segment
                ' (0, 10) to (-4, 6) with m1 = 1 and txt10 = 8 gives X = (10 - 8) / -1 = -2 and Y
                ' = 8. That lies inside -4 to 0, so txt45 = -2, txt46 = 8 and txt45h = 0.
                X = ((y01 - y02) - (m1 * x01) + (m2 * x02)) / (m2 - m1)
                Y = (y01 - m1 * x01) + (m1 * X)
                If (X >= x03 And X <= x01) Then
                    mokhtasat1.txt45.Text = X
                    mokhtasat1.txt46.Text = Y
                    mokhtasat1.txt45h.Text = 0
                End If
            End If
            '////////////////////////////////////////////
            x02 = Val(mokhtasat1.txt9.Text)
            y02 = Val(mokhtasat1.txt10.Text)
            ' Fourth line, through the second anchor at the angle in txt37 (in radians), reported
            ' in txt43, txt44 and txt43h.
            m2 = Math.Tan(Val(mokhtasat1.txt37.Text))
            If m1 = m2 Then
            Else
                X = ((y01 - y02) - (m1 * x01) + (m2 * x02)) / (m2 - m1)
                Y = (y01 - m1 * x01) + (m1 * X)
                If (X >= x03 And X <= x01) Then
                    mokhtasat1.txt43.Text = X
                    mokhtasat1.txt44.Text = Y
                    mokhtasat1.txt43h.Text = 0
                End If
            End If
            '*****************************************
            x01 = -Val(hajm.t1.Text)
            ' Second segment, from (-t1, t2) to (-t3, t4). It starts where the first segment ended
            ' and repeats the same four tests in the same order.
            y01 = Val(hajm.t2.Text)
            x03 = -Val(hajm.t3.Text)
            y03 = Val(hajm.t4.Text)
            ' General slope from the segment's two ends. Equal entries in t1 and t3 make the run
            ' zero, with the same infinity or NaN result as for the first segment.
            m1 = (y03 - y01) / (x03 - x01)
            x02 = Val(mokhtasat1.txt5.Text)
            y02 = Val(mokhtasat1.txt6.Text)
            m2 = Math.Tan(Val(mokhtasat1.txt39.Text))
            If m1 = m2 Then
            Else
                X = ((y01 - y02) - (m1 * x01) + (m2 * x02)) / (m2 - m1)
                Y = (y01 - m1 * x01) + (m1 * X)
                If (X >= x03 And X <= x01) Then
                    mokhtasat1.txt47.Text = X
                    mokhtasat1.txt48.Text = Y
                    ' A crossing here overwrites whatever the first segment wrote for the same
                    ' line, and the h box becomes 1. A crossing exactly at the shared point (-t1,
                    ' t2) passes both inclusive range tests, so it is kept with index 1, not 0.
                    mokhtasat1.txt47h.Text = 1
                End If
            End If
            '///////////////////
            x02 = Val(mokhtasat1.txt5.Text)
            y02 = Val(mokhtasat1.txt6.Text)
            m2 = Math.Tan(Val(mokhtasat1.txt35.Text))
            If m1 = m2 Then
            Else
                X = ((y01 - y02) - (m1 * x01) + (m2 * x02)) / (m2 - m1)
                Y = (y01 - m1 * x01) + (m1 * X)
                If (X >= x03 And X <= x01) Then
                    mokhtasat1.txt41.Text = X
                    mokhtasat1.txt42.Text = Y
                    mokhtasat1.txt41h.Text = 1
                End If
            End If
            '///////////////////////////////////////////////
            x02 = Val(mokhtasat1.txt9.Text)
            y02 = Val(mokhtasat1.txt10.Text)
            m2 = 0
            If m1 = m2 Then
            Else
                X = ((y01 - y02) - (m1 * x01) + (m2 * x02)) / (m2 - m1)
                Y = (y01 - m1 * x01) + (m1 * X)
                If (X >= x03 And X <= x01) Then
                    mokhtasat1.txt45.Text = X
                    mokhtasat1.txt46.Text = Y
                    mokhtasat1.txt45h.Text = 1
                End If
            End If
            '////////////////////////////////////////////
            x02 = Val(mokhtasat1.txt9.Text)
            y02 = Val(mokhtasat1.txt10.Text)
            m2 = Math.Tan(Val(mokhtasat1.txt37.Text))
            If m1 = m2 Then
            Else
                X = ((y01 - y02) - (m1 * x01) + (m2 * x02)) / (m2 - m1)
                Y = (y01 - m1 * x01) + (m1 * X)
                If (X >= x03 And X <= x01) Then
                    mokhtasat1.txt43.Text = X
                    mokhtasat1.txt44.Text = Y
                    mokhtasat1.txt43h.Text = 1
                End If
            End If
            '********************************
            x01 = -Val(hajm.t3.Text)
            ' Third segment, (-t3, t4) to (-t5, t6), whose crossings are reported with index 2.
            y01 = Val(hajm.t4.Text)
            x03 = -Val(hajm.t5.Text)
            y03 = Val(hajm.t6.Text)
            m1 = (y03 - y01) / (x03 - x01)
            x02 = Val(mokhtasat1.txt5.Text)
            y02 = Val(mokhtasat1.txt6.Text)
            m2 = Math.Tan(Val(mokhtasat1.txt39.Text))
            If m1 = m2 Then
            Else
                X = ((y01 - y02) - (m1 * x01) + (m2 * x02)) / (m2 - m1)
                Y = (y01 - m1 * x01) + (m1 * X)
                If (X >= x03 And X <= x01) Then
                    mokhtasat1.txt47.Text = X
                    mokhtasat1.txt48.Text = Y
                    mokhtasat1.txt47h.Text = 2
                End If
            End If
            '///////////////////
            x02 = Val(mokhtasat1.txt5.Text)
            y02 = Val(mokhtasat1.txt6.Text)
            m2 = Math.Tan(Val(mokhtasat1.txt35.Text))
            If m1 = m2 Then
            Else
                X = ((y01 - y02) - (m1 * x01) + (m2 * x02)) / (m2 - m1)
                Y = (y01 - m1 * x01) + (m1 * X)
                If (X >= x03 And X <= x01) Then
                    mokhtasat1.txt41.Text = X
                    mokhtasat1.txt42.Text = Y
                    mokhtasat1.txt41h.Text = 2
                End If
            End If
            '///////////////////////////////////////////////
            x02 = Val(mokhtasat1.txt9.Text)
            y02 = Val(mokhtasat1.txt10.Text)
            m2 = 0
            If m1 = m2 Then
            Else
                X = ((y01 - y02) - (m1 * x01) + (m2 * x02)) / (m2 - m1)
                Y = (y01 - m1 * x01) + (m1 * X)
                If (X >= x03 And X <= x01) Then
                    mokhtasat1.txt45.Text = X
                    mokhtasat1.txt46.Text = Y
                    mokhtasat1.txt45h.Text = 2
                End If
            End If
            '////////////////////////////////////////////
            x02 = Val(mokhtasat1.txt9.Text)
            y02 = Val(mokhtasat1.txt10.Text)
            m2 = Math.Tan(Val(mokhtasat1.txt37.Text))
            If m1 = m2 Then
            Else
                X = ((y01 - y02) - (m1 * x01) + (m2 * x02)) / (m2 - m1)
                Y = (y01 - m1 * x01) + (m1 * X)
                If (X >= x03 And X <= x01) Then
                    mokhtasat1.txt43.Text = X
                    mokhtasat1.txt44.Text = Y
                    mokhtasat1.txt43h.Text = 2
                End If
            End If
            '********************************
            x01 = -Val(hajm.t5.Text)
            ' Fourth segment, (-t5, t6) to (-t7, t8), which only the count-4 branch tests. It runs
            ' last, so any crossing it finds replaces those of the earlier segments, with index 3.
            y01 = Val(hajm.t6.Text)
            x03 = -Val(hajm.t7.Text)
            y03 = Val(hajm.t8.Text)
            m1 = (y03 - y01) / (x03 - x01)
            x02 = Val(mokhtasat1.txt5.Text)
            y02 = Val(mokhtasat1.txt6.Text)
            m2 = Math.Tan(Val(mokhtasat1.txt39.Text))
            If m1 = m2 Then
            Else
                X = ((y01 - y02) - (m1 * x01) + (m2 * x02)) / (m2 - m1)
                Y = (y01 - m1 * x01) + (m1 * X)
                If (X >= x03 And X <= x01) Then
                    mokhtasat1.txt47.Text = X
                    mokhtasat1.txt48.Text = Y
                    mokhtasat1.txt47h.Text = 3
                End If
            End If
            '///////////////////
            x02 = Val(mokhtasat1.txt5.Text)
            y02 = Val(mokhtasat1.txt6.Text)
            m2 = Math.Tan(Val(mokhtasat1.txt35.Text))
            If m1 = m2 Then
            Else
                X = ((y01 - y02) - (m1 * x01) + (m2 * x02)) / (m2 - m1)
                Y = (y01 - m1 * x01) + (m1 * X)
                If (X >= x03 And X <= x01) Then
                    mokhtasat1.txt41.Text = X
                    mokhtasat1.txt42.Text = Y
                    mokhtasat1.txt41h.Text = 3
                End If
            End If
            '///////////////////////////////////////////////
            x02 = Val(mokhtasat1.txt9.Text)
            y02 = Val(mokhtasat1.txt10.Text)
            m2 = 0
            If m1 = m2 Then
            Else
                X = ((y01 - y02) - (m1 * x01) + (m2 * x02)) / (m2 - m1)
                Y = (y01 - m1 * x01) + (m1 * X)
                If (X >= x03 And X <= x01) Then
                    mokhtasat1.txt45.Text = X
                    mokhtasat1.txt46.Text = Y
                    mokhtasat1.txt45h.Text = 3
                End If
            End If
            '////////////////////////////////////////////
            x02 = Val(mokhtasat1.txt9.Text)
            y02 = Val(mokhtasat1.txt10.Text)
            m2 = Math.Tan(Val(mokhtasat1.txt37.Text))
            If m1 = m2 Then
            Else
                X = ((y01 - y02) - (m1 * x01) + (m2 * x02)) / (m2 - m1)
                Y = (y01 - m1 * x01) + (m1 * X)
                If (X >= x03 And X <= x01) Then
                    mokhtasat1.txt43.Text = X
                    mokhtasat1.txt44.Text = Y
                    mokhtasat1.txt43h.Text = 3
                End If
            End If
        End If

        ' Count 3 runs the same first three segments and the same unbounded tests as count 4 and
        ' stops before the fourth segment, so t7 and t8 are not read on this path.
        If hajm.txt6.Text = 3 Then
            x01 = 0
            y01 = Val(hajm.txt5.Text)
            x03 = -Val(hajm.t1.Text)
            y03 = Val(hajm.t2.Text)
            m1 = (Val(hajm.t2.Text) - Val(hajm.txt5.Text)) / (-Val(hajm.t1.Text) - 0)
            x02 = Val(mokhtasat1.txt5.Text)
            y02 = Val(mokhtasat1.txt6.Text)
            m2 = Math.Tan(Val(mokhtasat1.txt39.Text))
            If m1 = m2 Then
            Else
                X = ((y01 - y02) - (m1 * x01) + (m2 * x02)) / (m2 - m1)
                Y = (y01 - m1 * x01) + (m1 * X)
                If (X >= x03 And X <= x01) Then
                    mokhtasat1.txt47.Text = X
                    mokhtasat1.txt48.Text = Y
                    mokhtasat1.txt47h.Text = 0
                End If
            End If
            '///////////////////////////////
            x02 = Val(mokhtasat1.txt5.Text)
            y02 = Val(mokhtasat1.txt6.Text)
            m2 = Math.Tan(Val(mokhtasat1.txt35.Text))
            If m1 = m2 Then
            Else
                X = ((y01 - y02) - (m1 * x01) + (m2 * x02)) / (m2 - m1)
                Y = (y01 - m1 * x01) + (m1 * X)
                If (X >= x03 And X <= x01) Then
                    mokhtasat1.txt41.Text = X
                    mokhtasat1.txt42.Text = Y
                    mokhtasat1.txt41h.Text = 0
                End If
            End If
            '///////////////////////////////////////////////
            x02 = Val(mokhtasat1.txt9.Text)
            y02 = Val(mokhtasat1.txt10.Text)
            m2 = 0
            If m1 = m2 Then
            Else
                X = ((y01 - y02) - (m1 * x01) + (m2 * x02)) / (m2 - m1)
                Y = (y01 - m1 * x01) + (m1 * X)
                If (X >= x03 And X <= x01) Then
                    mokhtasat1.txt45.Text = X
                    mokhtasat1.txt46.Text = Y
                    mokhtasat1.txt45h.Text = 0
                End If
            End If
            '////////////////////////////////////////////
            x02 = Val(mokhtasat1.txt9.Text)
            y02 = Val(mokhtasat1.txt10.Text)
            m2 = Math.Tan(Val(mokhtasat1.txt37.Text))
            If m1 = m2 Then
            Else
                X = ((y01 - y02) - (m1 * x01) + (m2 * x02)) / (m2 - m1)
                Y = (y01 - m1 * x01) + (m1 * X)
                If (X >= x03 And X <= x01) Then
                    mokhtasat1.txt43.Text = X
                    mokhtasat1.txt44.Text = Y
                    mokhtasat1.txt43h.Text = 0
                End If
            End If
            '*****************************************
            x01 = -Val(hajm.t1.Text)
            y01 = Val(hajm.t2.Text)
            x03 = -Val(hajm.t3.Text)
            y03 = Val(hajm.t4.Text)
            ' Same second-segment slope and tests as in count 4. Only the number of segments
            ' differs between these two branches.
            m1 = (y03 - y01) / (x03 - x01)
            x02 = Val(mokhtasat1.txt5.Text)
            y02 = Val(mokhtasat1.txt6.Text)
            m2 = Math.Tan(Val(mokhtasat1.txt39.Text))
            If m1 = m2 Then
            Else
                X = ((y01 - y02) - (m1 * x01) + (m2 * x02)) / (m2 - m1)
                Y = (y01 - m1 * x01) + (m1 * X)
                If (X >= x03 And X <= x01) Then
                    mokhtasat1.txt47.Text = X
                    mokhtasat1.txt48.Text = Y
                    mokhtasat1.txt47h.Text = 1
                End If
            End If
            '///////////////////
            x02 = Val(mokhtasat1.txt5.Text)
            y02 = Val(mokhtasat1.txt6.Text)
            m2 = Math.Tan(Val(mokhtasat1.txt35.Text))
            If m1 = m2 Then
            Else
                X = ((y01 - y02) - (m1 * x01) + (m2 * x02)) / (m2 - m1)
                Y = (y01 - m1 * x01) + (m1 * X)
                If (X >= x03 And X <= x01) Then
                    mokhtasat1.txt41.Text = X
                    mokhtasat1.txt42.Text = Y
                    mokhtasat1.txt41h.Text = 1
                End If
            End If
            '///////////////////////////////////////////////
            x02 = Val(mokhtasat1.txt9.Text)
            y02 = Val(mokhtasat1.txt10.Text)
            m2 = 0
            If m1 = m2 Then
            Else
                X = ((y01 - y02) - (m1 * x01) + (m2 * x02)) / (m2 - m1)
                Y = (y01 - m1 * x01) + (m1 * X)
                If (X >= x03 And X <= x01) Then
                    mokhtasat1.txt45.Text = X
                    mokhtasat1.txt46.Text = Y
                    mokhtasat1.txt45h.Text = 1
                End If
            End If
            '////////////////////////////////////////////
            x02 = Val(mokhtasat1.txt9.Text)
            y02 = Val(mokhtasat1.txt10.Text)
            m2 = Math.Tan(Val(mokhtasat1.txt37.Text))
            If m1 = m2 Then
            Else
                X = ((y01 - y02) - (m1 * x01) + (m2 * x02)) / (m2 - m1)
                Y = (y01 - m1 * x01) + (m1 * X)
                If (X >= x03 And X <= x01) Then
                    mokhtasat1.txt43.Text = X
                    mokhtasat1.txt44.Text = Y
                    mokhtasat1.txt43h.Text = 1
                End If
            End If
            '********************************
            x01 = -Val(hajm.t3.Text)
            ' Third and last segment for count 3, so its crossings, with index 2, are the ones
            ' that remain.
            y01 = Val(hajm.t4.Text)
            x03 = -Val(hajm.t5.Text)
            y03 = Val(hajm.t6.Text)
            m1 = (y03 - y01) / (x03 - x01)
            x02 = Val(mokhtasat1.txt5.Text)
            y02 = Val(mokhtasat1.txt6.Text)
            m2 = Math.Tan(Val(mokhtasat1.txt39.Text))
            If m1 = m2 Then
            Else
                X = ((y01 - y02) - (m1 * x01) + (m2 * x02)) / (m2 - m1)
                Y = (y01 - m1 * x01) + (m1 * X)
                If (X >= x03 And X <= x01) Then
                    mokhtasat1.txt47.Text = X
                    mokhtasat1.txt48.Text = Y
                    mokhtasat1.txt47h.Text = 2
                End If
            End If
            '///////////////////
            x02 = Val(mokhtasat1.txt5.Text)
            y02 = Val(mokhtasat1.txt6.Text)
            m2 = Math.Tan(Val(mokhtasat1.txt35.Text))
            If m1 = m2 Then
            Else
                X = ((y01 - y02) - (m1 * x01) + (m2 * x02)) / (m2 - m1)
                Y = (y01 - m1 * x01) + (m1 * X)
                If (X >= x03 And X <= x01) Then
                    mokhtasat1.txt41.Text = X
                    mokhtasat1.txt42.Text = Y
                    mokhtasat1.txt41h.Text = 2
                End If
            End If
            '///////////////////////////////////////////////
            x02 = Val(mokhtasat1.txt9.Text)
            y02 = Val(mokhtasat1.txt10.Text)
            m2 = 0
            If m1 = m2 Then
            Else
                X = ((y01 - y02) - (m1 * x01) + (m2 * x02)) / (m2 - m1)
                Y = (y01 - m1 * x01) + (m1 * X)
                If (X >= x03 And X <= x01) Then
                    mokhtasat1.txt45.Text = X
                    mokhtasat1.txt46.Text = Y
                    mokhtasat1.txt45h.Text = 2
                End If
            End If
            '////////////////////////////////////////////
            x02 = Val(mokhtasat1.txt9.Text)
            y02 = Val(mokhtasat1.txt10.Text)
            m2 = Math.Tan(Val(mokhtasat1.txt37.Text))
            If m1 = m2 Then
            Else
                X = ((y01 - y02) - (m1 * x01) + (m2 * x02)) / (m2 - m1)
                Y = (y01 - m1 * x01) + (m1 * X)
                If (X >= x03 And X <= x01) Then
                    mokhtasat1.txt43.Text = X
                    mokhtasat1.txt44.Text = Y
                    mokhtasat1.txt43h.Text = 2
                End If
            End If
        End If
        ' Count 2 walks only the first two segments. Unlike counts 3 and 4, it also requires each
        ' crossing to lie inside an x window on the tested line before the segment range test.
        ' Both checks must pass, so a crossing on the segment but outside the window leaves the
        ' boxes untouched.
        If hajm.txt6.Text = 2 Then
            x01 = 0
            y01 = Val(hajm.txt5.Text)
            x03 = -Val(hajm.t1.Text)
            y03 = Val(hajm.t2.Text)
            m1 = (Val(hajm.t2.Text) - Val(hajm.txt5.Text)) / (-Val(hajm.t1.Text) - 0)
            x02 = Val(mokhtasat1.txt5.Text)
            y02 = Val(mokhtasat1.txt6.Text)
            m2 = Math.Tan(Val(mokhtasat1.txt39.Text))
            If m1 = m2 Then
            Else
                X = ((y01 - y02) - (m1 * x01) + (m2 * x02)) / (m2 - m1)
                Y = (y01 - m1 * x01) + (m1 * X)
                ' Window for the txt39 line: strictly between the anchor's x (txt5) and 0. It can
                ' only hold when txt5 is negative. A crossing exactly at the anchor or at x = 0 is
                ' rejected, even though the segment test includes its own ends.
                If (X > x02 And X < 0) Then
                    If (X >= x03 And X <= x01) Then
                        mokhtasat1.txt47.Text = X
                        mokhtasat1.txt48.Text = Y
                        mokhtasat1.txt47h.Text = 0
                    End If
                End If
            End If
            '///////////////////////////////
            x02 = Val(mokhtasat1.txt5.Text)
            y02 = Val(mokhtasat1.txt6.Text)
            m2 = Math.Tan(Val(mokhtasat1.txt35.Text))
            If m1 = m2 Then
            Else
                X = ((y01 - y02) - (m1 * x01) + (m2 * x02)) / (m2 - m1)
                Y = (y01 - m1 * x01) + (m1 * X)
                ' Window for the txt35 line: strictly between txt7 and the anchor's x. The window
                ' is empty unless txt7 is less than txt5.
                If ((X > Val(mokhtasat1.txt7.Text) And X < x02)) Then
                    If ((X >= x03 And X <= x01)) Then
                        mokhtasat1.txt41.Text = X
                        mokhtasat1.txt42.Text = Y
                        mokhtasat1.txt41h.Text = 0
                    End If
                End If
            End If
            '///////////////////////////////////////////////
            x02 = Val(mokhtasat1.txt9.Text)
            y02 = Val(mokhtasat1.txt10.Text)
            m2 = 0
            If m1 = m2 Then
            Else
                X = ((y01 - y02) - (m1 * x01) + (m2 * x02)) / (m2 - m1)
                Y = (y01 - m1 * x01) + (m1 * X)
                ' Window for the horizontal line: strictly between txt9 and txt7. Here txt7 is the
                ' upper bound, while for the txt35 line it is the lower bound.
                If ((X > x02 And X < Val(mokhtasat1.txt7.Text))) Then
                    If (X >= x03 And X <= x01) Then
                        mokhtasat1.txt45.Text = X
                        mokhtasat1.txt46.Text = Y
                        mokhtasat1.txt45h.Text = 0
                    End If
                End If
            End If
            '////////////////////////////////////////////
            x02 = Val(mokhtasat1.txt9.Text)
            y02 = Val(mokhtasat1.txt10.Text)
            m2 = Math.Tan(Val(mokhtasat1.txt37.Text))
            If m1 = m2 Then
            Else
                X = ((y01 - y02) - (m1 * x01) + (m2 * x02)) / (m2 - m1)
                Y = (y01 - m1 * x01) + (m1 * X)
                ' Window for the txt37 line: from the negated txtmax up to txt9, both ends
                ' excluded. txtmax is negated like the polyline's t values, so a positive entry
                ' puts this lower bound left of x = 0.
                If (X > (-Val(mokhtasat1.txtmax.Text)) And X < x02) Then
                    If (X >= x03 And X <= x01) Then
                        mokhtasat1.txt43.Text = X
                        mokhtasat1.txt44.Text = Y
                        mokhtasat1.txt43h.Text = 0
                    End If
                End If
            End If
            '*****************************************
            x01 = -Val(hajm.t1.Text)
            ' Second segment for count 2, with the same windows. Its crossings get index 1 and
            ' replace those found on the first segment.
            y01 = Val(hajm.t2.Text)
            x03 = -Val(hajm.t3.Text)
            y03 = Val(hajm.t4.Text)
            m1 = (y03 - y01) / (x03 - x01)
            x02 = Val(mokhtasat1.txt5.Text)
            y02 = Val(mokhtasat1.txt6.Text)
            m2 = Math.Tan(Val(mokhtasat1.txt39.Text))
            If m1 = m2 Then
            Else
                X = ((y01 - y02) - (m1 * x01) + (m2 * x02)) / (m2 - m1)
                Y = (y01 - m1 * x01) + (m1 * X)
                If (X > x02 And X < 0) Then
                    If (X >= x03 And X <= x01) Then
                        mokhtasat1.txt47.Text = X
                        mokhtasat1.txt48.Text = Y
                        mokhtasat1.txt47h.Text = 1
                    End If
                End If
            End If
            '///////////////////
            x02 = Val(mokhtasat1.txt5.Text)
            y02 = Val(mokhtasat1.txt6.Text)
            m2 = Math.Tan(Val(mokhtasat1.txt35.Text))
            If m1 = m2 Then
            Else
                X = ((y01 - y02) - (m1 * x01) + (m2 * x02)) / (m2 - m1)
                Y = (y01 - m1 * x01) + (m1 * X)
                If ((X > Val(mokhtasat1.txt7.Text) And X < x02)) Then
                    If ((X >= x03 And X <= x01)) Then
                        mokhtasat1.txt41.Text = X
                        mokhtasat1.txt42.Text = Y
                        mokhtasat1.txt41h.Text = 1
                    End If
                End If
            End If
            '///////////////////////////////////////////////
            x02 = Val(mokhtasat1.txt9.Text)
            y02 = Val(mokhtasat1.txt10.Text)
            m2 = 0
            If m1 = m2 Then
            Else
                X = ((y01 - y02) - (m1 * x01) + (m2 * x02)) / (m2 - m1)
                Y = (y01 - m1 * x01) + (m1 * X)
                If ((X > x02 And X < Val(mokhtasat1.txt7.Text))) Then
                    If ((X >= x03 And X <= x01)) Then
                        mokhtasat1.txt45.Text = X
                        mokhtasat1.txt46.Text = Y
                        mokhtasat1.txt45h.Text = 1
                    End If
                End If
            End If
            '////////////////////////////////////////////
            x02 = Val(mokhtasat1.txt9.Text)
            y02 = Val(mokhtasat1.txt10.Text)
            m2 = Math.Tan(Val(mokhtasat1.txt37.Text))
            If m1 = m2 Then
            Else
                X = ((y01 - y02) - (m1 * x01) + (m2 * x02)) / (m2 - m1)
                Y = (y01 - m1 * x01) + (m1 * X)
                If (X > (-Val(mokhtasat1.txtmax.Text)) And X < x02) Then
                    If (X >= x03 And X <= x01) Then
                        mokhtasat1.txt43.Text = X
                        mokhtasat1.txt44.Text = Y
                        ' This is the last test for count 2, so t5 to t8 are never read on this
                        ' path.
                        mokhtasat1.txt43h.Text = 1
                    End If
                End If
            End If
            '@@@@@@@@@@@@@@@@@@@@@@@@@@

        End If


        ' Count 1 tests only the first segment, from (0, txt5) to (-t1, t2), with the same windows
        ' as count 2. With a single segment, each output box is either written once with index 0
        ' or left as it was.
        If hajm.txt6.Text = 1 Then
            x01 = 0
            y01 = Val(hajm.txt5.Text)
            x03 = -Val(hajm.t1.Text)
            y03 = Val(hajm.t2.Text)
            m1 = (Val(hajm.t2.Text) - Val(hajm.txt5.Text)) / (-Val(hajm.t1.Text) - 0)
            x02 = Val(mokhtasat1.txt5.Text)
            y02 = Val(mokhtasat1.txt6.Text)
            m2 = Math.Tan(Val(mokhtasat1.txt39.Text))
            If m1 = m2 Then
            Else
                X = ((y01 - y02) - (m1 * x01) + (m2 * x02)) / (m2 - m1)
                Y = (y01 - m1 * x01) + (m1 * X)
                If ((X > x02 And X < 0)) Then
                    If ((X >= x03 And X <= x01)) Then
                        mokhtasat1.txt47.Text = X
                        mokhtasat1.txt48.Text = Y
                        mokhtasat1.txt47h.Text = 0
                    End If
                End If
            End If
            '/&/&/&/&///////////////////////////////
            x02 = Val(mokhtasat1.txt5.Text)
            y02 = Val(mokhtasat1.txt6.Text)
            m2 = Math.Tan(Val(mokhtasat1.txt35.Text))
            If m1 = m2 Then
            Else
                X = ((y01 - y02) - (m1 * x01) + (m2 * x02)) / (m2 - m1)
                Y = (y01 - m1 * x01) + (m1 * X)
                ' As in count 2, the txt35 window and the horizontal window share txt7 as a bound.
                ' Changing txt7 moves the lower end of the txt35 window and the upper end of the
                ' horizontal window together.
                If ((X > Val(mokhtasat1.txt7.Text) And X < x02)) Then
                    If ((X >= x03 And X <= x01)) Then
                        mokhtasat1.txt41.Text = X
                        mokhtasat1.txt42.Text = Y
                        mokhtasat1.txt41h.Text = 0
                    End If
                End If
            End If
            '///////////////////////////////////////////////
            x02 = Val(mokhtasat1.txt9.Text)
            y02 = Val(mokhtasat1.txt10.Text)
            m2 = 0
            If m1 = m2 Then
            Else
                X = ((y01 - y02) - (m1 * x01) + (m2 * x02)) / (m2 - m1)
                Y = (y01 - m1 * x01) + (m1 * X)
                If ((X > x02 And X < Val(mokhtasat1.txt7.Text))) Then
                    If ((X >= x03 And X <= x01)) Then
                        mokhtasat1.txt45.Text = X
                        mokhtasat1.txt46.Text = Y
                        mokhtasat1.txt45h.Text = 0
                    End If
                End If
            End If
            '////////////////////////////////////////////
            x02 = Val(mokhtasat1.txt9.Text)
            y02 = Val(mokhtasat1.txt10.Text)
            m2 = Math.Tan(Val(mokhtasat1.txt37.Text))
            If m1 = m2 Then
            Else
                X = ((y01 - y02) - (m1 * x01) + (m2 * x02)) / (m2 - m1)
                Y = (y01 - m1 * x01) + (m1 * X)
                ' Last test of the method. Afterwards X and Y hold this final computed crossing
                ' even if it was rejected, because they are assigned before the checks, unless the
                ' slopes were equal.
                If ((X > (-Val(mokhtasat1.txtmax.Text)) And X < x02)) Then
                    If (X >= x03 And X <= x01) Then
                        mokhtasat1.txt43.Text = X
                        mokhtasat1.txt44.Text = Y
                        mokhtasat1.txt43h.Text = 0
                    End If
                End If
            End If
        End If

    End Sub

End Module
