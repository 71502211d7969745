Partial Module Mmasahat

    ''' <summary>
    ''' Builds the left (chap) and right (rast) side polygons of one cross-section, runs each
    ''' through the masahat form, then totals, lists and labels the areas. A side with n slope
    ''' points gets n + 5 vertices: four fixed points from mokhtasat1, the n slope points from hajm,
    ''' and the closing point txt19/txt20. At most one left and one right polygon is evaluated per
    ''' call. When txt41h or txt51h is empty, the count comes from hajm.txt6 or hajm.txt7. Otherwise
    ''' it is read from txt41h or txt51h.
    ''' </summary>
    Sub halate9()

        ' The two cut parts are zeroed on entry so values from an earlier call are not added into
        ' SCut below. SFillchap and SFillrast are not zeroed. When no block below matches, they
        ' keep whatever they held before this call.
        SCutchap = 0
        SCutrast = 0

        ' Holds the entity returned by CadAddText so its colour can be set. It is reused for both
        ' the Fill and the Cut label.
        Dim SFillList As Object
        Dim SFillListS As String

        ' With txt41h empty, the left slope count is taken from hajm.txt6. With txt41h filled in,
        ' these blocks are skipped and the txt41h blocks further down draw the left side, so only
        ' one of the two paths ever runs.
        If mokhtasat1.txt41h.Text = "" Then

            ' Val reads the text as a number: "1" and "1.0" both match, and empty or non-numeric
            ' text gives 0. A value outside 1 to 8 matches no block and leaves SFillchap unchanged.
            If Val(hajm.txt6.Text) = 1 Then
                ' One slope point: 4 fixed points + 1 + the closing point = 6 vertices. The count
                ' goes into masahat.Text2 and equals the number of tx/ty pairs filled in below.
                nchap1 = 6
                ' The first four vertices are the same in every left block: txt1/txt2, txt3/txt4,
                ' txt5/txt6, txt41/txt42.
                x1 = mokhtasat1.txt1.Text
                ' Both polygons begin at txt1/txt2. The right-side blocks read the same field for
                ' their first vertex, so the two outlines share their first point as well as their
                ' closing point txt19/txt20.
                y1 = mokhtasat1.txt2.Text
                ' The left side's second and third vertices come from txt3/txt4 and txt5/txt6. The
                ' right side takes txt11/txt12 and txt13/txt14 in these two places, so changing
                ' one side's fixed points leaves the other side alone.
                x2 = mokhtasat1.txt3.Text
                y2 = mokhtasat1.txt4.Text
                X3 = mokhtasat1.txt5.Text
                Y3 = mokhtasat1.txt6.Text
                ' txt41/txt42 is the last fixed vertex on the left, and the slope points always
                ' follow it from index 5 upward. On the right, txt51/txt52 takes this place.
                x4 = mokhtasat1.txt41.Text
                y4 = mokhtasat1.txt42.Text
                ' Left-side slope x values are negated, while the right side uses the same kind of
                ' value unsigned. Val returns 0 for empty or non-numeric text and stops at the
                ' first character it cannot read, so "3,5" gives 3. The y value is taken as text
                ' without Val.
                x5 = -Val(hajm.t1.Text)
                ' For example, t1 = "4.25" gives x5 = -4.25, and t1 = "-4.25" gives 4.25, because
                ' the minus is applied after Val has read the sign. An empty t1 gives zero.
                y5 = hajm.t2.Text
                ' txt19/txt20 is always the last vertex, on both sides and for every count.
                x6 = mokhtasat1.txt19.Text
                ' In every block the closing point is written at the index equal to the count,
                ' here 6. So masahat.Text2 and the last filled tx/ty pair always agree, and a new
                ' block must keep the two in step.
                y6 = mokhtasat1.txt20.Text
                ' The order pakk1, then the tx/ty fields, then pakk2, then draw1_masahat is the
                ' same in every block. Text1 is read only after draw1_masahat has run, so moving
                ' the read earlier would pick up a stale value.
                masahat.pakk1()
                ' Fields above the count, here tx7/ty7 to tx13/ty13, are not written by this
                ' block. Whatever they hold after pakk1 is left as it is.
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
                ' pakk2 is reached only after the count and all six pairs are in place, so it sees
                ' this block's complete vertex list.
                masahat.pakk2()
                masahat.draw1_masahat()
                ' kadr is called after every left-side drawing. None of the right-side blocks call
                ' it.
                kadr()
                ' The left area comes back as text. It is turned into a number with Val only when
                ' the totals are formed.
                SFillchap = masahat.Text1.Text

            End If
            ' Two slope points give 7 vertices. The pairs are entered highest first, t3/t4 then
            ' t1/t2, so t1/t2 always sits just before the closing point. Swapping them changes the
            ' outline that masahat receives.
            If Val(hajm.txt6.Text) = 2 Then
                ' With n slope points, the pair t(2k-1)/t(2k) lands at index n + 5 - k. For n = 2
                ' that puts t3/t4 (k = 2) at index 5, t1/t2 (k = 1) at index 6, and the closing
                ' point at 7, the value stored in nchap1.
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
                ' t1/t2 fills x6/y6 here but x5/y5 in the one-point block, so the same hajm field
                ' moves to a different masahat slot whenever the count changes.
                x6 = -Val(hajm.t1.Text)
                y6 = hajm.t2.Text
                x7 = mokhtasat1.txt19.Text
                y7 = mokhtasat1.txt20.Text
                ' masahat is one form shared by every block of this method. The next block that
                ' calls pakk1 and refills it, including a right-side block, replaces what this
                ' block wrote.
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
                ' tx7/ty7 is first written at count 2. The one-point block never touches it.
                masahat.tx7.Text = x7
                masahat.ty7.Text = y7
                masahat.pakk2()
                masahat.draw1_masahat()
                kadr()
                ' SFillchap is copied here, before the right-side blocks further down reuse
                ' masahat and replace Text1 with their own result.
                SFillchap = masahat.Text1.Text
            End If
            ' Three slope points give 8 vertices, taken from t5/t6, t3/t4, t1/t2 in that order.
            If Val(hajm.txt6.Text) = 3 Then
                ' A block writes the x/y variables only up to its own count, and only those up to
                ' nchap1 are copied into the form. So higher-numbered variables left over from
                ' another block never reach masahat.
                nchap1 = 8
                x1 = mokhtasat1.txt1.Text
                y1 = mokhtasat1.txt2.Text
                x2 = mokhtasat1.txt3.Text
                y2 = mokhtasat1.txt4.Text
                X3 = mokhtasat1.txt5.Text
                Y3 = mokhtasat1.txt6.Text
                x4 = mokhtasat1.txt41.Text
                y4 = mokhtasat1.txt42.Text
                ' The slope pairs are walked from the highest downward: x5 takes t5, x6 takes t3
                ' and x7 takes t1. This is the n + 5 - k rule with n = 3.
                x5 = -Val(hajm.t5.Text)
                y5 = hajm.t6.Text
                x6 = -Val(hajm.t3.Text)
                y6 = hajm.t4.Text
                x7 = -Val(hajm.t1.Text)
                y7 = hajm.t2.Text
                x8 = mokhtasat1.txt19.Text
                y8 = mokhtasat1.txt20.Text
                ' Each block runs pakk1, pakk2 and draw1_masahat once, so a count of 3 gives
                ' exactly one evaluation of the left polygon on this path.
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
                ' The closing point takes tx8/ty8, index 8 = 4 + 3 + 1, matching nchap1.
                masahat.tx8.Text = x8
                masahat.ty8.Text = y8
                masahat.pakk2()
                masahat.draw1_masahat()
                ' kadr runs between the drawing and the read of Text1, so SFillchap holds the
                ' value Text1 has once kadr has returned.
                kadr()
                SFillchap = masahat.Text1.Text
            End If
            ' Four slope points give 9 vertices: t7/t8 down to t1/t2, then txt19/txt20 as tx9/ty9.
            If Val(hajm.txt6.Text) = 4 Then
                ' Val lets loosely typed text select a block. txt6 = "4.0" and txt6 = "4 points"
                ' both give 4, because Val drops blanks and stops at the first letter, so either
                ' one runs this block.
                nchap1 = 9

                x1 = mokhtasat1.txt1.Text
                y1 = mokhtasat1.txt2.Text
                x2 = mokhtasat1.txt3.Text
                y2 = mokhtasat1.txt4.Text
                X3 = mokhtasat1.txt5.Text
                Y3 = mokhtasat1.txt6.Text
                x4 = mokhtasat1.txt41.Text
                y4 = mokhtasat1.txt42.Text
                ' An empty t7 makes x5 zero instead of raising an error. A missing slope point
                ' therefore becomes a vertex at x = 0 with whatever y t8 holds.
                x5 = -Val(hajm.t7.Text)
                y5 = hajm.t8.Text
                x6 = -Val(hajm.t5.Text)
                y6 = hajm.t6.Text
                x7 = -Val(hajm.t3.Text)
                y7 = hajm.t4.Text
                x8 = -Val(hajm.t1.Text)
                y8 = hajm.t2.Text
                x9 = mokhtasat1.txt19.Text
                y9 = mokhtasat1.txt20.Text
                ' As in every block, the coordinates are gathered into x/y variables first and
                ' copied into masahat only after pakk1 has run on the form.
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
                ' tx9/ty9 holds the closing point at count 4. At count 5 and above, the same slot
                ' carries a slope point instead.
                masahat.tx9.Text = x9
                masahat.ty9.Text = y9
                masahat.pakk2()
                masahat.draw1_masahat()
                kadr()
                ' The area of this nine-vertex outline replaces any SFillchap value from before
                ' the call.
                SFillchap = masahat.Text1.Text
            End If
            ' Five slope points give 10 vertices: t9/t10 down to t1/t2, then the closing point as
            ' tx10/ty10.
            If Val(hajm.txt6.Text) = 5 Then
                ' Each If reads txt6 again and compares it with a different number. Two of these
                ' blocks can both run only if a method called in between changes txt6.
                nchap1 = 10

                x1 = mokhtasat1.txt1.Text
                y1 = mokhtasat1.txt2.Text
                x2 = mokhtasat1.txt3.Text
                y2 = mokhtasat1.txt4.Text
                X3 = mokhtasat1.txt5.Text
                Y3 = mokhtasat1.txt6.Text
                x4 = mokhtasat1.txt41.Text
                y4 = mokhtasat1.txt42.Text
                ' Count 5 starts with t9/t10 at index 5 = 5 + 5 - 5 and ends with t1/t2 at index
                ' 9.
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
                x10 = mokhtasat1.txt19.Text
                y10 = mokhtasat1.txt20.Text
                ' All ten pairs are read from mokhtasat1 and hajm before pakk1 is called, so
                ' nothing pakk1 changes can reach this block's coordinates.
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
                ' tx10/ty10 is the closing point at count 5, one past the last slope point at
                ' index 9.
                masahat.tx10.Text = x10
                masahat.ty10.Text = y10
                masahat.pakk2()
                masahat.draw1_masahat()
                kadr()
                SFillchap = masahat.Text1.Text
            End If
            ' Six slope points give 11 vertices: t11/t12 down to t1/t2, then the closing point as
            ' tx11/ty11.
            If Val(hajm.txt6.Text) = 6 Then
                ' Count 6 gives 11 vertices, with t11/t12 at index 5 and t1/t2 at index 10 by the
                ' n + 5 - k rule.
                nchap1 = 11

                x1 = mokhtasat1.txt1.Text
                y1 = mokhtasat1.txt2.Text
                x2 = mokhtasat1.txt3.Text
                y2 = mokhtasat1.txt4.Text
                X3 = mokhtasat1.txt5.Text
                Y3 = mokhtasat1.txt6.Text
                x4 = mokhtasat1.txt41.Text
                y4 = mokhtasat1.txt42.Text
                ' t11 and t12 are read only from count 6 upward. Lower counts never look at them,
                ' so leftover text there has no effect on a smaller count.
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
                x11 = mokhtasat1.txt19.Text
                y11 = mokhtasat1.txt20.Text
                ' Eleven pairs and the count are written. tx12/ty12 and tx13/ty13 stay as pakk1 or
                ' an earlier block left them.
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
                ' The closing point sits at index 11 = 4 + 6 + 1.
                masahat.tx11.Text = x11
                masahat.ty11.Text = y11
                masahat.pakk2()
                masahat.draw1_masahat()
                kadr()
                SFillchap = masahat.Text1.Text
            End If
            ' Seven slope points give 12 vertices: t13/t14 down to t1/t2, then the closing point
            ' as tx12/ty12.
            If Val(hajm.txt6.Text) = 7 Then
                ' Count 7 gives 12 vertices: t13/t14 at index 5 down to t1/t2 at index 11.
                nchap1 = 12

                x1 = mokhtasat1.txt1.Text
                y1 = mokhtasat1.txt2.Text
                x2 = mokhtasat1.txt3.Text
                y2 = mokhtasat1.txt4.Text
                X3 = mokhtasat1.txt5.Text
                Y3 = mokhtasat1.txt6.Text
                x4 = mokhtasat1.txt41.Text
                y4 = mokhtasat1.txt42.Text
                ' -Val reads only the number at the start of t13. "2.5m" gives x5 = -2.5, and
                ' "m2.5" gives zero.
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
                ' The closing point sits at index 12 = 4 + 7 + 1.
                masahat.tx12.Text = x12
                masahat.ty12.Text = y12
                masahat.pakk2()
                masahat.draw1_masahat()
                kadr()
                SFillchap = masahat.Text1.Text
            End If
            ' Eight slope points give 13 vertices, using t15/t16 down to t1/t2 and fields tx1 to
            ' tx13. This is the largest count the txt6 path handles.
            If Val(hajm.txt6.Text) = 8 Then
                ' txt6 = 8.5 or 9 selects no block here, since Val returns those exact numbers and
                ' no If compares with them. The left fill then keeps its value from before the
                ' call.
                nchap1 = 13

                x1 = mokhtasat1.txt1.Text
                y1 = mokhtasat1.txt2.Text
                x2 = mokhtasat1.txt3.Text
                y2 = mokhtasat1.txt4.Text
                X3 = mokhtasat1.txt5.Text
                Y3 = mokhtasat1.txt6.Text
                x4 = mokhtasat1.txt41.Text
                y4 = mokhtasat1.txt42.Text
                ' t15/t16 is the highest slope pair that any block in this method reads.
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
                ' tx13/ty13 is the highest form field this method writes, and only the count-8
                ' blocks use it.
                masahat.tx13.Text = x13
                masahat.ty13.Text = y13
                masahat.pakk2()
                masahat.draw1_masahat()
                kadr()
                SFillchap = masahat.Text1.Text
            End If
        End If

        ' The right side follows the same scheme, keyed on txt51h and hajm.txt7. Its fixed points
        ' are txt1/txt2, txt11/txt12, txt13/txt14 and txt51/txt52, and its slope pairs come from
        ' hajm.tt*.
        If mokhtasat1.txt51h.Text = "" Then

            ' As with txt6, Val reads the text as a number, and empty or non-numeric txt7 gives 0.
            ' A value outside 1 to 8 leaves SFillrast unchanged.
            If Val(hajm.txt7.Text) = 1 Then
                ' One slope point: 4 + 1 + 1 = 6 vertices.
                nrast1 = 6
                ' When txt41h and txt51h are both empty, the left polygon has already been drawn
                ' and its area copied, so masahat can be refilled here for the right side.
                x1 = mokhtasat1.txt1.Text
                y1 = mokhtasat1.txt2.Text
                ' txt11/txt12 and txt13/txt14 replace the left side's txt3/txt4 and txt5/txt6 as
                ' the second and third vertices.
                x2 = mokhtasat1.txt11.Text
                y2 = mokhtasat1.txt12.Text
                X3 = mokhtasat1.txt13.Text
                Y3 = mokhtasat1.txt14.Text
                ' txt51/txt52 is the fourth fixed vertex on the right, in the place txt41/txt42
                ' holds on the left.
                x4 = mokhtasat1.txt51.Text
                y4 = mokhtasat1.txt52.Text
                ' Right-side slope x values are not negated, unlike the left side's -Val(hajm.t*).
                x5 = Val(hajm.tt1.Text)
                ' For example, tt1 = "3.5" gives x5 = 3.5 here, while the same text in t1 would
                ' give -3.5 on the left.
                y5 = hajm.tt2.Text
                x6 = mokhtasat1.txt19.Text
                y6 = mokhtasat1.txt20.Text
                ' With txt41h filled and txt51h empty, this right-side drawing runs before the
                ' left one in the txt41h blocks further down. Which side masahat holds last
                ' therefore depends on which fields are empty.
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
                ' No kadr call follows the right-side drawing.
                masahat.draw1_masahat()
                ' SFillrast is read right after draw1_masahat, with no other call between them.
                SFillrast = masahat.Text1.Text


            End If
            ' Two slope points give 7 vertices, with tt3/tt4 entered before tt1/tt2.
            If Val(hajm.txt7.Text) = 2 Then
                ' Count 2 on the right puts tt3/tt4 at index 5 and tt1/tt2 at index 6, the same n
                ' + 5 - k rule as on the left.
                nrast1 = 7
                x1 = mokhtasat1.txt1.Text
                y1 = mokhtasat1.txt2.Text
                x2 = mokhtasat1.txt11.Text
                y2 = mokhtasat1.txt12.Text
                X3 = mokhtasat1.txt13.Text
                Y3 = mokhtasat1.txt14.Text
                x4 = mokhtasat1.txt51.Text
                y4 = mokhtasat1.txt52.Text
                ' Val stops at the first character it cannot read, so tt3 = "1,75" gives x5 = 1,
                ' not 1.75.
                x5 = Val(hajm.tt3.Text)
                y5 = hajm.tt4.Text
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
                ' This overwrites any SFillrast value from an earlier call. A txt7 that matches no
                ' block leaves the earlier value in place.
                SFillrast = masahat.Text1.Text
            End If
            ' Three slope points give 8 vertices: tt5/tt6, tt3/tt4, tt1/tt2.
            If Val(hajm.txt7.Text) = 3 Then
                ' Count 3 gives 8 vertices, with tt5/tt6 first and txt19/txt20 at index 8.
                nrast1 = 8
                x1 = mokhtasat1.txt1.Text
                y1 = mokhtasat1.txt2.Text
                x2 = mokhtasat1.txt11.Text
                y2 = mokhtasat1.txt12.Text
                X3 = mokhtasat1.txt13.Text
                Y3 = mokhtasat1.txt14.Text
                x4 = mokhtasat1.txt51.Text
                y4 = mokhtasat1.txt52.Text
                x5 = Val(hajm.tt5.Text)
                y5 = hajm.tt6.Text
                x6 = Val(hajm.tt3.Text)
                y6 = hajm.tt4.Text
                x7 = Val(hajm.tt1.Text)
                y7 = hajm.tt2.Text
                x8 = mokhtasat1.txt19.Text
                y8 = mokhtasat1.txt20.Text
                ' The vertex count goes into Text2 right after pakk1 and before any coordinate, in
                ' the same position as on the left.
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
            ' Four slope points give 9 vertices.
            If Val(hajm.txt7.Text) = 4 Then
                ' Val(txt7) = 4 also matches "4.0" or " 4". A text such as "four" gives 0 and runs
                ' no block.
                nrast1 = 9

                x1 = mokhtasat1.txt1.Text
                y1 = mokhtasat1.txt2.Text
                x2 = mokhtasat1.txt11.Text
                y2 = mokhtasat1.txt12.Text
                X3 = mokhtasat1.txt13.Text
                Y3 = mokhtasat1.txt14.Text
                x4 = mokhtasat1.txt51.Text
                y4 = mokhtasat1.txt52.Text
                ' tt7/tt8 is the highest pair at count 4. tt9 and above are not read.
                x5 = Val(hajm.tt7.Text)
                y5 = hajm.tt8.Text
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
            ' Five slope points give 10 vertices.
            If Val(hajm.txt7.Text) = 5 Then
                ' Count 5 gives 10 vertices, from tt9/tt10 at index 5 down to tt1/tt2 at index 9.
                nrast1 = 10

                x1 = mokhtasat1.txt1.Text
                y1 = mokhtasat1.txt2.Text
                x2 = mokhtasat1.txt11.Text
                y2 = mokhtasat1.txt12.Text
                X3 = mokhtasat1.txt13.Text
                Y3 = mokhtasat1.txt14.Text
                x4 = mokhtasat1.txt51.Text
                y4 = mokhtasat1.txt52.Text
                x5 = Val(hajm.tt9.Text)
                y5 = hajm.tt10.Text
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
            ' Six slope points give 11 vertices.
            If Val(hajm.txt7.Text) = 6 Then
                ' Count 6 gives 11 vertices, with tt11/tt12 at index 5 and the closing point at
                ' 11.
                nrast1 = 11

                x1 = mokhtasat1.txt1.Text
                y1 = mokhtasat1.txt2.Text
                x2 = mokhtasat1.txt11.Text
                y2 = mokhtasat1.txt12.Text
                X3 = mokhtasat1.txt13.Text
                Y3 = mokhtasat1.txt14.Text
                x4 = mokhtasat1.txt51.Text
                y4 = mokhtasat1.txt52.Text
                x5 = Val(hajm.tt11.Text)
                y5 = hajm.tt12.Text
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
            ' Seven slope points give 12 vertices.
            If Val(hajm.txt7.Text) = 7 Then
                ' Count 7 gives 12 vertices, with tt13/tt14 at index 5 and the closing point at
                ' 12.
                nrast1 = 12

                x1 = mokhtasat1.txt1.Text
                y1 = mokhtasat1.txt2.Text
                x2 = mokhtasat1.txt11.Text
                y2 = mokhtasat1.txt12.Text
                X3 = mokhtasat1.txt13.Text
                Y3 = mokhtasat1.txt14.Text
                x4 = mokhtasat1.txt51.Text
                y4 = mokhtasat1.txt52.Text
                x5 = Val(hajm.tt13.Text)
                y5 = hajm.tt14.Text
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
            ' Eight slope points give 13 vertices, using tt15/tt16 down to tt1/tt2.
            If Val(hajm.txt7.Text) = 8 Then
                ' As on the left, txt7 values above 8 or with a fraction select no block.
                nrast1 = 13

                x1 = mokhtasat1.txt1.Text
                y1 = mokhtasat1.txt2.Text
                x2 = mokhtasat1.txt11.Text
                y2 = mokhtasat1.txt12.Text
                X3 = mokhtasat1.txt13.Text
                Y3 = mokhtasat1.txt14.Text
                x4 = mokhtasat1.txt51.Text
                y4 = mokhtasat1.txt52.Text
                ' tt15/tt16 is the highest right-side pair read anywhere in this method.
                x5 = Val(hajm.tt15.Text)
                y5 = hajm.tt16.Text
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
                ' After this line the right result is held in SFillrast. The txt51h blocks further
                ' down compare with "0" to "7", so an empty txt51h matches none of them and they
                ' do not redraw the right side.
                SFillrast = masahat.Text1.Text
            End If
        End If

        ' Here txt41h is compared as a string, not as a number, so only the exact texts "0" to "7"
        ' select a block. "7.0", " 7" or "8" match nothing and leave SFillchap as it was.
        ' Each block from "1" up builds the same polygon as the txt6 block with the same count.
        If mokhtasat1.txt41h.Text = "7" Then

            ' Seven slope points: 4 + 7 + 1 = 12 vertices, identical to the txt6 = 7 block.
            nchap1 = 12
            ' Only the count comes from txt41h. The coordinates are still read from hajm.t1 to
            ' t14, exactly as on the txt6 path.
            x1 = mokhtasat1.txt1.Text
            y1 = mokhtasat1.txt2.Text
            x2 = mokhtasat1.txt3.Text
            y2 = mokhtasat1.txt4.Text
            X3 = mokhtasat1.txt5.Text
            Y3 = mokhtasat1.txt6.Text
            x4 = mokhtasat1.txt41.Text
            y4 = mokhtasat1.txt42.Text
            ' txt41h = "7" reads the same t13/t14 down to t1/t2 as txt6 = 7, whatever txt6 holds,
            ' because txt6 is not consulted once txt41h is filled.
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
            x12 = mokhtasat1.txt19.Text
            y12 = mokhtasat1.txt20.Text
            ' The blocks in this section alternate left and right from "7" down to "0". Because
            ' the two sides are keyed on different fields, one call can run one block of each.
            ' With txt41h = "2" and txt51h = "5", the right side is drawn at "5" before the left
            ' side at "2".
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
            ' SFillchap is copied before the txt51h = "7" block just below refills masahat.
            SFillchap = masahat.Text1.Text
        End If
        ' This is the right-side counterpart, keyed on the exact text of txt51h. It also has no
        ' kadr call.
        If mokhtasat1.txt51h.Text = "7" Then
            ' Seven slope points on the right give 12 vertices.
            nrast1 = 12
            ' With txt51h filled, the txt7 path above was skipped, so this block or one of the
            ' lower txt51h blocks supplies the right polygon instead.
            x1 = mokhtasat1.txt1.Text
            y1 = mokhtasat1.txt2.Text
            x2 = mokhtasat1.txt11.Text
            y2 = mokhtasat1.txt12.Text
            X3 = mokhtasat1.txt13.Text
            Y3 = mokhtasat1.txt14.Text
            x4 = mokhtasat1.txt51.Text
            y4 = mokhtasat1.txt52.Text
            ' tt13 is read unsigned, as on the txt7 path, so tt13 = "2" gives x5 = 2.
            x5 = Val(hajm.tt13.Text)
            y5 = hajm.tt14.Text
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
            ' If the left side took the txt6 path while txt51h is "7", the left was drawn at the
            ' top of the method and this right drawing comes last.
            SFillrast = masahat.Text1.Text
        End If
        ' Six left slope points give 11 vertices.
        If mokhtasat1.txt41h.Text = "6" Then
            ' txt41h = "6" matches only that exact text. " 6" with a leading blank skips this
            ' block and every other one, leaving SFillchap as before.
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
        ' Six right slope points give 11 vertices.
        If mokhtasat1.txt51h.Text = "6" Then
            ' Count "6" on the right gives 11 vertices, with tt11/tt12 at index 5 and tt1/tt2 at
            ' index 10.
            nrast1 = 11
            x1 = mokhtasat1.txt1.Text
            y1 = mokhtasat1.txt2.Text
            x2 = mokhtasat1.txt11.Text
            y2 = mokhtasat1.txt12.Text
            X3 = mokhtasat1.txt13.Text
            Y3 = mokhtasat1.txt14.Text
            x4 = mokhtasat1.txt51.Text
            y4 = mokhtasat1.txt52.Text
            x5 = Val(hajm.tt11.Text)
            y5 = hajm.tt12.Text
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

        ' Five left slope points give 10 vertices.
        If mokhtasat1.txt41h.Text = "5" Then
            ' Count "5" gives 10 vertices, with t9/t10 down to t1/t2 filling indexes 5 to 9 and
            ' the closing point at 10.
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
        ' Five right slope points give 10 vertices.
        If mokhtasat1.txt51h.Text = "5" Then
            ' Count "5" on the right reads tt9/tt10 down to tt1/tt2 and nothing higher.
            nrast1 = 10
            x1 = mokhtasat1.txt1.Text
            y1 = mokhtasat1.txt2.Text
            x2 = mokhtasat1.txt11.Text
            y2 = mokhtasat1.txt12.Text
            X3 = mokhtasat1.txt13.Text
            Y3 = mokhtasat1.txt14.Text
            x4 = mokhtasat1.txt51.Text
            y4 = mokhtasat1.txt52.Text
            x5 = Val(hajm.tt9.Text)
            y5 = hajm.tt10.Text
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

        ' Four left slope points give 9 vertices.
        If mokhtasat1.txt41h.Text = "4" Then
            ' Each txt41h block compares with a different string, so two of them can run in one
            ' call only if a called method changes txt41h between them. The same holds for txt51h.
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
        ' Four right slope points give 9 vertices.
        If mokhtasat1.txt51h.Text = "4" Then
            ' Count "4" on the right reads tt7/tt8 down to tt1/tt2 and nothing above them.
            nrast1 = 9
            x1 = mokhtasat1.txt1.Text
            y1 = mokhtasat1.txt2.Text
            x2 = mokhtasat1.txt11.Text
            y2 = mokhtasat1.txt12.Text
            X3 = mokhtasat1.txt13.Text
            Y3 = mokhtasat1.txt14.Text
            x4 = mokhtasat1.txt51.Text
            y4 = mokhtasat1.txt52.Text
            x5 = Val(hajm.tt7.Text)
            y5 = hajm.tt8.Text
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

        ' Three left slope points give 8 vertices.
        If mokhtasat1.txt41h.Text = "3" Then
            ' Count "3" on the left uses t5/t6, t3/t4 and t1/t2 at indexes 5, 6 and 7. t7 and
            ' above are ignored.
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
        ' Three right slope points give 8 vertices.
        If mokhtasat1.txt51h.Text = "3" Then
            ' Count "3" on the right puts tt5/tt6 at 5, tt3/tt4 at 6, tt1/tt2 at 7 and txt19/txt20
            ' at 8.
            nrast1 = 8
            x1 = mokhtasat1.txt1.Text
            y1 = mokhtasat1.txt2.Text
            x2 = mokhtasat1.txt11.Text
            y2 = mokhtasat1.txt12.Text
            X3 = mokhtasat1.txt13.Text
            Y3 = mokhtasat1.txt14.Text
            x4 = mokhtasat1.txt51.Text
            y4 = mokhtasat1.txt52.Text
            x5 = Val(hajm.tt5.Text)
            y5 = hajm.tt6.Text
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

        ' Two left slope points give 7 vertices.
        If mokhtasat1.txt41h.Text = "2" Then
            ' txt41h = "2" and txt6 = 2 produce the same seven vertices from the same fields.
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
        ' Two right slope points give 7 vertices.
        If mokhtasat1.txt51h.Text = "2" Then
            ' txt51h = "2" and txt7 = 2 produce the same seven right-side vertices from tt3/tt4
            ' and tt1/tt2.
            nrast1 = 7
            x1 = mokhtasat1.txt1.Text
            y1 = mokhtasat1.txt2.Text
            x2 = mokhtasat1.txt11.Text
            y2 = mokhtasat1.txt12.Text
            X3 = mokhtasat1.txt13.Text
            Y3 = mokhtasat1.txt14.Text
            x4 = mokhtasat1.txt51.Text
            y4 = mokhtasat1.txt52.Text
            x5 = Val(hajm.tt3.Text)
            y5 = hajm.tt4.Text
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

        ' One left slope point gives 6 vertices.
        If mokhtasat1.txt41h.Text = "1" Then
            ' Count "1" gives six vertices, with t1/t2 as the only slope point at index 5.
            nchap1 = 6

            x1 = mokhtasat1.txt1.Text
            y1 = mokhtasat1.txt2.Text
            x2 = mokhtasat1.txt3.Text
            y2 = mokhtasat1.txt4.Text
            X3 = mokhtasat1.txt5.Text
            Y3 = mokhtasat1.txt6.Text
            x4 = mokhtasat1.txt41.Text
            y4 = mokhtasat1.txt42.Text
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
        ' One right slope point gives 6 vertices.
        If mokhtasat1.txt51h.Text = "1" Then
            ' Count "1" on the right gives six vertices, with tt1/tt2 alone at index 5.
            nrast1 = 6
            x1 = mokhtasat1.txt1.Text
            y1 = mokhtasat1.txt2.Text
            x2 = mokhtasat1.txt11.Text
            y2 = mokhtasat1.txt12.Text
            X3 = mokhtasat1.txt13.Text
            Y3 = mokhtasat1.txt14.Text
            x4 = mokhtasat1.txt51.Text
            y4 = mokhtasat1.txt52.Text
            x5 = Val(hajm.tt1.Text)
            y5 = hajm.tt2.Text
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
        ' Count "0": the crossing lies before t1, so the outline has no ground point.
        If mokhtasat1.txt41h.Text = "0" Then
            ' nchap1 = 5 = 4 + 0 + 1. No hajm field is read here. The txt6 path has no block for
            ' 0, so an empty or zero txt6 draws nothing there, while txt41h = "0" draws this
            ' five-vertex outline.
            nchap1 = 5

            x1 = mokhtasat1.txt1.Text
            y1 = mokhtasat1.txt2.Text
            x2 = mokhtasat1.txt3.Text
            y2 = mokhtasat1.txt4.Text
            X3 = mokhtasat1.txt5.Text
            Y3 = mokhtasat1.txt6.Text
            x4 = mokhtasat1.txt41.Text
            y4 = mokhtasat1.txt42.Text
            ' With no slope point, tx5/ty5 carries the closing point txt19/txt20 directly after
            ' txt41/txt42.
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
            masahat.tx5.Text = x5
            masahat.ty5.Text = y5
            masahat.pakk2()
            masahat.draw1_masahat()
            ' kadr follows this drawing too, so every left block on both paths calls it, count 0
            ' included.
            kadr()
            SFillchap = masahat.Text1.Text
        End If
        ' Count "0": the crossing lies before tt1, so the outline has no ground point.
        If mokhtasat1.txt51h.Text = "0" Then
            ' Count "0" on the right also gives five vertices: txt1/txt2, txt11/txt12,
            ' txt13/txt14, txt51/txt52, then txt19/txt20, with no tt field read.
            nrast1 = 5
            x1 = mokhtasat1.txt1.Text
            y1 = mokhtasat1.txt2.Text
            x2 = mokhtasat1.txt11.Text
            y2 = mokhtasat1.txt12.Text
            X3 = mokhtasat1.txt13.Text
            Y3 = mokhtasat1.txt14.Text
            x4 = mokhtasat1.txt51.Text
            y4 = mokhtasat1.txt52.Text
            x5 = mokhtasat1.txt19.Text
            y5 = mokhtasat1.txt20.Text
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
            masahat.pakk2()
            masahat.draw1_masahat()
            ' This is the last place SFillrast can be set. From here on it is only read.
            SFillrast = masahat.Text1.Text
        End If

        ' Val turns an empty area text into 0, so a side that was never drawn adds nothing beyond
        ' what SFillchap or SFillrast already held. For example, "10.1234" plus "5.2" gives
        ' 15.3234.
        SFill = Val(SFillchap) + Val(SFillrast)
        ' The cut parts were set to 0 at the top and no line in between assigns them. Unless a
        ' called method changes them, SCut comes out as 0 + 0.
        SCut = Val(SCutchap) + Val(SCutrast)
        ' Rounds to three decimals, so 15.3234 becomes 15.323. Math.Round rounds an exact midpoint
        ' to the even digit by default. The rounded values are the ones listed, stored and drawn
        ' below.
        SFill = Math.Round(SFill, 3)
        ' SCut is rounded to the same three decimals as SFill, so 2.71828 would become 2.718.
        SCut = Math.Round(SCut, 3)


        ' The list is cleared first so it shows only this call's result lines.
        hajm.List1.Items.Clear()
        ' Every call adds these four items in the same fixed order: "9", the halat line, Fill,
        ' then Cut.
        hajm.List1.Items.Add("9")
        ' The "9" item and the "halat=  A" line are fixed text. Only the Fill and Cut items depend
        ' on the input.
        hajm.List1.Items.Add("halat=  A")
        hajm.List1.Items.Add("Fill=  " & SFill)
        ' Fill and Cut are joined to their labels with &, so the list shows the rounded numbers as
        ' text.
        hajm.List1.Items.Add("Cut=  " & SCut)

        ' The same rounded totals also go into the hajm text boxes, with the type set to "A".
        hajm.txttype.Text = "A"
        ' txtfill and txtcut receive the same rounded numbers that the list shows, so the two
        ' displays cannot differ.
        hajm.txtfill.Text = SFill
        hajm.txtcut.Text = SCut

        ' The drawing label uses "Fill: " with a colon, while the list item uses "Fill=  ", so the
        ' same number appears with different wording in the two places.
        SFillListS = ("Fill: " & SFill)
        ' The Fill label is placed at xmarkaz - 27, ymarkaz - 18. The Cut label below goes one
        ' drawing unit lower, at ymarkaz - 19.
        Call CadSetTextHeight(draw1.hDwg, 0.8)
        ' Both labels are created after the single CadSetTextHeight call, so each is drawn at
        ' height 0.8. xmarkaz and ymarkaz are not set in this method, and both labels move with
        ' them.
        SFillList = CadAddText(draw1.hDwg, SFillListS, xmarkaz - 27, ymarkaz - 18, 0)
        ' CadAddText returns the new text entity, and its colour is set at once, before SFillList
        ' is reassigned to the Cut label.
        Call CadEntityPutColor(SFillList, 2)
        SFillListS = ("Cut: " & SCut)
        ' Reassigning SFillList drops the reference to the Fill label, which by then already has
        ' its colour.
        SFillList = CadAddText(draw1.hDwg, SFillListS, xmarkaz - 27, ymarkaz - 19, 0)
        ' The Cut label gets the same colour index, 2, as the Fill label.
        Call CadEntityPutColor(SFillList, 2)
        ' The drawing is refreshed once, after both labels and their colours are set.
        Call CadUpdate(draw1.hDwg)


    End Sub


End Module
