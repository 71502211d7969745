' Finds where a sloping segment, whose x-coordinates are the negated hajm inputs, crosses four
' reference lines built from mokhtasat1 points and angles, writing each crossing's X, Y and a
' segment tag into paired mokhtasat1 boxes. Both routines share module-level working variables
' (x01, y01, x02, y02, x03, y03, m1, m2, X, Y), so each check reloads x02, y02 and m2 first.
' Because minc05 and minc06 write to the same boxes, whichever runs later and finds a crossing
' replaces the earlier result.
Partial Module halat
    '--------------------------معرفي خط نوع 4،5 حج---------------------------
    Sub minc05()
        ' The inputs are negated, so a positive entry puts the endpoint left of the origin.
        x01 = -Val(hajm.t7.Text) : y01 = Val(hajm.t8.Text)
        x03 = -Val(hajm.t9.Text) : y03 = Val(hajm.t10.Text)
        ' This is the segment's slope. For example, t7=2, t8=1, t9=4, t10=3 gives m1 =
        ' (3-1)/(-4+2) = -1.
        m1 = (y03 - y01) / (x03 - x01)
        x02 = Val(mokhtasat1.txt5.Text) : y02 = Val(mokhtasat1.txt6.Text)
        ' Math.Tan reads the angle box as radians.
        m2 = Math.Tan(Val(mokhtasat1.txt39.Text))
        ' Lines with equal slopes never cross, so only this line is skipped.
        If m1 <> m2 Then
        ' Setting y01+m1(X-x01) equal to y02+m2(X-x02) and solving gives X. With m1=-1, x01=-2,
        ' y01=1, m2=0 and y02=2, X=-3 and Y=2.
        X = (y01 - y02 - m1 * x01 + m2 * x02) / (m2 - m1)
        Y = y01 - m1 * x01 + m1 * X
        ' The first range limits the crossing to the reference line's span. The second keeps it on
        ' the segment, which only works when x03 is not right of x01.
        If X > x02 And X < 0 Then
            If X >= x03 And X <= x01 Then
                ' The tag 4 marks which segment produced the stored point.
                mokhtasat1.txt47.Text = X : mokhtasat1.txt48.Text = Y : mokhtasat1.txt47h.Text = 4
            End If
        End If
        End If
        x02 = Val(mokhtasat1.txt5.Text) : y02 = Val(mokhtasat1.txt6.Text)
        m2 = Math.Tan(Val(mokhtasat1.txt35.Text))
        If m1 <> m2 Then
        X = (y01 - y02 - m1 * x01 + m2 * x02) / (m2 - m1)
        Y = y01 - m1 * x01 + m1 * X
        If X < Val(mokhtasat1.txt5.Text) Then
            If X >= x03 And X <= x01 Then
                mokhtasat1.txt41.Text = X : mokhtasat1.txt42.Text = Y : mokhtasat1.txt41h.Text = 4
            End If
        End If
        End If
        x02 = Val(mokhtasat1.txt9.Text) : y02 = Val(mokhtasat1.txt10.Text)
        m2 = 0
        ' A horizontal section skips only this line, so the last line is still checked.
        If m1 <> m2 Then
        X = (y01 - y02 - m1 * x01 + m2 * x02) / (m2 - m1)
        Y = y01 - m1 * x01 + m1 * X
        If X > x02 And X < Val(mokhtasat1.txt7.Text) Then
            If X >= x03 And X <= x01 Then
                mokhtasat1.txt45.Text = X : mokhtasat1.txt46.Text = Y : mokhtasat1.txt45h.Text = 4
            End If
        End If
        End If
        x02 = Val(mokhtasat1.txt9.Text) : y02 = Val(mokhtasat1.txt10.Text)
        m2 = Math.Tan(Val(mokhtasat1.txt37.Text))
        ' This is the last check, so exiting here skips nothing else.
        If m1 = m2 Then Exit Sub
        X = (y01 - y02 - m1 * x01 + m2 * x02) / (m2 - m1)
        Y = y01 - m1 * x01 + m1 * X
        If X < Val(mokhtasat1.txt9.Text) Then
            If X >= x03 And X <= x01 Then
                mokhtasat1.txt43.Text = X : mokhtasat1.txt44.Text = Y : mokhtasat1.txt43h.Text = 4
            End If
        End If

    End Sub
    Sub minc06()
        ' This segment starts at the point where minc05's segment ends.
        x01 = -Val(hajm.t9.Text) : y01 = Val(hajm.t10.Text)
        x03 = -Val(hajm.t11.Text) : y03 = Val(hajm.t12.Text)
        m1 = (y03 - y01) / (x03 - x01)
        x02 = Val(mokhtasat1.txt5.Text) : y02 = Val(mokhtasat1.txt6.Text)
        m2 = Math.Tan(Val(mokhtasat1.txt39.Text))
        If m1 <> m2 Then
        X = (y01 - y02 - m1 * x01 + m2 * x02) / (m2 - m1)
        Y = y01 - m1 * x01 + m1 * X
        If X > x02 And X < 0 Then
            If X >= x03 And X <= x01 Then
                ' Tag 5 overwrites any tag 4 result stored by an earlier minc05 call.
                mokhtasat1.txt47.Text = X : mokhtasat1.txt48.Text = Y : mokhtasat1.txt47h.Text = 5
            End If
        End If
        End If
        x02 = Val(mokhtasat1.txt5.Text) : y02 = Val(mokhtasat1.txt6.Text)
        m2 = Math.Tan(Val(mokhtasat1.txt35.Text))
        If m1 <> m2 Then
        X = (y01 - y02 - m1 * x01 + m2 * x02) / (m2 - m1)
        Y = y01 - m1 * x01 + m1 * X
        If X < Val(mokhtasat1.txt5.Text) Then
            If X >= x03 And X <= x01 Then
                mokhtasat1.txt41.Text = X : mokhtasat1.txt42.Text = Y : mokhtasat1.txt41h.Text = 5
            End If
        End If
        End If
        x02 = Val(mokhtasat1.txt9.Text) : y02 = Val(mokhtasat1.txt10.Text)
        m2 = 0
        If m1 <> m2 Then
        X = (y01 - y02 - m1 * x01 + m2 * x02) / (m2 - m1)
        Y = y01 - m1 * x01 + m1 * X
        If X > x02 And X < Val(mokhtasat1.txt7.Text) Then
            If X >= x03 And X <= x01 Then
                mokhtasat1.txt45.Text = X : mokhtasat1.txt46.Text = Y : mokhtasat1.txt45h.Text = 5
            End If
        End If
        End If
        x02 = Val(mokhtasat1.txt9.Text) : y02 = Val(mokhtasat1.txt10.Text)
        m2 = Math.Tan(Val(mokhtasat1.txt37.Text))
        If m1 = m2 Then Exit Sub
        X = (y01 - y02 - m1 * x01 + m2 * x02) / (m2 - m1)
        Y = y01 - m1 * x01 + m1 * X
        If X < Val(mokhtasat1.txt9.Text) Then
            If X >= x03 And X <= x01 Then
                mokhtasat1.txt43.Text = X : mokhtasat1.txt44.Text = Y : mokhtasat1.txt43h.Text = 5
            End If
        End If

    End Sub

End Module
