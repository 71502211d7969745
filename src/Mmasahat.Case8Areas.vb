' Works out two polygon results for case 8 and adds them to earlier partial values to get the Fill
' and Cut totals, which are shown on the hajm form and written into the drawing. The first polygon
' takes five corners from mokhtasat1 text boxes. Depending on the code in mokhtasat1.txt51h, it
' then takes zero to eight more corners from the hajm tt boxes. The second polygon takes four
' mokhtasat1 corners plus each hajm point whose x lies strictly between txt49 and txt55. Both
' polygons follow the same path: the shared module variables x1..y13 are filled, masahat.pakk1
' runs, the count and coordinates go into masahat's Text2 and tx/ty boxes, then pakk2,
' draw1_masahat and kadr run and masahat.Text1 is read back. The first reading is stored in
' SFillrast and the second in SCutrast, and each is then added to SFillchap or SCutchap.
Partial Module Mmasahat
    ''' <summary>
    ''' Takes no arguments and returns nothing. All input comes from the mokhtasat1 and hajm text
    ''' boxes. All output goes to module variables, to hajm's list and boxes, and to the CAD drawing
    ''' opened as draw1.hDwg.
    ''' </summary>
    Public Sub halate8()
        ' Runs first, before either polygon is read from the forms.
        halatekomakifillL()
8990:
        ' An empty txt51h selects the longest polygon: up to 13 corners, the first five from
        ' mokhtasat1 and the rest from all eight hajm pairs. The count is then cut at the first
        ' empty pair. At most one of the nine txt51h tests can match, since each compares against
        ' a different string. Any other text matches none of them and leaves SFillrast as it was.
        If mokhtasat1.txt51h.Text = "" Then
            'x3 y3 x5 y5 x7 y7 x9 y9 x11 y11 x15 y15
            nrast1 = 13
            ' Corners 1 to 5 come from mokhtasat1 in the fixed order txt51/52, txt13/14, txt11/12,
            ' txt1/2, txt19/20. They are the same in all nine cases; only the number of hajm
            ' points that follow them changes.
            x1 = mokhtasat1.txt51.Text
            y1 = mokhtasat1.txt52.Text
            x2 = mokhtasat1.txt13.Text
            y2 = mokhtasat1.txt14.Text
            X3 = mokhtasat1.txt11.Text
            Y3 = mokhtasat1.txt12.Text
            x4 = mokhtasat1.txt1.Text
            y4 = mokhtasat1.txt2.Text
            x5 = mokhtasat1.txt19.Text
            y5 = mokhtasat1.txt20.Text
            'az inja be bad ,,,
            x6 = Val(hajm.tt1.Text)
            y6 = Val(hajm.tt2.Text)
            x7 = Val(hajm.tt3.Text)
            y7 = Val(hajm.tt4.Text)
            x8 = Val(hajm.tt5.Text)
            y8 = Val(hajm.tt6.Text)
            x9 = Val(hajm.tt7.Text)
            y9 = Val(hajm.tt8.Text)
            x10 = Val(hajm.tt9.Text)
            y10 = Val(hajm.tt10.Text)
            x11 = Val(hajm.tt11.Text)
            y11 = Val(hajm.tt12.Text)
            x12 = Val(hajm.tt13.Text)
            y12 = Val(hajm.tt14.Text)
            x13 = Val(hajm.tt15.Text)
            y13 = Val(hajm.tt16.Text)
            ' Each later If overrides the earlier ones, so the lowest-numbered all-zero corner
            ' wins and the count stops just before it. Example: tt1..tt8 are filled and tt9/tt10
            ' are empty, so x10=y10=0 while x6..x9 are non-zero. nrast1 then ends at 9, even if
            ' tt11..tt16 hold values. A 0,0 pair at corner 4 drops the count to 3.
            nrast1 = 13
            If x13 = 0 And y13 = 0 Then nrast1 = 12
            If x12 = 0 And y12 = 0 Then nrast1 = 11
            If x11 = 0 And y11 = 0 Then nrast1 = 10
            If x10 = 0 And y10 = 0 Then nrast1 = 9
            If x9 = 0 And y9 = 0 Then nrast1 = 8
            If x8 = 0 And y8 = 0 Then nrast1 = 7
            If x7 = 0 And y7 = 0 Then nrast1 = 6
            If x6 = 0 And y6 = 0 Then nrast1 = 5
            If x5 = 0 And y5 = 0 Then nrast1 = 4
            If x4 = 0 And y4 = 0 Then nrast1 = 3
            ' In every stage of this method, masahat.pakk1 runs before any masahat box is written
            ' and pakk2 runs only after all of them.
            masahat.pakk1()
            ' Text2 receives the corner count. All 13 tx/ty pairs are still written, including any
            ' 0,0 pairs beyond that count.
            masahat.Text2.Text = nrast1
            masahat.tx1.Text = x1
            masahat.ty1.Text = y1
            masahat.tx2.Text = x2
            masahat.ty2.Text = y2
            masahat.tx3.Text = X3
            masahat.ty3.Text = Y3
            masahat.tx4.Text = x4
            masahat.ty4.Text = y4
            'az inja be bad ,,,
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

            ' The result is read from masahat.Text1 only after pakk2, draw1_masahat and kadr have
            ' run, in that order.
            masahat.pakk2()
            masahat.draw1_masahat()
            kadr()
            ' SFillrast keeps the text of Text1 as it is. It goes through Val only when the totals
            ' are summed at the end.
            SFillrast = masahat.Text1.Text
        End If
         '------------------------------------------------------------------
8991:
        ' Each code k from "0" to "7" gives exactly 5 + k corners, taking the first k hajm pairs
        ' with no trimming. Here that is 5 + 7 = 12 corners, using tt1..tt14. Empty boxes among
        ' them are still used, as 0 values.
        If mokhtasat1.txt51h.Text = "7" Then
            'x3 y3 x5 y5 x7 y7 x9 y9 x11 y11
            nrast1 = 12
            x1 = mokhtasat1.txt51.Text
            y1 = mokhtasat1.txt52.Text
            x2 = mokhtasat1.txt13.Text
            y2 = mokhtasat1.txt14.Text
            X3 = mokhtasat1.txt11.Text
            Y3 = mokhtasat1.txt12.Text
            x4 = mokhtasat1.txt1.Text
            y4 = mokhtasat1.txt2.Text
            x5 = mokhtasat1.txt19.Text
            y5 = mokhtasat1.txt20.Text
            'az inja be bad ,,,
            x6 = Val(hajm.tt1.Text)
            y6 = Val(hajm.tt2.Text)
            x7 = Val(hajm.tt3.Text)
            y7 = Val(hajm.tt4.Text)
            x8 = Val(hajm.tt5.Text)
            y8 = Val(hajm.tt6.Text)
            x9 = Val(hajm.tt7.Text)
            y9 = Val(hajm.tt8.Text)
            x10 = Val(hajm.tt9.Text)
            y10 = Val(hajm.tt10.Text)
            x11 = Val(hajm.tt11.Text)
            y11 = Val(hajm.tt12.Text)
            x12 = Val(hajm.tt13.Text)
            y12 = Val(hajm.tt14.Text)

            ' Only tx1..tx12 and ty1..ty12 are written in this case; tx13/ty13 receive no value
            ' here.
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
            'az inja be bad ,,,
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
            SFillrast = masahat.Text1.Text
        End If
        '-----------------------------------------------------------------------------
8992:
        ' 5 + 6 = 11 corners. The hajm reads stop at tt12, and tx11/ty11 is the last pair written.
        If mokhtasat1.txt51h.Text = "6" Then
            'x3 y3 x5 y5 x7 y7 x9 y9
            nrast1 = 11
            x1 = mokhtasat1.txt51.Text
            y1 = mokhtasat1.txt52.Text
            x2 = mokhtasat1.txt13.Text
            y2 = mokhtasat1.txt14.Text
            X3 = mokhtasat1.txt11.Text
            Y3 = mokhtasat1.txt12.Text
            x4 = mokhtasat1.txt1.Text
            y4 = mokhtasat1.txt2.Text
            x5 = mokhtasat1.txt19.Text
            y5 = mokhtasat1.txt20.Text
            'az inja be bad ,,,
            x6 = Val(hajm.tt1.Text)
            y6 = Val(hajm.tt2.Text)
            x7 = Val(hajm.tt3.Text)
            y7 = Val(hajm.tt4.Text)
            x8 = Val(hajm.tt5.Text)
            y8 = Val(hajm.tt6.Text)
            x9 = Val(hajm.tt7.Text)
            y9 = Val(hajm.tt8.Text)
            x10 = Val(hajm.tt9.Text)
            y10 = Val(hajm.tt10.Text)
            x11 = Val(hajm.tt11.Text)
            y11 = Val(hajm.tt12.Text)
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
            'az inja be bad ,,,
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
            SFillrast = masahat.Text1.Text
        End If
        '--------------------------------------------------------------------------
8993:
        ' 5 + 5 = 10 corners, using tt1..tt10.
        If mokhtasat1.txt51h.Text = "5" Then
            'x3 y3 x5 y5 x7 y7
            nrast1 = 10
            x1 = mokhtasat1.txt51.Text
            y1 = mokhtasat1.txt52.Text
            x2 = mokhtasat1.txt13.Text
            y2 = mokhtasat1.txt14.Text
            X3 = mokhtasat1.txt11.Text
            Y3 = mokhtasat1.txt12.Text
            x4 = mokhtasat1.txt1.Text
            y4 = mokhtasat1.txt2.Text
            x5 = mokhtasat1.txt19.Text
            y5 = mokhtasat1.txt20.Text
            'az inja be bad ,,,
            x6 = Val(hajm.tt1.Text)
            y6 = Val(hajm.tt2.Text)
            x7 = Val(hajm.tt3.Text)
            y7 = Val(hajm.tt4.Text)
            x8 = Val(hajm.tt5.Text)
            y8 = Val(hajm.tt6.Text)
            x9 = Val(hajm.tt7.Text)
            y9 = Val(hajm.tt8.Text)
            x10 = Val(hajm.tt9.Text)
            y10 = Val(hajm.tt10.Text)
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
            'az inja be bad ,,,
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
        '---------------------------------------------------------------------------
8994:
        ' 5 + 4 = 9 corners, using tt1..tt8.
        If mokhtasat1.txt51h.Text = "4" Then
            'x3 y3 x5 y5
            nrast1 = 9
            x1 = mokhtasat1.txt51.Text
            y1 = mokhtasat1.txt52.Text
            x2 = mokhtasat1.txt13.Text
            y2 = mokhtasat1.txt14.Text
            X3 = mokhtasat1.txt11.Text
            Y3 = mokhtasat1.txt12.Text
            x4 = mokhtasat1.txt1.Text
            y4 = mokhtasat1.txt2.Text
            x5 = mokhtasat1.txt19.Text
            y5 = mokhtasat1.txt20.Text
            'az inja be bad ,,,
            x6 = Val(hajm.tt1.Text)
            y6 = Val(hajm.tt2.Text)
            x7 = Val(hajm.tt3.Text)
            y7 = Val(hajm.tt4.Text)
            x8 = Val(hajm.tt5.Text)
            y8 = Val(hajm.tt6.Text)
            x9 = Val(hajm.tt7.Text)
            y9 = Val(hajm.tt8.Text)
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
            'az inja be bad ,,,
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
        '--------------------------------------------------------------------
8995:
        ' 5 + 3 = 8 corners, using tt1..tt6.
        If mokhtasat1.txt51h.Text = "3" Then
            'x3 y3 
            nrast1 = 8
            x1 = mokhtasat1.txt51.Text
            y1 = mokhtasat1.txt52.Text
            x2 = mokhtasat1.txt13.Text
            y2 = mokhtasat1.txt14.Text
            X3 = mokhtasat1.txt11.Text
            Y3 = mokhtasat1.txt12.Text
            x4 = mokhtasat1.txt1.Text
            y4 = mokhtasat1.txt2.Text
            x5 = mokhtasat1.txt19.Text
            y5 = mokhtasat1.txt20.Text
            'az inja be bad ,,,
            x6 = Val(hajm.tt1.Text)
            y6 = Val(hajm.tt2.Text)
            x7 = Val(hajm.tt3.Text)
            y7 = Val(hajm.tt4.Text)
            x8 = Val(hajm.tt5.Text)
            y8 = Val(hajm.tt6.Text)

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
            'az inja be bad ,,,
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
        '------------------------------

8996:
        ' 5 + 2 = 7 corners. Only tt1..tt4 are read, and they become corners 6 and 7.
        If mokhtasat1.txt51h.Text = "2" Then
            'x3 y3 x5 y5 x7 y7 x9 y9 x11 y11
            nrast1 = 7
            x1 = mokhtasat1.txt51.Text
            y1 = mokhtasat1.txt52.Text
            x2 = mokhtasat1.txt13.Text
            y2 = mokhtasat1.txt14.Text
            X3 = mokhtasat1.txt11.Text
            Y3 = mokhtasat1.txt12.Text
            x4 = mokhtasat1.txt1.Text
            y4 = mokhtasat1.txt2.Text
            x5 = mokhtasat1.txt19.Text
            y5 = mokhtasat1.txt20.Text
            'az inja be bad ,,,
            x6 = Val(hajm.tt1.Text)
            y6 = Val(hajm.tt2.Text)
            x7 = Val(hajm.tt3.Text)
            y7 = Val(hajm.tt4.Text)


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
            'az inja be bad ,,,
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
        '---------------------------------------
8997:
        ' 5 + 1 = 6 corners. The single hajm pair tt1/tt2 becomes corner 6.
        If mokhtasat1.txt51h.Text = "1" Then
            'x3 y3 x5 y5 
            nrast1 = 6
            x1 = mokhtasat1.txt51.Text
            y1 = mokhtasat1.txt52.Text
            x2 = mokhtasat1.txt13.Text
            y2 = mokhtasat1.txt14.Text
            X3 = mokhtasat1.txt11.Text
            Y3 = mokhtasat1.txt12.Text
            x4 = mokhtasat1.txt1.Text
            y4 = mokhtasat1.txt2.Text
            x5 = mokhtasat1.txt19.Text
            y5 = mokhtasat1.txt20.Text
            'az inja be bad ,,,
            x6 = Val(hajm.tt1.Text)
            y6 = Val(hajm.tt2.Text)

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
            'az inja be bad ,,,
            masahat.tx5.Text = x5
            masahat.ty5.Text = y5
            masahat.tx6.Text = x6
            masahat.ty6.Text = y6

            masahat.pakk2()
            masahat.draw1_masahat()
            kadr()
            SFillrast = masahat.Text1.Text
        End If
        '----------------------------------------------
8998:
        ' No hajm box is read, so the polygon is just the five mokhtasat1 corners. x6..y13 keep
        ' whatever earlier assignments left in them, but only tx1..tx5 and ty1..ty5 are written.
        If mokhtasat1.txt51h.Text = "0" Then
            'x3 y3
            nrast1 = 5
            x1 = mokhtasat1.txt51.Text
            y1 = mokhtasat1.txt52.Text
            x2 = mokhtasat1.txt13.Text
            y2 = mokhtasat1.txt14.Text
            X3 = mokhtasat1.txt11.Text
            Y3 = mokhtasat1.txt12.Text
            x4 = mokhtasat1.txt1.Text
            y4 = mokhtasat1.txt2.Text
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
            'az inja be bad ,,,
            masahat.tx5.Text = x5
            masahat.ty5.Text = y5

            masahat.pakk2()
            masahat.draw1_masahat()
            kadr()
            SFillrast = masahat.Text1.Text
        End If
9999:
        ' The second polygon reuses x5..y12, so they must be zeroed first. The choice below
        ' assigns only the slots whose point passes the range test. The nchap1 count treats a 0,0
        ' slot as the end of the polygon, so stale first-polygon values would otherwise be counted
        ' as corners.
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
        '-----------------------------------------------
        If (Val(hajm.tt15.Text) < Val(mokhtasat1.txt55.Text) And Val(hajm.tt15.Text) > Val(mokhtasat1.txt49.Text)) Then
            x5 = Val(hajm.tt15.Text)
            y5 = Val(hajm.tt16.Text)
            ' In this branch, tt13 goes to slot 6 and so on down to tt1 in slot 12. Each pair has
            ' its own slot, whether or not the pairs before it passed.
            If (Val(hajm.tt13.Text) < Val(mokhtasat1.txt55.Text) And Val(hajm.tt13.Text) > Val(mokhtasat1.txt49.Text)) Then
                x6 = Val(hajm.tt13.Text)
                y6 = Val(hajm.tt14.Text)
            End If
            If (Val(hajm.tt11.Text) < Val(mokhtasat1.txt55.Text) And Val(hajm.tt11.Text) > Val(mokhtasat1.txt49.Text)) Then
                x7 = Val(hajm.tt11.Text)
                y7 = Val(hajm.tt12.Text)
            End If
            If (Val(hajm.tt9.Text) < Val(mokhtasat1.txt55.Text) And Val(hajm.tt9.Text) > Val(mokhtasat1.txt49.Text)) Then
                x8 = Val(hajm.tt9.Text)
                y8 = Val(hajm.tt10.Text)
            End If
            If (Val(hajm.tt7.Text) < Val(mokhtasat1.txt55.Text) And Val(hajm.tt7.Text) > Val(mokhtasat1.txt49.Text)) Then
                x9 = Val(hajm.tt7.Text)
                y9 = Val(hajm.tt8.Text)
            End If
            If (Val(hajm.tt5.Text) < Val(mokhtasat1.txt55.Text) And Val(hajm.tt5.Text) > Val(mokhtasat1.txt49.Text)) Then
                x10 = Val(hajm.tt5.Text)
                y10 = Val(hajm.tt6.Text)
            End If
            If (Val(hajm.tt3.Text) < Val(mokhtasat1.txt55.Text) And Val(hajm.tt3.Text) > Val(mokhtasat1.txt49.Text)) Then
                x11 = Val(hajm.tt3.Text)
                y11 = Val(hajm.tt4.Text)
            End If

            If (Val(hajm.tt1.Text) < Val(mokhtasat1.txt55.Text) And Val(hajm.tt1.Text) > Val(mokhtasat1.txt49.Text)) Then
                x12 = Val(hajm.tt1.Text)
                y12 = Val(hajm.tt2.Text)
            End If
        ElseIf (Val(hajm.tt13.Text) < Val(mokhtasat1.txt55.Text) And Val(hajm.tt13.Text) > Val(mokhtasat1.txt49.Text)) Then
            x5 = Val(hajm.tt13.Text)
            y5 = Val(hajm.tt14.Text)
            If (Val(hajm.tt11.Text) < Val(mokhtasat1.txt55.Text) And Val(hajm.tt11.Text) > Val(mokhtasat1.txt49.Text)) Then
                x6 = Val(hajm.tt11.Text)
                y6 = Val(hajm.tt12.Text)
            End If
            If (Val(hajm.tt9.Text) < Val(mokhtasat1.txt55.Text) And Val(hajm.tt9.Text) > Val(mokhtasat1.txt49.Text)) Then
                x7 = Val(hajm.tt9.Text)
                y7 = Val(hajm.tt10.Text)
            End If
            If (Val(hajm.tt7.Text) < Val(mokhtasat1.txt55.Text) And Val(hajm.tt7.Text) > Val(mokhtasat1.txt49.Text)) Then
                x8 = Val(hajm.tt7.Text)
                y8 = Val(hajm.tt8.Text)
            End If
            If (Val(hajm.tt5.Text) < Val(mokhtasat1.txt55.Text) And Val(hajm.tt5.Text) > Val(mokhtasat1.txt49.Text)) Then
                x9 = Val(hajm.tt5.Text)
                y9 = Val(hajm.tt6.Text)
            End If
            If (Val(hajm.tt3.Text) < Val(mokhtasat1.txt55.Text) And Val(hajm.tt3.Text) > Val(mokhtasat1.txt49.Text)) Then
                x10 = Val(hajm.tt3.Text)
                y10 = Val(hajm.tt4.Text)
            End If

            If (Val(hajm.tt1.Text) < Val(mokhtasat1.txt55.Text) And Val(hajm.tt1.Text) > Val(mokhtasat1.txt49.Text)) Then
                x11 = Val(hajm.tt1.Text)
                y11 = Val(hajm.tt2.Text)
            End If
        ElseIf (Val(hajm.tt11.Text) < Val(mokhtasat1.txt55.Text) And Val(hajm.tt11.Text) > Val(mokhtasat1.txt49.Text)) Then
            x5 = Val(hajm.tt11.Text)
            y5 = Val(hajm.tt12.Text)
            If (Val(hajm.tt9.Text) < Val(mokhtasat1.txt55.Text) And Val(hajm.tt9.Text) > Val(mokhtasat1.txt49.Text)) Then
                x6 = Val(hajm.tt9.Text)
                y6 = Val(hajm.tt10.Text)
            End If
            If (Val(hajm.tt7.Text) < Val(mokhtasat1.txt55.Text) And Val(hajm.tt7.Text) > Val(mokhtasat1.txt49.Text)) Then
                x7 = Val(hajm.tt7.Text)
                y7 = Val(hajm.tt8.Text)
            End If
            If (Val(hajm.tt5.Text) < Val(mokhtasat1.txt55.Text) And Val(hajm.tt5.Text) > Val(mokhtasat1.txt49.Text)) Then
                x8 = Val(hajm.tt5.Text)
                y8 = Val(hajm.tt6.Text)
            End If
            If (Val(hajm.tt3.Text) < Val(mokhtasat1.txt55.Text) And Val(hajm.tt3.Text) > Val(mokhtasat1.txt49.Text)) Then
                x9 = Val(hajm.tt3.Text)
                y9 = Val(hajm.tt4.Text)
            End If

            If (Val(hajm.tt1.Text) < Val(mokhtasat1.txt55.Text) And Val(hajm.tt1.Text) > Val(mokhtasat1.txt49.Text)) Then
                x10 = Val(hajm.tt1.Text)
                y10 = Val(hajm.tt2.Text)
            End If
        ElseIf (Val(hajm.tt9.Text) < Val(mokhtasat1.txt55.Text) And Val(hajm.tt9.Text) > Val(mokhtasat1.txt49.Text)) Then
            x5 = Val(hajm.tt9.Text)
            y5 = Val(hajm.tt10.Text)
            If (Val(hajm.tt7.Text) < Val(mokhtasat1.txt55.Text) And Val(hajm.tt7.Text) > Val(mokhtasat1.txt49.Text)) Then
                x6 = Val(hajm.tt7.Text)
                y6 = Val(hajm.tt8.Text)
            End If
            If (Val(hajm.tt5.Text) < Val(mokhtasat1.txt55.Text) And Val(hajm.tt5.Text) > Val(mokhtasat1.txt49.Text)) Then
                x7 = Val(hajm.tt5.Text)
                y7 = Val(hajm.tt6.Text)
            End If
            If (Val(hajm.tt3.Text) < Val(mokhtasat1.txt55.Text) And Val(hajm.tt3.Text) > Val(mokhtasat1.txt49.Text)) Then
                x8 = Val(hajm.tt3.Text)
                y8 = Val(hajm.tt4.Text)
            End If

            If (Val(hajm.tt1.Text) < Val(mokhtasat1.txt55.Text) And Val(hajm.tt1.Text) > Val(mokhtasat1.txt49.Text)) Then
                x9 = Val(hajm.tt1.Text)
                y9 = Val(hajm.tt2.Text)
            End If
        ElseIf (Val(hajm.tt7.Text) < Val(mokhtasat1.txt55.Text) And Val(hajm.tt7.Text) > Val(mokhtasat1.txt49.Text)) Then
            x5 = Val(hajm.tt7.Text)
            y5 = Val(hajm.tt8.Text)
            If (Val(hajm.tt5.Text) < Val(mokhtasat1.txt55.Text) And Val(hajm.tt5.Text) > Val(mokhtasat1.txt49.Text)) Then
                x6 = Val(hajm.tt5.Text)
                y6 = Val(hajm.tt6.Text)
            End If
            If (Val(hajm.tt3.Text) < Val(mokhtasat1.txt55.Text) And Val(hajm.tt3.Text) > Val(mokhtasat1.txt49.Text)) Then
                x7 = Val(hajm.tt3.Text)
                y7 = Val(hajm.tt4.Text)
            End If

            If (Val(hajm.tt1.Text) < Val(mokhtasat1.txt55.Text) And Val(hajm.tt1.Text) > Val(mokhtasat1.txt49.Text)) Then
                x8 = Val(hajm.tt1.Text)
                y8 = Val(hajm.tt2.Text)
            End If
        ElseIf (Val(hajm.tt5.Text) < Val(mokhtasat1.txt55.Text) And Val(hajm.tt5.Text) > Val(mokhtasat1.txt49.Text)) Then
            x5 = Val(hajm.tt5.Text)
            y5 = Val(hajm.tt6.Text)
            If (Val(hajm.tt3.Text) < Val(mokhtasat1.txt55.Text) And Val(hajm.tt3.Text) > Val(mokhtasat1.txt49.Text)) Then
                x6 = Val(hajm.tt3.Text)
                y6 = Val(hajm.tt4.Text)
            End If
            If (Val(hajm.tt1.Text) < Val(mokhtasat1.txt55.Text) And Val(hajm.tt1.Text) > Val(mokhtasat1.txt49.Text)) Then
                x7 = Val(hajm.tt1.Text)
                y7 = Val(hajm.tt2.Text)
            End If

        ElseIf (Val(hajm.tt3.Text) < Val(mokhtasat1.txt55.Text) And Val(hajm.tt3.Text) > Val(mokhtasat1.txt49.Text)) Then
            x5 = Val(hajm.tt3.Text)
            y5 = Val(hajm.tt4.Text)
            If (Val(hajm.tt1.Text) < Val(mokhtasat1.txt55.Text) And Val(hajm.tt1.Text) > Val(mokhtasat1.txt49.Text)) Then
                x6 = Val(hajm.tt1.Text)
                y6 = Val(hajm.tt2.Text)
            End If


        ElseIf (Val(hajm.tt1.Text) < Val(mokhtasat1.txt55.Text) And Val(hajm.tt1.Text) > Val(mokhtasat1.txt49.Text)) Then
            ' Here only tt1 can qualify, so the polygon has at most one hajm corner. If no pair
            ' passes at all, x5..y12 stay 0 and the count below becomes 4.
            x5 = Val(hajm.tt1.Text)
            y5 = Val(hajm.tt2.Text)
        End If

        '------------------------------------------------------
        x1 = mokhtasat1.txt51.Text
        ' The fixed corners of the second polygon differ from the first: txt51/52 is shared,
        ' followed by txt15/16, txt17/18 and txt55/56. txt55 is also the upper bound of the range
        ' test.
        y1 = mokhtasat1.txt52.Text
        x2 = mokhtasat1.txt15.Text
        y2 = mokhtasat1.txt16.Text
        X3 = mokhtasat1.txt17.Text
        Y3 = mokhtasat1.txt18.Text
        x4 = mokhtasat1.txt55.Text
        y4 = mokhtasat1.txt56.Text
        'az inja be bad ,,,
        x5 = x5
        y5 = y5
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

        ' This uses the same trimming rule as nrast1, capped at 12: the lowest-numbered 0,0 slot
        ' sets the count. Continuing the example above, with tt5, tt3 and tt1 also out of range,
        ' x7=0 gives nchap1=6. So x8=12 is still written to tx8 but lies past the count.
        nchap1 = 12
        If x12 = 0 And y12 = 0 Then nchap1 = 11
        If x11 = 0 And y11 = 0 Then nchap1 = 10
        If x10 = 0 And y10 = 0 Then nchap1 = 9
        If x9 = 0 And y9 = 0 Then nchap1 = 8
        If x8 = 0 And y8 = 0 Then nchap1 = 7
        If x7 = 0 And y7 = 0 Then nchap1 = 6
        If x6 = 0 And y6 = 0 Then nchap1 = 5
        If x5 = 0 And y5 = 0 Then nchap1 = 4
        ' Same masahat sequence as for the first polygon, now writing 12 coordinate pairs.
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
        'az inja be bad ,,,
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
        '-----------------------
        SCutrast = masahat.Text1.Text
        ' Each total adds the matching earlier partial to this method's result. Val turns the
        ' Text1 strings into numbers, so an empty reading adds 0.
        SFill = Val(SFillchap) + Val(SFillrast)
        SCut = Val(SCutchap) + Val(SCutrast)
        ' Math.Round with three digits rounds a midpoint to even by default. The shown totals
        ' therefore have at most three decimals.
        SFill = Math.Round(SFill, 3)
        SCut = Math.Round(SCut, 3)
        '-----------------------------------------------------------
        hajm.List1.Items.Clear()
        ' The list is cleared and rebuilt on every run: case number, type letter, then the two
        ' totals.
        hajm.List1.Items.Add("8")
        hajm.List1.Items.Add("halat=  D")
        hajm.List1.Items.Add("Fill=  " & SFill)
        hajm.List1.Items.Add("Cut=  " & SCut)
        '----------------------------------
        hajm.txttype.Text = "D"
        ' The same letter and totals also go into hajm's own boxes, as the Val-summed and rounded
        ' numbers.
        hajm.txtfill.Text = SFill
        hajm.txtcut.Text = SCut
        '--------------------------------------
        'draw matn
        Dim temp
        ' The Fill label is placed 27 units left of xmarkaz and 18 below ymarkaz. The Cut label
        ' uses the same x with an offset of 19, so the two labels sit one unit apart.
        temp = CadApi.CadAddText(draw1.hDwg, "Fill: " & SFill, xmarkaz - 27, ymarkaz - 18, 0)
        CadApi.CadEntityPutColor(temp, 2)
        ' The text height is set after the Fill label has been added and before the Cut label is
        ' added.
        CadApi.CadSetTextHeight(draw1.hDwg, 0.8)
        '-----------------------------------

        temp = CadApi.CadAddText(draw1.hDwg, "Cut: " & SCut, xmarkaz - 27, ymarkaz - 19, 0)
        ' Both labels get the same color number, set on the entity handle that CadAddText
        ' returned.
        CadApi.CadEntityPutColor(temp, 2)
        ' CadUpdate runs once, after both labels exist in the drawing.
        CadApi2.CadUpdate(draw1.hDwg)
    End Sub
End Module
