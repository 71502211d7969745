' Finds where a straight ground segment crosses four edges read from mokhtasat1, and writes each
' accepted crossing into that edge's output boxes. minr01 uses the segment from (0, txt5) to (tt1,
' tt2) on hajm and flags its hits with 0. minr02 uses the segment from (tt1, tt2) to (tt3, tt4)
' and flags its hits with 1. Both take the same four edges in order: two lines through (txt13,
' txt14) with angles txt40 and txt36, a horizontal line at y = txt18, and a line through (txt17,
' txt18) with angle txt38. All working values live in module-level variables that each block
' overwrites, and a rejected crossing leaves its boxes unchanged.
Partial Module halat
    Public Sub minr01()
        'option A
        x01 = 0
        ' Val turns empty or non-numeric text into 0, so a blank box counts as a coordinate of 0.
        y01 = Val(hajm.txt5.Text)
        x03 = Val(hajm.tt1.Text)
        y03 = Val(hajm.tt2.Text)
        ' m1 stays fixed for all four edges below; for example txt5 = 6, tt1 = 12 and tt2 = 0 give
        ' m1 = (0 - 6)/12 = -0.5.
        m1 = (Val(hajm.tt2.Text) - Val(hajm.txt5.Text)) / (Val(hajm.tt1.Text) - 0)
        'start option A
        x02 = Val(mokhtasat1.txt13.Text)
        y02 = Val(mokhtasat1.txt14.Text)
        ' Math.Tan works in radians, so txt40 is read as an angle in radians, not degrees.
        m2 = Math.Tan(Val(mokhtasat1.txt40.Text))
        ' Parallel lines have no crossing, so this edge is skipped and the next one is tried.
        If m1 = m2 Then
        Else
            ' Crossing of y = y01 + m1(X - x01) and y = y02 + m2(X - x02), solved for X.
            X = ((y01 - y02) - (m1 * x01) + (m2 * x02)) / (m2 - m1)
            ' Y is taken from the ground line, which at a true crossing equals the edge line's Y.
            Y = (y01 - (m1 * x01)) + (m1 * X)
            ' Edge window: the crossing must lie strictly right of x = 0 and left of the edge's
            ' start x02.
            If (X > 0) And (X < x02) Then
                Dim h1 As Boolean
                ' The crossing must also fall inside the ground segment's own X span, so this
                ' needs x01 <= x03; if x01 > x03, no X passes.
                h1 = (X <= x03) And (X >= x01)
                If h1 Then
                    mokhtasat1.txt49.Text = X
                    mokhtasat1.txt50.Text = Y
                    ' The h box records which ground segment produced the hit: 0 here and 1 in
                    ' minr02.
                    mokhtasat1.txt49h.Text = 0
                End If

            End If
        End If
        'end option A

        'option B
        x02 = Val(mokhtasat1.txt13.Text)
        y02 = Val(mokhtasat1.txt14.Text)
        ' The second edge starts at the same point but uses angle txt36, and it is kept only to
        ' the right of txt13.
        m2 = Math.Tan(Val(mokhtasat1.txt36.Text))
        If m1 = m2 Then
        Else
            X = ((y01 - y02) - (m1 * x01) + (m2 * x02)) / (m2 - m1)
            Y = (y01 - (m1 * x01)) + (m1 * X)
            If X > Val(mokhtasat1.txt13.Text) Then
                Dim h2 As Boolean
                h2 = (X <= x03) And (X >= x01)
                If h2 Then
                    mokhtasat1.txt51.Text = X
                    mokhtasat1.txt52.Text = Y
                    mokhtasat1.txt51h.Text = 0
                End If
            End If
        End If
        'end option B
        'option c
        x02 = Val(mokhtasat1.txt17.Text)
        y02 = Val(mokhtasat1.txt18.Text)
        m2 = 0
        If m1 = m2 Then
        Else
            ' With m2 = 0 this reduces to X = x01 + (y02 - y01)/m1; e.g. ground from (0,10) to
            ' (20,0), m1 = -0.5, base y02 = 4 gives X = 12, Y = 4.
            X = ((y01 - y02) - (m1 * x01) + (m2 * x02)) / (m2 - m1)
            Y = (y01 - (m1 * x01)) + (m1 * X)
            ' The horizontal edge counts only strictly between txt15 and txt17.
            If (X > Val(mokhtasat1.txt15.Text)) And (X < Val(mokhtasat1.txt17.Text)) Then
                Dim h3 As Boolean
                h3 = (X <= x03) And (X >= x01)
                If h3 Then
                    mokhtasat1.txt53.Text = X
                    mokhtasat1.txt54.Text = Y
                    mokhtasat1.txt53h.Text = 0
                End If
            End If
        End If
        'end option c
        'option D
        x02 = Val(mokhtasat1.txt17.Text)
        y02 = Val(mokhtasat1.txt18.Text)
        m2 = Math.Tan(Val(mokhtasat1.txt38.Text))
        If m1 = m2 Then
            ' This is the last edge, so leaving the sub here has the same effect as skipping the
            ' block.
            Exit Sub
        Else
            X = ((y01 - y02) - (m1 * x01) + (m2 * x02)) / (m2 - m1)
            Y = (y01 - (m1 * x01)) + (m1 * X)
            If X > Val(mokhtasat1.txt17.Text) Then
                Dim h4 As Boolean
                h4 = (X <= x03) And (X >= x01)
                If h4 Then
                    mokhtasat1.txt55.Text = X
                    mokhtasat1.txt56.Text = Y
                    mokhtasat1.txt55h.Text = 0
                End If
            End If
        End If
        'end option D

    End Sub
    Public Sub minr02()
        'A or B option A
        x01 = Val(hajm.tt1.Text)
        y01 = Val(hajm.tt2.Text)
        x03 = Val(hajm.tt3.Text)
        y03 = Val(hajm.tt4.Text)
        ' Slope between the two entered ground points; for example (10, 5) to (20, 0) gives m1 =
        ' -5/10 = -0.5.
        m1 = (y03 - y01) / (x03 - x01)
        x02 = Val(mokhtasat1.txt13.Text)
        y02 = Val(mokhtasat1.txt14.Text)
        m2 = Math.Tan(Val(mokhtasat1.txt40.Text))
        If m1 = m2 Then
        Else
            X = ((y01 - y02) - (m1 * x01) + (m2 * x02)) / (m2 - m1)
            Y = (y01 - (m1 * x01)) + (m1 * X)
            ' The edges and windows are the same as in minr01, but the span test below uses x01 =
            ' tt1 and x03 = tt3.
            If (X > 0) And (X < x02) Then
                Dim h1 As Boolean
                h1 = (X <= x03) And (X >= x01)
                If h1 Then
                    mokhtasat1.txt49.Text = X
                    mokhtasat1.txt50.Text = Y
                    ' Both routines write to the same boxes, so whichever runs last for an edge it
                    ' hits leaves its X, Y and flag.
                    mokhtasat1.txt49h.Text = 1
                End If
            End If
        End If
        x02 = Val(mokhtasat1.txt13.Text)
        y02 = Val(mokhtasat1.txt14.Text)
        m2 = Math.Tan(Val(mokhtasat1.txt36.Text))
        If m1 = m2 Then
        Else
            X = ((y01 - y02) - (m1 * x01) + (m2 * x02)) / (m2 - m1)
            Y = (y01 - (m1 * x01)) + (m1 * X)
            If X > Val(mokhtasat1.txt13.Text) Then
                Dim h2 As Boolean
                h2 = (X <= x03) And (X >= x01)
                If h2 Then
                    mokhtasat1.txt51.Text = X
                    mokhtasat1.txt52.Text = Y
                    mokhtasat1.txt51h.Text = 1
                End If

            End If
        End If
        x02 = Val(mokhtasat1.txt17.Text)
        y02 = Val(mokhtasat1.txt18.Text)
        m2 = 0
        If m1 = m2 Then
        Else
            X = ((y01 - y02) - (m1 * x01) + (m2 * x02)) / (m2 - m1)
            Y = (y01 - (m1 * x01)) + (m1 * X)
            ' As in minr01, the horizontal edge only counts strictly between txt15 and txt17.
            If (X > Val(mokhtasat1.txt15.Text)) And (X < Val(mokhtasat1.txt17.Text)) Then
                Dim h3 As Boolean
                h3 = (X <= x03) And (X >= x01)
                If h3 Then
                    mokhtasat1.txt53.Text = X
                    mokhtasat1.txt54.Text = Y
                    mokhtasat1.txt53h.Text = 1
                End If
            End If
        End If

        x02 = Val(mokhtasat1.txt17.Text)
        y02 = Val(mokhtasat1.txt18.Text)
        m2 = Math.Tan(Val(mokhtasat1.txt38.Text))
        If m1 = m2 Then
            ' A parallel last edge ends the sub, exactly as falling through would.
            Exit Sub
        Else
            X = ((y01 - y02) - (m1 * x01) + (m2 * x02)) / (m2 - m1)
            Y = (y01 - (m1 * x01)) + (m1 * X)
            If X > Val(mokhtasat1.txt17.Text) Then
                Dim h4 As Boolean
                h4 = (X <= x03) And (X >= x01)
                If h4 Then
                    mokhtasat1.txt55.Text = X
                    mokhtasat1.txt56.Text = Y
                    mokhtasat1.txt55h.Text = 1
                End If
            End If
        End If
    End Sub
End Module
