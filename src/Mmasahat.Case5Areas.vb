' Builds two lists of points from the text boxes on the mokhtasat1 and hajm forms and runs each
' list through the masahat form. The first list starts with three fixed points and adds as many
' hajm pairs as txt49h selects. Its result, read from masahat.Text1, goes into SCutrast. The
' second list starts with another three points and adds only the hajm pairs whose x lies strictly
' between txt49 and txt55. Its result goes into SFillrast. Each result is added to the matching
' value already held in SCutchap or SFillchap, rounded, shown on hajm and written as two text
' labels into the drawing.
Option Strict Off
Option Explicit On
Partial Module Mmasahat
	
    ''' <summary>
    ''' Inputs are mokhtasat1 and hajm text boxes. Outputs are the shared variables x1..y11, nrast1,
    ''' nchap1, SCutrast, SFillrast, SFill and SCut, the masahat and hajm controls, and the drawing.
    ''' SFillchap and SCutchap are read at the end but never assigned in this routine, so they must
    ''' already hold values when it runs.
    ''' </summary>
    Public Sub halate5()

        ' Runs before any form value is read here. Whatever it changes on the forms or in shared
        ' state is what the rest of this routine sees.
        Call HalatekomakicutL()

        ' txt49h picks how many hajm pairs join the first list. Empty text means the count is
        ' worked out from the values themselves. A digit d means exactly 3 + d points, for example
        ' "4" gives 7. Each test compares whole strings, so text such as "8" or " 3" matches no
        ' branch, and SCutrast keeps whatever it held before.
        If mokhtasat1.txt49h.Text = "" Then


    
            ' The first three points come straight from mokhtasat1 text, without Val, unlike the
            ' hajm pairs below.
            x1 = mokhtasat1.txt49.Text
            y1 = mokhtasat1.txt50.Text
            x2 = mokhtasat1.txt1.Text
            y2 = mokhtasat1.txt2.Text
            X3 = mokhtasat1.txt19.Text
            Y3 = mokhtasat1.txt20.Text
            ' Val turns empty or non-numeric text into 0. An all-zero pair is then treated as an
            ' empty slot by the count below.
            x4 = Val(hajm.tt1.Text)
            y4 = Val(hajm.tt2.Text)
            x5 = Val(hajm.tt3.Text)
            y5 = Val(hajm.tt4.Text)
            x6 = Val(hajm.tt5.Text)
            y6 = Val(hajm.tt6.Text)
            x7 = Val(hajm.tt7.Text)
            y7 = Val(hajm.tt8.Text)
            X8 = Val(hajm.tt9.Text)
            y8 = Val(hajm.tt10.Text)
            X9 = Val(hajm.tt11.Text)
            y9 = Val(hajm.tt12.Text)
            x10 = Val(hajm.tt13.Text)
            y10 = Val(hajm.tt14.Text)
            x11 = Val(hajm.tt15.Text)
            y11 = Val(hajm.tt16.Text)

            ' The count starts at 11 and is lowered by every empty pair, checked from the last
            ' slot down. The lowest empty slot therefore decides the count. Example: pairs 4 to 6
            ' are filled and pairs 7 to 11 are all 0, giving nrast1 = 6. If only pair 5 is (0,0),
            ' the count is 4 even though pair 6 is filled. A pair counts as empty only when both x
            ' and y are 0, so (0, 5) still counts.
            nrast1 = 11
            If x11 = 0 And y11 = 0 Then
                nrast1 = 10
            End If

            If x10 = 0 And y10 = 0 Then
                nrast1 = 9
            End If

            If X9 = 0 And y9 = 0 Then
                nrast1 = 8
            End If

            If X8 = 0 And y8 = 0 Then
                nrast1 = 7
            End If

            If x7 = 0 And y7 = 0 Then
                nrast1 = 6
            End If

            If x6 = 0 And y6 = 0 Then
                nrast1 = 5
            End If

            If x5 = 0 And y5 = 0 Then
                nrast1 = 4
            End If

            If x4 = 0 And y4 = 0 Then
                nrast1 = 3
            End If

            ' Every list passes through the same sequence: pakk1, then fill Text2 and the tx/ty
            ' boxes, then pakk2, draw1_masahat and kadr, and only then read Text1. Keep this order
            ' when adding or editing a branch.
            masahat.pakk1()

            ' Text2 receives the point count. All eleven tx/ty pairs are written even when the
            ' count is lower.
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
            masahat.tx8.Text = X8
            masahat.ty8.Text = y8
            masahat.tx9.Text = X9
            masahat.ty9.Text = y9
            masahat.tx10.Text = x10
            masahat.ty10.Text = y10
            masahat.tx11.Text = x11
            masahat.ty11.Text = y11

            masahat.pakk2()

            masahat.draw1_masahat()
            Call kadr()

            ' The result of the first list is taken as text from masahat.Text1. It is converted
            ' with Val only when the totals are formed.
            SCutrast = masahat.Text1.Text

        End If

        ' "7" fixes the count at 10 and uses hajm pairs tt1/tt2 through tt13/tt14 with no
        ' empty-slot check. x11 and y11 are neither read nor written in this branch.
        If mokhtasat1.txt49h.Text = "7" Then

            nrast1 = 10
            x1 = mokhtasat1.txt49.Text
            y1 = mokhtasat1.txt50.Text
            x2 = mokhtasat1.txt1.Text
            y2 = mokhtasat1.txt2.Text
            X3 = mokhtasat1.txt19.Text
            Y3 = mokhtasat1.txt20.Text

            x4 = Val(hajm.tt1.Text)
            y4 = Val(hajm.tt2.Text)
            x5 = Val(hajm.tt3.Text)
            y5 = Val(hajm.tt4.Text)
            x6 = Val(hajm.tt5.Text)
            y6 = Val(hajm.tt6.Text)
            x7 = Val(hajm.tt7.Text)
            y7 = Val(hajm.tt8.Text)
            X8 = Val(hajm.tt9.Text)
            y8 = Val(hajm.tt10.Text)
            X9 = Val(hajm.tt11.Text)
            y9 = Val(hajm.tt12.Text)
            x10 = Val(hajm.tt13.Text)
            y10 = Val(hajm.tt14.Text)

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
            masahat.tx8.Text = X8
            masahat.ty8.Text = y8
            masahat.tx9.Text = X9
            masahat.ty9.Text = y9
            masahat.tx10.Text = x10
            masahat.ty10.Text = y10


            masahat.pakk2()
            masahat.draw1_masahat()
            Call kadr()

            SCutrast = masahat.Text1.Text
        End If


        ' "6" gives 9 points and uses hajm boxes tt1 to tt12. Only tx1..ty9 are written.
        If mokhtasat1.txt49h.Text = "6" Then


            nrast1 = 9
            x1 = mokhtasat1.txt49.Text
            y1 = mokhtasat1.txt50.Text
            x2 = mokhtasat1.txt1.Text
            y2 = mokhtasat1.txt2.Text
            X3 = mokhtasat1.txt19.Text
            Y3 = mokhtasat1.txt20.Text

            x4 = Val(hajm.tt1.Text)
            y4 = Val(hajm.tt2.Text)
            x5 = Val(hajm.tt3.Text)
            y5 = Val(hajm.tt4.Text)
            x6 = Val(hajm.tt5.Text)
            y6 = Val(hajm.tt6.Text)
            x7 = Val(hajm.tt7.Text)
            y7 = Val(hajm.tt8.Text)
            X8 = Val(hajm.tt9.Text)
            y8 = Val(hajm.tt10.Text)
            X9 = Val(hajm.tt11.Text)
            y9 = Val(hajm.tt12.Text)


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
            masahat.tx8.Text = X8
            masahat.ty8.Text = y8
            masahat.tx9.Text = X9
            masahat.ty9.Text = y9

            masahat.pakk2()
            masahat.draw1_masahat()
            Call kadr()

            SCutrast = masahat.Text1.Text
        End If

        ' "5" gives 8 points from tt1 to tt10. Only tx1..ty8 are written.
        If mokhtasat1.txt49h.Text = "5" Then


            nrast1 = 8   'shomare
            x1 = mokhtasat1.txt49.Text   'santer 1
            y1 = mokhtasat1.txt50.Text   'santer 1
            x2 = mokhtasat1.txt1.Text    '2
            y2 = mokhtasat1.txt2.Text    '2
            X3 = mokhtasat1.txt19.Text     '3
            Y3 = mokhtasat1.txt20.Text     '3

            x4 = Val(hajm.tt1.Text)
            y4 = Val(hajm.tt2.Text)
            x5 = Val(hajm.tt3.Text)
            y5 = Val(hajm.tt4.Text)
            x6 = Val(hajm.tt5.Text)
            y6 = Val(hajm.tt6.Text)
            x7 = Val(hajm.tt7.Text)
            y7 = Val(hajm.tt8.Text)
            X8 = Val(hajm.tt9.Text)
            y8 = Val(hajm.tt10.Text)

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
            masahat.tx8.Text = X8
            masahat.ty8.Text = y8

            masahat.pakk2()
            masahat.draw1_masahat()
            Call kadr()

            SCutrast = masahat.Text1.Text
        End If

        ' "4" gives 7 points from tt1 to tt8.
        If mokhtasat1.txt49h.Text = "4" Then


            nrast1 = 7   'shomare
            x1 = mokhtasat1.txt49.Text   'santer 1
            y1 = mokhtasat1.txt50.Text   'santer 1
            x2 = mokhtasat1.txt1.Text    '2
            y2 = mokhtasat1.txt2.Text    '2
            X3 = mokhtasat1.txt19.Text     '3
            Y3 = mokhtasat1.txt20.Text     '3

            x4 = Val(hajm.tt1.Text)
            y4 = Val(hajm.tt2.Text)
            x5 = Val(hajm.tt3.Text)
            y5 = Val(hajm.tt4.Text)
            x6 = Val(hajm.tt5.Text)
            y6 = Val(hajm.tt6.Text)
            x7 = Val(hajm.tt7.Text)
            y7 = Val(hajm.tt8.Text)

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
            Call kadr()

            SCutrast = masahat.Text1.Text
        End If

        ' "3" gives 6 points from tt1 to tt6.
        If mokhtasat1.txt49h.Text = "3" Then


            nrast1 = 6   'shomare
            x1 = mokhtasat1.txt49.Text   'santer 1
            y1 = mokhtasat1.txt50.Text   'santer 1
            x2 = mokhtasat1.txt1.Text    '2
            y2 = mokhtasat1.txt2.Text    '2
            X3 = mokhtasat1.txt19.Text     '3
            Y3 = mokhtasat1.txt20.Text     '3
            x4 = Val(hajm.tt1.Text)
            y4 = Val(hajm.tt2.Text)
            x5 = Val(hajm.tt3.Text)
            y5 = Val(hajm.tt4.Text)
            x6 = Val(hajm.tt5.Text)
            y6 = Val(hajm.tt6.Text)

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
            Call kadr()

            SCutrast = masahat.Text1.Text
        End If

        ' "2" gives 5 points from tt1 to tt4.
        If mokhtasat1.txt49h.Text = "2" Then


            nrast1 = 5   'shomare
            x1 = mokhtasat1.txt49.Text   'santer 1
            y1 = mokhtasat1.txt50.Text   'santer 1
            x2 = mokhtasat1.txt1.Text    '2
            y2 = mokhtasat1.txt2.Text    '2
            X3 = mokhtasat1.txt19.Text     '3
            Y3 = mokhtasat1.txt20.Text     '3
            x4 = Val(hajm.tt1.Text)
            y4 = Val(hajm.tt2.Text)
            x5 = Val(hajm.tt3.Text)
            y5 = Val(hajm.tt4.Text)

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
            Call kadr()

            SCutrast = masahat.Text1.Text
        End If

        ' "1" gives 4 points, the three fixed ones plus tt1/tt2.
        If mokhtasat1.txt49h.Text = "1" Then


            nrast1 = 4   'shomare
            x1 = mokhtasat1.txt49.Text   'santer 1
            y1 = mokhtasat1.txt50.Text   'santer 1
            x2 = mokhtasat1.txt1.Text    '2
            y2 = mokhtasat1.txt2.Text    '2
            X3 = mokhtasat1.txt19.Text     '3
            Y3 = mokhtasat1.txt20.Text     '3
            x4 = Val(hajm.tt1.Text)
            y4 = Val(hajm.tt2.Text)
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

            masahat.pakk2()
            masahat.draw1_masahat()
            Call kadr()

            SCutrast = masahat.Text1.Text
        End If

        ' "0" uses only the three fixed points, so no hajm pair is read.
        If mokhtasat1.txt49h.Text = "0" Then

            nrast1 = 3   'shomare
            x1 = mokhtasat1.txt49.Text   'santer 1
            y1 = mokhtasat1.txt50.Text   'santer 1
            x2 = mokhtasat1.txt1.Text    '2
            y2 = mokhtasat1.txt2.Text    '2
            X3 = mokhtasat1.txt19.Text     '3
            Y3 = mokhtasat1.txt20.Text     '3
            masahat.pakk1()

            masahat.Text2.Text = nrast1
            masahat.tx1.Text = x1
            masahat.ty1.Text = y1
            masahat.tx2.Text = x2
            masahat.ty2.Text = y2
            masahat.tx3.Text = X3
            masahat.ty3.Text = Y3

            masahat.pakk2()
            masahat.draw1_masahat()
            Call kadr()

            SCutrast = masahat.Text1.Text
        End If

        ' Every slot is cleared before the second list is built, because the scan below only
        ' assigns slots whose point passes the range test. Without the clear, values from the
        ' first list would stay in the untested slots and be counted.
        x4 = 0
        y4 = 0
        x5 = 0
        y5 = 0
        x6 = 0
        y6 = 0
        x7 = 0
        y7 = 0
        X8 = 0
        y8 = 0
        X9 = 0
        y9 = 0
        x10 = 0
        y10 = 0
        x11 = 0
        y11 = 0
        ' The scan walks the hajm pairs from the highest-numbered (tt15/tt16) down to tt1/tt2. The
        ' first pair whose x lies strictly between Val(txt49) and Val(txt55) goes into slot 4.
        ' Each lower-numbered pair is then tested on its own for a fixed slot: here tt13 maps to
        ' 5, tt11 to 6, and so on down to tt1 for 11. A pair that fails leaves its slot at 0 and
        ' is not compacted. Example: txt49 = 10, txt55 = 20, tt15 = 15, tt13 = 20 and tt11 = 12
        ' give x4 = 15, x5 = 0 and x6 = 12. An x equal to either bound is excluded.
        If Val(hajm.tt15.Text) < Val(mokhtasat1.txt55.Text) And Val(hajm.tt15.Text) > Val(mokhtasat1.txt49.Text) Then
            x4 = Val(hajm.tt15.Text)
            y4 = Val(hajm.tt16.Text)
            If Val(hajm.tt13.Text) < Val(mokhtasat1.txt55.Text) And Val(hajm.tt13.Text) > Val(mokhtasat1.txt49.Text) Then
                x5 = Val(hajm.tt13.Text)
                y5 = Val(hajm.tt14.Text)
            End If
            If Val(hajm.tt11.Text) < Val(mokhtasat1.txt55.Text) And Val(hajm.tt11.Text) > Val(mokhtasat1.txt49.Text) Then
                x6 = Val(hajm.tt11.Text)
                y6 = Val(hajm.tt12.Text)
            End If
            If Val(hajm.tt9.Text) < Val(mokhtasat1.txt55.Text) And Val(hajm.tt9.Text) > Val(mokhtasat1.txt49.Text) Then
                x7 = Val(hajm.tt9.Text)
                y7 = Val(hajm.tt10.Text)
            End If
            If Val(hajm.tt7.Text) < Val(mokhtasat1.txt55.Text) And Val(hajm.tt7.Text) > Val(mokhtasat1.txt49.Text) Then
                X8 = Val(hajm.tt7.Text)
                y8 = Val(hajm.tt8.Text)
            End If
            If Val(hajm.tt5.Text) < Val(mokhtasat1.txt55.Text) And Val(hajm.tt5.Text) > Val(mokhtasat1.txt49.Text) Then
                X9 = Val(hajm.tt5.Text)
                y9 = Val(hajm.tt6.Text)
            End If
            If Val(hajm.tt3.Text) < Val(mokhtasat1.txt55.Text) And Val(hajm.tt3.Text) > Val(mokhtasat1.txt49.Text) Then
                x10 = Val(hajm.tt3.Text)
                y10 = Val(hajm.tt4.Text)
            End If
            If Val(hajm.tt1.Text) < Val(mokhtasat1.txt55.Text) And Val(hajm.tt1.Text) > Val(mokhtasat1.txt49.Text) Then
                x11 = Val(hajm.tt1.Text)
                y11 = Val(hajm.tt2.Text)
            End If
        Else
            ' If tt15 is out of range, the scan starts at tt13, and every later pair moves up one
            ' slot, so tt1 ends in slot 10.
            If Val(hajm.tt13.Text) < Val(mokhtasat1.txt55.Text) And Val(hajm.tt13.Text) > Val(mokhtasat1.txt49.Text) Then
                x4 = Val(hajm.tt13.Text)
                y4 = Val(hajm.tt14.Text)
                If Val(hajm.tt11.Text) < Val(mokhtasat1.txt55.Text) And Val(hajm.tt11.Text) > Val(mokhtasat1.txt49.Text) Then
                    x5 = Val(hajm.tt11.Text)
                    y5 = Val(hajm.tt12.Text)
                End If
                If Val(hajm.tt9.Text) < Val(mokhtasat1.txt55.Text) And Val(hajm.tt9.Text) > Val(mokhtasat1.txt49.Text) Then
                    x6 = Val(hajm.tt9.Text)
                    y6 = Val(hajm.tt10.Text)
                End If
                If Val(hajm.tt7.Text) < Val(mokhtasat1.txt55.Text) And Val(hajm.tt7.Text) > Val(mokhtasat1.txt49.Text) Then
                    x7 = Val(hajm.tt7.Text)
                    y7 = Val(hajm.tt8.Text)
                End If
                If Val(hajm.tt5.Text) < Val(mokhtasat1.txt55.Text) And Val(hajm.tt5.Text) > Val(mokhtasat1.txt49.Text) Then
                    X8 = Val(hajm.tt5.Text)
                    y8 = Val(hajm.tt6.Text)
                End If
                If Val(hajm.tt3.Text) < Val(mokhtasat1.txt55.Text) And Val(hajm.tt3.Text) > Val(mokhtasat1.txt49.Text) Then
                    X9 = Val(hajm.tt3.Text)
                    y9 = Val(hajm.tt4.Text)
                End If
                If Val(hajm.tt1.Text) < Val(mokhtasat1.txt55.Text) And Val(hajm.tt1.Text) > Val(mokhtasat1.txt49.Text) Then
                    x10 = Val(hajm.tt1.Text)
                    y10 = Val(hajm.tt2.Text)
                End If


            Else
                ' If tt15 and tt13 both fail, the scan starts at tt11, and tt1 ends in slot 9.
                If Val(hajm.tt11.Text) < Val(mokhtasat1.txt55.Text) And Val(hajm.tt11.Text) > Val(mokhtasat1.txt49.Text) Then
                    x4 = Val(hajm.tt11.Text)
                    y4 = Val(hajm.tt12.Text)
                    If Val(hajm.tt9.Text) < Val(mokhtasat1.txt55.Text) And Val(hajm.tt9.Text) > Val(mokhtasat1.txt49.Text) Then
                        x5 = Val(hajm.tt9.Text)
                        y5 = Val(hajm.tt10.Text)
                    End If
                    If Val(hajm.tt7.Text) < Val(mokhtasat1.txt55.Text) And Val(hajm.tt7.Text) > Val(mokhtasat1.txt49.Text) Then
                        x6 = Val(hajm.tt7.Text)
                        y6 = Val(hajm.tt8.Text)
                    End If
                    If Val(hajm.tt5.Text) < Val(mokhtasat1.txt55.Text) And Val(hajm.tt5.Text) > Val(mokhtasat1.txt49.Text) Then
                        x7 = Val(hajm.tt5.Text)
                        y7 = Val(hajm.tt6.Text)
                    End If
                    If Val(hajm.tt3.Text) < Val(mokhtasat1.txt55.Text) And Val(hajm.tt3.Text) > Val(mokhtasat1.txt49.Text) Then
                        X8 = Val(hajm.tt3.Text)
                        y8 = Val(hajm.tt4.Text)
                    End If
                    If Val(hajm.tt1.Text) < Val(mokhtasat1.txt55.Text) And Val(hajm.tt1.Text) > Val(mokhtasat1.txt49.Text) Then
                        X9 = Val(hajm.tt1.Text)
                        y9 = Val(hajm.tt2.Text)
                    End If
                Else
                    ' The start moves to tt9, so at most slots 4 to 8 can be filled.
                    If Val(hajm.tt9.Text) < Val(mokhtasat1.txt55.Text) And Val(hajm.tt9.Text) > Val(mokhtasat1.txt49.Text) Then
                        x4 = Val(hajm.tt9.Text)
                        y4 = Val(hajm.tt10.Text)
                        If Val(hajm.tt7.Text) < Val(mokhtasat1.txt55.Text) And Val(hajm.tt7.Text) > Val(mokhtasat1.txt49.Text) Then
                            x5 = Val(hajm.tt7.Text)
                            y5 = Val(hajm.tt8.Text)
                        End If
                        If Val(hajm.tt5.Text) < Val(mokhtasat1.txt55.Text) And Val(hajm.tt5.Text) > Val(mokhtasat1.txt49.Text) Then
                            x6 = Val(hajm.tt5.Text)
                            y6 = Val(hajm.tt6.Text)
                        End If
                        If Val(hajm.tt3.Text) < Val(mokhtasat1.txt55.Text) And Val(hajm.tt3.Text) > Val(mokhtasat1.txt49.Text) Then
                            x7 = Val(hajm.tt3.Text)
                            y7 = Val(hajm.tt4.Text)
                        End If
                        If Val(hajm.tt1.Text) < Val(mokhtasat1.txt55.Text) And Val(hajm.tt1.Text) > Val(mokhtasat1.txt49.Text) Then
                            X8 = Val(hajm.tt1.Text)
                            y8 = Val(hajm.tt2.Text)
                        End If
                    Else
                        ' The start moves to tt7, so at most slots 4 to 7 can be filled.
                        If Val(hajm.tt7.Text) < Val(mokhtasat1.txt55.Text) And Val(hajm.tt7.Text) > Val(mokhtasat1.txt49.Text) Then
                            x4 = Val(hajm.tt7.Text)
                            y4 = Val(hajm.tt8.Text)
                            If Val(hajm.tt5.Text) < Val(mokhtasat1.txt55.Text) And Val(hajm.tt5.Text) > Val(mokhtasat1.txt49.Text) Then
                                x5 = Val(hajm.tt5.Text)
                                y5 = Val(hajm.tt6.Text)
                            End If
                            If Val(hajm.tt3.Text) < Val(mokhtasat1.txt55.Text) And Val(hajm.tt3.Text) > Val(mokhtasat1.txt49.Text) Then
                                x6 = Val(hajm.tt3.Text)
                                y6 = Val(hajm.tt4.Text)
                            End If
                            If Val(hajm.tt1.Text) < Val(mokhtasat1.txt55.Text) And Val(hajm.tt1.Text) > Val(mokhtasat1.txt49.Text) Then
                                x7 = Val(hajm.tt1.Text)
                                y7 = Val(hajm.tt2.Text)
                            End If
                        Else
                            ' The start moves to tt5, so at most slots 4 to 6 can be filled.
                            If Val(hajm.tt5.Text) < Val(mokhtasat1.txt55.Text) And Val(hajm.tt5.Text) > Val(mokhtasat1.txt49.Text) Then
                                x4 = Val(hajm.tt5.Text)
                                y4 = Val(hajm.tt6.Text)
                                If Val(hajm.tt3.Text) < Val(mokhtasat1.txt55.Text) And Val(hajm.tt3.Text) > Val(mokhtasat1.txt49.Text) Then
                                    x5 = Val(hajm.tt3.Text)
                                    y5 = Val(hajm.tt4.Text)
                                End If
                                If Val(hajm.tt1.Text) < Val(mokhtasat1.txt55.Text) And Val(hajm.tt1.Text) > Val(mokhtasat1.txt49.Text) Then
                                    x6 = Val(hajm.tt1.Text)
                                    y6 = Val(hajm.tt2.Text)
                                End If
                            Else
                                ' The start moves to tt3, and only tt1 can follow it, in slot 5.
                                If Val(hajm.tt3.Text) < Val(mokhtasat1.txt55.Text) And Val(hajm.tt3.Text) > Val(mokhtasat1.txt49.Text) Then
                                    x4 = Val(hajm.tt3.Text)
                                    y4 = Val(hajm.tt4.Text)
                                    If Val(hajm.tt1.Text) < Val(mokhtasat1.txt55.Text) And Val(hajm.tt1.Text) > Val(mokhtasat1.txt49.Text) Then
                                        x5 = Val(hajm.tt1.Text)
                                        y5 = Val(hajm.tt2.Text)
                                    End If
                                Else
                                    ' Only tt1 is left to test. If it also fails, all slots stay 0
                                    ' and the count below becomes 3.
                                    If Val(hajm.tt1.Text) < Val(mokhtasat1.txt55.Text) And Val(hajm.tt1.Text) > Val(mokhtasat1.txt49.Text) Then
                                        x4 = Val(hajm.tt1.Text)
                                        y4 = Val(hajm.tt2.Text)
                                    Else


                                    End If

                                End If
                            End If

                        End If

                    End If

                End If
            End If
        End If
        ' The second list shares its first point with the first list, from txt49/txt50. Its second
        ' and third points come from txt13/txt14 and txt51/txt52 instead of txt1/txt2 and
        ' txt19/txt20.
        x1 = mokhtasat1.txt49.Text
        y1 = mokhtasat1.txt50.Text
        x2 = mokhtasat1.txt13.Text
        y2 = mokhtasat1.txt14.Text
        X3 = mokhtasat1.txt51.Text
        Y3 = mokhtasat1.txt52.Text

        x4 = x4
        y4 = y4
        x5 = x5
        y5 = y5
        x6 = x6
        y6 = y6
        x7 = x7
        y7 = y7
        X8 = X8
        y8 = y8
        X9 = X9
        y9 = y9
        x10 = x10
        y10 = y10
        x11 = x11
        y11 = y11
        ' Uses the same rule as the first count: the lowest slot holding (0,0) fixes nchap1. With
        ' the example above (x5 = 0), nchap1 is 4. x6 = 12 is still written to tx6 but falls
        ' outside the count.
        nchap1 = 11
        If x11 = 0 And y11 = 0 Then
            nchap1 = 10
        End If

        If x10 = 0 And y10 = 0 Then
            nchap1 = 9
        End If

        If X9 = 0 And y9 = 0 Then
            nchap1 = 8
        End If

        If X8 = 0 And y8 = 0 Then
            nchap1 = 7
        End If

        If x7 = 0 And y7 = 0 Then
            nchap1 = 6
        End If

        If x6 = 0 And y6 = 0 Then
            nchap1 = 5
        End If

        If x5 = 0 And y5 = 0 Then
            nchap1 = 4
        End If

        If x4 = 0 And y4 = 0 Then
            nchap1 = 3
        End If

        ' Runs the same masahat sequence as the first list, now with nchap1 as the count.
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
        masahat.tx8.Text = X8
        masahat.ty8.Text = y8
        masahat.tx9.Text = X9
        masahat.ty9.Text = y9
        masahat.tx10.Text = x10
        masahat.ty10.Text = y10
        masahat.tx11.Text = x11
        masahat.ty11.Text = y11

        masahat.pakk2()

        masahat.draw1_masahat()
        Call kadr()

        ' The result of the second list is read only after kadr has run for it, so Text1 now
        ' reflects these points rather than the first list.
        SFillrast = masahat.Text1.Text


        ' Each total is the value already held in the matching chap variable plus the value
        ' computed here. Empty or non-numeric text in any of them adds 0 through Val.
        SFill = Val(SFillchap) + Val(SFillrast)
        SCut = Val(SCutchap) + Val(SCutrast)
        ' Rounds to three decimals, for example 12.34567 becomes 12.346. Math.Round on a Double
        ' rounds an exact midpoint to the even digit by default.
        SFill = System.Math.Round(SFill, 3)
        SCut = System.Math.Round(SCut, 3)
        ' The list is cleared first, so it only ever shows this run's four lines. The case marker
        ' "5" comes first, then the type, Fill and Cut.
        hajm.List1.Items.Clear()
        hajm.List1.Items.Add("5")
        hajm.List1.Items.Add("halat=  " & "C")
        hajm.List1.Items.Add("Fill=  " & SFill)
        hajm.List1.Items.Add("Cut=  " & SCut)
        ' The same type letter and totals are also written to dedicated text boxes on hajm.
        hajm.txttype.Text = "C"
        hajm.txtfill.Text = SFill
        hajm.txtcut.Text = SCut

        Dim hTextEnt
        ' Both labels are placed relative to xmarkaz and ymarkaz, with Cut one unit below Fill.
        ' For example, xmarkaz = 100 and ymarkaz = 50 put Fill at (73, 32) and Cut at (73, 31).
        ' The text height is set between the two additions.
        hTextEnt = CadApi.CadAddText(draw1.hDwg, "Fill: " & SFill, (xmarkaz - 27), (ymarkaz - 18), 0)
        CadApi.CadEntityPutColor(hTextEnt, 2)
        CadApi.CadSetTextHeight(draw1.hDwg, 0.8)
        hTextEnt = CadApi.CadAddText(draw1.hDwg, "Cut: " & SCut, (xmarkaz - 27), (ymarkaz - 19), 0)
        CadApi.CadEntityPutColor(hTextEnt, 2)

        ' Called once, after both labels have been added.
        CadApi2.CadUpdate(draw1.hDwg)


    End Sub

End Module
