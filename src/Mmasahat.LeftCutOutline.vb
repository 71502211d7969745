' Builds the vertex list of a cut outline from entry boxes on the forms mokhtasat1 and hajm, hands
' it to the masahat form to be drawn, and then keeps masahat.Text1 in SCutchap. Its one routine
' picks a case in one of two ways. When mokhtasat1.txt43h is empty, the count in hajm.txt6 chooses
' the case; otherwise the digit in txt43h chooses it. Every case writes the same six leading
' points from mokhtasat1, then a run of points read from hajm.t1 to t16 with each x negated, then
' a closing point from mokhtasat1.txt19/txt20. The points pass through the shared module variables
' x1 to x15, y1 to y15 and nchap1 into masahat's Text2 and tx/ty boxes. Every case makes the same
' calls in the same order: pakk1, the writes to those boxes, pakk2, draw1_masahat, kadr, and
' finally the read of SCutchap.
Partial Module Mmasahat

    ''' <summary>
    ''' Takes no arguments and returns nothing: all input is read from form text boxes, and all
    ''' output goes to masahat's boxes, SCutchap and SFillchap. Some inputs make no block run, so
    ''' only SFillchap changes. This happens when txt43h is empty and Val(hajm.txt6.Text) is outside
    ''' 1 to 8. It also happens when txt43h holds any text other than empty or "0" to "7", including
    ''' "8".
    ''' </summary>
    Private Sub HalatekomakicutL() '  000000000000000000000000000000000000000000000000000000000000000000000000000000000000000000000000 حالت سطر اول و سطر آخر کمکی حالت باز
        ' SFillchap is reset before any branch, so it reads 0 after this call even when no case
        ' matches.
        SFillchap = 0
        ' The two groups of blocks cannot both run. This group needs txt43h to be empty, and each
        ' block in the later group needs txt43h to hold a digit from "0" to "7".
        If mokhtasat1.txt43h.Text = "" Then '##################################################################################################################################################################
            ' Val reads the leading number of the text, so "1" and "1.0" both select this case,
            ' while non-numeric text gives 0 and selects none of the eight. Each If tests txt6
            ' again, but only one value can match, so at most one of the eight blocks runs.
            If Val(hajm.txt6.Text) = 1 Then '  حجم سازه 1 -----------------------------------------------------------------------------hajm1 ptrn26  
                ' nchap1 is the vertex count passed to masahat.Text2: the six fixed points, one
                ' hajm point and the closing point, 6 + 1 + 1 = 8.
                nchap1 = 8 ' **************************
                ' Points 1 to 6 come from mokhtasat1 in the pairs txt1/txt2 to txt9/txt10, then
                ' txt43/txt44. These six are the same in every case of this routine, and the text
                ' is assigned as it stands.
                x1 = mokhtasat1.txt1.Text
                y1 = mokhtasat1.txt2.Text
                x2 = mokhtasat1.txt3.Text
                y2 = mokhtasat1.txt4.Text
                X3 = mokhtasat1.txt5.Text
                Y3 = mokhtasat1.txt6.Text
                x4 = mokhtasat1.txt7.Text
                y4 = mokhtasat1.txt8.Text
                x5 = mokhtasat1.txt9.Text
                y5 = mokhtasat1.txt10.Text
                x6 = mokhtasat1.txt43.Text '43
                y6 = mokhtasat1.txt44.Text


                ' The hajm x is negated, which mirrors it about the y axis, while y is copied
                ' unchanged; for example, t1 = "2.5" gives x7 = -2.5 and y7 = the text of t2.
                x7 = -Val(hajm.t1.Text)
                y7 = hajm.t2.Text
                ' The last vertex is always txt19/txt20; here it sits in slot 8, right after the
                ' single hajm point.
                x8 = mokhtasat1.txt19.Text
                y8 = mokhtasat1.txt20.Text
                ' pakk1 comes before the count and the points are written, and pakk2 only after
                ' the last box. Moving any write outside that pair would change what those two
                ' calls see.
                masahat.pakk1()
                ' Text2 gets the count, 8 here. This case writes only boxes 1 to 8, so tx9 and
                ' above are not set by this code.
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
                ' Drawing is started only once all eight points and pakk2 are in place.
                masahat.draw1_masahat()
                ' kadr runs after each drawing and before SCutchap is read, in every case.
                kadr()

                ' SCutchap takes masahat.Text1 only after drawing and kadr, so it holds that box
                ' as it stands at the end of the sequence.
                SCutchap = masahat.Text1.Text
                '--------------------------End of hajm 1
            End If
            ' Two hajm points are used, read from the higher pair down: t3/t4 first, then t1/t2.
            ' The outline therefore runs back toward t1 before it closes.
            If Val(hajm.txt6.Text) = 2 Then '  حجم سازه 2 -----------------------------------------------------------------------------hajm2   ptrn27
                ' 6 fixed + 2 hajm + 1 closing = 9 vertices.
                nchap1 = 9
                x1 = mokhtasat1.txt1.Text
                y1 = mokhtasat1.txt2.Text
                x2 = mokhtasat1.txt3.Text
                y2 = mokhtasat1.txt4.Text
                X3 = mokhtasat1.txt5.Text
                Y3 = mokhtasat1.txt6.Text
                x4 = mokhtasat1.txt7.Text
                y4 = mokhtasat1.txt8.Text
                x5 = mokhtasat1.txt9.Text
                y5 = mokhtasat1.txt10.Text
                x6 = mokhtasat1.txt43.Text '43
                y6 = mokhtasat1.txt44.Text

                ' Points 7 and 8 come from the pairs t3/t4 and t1/t2; with t3 = "4" and t1 = "1",
                ' x7 = -4 and x8 = -1.
                x7 = -Val(hajm.t3.Text)
                y7 = hajm.t4.Text
                x8 = -Val(hajm.t1.Text)
                y8 = hajm.t2.Text
                ' The closing point moves to slot 9 because two hajm points now come before it.
                x9 = mokhtasat1.txt19.Text
                y9 = mokhtasat1.txt20.Text
                '---------------------------------------------------------------------end of x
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
                SCutchap = masahat.Text1.Text           '--------------------------End of hajm 2
            End If
            ' Four hajm slots are filled here, but only three distinct pairs are read: t5/t6, then
            ' t3/t4 twice, then t1/t2.
            If Val(hajm.txt6.Text) = 3 Then '  حجم سازه 3 -----------------------------------------------------------------------------hajm3   ptrn28
                ' 6 + 4 + 1 = 11 vertices. That is the same count as case 4, even though only
                ' three different hajm pairs appear.
                nchap1 = 11

                x1 = mokhtasat1.txt1.Text
                y1 = mokhtasat1.txt2.Text
                x2 = mokhtasat1.txt3.Text
                y2 = mokhtasat1.txt4.Text
                X3 = mokhtasat1.txt5.Text
                Y3 = mokhtasat1.txt6.Text
                x4 = mokhtasat1.txt7.Text
                y4 = mokhtasat1.txt8.Text
                x5 = mokhtasat1.txt9.Text
                y5 = mokhtasat1.txt10.Text
                x6 = mokhtasat1.txt43.Text '43
                y6 = mokhtasat1.txt44.Text


                x7 = -Val(hajm.t5.Text)
                y7 = hajm.t6.Text
                x8 = -Val(hajm.t3.Text)
                y8 = hajm.t4.Text
                ' Slot 9 takes exactly the same boxes as slot 8, so masahat receives two equal
                ' consecutive vertices.
                x9 = -Val(hajm.t3.Text)
                y9 = hajm.t4.Text
                x10 = -Val(hajm.t1.Text)
                y10 = hajm.t2.Text
                ' The closing point is in slot 11, the last box this case writes.
                x11 = mokhtasat1.txt19.Text
                y11 = mokhtasat1.txt20.Text
                '----------------------------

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
                SCutchap = masahat.Text1.Text           '--------------------------End of hajm 3
            End If

            ' Four distinct hajm pairs, t7/t8 down to t1/t2, give 6 + 4 + 1 = 11 vertices.
            If Val(hajm.txt6.Text) = 4 Then '  حجم سازه 4 -----------------------------------------------------------------------------hajm4      ptrn29
                nchap1 = 11

                x1 = mokhtasat1.txt1.Text
                y1 = mokhtasat1.txt2.Text
                x2 = mokhtasat1.txt3.Text
                y2 = mokhtasat1.txt4.Text
                X3 = mokhtasat1.txt5.Text
                Y3 = mokhtasat1.txt6.Text
                x4 = mokhtasat1.txt7.Text
                y4 = mokhtasat1.txt8.Text
                x5 = mokhtasat1.txt9.Text
                y5 = mokhtasat1.txt10.Text
                x6 = mokhtasat1.txt43.Text '43
                y6 = mokhtasat1.txt44.Text

                ' Pairs are taken from the highest index downward: t7 goes to slot 7, t5 to 8, t3
                ' to 9 and t1 to 10.
                x7 = -Val(hajm.t7.Text)
                y7 = hajm.t8.Text
                x8 = -Val(hajm.t5.Text)
                y8 = hajm.t6.Text
                x9 = -Val(hajm.t3.Text)
                y9 = hajm.t4.Text
                x10 = -Val(hajm.t1.Text)
                y10 = hajm.t2.Text
                ' Closing point in slot 11, after the four hajm points.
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
                SCutchap = masahat.Text1.Text           '--------------------------End of hajm 4
            End If
            ' Five hajm pairs give 6 + 5 + 1 = 12 vertices.
            If Val(hajm.txt6.Text) = 5 Then '  حجم سازه 5 -----------------------------------------------------------------------------hajm5    ptrn30
                nchap1 = 12

                x1 = mokhtasat1.txt1.Text
                y1 = mokhtasat1.txt2.Text
                x2 = mokhtasat1.txt3.Text
                y2 = mokhtasat1.txt4.Text
                X3 = mokhtasat1.txt5.Text
                Y3 = mokhtasat1.txt6.Text
                x4 = mokhtasat1.txt7.Text
                y4 = mokhtasat1.txt8.Text
                x5 = mokhtasat1.txt9.Text
                y5 = mokhtasat1.txt10.Text
                x6 = mokhtasat1.txt43.Text '43
                y6 = mokhtasat1.txt44.Text


                ' Every case except 3 follows one rule. For case n, slot 7 takes the pair
                ' t(2n-1)/t(2n), and each later slot steps two boxes down. For n = 5 this gives
                ' t9/t10, then t7, t5, t3 and t1.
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

                ' The closing point is in slot 12, after the five hajm points.
                x12 = mokhtasat1.txt19.Text
                y12 = mokhtasat1.txt20.Text

                ' tx12/ty12 are the last boxes this case writes.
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
                SCutchap = masahat.Text1.Text           '--------------------------End of hajm5
            End If
            ' Six hajm pairs give 6 + 6 + 1 = 13 vertices, with t11/t12 first.
            If Val(hajm.txt6.Text) = 6 Then '  حجم سازه 6 -----------------------------------------------------------------------مکعب با زاویه مایل چون طول زمین بلند تر بود      ptrn51
                nchap1 = 13
                x1 = mokhtasat1.txt1.Text
                y1 = mokhtasat1.txt2.Text
                x2 = mokhtasat1.txt3.Text
                y2 = mokhtasat1.txt4.Text
                X3 = mokhtasat1.txt5.Text
                Y3 = mokhtasat1.txt6.Text
                x4 = mokhtasat1.txt7.Text
                y4 = mokhtasat1.txt8.Text
                x5 = mokhtasat1.txt9.Text
                y5 = mokhtasat1.txt10.Text
                x6 = mokhtasat1.txt43.Text '43
                y6 = mokhtasat1.txt44.Text


                ' For n = 6 the first pair is t(2*6-1)/t(2*6) = t11/t12, and slots 7 to 12 then
                ' step down to t1/t2.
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
                ' The closing point is in slot 13.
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
                SCutchap = masahat.Text1.Text           '--------------------------End of hajm6
            End If

            ' Seven hajm pairs give 6 + 7 + 1 = 14 vertices, starting at t13/t14.
            If Val(hajm.txt6.Text) = 7 Then '  حجم سازه 7 -----------------------------------------------------------------------مکعب با زاویه مایل چون طول زمین بلند تر بود      ptrn27
                nchap1 = 14

                x1 = mokhtasat1.txt1.Text
                y1 = mokhtasat1.txt2.Text
                x2 = mokhtasat1.txt3.Text
                y2 = mokhtasat1.txt4.Text
                X3 = mokhtasat1.txt5.Text
                Y3 = mokhtasat1.txt6.Text
                x4 = mokhtasat1.txt7.Text
                y4 = mokhtasat1.txt8.Text
                x5 = mokhtasat1.txt9.Text
                y5 = mokhtasat1.txt10.Text
                x6 = mokhtasat1.txt43.Text '43
                y6 = mokhtasat1.txt44.Text

                ' Slot 7 takes t13/t14 and slot 13 takes t1/t2, each with its x negated; for
                ' example, t13 = "6" gives x7 = -6.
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
                ' The closing point is in slot 14.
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
                SCutchap = masahat.Text1.Text           '--------------------------End of hajm7
            End If

            ' Eight hajm pairs is the most in this routine: 6 + 8 + 1 = 15 vertices, starting at
            ' t15/t16. This is the only case that uses x15/y15 and tx15/ty15.
            If Val(hajm.txt6.Text) = 8 Then '  حجم سازه 8 -----------------------------------------------------------------------مکعب با زاویه مایل چون طول زمین بلند تر بود      ptrn27
                nchap1 = 15

                x1 = mokhtasat1.txt1.Text
                y1 = mokhtasat1.txt2.Text
                x2 = mokhtasat1.txt3.Text
                y2 = mokhtasat1.txt4.Text
                X3 = mokhtasat1.txt5.Text
                Y3 = mokhtasat1.txt6.Text
                x4 = mokhtasat1.txt7.Text
                y4 = mokhtasat1.txt8.Text
                x5 = mokhtasat1.txt9.Text
                y5 = mokhtasat1.txt10.Text
                x6 = mokhtasat1.txt43.Text '43
                y6 = mokhtasat1.txt44.Text

                ' t15/t16 down to t1/t2 fill slots 7 to 14, two boxes down per slot.
                x7 = -Val(hajm.t15.Text)
                y7 = hajm.t16.Text
                x8 = -Val(hajm.t13.Text)
                y8 = hajm.t14.Text
                x9 = -Val(hajm.t11.Text)
                y9 = hajm.t12.Text
                x10 = -Val(hajm.t9.Text)
                y10 = hajm.t10.Text
                x11 = -Val(hajm.t7.Text)
                y11 = hajm.t8.Text
                x12 = -Val(hajm.t5.Text)
                y12 = hajm.t6.Text
                x13 = -Val(hajm.t3.Text)
                y13 = hajm.t4.Text
                x14 = -Val(hajm.t1.Text)
                y14 = hajm.t2.Text
                ' The closing point is in slot 15, the highest box written anywhere in this
                ' routine.
                x15 = mokhtasat1.txt19.Text
                y15 = mokhtasat1.txt20.Text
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
                masahat.tx15.Text = x15
                masahat.ty15.Text = y15
                masahat.pakk2()
                masahat.draw1_masahat()
                kadr()
                SCutchap = masahat.Text1.Text           '--------------------------End of hajm8
            End If
        End If
        '################################################################################################################################################################## پایان حجم 8

        If mokhtasat1.txt43h.Text = "7" Then '  حجم سازه 
            ' txt43h is matched as exact text, unlike txt6, which goes through Val: "7" matches,
            ' but "7.0" does not. This block reads the same boxes and writes the same 14 vertices
            ' as count 7 in the first group. Here the digit, not hajm.txt6, sets how many hajm
            ' points are used.
            nchap1 = 14

            x1 = mokhtasat1.txt1.Text
            y1 = mokhtasat1.txt2.Text
            x2 = mokhtasat1.txt3.Text
            y2 = mokhtasat1.txt4.Text
            X3 = mokhtasat1.txt5.Text
            Y3 = mokhtasat1.txt6.Text
            x4 = mokhtasat1.txt7.Text
            y4 = mokhtasat1.txt8.Text
            x5 = mokhtasat1.txt9.Text
            y5 = mokhtasat1.txt10.Text
            x6 = mokhtasat1.txt43.Text '43
            y6 = mokhtasat1.txt44.Text

            ' Slots 7 to 13 take t13/t14 down to t1/t2, each x negated.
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
            ' The closing point is in slot 14.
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
            SCutchap = masahat.Text1.Text           '--------------------------End of hajm7
        End If
        '#######################################################################################################################################################  - 6
        If mokhtasat1.txt43h.Text = "6" Then '  حجم سازه 
            ' Digit 6 gives 6 + 6 + 1 = 13 vertices, the same as count 6 above. txt43h holds a
            ' single text, so at most one digit block runs per call.
            nchap1 = 13
            x1 = mokhtasat1.txt1.Text
            y1 = mokhtasat1.txt2.Text
            x2 = mokhtasat1.txt3.Text
            y2 = mokhtasat1.txt4.Text
            X3 = mokhtasat1.txt5.Text
            Y3 = mokhtasat1.txt6.Text
            x4 = mokhtasat1.txt7.Text
            y4 = mokhtasat1.txt8.Text
            x5 = mokhtasat1.txt9.Text
            y5 = mokhtasat1.txt10.Text
            x6 = mokhtasat1.txt43.Text '43
            y6 = mokhtasat1.txt44.Text


            ' Slots 7 to 12 take t11/t12 down to t1/t2.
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
            ' The closing point is in slot 13.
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
            SCutchap = masahat.Text1.Text           '--------------------------End of hajm6
        End If
        '#######################################################################################################################################################  - 5
        If mokhtasat1.txt43h.Text = "5" Then '  حجم سازه 
            ' Digit 5 gives 6 + 5 + 1 = 12 vertices, with t9/t10 first.
            nchap1 = 12

            x1 = mokhtasat1.txt1.Text
            y1 = mokhtasat1.txt2.Text
            x2 = mokhtasat1.txt3.Text
            y2 = mokhtasat1.txt4.Text
            X3 = mokhtasat1.txt5.Text
            Y3 = mokhtasat1.txt6.Text
            x4 = mokhtasat1.txt7.Text
            y4 = mokhtasat1.txt8.Text
            x5 = mokhtasat1.txt9.Text
            y5 = mokhtasat1.txt10.Text
            x6 = mokhtasat1.txt43.Text '43
            y6 = mokhtasat1.txt44.Text


            ' Slots 7 to 11 take t9/t10 down to t1/t2; for example, t9 = "3" gives x7 = -3.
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

            ' The closing point is in slot 12.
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
            SCutchap = masahat.Text1.Text           '--------------------------End of hajm5
        End If
        '#######################################################################################################################################################  - 4
        If mokhtasat1.txt43h.Text = "4" Then '  حجم سازه 
            ' Digit 4 gives 11 vertices from four distinct pairs, t7/t8 down to t1/t2.
            nchap1 = 11

            x1 = mokhtasat1.txt1.Text
            y1 = mokhtasat1.txt2.Text
            x2 = mokhtasat1.txt3.Text
            y2 = mokhtasat1.txt4.Text
            X3 = mokhtasat1.txt5.Text
            Y3 = mokhtasat1.txt6.Text
            x4 = mokhtasat1.txt7.Text
            y4 = mokhtasat1.txt8.Text
            x5 = mokhtasat1.txt9.Text
            y5 = mokhtasat1.txt10.Text
            x6 = mokhtasat1.txt43.Text '43
            y6 = mokhtasat1.txt44.Text

            ' Slot 7 starts at t7/t8, two pairs higher than in the digit 3 block.
            x7 = -Val(hajm.t7.Text)
            y7 = hajm.t8.Text
            x8 = -Val(hajm.t5.Text)
            y8 = hajm.t6.Text
            x9 = -Val(hajm.t3.Text)
            y9 = hajm.t4.Text
            x10 = -Val(hajm.t1.Text)
            y10 = hajm.t2.Text
            ' The closing point is in slot 11.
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
            SCutchap = masahat.Text1.Text           '--------------------------End of hajm4
        End If
        '#######################################################################################################################################################  - 3
        If mokhtasat1.txt43h.Text = "3" Then '  حجم سازه 
            ' Digit 3 writes the same 11 vertices as count 3 above, with t3/t4 in both slot 8 and
            ' slot 9. Digits 3 and 4 pass the same count but use different points: digit 3 starts
            ' from t5, digit 4 from t7.
            nchap1 = 11

            x1 = mokhtasat1.txt1.Text
            y1 = mokhtasat1.txt2.Text
            x2 = mokhtasat1.txt3.Text
            y2 = mokhtasat1.txt4.Text
            X3 = mokhtasat1.txt5.Text
            Y3 = mokhtasat1.txt6.Text
            x4 = mokhtasat1.txt7.Text
            y4 = mokhtasat1.txt8.Text
            x5 = mokhtasat1.txt9.Text
            y5 = mokhtasat1.txt10.Text
            x6 = mokhtasat1.txt43.Text '43
            y6 = mokhtasat1.txt44.Text

            x7 = -Val(hajm.t5.Text)
            y7 = hajm.t6.Text
            x8 = -Val(hajm.t3.Text)
            y8 = hajm.t4.Text
            ' Same boxes as slot 8, so slots 8 and 9 hold equal vertices.
            x9 = -Val(hajm.t3.Text)
            y9 = hajm.t4.Text
            x10 = -Val(hajm.t1.Text)
            y10 = hajm.t2.Text
            ' The closing point is in slot 11.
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
            SCutchap = masahat.Text1.Text           '--------------------------End of hajm3
        End If
        '#######################################################################################################################################################  - 2
        If mokhtasat1.txt43h.Text = "2" Then '  حجم سازه 
            ' Digit 2 gives 9 vertices: t3/t4, then t1/t2, then the closing point.
            nchap1 = 9
            x1 = mokhtasat1.txt1.Text
            y1 = mokhtasat1.txt2.Text
            x2 = mokhtasat1.txt3.Text
            y2 = mokhtasat1.txt4.Text
            X3 = mokhtasat1.txt5.Text
            Y3 = mokhtasat1.txt6.Text
            x4 = mokhtasat1.txt7.Text
            y4 = mokhtasat1.txt8.Text
            x5 = mokhtasat1.txt9.Text
            y5 = mokhtasat1.txt10.Text
            x6 = mokhtasat1.txt43.Text '43
            y6 = mokhtasat1.txt44.Text

            ' With t3 = "5" and t4 = "2", x7 = -5 and y7 = "2"; only x is negated.
            x7 = -Val(hajm.t3.Text)
            y7 = hajm.t4.Text
            x8 = -Val(hajm.t1.Text)
            y8 = hajm.t2.Text
            ' The closing point is in slot 9.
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
            SCutchap = masahat.Text1.Text           '--------------------------End of hajm2 end axsomodi
        End If
        '#######################################################################################################################################################  - 1
        If mokhtasat1.txt43h.Text = "1" Then '  حجم سازه 
            ' Digit 1 gives 8 vertices with one hajm pair, the same as count 1 above.
            nchap1 = 8
            x1 = mokhtasat1.txt1.Text
            y1 = mokhtasat1.txt2.Text
            x2 = mokhtasat1.txt3.Text
            y2 = mokhtasat1.txt4.Text
            X3 = mokhtasat1.txt5.Text
            Y3 = mokhtasat1.txt6.Text
            x4 = mokhtasat1.txt7.Text
            y4 = mokhtasat1.txt8.Text
            x5 = mokhtasat1.txt9.Text
            y5 = mokhtasat1.txt10.Text
            x6 = mokhtasat1.txt43.Text '43
            y6 = mokhtasat1.txt44.Text

            ' The single hajm point comes from t1/t2, with its x negated.
            x7 = -Val(hajm.t1.Text)
            y7 = hajm.t2.Text
            ' The closing point is in slot 8.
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
            SCutchap = masahat.Text1.Text           '--------------------------End of hajm1 end axsomodi
        End If
        ' Count "0": the crossing lies before t1, so the outline has no ground point.
        If mokhtasat1.txt43h.Text = "0" Then
            ' Seven vertices is the smallest count in this routine: the six fixed points plus
            ' txt19/txt20. hajm is not read at all in this case.
            nchap1 = 7
            x1 = mokhtasat1.txt1.Text
            y1 = mokhtasat1.txt2.Text
            x2 = mokhtasat1.txt3.Text
            y2 = mokhtasat1.txt4.Text
            X3 = mokhtasat1.txt5.Text
            Y3 = mokhtasat1.txt6.Text
            x4 = mokhtasat1.txt7.Text
            y4 = mokhtasat1.txt8.Text
            x5 = mokhtasat1.txt9.Text
            y5 = mokhtasat1.txt10.Text
            x6 = mokhtasat1.txt43.Text
            y6 = mokhtasat1.txt44.Text
            ' With no hajm points, the closing point moves up to slot 7, directly after
            ' txt43/txt44.
            x7 = mokhtasat1.txt19.Text
            y7 = mokhtasat1.txt20.Text
            masahat.pakk1()
            ' Only boxes 1 to 7 are written in this case.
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
            ' As in every case, SCutchap ends up holding masahat.Text1 as it stands after drawing
            ' and kadr.
            SCutchap = masahat.Text1.Text
        End If
    End Sub '00000000000000000000000000000000000000000000000000000000000000000000000000000000000000000000000000000000000000000000000000000000000000000000

End Module
