' Intersects a sloped segment, built from form inputs with its x values negated, against four
' reference lines read from the coordinates form, and records each accepted crossing. Each routine
' first computes the segment slope. For each reference line it takes a point and a slope, skips
' the line when parallel, solves for the crossing, and keeps it only if it lies inside that line's
' x window and inside the segment's x span. Both routines write to the same output fields with a
' different marker, so the routine that runs later replaces any crossing it also accepts.
Partial Module halat

    ''' <summary>
    ''' Uses the segment from (-t3, t4) to (-t5, t6) and marks each accepted crossing with 2.
    ''' </summary>
    Sub minc03()

        x01 = -Val(hajm.t3.Text)
        y01 = Val(hajm.t4.Text)
        x03 = -Val(hajm.t5.Text)
        y03 = Val(hajm.t6.Text)
        ' Slope of the segment; for (-2, 1) to (-4, 3) it is (3 - 1) / (-4 + 2) = -1.
        m1 = ((y03) - (y01)) / ((x03) - (x01))

        '    'تابع خط استوانه1 
        x02 = Val(mokhtasat1.txt5.Text)
        y02 = Val(mokhtasat1.txt6.Text)
        ' Math.Tan takes radians, so the angle field is read as radians; Val yields 0 for text
        ' without a leading number.
        m2 = Math.Tan(Val(mokhtasat1.txt39.Text))
        ' Equal slopes mean parallel lines with no single crossing and would make the divisor
        ' below zero, so this line is skipped.
        If m1 = m2 Then

        Else

            ' Equates y01 + m1(X - x01) with y02 + m2(X - x02) and solves for X; Y then comes from
            ' the segment's own equation.
            X = ((y01) - (y02) - (m1 * x01) + (m2 * x02)) / (m2 - m1)
            Y = ((y01) - (m1 * x01) + (m1 * X))
            ' For this line the crossing must lie right of its anchor x and left of zero.
            If X > x02 And X < (0) Then

                ' Keeps only crossings within the segment's x span; this assumes x03 <= x01, that
                ' is t5 >= t3, otherwise nothing passes.
                If X >= (x03) And X <= (x01) Then

                    mokhtasat1.txt47.Text = X
                    mokhtasat1.txt48.Text = Y
                    ' The marker 2 records that this crossing came from the segment handled here.
                    mokhtasat1.txt47h.Text = 2

                End If
            End If
        End If
            '     'تابع خط استوانه2 
            x02 = Val(mokhtasat1.txt5.Text)
            y02 = Val(mokhtasat1.txt6.Text)
            m2 = Math.Tan(Val(mokhtasat1.txt35.Text))
            If m1 = m2 Then

            Else

                X = ((y01) - (y02) - (m1 * x01) + (m2 * x02)) / (m2 - m1)
                Y = ((y01) - (m1 * x01) + (m1 * X))
                ' Only an upper bound applies here: the crossing must lie left of txt5.
                If X < Val(mokhtasat1.txt5.Text) Then

                    If X >= (x03) And X <= (x01) Then

                        mokhtasat1.txt41.Text = X
                        mokhtasat1.txt42.Text = Y
                        mokhtasat1.txt41h.Text = 2

                    End If
                End If
            End If

                x02 = Val(mokhtasat1.txt9.Text)
                y02 = Val(mokhtasat1.txt10.Text)
                ' Horizontal line through (txt9, txt10): with m1 = -1, x01 = -2, y01 = 1 and y02 =
                ' 2, X = (1 - 2 - 2) / 1 = -3 and Y = 2, which lies inside [-4, -2].
                m2 = 0
                If m1 = m2 Then

                Else

                    X = ((y01) - (y02) - (m1 * x01) + (m2 * x02)) / (m2 - m1)
                    Y = ((y01) - (m1 * x01) + (m1 * X))
                    ' The window for this line is strictly between txt9 and txt7.
                    If X > x02 And X < Val(mokhtasat1.txt7.Text) Then

                        If X >= (x03) And X <= (x01) Then

                            mokhtasat1.txt45.Text = X
                            mokhtasat1.txt46.Text = Y
                            mokhtasat1.txt45h.Text = 2

                        End If
                    End If
                End If
                    '     'تابع خط استوانه4 

                    x02 = Val(mokhtasat1.txt9.Text)
                    y02 = Val(mokhtasat1.txt10.Text)

                    m2 = Math.Tan(Val(mokhtasat1.txt37.Text))
                    If m1 = m2 Then

                    Else

                        X = ((y01) - (y02) - (m1 * x01) + (m2 * x02)) / (m2 - m1)
                        Y = ((y01) - (m1 * x01) + (m1 * X))
                        ' Only an upper bound applies here: the crossing must lie left of txt9.
                        If X < Val(mokhtasat1.txt9.Text) Then

                            If X >= (x03) And X <= (x01) Then

                                mokhtasat1.txt43.Text = X
                                mokhtasat1.txt44.Text = Y
                                mokhtasat1.txt43h.Text = 2

                            End If
                        End If

                    End If

    End Sub
    ''' <summary>
    ''' Runs the same four tests as minc03 for the next segment, (-t5, t6) to (-t7, t8), marking
    ''' each accepted crossing with 3 in the same output fields.
    ''' </summary>
    Sub minc04()

        x01 = -Val(hajm.t5.Text)
        y01 = Val(hajm.t6.Text)
        x03 = -Val(hajm.t7.Text)
        y03 = Val(hajm.t8.Text)
        ' Slope of the second segment; if t7 equals t5 the divisor is zero.
        m1 = ((y03) - (y01)) / ((x03) - (x01))

        '    'تابع خط استوانه1 
        x02 = Val(mokhtasat1.txt5.Text)
        y02 = Val(mokhtasat1.txt6.Text)
        m2 = Math.Tan(Val(mokhtasat1.txt39.Text))
        If m1 = m2 Then

        Else

            X = ((y01) - (y02) - (m1 * x01) + (m2 * x02)) / (m2 - m1)
            Y = ((y01) - (m1 * x01) + (m1 * X))
            If X > x02 And X < (0) Then

                If X >= (x03) And X <= (x01) Then

                    mokhtasat1.txt47.Text = X
                    mokhtasat1.txt48.Text = Y
                    mokhtasat1.txt47h.Text = 3

                End If
            End If
        End If
            '     'تابع خط استوانه2 
            x02 = Val(mokhtasat1.txt5.Text)
            y02 = Val(mokhtasat1.txt6.Text)
            m2 = Math.Tan(Val(mokhtasat1.txt35.Text))
            If m1 = m2 Then

            Else

                X = ((y01) - (y02) - (m1 * x01) + (m2 * x02)) / (m2 - m1)
                Y = ((y01) - (m1 * x01) + (m1 * X))
                If X < Val(mokhtasat1.txt5.Text) Then

                    If X >= (x03) And X <= (x01) Then

                        mokhtasat1.txt41.Text = X
                        mokhtasat1.txt42.Text = Y
                        mokhtasat1.txt41h.Text = 3

                    End If
                End If
            End If

                x02 = Val(mokhtasat1.txt9.Text)
                y02 = Val(mokhtasat1.txt10.Text)
                m2 = 0
                If m1 = m2 Then

                Else

                    X = ((y01) - (y02) - (m1 * x01) + (m2 * x02)) / (m2 - m1)
                    Y = ((y01) - (m1 * x01) + (m1 * X))
                    If X > x02 And X < Val(mokhtasat1.txt7.Text) Then

                        If X >= (x03) And X <= (x01) Then

                            mokhtasat1.txt45.Text = X
                            mokhtasat1.txt46.Text = Y
                            mokhtasat1.txt45h.Text = 3

                        End If
                    End If
                End If
                    '     'تابع خط استوانه4 

                    x02 = Val(mokhtasat1.txt9.Text)
                    y02 = Val(mokhtasat1.txt10.Text)

                    m2 = Math.Tan(Val(mokhtasat1.txt37.Text))
                    If m1 = m2 Then

                    Else

                        X = ((y01) - (y02) - (m1 * x01) + (m2 * x02)) / (m2 - m1)
                        Y = ((y01) - (m1 * x01) + (m1 * X))
                        If X < Val(mokhtasat1.txt9.Text) Then

                            If X >= (x03) And X <= (x01) Then

                                mokhtasat1.txt43.Text = X
                                mokhtasat1.txt44.Text = Y
                                ' If minc03 also accepted a crossing for this line, this value and
                                ' marker replace its result.
                                mokhtasat1.txt43h.Text = 3

                            End If
                        End If

                    End If

    End Sub
End Module
