' Builds two closed outlines from coordinate text boxes on mokhtasat1 and hajm, hands each to the
' masahat form, and turns the two values it returns into the Fill and Cut totals reported under
' the label "A". The chap outline takes its count of extra hajm points from mokhtasat1.txt41h, or
' from hajm.txt6 when txt41h is empty; the rast outline likewise uses txt51h or hajm.txt7. Every
' branch fills the module-level x/y variables, writes them into masahat's tx/ty boxes between
' pakk1 and pakk2, calls draw1_masahat and then reads masahat.Text1. The totals are rounded,
' listed on hajm and drawn as two text entities into draw1's drawing.
Partial Module Mmasahat
    ''' <summary>
    ''' Takes no parameters and returns nothing: input comes from controls on mokhtasat1 and hajm,
    ''' output goes to module variables, hajm's controls and the draw1 drawing. At most one chap
    ''' branch and one rast branch run per call. Each side's result is copied out of masahat.Text1
    ''' right after its draw1_masahat call, before any later branch reuses the same masahat boxes,
    ''' so that read-then-reuse order must be kept if branches are moved.
    ''' </summary>
    Public Sub halate1()

        ' Only the cut accumulators are zeroed here, at the start of each call, so the Cut total
        ' summed near the end does not start from values left by a previous call.
        SCutchap = 0
        SCutrast = 0
        ' Receives each handle returned by CadAddText so the colour can be set on that same text
        ' entity.
        Dim a As Object


        ' An empty txt41h selects the hajm.txt6 path for the chap outline; any other text in
        ' txt41h skips this whole block and leaves the choice to the string tests further down.
        If mokhtasat1.txt41h.Text = "" Then
            ' Val reads the leading number of txt6, so "1", " 1" and "1m" all select this branch,
            ' while an empty box gives 0 and selects none of the branches 1 through 8.
            If Val(hajm.txt6.Text) = 1 Then 'pase az mokhtasat1 hajm in halat ra dark mikonad
                ' The vertex count is the number of hajm points plus six fixed points, five from
                ' mokhtasat1 before them and one closing point after; here 1 + 6 = 7.
                nchap1 = 7
                ' The first vertex comes from txt1/txt2 in every branch on both sides, so the chap
                ' and rast outlines share this starting point.
                x1 = mokhtasat1.txt1.Text
                y1 = mokhtasat1.txt2.Text
                ' Vertices two to four come from txt3 through txt8; the rast branches read txt11
                ' through txt16 in the same slots.
                x2 = mokhtasat1.txt3.Text
                y2 = mokhtasat1.txt4.Text
                X3 = mokhtasat1.txt5.Text
                Y3 = mokhtasat1.txt6.Text
                x4 = mokhtasat1.txt7.Text
                y4 = mokhtasat1.txt8.Text
                ' The fifth vertex is txt41/txt42, and the hajm points follow right after it.
                x5 = mokhtasat1.txt41.Text
                y5 = mokhtasat1.txt42.Text
                ' Val turns the text into a number before the minus sign is applied, so t1 holding
                ' "4.5" gives x6 = -4.5 and a non-numeric text gives 0; the rast branches leave
                ' their tt values unnegated.
                x6 = -Val(hajm.t1.Text)
                ' The y value is assigned straight from the text with no Val call, unlike x6.
                y6 = hajm.t2.Text
                ' The last vertex is txt19/txt20 in every branch, closing the outline after the
                ' hajm points; with count 1 it lands in slot 7.
                x7 = mokhtasat1.txt19.Text
                y7 = mokhtasat1.txt20.Text
                ' pakk1 runs before any tx/ty box is written and pakk2 after all of them, and only
                ' then draw1_masahat; new box assignments belong between these two calls.
                masahat.pakk1()
                ' Text2 receives the vertex count, 7 here, matching the number of tx/ty pairs
                ' written below; a branch that adds or drops a point must change nchap1 with it.
                masahat.Text2.Text = nchap1
                masahat.tx1.Text = x1
                masahat.ty1.Text = y1
                masahat.tx2.Text = x2
                masahat.ty2.Text = y2
                masahat.tx3.Text = X3
                masahat.ty3.Text = Y3
                masahat.tx4.Text = x4
                masahat.ty4.Text = y4
                masahat.tx5.Text = x5
                masahat.ty5.Text = y5
                masahat.tx6.Text = x6
                masahat.ty6.Text = y6
                masahat.tx7.Text = x7
                masahat.ty7.Text = y7
                masahat.pakk2()
                ' Runs on the boxes just filled; its value is read from Text1 two lines later.
                masahat.draw1_masahat()
                ' kadr is called only in the chap branches, between drawing and reading the
                ' result; the rast branches skip it.
                kadr()
                ' The chap result is taken from masahat.Text1 at once, because a rast branch later
                ' in this call runs pakk1 again, rewrites the same tx/ty boxes and calls
                ' draw1_masahat again.
                SFillchap = masahat.Text1.Text
            End If

            ' Count 2 adds one more hajm point, and the hajm pairs are listed from the highest
            ' index down: t3/t4 becomes vertex 6 and t1/t2 vertex 7 before the outline closes at
            ' txt19/txt20.
            If Val(hajm.txt6.Text) = 2 Then 'pase az mokhtasat1 hajm in halat ra dark mikonad
                ' 2 + 6 = 8 vertices, so Text2 gets 8 and tx8/ty8 are written.
                nchap1 = 8
                x1 = mokhtasat1.txt1.Text
                y1 = mokhtasat1.txt2.Text
                x2 = mokhtasat1.txt3.Text
                y2 = mokhtasat1.txt4.Text
                X3 = mokhtasat1.txt5.Text
                Y3 = mokhtasat1.txt6.Text
                x4 = mokhtasat1.txt7.Text
                y4 = mokhtasat1.txt8.Text
                x5 = mokhtasat1.txt41.Text
                y5 = mokhtasat1.txt42.Text
                ' For a count n on the chap side, vertex 5 + k takes the pair
                ' t(2n-2k+1)/t(2n-2k+2); with n = 2 and k = 1 that is t3/t4, and with k = 2 it is
                ' t1/t2.
                x6 = -Val(hajm.t3.Text)
                y6 = hajm.t4.Text
                x7 = -Val(hajm.t1.Text)
                y7 = hajm.t2.Text
                ' The closing point moves to slot 8, so x8/y8 now hold txt19/txt20 instead of a
                ' hajm point.
                x8 = mokhtasat1.txt19.Text
                y8 = mokhtasat1.txt20.Text
                masahat.pakk1()
                masahat.Text2.Text = nchap1
                masahat.tx1.Text = x1
                masahat.ty1.Text = y1
                masahat.tx2.Text = x2
                masahat.ty2.Text = y2
                masahat.tx3.Text = X3
                masahat.ty3.Text = Y3
                masahat.tx4.Text = x4
                masahat.ty4.Text = y4
                masahat.tx5.Text = x5
                masahat.ty5.Text = y5
                masahat.tx6.Text = x6
                masahat.ty6.Text = y6
                masahat.tx7.Text = x7
                masahat.ty7.Text = y7
                masahat.tx8.Text = x8
                masahat.ty8.Text = y8
                masahat.pakk2()
                masahat.draw1_masahat()
                kadr()
                SFillchap = masahat.Text1.Text
            End If

            ' Count 3: vertices 6, 7 and 8 are t5/t6, t3/t4 and t1/t2, and txt19/txt20 becomes
            ' vertex 9.
            If Val(hajm.txt6.Text) = 3 Then 'pase az mokhtasat1 hajm in halat ra dark mikonad
                ' 3 + 6 = 9 vertices.
                nchap1 = 9
                x1 = mokhtasat1.txt1.Text
                y1 = mokhtasat1.txt2.Text
                x2 = mokhtasat1.txt3.Text
                y2 = mokhtasat1.txt4.Text
                X3 = mokhtasat1.txt5.Text
                Y3 = mokhtasat1.txt6.Text
                x4 = mokhtasat1.txt7.Text
                y4 = mokhtasat1.txt8.Text
                x5 = mokhtasat1.txt41.Text
                y5 = mokhtasat1.txt42.Text
                ' For example t5 "12" and t6 "3.2" give vertex 6 as x6 = -12 with y6 taken from
                ' the text "3.2".
                x6 = -Val(hajm.t5.Text)
                y6 = hajm.t6.Text
                x7 = -Val(hajm.t3.Text)
                y7 = hajm.t4.Text
                x8 = -Val(hajm.t1.Text)
                y8 = hajm.t2.Text
                ' Only x1 through x9 are assigned here; x10 and above keep whatever an earlier
                ' branch or call stored, and only tx1 through tx9 are written from them.
                x9 = mokhtasat1.txt19.Text
                y9 = mokhtasat1.txt20.Text
                masahat.pakk1()
                masahat.Text2.Text = nchap1
                masahat.tx1.Text = x1
                masahat.ty1.Text = y1
                masahat.tx2.Text = x2
                masahat.ty2.Text = y2
                masahat.tx3.Text = X3
                masahat.ty3.Text = Y3
                masahat.tx4.Text = x4
                masahat.ty4.Text = y4
                masahat.tx5.Text = x5
                masahat.ty5.Text = y5
                masahat.tx6.Text = x6
                masahat.ty6.Text = y6
                masahat.tx7.Text = x7
                masahat.ty7.Text = y7
                masahat.tx8.Text = x8
                masahat.ty8.Text = y8
                masahat.tx9.Text = x9
                masahat.ty9.Text = y9
                masahat.pakk2()
                masahat.draw1_masahat()
                kadr()
                SFillchap = masahat.Text1.Text
            End If
            ' Count 4: the hajm pairs run from t7/t8 down to t1/t2 as vertices 6 to 9, giving 10
            ' vertices.
            If Val(hajm.txt6.Text) = 4 Then 'pase az mokhtasat1 hajm in halat ra dark mikonad
                nchap1 = 10
                x1 = mokhtasat1.txt1.Text
                y1 = mokhtasat1.txt2.Text
                x2 = mokhtasat1.txt3.Text
                y2 = mokhtasat1.txt4.Text
                X3 = mokhtasat1.txt5.Text
                Y3 = mokhtasat1.txt6.Text
                x4 = mokhtasat1.txt7.Text
                y4 = mokhtasat1.txt8.Text
                x5 = mokhtasat1.txt41.Text
                y5 = mokhtasat1.txt42.Text
                ' By the rule above, n = 4 and k = 1 give t7/t8 as the first hajm vertex.
                x6 = -Val(hajm.t7.Text)
                y6 = hajm.t8.Text
                x7 = -Val(hajm.t5.Text)
                y7 = hajm.t6.Text
                x8 = -Val(hajm.t3.Text)
                y8 = hajm.t4.Text
                x9 = -Val(hajm.t1.Text)
                y9 = hajm.t2.Text
                ' The closing point sits in slot 10, written to tx10/ty10 below.
                x10 = mokhtasat1.txt19.Text
                y10 = mokhtasat1.txt20.Text
                masahat.pakk1()
                masahat.Text2.Text = nchap1
                masahat.tx1.Text = x1
                masahat.ty1.Text = y1
                masahat.tx2.Text = x2
                masahat.ty2.Text = y2
                masahat.tx3.Text = X3
                masahat.ty3.Text = Y3
                masahat.tx4.Text = x4
                masahat.ty4.Text = y4
                masahat.tx5.Text = x5
                masahat.ty5.Text = y5
                masahat.tx6.Text = x6
                masahat.ty6.Text = y6
                masahat.tx7.Text = x7
                masahat.ty7.Text = y7
                masahat.tx8.Text = x8
                masahat.ty8.Text = y8
                masahat.tx9.Text = x9
                masahat.ty9.Text = y9
                masahat.tx10.Text = x10
                masahat.ty10.Text = y10
                masahat.pakk2()
                masahat.draw1_masahat()
                kadr()
                SFillchap = masahat.Text1.Text
            End If

            ' Count 5: five hajm pairs from t9/t10 down to t1/t2, 11 vertices in all.
            If Val(hajm.txt6.Text) = 5 Then 'pase az mokhtasat1 hajm in halat ra dark mikonad
                nchap1 = 11
                x1 = mokhtasat1.txt1.Text
                y1 = mokhtasat1.txt2.Text
                x2 = mokhtasat1.txt3.Text
                y2 = mokhtasat1.txt4.Text
                X3 = mokhtasat1.txt5.Text
                Y3 = mokhtasat1.txt6.Text
                x4 = mokhtasat1.txt7.Text
                y4 = mokhtasat1.txt8.Text
                x5 = mokhtasat1.txt41.Text
                y5 = mokhtasat1.txt42.Text
                ' t9/t10 are read only when the count is 5 or more.
                x6 = -Val(hajm.t9.Text)
                y6 = hajm.t10.Text
                x7 = -Val(hajm.t7.Text)
                y7 = hajm.t8.Text
                x8 = -Val(hajm.t5.Text)
                y8 = hajm.t6.Text
                x9 = -Val(hajm.t3.Text)
                y9 = hajm.t4.Text
                x10 = -Val(hajm.t1.Text)
                y10 = hajm.t2.Text
                ' Closing point in slot 11.
                x11 = mokhtasat1.txt19.Text
                y11 = mokhtasat1.txt20.Text
                masahat.pakk1()
                masahat.Text2.Text = nchap1
                masahat.tx1.Text = x1
                masahat.ty1.Text = y1
                masahat.tx2.Text = x2
                masahat.ty2.Text = y2
                masahat.tx3.Text = X3
                masahat.ty3.Text = Y3
                masahat.tx4.Text = x4
                masahat.ty4.Text = y4
                masahat.tx5.Text = x5
                masahat.ty5.Text = y5
                masahat.tx6.Text = x6
                masahat.ty6.Text = y6
                masahat.tx7.Text = x7
                masahat.ty7.Text = y7
                masahat.tx8.Text = x8
                masahat.ty8.Text = y8
                masahat.tx9.Text = x9
                masahat.ty9.Text = y9
                masahat.tx10.Text = x10
                masahat.ty10.Text = y10
                masahat.tx11.Text = x11
                masahat.ty11.Text = y11
                masahat.pakk2()
                masahat.draw1_masahat()
                kadr()
                SFillchap = masahat.Text1.Text
            End If

            ' Count 6: six hajm pairs from t11/t12 down, 12 vertices.
            If Val(hajm.txt6.Text) = 6 Then 'pase az mokhtasat1 hajm in halat ra dark mikonad
                nchap1 = 12
                x1 = mokhtasat1.txt1.Text
                y1 = mokhtasat1.txt2.Text
                x2 = mokhtasat1.txt3.Text
                y2 = mokhtasat1.txt4.Text
                X3 = mokhtasat1.txt5.Text
                Y3 = mokhtasat1.txt6.Text
                x4 = mokhtasat1.txt7.Text
                y4 = mokhtasat1.txt8.Text
                x5 = mokhtasat1.txt41.Text
                y5 = mokhtasat1.txt42.Text
                ' t11/t12 are read only when the count is 6 or more; for smaller counts these
                ' boxes are ignored.
                x6 = -Val(hajm.t11.Text)
                y6 = hajm.t12.Text
                x7 = -Val(hajm.t9.Text)
                y7 = hajm.t10.Text
                x8 = -Val(hajm.t7.Text)
                y8 = hajm.t8.Text
                x9 = -Val(hajm.t5.Text)
                y9 = hajm.t6.Text
                x10 = -Val(hajm.t3.Text)
                y10 = hajm.t4.Text
                x11 = -Val(hajm.t1.Text)
                y11 = hajm.t2.Text
                ' Closing point in slot 12.
                x12 = mokhtasat1.txt19.Text
                y12 = mokhtasat1.txt20.Text
                masahat.pakk1()
                masahat.Text2.Text = nchap1
                masahat.tx1.Text = x1
                masahat.ty1.Text = y1
                masahat.tx2.Text = x2
                masahat.ty2.Text = y2
                masahat.tx3.Text = X3
                masahat.ty3.Text = Y3
                masahat.tx4.Text = x4
                masahat.ty4.Text = y4
                masahat.tx5.Text = x5
                masahat.ty5.Text = y5
                masahat.tx6.Text = x6
                masahat.ty6.Text = y6
                masahat.tx7.Text = x7
                masahat.ty7.Text = y7
                masahat.tx8.Text = x8
                masahat.ty8.Text = y8
                masahat.tx9.Text = x9
                masahat.ty9.Text = y9
                masahat.tx10.Text = x10
                masahat.ty10.Text = y10
                masahat.tx11.Text = x11
                masahat.ty11.Text = y11
                masahat.tx12.Text = x12
                masahat.ty12.Text = y12
                masahat.pakk2()
                masahat.draw1_masahat()
                kadr()
                SFillchap = masahat.Text1.Text
            End If

            ' Count 7: 13 vertices, with t13/t14 as vertex 6.
            If Val(hajm.txt6.Text) = 7 Then 'pase az mokhtasat1 hajm in halat ra dark mikonad
                nchap1 = 13
                x1 = mokhtasat1.txt1.Text
                y1 = mokhtasat1.txt2.Text
                x2 = mokhtasat1.txt3.Text
                y2 = mokhtasat1.txt4.Text
                X3 = mokhtasat1.txt5.Text
                Y3 = mokhtasat1.txt6.Text
                x4 = mokhtasat1.txt7.Text
                y4 = mokhtasat1.txt8.Text
                x5 = mokhtasat1.txt41.Text
                y5 = mokhtasat1.txt42.Text
                ' t13/t14 are read only for counts 7 and 8.
                x6 = -Val(hajm.t13.Text)
                y6 = hajm.t14.Text
                x7 = -Val(hajm.t11.Text)
                y7 = hajm.t12.Text
                x8 = -Val(hajm.t9.Text)
                y8 = hajm.t10.Text
                x9 = -Val(hajm.t7.Text)
                y9 = hajm.t8.Text
                x10 = -Val(hajm.t5.Text)
                y10 = hajm.t6.Text
                x11 = -Val(hajm.t3.Text)
                y11 = hajm.t4.Text
                x12 = -Val(hajm.t1.Text)
                y12 = hajm.t2.Text
                ' Closing point in slot 13.
                x13 = mokhtasat1.txt19.Text
                y13 = mokhtasat1.txt20.Text
                masahat.pakk1()
                masahat.Text2.Text = nchap1
                masahat.tx1.Text = x1
                masahat.ty1.Text = y1
                masahat.tx2.Text = x2
                masahat.ty2.Text = y2
                masahat.tx3.Text = X3
                masahat.ty3.Text = Y3
                masahat.tx4.Text = x4
                masahat.ty4.Text = y4
                masahat.tx5.Text = x5
                masahat.ty5.Text = y5
                masahat.tx6.Text = x6
                masahat.ty6.Text = y6
                masahat.tx7.Text = x7
                masahat.ty7.Text = y7
                masahat.tx8.Text = x8
                masahat.ty8.Text = y8
                masahat.tx9.Text = x9
                masahat.ty9.Text = y9
                masahat.tx10.Text = x10
                masahat.ty10.Text = y10
                masahat.tx11.Text = x11
                masahat.ty11.Text = y11
                masahat.tx12.Text = x12
                masahat.ty12.Text = y12
                masahat.tx13.Text = x13
                masahat.ty13.Text = y13
                masahat.pakk2()
                masahat.draw1_masahat()
                kadr()
                SFillchap = masahat.Text1.Text
            End If

            ' Count 8 is the largest handled, and the string tests on txt41h further down stop at
            ' "7", so a count of 8 can reach the chap side only through hajm.txt6.
            If Val(hajm.txt6.Text) = 8 Then 'pase az mokhtasat1 hajm in halat ra dark mikonad
                ' 8 + 6 = 14, which uses every tx/ty pair up to tx14/ty14.
                nchap1 = 14
                x1 = mokhtasat1.txt1.Text
                y1 = mokhtasat1.txt2.Text
                x2 = mokhtasat1.txt3.Text
                y2 = mokhtasat1.txt4.Text
                X3 = mokhtasat1.txt5.Text
                Y3 = mokhtasat1.txt6.Text
                x4 = mokhtasat1.txt7.Text
                y4 = mokhtasat1.txt8.Text
                x5 = mokhtasat1.txt41.Text
                y5 = mokhtasat1.txt42.Text
                ' t15/t16 are read only in this branch.
                x6 = -Val(hajm.t15.Text)
                y6 = hajm.t16.Text
                x7 = -Val(hajm.t13.Text)
                y7 = hajm.t14.Text
                x8 = -Val(hajm.t11.Text)
                y8 = hajm.t12.Text
                x9 = -Val(hajm.t9.Text)
                y9 = hajm.t10.Text
                x10 = -Val(hajm.t7.Text)
                y10 = hajm.t8.Text
                x11 = -Val(hajm.t5.Text)
                y11 = hajm.t6.Text
                x12 = -Val(hajm.t3.Text)
                y12 = hajm.t4.Text
                x13 = -Val(hajm.t1.Text)
                y13 = hajm.t2.Text
                ' Closing point in slot 14, the highest slot written on either side.
                x14 = mokhtasat1.txt19.Text
                y14 = mokhtasat1.txt20.Text
                masahat.pakk1()
                masahat.Text2.Text = nchap1
                masahat.tx1.Text = x1
                masahat.ty1.Text = y1
                masahat.tx2.Text = x2
                masahat.ty2.Text = y2
                masahat.tx3.Text = X3
                masahat.ty3.Text = Y3
                masahat.tx4.Text = x4
                masahat.ty4.Text = y4
                masahat.tx5.Text = x5
                masahat.ty5.Text = y5
                masahat.tx6.Text = x6
                masahat.ty6.Text = y6
                masahat.tx7.Text = x7
                masahat.ty7.Text = y7
                masahat.tx8.Text = x8
                masahat.ty8.Text = y8
                masahat.tx9.Text = x9
                masahat.ty9.Text = y9
                masahat.tx10.Text = x10
                masahat.ty10.Text = y10
                masahat.tx11.Text = x11
                masahat.ty11.Text = y11
                masahat.tx12.Text = x12
                masahat.ty12.Text = y12
                masahat.tx13.Text = x13
                masahat.ty13.Text = y13
                masahat.tx14.Text = x14
                masahat.ty14.Text = y14
                masahat.pakk2()
                masahat.draw1_masahat()
                kadr()
                ' As in every chap branch, the result is copied before any rast branch can reuse
                ' the masahat boxes.
                SFillchap = masahat.Text1.Text

            End If
        End If

        ' An empty txt51h hands the rast count to hajm.txt7; this block does not depend on the
        ' chap block above, so both sides can run in the same call.
        If mokhtasat1.txt51h.Text = "" Then
            ' As with txt6, Val reads the leading number of txt7, so 1 through 8 select a branch
            ' and an empty or non-numeric box selects none.
            If Val(hajm.txt7.Text) = 1 Then 'pase az mokhtasat1 hajm in halat ra dark mikonad
                ' nrast1 = 1 + 6 = 7.
                nrast1 = 7
                x1 = mokhtasat1.txt1.Text
                y1 = mokhtasat1.txt2.Text
                ' After the shared vertex 1, the rast outline takes txt11 through txt16 for
                ' vertices 2 to 4.
                x2 = mokhtasat1.txt11.Text
                y2 = mokhtasat1.txt12.Text
                X3 = mokhtasat1.txt13.Text
                Y3 = mokhtasat1.txt14.Text
                x4 = mokhtasat1.txt15.Text
                y4 = mokhtasat1.txt16.Text
                ' txt51/txt52 fill vertex 5 on the rast side, where the chap side uses
                ' txt41/txt42.
                x5 = mokhtasat1.txt51.Text
                y5 = mokhtasat1.txt52.Text
                ' Unlike the chap side the x value is not negated: tt1 holding "4.5" gives x6 =
                ' 4.5.
                x6 = Val(hajm.tt1.Text)
                y6 = hajm.tt2.Text
                x7 = mokhtasat1.txt19.Text
                y7 = mokhtasat1.txt20.Text
                masahat.pakk1()
                ' Text2 gets the rast vertex count; pakk1 just above runs first, as it does before
                ' every outline.
                masahat.Text2.Text = nrast1
                masahat.tx1.Text = x1
                masahat.ty1.Text = y1
                masahat.tx2.Text = x2
                masahat.ty2.Text = y2
                masahat.tx3.Text = X3
                masahat.ty3.Text = Y3
                masahat.tx4.Text = x4
                masahat.ty4.Text = y4
                masahat.tx5.Text = x5
                masahat.ty5.Text = y5
                masahat.tx6.Text = x6
                masahat.ty6.Text = y6
                masahat.tx7.Text = x7
                masahat.ty7.Text = y7
                masahat.pakk2()
                ' No kadr call on the rast side; draw1_masahat is followed directly by reading the
                ' result.
                masahat.draw1_masahat()
                ' SFillrast is captured before any later branch reruns masahat.
                SFillrast = masahat.Text1.Text
            End If

            ' Count 2 on the rast side: tt3/tt4 then tt1/tt2 as vertices 6 and 7, 8 vertices in
            ' total.
            If Val(hajm.txt7.Text) = 2 Then 'pase az mokhtasat1 hajm in halat ra dark mikonad
                nrast1 = 8
                x1 = mokhtasat1.txt1.Text
                y1 = mokhtasat1.txt2.Text
                x2 = mokhtasat1.txt11.Text
                y2 = mokhtasat1.txt12.Text
                X3 = mokhtasat1.txt13.Text
                Y3 = mokhtasat1.txt14.Text
                x4 = mokhtasat1.txt15.Text
                y4 = mokhtasat1.txt16.Text
                x5 = mokhtasat1.txt51.Text
                y5 = mokhtasat1.txt52.Text
                ' Rast rule: vertex 5 + k takes tt(2n-2k+1)/tt(2n-2k+2); n = 2 and k = 1 give
                ' tt3/tt4.
                x6 = Val(hajm.tt3.Text)
                y6 = hajm.tt4.Text
                x7 = Val(hajm.tt1.Text)
                y7 = hajm.tt2.Text
                x8 = mokhtasat1.txt19.Text
                y8 = mokhtasat1.txt20.Text
                masahat.pakk1()
                masahat.Text2.Text = nrast1
                masahat.tx1.Text = x1
                masahat.ty1.Text = y1
                masahat.tx2.Text = x2
                masahat.ty2.Text = y2
                masahat.tx3.Text = X3
                masahat.ty3.Text = Y3
                masahat.tx4.Text = x4
                masahat.ty4.Text = y4
                masahat.tx5.Text = x5
                masahat.ty5.Text = y5
                masahat.tx6.Text = x6
                masahat.ty6.Text = y6
                masahat.tx7.Text = x7
                masahat.ty7.Text = y7
                masahat.tx8.Text = x8
                masahat.ty8.Text = y8
                masahat.pakk2()
                masahat.draw1_masahat()
                SFillrast = masahat.Text1.Text
            End If

            ' Count 3: tt5/tt6, tt3/tt4 and tt1/tt2, then txt19/txt20 as vertex 9.
            If Val(hajm.txt7.Text) = 3 Then 'pase az mokhtasat1 hajm in halat ra dark mikonad
                nrast1 = 9
                x1 = mokhtasat1.txt1.Text
                y1 = mokhtasat1.txt2.Text
                x2 = mokhtasat1.txt11.Text
                y2 = mokhtasat1.txt12.Text
                X3 = mokhtasat1.txt13.Text
                Y3 = mokhtasat1.txt14.Text
                x4 = mokhtasat1.txt15.Text
                y4 = mokhtasat1.txt16.Text
                x5 = mokhtasat1.txt51.Text
                y5 = mokhtasat1.txt52.Text
                ' For example tt5 "12" gives x6 = 12, where t5 "12" on the chap side gives -12.
                x6 = Val(hajm.tt5.Text)
                y6 = hajm.tt6.Text
                x7 = Val(hajm.tt3.Text)
                y7 = hajm.tt4.Text
                x8 = Val(hajm.tt1.Text)
                y8 = hajm.tt2.Text
                x9 = mokhtasat1.txt19.Text
                y9 = mokhtasat1.txt20.Text
                masahat.pakk1()
                masahat.Text2.Text = nrast1
                masahat.tx1.Text = x1
                masahat.ty1.Text = y1
                masahat.tx2.Text = x2
                masahat.ty2.Text = y2
                masahat.tx3.Text = X3
                masahat.ty3.Text = Y3
                masahat.tx4.Text = x4
                masahat.ty4.Text = y4
                masahat.tx5.Text = x5
                masahat.ty5.Text = y5
                masahat.tx6.Text = x6
                masahat.ty6.Text = y6
                masahat.tx7.Text = x7
                masahat.ty7.Text = y7
                masahat.tx8.Text = x8
                masahat.ty8.Text = y8
                masahat.tx9.Text = x9
                masahat.ty9.Text = y9
                masahat.pakk2()
                masahat.draw1_masahat()
                SFillrast = masahat.Text1.Text
            End If
            ' Count 4: 10 vertices, with tt7/tt8 as vertex 6.
            If Val(hajm.txt7.Text) = 4 Then 'pase az mokhtasat1 hajm in halat ra dark mikonad
                nrast1 = 10
                x1 = mokhtasat1.txt1.Text
                y1 = mokhtasat1.txt2.Text
                x2 = mokhtasat1.txt11.Text
                y2 = mokhtasat1.txt12.Text
                X3 = mokhtasat1.txt13.Text
                Y3 = mokhtasat1.txt14.Text
                x4 = mokhtasat1.txt15.Text
                y4 = mokhtasat1.txt16.Text
                x5 = mokhtasat1.txt51.Text
                y5 = mokhtasat1.txt52.Text
                x6 = Val(hajm.tt7.Text)
                y6 = hajm.tt8.Text
                x7 = Val(hajm.tt5.Text)
                y7 = hajm.tt6.Text
                x8 = Val(hajm.tt3.Text)
                y8 = hajm.tt4.Text
                x9 = Val(hajm.tt1.Text)
                y9 = hajm.tt2.Text
                x10 = mokhtasat1.txt19.Text
                y10 = mokhtasat1.txt20.Text
                masahat.pakk1()
                masahat.Text2.Text = nrast1
                masahat.tx1.Text = x1
                masahat.ty1.Text = y1
                masahat.tx2.Text = x2
                masahat.ty2.Text = y2
                masahat.tx3.Text = X3
                masahat.ty3.Text = Y3
                masahat.tx4.Text = x4
                masahat.ty4.Text = y4
                masahat.tx5.Text = x5
                masahat.ty5.Text = y5
                masahat.tx6.Text = x6
                masahat.ty6.Text = y6
                masahat.tx7.Text = x7
                masahat.ty7.Text = y7
                masahat.tx8.Text = x8
                masahat.ty8.Text = y8
                masahat.tx9.Text = x9
                masahat.ty9.Text = y9
                masahat.tx10.Text = x10
                masahat.ty10.Text = y10
                masahat.pakk2()
                masahat.draw1_masahat()
                SFillrast = masahat.Text1.Text
            End If

            ' Count 5: 11 vertices, with tt9/tt10 as vertex 6.
            If Val(hajm.txt7.Text) = 5 Then 'pase az mokhtasat1 hajm in halat ra dark mikonad
                nrast1 = 11
                x1 = mokhtasat1.txt1.Text
                y1 = mokhtasat1.txt2.Text
                x2 = mokhtasat1.txt11.Text
                y2 = mokhtasat1.txt12.Text
                X3 = mokhtasat1.txt13.Text
                Y3 = mokhtasat1.txt14.Text
                x4 = mokhtasat1.txt15.Text
                y4 = mokhtasat1.txt16.Text
                x5 = mokhtasat1.txt51.Text
                y5 = mokhtasat1.txt52.Text
                x6 = Val(hajm.tt9.Text)
                y6 = hajm.tt10.Text
                x7 = Val(hajm.tt7.Text)
                y7 = hajm.tt8.Text
                x8 = Val(hajm.tt5.Text)
                y8 = hajm.tt6.Text
                x9 = Val(hajm.tt3.Text)
                y9 = hajm.tt4.Text
                x10 = Val(hajm.tt1.Text)
                y10 = hajm.tt2.Text
                x11 = mokhtasat1.txt19.Text
                y11 = mokhtasat1.txt20.Text
                masahat.pakk1()
                masahat.Text2.Text = nrast1
                masahat.tx1.Text = x1
                masahat.ty1.Text = y1
                masahat.tx2.Text = x2
                masahat.ty2.Text = y2
                masahat.tx3.Text = X3
                masahat.ty3.Text = Y3
                masahat.tx4.Text = x4
                masahat.ty4.Text = y4
                masahat.tx5.Text = x5
                masahat.ty5.Text = y5
                masahat.tx6.Text = x6
                masahat.ty6.Text = y6
                masahat.tx7.Text = x7
                masahat.ty7.Text = y7
                masahat.tx8.Text = x8
                masahat.ty8.Text = y8
                masahat.tx9.Text = x9
                masahat.ty9.Text = y9
                masahat.tx10.Text = x10
                masahat.ty10.Text = y10
                masahat.tx11.Text = x11
                masahat.ty11.Text = y11
                masahat.pakk2()
                masahat.draw1_masahat()
                SFillrast = masahat.Text1.Text
            End If

            ' Count 6: 12 vertices, with tt11/tt12 as vertex 6.
            If Val(hajm.txt7.Text) = 6 Then 'pase az mokhtasat1 hajm in halat ra dark mikonad
                nrast1 = 12
                x1 = mokhtasat1.txt1.Text
                y1 = mokhtasat1.txt2.Text
                x2 = mokhtasat1.txt11.Text
                y2 = mokhtasat1.txt12.Text
                X3 = mokhtasat1.txt13.Text
                Y3 = mokhtasat1.txt14.Text
                x4 = mokhtasat1.txt15.Text
                y4 = mokhtasat1.txt16.Text
                x5 = mokhtasat1.txt51.Text
                y5 = mokhtasat1.txt52.Text
                x6 = Val(hajm.tt11.Text)
                y6 = hajm.tt12.Text
                x7 = Val(hajm.tt9.Text)
                y7 = hajm.tt10.Text
                x8 = Val(hajm.tt7.Text)
                y8 = hajm.tt8.Text
                x9 = Val(hajm.tt5.Text)
                y9 = hajm.tt6.Text
                x10 = Val(hajm.tt3.Text)
                y10 = hajm.tt4.Text
                x11 = Val(hajm.tt1.Text)
                y11 = hajm.tt2.Text
                x12 = mokhtasat1.txt19.Text
                y12 = mokhtasat1.txt20.Text
                masahat.pakk1()
                masahat.Text2.Text = nrast1
                masahat.tx1.Text = x1
                masahat.ty1.Text = y1
                masahat.tx2.Text = x2
                masahat.ty2.Text = y2
                masahat.tx3.Text = X3
                masahat.ty3.Text = Y3
                masahat.tx4.Text = x4
                masahat.ty4.Text = y4
                masahat.tx5.Text = x5
                masahat.ty5.Text = y5
                masahat.tx6.Text = x6
                masahat.ty6.Text = y6
                masahat.tx7.Text = x7
                masahat.ty7.Text = y7
                masahat.tx8.Text = x8
                masahat.ty8.Text = y8
                masahat.tx9.Text = x9
                masahat.ty9.Text = y9
                masahat.tx10.Text = x10
                masahat.ty10.Text = y10
                masahat.tx11.Text = x11
                masahat.ty11.Text = y11
                masahat.tx12.Text = x12
                masahat.ty12.Text = y12
                masahat.pakk2()
                masahat.draw1_masahat()
                SFillrast = masahat.Text1.Text
            End If

            ' Count 7: 13 vertices, with tt13/tt14 as vertex 6.
            If Val(hajm.txt7.Text) = 7 Then 'pase az mokhtasat1 hajm in halat ra dark mikonad
                nrast1 = 13
                x1 = mokhtasat1.txt1.Text
                y1 = mokhtasat1.txt2.Text
                x2 = mokhtasat1.txt11.Text
                y2 = mokhtasat1.txt12.Text
                X3 = mokhtasat1.txt13.Text
                Y3 = mokhtasat1.txt14.Text
                x4 = mokhtasat1.txt15.Text
                y4 = mokhtasat1.txt16.Text
                x5 = mokhtasat1.txt51.Text
                y5 = mokhtasat1.txt52.Text
                x6 = Val(hajm.tt13.Text)
                y6 = hajm.tt14.Text
                x7 = Val(hajm.tt11.Text)
                y7 = hajm.tt12.Text
                x8 = Val(hajm.tt9.Text)
                y8 = hajm.tt10.Text
                x9 = Val(hajm.tt7.Text)
                y9 = hajm.tt8.Text
                x10 = Val(hajm.tt5.Text)
                y10 = hajm.tt6.Text
                x11 = Val(hajm.tt3.Text)
                y11 = hajm.tt4.Text
                x12 = Val(hajm.tt1.Text)
                y12 = hajm.tt2.Text
                x13 = mokhtasat1.txt19.Text
                y13 = mokhtasat1.txt20.Text
                masahat.pakk1()
                masahat.Text2.Text = nrast1
                masahat.tx1.Text = x1
                masahat.ty1.Text = y1
                masahat.tx2.Text = x2
                masahat.ty2.Text = y2
                masahat.tx3.Text = X3
                masahat.ty3.Text = Y3
                masahat.tx4.Text = x4
                masahat.ty4.Text = y4
                masahat.tx5.Text = x5
                masahat.ty5.Text = y5
                masahat.tx6.Text = x6
                masahat.ty6.Text = y6
                masahat.tx7.Text = x7
                masahat.ty7.Text = y7
                masahat.tx8.Text = x8
                masahat.ty8.Text = y8
                masahat.tx9.Text = x9
                masahat.ty9.Text = y9
                masahat.tx10.Text = x10
                masahat.ty10.Text = y10
                masahat.tx11.Text = x11
                masahat.ty11.Text = y11
                masahat.tx12.Text = x12
                masahat.ty12.Text = y12
                masahat.tx13.Text = x13
                masahat.ty13.Text = y13
                masahat.pakk2()
                masahat.draw1_masahat()
                SFillrast = masahat.Text1.Text
            End If

            ' Count 8 reaches the rast side only here, because the txt51h string tests stop at
            ' "7".
            If Val(hajm.txt7.Text) = 8 Then 'pase az mokhtasat1 hajm in halat ra dark mikonad
                ' 8 + 6 = 14 vertices, the most the rast side writes.
                nrast1 = 14
                x1 = mokhtasat1.txt1.Text
                y1 = mokhtasat1.txt2.Text
                x2 = mokhtasat1.txt11.Text
                y2 = mokhtasat1.txt12.Text
                X3 = mokhtasat1.txt13.Text
                Y3 = mokhtasat1.txt14.Text
                x4 = mokhtasat1.txt15.Text
                y4 = mokhtasat1.txt16.Text
                x5 = mokhtasat1.txt51.Text
                y5 = mokhtasat1.txt52.Text
                ' tt15/tt16 are read only in this branch.
                x6 = Val(hajm.tt15.Text)
                y6 = hajm.tt16.Text
                x7 = Val(hajm.tt13.Text)
                y7 = hajm.tt14.Text
                x8 = Val(hajm.tt11.Text)
                y8 = hajm.tt12.Text
                x9 = Val(hajm.tt9.Text)
                y9 = hajm.tt10.Text
                x10 = Val(hajm.tt7.Text)
                y10 = hajm.tt8.Text
                x11 = Val(hajm.tt5.Text)
                y11 = hajm.tt6.Text
                x12 = Val(hajm.tt3.Text)
                y12 = hajm.tt4.Text
                x13 = Val(hajm.tt1.Text)
                y13 = hajm.tt2.Text
                ' Closing point in slot 14.
                x14 = mokhtasat1.txt19.Text
                y14 = mokhtasat1.txt20.Text
                masahat.pakk1()
                masahat.Text2.Text = nrast1
                masahat.tx1.Text = x1
                masahat.ty1.Text = y1
                masahat.tx2.Text = x2
                masahat.ty2.Text = y2
                masahat.tx3.Text = X3
                masahat.ty3.Text = Y3
                masahat.tx4.Text = x4
                masahat.ty4.Text = y4
                masahat.tx5.Text = x5
                masahat.ty5.Text = y5
                masahat.tx6.Text = x6
                masahat.ty6.Text = y6
                masahat.tx7.Text = x7
                masahat.ty7.Text = y7
                masahat.tx8.Text = x8
                masahat.ty8.Text = y8
                masahat.tx9.Text = x9
                masahat.ty9.Text = y9
                masahat.tx10.Text = x10
                masahat.ty10.Text = y10
                masahat.tx11.Text = x11
                masahat.ty11.Text = y11
                masahat.tx12.Text = x12
                masahat.ty12.Text = y12
                masahat.tx13.Text = x13
                masahat.ty13.Text = y13
                masahat.tx14.Text = x14
                masahat.ty14.Text = y14
                masahat.pakk2()
                masahat.draw1_masahat()
                SFillrast = masahat.Text1.Text
            End If
        End If


        ' When txt41h holds a count, it takes the place of hajm.txt6 for the left side. Each branch
        ' from "1" up builds the same vertex list as the txt6 branch of that count; "7" starts with
        ' t13/t14. The test is a plain string comparison, so only the exact texts "0" through "7"
        ' are matched. Because the earlier group needs txt41h empty, at most one left-side branch
        ' runs per call.
        If mokhtasat1.txt41h.Text = "7" Then 'pase az mokhtasat1 hajm in halat ra dark mikonad
            ' nchap1 is set from the literal count rather than computed from txt41h, so the tested
            ' text and this number must change together.
            nchap1 = 13
            x1 = mokhtasat1.txt1.Text
            y1 = mokhtasat1.txt2.Text
            x2 = mokhtasat1.txt3.Text
            y2 = mokhtasat1.txt4.Text
            X3 = mokhtasat1.txt5.Text
            Y3 = mokhtasat1.txt6.Text
            x4 = mokhtasat1.txt7.Text
            y4 = mokhtasat1.txt8.Text
            x5 = mokhtasat1.txt41.Text
            y5 = mokhtasat1.txt42.Text
            ' hajm.txt6 plays no part here; whatever it holds, the pairs read are fixed by the "7"
            ' in txt41h.
            x6 = -Val(hajm.t13.Text)
            y6 = hajm.t14.Text
            x7 = -Val(hajm.t11.Text)
            y7 = hajm.t12.Text
            x8 = -Val(hajm.t9.Text)
            y8 = hajm.t10.Text
            x9 = -Val(hajm.t7.Text)
            y9 = hajm.t8.Text
            x10 = -Val(hajm.t5.Text)
            y10 = hajm.t6.Text
            x11 = -Val(hajm.t3.Text)
            y11 = hajm.t4.Text
            x12 = -Val(hajm.t1.Text)
            y12 = hajm.t2.Text
            x13 = mokhtasat1.txt19.Text
            y13 = mokhtasat1.txt20.Text
            masahat.pakk1()
            masahat.Text2.Text = nchap1
            masahat.tx1.Text = x1
            masahat.ty1.Text = y1
            masahat.tx2.Text = x2
            masahat.ty2.Text = y2
            masahat.tx3.Text = X3
            masahat.ty3.Text = Y3
            masahat.tx4.Text = x4
            masahat.ty4.Text = y4
            masahat.tx5.Text = x5
            masahat.ty5.Text = y5
            masahat.tx6.Text = x6
            masahat.ty6.Text = y6
            masahat.tx7.Text = x7
            masahat.ty7.Text = y7
            masahat.tx8.Text = x8
            masahat.ty8.Text = y8
            masahat.tx9.Text = x9
            masahat.ty9.Text = y9
            masahat.tx10.Text = x10
            masahat.ty10.Text = y10
            masahat.tx11.Text = x11
            masahat.ty11.Text = y11
            masahat.tx12.Text = x12
            masahat.ty12.Text = y12
            masahat.tx13.Text = x13
            masahat.ty13.Text = y13
            masahat.pakk2()
            masahat.draw1_masahat()
            ' kadr again sits between drawing and reading the result, as in the txt6 branches.
            kadr()
            SFillchap = masahat.Text1.Text
        End If
        ' When txt51h holds a count, it takes the place of hajm.txt7 for the right side. Only the
        ' exact texts "0" through "7" are matched, and at most one right-side branch runs per
        ' call.
        If mokhtasat1.txt51h.Text = "7" Then  'pase az mokhtasat1 hajm in halat ra dark mikonad
            ' nrast1 = 13 matches the tested "7"; tt13/tt14 down to tt1/tt2 are read whatever
            ' hajm.txt7 holds.
            nrast1 = 13
            x1 = mokhtasat1.txt1.Text
            y1 = mokhtasat1.txt2.Text
            x2 = mokhtasat1.txt11.Text
            y2 = mokhtasat1.txt12.Text
            X3 = mokhtasat1.txt13.Text
            Y3 = mokhtasat1.txt14.Text
            x4 = mokhtasat1.txt15.Text
            y4 = mokhtasat1.txt16.Text
            x5 = mokhtasat1.txt51.Text
            y5 = mokhtasat1.txt52.Text
            ' Rast x values stay positive here too.
            x6 = Val(hajm.tt13.Text)
            y6 = hajm.tt14.Text
            x7 = Val(hajm.tt11.Text)
            y7 = hajm.tt12.Text
            x8 = Val(hajm.tt9.Text)
            y8 = hajm.tt10.Text
            x9 = Val(hajm.tt7.Text)
            y9 = hajm.tt8.Text
            x10 = Val(hajm.tt5.Text)
            y10 = hajm.tt6.Text
            x11 = Val(hajm.tt3.Text)
            y11 = hajm.tt4.Text
            x12 = Val(hajm.tt1.Text)
            y12 = hajm.tt2.Text
            x13 = mokhtasat1.txt19.Text
            y13 = mokhtasat1.txt20.Text
            masahat.pakk1()
            masahat.Text2.Text = nrast1
            masahat.tx1.Text = x1
            masahat.ty1.Text = y1
            masahat.tx2.Text = x2
            masahat.ty2.Text = y2
            masahat.tx3.Text = X3
            masahat.ty3.Text = Y3
            masahat.tx4.Text = x4
            masahat.ty4.Text = y4
            masahat.tx5.Text = x5
            masahat.ty5.Text = y5
            masahat.tx6.Text = x6
            masahat.ty6.Text = y6
            masahat.tx7.Text = x7
            masahat.ty7.Text = y7
            masahat.tx8.Text = x8
            masahat.ty8.Text = y8
            masahat.tx9.Text = x9
            masahat.ty9.Text = y9
            masahat.tx10.Text = x10
            masahat.ty10.Text = y10
            masahat.tx11.Text = x11
            masahat.ty11.Text = y11
            masahat.tx12.Text = x12
            masahat.ty12.Text = y12
            masahat.tx13.Text = x13
            masahat.ty13.Text = y13
            masahat.pakk2()
            masahat.draw1_masahat()
            ' Captured at once, since a chap branch for a smaller count may follow in the tests
            ' below.
            SFillrast = masahat.Text1.Text
        End If

        ' "6": 12 vertices, t11/t12 first, closing at slot 12.
        If mokhtasat1.txt41h.Text = "6" Then 'pase az mokhtasat1 hajm in halat ra dark mikonad
            nchap1 = 12
            x1 = mokhtasat1.txt1.Text
            y1 = mokhtasat1.txt2.Text
            x2 = mokhtasat1.txt3.Text
            y2 = mokhtasat1.txt4.Text
            X3 = mokhtasat1.txt5.Text
            Y3 = mokhtasat1.txt6.Text
            x4 = mokhtasat1.txt7.Text
            y4 = mokhtasat1.txt8.Text
            x5 = mokhtasat1.txt41.Text
            y5 = mokhtasat1.txt42.Text
            ' n = 6, k = 1 gives t11/t12 by the chap rule.
            x6 = -Val(hajm.t11.Text)
            y6 = hajm.t12.Text
            x7 = -Val(hajm.t9.Text)
            y7 = hajm.t10.Text
            x8 = -Val(hajm.t7.Text)
            y8 = hajm.t8.Text
            x9 = -Val(hajm.t5.Text)
            y9 = hajm.t6.Text
            x10 = -Val(hajm.t3.Text)
            y10 = hajm.t4.Text
            x11 = -Val(hajm.t1.Text)
            y11 = hajm.t2.Text
            x12 = mokhtasat1.txt19.Text
            y12 = mokhtasat1.txt20.Text
            masahat.pakk1()
            masahat.Text2.Text = nchap1
            masahat.tx1.Text = x1
            masahat.ty1.Text = y1
            masahat.tx2.Text = x2
            masahat.ty2.Text = y2
            masahat.tx3.Text = X3
            masahat.ty3.Text = Y3
            masahat.tx4.Text = x4
            masahat.ty4.Text = y4
            masahat.tx5.Text = x5
            masahat.ty5.Text = y5
            masahat.tx6.Text = x6
            masahat.ty6.Text = y6
            masahat.tx7.Text = x7
            masahat.ty7.Text = y7
            masahat.tx8.Text = x8
            masahat.ty8.Text = y8
            masahat.tx9.Text = x9
            masahat.ty9.Text = y9
            masahat.tx10.Text = x10
            masahat.ty10.Text = y10
            masahat.tx11.Text = x11
            masahat.ty11.Text = y11
            masahat.tx12.Text = x12
            masahat.ty12.Text = y12
            masahat.pakk2()
            masahat.draw1_masahat()
            kadr()
            SFillchap = masahat.Text1.Text
        End If
        ' "6" on the rast side: 12 vertices, tt11/tt12 first.
        If mokhtasat1.txt51h.Text = "6" Then 'pase az mokhtasat1 hajm in halat ra dark mikonad
            nrast1 = 12
            x1 = mokhtasat1.txt1.Text
            y1 = mokhtasat1.txt2.Text
            x2 = mokhtasat1.txt11.Text
            y2 = mokhtasat1.txt12.Text
            X3 = mokhtasat1.txt13.Text
            Y3 = mokhtasat1.txt14.Text
            x4 = mokhtasat1.txt15.Text
            y4 = mokhtasat1.txt16.Text
            x5 = mokhtasat1.txt51.Text
            y5 = mokhtasat1.txt52.Text
            x6 = Val(hajm.tt11.Text)
            y6 = hajm.tt12.Text
            x7 = Val(hajm.tt9.Text)
            y7 = hajm.tt10.Text
            x8 = Val(hajm.tt7.Text)
            y8 = hajm.tt8.Text
            x9 = Val(hajm.tt5.Text)
            y9 = hajm.tt6.Text
            x10 = Val(hajm.tt3.Text)
            y10 = hajm.tt4.Text
            x11 = Val(hajm.tt1.Text)
            y11 = hajm.tt2.Text
            x12 = mokhtasat1.txt19.Text
            y12 = mokhtasat1.txt20.Text
            masahat.pakk1()
            masahat.Text2.Text = nrast1
            masahat.tx1.Text = x1
            masahat.ty1.Text = y1
            masahat.tx2.Text = x2
            masahat.ty2.Text = y2
            masahat.tx3.Text = X3
            masahat.ty3.Text = Y3
            masahat.tx4.Text = x4
            masahat.ty4.Text = y4
            masahat.tx5.Text = x5
            masahat.ty5.Text = y5
            masahat.tx6.Text = x6
            masahat.ty6.Text = y6
            masahat.tx7.Text = x7
            masahat.ty7.Text = y7
            masahat.tx8.Text = x8
            masahat.ty8.Text = y8
            masahat.tx9.Text = x9
            masahat.ty9.Text = y9
            masahat.tx10.Text = x10
            masahat.ty10.Text = y10
            masahat.tx11.Text = x11
            masahat.ty11.Text = y11
            masahat.tx12.Text = x12
            masahat.ty12.Text = y12
            masahat.pakk2()
            masahat.draw1_masahat()
            SFillrast = masahat.Text1.Text
        End If

        ' "5": 11 vertices, t9/t10 first.
        If mokhtasat1.txt41h.Text = "5" Then 'pase az mokhtasat1 hajm in halat ra dark mikonad
            nchap1 = 11
            x1 = mokhtasat1.txt1.Text
            y1 = mokhtasat1.txt2.Text
            x2 = mokhtasat1.txt3.Text
            y2 = mokhtasat1.txt4.Text
            X3 = mokhtasat1.txt5.Text
            Y3 = mokhtasat1.txt6.Text
            x4 = mokhtasat1.txt7.Text
            y4 = mokhtasat1.txt8.Text
            x5 = mokhtasat1.txt41.Text
            y5 = mokhtasat1.txt42.Text
            x6 = -Val(hajm.t9.Text)
            y6 = hajm.t10.Text
            x7 = -Val(hajm.t7.Text)
            y7 = hajm.t8.Text
            x8 = -Val(hajm.t5.Text)
            y8 = hajm.t6.Text
            x9 = -Val(hajm.t3.Text)
            y9 = hajm.t4.Text
            x10 = -Val(hajm.t1.Text)
            y10 = hajm.t2.Text
            x11 = mokhtasat1.txt19.Text
            y11 = mokhtasat1.txt20.Text
            masahat.pakk1()
            masahat.Text2.Text = nchap1
            masahat.tx1.Text = x1
            masahat.ty1.Text = y1
            masahat.tx2.Text = x2
            masahat.ty2.Text = y2
            masahat.tx3.Text = X3
            masahat.ty3.Text = Y3
            masahat.tx4.Text = x4
            masahat.ty4.Text = y4
            masahat.tx5.Text = x5
            masahat.ty5.Text = y5
            masahat.tx6.Text = x6
            masahat.ty6.Text = y6
            masahat.tx7.Text = x7
            masahat.ty7.Text = y7
            masahat.tx8.Text = x8
            masahat.ty8.Text = y8
            masahat.tx9.Text = x9
            masahat.ty9.Text = y9
            masahat.tx10.Text = x10
            masahat.ty10.Text = y10
            masahat.tx11.Text = x11
            masahat.ty11.Text = y11
            masahat.pakk2()
            masahat.draw1_masahat()
            kadr()
            SFillchap = masahat.Text1.Text
        End If
        ' "5" on the rast side: 11 vertices, tt9/tt10 first.
        If mokhtasat1.txt51h.Text = "5" Then 'pase az mokhtasat1 hajm in halat ra dark mikonad
            nrast1 = 11
            x1 = mokhtasat1.txt1.Text
            y1 = mokhtasat1.txt2.Text
            x2 = mokhtasat1.txt11.Text
            y2 = mokhtasat1.txt12.Text
            X3 = mokhtasat1.txt13.Text
            Y3 = mokhtasat1.txt14.Text
            x4 = mokhtasat1.txt15.Text
            y4 = mokhtasat1.txt16.Text
            x5 = mokhtasat1.txt51.Text
            y5 = mokhtasat1.txt52.Text
            x6 = Val(hajm.tt9.Text)
            y6 = hajm.tt10.Text
            x7 = Val(hajm.tt7.Text)
            y7 = hajm.tt8.Text
            x8 = Val(hajm.tt5.Text)
            y8 = hajm.tt6.Text
            x9 = Val(hajm.tt3.Text)
            y9 = hajm.tt4.Text
            x10 = Val(hajm.tt1.Text)
            y10 = hajm.tt2.Text
            x11 = mokhtasat1.txt19.Text
            y11 = mokhtasat1.txt20.Text
            masahat.pakk1()
            masahat.Text2.Text = nrast1
            masahat.tx1.Text = x1
            masahat.ty1.Text = y1
            masahat.tx2.Text = x2
            masahat.ty2.Text = y2
            masahat.tx3.Text = X3
            masahat.ty3.Text = Y3
            masahat.tx4.Text = x4
            masahat.ty4.Text = y4
            masahat.tx5.Text = x5
            masahat.ty5.Text = y5
            masahat.tx6.Text = x6
            masahat.ty6.Text = y6
            masahat.tx7.Text = x7
            masahat.ty7.Text = y7
            masahat.tx8.Text = x8
            masahat.ty8.Text = y8
            masahat.tx9.Text = x9
            masahat.ty9.Text = y9
            masahat.tx10.Text = x10
            masahat.ty10.Text = y10
            masahat.tx11.Text = x11
            masahat.ty11.Text = y11
            masahat.pakk2()
            masahat.draw1_masahat()
            SFillrast = masahat.Text1.Text
        End If

        ' "4": 10 vertices, t7/t8 first.
        If mokhtasat1.txt41h.Text = "4" Then 'pase az mokhtasat1 hajm in halat ra dark mikonad
            nchap1 = 10
            x1 = mokhtasat1.txt1.Text
            y1 = mokhtasat1.txt2.Text
            x2 = mokhtasat1.txt3.Text
            y2 = mokhtasat1.txt4.Text
            X3 = mokhtasat1.txt5.Text
            Y3 = mokhtasat1.txt6.Text
            x4 = mokhtasat1.txt7.Text
            y4 = mokhtasat1.txt8.Text
            x5 = mokhtasat1.txt41.Text
            y5 = mokhtasat1.txt42.Text
            x6 = -Val(hajm.t7.Text)
            y6 = hajm.t8.Text
            x7 = -Val(hajm.t5.Text)
            y7 = hajm.t6.Text
            x8 = -Val(hajm.t3.Text)
            y8 = hajm.t4.Text
            x9 = -Val(hajm.t1.Text)
            y9 = hajm.t2.Text
            x10 = mokhtasat1.txt19.Text
            y10 = mokhtasat1.txt20.Text
            masahat.pakk1()
            masahat.Text2.Text = nchap1
            masahat.tx1.Text = x1
            masahat.ty1.Text = y1
            masahat.tx2.Text = x2
            masahat.ty2.Text = y2
            masahat.tx3.Text = X3
            masahat.ty3.Text = Y3
            masahat.tx4.Text = x4
            masahat.ty4.Text = y4
            masahat.tx5.Text = x5
            masahat.ty5.Text = y5
            masahat.tx6.Text = x6
            masahat.ty6.Text = y6
            masahat.tx7.Text = x7
            masahat.ty7.Text = y7
            masahat.tx8.Text = x8
            masahat.ty8.Text = y8
            masahat.tx9.Text = x9
            masahat.ty9.Text = y9
            masahat.tx10.Text = x10
            masahat.ty10.Text = y10
            masahat.pakk2()
            masahat.draw1_masahat()
            kadr()
            SFillchap = masahat.Text1.Text
        End If
        ' "4" on the rast side: 10 vertices, tt7/tt8 first.
        If mokhtasat1.txt51h.Text = "4" Then 'pase az mokhtasat1 hajm in halat ra dark mikonad
            nrast1 = 10
            x1 = mokhtasat1.txt1.Text
            y1 = mokhtasat1.txt2.Text
            x2 = mokhtasat1.txt11.Text
            y2 = mokhtasat1.txt12.Text
            X3 = mokhtasat1.txt13.Text
            Y3 = mokhtasat1.txt14.Text
            x4 = mokhtasat1.txt15.Text
            y4 = mokhtasat1.txt16.Text
            x5 = mokhtasat1.txt51.Text
            y5 = mokhtasat1.txt52.Text
            x6 = Val(hajm.tt7.Text)
            y6 = hajm.tt8.Text
            x7 = Val(hajm.tt5.Text)
            y7 = hajm.tt6.Text
            x8 = Val(hajm.tt3.Text)
            y8 = hajm.tt4.Text
            x9 = Val(hajm.tt1.Text)
            y9 = hajm.tt2.Text
            x10 = mokhtasat1.txt19.Text
            y10 = mokhtasat1.txt20.Text
            masahat.pakk1()
            masahat.Text2.Text = nrast1
            masahat.tx1.Text = x1
            masahat.ty1.Text = y1
            masahat.tx2.Text = x2
            masahat.ty2.Text = y2
            masahat.tx3.Text = X3
            masahat.ty3.Text = Y3
            masahat.tx4.Text = x4
            masahat.ty4.Text = y4
            masahat.tx5.Text = x5
            masahat.ty5.Text = y5
            masahat.tx6.Text = x6
            masahat.ty6.Text = y6
            masahat.tx7.Text = x7
            masahat.ty7.Text = y7
            masahat.tx8.Text = x8
            masahat.ty8.Text = y8
            masahat.tx9.Text = x9
            masahat.ty9.Text = y9
            masahat.tx10.Text = x10
            masahat.ty10.Text = y10
            masahat.pakk2()
            masahat.draw1_masahat()
            SFillrast = masahat.Text1.Text
        End If

        ' "3": 9 vertices, t5/t6 first.
        If mokhtasat1.txt41h.Text = "3" Then 'pase az mokhtasat1 hajm in halat ra dark mikonad
            nchap1 = 9
            x1 = mokhtasat1.txt1.Text
            y1 = mokhtasat1.txt2.Text
            x2 = mokhtasat1.txt3.Text
            y2 = mokhtasat1.txt4.Text
            X3 = mokhtasat1.txt5.Text
            Y3 = mokhtasat1.txt6.Text
            x4 = mokhtasat1.txt7.Text
            y4 = mokhtasat1.txt8.Text
            x5 = mokhtasat1.txt41.Text
            y5 = mokhtasat1.txt42.Text
            x6 = -Val(hajm.t5.Text)
            y6 = hajm.t6.Text
            x7 = -Val(hajm.t3.Text)
            y7 = hajm.t4.Text
            x8 = -Val(hajm.t1.Text)
            y8 = hajm.t2.Text
            x9 = mokhtasat1.txt19.Text
            y9 = mokhtasat1.txt20.Text
            masahat.pakk1()
            masahat.Text2.Text = nchap1
            masahat.tx1.Text = x1
            masahat.ty1.Text = y1
            masahat.tx2.Text = x2
            masahat.ty2.Text = y2
            masahat.tx3.Text = X3
            masahat.ty3.Text = Y3
            masahat.tx4.Text = x4
            masahat.ty4.Text = y4
            masahat.tx5.Text = x5
            masahat.ty5.Text = y5
            masahat.tx6.Text = x6
            masahat.ty6.Text = y6
            masahat.tx7.Text = x7
            masahat.ty7.Text = y7
            masahat.tx8.Text = x8
            masahat.ty8.Text = y8
            masahat.tx9.Text = x9
            masahat.ty9.Text = y9
            masahat.pakk2()
            masahat.draw1_masahat()
            kadr()
            SFillchap = masahat.Text1.Text
        End If
        ' "3" on the rast side: 9 vertices, tt5/tt6 first.
        If mokhtasat1.txt51h.Text = "3" Then 'pase az mokhtasat1 hajm in halat ra dark mikonad
            nrast1 = 9
            x1 = mokhtasat1.txt1.Text
            y1 = mokhtasat1.txt2.Text
            x2 = mokhtasat1.txt11.Text
            y2 = mokhtasat1.txt12.Text
            X3 = mokhtasat1.txt13.Text
            Y3 = mokhtasat1.txt14.Text
            x4 = mokhtasat1.txt15.Text
            y4 = mokhtasat1.txt16.Text
            x5 = mokhtasat1.txt51.Text
            y5 = mokhtasat1.txt52.Text
            x6 = Val(hajm.tt5.Text)
            y6 = hajm.tt6.Text
            x7 = Val(hajm.tt3.Text)
            y7 = hajm.tt4.Text
            x8 = Val(hajm.tt1.Text)
            y8 = hajm.tt2.Text
            x9 = mokhtasat1.txt19.Text
            y9 = mokhtasat1.txt20.Text
            masahat.pakk1()
            masahat.Text2.Text = nrast1
            masahat.tx1.Text = x1
            masahat.ty1.Text = y1
            masahat.tx2.Text = x2
            masahat.ty2.Text = y2
            masahat.tx3.Text = X3
            masahat.ty3.Text = Y3
            masahat.tx4.Text = x4
            masahat.ty4.Text = y4
            masahat.tx5.Text = x5
            masahat.ty5.Text = y5
            masahat.tx6.Text = x6
            masahat.ty6.Text = y6
            masahat.tx7.Text = x7
            masahat.ty7.Text = y7
            masahat.tx8.Text = x8
            masahat.ty8.Text = y8
            masahat.tx9.Text = x9
            masahat.ty9.Text = y9
            masahat.pakk2()
            masahat.draw1_masahat()
            SFillrast = masahat.Text1.Text
        End If

        ' "2": 8 vertices, t3/t4 then t1/t2.
        If mokhtasat1.txt41h.Text = "2" Then 'pase az mokhtasat1 hajm in halat ra dark mikonad
            nchap1 = 8
            x1 = mokhtasat1.txt1.Text
            y1 = mokhtasat1.txt2.Text
            x2 = mokhtasat1.txt3.Text
            y2 = mokhtasat1.txt4.Text
            X3 = mokhtasat1.txt5.Text
            Y3 = mokhtasat1.txt6.Text
            x4 = mokhtasat1.txt7.Text
            y4 = mokhtasat1.txt8.Text
            x5 = mokhtasat1.txt41.Text
            y5 = mokhtasat1.txt42.Text
            x6 = -Val(hajm.t3.Text)
            y6 = hajm.t4.Text
            x7 = -Val(hajm.t1.Text)
            y7 = hajm.t2.Text
            x8 = mokhtasat1.txt19.Text
            y8 = mokhtasat1.txt20.Text
            masahat.pakk1()
            masahat.Text2.Text = nchap1
            masahat.tx1.Text = x1
            masahat.ty1.Text = y1
            masahat.tx2.Text = x2
            masahat.ty2.Text = y2
            masahat.tx3.Text = X3
            masahat.ty3.Text = Y3
            masahat.tx4.Text = x4
            masahat.ty4.Text = y4
            masahat.tx5.Text = x5
            masahat.ty5.Text = y5
            masahat.tx6.Text = x6
            masahat.ty6.Text = y6
            masahat.tx7.Text = x7
            masahat.ty7.Text = y7
            masahat.tx8.Text = x8
            masahat.ty8.Text = y8
            masahat.pakk2()
            masahat.draw1_masahat()
            kadr()
            SFillchap = masahat.Text1.Text
        End If
        ' "2" on the rast side: 8 vertices, tt3/tt4 then tt1/tt2.
        If mokhtasat1.txt51h.Text = "2" Then 'pase az mokhtasat1 hajm in halat ra dark mikonad
            nrast1 = 8
            x1 = mokhtasat1.txt1.Text
            y1 = mokhtasat1.txt2.Text
            x2 = mokhtasat1.txt11.Text
            y2 = mokhtasat1.txt12.Text
            X3 = mokhtasat1.txt13.Text
            Y3 = mokhtasat1.txt14.Text
            x4 = mokhtasat1.txt15.Text
            y4 = mokhtasat1.txt16.Text
            x5 = mokhtasat1.txt51.Text
            y5 = mokhtasat1.txt52.Text
            x6 = Val(hajm.tt3.Text)
            y6 = hajm.tt4.Text
            x7 = Val(hajm.tt1.Text)
            y7 = hajm.tt2.Text
            x8 = mokhtasat1.txt19.Text
            y8 = mokhtasat1.txt20.Text
            masahat.pakk1()
            masahat.Text2.Text = nrast1
            masahat.tx1.Text = x1
            masahat.ty1.Text = y1
            masahat.tx2.Text = x2
            masahat.ty2.Text = y2
            masahat.tx3.Text = X3
            masahat.ty3.Text = Y3
            masahat.tx4.Text = x4
            masahat.ty4.Text = y4
            masahat.tx5.Text = x5
            masahat.ty5.Text = y5
            masahat.tx6.Text = x6
            masahat.ty6.Text = y6
            masahat.tx7.Text = x7
            masahat.ty7.Text = y7
            masahat.tx8.Text = x8
            masahat.ty8.Text = y8
            masahat.pakk2()
            masahat.draw1_masahat()
            SFillrast = masahat.Text1.Text
        End If

        ' "1": a single hajm pair, t1/t2 as vertex 6, 7 vertices.
        If mokhtasat1.txt41h.Text = "1" Then 'pase az mokhtasat1 hajm in halat ra dark mikonad
            nchap1 = 7
            x1 = mokhtasat1.txt1.Text
            y1 = mokhtasat1.txt2.Text
            x2 = mokhtasat1.txt3.Text
            y2 = mokhtasat1.txt4.Text
            X3 = mokhtasat1.txt5.Text
            Y3 = mokhtasat1.txt6.Text
            x4 = mokhtasat1.txt7.Text
            y4 = mokhtasat1.txt8.Text
            x5 = mokhtasat1.txt41.Text
            y5 = mokhtasat1.txt42.Text
            x6 = -Val(hajm.t1.Text)
            y6 = hajm.t2.Text
            x7 = mokhtasat1.txt19.Text
            y7 = mokhtasat1.txt20.Text
            masahat.pakk1()
            masahat.Text2.Text = nchap1
            masahat.tx1.Text = x1
            masahat.ty1.Text = y1
            masahat.tx2.Text = x2
            masahat.ty2.Text = y2
            masahat.tx3.Text = X3
            masahat.ty3.Text = Y3
            masahat.tx4.Text = x4
            masahat.ty4.Text = y4
            masahat.tx5.Text = x5
            masahat.ty5.Text = y5
            masahat.tx6.Text = x6
            masahat.ty6.Text = y6
            masahat.tx7.Text = x7
            masahat.ty7.Text = y7
            masahat.pakk2()
            masahat.draw1_masahat()
            kadr()
            SFillchap = masahat.Text1.Text
        End If
        ' "1" on the rast side: tt1/tt2 as vertex 6, 7 vertices.
        If mokhtasat1.txt51h.Text = "1" Then 'pase az mokhtasat1 hajm in halat ra dark mikonad
            nrast1 = 7
            x1 = mokhtasat1.txt1.Text
            y1 = mokhtasat1.txt2.Text
            x2 = mokhtasat1.txt11.Text
            y2 = mokhtasat1.txt12.Text
            X3 = mokhtasat1.txt13.Text
            Y3 = mokhtasat1.txt14.Text
            x4 = mokhtasat1.txt15.Text
            y4 = mokhtasat1.txt16.Text
            x5 = mokhtasat1.txt51.Text
            y5 = mokhtasat1.txt52.Text
            x6 = Val(hajm.tt1.Text)
            y6 = hajm.tt2.Text
            x7 = mokhtasat1.txt19.Text
            y7 = mokhtasat1.txt20.Text
            masahat.pakk1()
            masahat.Text2.Text = nrast1
            masahat.tx1.Text = x1
            masahat.ty1.Text = y1
            masahat.tx2.Text = x2
            masahat.ty2.Text = y2
            masahat.tx3.Text = X3
            masahat.ty3.Text = Y3
            masahat.tx4.Text = x4
            masahat.ty4.Text = y4
            masahat.tx5.Text = x5
            masahat.ty5.Text = y5
            masahat.tx6.Text = x6
            masahat.ty6.Text = y6
            masahat.tx7.Text = x7
            masahat.ty7.Text = y7
            masahat.pakk2()
            masahat.draw1_masahat()
            SFillrast = masahat.Text1.Text
        End If
        ' Count "0": the crossing lies before t1, so the outline has no ground point.
        If mokhtasat1.txt41h.Text = "0" Then
            ' With no hajm pair the closing point moves up to slot 6, giving 0 + 6 = 6 vertices,
            ' the smallest outline written.
            nchap1 = 6
            x1 = mokhtasat1.txt1.Text
            y1 = mokhtasat1.txt2.Text
            x2 = mokhtasat1.txt3.Text
            y2 = mokhtasat1.txt4.Text
            X3 = mokhtasat1.txt5.Text
            Y3 = mokhtasat1.txt6.Text
            x4 = mokhtasat1.txt7.Text
            y4 = mokhtasat1.txt8.Text
            x5 = mokhtasat1.txt41.Text
            y5 = mokhtasat1.txt42.Text
            ' txt19/txt20 close the outline directly after txt41/txt42.
            x6 = mokhtasat1.txt19.Text
            y6 = mokhtasat1.txt20.Text
            masahat.pakk1()
            masahat.Text2.Text = nchap1
            masahat.tx1.Text = x1
            masahat.ty1.Text = y1
            masahat.tx2.Text = x2
            masahat.ty2.Text = y2
            masahat.tx3.Text = X3
            masahat.ty3.Text = Y3
            masahat.tx4.Text = x4
            masahat.ty4.Text = y4
            masahat.tx5.Text = x5
            masahat.ty5.Text = y5
            masahat.tx6.Text = x6
            masahat.ty6.Text = y6
            masahat.pakk2()
            masahat.draw1_masahat()
            kadr()
            SFillchap = masahat.Text1.Text
        End If
        ' Count "0": the crossing lies before tt1, so the outline has no ground point.
        If mokhtasat1.txt51h.Text = "0" Then
            ' 0 + 6 = 6 vertices on the rast side.
            nrast1 = 6
            x1 = mokhtasat1.txt1.Text
            y1 = mokhtasat1.txt2.Text
            x2 = mokhtasat1.txt11.Text
            y2 = mokhtasat1.txt12.Text
            X3 = mokhtasat1.txt13.Text
            Y3 = mokhtasat1.txt14.Text
            x4 = mokhtasat1.txt15.Text
            y4 = mokhtasat1.txt16.Text
            x5 = mokhtasat1.txt51.Text
            y5 = mokhtasat1.txt52.Text
            ' txt19/txt20 close the outline directly after txt51/txt52.
            x6 = mokhtasat1.txt19.Text
            y6 = mokhtasat1.txt20.Text
            masahat.pakk1()
            masahat.Text2.Text = nrast1
            masahat.tx1.Text = x1
            masahat.ty1.Text = y1
            masahat.tx2.Text = x2
            masahat.ty2.Text = y2
            masahat.tx3.Text = X3
            masahat.ty3.Text = Y3
            masahat.tx4.Text = x4
            masahat.ty4.Text = y4
            masahat.tx5.Text = x5
            masahat.ty5.Text = y5
            masahat.tx6.Text = x6
            masahat.ty6.Text = y6
            masahat.pakk2()
            masahat.draw1_masahat()
            SFillrast = masahat.Text1.Text
        End If


        ' Val turns the two stored texts into numbers, e.g. "12.5" and "7.25" give 19.75; Val
        ' reads only a period as the decimal separator, so "12,5" would count as 12, and an empty
        ' text counts as 0.
        SFill = Val(SFillchap) + Val(SFillrast)
        ' Summed the same way from the two cut accumulators reset at the top.
        SCut = (Val(SCutchap) + Val(SCutrast))

        ' Rounds to three decimals, e.g. 19.75321 becomes 19.753; by default Math.Round sends
        ' exact halves to the even digit.
        SFill = Math.Round(SFill, 3)
        SCut = Math.Round(SCut, 3)


        ' Clearing first keeps repeated calls from stacking entries; afterwards the list holds
        ' exactly four lines.
        hajm.List1.Items.Clear()
        ' Entries are positional: index 0 is "1", index 1 the label, index 2 Fill and index 3 Cut.
        hajm.List1.Items.Add("1")
        hajm.List1.Items.Add("halat=  A")
        ' The rounded Double is turned into text by concatenation, so 19.753 appears as "Fill=
        ' 19.753", formatted by the current culture.
        hajm.List1.Items.Add("Fill=  " & SFill)
        hajm.List1.Items.Add("Cut=  " & SCut)
        ' txttype, txtfill and txtcut receive the same label and rounded values as the list,
        ' without the list's prefixes.
        hajm.txttype.Text = "A"
        hajm.txtfill.Text = SFill
        hajm.txtcut.Text = SCut

        ' The height is set before both labels are added, so it applies to both.
        CadSetTextHeight(draw1.hDwg, 0.8)
        ' Places the Fill label 27 units left of and 18 below the point (xmarkaz, ymarkaz); the
        ' Cut label sits one unit lower, more than the 0.8 text height, so the two lines do not
        ' overlap.
        a = CadAddText(draw1.hDwg, "Fill: " & SFill, CDbl(xmarkaz - 27), ymarkaz - 18, 0#)
        CadEntityPutColor(a, 2) 'Yellow
        ' The first handle is no longer used once its colour is set, so a is reused for the Cut
        ' label.
        a = CadAddText(draw1.hDwg, "Cut: " & SCut, CDbl(xmarkaz - 27), ymarkaz - 19, 0#)
        CadEntityPutColor(a, 2) 'Yellow
        ' The drawing is refreshed once, after both text entities are added and coloured.
        Call CadUpdate(draw1.hDwg)

    End Sub

End Module
