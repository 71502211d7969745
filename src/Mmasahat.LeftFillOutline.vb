Partial Module Mmasahat
    ''' <summary>
    ''' Builds the parcel polygon for the area form from the four entry-screen corners, the extra
    ''' points on the volume screen and a closing point. It then draws and frames the polygon and
    ''' keeps the form's Text1 text in SFillchap. The extra-point count comes from txt41h when that
    ''' box has text, otherwise from hajm.txt6. At most one block below runs, because every test
    ''' checks a different value.
    ''' </summary>
    Private Sub HalatekomakifillL()
        ' SCutchap is cleared on every call, even when no count matches and nothing is drawn.
        SCutchap = 0
        ' An empty txt41h selects the hajm.txt6 count (1 to 8). Any text in txt41h skips this
        ' whole branch, and the branch below handles only "0" to "7", so "8" or any other value
        ' there leaves SFillchap as it was.
        If mokhtasat1.txt41h.Text = "" Then
            ' Val reads the text as a number, so "1" and "1.0" both match, while blank or
            ' non-numeric text gives 0 and runs no block.
            If Val(hajm.txt6.Text) = 1 Then
                ' nchap1 is the total point count written to the form: 4 corners, N extra points
                ' and 1 closing point, so N + 5. With N = 1 that gives 6; with N = 8 it gives 13.
                nchap1 = 6
                ' The first four vertices always come from the same entry-screen boxes, in the
                ' order txt1/txt2, txt3/txt4, txt5/txt6, txt41/txt42, whatever the count.
                x1 = mokhtasat1.txt1.Text
                ' The corner coordinates are copied from the entry-screen text with no Val call
                ' and no minus sign. A corner x therefore keeps the sign typed on the entry
                ' screen, while every extra x taken from the volume screen below is negated before
                ' it is stored.
                y1 = mokhtasat1.txt2.Text
                x2 = mokhtasat1.txt3.Text
                y2 = mokhtasat1.txt4.Text
                ' X3 and Y3 are capitalised here and in every block, while the other vertices use
                ' lower case. Visual Basic names are not case-sensitive, so these are the same
                ' variables as x3 and y3 wherever those spellings appear.
                X3 = mokhtasat1.txt5.Text
                Y3 = mokhtasat1.txt6.Text
                ' Corner 4 comes from txt41/txt42. These are different boxes from txt41h, which is
                ' only ever compared to pick a count and is never read as a coordinate anywhere in
                ' this routine.
                x4 = mokhtasat1.txt41.Text
                y4 = mokhtasat1.txt42.Text
                ' Extra x values go through Val and are negated, while y values are taken from the
                ' text unchanged. Val reads only a leading number and gives 0 for blank text, so
                ' an empty x box becomes 0 rather than an error.
                x5 = -Val(hajm.t1.Text)
                ' The y value gets no Val call, so it is not cut down to a leading number the way
                ' its x partner is. With t2 holding "4.5m", y5 receives "4.5m" exactly as typed,
                ' and any conversion is left to the type of y5.
                y5 = hajm.t2.Text
                ' The last vertex is always txt19/txt20, placed right after the final extra point.
                ' Its index therefore moves with the count: x6 here, x13 when N = 8.
                x6 = mokhtasat1.txt19.Text
                y6 = mokhtasat1.txt20.Text
                ' All coordinates are written into the form between pakk1 and pakk2, and drawing
                ' comes after pakk2. When adding points, keep them inside this window so every
                ' value is in place before draw1_masahat runs.
                masahat.pakk1()
                ' Text2 gets nchap1 before any coordinate box is written. The form therefore
                ' already holds the count, 6 in this block, while the tx and ty boxes are filled
                ' in after it.
                masahat.Text2.Text = nchap1
                ' Each vertex k goes into txk/tyk, so the form receives the vertices in the order
                ' they were built above. Reordering the x/y assignments above changes the drawn
                ' outline even though these write lines stay the same.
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
                ' This block writes only tx1 to tx6 and ty1 to ty6. Higher-numbered coordinate
                ' boxes on the form are not set by this block.
                masahat.ty6.Text = y6
                masahat.pakk2()
                ' In every block draw1_masahat runs before kadr, so kadr always follows the
                ' drawing of the point set that was just written.
                masahat.draw1_masahat()
                kadr()
                ' SFillchap is read only after draw1_masahat and kadr have run, so it holds Text1
                ' as those calls left it.
                SFillchap = masahat.Text1.Text
            End If
            ' Each count is tested in its own If, with a fresh Val of the same box, rather than in
            ' an ElseIf chain. A value such as 2.5 or 9 matches none of the eight tests, so
            ' nothing is drawn and SFillchap keeps its previous value.
            If Val(hajm.txt6.Text) = 2 Then
                ' Two extra points give 2 + 5 = 7 points in total.
                nchap1 = 7
                x1 = mokhtasat1.txt1.Text
                y1 = mokhtasat1.txt2.Text
                x2 = mokhtasat1.txt3.Text
                y2 = mokhtasat1.txt4.Text
                X3 = mokhtasat1.txt5.Text
                Y3 = mokhtasat1.txt6.Text
                x4 = mokhtasat1.txt41.Text
                y4 = mokhtasat1.txt42.Text
                ' The volume screen is read from the last pair back to the first. Here t3/t4
                ' becomes vertex 5 and t1/t2 vertex 6, so t1/t2 always sits just before the
                ' closing point.
                x5 = -Val(hajm.t3.Text)
                y5 = hajm.t4.Text
                x6 = -Val(hajm.t1.Text)
                y6 = hajm.t2.Text
                ' The closing pair moves to x7/y7 because the two extra points now fill vertices 5
                ' and 6.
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
                ' tx7/ty7 is the highest slot this block fills, which matches nchap1 = 7.
                masahat.tx7.Text = x7
                masahat.ty7.Text = y7
                masahat.pakk2()
                masahat.draw1_masahat()
                kadr()
                SFillchap = masahat.Text1.Text
            End If
            If Val(hajm.txt6.Text) = 3 Then
                ' Three extra points give 3 + 5 = 8.
                nchap1 = 8
                x1 = mokhtasat1.txt1.Text
                y1 = mokhtasat1.txt2.Text
                x2 = mokhtasat1.txt3.Text
                y2 = mokhtasat1.txt4.Text
                X3 = mokhtasat1.txt5.Text
                Y3 = mokhtasat1.txt6.Text
                x4 = mokhtasat1.txt41.Text
                y4 = mokhtasat1.txt42.Text
                ' Worked order for N = 3: vertex 5 = (-t5, t6), vertex 6 = (-t3, t4), vertex 7 =
                ' (-t1, t2), vertex 8 = txt19/txt20, and nchap1 = 3 + 5 = 8.
                x5 = -Val(hajm.t5.Text)
                y5 = hajm.t6.Text
                x6 = -Val(hajm.t3.Text)
                y6 = hajm.t4.Text
                x7 = -Val(hajm.t1.Text)
                y7 = hajm.t2.Text
                ' The closing point is vertex 8, one slot after (-t1, t2).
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
            ' For N = 4 the first extra vertex is t7/t8, the pair numbered 2N - 1 and 2N. Each
            ' larger count starts its first extra vertex two boxes higher.
            If Val(hajm.txt6.Text) = 4 Then
                nchap1 = 9
                x1 = mokhtasat1.txt1.Text
                y1 = mokhtasat1.txt2.Text
                x2 = mokhtasat1.txt3.Text
                y2 = mokhtasat1.txt4.Text
                X3 = mokhtasat1.txt5.Text
                Y3 = mokhtasat1.txt6.Text
                x4 = mokhtasat1.txt41.Text
                y4 = mokhtasat1.txt42.Text
                ' Val reads only the leading number. If t7 holds "12.5m", x5 is -12.5, and if t7
                ' is blank, x5 is 0.
                x5 = -Val(hajm.t7.Text)
                y5 = hajm.t8.Text
                x6 = -Val(hajm.t5.Text)
                y6 = hajm.t6.Text
                x7 = -Val(hajm.t3.Text)
                y7 = hajm.t4.Text
                x8 = -Val(hajm.t1.Text)
                y8 = hajm.t2.Text
                ' The closing point becomes vertex 9, since N + 5 = 4 + 5.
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
                ' pakk2 comes only after all nine pairs and Text2 are written, the same order
                ' every block keeps.
                masahat.pakk2()
                masahat.draw1_masahat()
                kadr()
                SFillchap = masahat.Text1.Text
            End If
            ' Each count N reads the boxes t1 through t(2N), so a larger count reaches further
            ' into the volume screen. Any of those x boxes left blank becomes a 0 coordinate
            ' through Val.
            If Val(hajm.txt6.Text) = 5 Then
                ' N = 5 gives 10 points, the first count that fills tx10/ty10 on the form.
                nchap1 = 10
                x1 = mokhtasat1.txt1.Text
                y1 = mokhtasat1.txt2.Text
                x2 = mokhtasat1.txt3.Text
                y2 = mokhtasat1.txt4.Text
                X3 = mokhtasat1.txt5.Text
                Y3 = mokhtasat1.txt6.Text
                x4 = mokhtasat1.txt41.Text
                y4 = mokhtasat1.txt42.Text
                ' t9/t10 becomes vertex 5, directly after corner 4, and t1/t2 becomes vertex 9.
                ' The highest-numbered pair read always comes first among the extra points.
                x5 = -Val(hajm.t9.Text)
                y5 = hajm.t10.Text
                x6 = -Val(hajm.t7.Text)
                y6 = hajm.t8.Text
                x7 = -Val(hajm.t5.Text)
                y7 = hajm.t6.Text
                x8 = -Val(hajm.t3.Text)
                y8 = hajm.t4.Text
                x9 = -Val(hajm.t1.Text)
                y9 = hajm.t2.Text
                ' x10 holds the closing point. For N = 5 it is vertex 5 + 5 = 10.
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
            ' N = 6 gives 11 points, with extra pairs running from t11/t12 down to t1/t2.
            If Val(hajm.txt6.Text) = 6 Then
                nchap1 = 11
                x1 = mokhtasat1.txt1.Text
                y1 = mokhtasat1.txt2.Text
                x2 = mokhtasat1.txt3.Text
                y2 = mokhtasat1.txt4.Text
                X3 = mokhtasat1.txt5.Text
                Y3 = mokhtasat1.txt6.Text
                x4 = mokhtasat1.txt41.Text
                y4 = mokhtasat1.txt42.Text
                x5 = -Val(hajm.t11.Text)
                y5 = hajm.t12.Text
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
                ' The closing point is vertex 11 for this count.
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
                ' tx11/ty11 is the last slot written for N = 6. The txt41h = "6" block below
                ' writes the same slots from the same boxes.
                masahat.tx11.Text = x11
                masahat.ty11.Text = y11
                masahat.pakk2()
                masahat.draw1_masahat()
                kadr()
                SFillchap = masahat.Text1.Text
            End If
            ' N = 7 reads t1 to t14 and yields 12 points.
            If Val(hajm.txt6.Text) = 7 Then
                nchap1 = 12
                x1 = mokhtasat1.txt1.Text
                y1 = mokhtasat1.txt2.Text
                x2 = mokhtasat1.txt3.Text
                y2 = mokhtasat1.txt4.Text
                X3 = mokhtasat1.txt5.Text
                Y3 = mokhtasat1.txt6.Text
                x4 = mokhtasat1.txt41.Text
                y4 = mokhtasat1.txt42.Text
                ' t13/t14 is the first extra vertex, and t1/t2 ends up as vertex 11.
                x5 = -Val(hajm.t13.Text)
                y5 = hajm.t14.Text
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
                ' The closing point is vertex 12.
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
            If Val(hajm.txt6.Text) = 8 Then
                ' 13 is the largest point count this routine ever writes to Text2.
                nchap1 = 13
                x1 = mokhtasat1.txt1.Text
                y1 = mokhtasat1.txt2.Text
                x2 = mokhtasat1.txt3.Text
                y2 = mokhtasat1.txt4.Text
                X3 = mokhtasat1.txt5.Text
                Y3 = mokhtasat1.txt6.Text
                x4 = mokhtasat1.txt41.Text
                y4 = mokhtasat1.txt42.Text
                ' For the largest count, N = 8, the pairs t15/t16 down to t1/t2 fill vertices 5 to
                ' 12, giving 13 points. No block reads a ninth pair.
                x5 = -Val(hajm.t15.Text)
                y5 = hajm.t16.Text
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
                ' x13/y13 is the highest-numbered vertex variable used anywhere in this routine.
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
                ' tx13/ty13 is the highest form slot this routine writes, and only this block
                ' reaches it.
                masahat.tx13.Text = x13
                masahat.ty13.Text = y13
                masahat.pakk2()
                masahat.draw1_masahat()
                kadr()
                ' Even for the largest count, SFillchap is taken the same way as for the others:
                ' last, after kadr.
                SFillchap = masahat.Text1.Text
            End If
        End If
        ' This branch compares txt41h as text, so it matches exactly "7"; " 7" or "07" match nothing
        ' and no polygon is sent. Each block here from "1" up builds the same points as the
        ' hajm.txt6 block with the same count. A change to one layout has to be made in both places,
        ' or the two ways of choosing the count will draw different polygons.
        If mokhtasat1.txt41h.Text = "7" Then
            ' This block runs only when txt41h holds exactly "7". Because txt41h is then not
            ' empty, the first branch was skipped, so hajm.txt6 plays no part here even if it
            ' holds a different count.
            nchap1 = 12
            x1 = mokhtasat1.txt1.Text
            y1 = mokhtasat1.txt2.Text
            x2 = mokhtasat1.txt3.Text
            y2 = mokhtasat1.txt4.Text
            X3 = mokhtasat1.txt5.Text
            Y3 = mokhtasat1.txt6.Text
            x4 = mokhtasat1.txt41.Text
            y4 = mokhtasat1.txt42.Text
            ' The extra points still come from the volume-screen t boxes, and only the source of
            ' the count differs. With txt41h = "7" and hajm.txt6 = "3", the outline uses seven
            ' volume-screen pairs, not three.
            x5 = -Val(hajm.t13.Text)
            y5 = hajm.t14.Text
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
            ' The closing point is vertex 12, as in the hajm.txt6 = 7 block.
            x12 = mokhtasat1.txt19.Text
            y12 = mokhtasat1.txt20.Text
            ' The txt41h blocks are tested from "7" down to "0", the reverse of the first branch.
            ' Each test is an exact text match on one box, so at most one passes and the test
            ' order does not change the result.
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
        ' Same layout as the hajm.txt6 = 6 case: t11/t12 first, t1/t2 last, then txt19/txt20, 11
        ' points.
        If mokhtasat1.txt41h.Text = "6" Then
            ' Six extra points give 6 + 5 = 11.
            nchap1 = 11
            x1 = mokhtasat1.txt1.Text
            y1 = mokhtasat1.txt2.Text
            x2 = mokhtasat1.txt3.Text
            y2 = mokhtasat1.txt4.Text
            X3 = mokhtasat1.txt5.Text
            Y3 = mokhtasat1.txt6.Text
            x4 = mokhtasat1.txt41.Text
            y4 = mokhtasat1.txt42.Text
            x5 = -Val(hajm.t11.Text)
            y5 = hajm.t12.Text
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
            ' The closing point is vertex 11, right after (-t1, t2) at vertex 10.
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
        ' Exactly "5" gives 10 points, with extra vertices from t9/t10 down to t1/t2, the same as
        ' hajm.txt6 = 5.
        If mokhtasat1.txt41h.Text = "5" Then
            nchap1 = 10
            x1 = mokhtasat1.txt1.Text
            y1 = mokhtasat1.txt2.Text
            x2 = mokhtasat1.txt3.Text
            y2 = mokhtasat1.txt4.Text
            X3 = mokhtasat1.txt5.Text
            Y3 = mokhtasat1.txt6.Text
            x4 = mokhtasat1.txt41.Text
            y4 = mokhtasat1.txt42.Text
            x5 = -Val(hajm.t9.Text)
            y5 = hajm.t10.Text
            x6 = -Val(hajm.t7.Text)
            y6 = hajm.t8.Text
            x7 = -Val(hajm.t5.Text)
            y7 = hajm.t6.Text
            x8 = -Val(hajm.t3.Text)
            y8 = hajm.t4.Text
            x9 = -Val(hajm.t1.Text)
            y9 = hajm.t2.Text
            ' The closing point is vertex 10.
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
        ' Exactly "4" gives 9 points: t7/t8 becomes vertex 5 and t1/t2 becomes vertex 8.
        If mokhtasat1.txt41h.Text = "4" Then
            nchap1 = 9
            x1 = mokhtasat1.txt1.Text
            y1 = mokhtasat1.txt2.Text
            x2 = mokhtasat1.txt3.Text
            y2 = mokhtasat1.txt4.Text
            X3 = mokhtasat1.txt5.Text
            Y3 = mokhtasat1.txt6.Text
            x4 = mokhtasat1.txt41.Text
            y4 = mokhtasat1.txt42.Text
            x5 = -Val(hajm.t7.Text)
            y5 = hajm.t8.Text
            x6 = -Val(hajm.t5.Text)
            y6 = hajm.t6.Text
            x7 = -Val(hajm.t3.Text)
            y7 = hajm.t4.Text
            x8 = -Val(hajm.t1.Text)
            y8 = hajm.t2.Text
            ' The closing point is vertex 9.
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
        ' Exactly "3" gives 8 points, in the same vertex order as the hajm.txt6 = 3 block.
        If mokhtasat1.txt41h.Text = "3" Then
            nchap1 = 8
            x1 = mokhtasat1.txt1.Text
            y1 = mokhtasat1.txt2.Text
            x2 = mokhtasat1.txt3.Text
            y2 = mokhtasat1.txt4.Text
            X3 = mokhtasat1.txt5.Text
            Y3 = mokhtasat1.txt6.Text
            x4 = mokhtasat1.txt41.Text
            y4 = mokhtasat1.txt42.Text
            x5 = -Val(hajm.t5.Text)
            y5 = hajm.t6.Text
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
        ' Exactly "2" gives 7 points: t3/t4, then t1/t2, then txt19/txt20.
        If mokhtasat1.txt41h.Text = "2" Then
            nchap1 = 7
            x1 = mokhtasat1.txt1.Text
            y1 = mokhtasat1.txt2.Text
            x2 = mokhtasat1.txt3.Text
            y2 = mokhtasat1.txt4.Text
            X3 = mokhtasat1.txt5.Text
            Y3 = mokhtasat1.txt6.Text
            x4 = mokhtasat1.txt41.Text
            y4 = mokhtasat1.txt42.Text
            x5 = -Val(hajm.t3.Text)
            y5 = hajm.t4.Text
            x6 = -Val(hajm.t1.Text)
            y6 = hajm.t2.Text
            ' The closing point is vertex 7.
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
        ' With one extra point the polygon is the four corners, then (-t1, t2), then the closing
        ' point: 6 points, as in the hajm.txt6 = 1 case.
        If mokhtasat1.txt41h.Text = "1" Then
            nchap1 = 6
            x1 = mokhtasat1.txt1.Text
            y1 = mokhtasat1.txt2.Text
            x2 = mokhtasat1.txt3.Text
            y2 = mokhtasat1.txt4.Text
            X3 = mokhtasat1.txt5.Text
            Y3 = mokhtasat1.txt6.Text
            x4 = mokhtasat1.txt41.Text
            y4 = mokhtasat1.txt42.Text
            ' For this count only t1/t2 is read from the volume screen, and every other t box is
            ' ignored.
            x5 = -Val(hajm.t1.Text)
            y5 = hajm.t2.Text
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
        ' Count "0": the crossing lies before t1, so the outline has no ground point.
        If mokhtasat1.txt41h.Text = "0" Then
            ' Zero extra points give 0 + 5 = 5: the four corners and the closing point. The first
            ' branch has no counterpart, because a hajm.txt6 value of 0, which is also what blank
            ' or non-numeric text gives, runs no block.
            nchap1 = 5
            x1 = mokhtasat1.txt1.Text
            y1 = mokhtasat1.txt2.Text
            x2 = mokhtasat1.txt3.Text
            y2 = mokhtasat1.txt4.Text
            X3 = mokhtasat1.txt5.Text
            Y3 = mokhtasat1.txt6.Text
            x4 = mokhtasat1.txt41.Text
            y4 = mokhtasat1.txt42.Text
            ' The closing pair moves up to vertex 5, straight after corner 4. No hajm box is read,
            ' so nothing on the volume screen affects this outline.
            x5 = mokhtasat1.txt19.Text
            y5 = mokhtasat1.txt20.Text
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
            ' tx5/ty5 is the last slot written here, the fewest of any block in this routine.
            masahat.tx5.Text = x5
            masahat.ty5.Text = y5
            masahat.pakk2()
            masahat.draw1_masahat()
            kadr()
            ' As in every other block, SFillchap is set as the final step, after draw1_masahat and
            ' kadr have run.
            SFillchap = masahat.Text1.Text
        End If
    End Sub
End Module
