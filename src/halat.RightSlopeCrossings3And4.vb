Partial Module halat

#Region "minr"

    ''' <summary>
    ''' Finds where the segment (tt3,tt4)-(tt5,tt6) crosses four reference lines. A crossing is
    ''' written only when it falls inside both its own x range and the segment.
    ''' </summary>
    Public Sub minr03()

        x01 = Val(hajm.tt3.Text)
        y01 = Val(hajm.tt4.Text)
        x03 = Val(hajm.tt5.Text)
        y03 = Val(hajm.tt6.Text)
        ' This is the segment's slope, and it is finite only when x01 and x03 differ.
        m1 = (y03 - y01) / (x03 - x01)

        '------------------------ Ok Finished Dat's ----------------------------------------
        x02 = Val(mokhtasat1.txt13.Text)
        y02 = Val(mokhtasat1.txt14.Text)
        ' Math.Tan takes radians, so txt40 is read as an angle in radians.
        m2 = Math.Tan(Val(mokhtasat1.txt40.Text))
        ' Parallel lines skip this reference line and go on to test the next one.
        If m1 = m2 Then GoTo 100
        ' This solves y01 + m1(X - x01) = y02 + m2(X - x02). For example, segment (0,0)-(4,4)
        ' gives m1 = 1; with x02 = 4, y02 = 0 and m2 = -1, X = -4 / -2 = 2 and Y = 2.
        X = (y01 - y02 - (m1 * x01) + (m2 * x02)) / (m2 - m1)
        Y = y01 - (m1 * x01) + (m1 * X)
        If (X > 0 And X < x02) Then
            ' This is true only when x01 <= x03, so a segment entered right to left never yields a
            ' point.
            If X <= x03 And X >= x01 Then   'agar piolte ghabl az tons bashad ------------------    ?
                mokhtasat1.txt49.Text = X
                mokhtasat1.txt50.Text = Y
                ' Output boxes keep their previous text when no crossing is found. Marker 2 tags
                ' minr03, and minr04 writes 3 to the same boxes, so the later call wins.
                mokhtasat1.txt49h.Text = 2
            End If

        End If

        '------------------------ Ok Finished Dat's ----------------------------------------

100:

        '------------------------ Ok Finished Dat's ----------------------------------------
        x02 = Val(mokhtasat1.txt13.Text)
        y02 = Val(mokhtasat1.txt14.Text)
        m2 = Math.Tan(Val(mokhtasat1.txt36.Text))
        If m1 = m2 Then GoTo 200
        X = (y01 - y02 - (m1 * x01) + (m2 * x02)) / (m2 - m1)
        Y = y01 - (m1 * x01) + (m1 * X)
        If X > Val(mokhtasat1.txt13.Text) Then
            If X <= x03 And X >= x01 Then   'agar piolte ghabl az tons bashad ------------------    ?
                mokhtasat1.txt51.Text = X
                mokhtasat1.txt52.Text = Y
                mokhtasat1.txt51h.Text = 2
            End If
        End If
200:

        '------------------------ Ok Finished Dat's ----------------------------------------
        x02 = Val(mokhtasat1.txt17.Text)
        y02 = Val(mokhtasat1.txt18.Text)
        ' This is a horizontal line through y02. A horizontal segment also has m1 = 0 and skips
        ' to the next line here.
        m2 = 0
        If m1 = m2 Then GoTo 300
        X = (y01 - y02 - (m1 * x01) + (m2 * x02)) / (m2 - m1)
        Y = y01 - (m1 * x01) + (m1 * X)
        If (X > Val(mokhtasat1.txt15.Text)) And _
        (X < Val(mokhtasat1.txt17.Text)) Then  'agar piolte bordohm bashad ------------------    ?
            If X <= x03 And X >= x01 Then   'agar piolte ghabl az tons bashad ------------------    ?
                mokhtasat1.txt53.Text = X
                mokhtasat1.txt54.Text = Y
                mokhtasat1.txt53h.Text = 2

            End If
        End If
300:

        '------------------------ Ok Finished Dat's ----------------------------------------
        x02 = Val(mokhtasat1.txt17.Text)
        y02 = Val(mokhtasat1.txt18.Text)
        m2 = Math.Tan(Val(mokhtasat1.txt38.Text))
        If m1 = m2 Then GoTo 400
        X = (y01 - y02 - (m1 * x01) + (m2 * x02)) / (m2 - m1)
        Y = y01 - (m1 * x01) + (m1 * X)
        If X > Val(mokhtasat1.txt17.Text) Then
            If X <= x03 And X >= x01 Then   'agar piolte ghabl az tons bashad ------------------    ?
                mokhtasat1.txt55.Text = X
                mokhtasat1.txt56.Text = Y
                mokhtasat1.txt55h.Text = 2
            End If

        End If
