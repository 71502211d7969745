' Builds two vertex lists from coordinates entered on the mokhtasat1 and hajm forms, runs each
' list through the masahat form and collects the value that masahat leaves in Text1. Each branch
' of the first list starts with the txt49/50, txt1/2 and txt19/20 points and appends hajm pairs
' from tt1/tt2 onward. Its length comes from the digit in mokhtasat1.txt49h or, when that box is
' blank, from the first all-zero pair, and its result goes to SFillrast. The second list takes
' five fixed mokhtasat1 points plus every hajm pair whose x lies strictly between txt49 and txt55,
' and its result goes to SCutrast. Both results are added to SFillchap and SCutchap, rounded,
' listed on hajm and drawn as text labels through CadApi, with variables declared outside this
' routine carrying data between the steps, so their order matters.
Partial Module Mmasahat
    Public Sub halate4()
        ' Runs before anything below reads the forms or the shared x/y variables, so whatever it
        ' sets is already in place when the first list is built.
        HalatekomakifillL()
        ' Receives the entity handle returned by CadAddText, so the colour call that follows can
        ' target the label just added.
        Dim n As Object
        ' A blank txt49h means the vertex count is worked out from the data itself. The three
        ' mokhtasat1 points are copied as text, while the hajm pairs go through Val, so an empty
        ' or non-numeric box becomes 0.
        If mokhtasat1.txt49h.Text = "" Then
            x1 = mokhtasat1.txt49.Text
            y1 = mokhtasat1.txt50.Text
            x2 = mokhtasat1.txt1.Text
            y2 = mokhtasat1.txt2.Text
            X3 = mokhtasat1.txt19.Text
            Y3 = mokhtasat1.txt20.Text
            ' Val reads leading numeric characters and stops at the first it cannot use, so
            ' "12.5m" gives 12.5 and "" gives 0; a 0,0 pair is what the count below treats as
            ' absent.
            x4 = Val(hajm.tt1.Text)
            y4 = Val(hajm.tt2.Text)
            x5 = Val(hajm.tt3.Text)
            y5 = Val(hajm.tt4.Text)
            x6 = Val(hajm.tt5.Text)
            y6 = Val(hajm.tt6.Text)
            x7 = Val(hajm.tt7.Text)
            y7 = Val(hajm.tt8.Text)
            x8 = Val(hajm.tt9.Text)
            y8 = Val(hajm.tt10.Text)
            x9 = Val(hajm.tt11.Text)
            y9 = Val(hajm.tt12.Text)
            x10 = Val(hajm.tt13.Text)
            y10 = Val(hajm.tt14.Text)
            x11 = Val(hajm.tt15.Text)
            y11 = Val(hajm.tt16.Text)

            ' Checks run from pair 11 down to pair 4 and the last match wins, so nrast1 ends as
            ' one less than the lowest-numbered all-zero pair. Example: pairs 4 to 7 filled and
            ' pair 8 at 0,0 yields 7; if pair 6 is 0,0 but 7 is not, the result is 5 regardless of
            ' pair 7. If none is zero it stays 11.
            nrast1 = 11
            ' Both coordinates must be zero; a pair such as 0,5 still counts as a vertex.
            If x11 = 0 And y11 = 0 Then
                nrast1 = 10
            End If
            If x10 = 0 And y10 = 0 Then
                nrast1 = 9
            End If
            If x9 = 0 And y9 = 0 Then
                nrast1 = 8
            End If
            If x8 = 0 And y8 = 0 Then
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

            ' masahat is driven in a fixed order: pakk1, then the count and coordinates, then
            ' pakk2, draw1_masahat and kadr. Text1 is read only after all of them have run.
            masahat.pakk1()
            ' Text2 receives the count, while all eleven pairs are written whatever that count is.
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
            kadr()
            ' The first list's result is kept as text here and converted with Val only when the
            ' totals are summed.
            SFillrast = masahat.Text1.Text
        End If

        ' These branches are separate Ifs rather than ElseIf, but their texts exclude each other,
        ' so at most one of them runs. A digit k gives k+3 vertices, for example "7" gives 10,
        ' using hajm pairs tt1 to tt14. Any other text, such as "8", runs none of them and leaves
        ' SFillrast as it was.
        If mokhtasat1.txt49h.Text = "7" Then
            ' The count is fixed by the digit here, so zero pairs inside the range are still
            ' passed on as vertices.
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
            x8 = Val(hajm.tt9.Text)
            y8 = Val(hajm.tt10.Text)
            x9 = Val(hajm.tt11.Text)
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
            masahat.tx8.Text = x8
            masahat.ty8.Text = y8
            masahat.tx9.Text = x9
            masahat.ty9.Text = y9
            masahat.tx10.Text = x10
            masahat.ty10.Text = y10
            masahat.pakk2()
            masahat.draw1_masahat()
            kadr()
            SFillrast = masahat.Text1.Text
        End If

        ' Same pattern with nine vertices: pairs tt1 to tt12 fill slots 4 to 9, and only those
        ' slots are written to masahat.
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
            x8 = Val(hajm.tt9.Text)
            y8 = Val(hajm.tt10.Text)
            x9 = Val(hajm.tt11.Text)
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
            masahat.tx8.Text = x8
            masahat.ty8.Text = y8
            masahat.tx9.Text = x9
            masahat.ty9.Text = y9
            masahat.pakk2()
            masahat.draw1_masahat()
            kadr()
            SFillrast = masahat.Text1.Text
        End If

        ' Eight vertices, taking hajm pairs tt1 to tt10.
        If mokhtasat1.txt49h.Text = "5" Then
            nrast1 = 8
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
            x8 = Val(hajm.tt9.Text)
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
            masahat.tx8.Text = x8
            masahat.ty8.Text = y8
            masahat.pakk2()
            masahat.draw1_masahat()
            kadr()
            SFillrast = masahat.Text1.Text
        End If

        ' Seven vertices, taking hajm pairs tt1 to tt8.
        If mokhtasat1.txt49h.Text = "4" Then
            nrast1 = 7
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
            kadr()
            SFillrast = masahat.Text1.Text
        End If

        ' Six vertices, taking hajm pairs tt1 to tt6.
        If mokhtasat1.txt49h.Text = "3" Then
            nrast1 = 6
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
            kadr()
            SFillrast = masahat.Text1.Text
        End If

        ' Five vertices, taking hajm pairs tt1 to tt4.
        If mokhtasat1.txt49h.Text = "2" Then
            nrast1 = 5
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
            kadr()
            SFillrast = masahat.Text1.Text
        End If

        ' Four vertices, with only the first hajm pair added to the three mokhtasat1 points.
        If mokhtasat1.txt49h.Text = "1" Then
            nrast1 = 4
            x1 = mokhtasat1.txt49.Text
            y1 = mokhtasat1.txt50.Text
            x2 = mokhtasat1.txt1.Text
            y2 = mokhtasat1.txt2.Text
            X3 = mokhtasat1.txt19.Text
            Y3 = mokhtasat1.txt20.Text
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
            kadr()
            SFillrast = masahat.Text1.Text
        End If

        ' Three vertices, taken from the mokhtasat1 points alone; no hajm value is read.
        If mokhtasat1.txt49h.Text = "0" Then
            nrast1 = 3
            x1 = mokhtasat1.txt49.Text
            y1 = mokhtasat1.txt50.Text
            x2 = mokhtasat1.txt1.Text
            y2 = mokhtasat1.txt2.Text
            X3 = mokhtasat1.txt19.Text
            Y3 = mokhtasat1.txt20.Text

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
            kadr()
            SFillrast = masahat.Text1.Text
        End If

        'end rast

        x6 = 0
        ' Slots 6 to 13 are cleared before the second list is built. The first list left hajm
        ' values in x6 to x11, and the count further down treats any slot still at 0,0 as the end,
        ' so stale values would otherwise be counted as vertices.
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
        x13 = 0
        y13 = 0

        ' A pair qualifies only when its x is strictly greater than txt49 and strictly less than
        ' txt55; a value equal to either bound is left out. Pairs are tried from tt15 downward,
        ' and the first one that qualifies becomes slot 6.
        If Val(hajm.tt15.Text) < Val(mokhtasat1.txt55.Text) And Val(hajm.tt15.Text) > Val(mokhtasat1.txt49.Text) Then

            x6 = Val(hajm.tt15.Text)
            y6 = Val(hajm.tt16.Text)

            ' In this branch each lower pair has its own fixed slot (tt13 to 7, tt11 to 8, down to
            ' tt1 to 13). A pair that fails leaves its slot at 0 and does not let later pairs move
            ' up. Example: with txt49 = 0 and txt55 = 10, tt15 = 5, tt13 = 12 and tt11 = 4 give x6
            ' = 5, x7 = 0, x8 = 4, and nchap1 then comes out as 6.
            If Val(hajm.tt13.Text) < Val(mokhtasat1.txt55.Text) And Val(hajm.tt13.Text) > Val(mokhtasat1.txt49.Text) Then
                x7 = Val(hajm.tt13.Text)
                y7 = Val(hajm.tt14.Text)
            End If

            If Val(hajm.tt11.Text) < Val(mokhtasat1.txt55.Text) And Val(hajm.tt11.Text) > Val(mokhtasat1.txt49.Text) Then
                x8 = Val(hajm.tt11.Text)
                y8 = Val(hajm.tt12.Text)
            End If

            If Val(hajm.tt9.Text) < Val(mokhtasat1.txt55.Text) And Val(hajm.tt9.Text) > Val(mokhtasat1.txt49.Text) Then
                x9 = Val(hajm.tt9.Text)
                y9 = Val(hajm.tt10.Text)
            End If

            If Val(hajm.tt7.Text) < Val(mokhtasat1.txt55.Text) And Val(hajm.tt7.Text) > Val(mokhtasat1.txt49.Text) Then
                x10 = Val(hajm.tt7.Text)
                y10 = Val(hajm.tt8.Text)
            End If

            If Val(hajm.tt5.Text) < Val(mokhtasat1.txt55.Text) And Val(hajm.tt5.Text) > Val(mokhtasat1.txt49.Text) Then
                x11 = Val(hajm.tt5.Text)
                y11 = Val(hajm.tt6.Text)
            End If

            If Val(hajm.tt3.Text) < Val(mokhtasat1.txt55.Text) And Val(hajm.tt3.Text) > Val(mokhtasat1.txt49.Text) Then
                x12 = Val(hajm.tt3.Text)
                y12 = Val(hajm.tt4.Text)
            End If

            If Val(hajm.tt1.Text) < Val(mokhtasat1.txt55.Text) And Val(hajm.tt1.Text) > Val(mokhtasat1.txt49.Text) Then
                x13 = Val(hajm.tt1.Text)
                y13 = Val(hajm.tt2.Text)
            End If

        Else

            ' Reached when the tt15 pair fails the test, for example when its box is empty and 0
            ' is outside the range. The search moves to tt13, and every lower pair shifts one slot
            ' down compared with the branch above.
            If Val(hajm.tt13.Text) < Val(mokhtasat1.txt55.Text) And Val(hajm.tt13.Text) > Val(mokhtasat1.txt49.Text) Then

                x6 = Val(hajm.tt13.Text)
                y6 = Val(hajm.tt14.Text)

                If Val(hajm.tt11.Text) < Val(mokhtasat1.txt55.Text) And Val(hajm.tt11.Text) > Val(mokhtasat1.txt49.Text) Then
                    x7 = Val(hajm.tt11.Text)
                    y7 = Val(hajm.tt12.Text)
                End If

                If Val(hajm.tt9.Text) < Val(mokhtasat1.txt55.Text) And Val(hajm.tt9.Text) > Val(mokhtasat1.txt49.Text) Then
                    x8 = Val(hajm.tt9.Text)
                    y8 = Val(hajm.tt10.Text)
                End If

                If Val(hajm.tt7.Text) < Val(mokhtasat1.txt55.Text) And Val(hajm.tt7.Text) > Val(mokhtasat1.txt49.Text) Then
                    x9 = Val(hajm.tt7.Text)
                    y9 = Val(hajm.tt8.Text)
                End If

                If Val(hajm.tt5.Text) < Val(mokhtasat1.txt55.Text) And Val(hajm.tt5.Text) > Val(mokhtasat1.txt49.Text) Then
                    x10 = Val(hajm.tt5.Text)
                    y10 = Val(hajm.tt6.Text)
                End If

                If Val(hajm.tt3.Text) < Val(mokhtasat1.txt55.Text) And Val(hajm.tt3.Text) > Val(mokhtasat1.txt49.Text) Then
                    x11 = Val(hajm.tt3.Text)
                    y11 = Val(hajm.tt4.Text)
                End If

                If Val(hajm.tt1.Text) < Val(mokhtasat1.txt55.Text) And Val(hajm.tt1.Text) > Val(mokhtasat1.txt49.Text) Then
                    x12 = Val(hajm.tt1.Text)
                    y12 = Val(hajm.tt2.Text)
                End If

            Else
                ' Neither tt15 nor tt13 qualified, so tt11 is tried for slot 6, and tt9 down to
                ' tt1 map to slots 7 to 11.
                If Val(hajm.tt11.Text) < Val(mokhtasat1.txt55.Text) And Val(hajm.tt11.Text) > Val(mokhtasat1.txt49.Text) Then
                    x6 = Val(hajm.tt11.Text)
                    y6 = Val(hajm.tt12.Text)

                    If Val(hajm.tt9.Text) < Val(mokhtasat1.txt55.Text) And Val(hajm.tt9.Text) > Val(mokhtasat1.txt49.Text) Then
                        x7 = Val(hajm.tt9.Text)
                        y7 = Val(hajm.tt10.Text)
                    End If

                    If Val(hajm.tt7.Text) < Val(mokhtasat1.txt55.Text) And Val(hajm.tt7.Text) > Val(mokhtasat1.txt49.Text) Then
                        x8 = Val(hajm.tt7.Text)
                        y8 = Val(hajm.tt8.Text)
                    End If

                    If Val(hajm.tt5.Text) < Val(mokhtasat1.txt55.Text) And Val(hajm.tt5.Text) > Val(mokhtasat1.txt49.Text) Then
                        x9 = Val(hajm.tt5.Text)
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

                    ' tt9 is tried for slot 6, with tt7 to tt1 taking slots 7 to 10.
                    If Val(hajm.tt9.Text) < Val(mokhtasat1.txt55.Text) And Val(hajm.tt9.Text) > Val(mokhtasat1.txt49.Text) Then
                        x6 = Val(hajm.tt9.Text)
                        y6 = Val(hajm.tt10.Text)

                        If Val(hajm.tt7.Text) < Val(mokhtasat1.txt55.Text) And Val(hajm.tt7.Text) > Val(mokhtasat1.txt49.Text) Then
                            x7 = Val(hajm.tt7.Text)
                            y7 = Val(hajm.tt8.Text)
                        End If

                        If Val(hajm.tt5.Text) < Val(mokhtasat1.txt55.Text) And Val(hajm.tt5.Text) > Val(mokhtasat1.txt49.Text) Then
                            x8 = Val(hajm.tt5.Text)
                            y8 = Val(hajm.tt6.Text)
                        End If

                        If Val(hajm.tt3.Text) < Val(mokhtasat1.txt55.Text) And Val(hajm.tt3.Text) > Val(mokhtasat1.txt49.Text) Then
                            x9 = Val(hajm.tt3.Text)
                            y9 = Val(hajm.tt4.Text)
                        End If

                        If Val(hajm.tt1.Text) < Val(mokhtasat1.txt55.Text) And Val(hajm.tt1.Text) > Val(mokhtasat1.txt49.Text) Then
                            x10 = Val(hajm.tt1.Text)
                            y10 = Val(hajm.tt2.Text)
                        End If

                    Else

                        ' tt7 is tried for slot 6, with the three remaining lower pairs taking
                        ' slots 7 to 9.
                        If Val(hajm.tt7.Text) < Val(mokhtasat1.txt55.Text) And Val(hajm.tt7.Text) > Val(mokhtasat1.txt49.Text) Then
                            x6 = Val(hajm.tt7.Text)
                            y6 = Val(hajm.tt8.Text)

                            If Val(hajm.tt5.Text) < Val(mokhtasat1.txt55.Text) And Val(hajm.tt5.Text) > Val(mokhtasat1.txt49.Text) Then
                                x7 = Val(hajm.tt5.Text)
                                y7 = Val(hajm.tt6.Text)
                            End If

                            If Val(hajm.tt3.Text) < Val(mokhtasat1.txt55.Text) And Val(hajm.tt3.Text) > Val(mokhtasat1.txt49.Text) Then
                                x8 = Val(hajm.tt3.Text)
                                y8 = Val(hajm.tt4.Text)
                            End If

                            If Val(hajm.tt1.Text) < Val(mokhtasat1.txt55.Text) And Val(hajm.tt1.Text) > Val(mokhtasat1.txt49.Text) Then
                                x9 = Val(hajm.tt1.Text)
                                y9 = Val(hajm.tt2.Text)
                            End If
                        Else

                            ' tt5 is tried for slot 6, with tt3 and tt1 taking slots 7 and 8.
                            If Val(hajm.tt5.Text) < Val(mokhtasat1.txt55.Text) And Val(hajm.tt5.Text) > Val(mokhtasat1.txt49.Text) Then
                                x6 = Val(hajm.tt5.Text)
                                y6 = Val(hajm.tt6.Text)

                                If Val(hajm.tt3.Text) < Val(mokhtasat1.txt55.Text) And Val(hajm.tt3.Text) > Val(mokhtasat1.txt49.Text) Then
                                    x7 = Val(hajm.tt3.Text)
                                    y7 = Val(hajm.tt4.Text)
                                End If

                                If Val(hajm.tt1.Text) < Val(mokhtasat1.txt55.Text) And Val(hajm.tt1.Text) > Val(mokhtasat1.txt49.Text) Then
                                    x8 = Val(hajm.tt1.Text)
                                    y8 = Val(hajm.tt2.Text)
                                End If
                            Else

                                ' tt3 is tried for slot 6, and tt1 can only go to slot 7.
                                If Val(hajm.tt3.Text) < Val(mokhtasat1.txt55.Text) And Val(hajm.tt3.Text) > Val(mokhtasat1.txt49.Text) Then
                                    x6 = Val(hajm.tt3.Text)
                                    y6 = Val(hajm.tt4.Text)

                                    If Val(hajm.tt1.Text) < Val(mokhtasat1.txt55.Text) And Val(hajm.tt1.Text) > Val(mokhtasat1.txt49.Text) Then
                                        x7 = Val(hajm.tt1.Text)
                                        y7 = Val(hajm.tt2.Text)
                                    End If
                                Else

                                    ' This is the last candidate; if tt1 also fails, slots 6 to 13
                                    ' all stay 0 and the second list has just its five fixed
                                    ' points.
                                    If Val(hajm.tt1.Text) < Val(mokhtasat1.txt55.Text) And Val(hajm.tt1.Text) > Val(mokhtasat1.txt49.Text) Then
                                        x6 = Val(hajm.tt1.Text)
                                        y6 = Val(hajm.tt2.Text)
                                    Else

                                    End If

                                End If
                            End If
                        End If
                    End If
                End If
            End If
        End If


        ' The five fixed points bracket the hajm points in x, because txt49 and txt55 are both the
        ' first and fifth x values here and the bounds of the range test above.
        x1 = mokhtasat1.txt49.Text
        y1 = mokhtasat1.txt50.Text
        x2 = mokhtasat1.txt13.Text
        y2 = mokhtasat1.txt14.Text
        X3 = mokhtasat1.txt15.Text
        Y3 = mokhtasat1.txt16.Text
        x4 = mokhtasat1.txt17.Text
        y4 = mokhtasat1.txt18.Text
        x5 = mokhtasat1.txt55.Text
        y5 = mokhtasat1.txt56.Text
        x6 = x6
        y6 = y6
        x7 = x7
        y7 = y7
        x8 = x8
        y8 = y8
        x9 = x9
        y9 = y9
        x10 = x10
        y10 = y10
        x11 = x11
        y11 = y11
        x12 = x12
        y12 = y12
        x13 = x13
        y13 = y13

        ' Same counting rule as nrast1, over slots 13 down to 6 and starting at 13. The count ends
        ' one below the lowest-numbered 0,0 slot, so with slots 6 and 7 filled and slot 8 empty
        ' the result is 7. An in-range pair sitting after an empty slot is still written but lies
        ' beyond that count.
        nchap1 = 13
        If x13 = 0 And y13 = 0 Then
            nchap1 = 12
        End If
        If x12 = 0 And y12 = 0 Then
            nchap1 = 11
        End If
        If x11 = 0 And y11 = 0 Then
            nchap1 = 10
        End If
        If x10 = 0 And y10 = 0 Then
            nchap1 = 9
        End If
        If x9 = 0 And y9 = 0 Then
            nchap1 = 8
        End If
        If x8 = 0 And y8 = 0 Then
            nchap1 = 7
        End If
        If x7 = 0 And y7 = 0 Then
            nchap1 = 6
        End If
        If x6 = 0 And y6 = 0 Then
            nchap1 = 5
        End If

        ' Same masahat sequence as for the first list, but all thirteen pairs are written this
        ' time.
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
        ' The second list's result is stored in SCutrast; Text1 is read again after the new run
        ' has replaced the earlier contents.
        SCutrast = masahat.Text1.Text
        'end chap

        SFill = Val(SFillchap) + Val(SFillrast)
        ' Val turns each stored text into a number, with non-numeric text giving 0. SFillchap and
        ' SCutchap are read but never assigned in this routine, so they carry whatever value they
        ' held once HalatekomakifillL had returned.
        SCut = Val(SCutchap) + Val(SCutrast)

        ' Rounds to three decimals, so 12.34567 becomes 12.346. Math.Round with no mode argument
        ' rounds exact midpoints to the even neighbour.
        SFill = Math.Round(SFill, 3)
        SCut = Math.Round(SCut, 3)

        ' Clearing first means the list shows only this run's four lines: the "4" marker, the case
        ' letter and the two totals.
        hajm.List1.Items.Clear()
        hajm.List1.Items.Add("4")
        hajm.List1.Items.Add("halat=  D")
        hajm.List1.Items.Add("Fill=  " & SFill)
        hajm.List1.Items.Add("Cut=  " & SCut)

        ' The same case letter and totals are also put into their own hajm text boxes, which can
        ' be read without parsing the list entries.
        hajm.txttype.Text = "D"
        hajm.txtfill.Text = SFill
        hajm.txtcut.Text = SCut

        ' Labels are placed at a fixed offset from xmarkaz and ymarkaz, at angle 0. The handle in
        ' n is reused, so only the label just added is recoloured.
        n = CadApi.CadAddText(draw1.hDwg, "Fill: " & SFill, xmarkaz - 27, ymarkaz - 18, 0)
        CadApi.CadEntityPutColor(n, 2)
        ' The height is set after the Fill label has already been added, while the Cut label is
        ' added after this call.
        CadApi.CadSetTextHeight(draw1.hDwg, 0.8)

        ' Sits one drawing unit below the Fill label, at the same x.
        n = CadApi.CadAddText(draw1.hDwg, "Cut: " & SCut, xmarkaz - 27, ymarkaz - 19, 0)
        CadApi.CadEntityPutColor(n, 2)
        ' Called once both labels exist, so the drawing is refreshed after all additions rather
        ' than after each one.
        CadApi2.CadUpdate(draw1.hDwg)


    End Sub

End Module
