' Builds two point lists from values typed into the mokhtasat1 and hajm forms and loads each one
' into masahat's tx/ty fields. After pakk1, pakk2, draw1_masahat and kadr run on each list, it
' reads masahat.Text1 back: the first list gives SCutchap and the second gives SFillchap. Those
' two figures are added to SCutrast and SFillrast, rounded, shown in hajm's list and text boxes,
' and written as two text entities into the draw1 drawing. The x, y and count variables are shared
' module state, so each list overwrites what the previous one left.
Partial Module Mmasahat
    ''' <summary>
    ''' Runs its steps strictly in order, because the cut list must be built and read back before
    ''' the slots are cleared and reused for the fill list. The totals are only formed at the end,
    ''' once both SCutchap and SFillchap have been set.
    ''' </summary>
    Public Sub halate6()
        ' HalatekomakicutR runs before anything is read from the forms. Whatever it leaves in the
        ' shared forms and module values is in place when both point lists are built below.
        HalatekomakicutR()
        ' Holds the entity returned by CadAddText so that CadEntityPutColor can colour that same
        ' entity.
        Dim Text As Object

        ' An empty txt47h means the number of hajm pairs is not given. All eight pairs (t1..t16)
        ' are read into slots 4..11, and the point count is worked out from which slots come out
        ' as 0,0.
        If mokhtasat1.txt47h.Text = "" Then
            ' Slots 1–3 are always the fixed points from mokhtasat1: txt47/txt48, txt1/txt2 and
            ' txt19/txt20. Every branch of the cut list loads them the same way.
            x1 = mokhtasat1.txt47.Text   'taien mokhtasat nuqteye shoru 
            y1 = mokhtasat1.txt48.Text

            x2 = mokhtasat1.txt1.Text    'taien mokhtasat nuqteye vasat
            y2 = mokhtasat1.txt2.Text

            X3 = mokhtasat1.txt19.Text 'taien mokhtasat nuqteye payani
            Y3 = mokhtasat1.txt20.Text

            ' Each hajm x value is negated on the way in and each y is kept as entered. Val gives
            ' 0 for an empty or non-numeric box, so a blank hajm row becomes the pair 0,0.
            x4 = -Val(hajm.t1.Text)
            y4 = Val(hajm.t2.Text)
            x5 = -Val(hajm.t3.Text)
            y5 = Val(hajm.t4.Text)
            x6 = -Val(hajm.t5.Text)
            y6 = Val(hajm.t6.Text)
            x7 = -Val(hajm.t7.Text)
            y7 = Val(hajm.t8.Text)
            x8 = -Val(hajm.t9.Text)
            y8 = Val(hajm.t10.Text)
            x9 = -Val(hajm.t11.Text)
            y9 = Val(hajm.t12.Text)
            x10 = -Val(hajm.t13.Text)
            y10 = Val(hajm.t14.Text)
            x11 = -Val(hajm.t15.Text)
            y11 = Val(hajm.t16.Text)


            ' The tests run from slot 11 down to slot 4, and each later match overwrites the
            ' earlier result, so the lowest-numbered 0,0 slot decides the count (that slot minus
            ' one). For example, if slots 4 and 5 hold values, slot 6 is 0,0 and slot 7 holds a
            ' value, the count ends at 5 and slot 7 is ignored. A pair is only treated as empty
            ' when both x and y are zero.
            nchap1 = 11

            If x11 = 0 And y11 = 0 Then nchap1 = 10
            If x10 = 0 And y10 = 0 Then nchap1 = 9
            If x9 = 0 And y9 = 0 Then nchap1 = 8
            If x8 = 0 And y8 = 0 Then nchap1 = 7
            If x7 = 0 And y7 = 0 Then nchap1 = 6
            If x6 = 0 And y6 = 0 Then nchap1 = 5
            If x5 = 0 And y5 = 0 Then nchap1 = 4
            If x4 = 0 And y4 = 0 Then nchap1 = 3

            ' pakk1 is called before the fields are filled and pakk2 after them, then
            ' draw1_masahat and kadr follow. Every list in this routine uses exactly that
            ' sequence.
            masahat.pakk1()
            ' Text2 receives the point count worked out above. In this branch all eleven tx/ty
            ' slots are written, even those past the count.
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
            ' The figure read back from masahat.Text1 after kadr is kept as SCutchap, the cut part
            ' that is later added to SCutrast.
            SCutchap = masahat.Text1.Text


        End If


        ' A digit in txt47h fixes how many hajm pairs are used, in ascending order from t1, with
        ' no zero test. These Ifs compare the same text against different values, so at most one
        ' of them runs. Any other text, such as "8", matches none of them and leaves SCutchap as
        ' it was before.
        If mokhtasat1.txt47h.Text = "7" Then


            ' The count is 10: the three fixed points plus seven hajm pairs, t1..t14.
            nchap1 = 10

            x1 = mokhtasat1.txt47.Text   'taien mokhtasat nuqteye shoru 
            y1 = mokhtasat1.txt48.Text

            x2 = mokhtasat1.txt1.Text    'taien mokhtasat nuqteye vasat
            y2 = mokhtasat1.txt2.Text

            X3 = mokhtasat1.txt19.Text 'taien mokhtasat nuqteye payani
            Y3 = mokhtasat1.txt20.Text

            x4 = -Val(hajm.t1.Text)
            y4 = Val(hajm.t2.Text)
            x5 = -Val(hajm.t3.Text)
            y5 = Val(hajm.t4.Text)
            x6 = -Val(hajm.t5.Text)
            y6 = Val(hajm.t6.Text)
            x7 = -Val(hajm.t7.Text)
            y7 = Val(hajm.t8.Text)
            x8 = -Val(hajm.t9.Text)
            y8 = Val(hajm.t10.Text)
            x9 = -Val(hajm.t11.Text)
            y9 = Val(hajm.t12.Text)
            x10 = -Val(hajm.t13.Text)
            y10 = Val(hajm.t14.Text)


            ' Only slots up to the fixed count are written here; tx11/ty11 are not touched by this
            ' branch.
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
            SCutchap = masahat.Text1.Text


        End If

        If mokhtasat1.txt47h.Text = "6" Then


            ' The count is 9: the three fixed points plus hajm pairs t1..t12.
            nchap1 = 9

            x1 = mokhtasat1.txt47.Text   'taien mokhtasat nuqteye shoru 
            y1 = mokhtasat1.txt48.Text

            x2 = mokhtasat1.txt1.Text    'taien mokhtasat nuqteye vasat
            y2 = mokhtasat1.txt2.Text

            X3 = mokhtasat1.txt19.Text 'taien mokhtasat nuqteye payani
            Y3 = mokhtasat1.txt20.Text

            x4 = -Val(hajm.t1.Text)
            y4 = Val(hajm.t2.Text)
            x5 = -Val(hajm.t3.Text)
            y5 = Val(hajm.t4.Text)
            x6 = -Val(hajm.t5.Text)
            y6 = Val(hajm.t6.Text)
            x7 = -Val(hajm.t7.Text)
            y7 = Val(hajm.t8.Text)
            x8 = -Val(hajm.t9.Text)
            y8 = Val(hajm.t10.Text)
            x9 = -Val(hajm.t11.Text)
            y9 = Val(hajm.t12.Text)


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
            SCutchap = masahat.Text1.Text

        End If

        If mokhtasat1.txt47h.Text = "5" Then


            ' The count is 8: the three fixed points plus hajm pairs t1..t10.
            nchap1 = 8

            x1 = mokhtasat1.txt47.Text   'taien mokhtasat nuqteye shoru 
            y1 = mokhtasat1.txt48.Text

            x2 = mokhtasat1.txt1.Text    'taien mokhtasat nuqteye vasat
            y2 = mokhtasat1.txt2.Text

            X3 = mokhtasat1.txt19.Text 'taien mokhtasat nuqteye payani
            Y3 = mokhtasat1.txt20.Text


            x4 = -Val(hajm.t1.Text)
            y4 = Val(hajm.t2.Text)
            x5 = -Val(hajm.t3.Text)
            y5 = Val(hajm.t4.Text)
            x6 = -Val(hajm.t5.Text)
            y6 = Val(hajm.t6.Text)
            x7 = -Val(hajm.t7.Text)
            y7 = Val(hajm.t8.Text)
            x8 = -Val(hajm.t9.Text)
            y8 = Val(hajm.t10.Text)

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
            SCutchap = masahat.Text1.Text

        End If

        If mokhtasat1.txt47h.Text = "4" Then


            ' The count is 7: the three fixed points plus hajm pairs t1..t8.
            nchap1 = 7

            x1 = mokhtasat1.txt47.Text   'taien mokhtasat nuqteye shoru 
            y1 = mokhtasat1.txt48.Text

            x2 = mokhtasat1.txt1.Text    'taien mokhtasat nuqteye vasat
            y2 = mokhtasat1.txt2.Text

            X3 = mokhtasat1.txt19.Text 'taien mokhtasat nuqteye payani
            Y3 = mokhtasat1.txt20.Text


            x4 = -Val(hajm.t1.Text)
            y4 = Val(hajm.t2.Text)
            x5 = -Val(hajm.t3.Text)
            y5 = Val(hajm.t4.Text)
            x6 = -Val(hajm.t5.Text)
            y6 = Val(hajm.t6.Text)
            x7 = -Val(hajm.t7.Text)
            y7 = Val(hajm.t8.Text)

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
            SCutchap = masahat.Text1.Text

        End If

        If mokhtasat1.txt47h.Text = "3" Then


            ' The count is 6: the three fixed points plus hajm pairs t1..t6.
            nchap1 = 6

            x1 = mokhtasat1.txt47.Text   'taien mokhtasat nuqteye shoru 
            y1 = mokhtasat1.txt48.Text

            x2 = mokhtasat1.txt1.Text    'taien mokhtasat nuqteye vasat
            y2 = mokhtasat1.txt2.Text

            X3 = mokhtasat1.txt19.Text 'taien mokhtasat nuqteye payani
            Y3 = mokhtasat1.txt20.Text


            x4 = -Val(hajm.t1.Text)
            y4 = Val(hajm.t2.Text)
            x5 = -Val(hajm.t3.Text)
            y5 = Val(hajm.t4.Text)
            x6 = -Val(hajm.t5.Text)
            y6 = Val(hajm.t6.Text)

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
            SCutchap = masahat.Text1.Text

        End If

        If mokhtasat1.txt47h.Text = "2" Then


            ' The count is 5: the three fixed points plus hajm pairs t1..t4.
            nchap1 = 5

            x1 = mokhtasat1.txt47.Text   'taien mokhtasat nuqteye shoru 
            y1 = mokhtasat1.txt48.Text

            x2 = mokhtasat1.txt1.Text    'taien mokhtasat nuqteye vasat
            y2 = mokhtasat1.txt2.Text

            X3 = mokhtasat1.txt19.Text 'taien mokhtasat nuqteye payani
            Y3 = mokhtasat1.txt20.Text


            x4 = -Val(hajm.t1.Text)
            y4 = Val(hajm.t2.Text)
            x5 = -Val(hajm.t3.Text)
            y5 = Val(hajm.t4.Text)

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
            SCutchap = masahat.Text1.Text
        End If


        If mokhtasat1.txt47h.Text = "1" Then


            ' The count is 4: the three fixed points plus hajm pair t1/t2.
            nchap1 = 4
            x1 = mokhtasat1.txt47.Text   'taien mokhtasat nuqteye shoru 
            y1 = mokhtasat1.txt48.Text

            x2 = mokhtasat1.txt1.Text    'taien mokhtasat nuqteye vasat
            y2 = mokhtasat1.txt2.Text

            X3 = mokhtasat1.txt19.Text 'taien mokhtasat nuqteye payani
            Y3 = mokhtasat1.txt20.Text


            x4 = -Val(hajm.t1.Text)
            y4 = Val(hajm.t2.Text)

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

            masahat.pakk2()
            masahat.draw1_masahat()
            kadr()
            SCutchap = masahat.Text1.Text
        End If


        ' With "0", the cut list is only the three fixed points and no hajm pairs are read.
        If mokhtasat1.txt47h.Text = "0" Then


            nchap1 = 3

            x1 = mokhtasat1.txt47.Text   'taien mokhtasat nuqteye shoru 
            y1 = mokhtasat1.txt48.Text

            x2 = mokhtasat1.txt1.Text    'taien mokhtasat nuqteye vasat
            y2 = mokhtasat1.txt2.Text

            X3 = mokhtasat1.txt19.Text 'taien mokhtasat nuqteye payani
            Y3 = mokhtasat1.txt20.Text


            masahat.pakk1()
            masahat.Text2.Text = nchap1
            masahat.tx1.Text = x1
            masahat.ty1.Text = y1

            masahat.tx2.Text = x2
            masahat.ty2.Text = y2

            masahat.tx3.Text = X3
            masahat.ty3.Text = Y3

            masahat.pakk2()
            masahat.draw1_masahat()
            kadr()
            SCutchap = masahat.Text1.Text
        End If


        ' Clears every hajm slot before the fill list is built. A slot that the filter below
        ' leaves unfilled then stays 0,0, which the count rule later reads as the end of the list.
        x4 = 0 : y4 = 0
        x5 = 0 : y5 = 0
        x6 = 0 : y6 = 0
        x7 = 0 : y7 = 0
        x8 = 0 : y8 = 0
        x9 = 0 : y9 = 0
        x10 = 0 : y10 = 0
        x11 = 0 : y11 = 0

        ' A hajm pair qualifies when its negated x lies strictly between Val(txt43) and
        ' Val(txt47); values equal to either bound fail. The search starts at the highest pair
        ' (t15/t16) and walks downward, and the first pair that qualifies becomes slot 4. For
        ' example, with txt43 = 2 and txt47 = 10, t15 = "-1" gives 1 and fails, while t13 = "-5"
        ' gives 5 and becomes slot 4.
        If -Val(hajm.t15.Text) < Val(mokhtasat1.txt47.Text) And -Val(hajm.t15.Text) > Val(mokhtasat1.txt43.Text) Then

            ' Once a starting pair is found, each lower pair has a fixed slot: the next pair down
            ' goes to slot 5, the one after that to slot 6, and so on. A lower pair that falls
            ' outside the range leaves its slot at 0,0 rather than moving the remaining pairs up.
            x4 = -Val(hajm.t15.Text) : y4 = Val(hajm.t16.Text)

            If -Val(hajm.t13.Text) < Val(mokhtasat1.txt47.Text) And -Val(hajm.t13.Text) > Val(mokhtasat1.txt43.Text) Then
                x5 = -Val(hajm.t13.Text) : y5 = Val(hajm.t14.Text)
            End If
            If -Val(hajm.t11.Text) < Val(mokhtasat1.txt47.Text) And -Val(hajm.t11.Text) > Val(mokhtasat1.txt43.Text) Then
                x6 = -Val(hajm.t11.Text) : y6 = Val(hajm.t12.Text)
            End If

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


            ' t15 did not qualify, so t13 is tried as the start and every following pair lands one
            ' slot lower than in the branch above. Each deeper Else repeats this with the next
            ' lower pair as the candidate start.
            If -Val(hajm.t13.Text) < Val(mokhtasat1.txt47.Text) And -Val(hajm.t13.Text) > Val(mokhtasat1.txt43.Text) Then

                x4 = -Val(hajm.t13.Text) : y4 = Val(hajm.t14.Text)


                If -Val(hajm.t11.Text) < Val(mokhtasat1.txt47.Text) And -Val(hajm.t11.Text) > Val(mokhtasat1.txt43.Text) Then
                    x5 = -Val(hajm.t11.Text) : y5 = Val(hajm.t12.Text)
                End If

                If -Val(hajm.t9.Text) < Val(mokhtasat1.txt47.Text) And -Val(hajm.t9.Text) > Val(mokhtasat1.txt43.Text) Then
                    x6 = -Val(hajm.t9.Text) : y6 = Val(hajm.t10.Text)
                End If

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


                ' Both t15 and t13 failed, so t11 is the candidate start and t1 ends up at slot 9
                ' at most.
                If -Val(hajm.t11.Text) < Val(mokhtasat1.txt47.Text) And -Val(hajm.t11.Text) > Val(mokhtasat1.txt43.Text) Then

                    x4 = -Val(hajm.t11.Text) : y4 = Val(hajm.t12.Text)


                    If -Val(hajm.t9.Text) < Val(mokhtasat1.txt47.Text) And -Val(hajm.t9.Text) > Val(mokhtasat1.txt43.Text) Then
                        x5 = -Val(hajm.t9.Text) : y5 = Val(hajm.t10.Text)
                    End If

                    If -Val(hajm.t7.Text) < Val(mokhtasat1.txt47.Text) And -Val(hajm.t7.Text) > Val(mokhtasat1.txt43.Text) Then
                        x6 = -Val(hajm.t7.Text) : y6 = Val(hajm.t8.Text)
                    End If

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


                    ' t9 is the candidate start, so at most slots 4–8 can be filled.
                    If -Val(hajm.t9.Text) < Val(mokhtasat1.txt47.Text) And -Val(hajm.t9.Text) > Val(mokhtasat1.txt43.Text) Then

                        x4 = -Val(hajm.t9.Text) : y4 = Val(hajm.t10.Text)


                        If -Val(hajm.t7.Text) < Val(mokhtasat1.txt47.Text) And -Val(hajm.t7.Text) > Val(mokhtasat1.txt43.Text) Then
                            x5 = -Val(hajm.t7.Text) : y5 = Val(hajm.t8.Text)
                        End If

                        If -Val(hajm.t5.Text) < Val(mokhtasat1.txt47.Text) And -Val(hajm.t5.Text) > Val(mokhtasat1.txt43.Text) Then
                            x6 = -Val(hajm.t5.Text) : y6 = Val(hajm.t6.Text)
                        End If

                        If -Val(hajm.t3.Text) < Val(mokhtasat1.txt47.Text) And -Val(hajm.t3.Text) > Val(mokhtasat1.txt43.Text) Then
                            x7 = -Val(hajm.t3.Text) : y7 = Val(hajm.t4.Text)
                        End If

                        If -Val(hajm.t1.Text) < Val(mokhtasat1.txt47.Text) And -Val(hajm.t1.Text) > Val(mokhtasat1.txt43.Text) Then
                            x8 = -Val(hajm.t1.Text) : y8 = Val(hajm.t2.Text)
                        End If
                    Else


                        ' t7 is the candidate start, so at most slots 4–7 can be filled.
                        If -Val(hajm.t7.Text) < Val(mokhtasat1.txt47.Text) And -Val(hajm.t7.Text) > Val(mokhtasat1.txt43.Text) Then

                            x4 = -Val(hajm.t7.Text) : y4 = Val(hajm.t8.Text)


                            If -Val(hajm.t5.Text) < Val(mokhtasat1.txt47.Text) And -Val(hajm.t5.Text) > Val(mokhtasat1.txt43.Text) Then
                                x5 = -Val(hajm.t5.Text) : y5 = Val(hajm.t6.Text)
                            End If

                            If -Val(hajm.t3.Text) < Val(mokhtasat1.txt47.Text) And -Val(hajm.t3.Text) > Val(mokhtasat1.txt43.Text) Then
                                x6 = -Val(hajm.t3.Text) : y6 = Val(hajm.t4.Text)
                            End If

                            If -Val(hajm.t1.Text) < Val(mokhtasat1.txt47.Text) And -Val(hajm.t1.Text) > Val(mokhtasat1.txt43.Text) Then
                                x7 = -Val(hajm.t1.Text) : y7 = Val(hajm.t2.Text)
                            End If

                        Else


                            ' t5 is the candidate start, so at most slots 4–6 can be filled.
                            If -Val(hajm.t5.Text) < Val(mokhtasat1.txt47.Text) And -Val(hajm.t5.Text) > Val(mokhtasat1.txt43.Text) Then

                                x4 = -Val(hajm.t5.Text) : y4 = Val(hajm.t6.Text)

                                If -Val(hajm.t3.Text) < Val(mokhtasat1.txt47.Text) And -Val(hajm.t3.Text) > Val(mokhtasat1.txt43.Text) Then
                                    x5 = -Val(hajm.t3.Text) : y5 = Val(hajm.t4.Text)
                                End If
                                If -Val(hajm.t1.Text) < Val(mokhtasat1.txt47.Text) And -Val(hajm.t1.Text) > Val(mokhtasat1.txt43.Text) Then
                                    x6 = -Val(hajm.t1.Text) : y6 = Val(hajm.t2.Text)
                                End If
                            Else

                                ' t3 is the candidate start; if it qualifies, t1 is the only pair
                                ' left for slot 5.
                                If -Val(hajm.t3.Text) < Val(mokhtasat1.txt47.Text) And -Val(hajm.t3.Text) > Val(mokhtasat1.txt43.Text) Then

                                    x4 = -Val(hajm.t3.Text) : y4 = Val(hajm.t4.Text)

                                    If -Val(hajm.t1.Text) < Val(mokhtasat1.txt47.Text) And -Val(hajm.t1.Text) > Val(mokhtasat1.txt43.Text) Then
                                        x5 = -Val(hajm.t1.Text) : y5 = Val(hajm.t2.Text)
                                    End If
                                Else
                                    ' This is the last candidate. If t1 also fails, slots 4..11
                                    ' all stay 0,0 and the fill list is just the three fixed
                                    ' points.
                                    If -Val(hajm.t1.Text) < Val(mokhtasat1.txt47.Text) And -Val(hajm.t1.Text) > Val(mokhtasat1.txt43.Text) Then

                                        x4 = -Val(hajm.t1.Text) : y4 = Val(hajm.t2.Text)

                                    End If


                                End If
                            End If
                        End If
                    End If
                End If
            End If
        End If

        ' The fill list keeps the same start point as the cut list (txt47/txt48) but takes its
        ' middle point from txt5/txt6 and its end point from txt41/txt42.
        x1 = mokhtasat1.txt47.Text   'taien mokhtasat nuqteye shoru 
        y1 = mokhtasat1.txt48.Text
        x2 = mokhtasat1.txt5.Text    'taien mokhtasat nuqteye vasat
        y2 = mokhtasat1.txt6.Text
        X3 = mokhtasat1.txt41.Text 'taien mokhtasat nuqteye payani
        Y3 = mokhtasat1.txt42.Text

        x4 = (x4)
        y4 = (y4)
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

        ' Applies the same lowest-zero-slot count rule as the cut list. For example, if the filter
        ' fills slots 4 and 5, leaves slot 6 empty and fills slot 7, the count is 5.
        nchap1 = 11

        If x11 = 0 And y11 = 0 Then nchap1 = 10
        If x10 = 0 And y10 = 0 Then nchap1 = 9
        If x9 = 0 And y9 = 0 Then nchap1 = 8
        If x8 = 0 And y8 = 0 Then nchap1 = 7
        If x7 = 0 And y7 = 0 Then nchap1 = 6
        If x6 = 0 And y6 = 0 Then nchap1 = 5
        If x5 = 0 And y5 = 0 Then nchap1 = 4
        If x4 = 0 And y4 = 0 Then nchap1 = 3

        ' The same pakk1, field load, pakk2, draw1_masahat and kadr sequence as the cut list, now
        ' applied to the filtered points.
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
        ' The figure masahat.Text1 holds after this second run is kept as SFillchap.
        SFillchap = masahat.Text1.Text

        ' Each total adds the figure read back here to its matching module-level value. Val turns
        ' empty or non-numeric text into 0, so a missing part adds nothing.
        SFill = Val(SFillchap) + Val(SFillrast)
        SCut = Val(SCutchap) + Val(SCutrast)

        ' Both totals are rounded to three decimals, so 12.34567 becomes 12.346.
        SFill = Math.Round(SFill, 3)
        SCut = Math.Round(SCut, 3)


        ' The list is cleared first, so after each run it holds exactly four lines: the case
        ' number, the type letter, and the Fill and Cut totals.
        hajm.List1.Items.Clear()
        hajm.List1.Items.Add("6")
        hajm.List1.Items.Add("halat=  " + "D")
        hajm.List1.Items.Add("Fill=  " & SFill)
        hajm.List1.Items.Add("Cut=  " & SCut)

        ' The same type letter and rounded totals are also put into hajm's own text boxes.
        hajm.txttype.Text = "D"
        hajm.txtfill.Text = SFill
        hajm.txtcut.Text = SCut

        ' The Fill text is placed 27 units left of and 18 units below (xmarkaz, ymarkaz) and given
        ' colour 2.
        Text = CadAddText(draw1.hDwg, ("Fill: ") & (SFill), xmarkaz - 27, ymarkaz - 18, 0)
        CadEntityPutColor(Text, 2)

        ' The height is set only after the Fill text has been added, so only the Cut text is
        ' created at 0.8. The Fill text uses whatever height was current before this call. The Cut
        ' text sits one unit below the Fill text.
        CadSetTextHeight(draw1.hDwg, 0.8)
        Text = CadAddText(draw1.hDwg, ("Cut: ") & (SCut), xmarkaz - 27, ymarkaz - 19, 0)
        CadEntityPutColor(Text, 2)


        ' Refreshes the drawing so both new text entities are shown.
        CadUpdate(draw1.hDwg)

    End Sub
End Module
