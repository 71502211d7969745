' Finds where a sloped segment, read from two points on the hajm form, crosses four lines set on
' the mokhtasat1 form. Each crossing that falls inside the segment and inside that line's x window
' is written back to mokhtasat1. Both subs run the same four steps and share the module-level
' variables x01, y01, x03, y03, m1, x02, y02, m2, X and Y, reloading them before use. minr05 tags
' its hits with 4 and minr06 tags its hits with 5. Both subs write to the same boxes, so the sub
' called last wins.
Partial Module halat

    Public Sub minr05()
        x01 = Val(hajm.tt7.Text)
        y01 = Val(hajm.tt8.Text)
        x03 = Val(hajm.tt9.Text)
        y03 = Val(hajm.tt10.Text)
        ' Slope of the segment; the line angles below go through Math.Tan, so they are read as
        ' radians.
        m1 = (y03 - y01) / (x03 - x01)
        x02 = Val(mokhtasat1.txt13.Text)
        y02 = Val(mokhtasat1.txt14.Text)
        m2 = Math.Tan(Val(mokhtasat1.txt40.Text))
        ' If the lines are parallel there is no crossing, and only this design line is skipped.
        If m1 <> m2 Then
        ' Solves y01 + m1(X - x01) = y02 + m2(X - x02) for X, then takes Y from the segment's own
        ' equation. Example: segment (0,0)-(10,10) gives m1 = 1, and the flat line at y02 = 4
        ' gives X = (0 - 4 - 0 + 0) / (0 - 1) = 4 and Y = 4.
        X = (y01 - y02 - m1 * x01 + m2 * x02) / (m2 - m1)
        Y = y01 - m1 * x01 + m1 * X
        ' A crossing is kept only between x = 0 and the line's anchor point and within the
        ' segment's own x span. Otherwise the output boxes keep their earlier text.
        If X > 0 And X < x02 Then
            If X <= x03 And X >= x01 Then
                mokhtasat1.txt49.Text = X
                mokhtasat1.txt50.Text = Y
                mokhtasat1.txt49h.Text = 4
            End If
        End If
        End If


        x02 = Val(mokhtasat1.txt13.Text)
        y02 = Val(mokhtasat1.txt14.Text)
        m2 = Math.Tan(Val(mokhtasat1.txt36.Text))
        If m1 <> m2 Then
        X = (y01 - y02 - m1 * x01 + m2 * x02) / (m2 - m1)
        Y = y01 - m1 * x01 + m1 * X

        ' This line counts only to the right of its anchor point at txt13.
        If X > Val(mokhtasat1.txt13.Text) Then
            If X <= x03 And X >= x01 Then
                mokhtasat1.txt51.Text = X
                mokhtasat1.txt52.Text = Y
                mokhtasat1.txt51h.Text = 4

            End If
        End If
        End If


        x02 = Val(mokhtasat1.txt17.Text)
        y02 = Val(mokhtasat1.txt18.Text)
        ' This is a horizontal line at y02. A flat segment skips this check.
        m2 = 0
        If m1 <> m2 Then
        X = (y01 - y02 - m1 * x01 + m2 * x02) / (m2 - m1)
        Y = y01 - m1 * x01 + m1 * X
        ' The flat line counts only between txt15 and txt17.
        If X > Val(mokhtasat1.txt15.Text) And X < Val(mokhtasat1.txt17.Text) Then

            If X <= x03 And X >= x01 Then
                mokhtasat1.txt53.Text = X
                mokhtasat1.txt54.Text = Y
                mokhtasat1.txt53h.Text = 4

            End If
        End If
        End If


        x02 = Val(mokhtasat1.txt17.Text)
        y02 = Val(mokhtasat1.txt18.Text)
        m2 = Math.Tan(Val(mokhtasat1.txt38.Text))
        ' This is the last step, so leaving the sub when the lines are parallel skips only this
        ' one line.
        If m1 = m2 Then Exit Sub
        X = (y01 - y02 - m1 * x01 + m2 * x02) / (m2 - m1)
        Y = y01 - m1 * x01 + m1 * X

        If X > Val(mokhtasat1.txt17.Text) Then
            If X <= x03 And X >= x01 Then
                mokhtasat1.txt55.Text = X
                mokhtasat1.txt56.Text = Y
                mokhtasat1.txt55h.Text = 4
            End If
        End If

    End Sub


    Public Sub minr06()

        x01 = Val(hajm.tt9.Text)
        y01 = Val(hajm.tt10.Text)
        x03 = Val(hajm.tt11.Text)
        y03 = Val(hajm.tt12.Text)
        m1 = (y03 - y01) / (x03 - x01)
        x02 = Val(mokhtasat1.txt13.Text)
        y02 = Val(mokhtasat1.txt14.Text)
        m2 = Math.Tan(Val(mokhtasat1.txt40.Text))
        If m1 <> m2 Then
        X = (y01 - y02 - m1 * x01 + m2 * x02) / (m2 - m1)
        Y = y01 - m1 * x01 + m1 * X
        If X > 0 And X < x02 Then
            If X <= x03 And X >= x01 Then
                mokhtasat1.txt49.Text = X
                mokhtasat1.txt50.Text = Y
                ' Tag 5 shows that this segment, not minr05's, produced the crossing now held in
                ' txt49 and txt50.
                mokhtasat1.txt49h.Text = 5
            End If
        End If
        End If


        x02 = Val(mokhtasat1.txt13.Text)
        y02 = Val(mokhtasat1.txt14.Text)
        m2 = Math.Tan(Val(mokhtasat1.txt36.Text))
        If m1 <> m2 Then
        X = (y01 - y02 - m1 * x01 + m2 * x02) / (m2 - m1)
        Y = y01 - m1 * x01 + m1 * X

        If X > Val(mokhtasat1.txt13.Text) Then
            If X <= x03 And X >= x01 Then
                mokhtasat1.txt51.Text = X
                mokhtasat1.txt52.Text = Y
                mokhtasat1.txt51h.Text = 5

            End If
        End If
        End If


        x02 = Val(mokhtasat1.txt17.Text)
        y02 = Val(mokhtasat1.txt18.Text)
        m2 = 0
        If m1 <> m2 Then
        X = (y01 - y02 - m1 * x01 + m2 * x02) / (m2 - m1)
        Y = y01 - m1 * x01 + m1 * X
        If X > Val(mokhtasat1.txt15.Text) And X < Val(mokhtasat1.txt17.Text) Then

            If X <= x03 And X >= x01 Then
                mokhtasat1.txt53.Text = X
                mokhtasat1.txt54.Text = Y
                mokhtasat1.txt53h.Text = 5

            End If
        End If
        End If


        x02 = Val(mokhtasat1.txt17.Text)
        y02 = Val(mokhtasat1.txt18.Text)
        m2 = Math.Tan(Val(mokhtasat1.txt38.Text))
        If m1 = m2 Then Exit Sub
        X = (y01 - y02 - m1 * x01 + m2 * x02) / (m2 - m1)
        Y = y01 - m1 * x01 + m1 * X

        If X > Val(mokhtasat1.txt17.Text) Then
            If X <= x03 And X >= x01 Then
                mokhtasat1.txt55.Text = X
                mokhtasat1.txt56.Text = Y
                mokhtasat1.txt55h.Text = 5

            End If
        End If


    End Sub

End Module
