' Builds two coordinate lists from text boxes on the mokhtasat1 and hajm forms, passes each list
' to the masahat form and reads a result back from it, then reports the two results as Fill and
' Cut. Every pass follows the same order: copy points into the shared fields x1..x13 and y1..y13,
' set nchap1 to the point count, call masahat.pakk1, write the count and points into masahat's
' Text2 and tx/ty boxes, call masahat.pakk2, masahat.draw1_masahat and kadr, and read
' masahat.Text1. The first pass sets SFillchap and the second sets SCutchap. Each is added to
' SFillrast or SCutrast and rounded. The totals go to hajm's list and boxes and are drawn as two
' labels on the CAD drawing.
Partial Module Mmasahat

    ''' <summary>
    ''' The first pass picks one of nine fixed layouts from mokhtasat1.txt41h, so the point count
    ''' follows that box. The second pass instead keeps only the hajm points whose negated x lies
    ''' strictly between Val(mokhtasat1.txt43) and Val(mokhtasat1.txt47). Both passes share the same
    ''' module fields. Any change to one pass's slot layout has to keep the tx/ty writes and the
    ''' zero-based count in step with it.
    ''' </summary>
    Public Sub halate7()

        ' This is called once, before the branch on txt41h, so anything it changes in the shared
        ' fields or forms happens before either pass reads them.
        halatekomakifillR()
        ' An empty txt41h gives the largest layout, up to 13 points. If txt41h matches none of the
        ' nine values tested below, no first-pass block runs. SFillchap then keeps whatever it
        ' held before, and that value is still summed at the end.
        If mokhtasat1.txt41h.Text = "" Then
            ' This starting value is replaced by the zero checks further down before it is used.
            nchap1 = 13
            ' Points 1 to 5 come from the same mokhtasat1 pairs in every first-pass block, in this
            ' order: txt41/42, txt5/6, txt3/4, txt1/2, txt19/20.
            x1 = mokhtasat1.txt41.Text
            y1 = mokhtasat1.txt42.Text

            x2 = mokhtasat1.txt5.Text
            y2 = mokhtasat1.txt6.Text

            X3 = mokhtasat1.txt3.Text
            Y3 = mokhtasat1.txt4.Text

            x4 = mokhtasat1.txt1.Text
            y4 = mokhtasat1.txt2.Text

            x5 = mokhtasat1.txt19.Text
            y5 = mokhtasat1.txt20.Text

            ' The hajm boxes are read in pairs. The odd-numbered box gives x with its sign
            ' flipped, and the next box gives y. For example, t1 = "2.5" and t2 = "1" make point 6
            ' (-2.5, 1). Val returns 0 for an empty box, so an unused pair becomes (0, 0).
            x6 = -Val((hajm.t1.Text))
            y6 = Val(hajm.t2.Text)
            x7 = -Val(hajm.t3.Text)
            y7 = Val(hajm.t4.Text)
            x8 = -Val(hajm.t5.Text)
            y8 = Val(hajm.t6.Text)
            x9 = -Val(hajm.t7.Text)
            y9 = Val(hajm.t8.Text)
            x10 = -Val(hajm.t9.Text)
            y10 = Val(hajm.t10.Text)
            x11 = -Val(hajm.t11.Text)
            y11 = Val(hajm.t12.Text)
            x12 = -Val(hajm.t13.Text)
            y12 = Val(hajm.t14.Text)

            ' Only the empty-txt41h block reads a 13th point, taken from t15/t16.
            x13 = -Val(hajm.t15.Text)
            y13 = Val(hajm.t16.Text)

            ' The count starts again at 13 here. The checks run
            ' from point 13 down to point 4, and the last true one wins, so the earliest all-zero
            ' point fixes the count.
            nchap1 = 13
            ' Worked case: if t9 through t16 are all empty, points 10 to 13 are (0, 0). The checks
            ' set 12, 11, 10 and then 9, and none of the later checks is true. The count ends at
            ' 9, so it counts the five fixed points plus t1..t8.
            If x13 = 0 And y13 = 0 Then nchap1 = 12
            If x12 = 0 And y12 = 0 Then nchap1 = 11
            If x11 = 0 And y11 = 0 Then nchap1 = 10
            If x10 = 0 And y10 = 0 Then nchap1 = 9
            If x9 = 0 And y9 = 0 Then nchap1 = 8
            If x8 = 0 And y8 = 0 Then nchap1 = 7
            If x7 = 0 And y7 = 0 Then nchap1 = 6
            If x6 = 0 And y6 = 0 Then nchap1 = 5
            If x5 = 0 And y5 = 0 Then nchap1 = 4
            If x4 = 0 And y4 = 0 Then nchap1 = 3

            ' The points are written only after pakk1 and before pakk2. Moving these writes
            ' outside that pair changes what the masahat calls see.
            masahat.pakk1()
            ' All thirteen pairs are written below even when the count is smaller. The count
            ' written here is the only thing that tells masahat how many points apply.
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

            ' Text1 is read only after pakk2, draw1_masahat and kadr have all run, so the value
            ' taken reflects whatever those three calls leave there.
            masahat.pakk2()
            masahat.draw1_masahat()
            kadr()

            ' This first-pass result is summed with SFillrast at the end of the procedure.
            SFillchap = masahat.Text1.Text

        End If

        ' From here on, each txt41h value from "7" down to "0" fixes the count at 5 plus that
        ' digit, with no zero checks. A (0, 0) pair from an empty hajm box is still counted. "7"
        ' gives 12 points, ending with t13/t14.
        If mokhtasat1.txt41h.Text = "7" Then
            nchap1 = 12
            x1 = mokhtasat1.txt41.Text
            y1 = mokhtasat1.txt42.Text

            x2 = mokhtasat1.txt5.Text
            y2 = mokhtasat1.txt6.Text

            X3 = mokhtasat1.txt3.Text
            Y3 = mokhtasat1.txt4.Text

            x4 = mokhtasat1.txt1.Text
            y4 = mokhtasat1.txt2.Text

            x5 = mokhtasat1.txt19.Text
            y5 = mokhtasat1.txt20.Text

            ' The hajm pairs fill slots in rising order: t1/t2 goes to point 6 and t13/t14 to
            ' point 12, the same mapping as the empty-txt41h block.
            x6 = -Val(hajm.t1.Text)
            y6 = Val(hajm.t2.Text)
            x7 = -Val(hajm.t3.Text)
            y7 = Val(hajm.t4.Text)
            x8 = -Val(hajm.t5.Text)
            y8 = Val(hajm.t6.Text)
            x9 = -Val(hajm.t7.Text)
            y9 = Val(hajm.t8.Text)
            x10 = -Val(hajm.t9.Text)
            y10 = Val(hajm.t10.Text)
            x11 = -Val(hajm.t11.Text)
            y11 = Val(hajm.t12.Text)
            x12 = -Val(hajm.t13.Text)
            y12 = Val(hajm.t14.Text)

            ' This layout writes no tx13/ty13, so those boxes hold whatever they had after pakk1.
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

            ' SFillchap comes from this block only when txt41h is "7".
            SFillchap = masahat.Text1.Text


        End If
        ' "6" gives 11 points, ending with t11/t12.
        If mokhtasat1.txt41h.Text = "6" Then
            nchap1 = 11
            x1 = mokhtasat1.txt41.Text
            y1 = mokhtasat1.txt42.Text

            x2 = mokhtasat1.txt5.Text
            y2 = mokhtasat1.txt6.Text

            X3 = mokhtasat1.txt3.Text
            Y3 = mokhtasat1.txt4.Text

            x4 = mokhtasat1.txt1.Text
            y4 = mokhtasat1.txt2.Text

            x5 = mokhtasat1.txt19.Text
            y5 = mokhtasat1.txt20.Text

            x6 = -Val(hajm.t1.Text)
            y6 = Val(hajm.t2.Text)
            x7 = -Val(hajm.t3.Text)
            y7 = Val(hajm.t4.Text)
            x8 = -Val(hajm.t5.Text)
            y8 = Val(hajm.t6.Text)
            x9 = -Val(hajm.t7.Text)
            y9 = Val(hajm.t8.Text)
            x10 = -Val(hajm.t9.Text)
            y10 = Val(hajm.t10.Text)
            x11 = -Val(hajm.t11.Text)
            y11 = Val(hajm.t12.Text)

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
        ' "5" gives 10 points, ending with t9/t10.
        If mokhtasat1.txt41h.Text = "5" Then
            nchap1 = 10
            x1 = mokhtasat1.txt41.Text
            y1 = mokhtasat1.txt42.Text

            x2 = mokhtasat1.txt5.Text
            y2 = mokhtasat1.txt6.Text

            X3 = mokhtasat1.txt3.Text
            Y3 = mokhtasat1.txt4.Text

            x4 = mokhtasat1.txt1.Text
            y4 = mokhtasat1.txt2.Text

            x5 = mokhtasat1.txt19.Text
            y5 = mokhtasat1.txt20.Text

            x6 = -Val(hajm.t1.Text)
            y6 = Val(hajm.t2.Text)
            x7 = -Val(hajm.t3.Text)
            y7 = Val(hajm.t4.Text)
            x8 = -Val(hajm.t5.Text)
            y8 = Val(hajm.t6.Text)
            x9 = -Val(hajm.t7.Text)
            y9 = Val(hajm.t8.Text)
            x10 = -Val(hajm.t9.Text)
            y10 = Val(hajm.t10.Text)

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
        ' "4" gives 9 points, ending with t7/t8.
        If mokhtasat1.txt41h.Text = "4" Then
            nchap1 = 9
            x1 = mokhtasat1.txt41.Text
            y1 = mokhtasat1.txt42.Text

            x2 = mokhtasat1.txt5.Text
            y2 = mokhtasat1.txt6.Text

            X3 = mokhtasat1.txt3.Text
            Y3 = mokhtasat1.txt4.Text

            x4 = mokhtasat1.txt1.Text
            y4 = mokhtasat1.txt2.Text

            x5 = mokhtasat1.txt19.Text
            y5 = mokhtasat1.txt20.Text

            x6 = -Val(hajm.t1.Text)
            y6 = Val(hajm.t2.Text)
            x7 = -Val(hajm.t3.Text)
            y7 = Val(hajm.t4.Text)
            x8 = -Val(hajm.t5.Text)
            y8 = Val(hajm.t6.Text)
            x9 = -Val(hajm.t7.Text)
            y9 = Val(hajm.t8.Text)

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

        ' "3" gives 8 points, ending with t5/t6.
        If mokhtasat1.txt41h.Text = "3" Then
            nchap1 = 8
            x1 = mokhtasat1.txt41.Text
            y1 = mokhtasat1.txt42.Text

            x2 = mokhtasat1.txt5.Text
            y2 = mokhtasat1.txt6.Text

            X3 = mokhtasat1.txt3.Text
            Y3 = mokhtasat1.txt4.Text

            x4 = mokhtasat1.txt1.Text
            y4 = mokhtasat1.txt2.Text

            x5 = mokhtasat1.txt19.Text
            y5 = mokhtasat1.txt20.Text

            x6 = -Val(hajm.t1.Text)
            y6 = Val(hajm.t2.Text)
            x7 = -Val(hajm.t3.Text)
            y7 = Val(hajm.t4.Text)
            x8 = -Val(hajm.t5.Text)
            y8 = Val(hajm.t6.Text)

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

        ' "2" gives 7 points, ending with t3/t4.
        If mokhtasat1.txt41h.Text = "2" Then
            nchap1 = 7
            x1 = mokhtasat1.txt41.Text
            y1 = mokhtasat1.txt42.Text

            x2 = mokhtasat1.txt5.Text
            y2 = mokhtasat1.txt6.Text

            X3 = mokhtasat1.txt3.Text
            Y3 = mokhtasat1.txt4.Text

            x4 = mokhtasat1.txt1.Text
            y4 = mokhtasat1.txt2.Text

            x5 = mokhtasat1.txt19.Text
            y5 = mokhtasat1.txt20.Text

            x6 = -Val(hajm.t1.Text)
            y6 = Val(hajm.t2.Text)
            x7 = -Val(hajm.t3.Text)
            y7 = Val(hajm.t4.Text)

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

        ' "1" gives 6 points, with t1/t2 as the only hajm point.
        If mokhtasat1.txt41h.Text = "1" Then
            nchap1 = 6
            x1 = mokhtasat1.txt41.Text
            y1 = mokhtasat1.txt42.Text

            x2 = mokhtasat1.txt5.Text
            y2 = mokhtasat1.txt6.Text

            X3 = mokhtasat1.txt3.Text
            Y3 = mokhtasat1.txt4.Text

            x4 = mokhtasat1.txt1.Text
            y4 = mokhtasat1.txt2.Text

            x5 = mokhtasat1.txt19.Text
            y5 = mokhtasat1.txt20.Text

            x6 = -Val(hajm.t1.Text)
            y6 = Val(hajm.t2.Text)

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
        ' "0" gives the 5 fixed mokhtasat1 points and reads nothing from hajm.
        If mokhtasat1.txt41h.Text = "0" Then
            nchap1 = 5
            x1 = mokhtasat1.txt41.Text
            y1 = mokhtasat1.txt42.Text

            x2 = mokhtasat1.txt5.Text
            y2 = mokhtasat1.txt6.Text

            X3 = mokhtasat1.txt3.Text
            Y3 = mokhtasat1.txt4.Text

            x4 = mokhtasat1.txt1.Text
            y4 = mokhtasat1.txt2.Text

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
            kadr()

            ' This is the last first-pass assignment. Every branch that ran leaves its result in
            ' SFillchap before the shared fields are reused below.
            SFillchap = masahat.Text1.Text

        End If
        ' Slots 5 to 12 still hold first-pass values, so they are cleared here. Any slot the range
        ' checks below do not fill then stays (0, 0) and ends the count. x13 and y13 are not
        ' cleared because the second pass never reads them.
        x5 = 0
        y5 = 0
        x6 = 0
        y6 = 0
        x7 = 0
        y7 = 0
        x8 = 0
        y8 = 0
        x9 = 0
        y9 = 0
        x10 = 0
        y10 = 0
        x11 = 0
        y11 = 0
        x12 = 0
        y12 = 0

        ' The hajm pairs are tested from t15/t16 downward. The first pair whose negated x lies
        ' strictly between Val(txt43) and Val(txt47) becomes point 5. For example, with txt43 =
        ' "-10" and txt47 = "-2", t15 = "5" gives -5, which is inside. t15 = "12" gives -12, which
        ' is outside, so the test moves on to t13.
        If -Val(hajm.t15.Text) < Val(mokhtasat1.txt47.Text) And -Val(hajm.t15.Text) > Val(mokhtasat1.txt43.Text) Then
            x5 = -Val(hajm.t15.Text)
            y5 = Val(hajm.t16.Text)
            ' Once a starting pair is found, each lower pair is tested on its own and written to a
            ' fixed slot. Here t13 goes to 6, t11 to 7, and so on down to t1 at 12. An
            ' out-of-range pair leaves its slot at (0, 0).
            If -Val(hajm.t13.Text) < Val(mokhtasat1.txt47.Text) Then
                If -Val(hajm.t13.Text) > Val(mokhtasat1.txt43.Text) Then
                    x6 = -Val(hajm.t13.Text)
                    y6 = Val(hajm.t14.Text)
                End If
            End If
            If -Val(hajm.t11.Text) < Val(mokhtasat1.txt47.Text) Then
                If -Val(hajm.t11.Text) > Val(mokhtasat1.txt43.Text) Then
                    x7 = -Val(hajm.t11.Text)
                    y7 = Val(hajm.t12.Text)
                End If
            End If
            If -Val(hajm.t9.Text) < Val(mokhtasat1.txt47.Text) Then
                If -Val(hajm.t9.Text) > Val(mokhtasat1.txt43.Text) Then
                    x8 = -Val(hajm.t9.Text)
                    y8 = Val(hajm.t10.Text)
                End If
            End If
            If -Val(hajm.t7.Text) < Val(mokhtasat1.txt47.Text) Then
                If -Val(hajm.t7.Text) > Val(mokhtasat1.txt43.Text) Then
                    x9 = -Val(hajm.t7.Text)
                    y9 = Val(hajm.t8.Text)
                End If
            End If
            If -Val(hajm.t5.Text) < Val(mokhtasat1.txt47.Text) Then
                If -Val(hajm.t5.Text) > Val(mokhtasat1.txt43.Text) Then
                    x10 = -Val(hajm.t5.Text)
                    y10 = Val(hajm.t6.Text)
                End If
            End If
            If -Val(hajm.t3.Text) < Val(mokhtasat1.txt47.Text) Then
                If -Val(hajm.t3.Text) > Val(mokhtasat1.txt43.Text) Then
                    x11 = -Val(hajm.t3.Text)
                    y11 = Val(hajm.t4.Text)
                End If
            End If
            ' Starting from t15, the order runs from high hajm index to low. This is the reverse
            ' of the first pass, where t1/t2 was the first hajm point.
            If -Val(hajm.t1.Text) < Val(mokhtasat1.txt47.Text) Then
                If -Val(hajm.t1.Text) > Val(mokhtasat1.txt43.Text) Then
                    x12 = -Val(hajm.t1.Text)
                    y12 = Val(hajm.t2.Text)
                End If
            End If

        Else
            ' t15 was out of range, so t13/t14 is tried as point 5, with the remaining pairs
            ' shifted one slot down.
            If -Val(hajm.t13.Text) < Val(mokhtasat1.txt47.Text) And -Val(hajm.t13.Text) > Val(mokhtasat1.txt43.Text) Then
                x5 = -Val(hajm.t13.Text)
                y5 = Val(hajm.t14.Text)
                If -Val(hajm.t11.Text) < Val(mokhtasat1.txt47.Text) Then
                    If -Val(hajm.t11.Text) > Val(mokhtasat1.txt43.Text) Then
                        x6 = -Val(hajm.t11.Text)
                        y6 = Val(hajm.t12.Text)
                    End If
                End If

                If -Val(hajm.t9.Text) < Val(mokhtasat1.txt47.Text) Then
                    If -Val(hajm.t9.Text) > Val(mokhtasat1.txt43.Text) Then
                        x7 = -Val(hajm.t9.Text)
                        y7 = Val(hajm.t10.Text)
                    End If
                End If
                If -Val(hajm.t7.Text) < Val(mokhtasat1.txt47.Text) Then
                    If -Val(hajm.t7.Text) > Val(mokhtasat1.txt43.Text) Then
                        x8 = -Val(hajm.t7.Text)
                        y8 = Val(hajm.t8.Text)
                    End If
                End If
                If -Val(hajm.t5.Text) < Val(mokhtasat1.txt47.Text) Then
                    If -Val(hajm.t5.Text) > Val(mokhtasat1.txt43.Text) Then
                        x9 = -Val(hajm.t5.Text)
                        y9 = Val(hajm.t6.Text)
                    End If
                End If
                If -Val(hajm.t3.Text) < Val(mokhtasat1.txt47.Text) Then
                    If -Val(hajm.t3.Text) > Val(mokhtasat1.txt43.Text) Then
                        x10 = -Val(hajm.t3.Text)
                        y10 = Val(hajm.t4.Text)
                    End If
                End If
                ' In this branch t1/t2 lands in slot 11, so slot 12 stays (0, 0).
                If -Val(hajm.t1.Text) < Val(mokhtasat1.txt47.Text) Then
                    If -Val(hajm.t1.Text) > Val(mokhtasat1.txt43.Text) Then
                        x11 = -Val(hajm.t1.Text)
                        y11 = Val(hajm.t2.Text)
                    End If
                End If
            Else
                ' t15 and t13 were both out of range, so t11/t12 is tried as point 5 and at most
                ' six hajm points can be kept.
                If -Val(hajm.t11.Text) < Val(mokhtasat1.txt47.Text) And -Val(hajm.t11.Text) > Val(mokhtasat1.txt43.Text) Then
                    x5 = -Val(hajm.t11.Text)
                    y5 = Val(hajm.t12.Text)
                    If -Val(hajm.t9.Text) < Val(mokhtasat1.txt47.Text) Then
                        If -Val(hajm.t9.Text) > Val(mokhtasat1.txt43.Text) Then
                            x6 = -Val(hajm.t9.Text)
                            y6 = Val(hajm.t10.Text)
                        End If
                    End If
                    If -Val(hajm.t7.Text) < Val(mokhtasat1.txt47.Text) Then
                        If -Val(hajm.t7.Text) > Val(mokhtasat1.txt43.Text) Then
                            x7 = -Val(hajm.t7.Text)
                            y7 = Val(hajm.t8.Text)
                        End If
                    End If
                    If -Val(hajm.t5.Text) < Val(mokhtasat1.txt47.Text) Then
                        If -Val(hajm.t5.Text) > Val(mokhtasat1.txt43.Text) Then
                            x8 = -Val(hajm.t5.Text)
                            y8 = Val(hajm.t6.Text)
                        End If
                    End If
                    If -Val(hajm.t3.Text) < Val(mokhtasat1.txt47.Text) Then
                        If -Val(hajm.t3.Text) > Val(mokhtasat1.txt43.Text) Then
                            x9 = -Val(hajm.t3.Text)
                            y9 = Val(hajm.t4.Text)
                        End If
                    End If
                    If -Val(hajm.t1.Text) < Val(mokhtasat1.txt47.Text) Then
                        If -Val(hajm.t1.Text) > Val(mokhtasat1.txt43.Text) Then
                            x10 = -Val(hajm.t1.Text)
                            y10 = Val(hajm.t2.Text)
                        End If
                    End If
                Else
                    ' Only t9 down to t1 remain, giving at most five hajm points.
                    If -Val(hajm.t9.Text) < Val(mokhtasat1.txt47.Text) And -Val(hajm.t9.Text) > Val(mokhtasat1.txt43.Text) Then
                        x5 = -Val(hajm.t9.Text)
                        y5 = Val(hajm.t10.Text)
                        If -Val(hajm.t7.Text) < Val(mokhtasat1.txt47.Text) Then
                            If -Val(hajm.t7.Text) > Val(mokhtasat1.txt43.Text) Then
                                x6 = -Val(hajm.t7.Text)
                                y6 = Val(hajm.t8.Text)
                            End If
                        End If
                        If -Val(hajm.t5.Text) < Val(mokhtasat1.txt47.Text) Then
                            If -Val(hajm.t5.Text) > Val(mokhtasat1.txt43.Text) Then
                                x7 = -Val(hajm.t5.Text)
                                y7 = Val(hajm.t6.Text)
                            End If
                        End If
                        If -Val(hajm.t3.Text) < Val(mokhtasat1.txt47.Text) Then
                            If -Val(hajm.t3.Text) > Val(mokhtasat1.txt43.Text) Then
                                x8 = -Val(hajm.t3.Text)
                                y8 = Val(hajm.t4.Text)
                            End If
                        End If
                        If -Val(hajm.t1.Text) < Val(mokhtasat1.txt47.Text) Then
                            If -Val(hajm.t1.Text) > Val(mokhtasat1.txt43.Text) Then
                                x9 = -Val(hajm.t1.Text)
                                y9 = Val(hajm.t2.Text)
                            End If
                        End If

                    Else

                        ' t7/t8 is tried as point 5, leaving at most four hajm points.
                        If -Val(hajm.t7.Text) < Val(mokhtasat1.txt47.Text) And -Val(hajm.t7.Text) > Val(mokhtasat1.txt43.Text) Then
                            x5 = -Val(hajm.t7.Text)
                            y5 = Val(hajm.t8.Text)
                            If -Val(hajm.t5.Text) < Val(mokhtasat1.txt47.Text) Then
                                If -Val(hajm.t5.Text) > Val(mokhtasat1.txt43.Text) Then
                                    x6 = -Val(hajm.t5.Text)
                                    y6 = Val(hajm.t6.Text)
                                End If
                            End If
                            If -Val(hajm.t3.Text) < Val(mokhtasat1.txt47.Text) Then
                                If -Val(hajm.t3.Text) > Val(mokhtasat1.txt43.Text) Then
                                    x7 = -Val(hajm.t3.Text)
                                    y7 = Val(hajm.t4.Text)
                                End If
                            End If
                            If -Val(hajm.t1.Text) < Val(mokhtasat1.txt47.Text) Then
                                If -Val(hajm.t1.Text) > Val(mokhtasat1.txt43.Text) Then
                                    x8 = -Val(hajm.t1.Text)
                                    y8 = Val(hajm.t2.Text)
                                End If
                            End If
                        Else
                            ' t5/t6 is tried as point 5, leaving at most three hajm points.
                            If -Val(hajm.t5.Text) < Val(mokhtasat1.txt47.Text) And -Val(hajm.t5.Text) > Val(mokhtasat1.txt43.Text) Then
                                x5 = -Val(hajm.t5.Text)
                                y5 = Val(hajm.t6.Text)
                                If -Val(hajm.t3.Text) < Val(mokhtasat1.txt47.Text) Then
                                    If -Val(hajm.t3.Text) > Val(mokhtasat1.txt43.Text) Then
                                        x6 = -Val(hajm.t3.Text)
                                        y6 = Val(hajm.t4.Text)
                                    End If
                                End If
                                If -Val(hajm.t1.Text) < Val(mokhtasat1.txt47.Text) Then
                                    If -Val(hajm.t1.Text) > Val(mokhtasat1.txt43.Text) Then
                                        x7 = -Val(hajm.t1.Text)
                                        y7 = Val(hajm.t2.Text)
                                    End If
                                End If
                            Else

                                ' t3/t4 is tried as point 5, and t1/t2 can only fill slot 6.
                                If -Val(hajm.t3.Text) < Val(mokhtasat1.txt47.Text) And -Val(hajm.t3.Text) > Val(mokhtasat1.txt43.Text) Then
                                    x5 = -Val(hajm.t3.Text)
                                    y5 = Val(hajm.t4.Text)
                                    If -Val(hajm.t1.Text) < Val(mokhtasat1.txt47.Text) Then
                                        If -Val(hajm.t1.Text) > Val(mokhtasat1.txt43.Text) Then
                                            x6 = -Val(hajm.t1.Text)
                                            y6 = Val(hajm.t2.Text)
                                        End If
                                    End If
                                Else

                                    ' This is the last fallback. If t1/t2 is also out of range,
                                    ' every hajm slot stays (0, 0) and the second pass keeps only
                                    ' the four fixed points.
                                    If -Val(hajm.t1.Text) < Val(mokhtasat1.txt47.Text) Then
                                        If -Val(hajm.t1.Text) > Val(mokhtasat1.txt43.Text) Then
                                            x5 = -Val(hajm.t1.Text)
                                            y5 = Val(hajm.t2.Text)
                                        End If
                                    End If
                                End If
                            End If
                        End If

                    End If

                End If

            End If
        End If



        ' The second list shares its first point (txt41/42) with the first list. Its other fixed
        ' points come from different mokhtasat1 pairs.
        x1 = mokhtasat1.txt41.Text
        y1 = mokhtasat1.txt42.Text

        x2 = mokhtasat1.txt7.Text
        y2 = mokhtasat1.txt8.Text

        X3 = mokhtasat1.txt9.Text
        Y3 = mokhtasat1.txt10.Text

        ' Point 4 is the same txt43 value used above as the exclusive lower bound for hajm x.
        x4 = mokhtasat1.txt43.Text
        y4 = mokhtasat1.txt44.Text

        x5 = (x5)
        y5 = (y5)
        x6 = (x6)
        y6 = (y6)
        x7 = (x7)
        y7 = (y7)
        x8 = (x8)
        y8 = (y8)
        x9 = (x9)
        y9 = (y9)
        x10 = (x10)
        y10 = (y10)
        x11 = (x11)
        y11 = (y11)
        x12 = (x12)
        y12 = (y12)

        ' Worked case: if only t15 and t13 are in range, slots 5 and 6 are filled and 7 to 12 are
        ' zero. The checks step the count from 11 down to 6, and the two true points stop it
        ' there. That gives 6 points: the four fixed ones plus two from hajm.
        nchap1 = 12
        If x12 = 0 And y12 = 0 Then nchap1 = 11
        If x11 = 0 And y11 = 0 Then nchap1 = 10
        If x10 = 0 And y10 = 0 Then nchap1 = 9
        If x9 = 0 And y9 = 0 Then nchap1 = 8
        If x8 = 0 And y8 = 0 Then nchap1 = 7
        If x7 = 0 And y7 = 0 Then nchap1 = 6
        If x6 = 0 And y6 = 0 Then nchap1 = 5
        ' The second pass has no check on point 4, so its count never goes below 4. If every slot
        ' is (0, 0), only the fixed points remain.
        If x5 = 0 And y5 = 0 Then nchap1 = 4

        ' The pakk1, write, pakk2 order is the same as in the first pass. The count in Text2 is
        ' set before the points are loaded.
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
        ' Slots 5 to 12 are written whatever the count, and trailing zeros are left in the boxes.
        masahat.tx12.Text = x12
        masahat.ty12.Text = y12

        ' Text1 is read only after these three calls, in the same way as in the first pass.
        masahat.pakk2()
        masahat.draw1_masahat()
        kadr()
        ' This second-pass result feeds Cut, while the first-pass result feeds Fill.
        SCutchap = masahat.Text1.Text

        ' Val turns the stored results into numbers. SFillrast and SCutrast are not set anywhere
        ' in this procedure, so they add whatever they hold when it runs.
        SFill = Val(SFillchap) + Val(SFillrast)
        SCut = Val(SCutchap) + Val(SCutrast)

        ' Both totals are rounded to three decimals before display. With no rounding mode given,
        ' Math.Round rounds midpoints to the even digit.
        SFill = Math.Round(SFill, 3)
        SCut = Math.Round(SCut, 3)

        ' The list is cleared first, so it shows only this run's four lines.
        hajm.List1.Items.Clear()
        ' The first line identifies the case number, and the type line and txttype both carry the
        ' letter C.
        hajm.List1.Items.Add("7")
        hajm.List1.Items.Add("halat=  C")
        hajm.List1.Items.Add("Fill=  " & SFill)
        hajm.List1.Items.Add("Cut=  " & SCut)
        hajm.txttype.Text = "C"
        ' The rounded totals go into hajm.txtfill and hajm.txtcut, so these boxes match the list.
        hajm.txtfill.Text = SFill
        hajm.txtcut.Text = SCut

        ' The Fill label is placed at xmarkaz - 27, ymarkaz - 18 with color 2. The Cut label sits
        ' one unit lower at ymarkaz - 19.
        CadApi.CadEntityPutColor(CadApi.CadAddText(draw1.hDwg, "Fill: " & _
                                                    SFill, (xmarkaz - 27), (ymarkaz - 18), 0), 2)


        ' This height call comes after the Fill label is added and before the Cut label.
        CadApi.CadSetTextHeight(draw1.hDwg, 0.8)

        CadApi.CadEntityPutColor(CadApi.CadAddText(draw1.hDwg, "Cut: " & SCut, (xmarkaz - 27), _
                                                    (ymarkaz - 19), 0), 2)

        ' This is called once, after both labels are added to draw1.hDwg.
        CadApi2.CadUpdate(draw1.hDwg)

    End Sub

End Module
