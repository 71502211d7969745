' Builds a list of points from coordinates on the mokhtasat1 and hajm forms, passes it to the
' masahat form and copies masahat.Text1 into SCutrast. HalatekomakicutR takes the number of hajm
' points from mokhtasat1.txt55h when that holds text, and from hajm.txt7 only when txt55h is
' empty. Each list has three parts: six fixed mokhtasat1 points, then that many hajm points from
' the highest tt pair down to tt1/tt2, then a closing point from txt19/txt20. Each branch calls
' masahat in one order: pakk1, the count into Text2, the tx/ty fields, pakk2, draw1_masahat, then
' the read of Text1.
Partial Module Mmasahat

    ''' <summary>
    ''' The procedure writes nrast1, x1 to y15, SFillrast and SCutrast, none of which it declares,
    ''' so each call overwrites what an earlier call left in them.
    ''' </summary>
    Private Sub HalatekomakicutR()
		' SFillrast is set to 0 before any branch is chosen, so it is reset even on calls where no
		' branch matches and no point list is built.
		SFillrast = 0
		' Only a truly empty txt55h selects the txt7 path. Text made only of spaces counts as
		' non-empty, so it skips this half and then matches none of the string tests below.
		If mokhtasat1.txt55h.Text = "" Then
			' hajm.txt7 is read as a number through Val, so empty or non-numeric text gives 0. A
			' count outside 1 to 8 runs no branch and leaves SCutrast unchanged.
			If Val(hajm.txt7.Text) = 1 Then
				' nrast1 is always seven more than the hajm count: six fixed points, the hajm
				' points and one closing point. Count 1 gives 6 + 1 + 1 = 8.
				nrast1 = 8
				' Points 1 to 6 come from the same six mokhtasat1 pairs in every branch, in the
				' order txt1/txt2, txt11/txt12, txt13/txt14, txt15/txt16, txt17/txt18,
				' txt55/txt56.
				x1 = mokhtasat1.txt1.Text
				y1 = mokhtasat1.txt2.Text
				x2 = mokhtasat1.txt11.Text
				y2 = mokhtasat1.txt12.Text
				X3 = mokhtasat1.txt13.Text
				Y3 = mokhtasat1.txt14.Text
				x4 = mokhtasat1.txt15.Text
				y4 = mokhtasat1.txt16.Text
				x5 = mokhtasat1.txt17.Text
				y5 = mokhtasat1.txt18.Text
				x6 = mokhtasat1.txt55.Text
				y6 = mokhtasat1.txt56.Text
				' Only the x of a hajm point passes through Val, so a blank or non-numeric tt1
				' becomes 0. The y text is assigned as it stands, and how it converts depends on
				' the declared type of y7.
				x7 = Val(hajm.tt1.Text)
				y7 = hajm.tt2.Text
				' The closing point always comes from txt19/txt20 and takes the slot right after
				' the last hajm point, which here is slot 8.
				x8 = mokhtasat1.txt19.Text
				y8 = mokhtasat1.txt20.Text
				' pakk1 runs before any masahat field is written and pakk2 after all of them.
				' Moving a field write outside that bracket changes what those two calls see.
				masahat.pakk1()
				' Text2 carries the same number as the count of tx/ty pairs written below. Adding
				' or removing a point means changing nrast1 and the field list together.
				masahat.Text2.Text = nrast1
				' The masahat slot number always equals the variable's suffix, so tx1 gets x1 and
				' so on up to slot nrast1.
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
				masahat.tx7.Text = x7
				masahat.ty7.Text = y7
				masahat.tx8.Text = x8
				masahat.ty8.Text = y8
				masahat.pakk2()
				masahat.draw1_masahat()
				' SCutrast is read from Text1 only after draw1_masahat returns, so it takes
				' whatever Text1 holds once that call is done.
				SCutrast = masahat.Text1.Text
			End If
			' Count 2 gives 9 points. Hajm points are entered highest pair first: tt3/tt4 becomes
			' point 7 and tt1/tt2 point 8, so tt1/tt2 always sits right before the closing point.
			If Val(hajm.txt7.Text) = 2 Then
				nrast1 = 9
				x1 = mokhtasat1.txt1.Text
				y1 = mokhtasat1.txt2.Text
				x2 = mokhtasat1.txt11.Text
				y2 = mokhtasat1.txt12.Text
				X3 = mokhtasat1.txt13.Text
				Y3 = mokhtasat1.txt14.Text
				x4 = mokhtasat1.txt15.Text
				y4 = mokhtasat1.txt16.Text
				x5 = mokhtasat1.txt17.Text
				y5 = mokhtasat1.txt18.Text
				x6 = mokhtasat1.txt55.Text
				y6 = mokhtasat1.txt56.Text
				x7 = Val(hajm.tt3.Text)
				y7 = hajm.tt4.Text
				' Here tt1 goes into x8, while with count 1 it went into x7. Each extra count
				' shifts every hajm pair up by one slot.
				x8 = Val(hajm.tt1.Text)
				y8 = hajm.tt2.Text
				x9 = mokhtasat1.txt19.Text
				y9 = mokhtasat1.txt20.Text
				' This branch does not write tx10 or any higher field. Those fields keep whatever
				' pakk1 or an earlier call left in them.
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
				SCutrast = masahat.Text1.Text
			End If
			' For count 3, nrast1 is 10. Points 1 to 6 are fixed, point 7 comes from tt5/tt6,
			' point 8 from tt3/tt4, point 9 from tt1/tt2 and point 10 from txt19/txt20.
			If Val(hajm.txt7.Text) = 3 Then
				nrast1 = 10
				x1 = mokhtasat1.txt1.Text
				y1 = mokhtasat1.txt2.Text
				x2 = mokhtasat1.txt11.Text
				y2 = mokhtasat1.txt12.Text
				X3 = mokhtasat1.txt13.Text
				Y3 = mokhtasat1.txt14.Text
				x4 = mokhtasat1.txt15.Text
				y4 = mokhtasat1.txt16.Text
				x5 = mokhtasat1.txt17.Text
				y5 = mokhtasat1.txt18.Text
				x6 = mokhtasat1.txt55.Text
				y6 = mokhtasat1.txt56.Text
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
				SCutrast = masahat.Text1.Text
			End If
			' For count c, point 7 reads the pair tt(2c-1)/tt(2c), and each later point steps two
			' tt fields lower until tt1/tt2 lands at point 6 + c. Count 4 therefore starts at
			' tt7/tt8.
			If Val(hajm.txt7.Text) = 4 Then
				nrast1 = 11
				x1 = mokhtasat1.txt1.Text
				y1 = mokhtasat1.txt2.Text
				x2 = mokhtasat1.txt11.Text
				y2 = mokhtasat1.txt12.Text
				X3 = mokhtasat1.txt13.Text
				Y3 = mokhtasat1.txt14.Text
				x4 = mokhtasat1.txt15.Text
				y4 = mokhtasat1.txt16.Text
				x5 = mokhtasat1.txt17.Text
				y5 = mokhtasat1.txt18.Text
				x6 = mokhtasat1.txt55.Text
				y6 = mokhtasat1.txt56.Text
				x7 = Val(hajm.tt7.Text)
				y7 = hajm.tt8.Text
				x8 = Val(hajm.tt5.Text)
				y8 = hajm.tt6.Text
				x9 = Val(hajm.tt3.Text)
				y9 = hajm.tt4.Text
				x10 = Val(hajm.tt1.Text)
				y10 = hajm.tt2.Text
				' The closing point's slot is count + 7, here 11, which always equals nrast1. The
				' last field written is therefore always the one in slot nrast1.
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
				SCutrast = masahat.Text1.Text
			End If
			' Count 5 gives 12 points, with tt9/tt10 as point 7 and txt19/txt20 as point 12.
			If Val(hajm.txt7.Text) = 5 Then
				nrast1 = 12
				x1 = mokhtasat1.txt1.Text
				y1 = mokhtasat1.txt2.Text
				x2 = mokhtasat1.txt11.Text
				y2 = mokhtasat1.txt12.Text
				X3 = mokhtasat1.txt13.Text
				Y3 = mokhtasat1.txt14.Text
				x4 = mokhtasat1.txt15.Text
				y4 = mokhtasat1.txt16.Text
				x5 = mokhtasat1.txt17.Text
				y5 = mokhtasat1.txt18.Text
				x6 = mokhtasat1.txt55.Text
				y6 = mokhtasat1.txt56.Text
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
				SCutrast = masahat.Text1.Text
			End If
			' Count 6 gives 13 points and starts the hajm run at tt11/tt12.
			If Val(hajm.txt7.Text) = 6 Then
				nrast1 = 13
				x1 = mokhtasat1.txt1.Text
				y1 = mokhtasat1.txt2.Text
				x2 = mokhtasat1.txt11.Text
				y2 = mokhtasat1.txt12.Text
				X3 = mokhtasat1.txt13.Text
				Y3 = mokhtasat1.txt14.Text
				x4 = mokhtasat1.txt15.Text
				y4 = mokhtasat1.txt16.Text
				x5 = mokhtasat1.txt17.Text
				y5 = mokhtasat1.txt18.Text
				x6 = mokhtasat1.txt55.Text
				y6 = mokhtasat1.txt56.Text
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
				SCutrast = masahat.Text1.Text
			End If
			' Count 7 gives 14 points. This is also the largest count the string-tested half
			' handles, and its "7" branch repeats this one field for field.
			If Val(hajm.txt7.Text) = 7 Then
				nrast1 = 14
				x1 = mokhtasat1.txt1.Text
				y1 = mokhtasat1.txt2.Text
				x2 = mokhtasat1.txt11.Text
				y2 = mokhtasat1.txt12.Text
				X3 = mokhtasat1.txt13.Text
				Y3 = mokhtasat1.txt14.Text
				x4 = mokhtasat1.txt15.Text
				y4 = mokhtasat1.txt16.Text
				x5 = mokhtasat1.txt17.Text
				y5 = mokhtasat1.txt18.Text
				x6 = mokhtasat1.txt55.Text
				y6 = mokhtasat1.txt56.Text
				x7 = Val(hajm.tt13.Text)
				y7 = hajm.tt14.Text
				x8 = Val(hajm.tt11.Text)
				y8 = hajm.tt12.Text
				x9 = Val(hajm.tt9.Text)
				y9 = hajm.tt10.Text
				x10 = Val(hajm.tt7.Text)
				y10 = hajm.tt8.Text
				x11 = Val(hajm.tt5.Text)
				y11 = hajm.tt6.Text
				x12 = Val(hajm.tt3.Text)
				y12 = hajm.tt4.Text
				x13 = Val(hajm.tt1.Text)
				y13 = hajm.tt2.Text
				x14 = mokhtasat1.txt19.Text
				y14 = mokhtasat1.txt20.Text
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
				masahat.tx14.Text = x14
				masahat.ty14.Text = y14
				masahat.pakk2()
				masahat.draw1_masahat()
				SCutrast = masahat.Text1.Text
			End If
			' Count 8 is the largest this path handles: 15 points, with the hajm run going from
			' tt15/tt16 down to tt1/tt2.
			If Val(hajm.txt7.Text) = 8 Then
				nrast1 = 15
				x1 = mokhtasat1.txt1.Text
				y1 = mokhtasat1.txt2.Text
				x2 = mokhtasat1.txt11.Text
				y2 = mokhtasat1.txt12.Text
				X3 = mokhtasat1.txt13.Text
				Y3 = mokhtasat1.txt14.Text
				x4 = mokhtasat1.txt15.Text
				y4 = mokhtasat1.txt16.Text
				x5 = mokhtasat1.txt17.Text
				y5 = mokhtasat1.txt18.Text
				x6 = mokhtasat1.txt55.Text
				y6 = mokhtasat1.txt56.Text
				x7 = Val(hajm.tt15.Text)
				y7 = hajm.tt16.Text
				x8 = Val(hajm.tt13.Text)
				y8 = hajm.tt14.Text
				x9 = Val(hajm.tt11.Text)
				y9 = hajm.tt12.Text
				x10 = Val(hajm.tt9.Text)
				y10 = hajm.tt10.Text
				x11 = Val(hajm.tt7.Text)
				y11 = hajm.tt8.Text
				x12 = Val(hajm.tt5.Text)
				y12 = hajm.tt6.Text
				x13 = Val(hajm.tt3.Text)
				y13 = hajm.tt4.Text
				x14 = Val(hajm.tt1.Text)
				y14 = hajm.tt2.Text
				' This is the only branch that sets x15 and y15 or writes masahat.tx15 and ty15.
				x15 = mokhtasat1.txt19.Text
				y15 = mokhtasat1.txt20.Text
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
				masahat.tx14.Text = x14
				masahat.ty14.Text = y14
				masahat.tx15.Text = x15
				masahat.ty15.Text = y15
				masahat.pakk2()
				masahat.draw1_masahat()
				' The txt7 tests check distinct numbers, so once this branch has set SCutrast,
				' none of the other txt7 tests in this call can also match.
				SCutrast = masahat.Text1.Text
			End If
		End If
		' This half runs only when txt55h holds exactly one of the texts "0" to "7". The test is a
		' string match, so " 7" or "07" match nothing. Any other non-empty text, "8" included,
		' runs no branch: SFillrast is still zeroed, but SCutrast keeps its value from an earlier
		' call. Each branch from "1" up repeats the txt7 branch with the same count point for point,
		' so a change to one mapping has to be made in both halves.
		If mokhtasat1.txt55h.Text = "7" Then
			' Text "7" is the highest count this half accepts and gives 14 points, the same layout
			' as txt7 = 7. The tests run from "7" down to "0" against distinct strings, so on
			' unchanged text no two of them match.
			nrast1 = 14
			x1 = mokhtasat1.txt1.Text
			y1 = mokhtasat1.txt2.Text
			x2 = mokhtasat1.txt11.Text
			y2 = mokhtasat1.txt12.Text
			X3 = mokhtasat1.txt13.Text
			Y3 = mokhtasat1.txt14.Text
			x4 = mokhtasat1.txt15.Text
			y4 = mokhtasat1.txt16.Text
			x5 = mokhtasat1.txt17.Text
			y5 = mokhtasat1.txt18.Text
			x6 = mokhtasat1.txt55.Text
			y6 = mokhtasat1.txt56.Text
			' The hajm x values still go through Val here, so blanks become 0 just as in the txt7
			' path.
			x7 = Val(hajm.tt13.Text)
			y7 = hajm.tt14.Text
			x8 = Val(hajm.tt11.Text)
			y8 = hajm.tt12.Text
			x9 = Val(hajm.tt9.Text)
			y9 = hajm.tt10.Text
			x10 = Val(hajm.tt7.Text)
			y10 = hajm.tt8.Text
			x11 = Val(hajm.tt5.Text)
			y11 = hajm.tt6.Text
			x12 = Val(hajm.tt3.Text)
			y12 = hajm.tt4.Text
			x13 = Val(hajm.tt1.Text)
			y13 = hajm.tt2.Text
			x14 = mokhtasat1.txt19.Text
			y14 = mokhtasat1.txt20.Text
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
			masahat.tx14.Text = x14
			masahat.ty14.Text = y14
			masahat.pakk2()
			masahat.draw1_masahat()
			SCutrast = masahat.Text1.Text
		End If
		' Text "6" gives 13 points, with the hajm run starting at tt11/tt12.
		If mokhtasat1.txt55h.Text = "6" Then
			nrast1 = 13
			x1 = mokhtasat1.txt1.Text
			y1 = mokhtasat1.txt2.Text
			x2 = mokhtasat1.txt11.Text
			y2 = mokhtasat1.txt12.Text
			X3 = mokhtasat1.txt13.Text
			Y3 = mokhtasat1.txt14.Text
			x4 = mokhtasat1.txt15.Text
			y4 = mokhtasat1.txt16.Text
			x5 = mokhtasat1.txt17.Text
			y5 = mokhtasat1.txt18.Text
			x6 = mokhtasat1.txt55.Text
			y6 = mokhtasat1.txt56.Text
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
			SCutrast = masahat.Text1.Text
		End If
		' Text "5" gives 12 points: tt9/tt10 down to tt1/tt2 fill points 7 to 11, and txt19/txt20
		' is point 12.
		If mokhtasat1.txt55h.Text = "5" Then
			nrast1 = 12
			x1 = mokhtasat1.txt1.Text
			y1 = mokhtasat1.txt2.Text
			x2 = mokhtasat1.txt11.Text
			y2 = mokhtasat1.txt12.Text
			X3 = mokhtasat1.txt13.Text
			Y3 = mokhtasat1.txt14.Text
			x4 = mokhtasat1.txt15.Text
			y4 = mokhtasat1.txt16.Text
			x5 = mokhtasat1.txt17.Text
			y5 = mokhtasat1.txt18.Text
			x6 = mokhtasat1.txt55.Text
			y6 = mokhtasat1.txt56.Text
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
			SCutrast = masahat.Text1.Text
		End If
		' Text "4" gives 11 points, with the hajm run starting at tt7/tt8.
		If mokhtasat1.txt55h.Text = "4" Then
			nrast1 = 11
			x1 = mokhtasat1.txt1.Text
			y1 = mokhtasat1.txt2.Text
			x2 = mokhtasat1.txt11.Text
			y2 = mokhtasat1.txt12.Text
			X3 = mokhtasat1.txt13.Text
			Y3 = mokhtasat1.txt14.Text
			x4 = mokhtasat1.txt15.Text
			y4 = mokhtasat1.txt16.Text
			x5 = mokhtasat1.txt17.Text
			y5 = mokhtasat1.txt18.Text
			x6 = mokhtasat1.txt55.Text
			y6 = mokhtasat1.txt56.Text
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
			SCutrast = masahat.Text1.Text
		End If
		' Text "3" gives 10 points: tt5/tt6 is point 7 and tt1/tt2 is point 9.
		If mokhtasat1.txt55h.Text = "3" Then
			nrast1 = 10
			x1 = mokhtasat1.txt1.Text
			y1 = mokhtasat1.txt2.Text
			x2 = mokhtasat1.txt11.Text
			y2 = mokhtasat1.txt12.Text
			X3 = mokhtasat1.txt13.Text
			Y3 = mokhtasat1.txt14.Text
			x4 = mokhtasat1.txt15.Text
			y4 = mokhtasat1.txt16.Text
			x5 = mokhtasat1.txt17.Text
			y5 = mokhtasat1.txt18.Text
			x6 = mokhtasat1.txt55.Text
			y6 = mokhtasat1.txt56.Text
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
			SCutrast = masahat.Text1.Text
		End If
		' Text "2" gives 9 points and reads only tt1 to tt4 from hajm.
		If mokhtasat1.txt55h.Text = "2" Then
			nrast1 = 9
			x1 = mokhtasat1.txt1.Text
			y1 = mokhtasat1.txt2.Text
			x2 = mokhtasat1.txt11.Text
			y2 = mokhtasat1.txt12.Text
			X3 = mokhtasat1.txt13.Text
			Y3 = mokhtasat1.txt14.Text
			x4 = mokhtasat1.txt15.Text
			y4 = mokhtasat1.txt16.Text
			x5 = mokhtasat1.txt17.Text
			y5 = mokhtasat1.txt18.Text
			x6 = mokhtasat1.txt55.Text
			y6 = mokhtasat1.txt56.Text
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
			SCutrast = masahat.Text1.Text
		End If
		' Text "1" gives 8 points and reads only tt1/tt2 from hajm.
		If mokhtasat1.txt55h.Text = "1" Then
			nrast1 = 8
			x1 = mokhtasat1.txt1.Text
			y1 = mokhtasat1.txt2.Text
			x2 = mokhtasat1.txt11.Text
			y2 = mokhtasat1.txt12.Text
			X3 = mokhtasat1.txt13.Text
			Y3 = mokhtasat1.txt14.Text
			x4 = mokhtasat1.txt15.Text
			y4 = mokhtasat1.txt16.Text
			x5 = mokhtasat1.txt17.Text
			y5 = mokhtasat1.txt18.Text
			x6 = mokhtasat1.txt55.Text
			y6 = mokhtasat1.txt56.Text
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
			SCutrast = masahat.Text1.Text
		End If
		' Count "0": the crossing lies before tt1, so the outline has no ground point.
		If mokhtasat1.txt55h.Text = "0" Then
			' With count 0 the total is 6 + 0 + 1 = 7, and txt19/txt20 moves down to slot 7. No
			' hajm control is read, so every point in this case comes from mokhtasat1.
			nrast1 = 7
			x1 = mokhtasat1.txt1.Text
			y1 = mokhtasat1.txt2.Text
			x2 = mokhtasat1.txt11.Text
			y2 = mokhtasat1.txt12.Text
			X3 = mokhtasat1.txt13.Text
			Y3 = mokhtasat1.txt14.Text
			x4 = mokhtasat1.txt15.Text
			y4 = mokhtasat1.txt16.Text
			x5 = mokhtasat1.txt17.Text
			y5 = mokhtasat1.txt18.Text
			x6 = mokhtasat1.txt55.Text
			y6 = mokhtasat1.txt56.Text
			' Point 7 here is the closing pair, not a hajm point, so x7 takes the raw text without
			' Val.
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
			' As in every branch, SCutrast gets masahat.Text1 once draw1_masahat returns. No later
			' statement touches SCutrast before the procedure ends.
			SCutrast = masahat.Text1.Text
		End If
    End Sub

End Module
