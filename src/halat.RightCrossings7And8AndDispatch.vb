' Finds where straight profile segments cross four reference lines and fills in the crossing
' points. It also runs a chosen number of these segment routines in order. Each minr routine reads
' a segment's endpoints from hajm and the reference lines from mokhtasat1. It solves each crossing
' with the shared variables x01 through Y, which every call overwrites. It writes each accepted
' crossing and a segment tag into mokhtasat1. Because minr and minc call the routines in ascending
' order, a later segment that finds the same crossing replaces an earlier one's result.
Partial Module halat
    ''' <summary>
    ''' Takes the segment from (tt11, tt12) to (tt13, tt14) and tests four lines. The first two pass
    ''' through (txt13, txt14) at angles txt40 and txt36. The last two pass through (txt17, txt18):
    ''' one is level, the other is at angle txt38.
    ''' </summary>
    Sub minr07()
        x01 = Val(hajm.tt11.Text)
        y01 = Val(hajm.tt12.Text)
        x03 = Val(hajm.tt13.Text)
        y03 = Val(hajm.tt14.Text)
        ' This is the segment's slope. If both endpoints share the same x, the divisor is zero.
        m1 = (y03 - y01) / (x03 - x01)
        x02 = Val(mokhtasat1.txt13.Text)
        y02 = Val(mokhtasat1.txt14.Text)
        ' Math.Tan reads the angle text as radians.
        m2 = Math.Tan(Val(mokhtasat1.txt40.Text))
        ' Parallel lines have no intersection. This line is skipped and the remaining lines are
        ' still tried. A level segment (m1 = 0) always skips the third check.
        If m1 = m2 Then GoTo skip1
        ' Setting y01 + m1(X - x01) equal to y02 + m2(X - x02) and solving gives X. Y then comes
        ' from the segment's own equation.
        X = (y01 - y02 - (m1 * x01) + (m2 * x02)) / (m2 - m1)
        Y = y01 - (m1 * x01) + (m1 * X)
        ' The crossing must lie between 0 and x02, and inside the segment's x-range. The range
        ' test assumes x01 is no greater than x03.
        If X > 0 And X < x02 Then
            If X <= x03 And X >= x01 Then
                mokhtasat1.txt49.Text = X
                mokhtasat1.txt50.Text = Y
                ' The tag 6 records that this segment supplied the point.
                mokhtasat1.txt49h.Text = 6
            End If
        End If
skip1:
        x02 = Val(mokhtasat1.txt13.Text)
        y02 = Val(mokhtasat1.txt14.Text)
        m2 = Math.Tan(Val(mokhtasat1.txt36.Text))
        If m1 = m2 Then GoTo skip2
        X = (y01 - y02 - (m1 * x01) + (m2 * x02)) / (m2 - m1)
        Y = y01 - (m1 * x01) + (m1 * X)
        ' For the second line, only crossings to the right of txt13 count.
        If X > Val(mokhtasat1.txt13.Text) Then
            If X <= x03 And X >= x01 Then
                mokhtasat1.txt51.Text = X
                mokhtasat1.txt52.Text = Y
                mokhtasat1.txt51h.Text = 6
            End If
        End If
skip2:
        x02 = Val(mokhtasat1.txt17.Text)
        y02 = Val(mokhtasat1.txt18.Text)
        m2 = 0
        If m1 = m2 Then GoTo skip3
        ' Here m2 is 0, so the line is y = y02. For example, segment (0,0)-(10,10) and y02 = 5
        ' give X = (0 - 5)/(0 - 1) = 5 and Y = 5.
        X = (y01 - y02 - (m1 * x01) + (m2 * x02)) / (m2 - m1)
        Y = y01 - (m1 * x01) + (m1 * X)
        ' The level line is only valid between txt15 and txt17.
        If (X > Val(mokhtasat1.txt15.Text)) And (X < Val(mokhtasat1.txt17.Text)) Then
            If X <= x03 And X >= x01 Then
                mokhtasat1.txt53.Text = X
                mokhtasat1.txt54.Text = Y
                mokhtasat1.txt53h.Text = 6
            End If
        End If
skip3:
        x02 = Val(mokhtasat1.txt17.Text)
        y02 = Val(mokhtasat1.txt18.Text)
        m2 = Math.Tan(Val(mokhtasat1.txt38.Text))
        ' This is the last check, so a parallel line simply ends the routine.
        If m1 = m2 Then Exit Sub
        X = (y01 - y02 - (m1 * x01) + (m2 * x02)) / (m2 - m1)
        Y = y01 - (m1 * x01) + (m1 * X)
        ' For the last line, only crossings right of txt17 count.
        If X > Val(mokhtasat1.txt17.Text) Then
            If X <= x03 And X >= x01 Then
                mokhtasat1.txt55.Text = X
                mokhtasat1.txt56.Text = Y
                mokhtasat1.txt55h.Text = 6
            End If
        End If
    End Sub
    ''' <summary>
    ''' Repeats minr07's four checks for the segment from (tt13, tt14) to (tt15, tt16), tagging hits
    ''' with 7.
    ''' </summary>
    Sub minr08()
        x01 = Val(hajm.tt13.Text)
        y01 = Val(hajm.tt14.Text)
        x03 = Val(hajm.tt15.Text)
        y03 = Val(hajm.tt16.Text)
        m1 = (y03 - y01) / (x03 - x01)
        x02 = Val(mokhtasat1.txt13.Text)
        y02 = Val(mokhtasat1.txt14.Text)
        m2 = Math.Tan(Val(mokhtasat1.txt40.Text))
        If m1 = m2 Then GoTo skip1
        X = (y01 - y02 - (m1 * x01) + (m2 * x02)) / (m2 - m1)
        Y = y01 - (m1 * x01) + (m1 * X)
        If X > 0 And X < x02 Then
            If X <= x03 And X >= x01 Then
                mokhtasat1.txt49.Text = X
                mokhtasat1.txt50.Text = Y
                mokhtasat1.txt49h.Text = 7
            End If
        End If
skip1:
        x02 = Val(mokhtasat1.txt13.Text)
        y02 = Val(mokhtasat1.txt14.Text)
        m2 = Math.Tan(Val(mokhtasat1.txt36.Text))
        If m1 = m2 Then GoTo skip2
        X = (y01 - y02 - (m1 * x01) + (m2 * x02)) / (m2 - m1)
        Y = y01 - (m1 * x01) + (m1 * X)
        If X > Val(mokhtasat1.txt13.Text) Then
            If X <= x03 And X >= x01 Then
                mokhtasat1.txt51.Text = X
                mokhtasat1.txt52.Text = Y
                mokhtasat1.txt51h.Text = 7
            End If
        End If
skip2:
        x02 = Val(mokhtasat1.txt17.Text)
        y02 = Val(mokhtasat1.txt18.Text)
        m2 = 0
        If m1 = m2 Then GoTo skip3
        X = (y01 - y02 - (m1 * x01) + (m2 * x02)) / (m2 - m1)
        Y = y01 - (m1 * x01) + (m1 * X)
        If X > Val(mokhtasat1.txt15.Text) And X < Val(mokhtasat1.txt17.Text) Then
            If X <= x03 And X >= x01 Then
                mokhtasat1.txt53.Text = X
                mokhtasat1.txt54.Text = Y
                mokhtasat1.txt53h.Text = 7
            End If
        End If
skip3:
        x02 = Val(mokhtasat1.txt17.Text)
        y02 = Val(mokhtasat1.txt18.Text)
        m2 = Math.Tan(Val(mokhtasat1.txt38.Text))
        If m1 = m2 Then Exit Sub
        X = (y01 - y02 - (m1 * x01) + (m2 * x02)) / (m2 - m1)
        Y = y01 - (m1 * x01) + (m1 * X)
        If X > Val(mokhtasat1.txt17.Text) Then
            If X <= x03 And X >= x01 Then
                mokhtasat1.txt55.Text = X
                mokhtasat1.txt56.Text = Y
                mokhtasat1.txt55h.Text = 7
            End If
        End If
    End Sub
    ''' <summary>
    ''' Runs minc01 through mincN in order, where N is the number in txt6. Any other value runs
    ''' nothing.
    ''' </summary>
    Sub minc()

        ' Any runtime error, such as non-numeric txt6 text, jumps to the end. The routines that
        ' already ran keep what they wrote.
        On Error GoTo errorhandler

        If hajm.txt6.Text = 1 Then minc01()
        ' In a single-line If, both statements after Then run only when the test holds.
        If hajm.txt6.Text = 2 Then minc01() : minc02()
        If hajm.txt6.Text = 3 Then
            minc01()
            minc02()
            minc03()
        End If
        If hajm.txt6.Text = 4 Then
            minc01()
            minc02()
            minc03()
            minc04()
        End If
        If hajm.txt6.Text = 5 Then
            minc01()
            minc02()
            minc03()
            minc04()
            minc05()
        End If
        If hajm.txt6.Text = 6 Then
            minc01()
            minc02()
            minc03()
            minc04()
            minc05()
            minc06()
        End If
        If hajm.txt6.Text = 7 Then
            minc01()
            minc02()
            minc03()
            minc04()
            minc05()
            minc06()
            minc07()
        End If
        If hajm.txt6.Text = 8 Then
            minc01()
            minc02()
            minc03()
            minc04()
            minc05()
            minc06()
            minc07()
            minc08()
        End If
errorhandler:
    End Sub
    ''' <summary>
    ''' Runs minr01 through minrN in order, where N is the number in txt7. Because they run in this
    ''' order, a later segment's crossing overwrites an earlier one's.
    ''' </summary>
    Sub minr()

        On Error GoTo errorhandler


        ' The Text is compared with a number, so VB converts it. Values outside 1 to 8 call
        ' nothing.
        If hajm.txt7.Text = 1 Then minr01()
        If hajm.txt7.Text = 2 Then minr01() : minr02()
        If hajm.txt7.Text = 3 Then
            minr01()
            minr02()
            minr03()
        End If
        If hajm.txt7.Text = 4 Then
            minr01()
            minr02()
            minr03()
            minr04()
        End If
        If hajm.txt7.Text = 5 Then
            minr01()
            minr02()
            minr03()
            minr04()
            minr05()
        End If
        If hajm.txt7.Text = 6 Then
            minr01()
            minr02()
            minr03()
            minr04()
            minr05()
            minr06()
        End If
        If hajm.txt7.Text = 7 Then
            minr01()
            minr02()
            minr03()
            minr04()
            minr05()
            minr06()
            minr07()
        End If
        If hajm.txt7.Text = 8 Then
            minr01()
            minr02()
            minr03()
            minr04()
            minr05()
            minr06()
            minr07()
            minr08()
        End If
' Errors land here and the routine ends quietly.
errorhandler:
    End Sub
End Module