400:
    End Sub

    ''' <summary>
    ''' Runs the same four tests for the next segment, which starts at the end point of minr03's
    ''' segment.
    ''' </summary>
    Public Sub minr04()
        x01 = Val(hajm.tt5.Text)
        y01 = Val(hajm.tt6.Text)
        x03 = Val(hajm.tt7.Text)
        y03 = Val(hajm.tt8.Text)
        m1 = (y03 - y01) / (x03 - x01)


        '------------------------ Ok Finished Dat's ----------------------------------------
        x02 = Val(mokhtasat1.txt13.Text)
        y02 = Val(mokhtasat1.txt14.Text)
        m2 = Math.Tan(Val(mokhtasat1.txt40.Text))
        If m1 = m2 Then GoTo 1000
        X = (y01 - y02 - (m1 * x01) + (m2 * x02)) / (m2 - m1)
        Y = y01 - (m1 * x01) + (m1 * X)
        If (X > 0 And X < x02) Then
            If X <= x03 And X >= x01 Then   'agar piolte ghabl az tons bashad ------------------    ?
                mokhtasat1.txt49.Text = X
                mokhtasat1.txt50.Text = Y
                mokhtasat1.txt49h.Text = 3
            End If
        End If

        '------------------------ Ok Finished Dat's ----------------------------------------

1000:
        '------------------------ Ok Finished Dat's ----------------------------------------
        x02 = Val(mokhtasat1.txt13.Text)
        y02 = Val(mokhtasat1.txt14.Text)
        m2 = Math.Tan(Val(mokhtasat1.txt36.Text))

        If m1 = m2 Then GoTo 2000
        X = (y01 - y02 - (m1 * x01) + (m2 * x02)) / (m2 - m1)
        Y = y01 - (m1 * x01) + (m1 * X)
        If X > Val(mokhtasat1.txt13.Text) Then
            If X <= x03 And X >= x01 Then   'agar piolte ghabl az tons bashad ------------------    ?
                mokhtasat1.txt51.Text = X
                mokhtasat1.txt52.Text = Y
                mokhtasat1.txt51h.Text = 3
            End If
        End If

        '------------------------ Ok Finished Dat's ----------------------------------------

2000:
        '------------------------ Ok Finished Dat's ----------------------------------------
        x02 = Val(mokhtasat1.txt17.Text)
        y02 = Val(mokhtasat1.txt18.Text)
        m2 = 0
        If m1 = m2 Then GoTo 3000
        X = (y01 - y02 - (m1 * x01) + (m2 * x02)) / (m2 - m1)
        Y = y01 - (m1 * x01) + (m1 * X)
        If (X > Val(mokhtasat1.txt15.Text)) And (X < Val(mokhtasat1.txt17.Text)) Then   'agar piolte bordohm bashad ------------------    ?
            If X <= x03 And X >= x01 Then   'agar piolte ghabl az tons bashad ------------------    ?
                mokhtasat1.txt53.Text = X
                mokhtasat1.txt54.Text = Y
                mokhtasat1.txt53h.Text = 3
            End If
        End If

        '------------------------ Ok Finished Dat's ----------------------------------------

3000:

        '------------------------ Ok Finished Dat's ----------------------------------------
        x02 = Val(mokhtasat1.txt17.Text)
        y02 = Val(mokhtasat1.txt18.Text)
        m2 = Math.Tan(Val(mokhtasat1.txt38.Text))

        If m1 = m2 Then GoTo 4000
        X = (y01 - y02 - (m1 * x01) + (m2 * x02)) / (m2 - m1)
        Y = y01 - (m1 * x01) + (m1 * X)

        If X > Val(mokhtasat1.txt17.Text) Then
            If X <= x03 And X >= x01 Then   'agar piolte ghabl az tons bashad ------------------    ?
                mokhtasat1.txt55.Text = X
                mokhtasat1.txt56.Text = Y
                mokhtasat1.txt55h.Text = 3
            End If
        End If

        '------------------------ Ok Finished Dat's ----------------------------------------

4000:

    End Sub

#End Region

End Module
