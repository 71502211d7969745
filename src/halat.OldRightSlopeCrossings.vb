' Finds where a chain of up to four straight pieces crosses four fixed lines, and writes each
' crossing into text boxes on mokhtasat1. The count in hajm.txt7 sets how many pieces take part.
' The chain starts at x = 0 at the height in txt5, then runs through the point pairs tt1/tt2,
' tt3/tt4, tt5/tt6 and tt7/tt8 of hajm. Two of the lines pass through the point txt13/txt14 and
' two through txt17/txt18, each with its own slope. For each piece and line, the code solves the
' two line equations and keeps the crossing only if its x falls inside the piece. The working
' values are variables declared outside this method, so pieces are handled strictly in turn and a
' later piece overwrites an earlier one's result.
Partial Module halat
    ''' <summary>
    ''' Takes no arguments and returns nothing: input comes from text boxes on hajm and mokhtasat1,
    ''' and output goes back into text boxes on mokhtasat1. Nothing is cleared first, so a result
    ''' box keeps its earlier text when no piece yields a crossing for its line. The four count
    ''' blocks below are separate If statements, but txt7 is not changed inside any of them, so at
    ''' most one runs per call.
    ''' </summary>
    Public Sub moon21()


        ' The text of txt7 is compared with a number, so it is converted before the test. Only the
        ' counts 4, 3, 2 and 1 lead to any work, and any other count leaves every output box
        ' untouched. With 4 the chain has four pieces, and the last one ends at tt7/tt8.
        If hajm.txt7.Text = 4 Then
            ' The first piece always starts on the x = 0 axis at the height typed into txt5 and
            ' ends at tt1/tt2. x03 is the right end used by the range tests below.
            x01 = 0
            y01 = Val(hajm.txt5.Text)
            x03 = Val(hajm.tt1.Text)
            y03 = Val(hajm.tt2.Text)
            ' Rise over run of the first piece, the same as (y03 - y01) / (x03 - x01) with x01 =
            ' 0. A tt1 of 0 makes the denominator zero, so the piece has no finite slope.
            m1 = (Val(hajm.tt2.Text) - Val(hajm.txt5.Text)) / (Val(hajm.tt1.Text) - 0)
            x02 = Val(mokhtasat1.txt13.Text)
            y02 = Val(mokhtasat1.txt14.Text)
            ' Math.Tan works in radians, so txt40 is read as an angle in radians and turned into
            ' the slope of the first line through txt13/txt14. Angles close to a right angle give
            ' very large slopes.
            m2 = Math.Tan(Val(mokhtasat1.txt40.Text))
            ' An exact match of slopes skips only this one line, and its result fields keep
            ' whatever they held before. This check also guards the division below, whose
            ' denominator is m2 minus m1.
            If m1 <> m2 Then
            ' Comes from setting y01 + m1*(X - x01) equal to y02 + m2*(X - x02) and solving for X,
            ' which gives X*(m2 - m1) = y01 - m1*x01 - y02 + m2*x02.
            X = (y01 - y02 - m1 * x01 + m2 * x02) / (m2 - m1)
            ' y is taken from the piece's own equation, so it lies on the piece; it matches the
            ' other line's height at X only up to rounding.
            y = y01 - m1 * x01 + m1 * X
            ' Only x is tested, inclusive at both ends, and the test needs x01 not to exceed x03:
            ' a piece whose end lies left of its start never passes. A crossing exactly at a
            ' shared vertex passes for both pieces that meet there, and the later piece's result
            ' is the one kept.
            If X <= x03 And X >= x01 Then
                mokhtasat1.txt49.Text = X
                mokhtasat1.txt50.Text = y
                ' The h box records which piece the crossing came from, counting from 0 for the
                ' piece that starts at x = 0. X and y are converted to text as they are stored.
                mokhtasat1.txt49h.Text = 0
            End If
            End If
            x02 = Val(mokhtasat1.txt13.Text)
            y02 = Val(mokhtasat1.txt14.Text)
            ' Same anchor point as the first line, but the slope comes from the angle in txt36,
            ' and the results go to txt51/txt52.
            m2 = Math.Tan(Val(mokhtasat1.txt36.Text))
            ' The check is exact, so nearly parallel lines pass it. They give an X far from the
            ' anchor, which then lies outside the piece unless the piece is very long.
            If m1 <> m2 Then
            X = (y01 - y02 - m1 * x01 + m2 * x02) / (m2 - m1)
            y = y01 - m1 * x01 + m1 * X
            If X <= x03 And X >= x01 Then
                mokhtasat1.txt51.Text = X
                mokhtasat1.txt52.Text = y
                mokhtasat1.txt51h.Text = 0
            End If
            End If
            ' The third and fourth lines are anchored at txt17/txt18 rather than txt13/txt14.
            x02 = Val(mokhtasat1.txt17.Text)
            y02 = Val(mokhtasat1.txt18.Text)
            ' The third line is horizontal, so a horizontal piece (slope 0) skips this line.
            m2 = 0
            If m1 <> m2 Then
            ' Example for this flat line: a piece from (0, 10) to (20, 0) has m1 = -0.5, and the
            ' anchor is (8, 4). X = (10 - 4 - 0 + 0) / (0 + 0.5) = 12, then y = 10 + (-0.5)(12) =
            ' 4, the anchor's height. Since 12 lies within 0..20, txt53 = 12, txt54 = 4 and txt53h
            ' = 0.
            X = (y01 - y02 - m1 * x01 + m2 * x02) / (m2 - m1)
            y = y01 - m1 * x01 + m1 * X
            If X <= x03 And X >= x01 Then
                mokhtasat1.txt53.Text = X
                mokhtasat1.txt54.Text = y
                mokhtasat1.txt53h.Text = 0
            End If
            End If
            x02 = Val(mokhtasat1.txt17.Text)
            y02 = Val(mokhtasat1.txt18.Text)
            ' Fourth line: same anchor as the third, with its slope from the angle in txt38 taken
            ' as radians, and results in txt55/txt56.
            m2 = Math.Tan(Val(mokhtasat1.txt38.Text))
            If m1 <> m2 Then
            X = (y01 - y02 - m1 * x01 + m2 * x02) / (m2 - m1)
            y = y01 - m1 * x01 + m1 * X
            If X <= x03 And X >= x01 Then
                mokhtasat1.txt55.Text = X
                mokhtasat1.txt56.Text = y
                mokhtasat1.txt55h.Text = 0
            End If
            End If
            '*********************************************************
            x01 = Val(hajm.tt1.Text)
            ' Second piece: it starts where the first ended, at tt1/tt2, and runs to tt3/tt4. The
            ' same four line tests follow, and any crossing found here replaces what the first
            ' piece wrote for that line.
            y01 = Val(hajm.tt2.Text)
            x03 = Val(hajm.tt3.Text)
            y03 = Val(hajm.tt4.Text)
            ' Slope from the two end points. A tt3 equal to tt1 makes a vertical piece with a zero
            ' denominator.
            m1 = (y03 - y01) / (x03 - x01)
            x02 = Val(mokhtasat1.txt13.Text)
            y02 = Val(mokhtasat1.txt14.Text)
            m2 = Math.Tan(Val(mokhtasat1.txt40.Text))
            If m1 <> m2 Then
            X = (y01 - y02 - m1 * x01 + m2 * x02) / (m2 - m1)
            y = y01 - m1 * x01 + m1 * X
            If X <= x03 And X >= x01 Then
                mokhtasat1.txt49.Text = X
                mokhtasat1.txt50.Text = y
                ' Index 1 marks the second piece. Because this block runs after the first piece's
                ' block, a crossing at the shared vertex tt1/tt2 ends up tagged 1, not 0.
                mokhtasat1.txt49h.Text = 1
            End If
            End If
            x02 = Val(mokhtasat1.txt13.Text)
            y02 = Val(mokhtasat1.txt14.Text)
            m2 = Math.Tan(Val(mokhtasat1.txt36.Text))
            If m1 <> m2 Then
            X = (y01 - y02 - m1 * x01 + m2 * x02) / (m2 - m1)
            y = y01 - m1 * x01 + m1 * X
            If X <= x03 And X >= x01 Then
                mokhtasat1.txt51.Text = X
                mokhtasat1.txt52.Text = y
                mokhtasat1.txt51h.Text = 1
            End If
            End If
            x02 = Val(mokhtasat1.txt17.Text)
            y02 = Val(mokhtasat1.txt18.Text)
            m2 = 0
            If m1 <> m2 Then
            X = (y01 - y02 - m1 * x01 + m2 * x02) / (m2 - m1)
            y = y01 - m1 * x01 + m1 * X
            ' Continuing the flat-line example with a second piece from (20, 0) to (30, 5): m1 =
            ' 0.5, X = (0 - 4 - 10 + 0) / (0 - 0.5) = 28 and y = 0 - 10 + 14 = 4. Since 28 lies in
            ' 20..30, txt53/txt54 change from 12/4 to 28/4, and txt53h changes from 0 to 1.
            If X <= x03 And X >= x01 Then
                mokhtasat1.txt53.Text = X
                mokhtasat1.txt54.Text = y
                mokhtasat1.txt53h.Text = 1
            End If
            End If
            x02 = Val(mokhtasat1.txt17.Text)
            y02 = Val(mokhtasat1.txt18.Text)
            m2 = Math.Tan(Val(mokhtasat1.txt38.Text))
            If m1 <> m2 Then
            X = (y01 - y02 - m1 * x01 + m2 * x02) / (m2 - m1)
            y = y01 - m1 * x01 + m1 * X
            If X <= x03 And X >= x01 Then
                mokhtasat1.txt55.Text = X
                mokhtasat1.txt56.Text = y
                mokhtasat1.txt55h.Text = 1
            End If
            End If
            '*********************************************************
            x01 = Val(hajm.tt3.Text)
            ' Third piece, from tt3/tt4 to tt5/tt6. Its results are tagged 2 in the h boxes.
            y01 = Val(hajm.tt4.Text)
            x03 = Val(hajm.tt5.Text)
            y03 = Val(hajm.tt6.Text)
            m1 = (y03 - y01) / (x03 - x01)
            x02 = Val(mokhtasat1.txt13.Text)
            y02 = Val(mokhtasat1.txt14.Text)
            m2 = Math.Tan(Val(mokhtasat1.txt40.Text))
            If m1 <> m2 Then
            X = (y01 - y02 - m1 * x01 + m2 * x02) / (m2 - m1)
            y = y01 - m1 * x01 + m1 * X
            If X <= x03 And X >= x01 Then
                mokhtasat1.txt49.Text = X
                mokhtasat1.txt50.Text = y
                mokhtasat1.txt49h.Text = 2
            End If
            End If
            x02 = Val(mokhtasat1.txt13.Text)
            y02 = Val(mokhtasat1.txt14.Text)
            m2 = Math.Tan(Val(mokhtasat1.txt36.Text))
            If m1 <> m2 Then
            X = (y01 - y02 - m1 * x01 + m2 * x02) / (m2 - m1)
            y = y01 - m1 * x01 + m1 * X
            If X <= x03 And X >= x01 Then
                mokhtasat1.txt51.Text = X
                mokhtasat1.txt52.Text = y
                mokhtasat1.txt51h.Text = 2
            End If
            End If
            x02 = Val(mokhtasat1.txt17.Text)
            y02 = Val(mokhtasat1.txt18.Text)
            m2 = 0
            If m1 <> m2 Then
            X = (y01 - y02 - m1 * x01 + m2 * x02) / (m2 - m1)
            y = y01 - m1 * x01 + m1 * X
            If X <= x03 And X >= x01 Then
                mokhtasat1.txt53.Text = X
                mokhtasat1.txt54.Text = y
                mokhtasat1.txt53h.Text = 2
            End If
            End If
            x02 = Val(mokhtasat1.txt17.Text)
            y02 = Val(mokhtasat1.txt18.Text)
            m2 = Math.Tan(Val(mokhtasat1.txt38.Text))
            If m1 <> m2 Then
            X = (y01 - y02 - m1 * x01 + m2 * x02) / (m2 - m1)
            y = y01 - m1 * x01 + m1 * X
            If X <= x03 And X >= x01 Then
                mokhtasat1.txt55.Text = X
                mokhtasat1.txt56.Text = y
                mokhtasat1.txt55h.Text = 2
            End If
            End If
            '*********************************************************
            x01 = Val(hajm.tt5.Text)
            ' Fourth piece, from tt5/tt6 to tt7/tt8. Only the count 4 reaches it, so no other
            ' block reads tt7/tt8. Its results are tagged 3 and, coming last, replace those of
            ' every earlier piece for the same line.
            y01 = Val(hajm.tt6.Text)
            x03 = Val(hajm.tt7.Text)
            y03 = Val(hajm.tt8.Text)
            m1 = (y03 - y01) / (x03 - x01)
            x02 = Val(mokhtasat1.txt13.Text)
            y02 = Val(mokhtasat1.txt14.Text)
            m2 = Math.Tan(Val(mokhtasat1.txt40.Text))
            If m1 <> m2 Then
            X = (y01 - y02 - m1 * x01 + m2 * x02) / (m2 - m1)
            y = y01 - m1 * x01 + m1 * X
            If X <= x03 And X >= x01 Then
                mokhtasat1.txt49.Text = X
                mokhtasat1.txt50.Text = y
                mokhtasat1.txt49h.Text = 3
            End If
            End If
            x02 = Val(mokhtasat1.txt13.Text)
            y02 = Val(mokhtasat1.txt14.Text)
            m2 = Math.Tan(Val(mokhtasat1.txt36.Text))
            If m1 <> m2 Then
            X = (y01 - y02 - m1 * x01 + m2 * x02) / (m2 - m1)
            y = y01 - m1 * x01 + m1 * X
            If X <= x03 And X >= x01 Then
                mokhtasat1.txt51.Text = X
                mokhtasat1.txt52.Text = y
                mokhtasat1.txt51h.Text = 3
            End If
            End If
            x02 = Val(mokhtasat1.txt17.Text)
            y02 = Val(mokhtasat1.txt18.Text)
            m2 = 0
            If m1 <> m2 Then
            X = (y01 - y02 - m1 * x01 + m2 * x02) / (m2 - m1)
            y = y01 - m1 * x01 + m1 * X
            If X <= x03 And X >= x01 Then
                mokhtasat1.txt53.Text = X
                mokhtasat1.txt54.Text = y
                mokhtasat1.txt53h.Text = 3
            End If
            End If
            x02 = Val(mokhtasat1.txt17.Text)
            y02 = Val(mokhtasat1.txt18.Text)
            m2 = Math.Tan(Val(mokhtasat1.txt38.Text))
            If m1 <> m2 Then
            X = (y01 - y02 - m1 * x01 + m2 * x02) / (m2 - m1)
            y = y01 - m1 * x01 + m1 * X
            If X <= x03 And X >= x01 Then
                mokhtasat1.txt55.Text = X
                mokhtasat1.txt56.Text = y
                mokhtasat1.txt55h.Text = 3
            End If
            End If

        End If
        ' Count 3 repeats the steps of the count 4 block for the first three pieces only. The
        ' chain ends at tt5/tt6, and the highest tag written is 2.
        If hajm.txt7.Text = 3 Then
            x01 = 0
            y01 = Val(hajm.txt5.Text)
            x03 = Val(hajm.tt1.Text)
            y03 = Val(hajm.tt2.Text)
            m1 = (Val(hajm.tt2.Text) - Val(hajm.txt5.Text)) / (Val(hajm.tt1.Text) - 0)
            x02 = Val(mokhtasat1.txt13.Text)
            y02 = Val(mokhtasat1.txt14.Text)
            m2 = Math.Tan(Val(mokhtasat1.txt40.Text))
            If m1 <> m2 Then
            X = (y01 - y02 - m1 * x01 + m2 * x02) / (m2 - m1)
            y = y01 - m1 * x01 + m1 * X
            If X <= x03 And X >= x01 Then
                mokhtasat1.txt49.Text = X
                mokhtasat1.txt50.Text = y
                mokhtasat1.txt49h.Text = 0
            End If
            End If
            x02 = Val(mokhtasat1.txt13.Text)
            y02 = Val(mokhtasat1.txt14.Text)
            m2 = Math.Tan(Val(mokhtasat1.txt36.Text))
            If m1 <> m2 Then
            X = (y01 - y02 - m1 * x01 + m2 * x02) / (m2 - m1)
            y = y01 - m1 * x01 + m1 * X
            If X <= x03 And X >= x01 Then
                mokhtasat1.txt51.Text = X
                mokhtasat1.txt52.Text = y
                mokhtasat1.txt51h.Text = 0
            End If
            End If
            x02 = Val(mokhtasat1.txt17.Text)
            y02 = Val(mokhtasat1.txt18.Text)
            m2 = 0
            If m1 <> m2 Then
            X = (y01 - y02 - m1 * x01 + m2 * x02) / (m2 - m1)
            y = y01 - m1 * x01 + m1 * X
            If X <= x03 And X >= x01 Then
                mokhtasat1.txt53.Text = X
                mokhtasat1.txt54.Text = y
                mokhtasat1.txt53h.Text = 0
            End If
            End If
            x02 = Val(mokhtasat1.txt17.Text)
            y02 = Val(mokhtasat1.txt18.Text)
            m2 = Math.Tan(Val(mokhtasat1.txt38.Text))
            If m1 <> m2 Then
            X = (y01 - y02 - m1 * x01 + m2 * x02) / (m2 - m1)
            y = y01 - m1 * x01 + m1 * X
            If X <= x03 And X >= x01 Then
                mokhtasat1.txt55.Text = X
                mokhtasat1.txt56.Text = y
                mokhtasat1.txt55h.Text = 0
            End If
            End If
            '*********************************************************
            x01 = Val(hajm.tt1.Text)
            ' Second piece of the three-piece chain, tagged 1.
            y01 = Val(hajm.tt2.Text)
            x03 = Val(hajm.tt3.Text)
            y03 = Val(hajm.tt4.Text)
            m1 = (y03 - y01) / (x03 - x01)
            x02 = Val(mokhtasat1.txt13.Text)
            y02 = Val(mokhtasat1.txt14.Text)
            m2 = Math.Tan(Val(mokhtasat1.txt40.Text))
            If m1 <> m2 Then
            X = (y01 - y02 - m1 * x01 + m2 * x02) / (m2 - m1)
            y = y01 - m1 * x01 + m1 * X
            If X <= x03 And X >= x01 Then
                mokhtasat1.txt49.Text = X
                mokhtasat1.txt50.Text = y
                mokhtasat1.txt49h.Text = 1
            End If
            End If
            x02 = Val(mokhtasat1.txt13.Text)
            y02 = Val(mokhtasat1.txt14.Text)
            m2 = Math.Tan(Val(mokhtasat1.txt36.Text))
            If m1 <> m2 Then
            X = (y01 - y02 - m1 * x01 + m2 * x02) / (m2 - m1)
            y = y01 - m1 * x01 + m1 * X
            If X <= x03 And X >= x01 Then
                mokhtasat1.txt51.Text = X
                mokhtasat1.txt52.Text = y
                mokhtasat1.txt51h.Text = 1
            End If
            End If
            x02 = Val(mokhtasat1.txt17.Text)
            y02 = Val(mokhtasat1.txt18.Text)
            m2 = 0
            If m1 <> m2 Then
            X = (y01 - y02 - m1 * x01 + m2 * x02) / (m2 - m1)
            y = y01 - m1 * x01 + m1 * X
            If X <= x03 And X >= x01 Then
                mokhtasat1.txt53.Text = X
                mokhtasat1.txt54.Text = y
                mokhtasat1.txt53h.Text = 1
            End If
            End If
            x02 = Val(mokhtasat1.txt17.Text)
            y02 = Val(mokhtasat1.txt18.Text)
            m2 = Math.Tan(Val(mokhtasat1.txt38.Text))
            If m1 <> m2 Then
            X = (y01 - y02 - m1 * x01 + m2 * x02) / (m2 - m1)
            y = y01 - m1 * x01 + m1 * X
            If X <= x03 And X >= x01 Then
                mokhtasat1.txt55.Text = X
                mokhtasat1.txt56.Text = y
                mokhtasat1.txt55h.Text = 1
            End If
            End If
            '*********************************************************
            x01 = Val(hajm.tt3.Text)
            ' Last piece of this chain. Its crossings, tagged 2, take the place of any found by
            ' the first two pieces.
            y01 = Val(hajm.tt4.Text)
            x03 = Val(hajm.tt5.Text)
            y03 = Val(hajm.tt6.Text)
            m1 = (y03 - y01) / (x03 - x01)
            x02 = Val(mokhtasat1.txt13.Text)
            y02 = Val(mokhtasat1.txt14.Text)
            m2 = Math.Tan(Val(mokhtasat1.txt40.Text))
            If m1 <> m2 Then
            X = (y01 - y02 - m1 * x01 + m2 * x02) / (m2 - m1)
            y = y01 - m1 * x01 + m1 * X
            If X <= x03 And X >= x01 Then
                mokhtasat1.txt49.Text = X
                mokhtasat1.txt50.Text = y
                mokhtasat1.txt49h.Text = 2
            End If
            End If
            x02 = Val(mokhtasat1.txt13.Text)
            y02 = Val(mokhtasat1.txt14.Text)
            m2 = Math.Tan(Val(mokhtasat1.txt36.Text))
            If m1 <> m2 Then
            X = (y01 - y02 - m1 * x01 + m2 * x02) / (m2 - m1)
            y = y01 - m1 * x01 + m1 * X
            If X <= x03 And X >= x01 Then
                mokhtasat1.txt51.Text = X
                mokhtasat1.txt52.Text = y
                mokhtasat1.txt51h.Text = 2
            End If
            End If
            x02 = Val(mokhtasat1.txt17.Text)
            y02 = Val(mokhtasat1.txt18.Text)
            m2 = 0
            If m1 <> m2 Then
            X = (y01 - y02 - m1 * x01 + m2 * x02) / (m2 - m1)
            y = y01 - m1 * x01 + m1 * X
            If X <= x03 And X >= x01 Then
                mokhtasat1.txt53.Text = X
                mokhtasat1.txt54.Text = y
                mokhtasat1.txt53h.Text = 2
            End If
            End If
            x02 = Val(mokhtasat1.txt17.Text)
            y02 = Val(mokhtasat1.txt18.Text)
            m2 = Math.Tan(Val(mokhtasat1.txt38.Text))
            If m1 <> m2 Then
            X = (y01 - y02 - m1 * x01 + m2 * x02) / (m2 - m1)
            y = y01 - m1 * x01 + m1 * X
            If X <= x03 And X >= x01 Then
                mokhtasat1.txt55.Text = X
                mokhtasat1.txt56.Text = y
                mokhtasat1.txt55h.Text = 2
            End If
            End If

        End If
        ' Count 2 tests only the piece from x = 0 to tt1/tt2 and the piece from there to tt3/tt4,
        ' so tt5 through tt8 are not read.
        If hajm.txt7.Text = 2 Then
            x01 = 0
            y01 = Val(hajm.txt5.Text)
            x03 = Val(hajm.tt1.Text)
            y03 = Val(hajm.tt2.Text)
            m1 = (Val(hajm.tt2.Text) - Val(hajm.txt5.Text)) / (Val(hajm.tt1.Text) - 0)
            x02 = Val(mokhtasat1.txt13.Text)
            y02 = Val(mokhtasat1.txt14.Text)
            m2 = Math.Tan(Val(mokhtasat1.txt40.Text))
            If m1 <> m2 Then
            X = (y01 - y02 - m1 * x01 + m2 * x02) / (m2 - m1)
            y = y01 - m1 * x01 + m1 * X
            If X <= x03 And X >= x01 Then
                mokhtasat1.txt49.Text = X
                mokhtasat1.txt50.Text = y
                mokhtasat1.txt49h.Text = 0
            End If
            End If
            x02 = Val(mokhtasat1.txt13.Text)
            y02 = Val(mokhtasat1.txt14.Text)
            m2 = Math.Tan(Val(mokhtasat1.txt36.Text))
            If m1 <> m2 Then
            X = (y01 - y02 - m1 * x01 + m2 * x02) / (m2 - m1)
            y = y01 - m1 * x01 + m1 * X
            If X <= x03 And X >= x01 Then
                mokhtasat1.txt51.Text = X
                mokhtasat1.txt52.Text = y
                mokhtasat1.txt51h.Text = 0
            End If
            End If
            x02 = Val(mokhtasat1.txt17.Text)
            y02 = Val(mokhtasat1.txt18.Text)
            m2 = 0
            If m1 <> m2 Then
            X = (y01 - y02 - m1 * x01 + m2 * x02) / (m2 - m1)
            y = y01 - m1 * x01 + m1 * X
            If X <= x03 And X >= x01 Then
                mokhtasat1.txt53.Text = X
                mokhtasat1.txt54.Text = y
                mokhtasat1.txt53h.Text = 0
            End If
            End If
            x02 = Val(mokhtasat1.txt17.Text)
            y02 = Val(mokhtasat1.txt18.Text)
            m2 = Math.Tan(Val(mokhtasat1.txt38.Text))
            If m1 <> m2 Then
            X = (y01 - y02 - m1 * x01 + m2 * x02) / (m2 - m1)
            y = y01 - m1 * x01 + m1 * X
            If X <= x03 And X >= x01 Then
                mokhtasat1.txt55.Text = X
                mokhtasat1.txt56.Text = y
                mokhtasat1.txt55h.Text = 0
            End If
            End If
            '*********************************************************
            x01 = Val(hajm.tt1.Text)
            ' Second and last piece here. A crossing it finds replaces the first piece's result
            ' for the same line and is tagged 1.
            y01 = Val(hajm.tt2.Text)
            x03 = Val(hajm.tt3.Text)
            y03 = Val(hajm.tt4.Text)
            m1 = (y03 - y01) / (x03 - x01)
            x02 = Val(mokhtasat1.txt13.Text)
            y02 = Val(mokhtasat1.txt14.Text)
            m2 = Math.Tan(Val(mokhtasat1.txt40.Text))
            If m1 <> m2 Then
            X = (y01 - y02 - m1 * x01 + m2 * x02) / (m2 - m1)
            y = y01 - m1 * x01 + m1 * X
            If X <= x03 And X >= x01 Then
                mokhtasat1.txt49.Text = X
                mokhtasat1.txt50.Text = y
                mokhtasat1.txt49h.Text = 1
            End If
            End If
            x02 = Val(mokhtasat1.txt13.Text)
            y02 = Val(mokhtasat1.txt14.Text)
            m2 = Math.Tan(Val(mokhtasat1.txt36.Text))
            If m1 <> m2 Then
            X = (y01 - y02 - m1 * x01 + m2 * x02) / (m2 - m1)
            y = y01 - m1 * x01 + m1 * X
            If X <= x03 And X >= x01 Then
                mokhtasat1.txt51.Text = X
                mokhtasat1.txt52.Text = y
                mokhtasat1.txt51h.Text = 1
            End If
            End If
            x02 = Val(mokhtasat1.txt17.Text)
            y02 = Val(mokhtasat1.txt18.Text)
            m2 = 0
            If m1 <> m2 Then
            X = (y01 - y02 - m1 * x01 + m2 * x02) / (m2 - m1)
            y = y01 - m1 * x01 + m1 * X
            If X <= x03 And X >= x01 Then
                mokhtasat1.txt53.Text = X
                mokhtasat1.txt54.Text = y
                mokhtasat1.txt53h.Text = 1
            End If
            End If
            x02 = Val(mokhtasat1.txt17.Text)
            y02 = Val(mokhtasat1.txt18.Text)
            m2 = Math.Tan(Val(mokhtasat1.txt38.Text))
            If m1 <> m2 Then
            X = (y01 - y02 - m1 * x01 + m2 * x02) / (m2 - m1)
            y = y01 - m1 * x01 + m1 * X
            If X <= x03 And X >= x01 Then
                mokhtasat1.txt55.Text = X
                mokhtasat1.txt56.Text = y
                mokhtasat1.txt55h.Text = 1
            End If
            End If
            '*********************************************************


        End If
        ' Count 1 tests a single piece, from (0, txt5) to tt1/tt2, against the four lines, and
        ' every result written is tagged 0. A crossing with x beyond tt1 is dropped, and those
        ' boxes stay as they were.
        If hajm.txt7.Text = 1 Then
            x01 = 0
            y01 = Val(hajm.txt5.Text)
            x03 = Val(hajm.tt1.Text)
            y03 = Val(hajm.tt2.Text)
            m1 = (Val(hajm.tt2.Text) - Val(hajm.txt5.Text)) / (Val(hajm.tt1.Text) - 0)
            x02 = Val(mokhtasat1.txt13.Text)
            y02 = Val(mokhtasat1.txt14.Text)
            m2 = Math.Tan(Val(mokhtasat1.txt40.Text))
            If m1 <> m2 Then
            X = (y01 - y02 - m1 * x01 + m2 * x02) / (m2 - m1)
            y = y01 - m1 * x01 + m1 * X
            If X <= x03 And X >= x01 Then
                mokhtasat1.txt49.Text = X
                mokhtasat1.txt50.Text = y
                mokhtasat1.txt49h.Text = 0
            End If
            End If
            x02 = Val(mokhtasat1.txt13.Text)
            y02 = Val(mokhtasat1.txt14.Text)
            m2 = Math.Tan(Val(mokhtasat1.txt36.Text))
            If m1 <> m2 Then
            X = (y01 - y02 - m1 * x01 + m2 * x02) / (m2 - m1)
            y = y01 - m1 * x01 + m1 * X
            If X <= x03 And X >= x01 Then
                mokhtasat1.txt51.Text = X
                mokhtasat1.txt52.Text = y
                mokhtasat1.txt51h.Text = 0
            End If
            End If
            x02 = Val(mokhtasat1.txt17.Text)
            y02 = Val(mokhtasat1.txt18.Text)
            m2 = 0
            If m1 <> m2 Then
            X = (y01 - y02 - m1 * x01 + m2 * x02) / (m2 - m1)
            y = y01 - m1 * x01 + m1 * X
            If X <= x03 And X >= x01 Then
                mokhtasat1.txt53.Text = X
                mokhtasat1.txt54.Text = y
                mokhtasat1.txt53h.Text = 0
            End If
            End If
            x02 = Val(mokhtasat1.txt17.Text)
            y02 = Val(mokhtasat1.txt18.Text)
            m2 = Math.Tan(Val(mokhtasat1.txt38.Text))
            If m1 <> m2 Then
            X = (y01 - y02 - m1 * x01 + m2 * x02) / (m2 - m1)
            y = y01 - m1 * x01 + m1 * X
            ' This is the last test in the method. After it, each of the four result groups holds
            ' the crossing from the highest-numbered piece that produced one during this call, or
            ' else its earlier text.
            If X <= x03 And X >= x01 Then
                mokhtasat1.txt55.Text = X
                mokhtasat1.txt56.Text = y
                mokhtasat1.txt55h.Text = 0
            End If
            End If

        End If

    End Sub
End Module
