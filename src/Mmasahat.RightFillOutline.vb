' Builds a closed outline of points from fields on the mokhtasat1 and hajm forms, loads it into
' the masahat form, and stores the value masahat then holds in Text1 into SFillrast.
' HalatekomakifillR decides how many hajm point pairs to include. It reads that count from
' hajm.txt7 when mokhtasat1.txt51h is empty, and from txt51h otherwise, and each count has its own
' block. Every block follows the same order: fill the shared x and y variables, call
' masahat.pakk1, write the point count to Text2 and the points to the tx/ty fields, call pakk2 and
' draw1_masahat, then read Text1. The count, the points and the result all pass through variables
' declared outside this procedure, so they keep their last values after the call.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Partial Module Mmasahat

    ''' <summary>
    ''' Every block lays points out the same way. It starts with four fixed points from mokhtasat1
    ''' (txt1/txt2, txt11/txt12, txt13/txt14, txt51/txt52), then n hajm pairs from the highest tt
    ''' pair down to tt1/tt2, then txt19/txt20 as the last point, so nrast1 is always n + 5. The
    ''' txt7 tests are separate Ifs, but Val yields one number, so at most one of them matches. Each
    ''' txt51h test compares against one string and cannot match an empty txt51h, so at most one
    ''' block runs per call.
    ''' </summary>
    Private Sub HalatekomakifillR()
        ' SCutrast is cleared on every call, before any test, so it is 0 afterwards even when no
        ' block matches and SFillrast keeps its old value.
        SCutrast = 0
        ' txt51h takes priority. When it holds any text, hajm.txt7 is never read and this whole
        ' section is skipped. Only the string blocks below can then set SFillrast, and they match
        ' only "0" to "7". Any other text, including "8", leaves SFillrast unchanged from before
        ' this call.
        If mokhtasat1.txt51h.Text = "" Then
            ' Val reads the text as a number, so text such as "1.0" also matches, and empty or
            ' non-numeric text gives 0. The string tests on txt51h below match only the exact
            ' characters, so " 7" or "07" select nothing there.
            If Val(hajm.txt7.Text) = 1 Then
                ' Count 1: four fixed points, one hajm point and the closing point give 6.
                nrast1 = 6

                ' Points 1 to 4 are read from the same four mokhtasat1 field pairs in every block,
                ' without Val.
                x1 = mokhtasat1.txt1.Text
                y1 = mokhtasat1.txt2.Text


                x2 = mokhtasat1.txt11.Text
                y2 = mokhtasat1.txt12.Text

                X3 = mokhtasat1.txt13.Text
                Y3 = mokhtasat1.txt14.Text


                x4 = mokhtasat1.txt51.Text
                y4 = mokhtasat1.txt52.Text


                ' Only the x coordinates taken from hajm go through Val. An empty or non-numeric
                ' tt1 gives an x of 0, while tt2 is assigned to y5 without that conversion.
                x5 = Val(hajm.tt1.Text)
                y5 = hajm.tt2.Text

                ' txt19/txt20 is always the last point, here number 6, whatever the count.
                x6 = mokhtasat1.txt19.Text
                y6 = mokhtasat1.txt20.Text


                'otaq1
                masahat.pakk1()


                ' pakk1 has already run at this point. The count goes into Text2, a Text property
                ' that Option Strict Off lets take a number without an explicit conversion, and
                ' then the points go into tx1..tx6 and ty1..ty6. Fields above the count are not
                ' written by this block, so they hold whatever was there before unless pakk1
                ' changes them.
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

                ' pakk2 and draw1_masahat run only after every point field and the count are set,
                ' so they see the complete outline for this count.
                masahat.pakk2()
                masahat.draw1_masahat()
                ' Text1 is read after draw1_masahat, so SFillrast takes whatever that call leaves
                ' there rather than a value from before the draw.
                SFillrast = masahat.Text1.Text

            End If
            ' Count 2 adds a second hajm pair, raising the total to 7.
            If Val(hajm.txt7.Text) = 2 Then
                nrast1 = 7

                x1 = mokhtasat1.txt1.Text
                y1 = mokhtasat1.txt2.Text


                x2 = mokhtasat1.txt11.Text
                y2 = mokhtasat1.txt12.Text

                X3 = mokhtasat1.txt13.Text
                Y3 = mokhtasat1.txt14.Text


                x4 = mokhtasat1.txt51.Text
                y4 = mokhtasat1.txt52.Text


                ' The hajm pairs are taken in descending order, tt3/tt4 before tt1/tt2. The
                ' outline therefore walks from the txt51/txt52 point through the hajm points
                ' toward tt1/tt2 and then closes at txt19/txt20.
                x5 = Val(hajm.tt3.Text)
                y5 = hajm.tt4.Text

                x6 = Val(hajm.tt1.Text)
                y6 = hajm.tt2.Text

                ' With two hajm points the closing point moves to slot 7.
                x7 = mokhtasat1.txt19.Text
                y7 = mokhtasat1.txt20.Text


                'otaq1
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

                ' tx7/ty7 is written only from count 2 upward; the count 1 block leaves it
                ' untouched.
                masahat.tx7.Text = x7
                masahat.ty7.Text = y7

                masahat.pakk2()
                masahat.draw1_masahat()
                SFillrast = masahat.Text1.Text

            End If

            ' Count 3: 3 + 5 = 8 points.
            If Val(hajm.txt7.Text) = 3 Then
                nrast1 = 8

                x1 = mokhtasat1.txt1.Text
                y1 = mokhtasat1.txt2.Text


                x2 = mokhtasat1.txt11.Text
                y2 = mokhtasat1.txt12.Text

                X3 = mokhtasat1.txt13.Text
                Y3 = mokhtasat1.txt14.Text


                x4 = mokhtasat1.txt51.Text
                y4 = mokhtasat1.txt52.Text


                ' Example for count 3: point 5 is tt5/tt6, point 6 is tt3/tt4, point 7 is tt1/tt2
                ' and point 8 is txt19/txt20, all after the four mokhtasat1 points.
                x5 = Val(hajm.tt5.Text)
                y5 = hajm.tt6.Text
                x6 = Val(hajm.tt3.Text)
                y6 = hajm.tt4.Text
                x7 = Val(hajm.tt1.Text)
                y7 = hajm.tt2.Text

                x8 = mokhtasat1.txt19.Text
                y8 = mokhtasat1.txt20.Text


                'otaq1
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

            ' Count 4 gives 9 points, with the hajm pairs tt7/tt8 down to tt1/tt2.
            If Val(hajm.txt7.Text) = 4 Then
                nrast1 = 9

                x1 = mokhtasat1.txt1.Text
                y1 = mokhtasat1.txt2.Text


                x2 = mokhtasat1.txt11.Text
                y2 = mokhtasat1.txt12.Text

                X3 = mokhtasat1.txt13.Text
                Y3 = mokhtasat1.txt14.Text


                x4 = mokhtasat1.txt51.Text
                y4 = mokhtasat1.txt52.Text


                ' The first hajm point is always the pair with the highest index for the count,
                ' tt(2n-1)/tt(2n). For n = 4 that is tt7/tt8, and each later point steps down by
                ' one pair.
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


                'otaq1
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

            ' Count 5 gives 10 points.
            If Val(hajm.txt7.Text) = 5 Then
                nrast1 = 10

                x1 = mokhtasat1.txt1.Text
                y1 = mokhtasat1.txt2.Text


                x2 = mokhtasat1.txt11.Text
                y2 = mokhtasat1.txt12.Text

                X3 = mokhtasat1.txt13.Text
                Y3 = mokhtasat1.txt14.Text


                x4 = mokhtasat1.txt51.Text
                y4 = mokhtasat1.txt52.Text


                ' Five hajm pairs, tt9/tt10 first and tt1/tt2 last, fill points 5 to 9.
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


                'otaq1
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

            ' Count 6 gives 11 points.
            If Val(hajm.txt7.Text) = 6 Then
                nrast1 = 11

                x1 = mokhtasat1.txt1.Text
                y1 = mokhtasat1.txt2.Text


                x2 = mokhtasat1.txt11.Text
                y2 = mokhtasat1.txt12.Text

                X3 = mokhtasat1.txt13.Text
                Y3 = mokhtasat1.txt14.Text


                x4 = mokhtasat1.txt51.Text
                y4 = mokhtasat1.txt52.Text


                ' Six hajm pairs from tt11/tt12 down to tt1/tt2 fill points 5 to 10, and
                ' txt19/txt20 becomes point 11.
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

                'otaq1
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

            ' Count 7 gives 12 points. This block reads the same fields in the same order as the
            ' txt51h = "7" block below.
            If Val(hajm.txt7.Text) = 7 Then
                nrast1 = 12

                x1 = mokhtasat1.txt1.Text
                y1 = mokhtasat1.txt2.Text


                x2 = mokhtasat1.txt11.Text
                y2 = mokhtasat1.txt12.Text

                X3 = mokhtasat1.txt13.Text
                Y3 = mokhtasat1.txt14.Text


                x4 = mokhtasat1.txt51.Text
                y4 = mokhtasat1.txt52.Text


                ' Seven hajm pairs start at tt13/tt14 and end at tt1/tt2, filling points 5 to 11.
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
                'otaq1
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
            ' Count 8 is the largest the txt7 section handles and gives 13 points, using every tt
            ' field from tt1 to tt16. A txt7 value of 0, above 8, or with a fraction matches no
            ' block here, so SFillrast keeps its earlier value.
            If Val(hajm.txt7.Text) = 8 Then
                nrast1 = 13

                x1 = mokhtasat1.txt1.Text
                y1 = mokhtasat1.txt2.Text


                x2 = mokhtasat1.txt11.Text
                y2 = mokhtasat1.txt12.Text

                X3 = mokhtasat1.txt13.Text
                Y3 = mokhtasat1.txt14.Text


                x4 = mokhtasat1.txt51.Text
                y4 = mokhtasat1.txt52.Text


                ' Eight hajm pairs, tt15/tt16 first, fill points 5 to 12, and txt19/txt20 closes
                ' the outline at 13.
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


                'otaq1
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
                ' tx13/ty13 is reached only by this block; no txt51h block writes it.
                masahat.ty13.Text = y13

                masahat.pakk2()
                masahat.draw1_masahat()
                ' This is the last possible assignment in the txt7 section. The txt51h tests that
                ' follow cannot match, because this section runs only when txt51h is empty.
                SFillrast = masahat.Text1.Text

            End If


        End If

        'bekhati
        If mokhtasat1.txt51h.Text = "7" Then

            ' txt51h = "7" builds the same 12-point outline as txt7 = 7. Here too the count names
            ' the number of hajm pairs, and nrast1 is that count plus 5.
            nrast1 = 12

            x1 = mokhtasat1.txt1.Text
            y1 = mokhtasat1.txt2.Text


            x2 = mokhtasat1.txt11.Text
            y2 = mokhtasat1.txt12.Text

            X3 = mokhtasat1.txt13.Text
            Y3 = mokhtasat1.txt14.Text


            x4 = mokhtasat1.txt51.Text
            y4 = mokhtasat1.txt52.Text


            ' As in the txt7 section, x values from hajm go through Val and the y values do not,
            ' so both sources give the same points for the same count.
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
            ' txt19/txt20 closes the outline as point 12.
            x12 = mokhtasat1.txt19.Text
            y12 = mokhtasat1.txt20.Text
            'otaq1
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
            ' The string blocks are separate Ifs tested from "7" down to "0". Because txt51h holds
            ' a single string, once one block matches, none of the later ones can.
            SFillrast = masahat.Text1.Text

        End If
        'bekhati
        If mokhtasat1.txt51h.Text = "6" Then
            ' "6" gives 11 points: the four fixed ones, six hajm pairs and the closing point.
            nrast1 = 11

            x1 = mokhtasat1.txt1.Text
            y1 = mokhtasat1.txt2.Text


            x2 = mokhtasat1.txt11.Text
            y2 = mokhtasat1.txt12.Text

            X3 = mokhtasat1.txt13.Text
            Y3 = mokhtasat1.txt14.Text


            x4 = mokhtasat1.txt51.Text
            y4 = mokhtasat1.txt52.Text


            ' The hajm pairs run tt11/tt12 down to tt1/tt2, filling points 5 to 10.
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

            'otaq1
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
            ' SFillrast is read from Text1 only after the draw, the same order as every other
            ' block.
            SFillrast = masahat.Text1.Text

        End If
        'bekhati
        If mokhtasat1.txt51h.Text = "5" Then
            ' "5" gives 10 points.
            nrast1 = 10

            x1 = mokhtasat1.txt1.Text
            y1 = mokhtasat1.txt2.Text


            x2 = mokhtasat1.txt11.Text
            y2 = mokhtasat1.txt12.Text

            X3 = mokhtasat1.txt13.Text
            Y3 = mokhtasat1.txt14.Text


            x4 = mokhtasat1.txt51.Text
            y4 = mokhtasat1.txt52.Text


            ' The hajm points run tt9/tt10 down to tt1/tt2, and txt19/txt20 becomes point 10.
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


            'otaq1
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
        'bekhati
        If mokhtasat1.txt51h.Text = "4" Then
            ' "4" gives 9 points.
            nrast1 = 9

            x1 = mokhtasat1.txt1.Text
            y1 = mokhtasat1.txt2.Text


            x2 = mokhtasat1.txt11.Text
            y2 = mokhtasat1.txt12.Text

            X3 = mokhtasat1.txt13.Text
            Y3 = mokhtasat1.txt14.Text


            x4 = mokhtasat1.txt51.Text
            y4 = mokhtasat1.txt52.Text


            ' Four hajm pairs, tt7/tt8 first, fill points 5 to 8.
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


            'otaq1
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
        'bekhati
        If mokhtasat1.txt51h.Text = "3" Then
            ' "3" gives 8 points, in the same layout as the example traced in the txt7 = 3 block.
            nrast1 = 8

            x1 = mokhtasat1.txt1.Text
            y1 = mokhtasat1.txt2.Text


            x2 = mokhtasat1.txt11.Text
            y2 = mokhtasat1.txt12.Text

            X3 = mokhtasat1.txt13.Text
            Y3 = mokhtasat1.txt14.Text


            x4 = mokhtasat1.txt51.Text
            y4 = mokhtasat1.txt52.Text


            ' The three hajm pairs are tt5/tt6, tt3/tt4 and tt1/tt2, in that order.
            x5 = Val(hajm.tt5.Text)
            y5 = hajm.tt6.Text
            x6 = Val(hajm.tt3.Text)
            y6 = hajm.tt4.Text
            x7 = Val(hajm.tt1.Text)
            y7 = hajm.tt2.Text

            x8 = mokhtasat1.txt19.Text
            y8 = mokhtasat1.txt20.Text


            'otaq1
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
        'bekhati
        If mokhtasat1.txt51h.Text = "2" Then
            ' "2" gives 7 points.
            nrast1 = 7

            x1 = mokhtasat1.txt1.Text
            y1 = mokhtasat1.txt2.Text


            x2 = mokhtasat1.txt11.Text
            y2 = mokhtasat1.txt12.Text

            X3 = mokhtasat1.txt13.Text
            Y3 = mokhtasat1.txt14.Text


            x4 = mokhtasat1.txt51.Text
            y4 = mokhtasat1.txt52.Text

            ' Two hajm pairs, tt3/tt4 then tt1/tt2, fill points 5 and 6.
            x5 = Val(hajm.tt3.Text)
            y5 = hajm.tt4.Text

            x6 = Val(hajm.tt1.Text)
            y6 = hajm.tt2.Text

            x7 = mokhtasat1.txt19.Text
            y7 = mokhtasat1.txt20.Text


            ' pakk1 is called before any masahat field is written, the same order as in every
            ' other block.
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

        If mokhtasat1.txt51h.Text = "1" Then
            ' "1" gives 6 points, with one hajm pair, tt1/tt2, between the fixed points and the
            ' close.
            nrast1 = 6

            x1 = mokhtasat1.txt1.Text
            y1 = mokhtasat1.txt2.Text


            x2 = mokhtasat1.txt11.Text
            y2 = mokhtasat1.txt12.Text

            X3 = mokhtasat1.txt13.Text
            Y3 = mokhtasat1.txt14.Text


            x4 = mokhtasat1.txt51.Text
            y4 = mokhtasat1.txt52.Text


            ' As in every block, only the hajm x value passes through Val, so a non-numeric tt1
            ' gives 0 here.
            x5 = Val(hajm.tt1.Text)
            y5 = hajm.tt2.Text

            x6 = mokhtasat1.txt19.Text
            y6 = mokhtasat1.txt20.Text


            ' pakk1 again runs before any point field is written.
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
        ' Count "0": the crossing lies before tt1, so the outline has no ground point.
        If mokhtasat1.txt51h.Text = "0" Then
            ' "0" has no txt7 counterpart, because the txt7 tests start at 1. With no hajm pairs
            ' the count is 0 + 5 = 5.
            nrast1 = 5

            x1 = mokhtasat1.txt1.Text
            y1 = mokhtasat1.txt2.Text

            x2 = mokhtasat1.txt11.Text
            y2 = mokhtasat1.txt12.Text

            X3 = mokhtasat1.txt13.Text
            Y3 = mokhtasat1.txt14.Text

            x4 = mokhtasat1.txt51.Text
            y4 = mokhtasat1.txt52.Text

            ' With no hajm points, txt19/txt20 moves up to slot 5, right after txt51/txt52.
            x5 = mokhtasat1.txt19.Text
            y5 = mokhtasat1.txt20.Text

            ' Only tx1..tx5 and ty1..ty5 are written after this call, so higher fields keep their
            ' earlier values unless pakk1 or pakk2 change them.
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
            ' If no block ran, nrast1, the x/y variables and SFillrast keep the values from before
            ' this call, and SCutrast is the only value changed.
            SFillrast = masahat.Text1.Text

        End If

    End Sub

End Module
