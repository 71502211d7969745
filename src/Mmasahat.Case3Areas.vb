' Computes fill and cut values for one case by building two polygons from the mokhtasat1 and hajm
' forms and letting the masahat form process each one. The first polygon has three fixed vertices
' from mokhtasat1 and up to eight vertices from the hajm coordinate boxes, and mokhtasat1.txt47h
' chooses how many. Its result, read from masahat.Text1, goes into SFillchap. The second polygon
' has five fixed vertices and only those hajm points whose negated x lies strictly between the
' txt43 and txt47 values; its result goes into SCutchap. Both passes share the module-level
' x1..x13, y1..y13 and nchap1, and they follow the same masahat call order.
Partial Module Mmasahat
    ''' <summary>
    ''' Runs HalatekomakifillR, then the fill pass, then the cut pass. It adds SFillrast and
    ''' SCutrast to the two results, rounds them, writes them to hajm and places two text labels in
    ''' the drawing. The fill result must be saved to SFillchap before the cut pass starts, because
    ''' the cut pass overwrites the shared coordinates and reuses the same masahat boxes.
    ''' </summary>
    Public Sub halate3()
        ' Runs before either polygon is built. SFillrast and SCutrast are added at the end but are
        ' not assigned anywhere in this routine.
        HalatekomakifillR()
        ' An empty txt47h reads all eight hajm pairs and works out the vertex count from which
        ' pairs are zero. The numbered blocks further down instead use a fixed count.
        If mokhtasat1.txt47h.Text = "" Then
            ' The three fixed vertices take the mokhtasat1 text directly, while every hajm value
            ' goes through Val.
            x1 = mokhtasat1.txt47.Text : y1 = mokhtasat1.txt48.Text
            x2 = mokhtasat1.txt1.Text : y2 = mokhtasat1.txt2.Text
            X3 = mokhtasat1.txt19.Text : Y3 = mokhtasat1.txt20.Text

            ' Each hajm x is negated and each y is used as entered. Val gives 0 for blank or
            ' non-numeric text, so an empty pair becomes (0,0). For example, t1 "2.5" and t2 "1.2"
            ' give vertex 4 = (-2.5, 1.2).
            x4 = -Val(hajm.t1.Text) : y4 = Val(hajm.t2.Text)
            x5 = -Val(hajm.t3.Text) : y5 = Val(hajm.t4.Text)
            x6 = -Val(hajm.t5.Text) : y6 = Val(hajm.t6.Text)
            x7 = -Val(hajm.t7.Text) : y7 = Val(hajm.t8.Text)
            x8 = -Val(hajm.t9.Text) : y8 = Val(hajm.t10.Text)
            x9 = -Val(hajm.t11.Text) : y9 = Val(hajm.t12.Text)
            x10 = -Val(hajm.t13.Text) : y10 = Val(hajm.t14.Text)
            x11 = -Val(hajm.t15.Text) : y11 = Val(hajm.t16.Text)
            ' The checks run from vertex 11 down to vertex 4, so the lowest-numbered zero pair
            ' sets the count last. Example: if vertices 8 and 6 are both (0,0), the count first
            ' becomes 7 and then 5. A real vertex at exactly (0,0) is treated as absent, and the
            ' smallest possible count is 3.
            nchap1 = 11
            If x11 = 0 And y11 = 0 Then nchap1 = 10
            If x10 = 0 And y10 = 0 Then nchap1 = 9
            If x9 = 0 And y9 = 0 Then nchap1 = 8
            If x8 = 0 And y8 = 0 Then nchap1 = 7
            If x7 = 0 And y7 = 0 Then nchap1 = 6
            If x6 = 0 And y6 = 0 Then nchap1 = 5
            If x5 = 0 And y5 = 0 Then nchap1 = 4
            If x4 = 0 And y4 = 0 Then nchap1 = 3
            ' pakk1 runs before the boxes are filled and pakk2 after them. Then come draw1_masahat
            ' and kadr, and only after that is Text1 read. Every block keeps this order.
            masahat.pakk1()
            ' Text2 gets the vertex count. In this block all eleven box pairs are still written,
            ' including those beyond the count.
            masahat.Text2.Text = nchap1
            masahat.tx1.Text = x1 : masahat.ty1.Text = y1
            masahat.tx2.Text = x2 : masahat.ty2.Text = y2
            masahat.tx3.Text = X3 : masahat.ty3.Text = Y3
            masahat.tx4.Text = x4 : masahat.ty4.Text = y4
            masahat.tx5.Text = x5 : masahat.ty5.Text = y5
            masahat.tx6.Text = x6 : masahat.ty6.Text = y6
            masahat.tx7.Text = x7 : masahat.ty7.Text = y7
            masahat.tx8.Text = x8 : masahat.ty8.Text = y8
            masahat.tx9.Text = x9 : masahat.ty9.Text = y9
            masahat.tx10.Text = x10 : masahat.ty10.Text = y10
            masahat.tx11.Text = x11 : masahat.ty11.Text = y11
            masahat.pakk2()
            masahat.draw1_masahat()
            kadr()
            ' The fill pass result must be captured here, since the cut pass below reuses
            ' masahat.Text1.
            SFillchap = masahat.Text1.Text
        End If
        ' A digit N in txt47h takes exactly the first N hajm pairs, t1/t2 onward, with no zero
        ' test, and the count is N + 3. Here "7" uses t1..t14 and gives 10 vertices.
        If mokhtasat1.txt47h.Text = "7" Then
            ' The count is fixed here, so a blank hajm pair still counts as a (0,0) vertex.
            nchap1 = 10
            x1 = mokhtasat1.txt47.Text : y1 = mokhtasat1.txt48.Text
            x2 = mokhtasat1.txt1.Text : y2 = mokhtasat1.txt2.Text
            X3 = mokhtasat1.txt19.Text : Y3 = mokhtasat1.txt20.Text

            x4 = -Val(hajm.t1.Text) : y4 = Val(hajm.t2.Text)
            x5 = -Val(hajm.t3.Text) : y5 = Val(hajm.t4.Text)
            x6 = -Val(hajm.t5.Text) : y6 = Val(hajm.t6.Text)
            x7 = -Val(hajm.t7.Text) : y7 = Val(hajm.t8.Text)
            x8 = -Val(hajm.t9.Text) : y8 = Val(hajm.t10.Text)
            x9 = -Val(hajm.t11.Text) : y9 = Val(hajm.t12.Text)
            x10 = -Val(hajm.t13.Text) : y10 = Val(hajm.t14.Text)


            ' Only tx1..tx10 are written here. tx11/ty11 are not touched in this block.
            masahat.pakk1()
            masahat.Text2.Text = nchap1
            masahat.tx1.Text = x1 : masahat.ty1.Text = y1
            masahat.tx2.Text = x2 : masahat.ty2.Text = y2
            masahat.tx3.Text = X3 : masahat.ty3.Text = Y3
            masahat.tx4.Text = x4 : masahat.ty4.Text = y4
            masahat.tx5.Text = x5 : masahat.ty5.Text = y5
            masahat.tx6.Text = x6 : masahat.ty6.Text = y6
            masahat.tx7.Text = x7 : masahat.ty7.Text = y7
            masahat.tx8.Text = x8 : masahat.ty8.Text = y8
            masahat.tx9.Text = x9 : masahat.ty9.Text = y9
            masahat.tx10.Text = x10 : masahat.ty10.Text = y10
            masahat.pakk2()
            masahat.draw1_masahat()
            kadr()
            SFillchap = masahat.Text1.Text
        End If
        ' "6" uses t1..t12, which gives 9 vertices.
        If mokhtasat1.txt47h.Text = "6" Then
            nchap1 = 9
            x1 = mokhtasat1.txt47.Text : y1 = mokhtasat1.txt48.Text
            x2 = mokhtasat1.txt1.Text : y2 = mokhtasat1.txt2.Text
            X3 = mokhtasat1.txt19.Text : Y3 = mokhtasat1.txt20.Text

            x4 = -Val(hajm.t1.Text) : y4 = Val(hajm.t2.Text)
            x5 = -Val(hajm.t3.Text) : y5 = Val(hajm.t4.Text)
            x6 = -Val(hajm.t5.Text) : y6 = Val(hajm.t6.Text)
            x7 = -Val(hajm.t7.Text) : y7 = Val(hajm.t8.Text)
            x8 = -Val(hajm.t9.Text) : y8 = Val(hajm.t10.Text)
            x9 = -Val(hajm.t11.Text) : y9 = Val(hajm.t12.Text)

            masahat.pakk1()
            masahat.Text2.Text = nchap1
            masahat.tx1.Text = x1 : masahat.ty1.Text = y1
            masahat.tx2.Text = x2 : masahat.ty2.Text = y2
            masahat.tx3.Text = X3 : masahat.ty3.Text = Y3
            masahat.tx4.Text = x4 : masahat.ty4.Text = y4
            masahat.tx5.Text = x5 : masahat.ty5.Text = y5
            masahat.tx6.Text = x6 : masahat.ty6.Text = y6
            masahat.tx7.Text = x7 : masahat.ty7.Text = y7
            masahat.tx8.Text = x8 : masahat.ty8.Text = y8
            masahat.tx9.Text = x9 : masahat.ty9.Text = y9
            masahat.pakk2()
            masahat.draw1_masahat()
            kadr()
            SFillchap = masahat.Text1.Text
        End If
        ' "5" uses t1..t10, which gives 8 vertices.
        If mokhtasat1.txt47h.Text = "5" Then
            nchap1 = 8
            x1 = mokhtasat1.txt47.Text : y1 = mokhtasat1.txt48.Text
            x2 = mokhtasat1.txt1.Text : y2 = mokhtasat1.txt2.Text
            X3 = mokhtasat1.txt19.Text : Y3 = mokhtasat1.txt20.Text

            x4 = -Val(hajm.t1.Text) : y4 = Val(hajm.t2.Text)
            x5 = -Val(hajm.t3.Text) : y5 = Val(hajm.t4.Text)
            x6 = -Val(hajm.t5.Text) : y6 = Val(hajm.t6.Text)
            x7 = -Val(hajm.t7.Text) : y7 = Val(hajm.t8.Text)
            x8 = -Val(hajm.t9.Text) : y8 = Val(hajm.t10.Text)


            masahat.pakk1()
            masahat.Text2.Text = nchap1
            masahat.tx1.Text = x1 : masahat.ty1.Text = y1
            masahat.tx2.Text = x2 : masahat.ty2.Text = y2
            masahat.tx3.Text = X3 : masahat.ty3.Text = Y3
            masahat.tx4.Text = x4 : masahat.ty4.Text = y4
            masahat.tx5.Text = x5 : masahat.ty5.Text = y5
            masahat.tx6.Text = x6 : masahat.ty6.Text = y6
            masahat.tx7.Text = x7 : masahat.ty7.Text = y7
            masahat.tx8.Text = x8 : masahat.ty8.Text = y8
            masahat.pakk2()
            masahat.draw1_masahat()
            kadr()
            SFillchap = masahat.Text1.Text

        End If
        ' "4" uses t1..t8, which gives 7 vertices.
        If mokhtasat1.txt47h.Text = "4" Then
            nchap1 = 7
            x1 = mokhtasat1.txt47.Text : y1 = mokhtasat1.txt48.Text
            x2 = mokhtasat1.txt1.Text : y2 = mokhtasat1.txt2.Text
            X3 = mokhtasat1.txt19.Text : Y3 = mokhtasat1.txt20.Text

            x4 = -Val(hajm.t1.Text) : y4 = Val(hajm.t2.Text)
            x5 = -Val(hajm.t3.Text) : y5 = Val(hajm.t4.Text)
            x6 = -Val(hajm.t5.Text) : y6 = Val(hajm.t6.Text)
            x7 = -Val(hajm.t7.Text) : y7 = Val(hajm.t8.Text)

            masahat.pakk1()
            masahat.Text2.Text = nchap1
            masahat.tx1.Text = x1 : masahat.ty1.Text = y1
            masahat.tx2.Text = x2 : masahat.ty2.Text = y2
            masahat.tx3.Text = X3 : masahat.ty3.Text = Y3
            masahat.tx4.Text = x4 : masahat.ty4.Text = y4
            masahat.tx5.Text = x5 : masahat.ty5.Text = y5
            masahat.tx6.Text = x6 : masahat.ty6.Text = y6
            masahat.tx7.Text = x7 : masahat.ty7.Text = y7

            masahat.pakk2()
            masahat.draw1_masahat()
            kadr()
            SFillchap = masahat.Text1.Text
        End If
        ' "3" uses t1..t6, which gives 6 vertices.
        If mokhtasat1.txt47h.Text = "3" Then
            nchap1 = 6
            x1 = mokhtasat1.txt47.Text : y1 = mokhtasat1.txt48.Text
            x2 = mokhtasat1.txt1.Text : y2 = mokhtasat1.txt2.Text
            X3 = mokhtasat1.txt19.Text : Y3 = mokhtasat1.txt20.Text

            x4 = -Val(hajm.t1.Text) : y4 = Val(hajm.t2.Text)
            x5 = -Val(hajm.t3.Text) : y5 = Val(hajm.t4.Text)
            x6 = -Val(hajm.t5.Text) : y6 = Val(hajm.t6.Text)

            masahat.pakk1()
            masahat.Text2.Text = nchap1
            masahat.tx1.Text = x1 : masahat.ty1.Text = y1
            masahat.tx2.Text = x2 : masahat.ty2.Text = y2
            masahat.tx3.Text = X3 : masahat.ty3.Text = Y3
            masahat.tx4.Text = x4 : masahat.ty4.Text = y4
            masahat.tx5.Text = x5 : masahat.ty5.Text = y5
            masahat.tx6.Text = x6 : masahat.ty6.Text = y6

            masahat.pakk2()
            masahat.draw1_masahat()
            kadr()
            SFillchap = masahat.Text1.Text
        End If
        ' "2" uses t1..t4, which gives 5 vertices.
        If mokhtasat1.txt47h.Text = "2" Then
            nchap1 = 5
            x1 = mokhtasat1.txt47.Text : y1 = mokhtasat1.txt48.Text
            x2 = mokhtasat1.txt1.Text : y2 = mokhtasat1.txt2.Text
            X3 = mokhtasat1.txt19.Text : Y3 = mokhtasat1.txt20.Text

            x4 = -Val(hajm.t1.Text) : y4 = Val(hajm.t2.Text)
            x5 = -Val(hajm.t3.Text) : y5 = Val(hajm.t4.Text)

            masahat.pakk1()
            masahat.Text2.Text = nchap1
            masahat.tx1.Text = x1 : masahat.ty1.Text = y1
            masahat.tx2.Text = x2 : masahat.ty2.Text = y2
            masahat.tx3.Text = X3 : masahat.ty3.Text = Y3
            masahat.tx4.Text = x4 : masahat.ty4.Text = y4
            masahat.tx5.Text = x5 : masahat.ty5.Text = y5

            masahat.pakk2()
            masahat.draw1_masahat()
            kadr()
            SFillchap = masahat.Text1.Text
        End If
        ' "1" uses only t1/t2, which gives 4 vertices.
        If mokhtasat1.txt47h.Text = "1" Then
            nchap1 = 4
            x1 = mokhtasat1.txt47.Text : y1 = mokhtasat1.txt48.Text
            x2 = mokhtasat1.txt1.Text : y2 = mokhtasat1.txt2.Text
            X3 = mokhtasat1.txt19.Text : Y3 = mokhtasat1.txt20.Text

            x4 = -Val(hajm.t1.Text) : y4 = Val(hajm.t2.Text)


            masahat.pakk1()
            masahat.Text2.Text = nchap1
            masahat.tx1.Text = x1 : masahat.ty1.Text = y1
            masahat.tx2.Text = x2 : masahat.ty2.Text = y2
            masahat.tx3.Text = X3 : masahat.ty3.Text = Y3
            masahat.tx4.Text = x4 : masahat.ty4.Text = y4


            masahat.pakk2()
            masahat.draw1_masahat()
            kadr()
            SFillchap = masahat.Text1.Text
        End If
        ' "0" uses only the three fixed mokhtasat1 vertices, a triangle. If txt47h holds anything
        ' other than empty or "0" to "7", no fill block runs and SFillchap is not assigned in this
        ' routine.
        If mokhtasat1.txt47h.Text = "0" Then
            nchap1 = 3
            x1 = mokhtasat1.txt47.Text : y1 = mokhtasat1.txt48.Text
            x2 = mokhtasat1.txt1.Text : y2 = mokhtasat1.txt2.Text
            X3 = mokhtasat1.txt19.Text : Y3 = mokhtasat1.txt20.Text

            masahat.pakk1()
            masahat.Text2.Text = nchap1
            masahat.tx1.Text = x1 : masahat.ty1.Text = y1
            masahat.tx2.Text = x2 : masahat.ty2.Text = y2
            masahat.tx3.Text = X3 : masahat.ty3.Text = Y3

            masahat.pakk2()
            masahat.draw1_masahat()
            kadr()
            SFillchap = masahat.Text1.Text
        End If

        ' Clearing slots 6 to 13 removes the fill pass values. Any slot the search below does not
        ' fill then stays (0,0), and the count step treats that as the end of the list.
        x6 = 0 : y6 = 0 : x7 = 0 : y7 = 0 : x8 = 0 : y8 = 0 : x9 = 0 : y9 = 0 : x10 = 0 : y10 = 0 : x11 = 0 : y11 = 0 : x12 = 0 : _
        y12 = 0 : x13 = 0 : y13 = 0
        ' The search tries the hajm pairs from t15 down to t1. The first one whose negated x lies
        ' strictly between Val(txt43) and Val(txt47) becomes vertex 6. Values equal to either
        ' bound are excluded. Example: txt43 "-6" and txt47 "-1" with t15 "3" give x = -3, and -6
        ' < -3 < -1, so (-3, Val(t16)) goes into slot 6.
        If -Val(hajm.t15.Text) < Val(mokhtasat1.txt47.Text) And -Val(hajm.t15.Text) > Val(mokhtasat1.txt43.Text) Then
            ' Once t15 qualifies, each lower pair is tested on its own and goes into a fixed slot:
            ' t13 to 7, t11 to 8, down to t1 to 13. A pair that fails leaves its slot at zero.
            x6 = -Val(hajm.t15.Text) : y6 = Val(hajm.t16.Text)
            If -Val(hajm.t13.Text) < Val(mokhtasat1.txt47.Text) And -Val(hajm.t13.Text) > Val(mokhtasat1.txt43.Text) Then
                x7 = -Val(hajm.t13.Text) : y7 = Val(hajm.t14.Text)
            End If
            If -Val(hajm.t11.Text) < Val(mokhtasat1.txt47.Text) And -Val(hajm.t11.Text) > Val(mokhtasat1.txt43.Text) Then
                x8 = -Val(hajm.t11.Text) : y8 = Val(hajm.t12.Text)
            End If
            If -Val(hajm.t9.Text) < Val(mokhtasat1.txt47.Text) And -Val(hajm.t9.Text) > Val(mokhtasat1.txt43.Text) Then
                x9 = -Val(hajm.t9.Text) : y9 = Val(hajm.t10.Text)
            End If
            If -Val(hajm.t7.Text) < Val(mokhtasat1.txt47.Text) And -Val(hajm.t7.Text) > Val(mokhtasat1.txt43.Text) Then
                x10 = -Val(hajm.t7.Text) : y10 = Val(hajm.t8.Text)
            End If
            If -Val(hajm.t5.Text) < Val(mokhtasat1.txt47.Text) And -Val(hajm.t5.Text) > Val(mokhtasat1.txt43.Text) Then
                x11 = -Val(hajm.t5.Text) : y11 = Val(hajm.t6.Text)
            End If
            If -Val(hajm.t3.Text) < Val(mokhtasat1.txt47.Text) And -Val(hajm.t3.Text) > Val(mokhtasat1.txt43.Text) Then
                x12 = -Val(hajm.t3.Text) : y12 = Val(hajm.t4.Text)
            End If
            If -Val(hajm.t1.Text) < Val(mokhtasat1.txt47.Text) And -Val(hajm.t1.Text) > Val(mokhtasat1.txt43.Text) Then
                x13 = -Val(hajm.t1.Text) : y13 = Val(hajm.t2.Text)
            End If
        Else
            ' Here t15 is out of range, so the slots shift down by one. t13 takes slot 6, t1 takes
            ' slot 12, and slot 13 stays zero.
            If -Val(hajm.t13.Text) < Val(mokhtasat1.txt47.Text) And -Val(hajm.t13.Text) > Val(mokhtasat1.txt43.Text) Then
                x6 = -Val(hajm.t13.Text) : y6 = Val(hajm.t14.Text)
                If -Val(hajm.t11.Text) < Val(mokhtasat1.txt47.Text) And -Val(hajm.t11.Text) > Val(mokhtasat1.txt43.Text) Then
                    x7 = -Val(hajm.t11.Text) : y7 = Val(hajm.t12.Text)
                End If
                If -Val(hajm.t9.Text) < Val(mokhtasat1.txt47.Text) And -Val(hajm.t9.Text) > Val(mokhtasat1.txt43.Text) Then
                    x8 = -Val(hajm.t9.Text) : y8 = Val(hajm.t10.Text)
                End If
                If -Val(hajm.t7.Text) < Val(mokhtasat1.txt47.Text) And -Val(hajm.t7.Text) > Val(mokhtasat1.txt43.Text) Then
                    x9 = -Val(hajm.t7.Text) : y9 = Val(hajm.t8.Text)
                End If
                If -Val(hajm.t5.Text) < Val(mokhtasat1.txt47.Text) And -Val(hajm.t5.Text) > Val(mokhtasat1.txt43.Text) Then
                    x10 = -Val(hajm.t5.Text) : y10 = Val(hajm.t6.Text)
                End If
                If -Val(hajm.t3.Text) < Val(mokhtasat1.txt47.Text) And -Val(hajm.t3.Text) > Val(mokhtasat1.txt43.Text) Then
                    x11 = -Val(hajm.t3.Text) : y11 = Val(hajm.t4.Text)
                End If
                If -Val(hajm.t1.Text) < Val(mokhtasat1.txt47.Text) And -Val(hajm.t1.Text) > Val(mokhtasat1.txt43.Text) Then
                    x12 = -Val(hajm.t1.Text) : y12 = Val(hajm.t2.Text)
                End If
            Else
                ' Here t11 is the first candidate. It takes slot 6 and t1 takes slot 11, so slots
                ' 12 and 13 stay zero.
                If -Val(hajm.t11.Text) < Val(mokhtasat1.txt47.Text) And -Val(hajm.t11.Text) > Val(mokhtasat1.txt43.Text) Then
                    x6 = -Val(hajm.t11.Text) : y6 = Val(hajm.t12.Text)
                    If -Val(hajm.t9.Text) < Val(mokhtasat1.txt47.Text) And -Val(hajm.t9.Text) > Val(mokhtasat1.txt43.Text) Then
                        x7 = -Val(hajm.t9.Text) : y7 = Val(hajm.t10.Text)
                    End If
                    If -Val(hajm.t7.Text) < Val(mokhtasat1.txt47.Text) And -Val(hajm.t7.Text) > Val(mokhtasat1.txt43.Text) Then
                        x8 = -Val(hajm.t7.Text) : y8 = Val(hajm.t8.Text)
                    End If
                    If -Val(hajm.t5.Text) < Val(mokhtasat1.txt47.Text) And -Val(hajm.t5.Text) > Val(mokhtasat1.txt43.Text) Then
                        x9 = -Val(hajm.t5.Text) : y9 = Val(hajm.t6.Text)
                    End If
                    If -Val(hajm.t3.Text) < Val(mokhtasat1.txt47.Text) And -Val(hajm.t3.Text) > Val(mokhtasat1.txt43.Text) Then
                        x10 = -Val(hajm.t3.Text) : y10 = Val(hajm.t4.Text)
                    End If
                    If -Val(hajm.t1.Text) < Val(mokhtasat1.txt47.Text) And -Val(hajm.t1.Text) > Val(mokhtasat1.txt43.Text) Then
                        x11 = -Val(hajm.t1.Text) : y11 = Val(hajm.t2.Text)
                    End If
                Else
                    ' Here t9 is the first candidate. It takes slot 6 and t1 takes slot 10.
                    If -Val(hajm.t9.Text) < Val(mokhtasat1.txt47.Text) And -Val(hajm.t9.Text) > Val(mokhtasat1.txt43.Text) Then
                        x6 = -Val(hajm.t9.Text) : y6 = Val(hajm.t10.Text)
                        If -Val(hajm.t7.Text) < Val(mokhtasat1.txt47.Text) And -Val(hajm.t7.Text) > Val(mokhtasat1.txt43.Text) Then
                            x7 = -Val(hajm.t7.Text) : y7 = Val(hajm.t8.Text)
                        End If
                        If -Val(hajm.t5.Text) < Val(mokhtasat1.txt47.Text) And -Val(hajm.t5.Text) > Val(mokhtasat1.txt43.Text) Then
                            x8 = -Val(hajm.t5.Text) : y8 = Val(hajm.t6.Text)
                        End If
                        If -Val(hajm.t3.Text) < Val(mokhtasat1.txt47.Text) And -Val(hajm.t3.Text) > Val(mokhtasat1.txt43.Text) Then
                            x9 = -Val(hajm.t3.Text) : y9 = Val(hajm.t4.Text)
                        End If
                        If -Val(hajm.t1.Text) < Val(mokhtasat1.txt47.Text) And -Val(hajm.t1.Text) > Val(mokhtasat1.txt43.Text) Then
                            x10 = -Val(hajm.t1.Text) : y10 = Val(hajm.t2.Text)
                        End If
                    Else
                        ' Here t7 is the first candidate. It takes slot 6 and t1 takes slot 9.
                        If -Val(hajm.t7.Text) < Val(mokhtasat1.txt47.Text) And -Val(hajm.t7.Text) > Val(mokhtasat1.txt43.Text) Then
                            x6 = -Val(hajm.t7.Text) : y6 = Val(hajm.t8.Text)
                            If -Val(hajm.t5.Text) < Val(mokhtasat1.txt47.Text) And -Val(hajm.t5.Text) > Val(mokhtasat1.txt43.Text) Then
                                x7 = -Val(hajm.t5.Text) : y7 = Val(hajm.t6.Text)
                            End If
                            If -Val(hajm.t3.Text) < Val(mokhtasat1.txt47.Text) And -Val(hajm.t3.Text) > Val(mokhtasat1.txt43.Text) Then
                                x8 = -Val(hajm.t3.Text) : y8 = Val(hajm.t4.Text)
                            End If
                            If -Val(hajm.t1.Text) < Val(mokhtasat1.txt47.Text) And -Val(hajm.t1.Text) > Val(mokhtasat1.txt43.Text) Then
                                x9 = -Val(hajm.t1.Text) : y9 = Val(hajm.t2.Text)
                            End If
                        Else
                            ' Here t5 is the first candidate. It takes slot 6 and t1 takes slot 8.
                            If -Val(hajm.t5.Text) < Val(mokhtasat1.txt47.Text) And -Val(hajm.t5.Text) > Val(mokhtasat1.txt43.Text) Then
                                x6 = -Val(hajm.t5.Text) : y6 = Val(hajm.t6.Text)
                                If -Val(hajm.t3.Text) < Val(mokhtasat1.txt47.Text) And -Val(hajm.t3.Text) > Val(mokhtasat1.txt43.Text) Then
                                    x7 = -Val(hajm.t3.Text) : y7 = Val(hajm.t4.Text)
                                End If
                                If -Val(hajm.t1.Text) < Val(mokhtasat1.txt47.Text) And -Val(hajm.t1.Text) > Val(mokhtasat1.txt43.Text) Then
                                    x8 = -Val(hajm.t1.Text) : y8 = Val(hajm.t2.Text)
                                End If
                            Else
                                ' Here t3 is the first candidate. It takes slot 6 and t1 takes
                                ' slot 7.
                                If -Val(hajm.t3.Text) < Val(mokhtasat1.txt47.Text) And -Val(hajm.t3.Text) > Val(mokhtasat1.txt43.Text) Then
                                    x6 = -Val(hajm.t3.Text) : y6 = Val(hajm.t4.Text)
                                    If -Val(hajm.t1.Text) < Val(mokhtasat1.txt47.Text) And -Val(hajm.t1.Text) > Val(mokhtasat1.txt43.Text) Then
                                        x7 = -Val(hajm.t1.Text) : y7 = Val(hajm.t2.Text)
                                    End If
                                Else
                                    ' Only t1 is left. If it is also out of range, slot 6 stays
                                    ' zero and the count below becomes 5, so only the fixed
                                    ' vertices are used.
                                    If -Val(hajm.t1.Text) < Val(mokhtasat1.txt47.Text) And -Val(hajm.t1.Text) > Val(mokhtasat1.txt43.Text) Then
                                        x6 = -Val(hajm.t1.Text) : y6 = Val(hajm.t2.Text)
                                    Else

                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
            End If
        End If
        ' Vertex 1 is txt47/txt48 and vertex 5 is txt43/txt44, the same values that bound the x
        ' range in the search. So every chosen hajm point has an x strictly between those of
        ' vertices 5 and 1, and the points are listed in order from t15 toward t1.
        x1 = mokhtasat1.txt47.Text : y1 = mokhtasat1.txt48.Text
        x2 = mokhtasat1.txt5.Text : y2 = mokhtasat1.txt6.Text
        X3 = mokhtasat1.txt7.Text : Y3 = mokhtasat1.txt8.Text
        x4 = mokhtasat1.txt9.Text : y4 = mokhtasat1.txt10.Text
        x5 = mokhtasat1.txt43.Text : y5 = mokhtasat1.txt44.Text
        x6 = x6 : y6 = y6
        x7 = x7 : y7 = y7
        x8 = x8 : y8 = y8
        x9 = x9 : y9 = y9
        x10 = x10 : y10 = y10
        x11 = x11 : y11 = y11
        x12 = x12 : y12 = y12
        x13 = x13 : y13 = y13

        ' This is the same trimming as in the fill pass, from 13 down to a minimum of 5, and the
        ' lowest-numbered zero slot decides the count. Example: slots 6 to 8 filled and slot 9
        ' zero give 8.
        nchap1 = 13
        If x13 = 0 And y13 = 0 Then nchap1 = 12
        If x12 = 0 And y12 = 0 Then nchap1 = 11
        If x11 = 0 And y11 = 0 Then nchap1 = 10
        If x10 = 0 And y10 = 0 Then nchap1 = 9
        If x9 = 0 And y9 = 0 Then nchap1 = 8
        If x8 = 0 And y8 = 0 Then nchap1 = 7
        If x7 = 0 And y7 = 0 Then nchap1 = 6
        If x6 = 0 And y6 = 0 Then nchap1 = 5

        ' The cut pass uses the same masahat sequence as the fill pass. All thirteen box pairs are
        ' written whatever the count.
        masahat.pakk1()
        masahat.Text2.Text = nchap1
        masahat.tx1.Text = x1 : masahat.ty1.Text = y1
        masahat.tx2.Text = x2 : masahat.ty2.Text = y2
        masahat.tx3.Text = X3 : masahat.ty3.Text = Y3
        masahat.tx4.Text = x4 : masahat.ty4.Text = y4
        masahat.tx5.Text = x5 : masahat.ty5.Text = y5
        masahat.tx6.Text = x6 : masahat.ty6.Text = y6
        masahat.tx7.Text = x7 : masahat.ty7.Text = y7
        masahat.tx8.Text = x8 : masahat.ty8.Text = y8

        masahat.tx9.Text = x9 : masahat.ty9.Text = y9
        masahat.tx10.Text = x10 : masahat.ty10.Text = y10
        masahat.tx11.Text = x11 : masahat.ty11.Text = y11
        masahat.tx12.Text = x12 : masahat.ty12.Text = y12
        masahat.tx13.Text = x13 : masahat.ty13.Text = y13
        masahat.pakk2()
        masahat.draw1_masahat()
        kadr()
        ' The cut result is read only after kadr, like the fill result.
        SCutchap = masahat.Text1.Text
        ' Both parts are strings converted with Val. A blank part adds 0, and a part that starts
        ' with a non-numeric character also adds 0.
        SFill = Val(SFillchap) + Val(SFillrast)
        SCut = Val(SCutchap) + Val(SCutrast)
        ' Math.Round to three decimals uses the default round-half-to-even rule. For example,
        ' 12.34567 becomes 12.346.
        SFill = Math.Round(SFill, 3)
        SCut = Math.Round(SCut, 3)
        ' The list is cleared so that it holds only this case's four lines: "3", "halat=  C", the
        ' fill line and the cut line. Joining a Double with & formats it in the current culture.
        hajm.List1.Items.Clear()
        hajm.List1.Items.Add("3") : hajm.List1.Items.Add("halat=" & "  " & "C") : hajm.List1.Items.Add("Fill=" & "  " & SFill)
        hajm.List1.Items.Add("Cut=" & "  " & SCut)
        ' The same rounded values go into the hajm text boxes, with the case tagged as "C".
        hajm.txttype.Text = "C" : hajm.txtfill.Text = SFill : hajm.txtcut.Text = SCut
        Dim I
        ' The fill label goes at (xmarkaz - 27, ymarkaz - 18), and the cut label below goes one
        ' unit lower at ymarkaz - 19. Both get colour 2.
        I = CadApi.CadAddText(draw1.hDwg, "Fill: " & SFill, xmarkaz - 27, ymarkaz - 18, 0)
        CadApi.CadEntityPutColor(I, 2)
        ' The text height is set between the two CadAddText calls, after the fill label is added
        ' and before the cut label.
        CadApi.CadSetTextHeight(draw1.hDwg, 0.8)
        I = CadApi.CadAddText(draw1.hDwg, "Cut: " & SCut, xmarkaz - 27, ymarkaz - 19, 0)
        CadApi.CadEntityPutColor(I, 2)
        ' The drawing is refreshed once, after both labels are in place.
        CadApi2.CadUpdate(draw1.hDwg)
    End Sub
End Module
