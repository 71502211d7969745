' Finds where a sloped segment, built from two points on the hajm form with their x values
' negated, crosses four reference lines defined on the mokhtasat1 form, and writes each crossing
' that passes its range test into text boxes there. minc07 uses the segment from t11/t12 to
' t13/t14, and minc08 the next one from t13/t14 to t15/t16, so the two share an endpoint. Both run
' the same four steps and differ only in the marker, 6 or 7, stored beside each crossing. Each
' step overwrites x02, y02, m2, X and Y, and whichever sub runs later overwrites boxes the earlier
' one filled.
Imports System.Drawing.Drawing2D
Imports System.Media
Imports Microsoft.VisualBasic.FileIO 'ezafe kardan dastoor ja be ja kardan file
Imports System.IO
Imports Microsoft.Win32



Partial Module halat


    'uni directional

    Sub minc07()
        ' The segment's x span test below only passes when x03 <= x01, so after negation t13 must
        ' be at least t11.
        x01 = -Val(hajm.t11.Text)
        y01 = Val(hajm.t12.Text)
        x03 = -Val(hajm.t13.Text)
        y03 = Val(hajm.t14.Text)
        ' The segment slope is computed once and shared by all four intersection steps.
        m1 = (y03 - y01) / (x03 - x01)
        x02 = Val(mokhtasat1.txt5.Text)
        y02 = Val(mokhtasat1.txt6.Text)

        ' Math.Tan works in radians, so txt39 is read as a radian angle of the line through (txt5,
        ' txt6).
        m2 = Math.Tan(Val(mokhtasat1.txt39.Text))

        ' Parallel lines skip only this reference line. Text boxes not written keep their earlier
        ' values.
        If m1 <> m2 Then 'vaghti khat ha moazi bashand
            ' Equating y01 + m1(X - x01) with y02 + m2(X - x02) and solving for X gives this. Y
            ' then comes from the segment's own equation.
            X = ((y01 - y02 - (m1 * x01) + (m2 * x02)) / (m2 - m1))
            Y = y01 - (m1 * x01) + (m1 * X)

            ' The crossing is kept only if it lies between x02 and the y axis and inside the
            ' segment's x span.
            If (X > x02 And X < 0) AndAlso (X >= x03 And X <= x01) Then
                mokhtasat1.txt47.Text = X
                mokhtasat1.txt48.Text = Y
                ' The marker records which sub produced the crossing; minc08 stores 7 here.
                mokhtasat1.txt47h.Text = 6 'hatman bayad bashad
            End If
        End If

        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''

        x02 = Val(mokhtasat1.txt5.Text)
        y02 = Val(mokhtasat1.txt6.Text)

        ' This second line also passes through (txt5, txt6), and its crossing must lie left of
        ' txt5.
        m2 = Math.Tan(Val(mokhtasat1.txt35.Text))

        If m1 <> m2 Then 'vaghti khat ha moazi bashand
            X = ((y01 - y02 - (m1 * x01) + (m2 * x02)) / (m2 - m1))
            Y = y01 - (m1 * x01) + (m1 * X)

            If X < Val(mokhtasat1.txt5.Text) AndAlso (X >= x03 And X <= x01) Then
                mokhtasat1.txt41.Text = X
                mokhtasat1.txt42.Text = Y
                mokhtasat1.txt41h.Text = 6 'hatman bayad bashad
            End If
        End If

        '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''


        x02 = Val(mokhtasat1.txt9.Text)
        y02 = Val(mokhtasat1.txt10.Text)

        ' Horizontal line y = txt10. Example: segment (-2,0) to (-6,4) gives m1 = -1; with txt10 =
        ' 2, X = (0-2-2)/1 = -4 and Y = 2, inside [-6,-2].
        m2 = 0

        If m1 <> m2 Then 'vaghti khat ha moazi bashand
            X = ((y01 - y02 - (m1 * x01) + (m2 * x02)) / (m2 - m1))
            Y = y01 - (m1 * x01) + (m1 * X)

            ' Accepted only between txt9 and txt7 on this horizontal line.
            If (X > x02 And X < Val(mokhtasat1.txt7.Text)) AndAlso (X >= x03 And X <= x01) Then
                mokhtasat1.txt45.Text = X
                mokhtasat1.txt46.Text = Y
                mokhtasat1.txt45h.Text = 6 'hatman bayad bashad
            End If
        End If

        x02 = Val(mokhtasat1.txt9.Text)
        y02 = Val(mokhtasat1.txt10.Text)

        m2 = Math.Tan(Val(mokhtasat1.txt37.Text))

        ' As the last step, parallel slopes simply end the sub.
        If m1 = m2 Then Exit Sub 'vaghti khat ha moazi bashand
        X = ((y01 - y02 - (m1 * x01) + (m2 * x02)) / (m2 - m1))
        Y = y01 - (m1 * x01) + (m1 * X)

        ' The crossing must lie left of txt9.
        If X < Val(mokhtasat1.txt9.Text) AndAlso (X >= x03 And X <= x01) Then
            mokhtasat1.txt43.Text = X
            mokhtasat1.txt44.Text = Y
            mokhtasat1.txt43h.Text = 6 'hatman bayad bashad
        End If

    End Sub

    Sub minc08()
        ' Starts where minc07's segment ends.
        x01 = -Val(hajm.t13.Text)
        y01 = Val(hajm.t14.Text)
        x03 = -Val(hajm.t15.Text)
        y03 = Val(hajm.t16.Text)
        ' The same four steps follow with this slope, storing marker 7.
        m1 = (y03 - y01) / (x03 - x01)
        x02 = Val(mokhtasat1.txt5.Text)
        y02 = Val(mokhtasat1.txt6.Text)

        m2 = Math.Tan(Val(mokhtasat1.txt39.Text))

        If m1 <> m2 Then 'vaghti khat ha moazi bashand
            X = ((y01 - y02 - (m1 * x01) + (m2 * x02)) / (m2 - m1))
            Y = y01 - (m1 * x01) + (m1 * X)

            If (X > x02 And X < 0) AndAlso (X >= x03 And X <= x01) Then
                mokhtasat1.txt47.Text = X
                mokhtasat1.txt48.Text = Y
                mokhtasat1.txt47h.Text = 7 'hatman bayad bashad
            End If
        End If
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''

        x02 = Val(mokhtasat1.txt5.Text)
        y02 = Val(mokhtasat1.txt6.Text)

        m2 = Math.Tan(Val(mokhtasat1.txt35.Text))

        If m1 <> m2 Then 'vaghti khat ha moazi bashand
            X = ((y01 - y02 - (m1 * x01) + (m2 * x02)) / (m2 - m1))
            Y = y01 - (m1 * x01) + (m1 * X)

            If X < Val(mokhtasat1.txt5.Text) AndAlso (X >= x03 And X <= x01) Then
                mokhtasat1.txt41.Text = X
                mokhtasat1.txt42.Text = Y
                mokhtasat1.txt41h.Text = 7 'hatman bayad bashad
            End If
        End If

        '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''


        x02 = Val(mokhtasat1.txt9.Text)
        y02 = Val(mokhtasat1.txt10.Text)

        m2 = 0

        If m1 <> m2 Then 'vaghti khat ha moazi bashand
            X = ((y01 - y02 - (m1 * x01) + (m2 * x02)) / (m2 - m1))
            Y = y01 - (m1 * x01) + (m1 * X)

            If (X > x02 And X < Val(mokhtasat1.txt7.Text)) AndAlso (X >= x03 And X <= x01) Then
                mokhtasat1.txt45.Text = X
                mokhtasat1.txt46.Text = Y
                mokhtasat1.txt45h.Text = 7 'hatman bayad bashad
            End If
        End If

        x02 = Val(mokhtasat1.txt9.Text)
        y02 = Val(mokhtasat1.txt10.Text)

        m2 = Math.Tan(Val(mokhtasat1.txt37.Text))

        ' Leaving here is the same as skipping, since this is the last step.
        If m1 = m2 Then Exit Sub 'vaghti khat ha moazi bashand
        X = ((y01 - y02 - (m1 * x01) + (m2 * x02)) / (m2 - m1))
        Y = y01 - (m1 * x01) + (m1 * X)

        If X < Val(mokhtasat1.txt9.Text) AndAlso (X >= x03 And X <= x01) Then
            mokhtasat1.txt43.Text = X
            mokhtasat1.txt44.Text = Y
            mokhtasat1.txt43h.Text = 7 'hatman bayad bashad
        End If

    End Sub








End Module
