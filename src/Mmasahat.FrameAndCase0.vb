' Draws the section view for a cut/fill case the program does not recognise. It first marks the
' result fields as unknown and warns the user. It then draws four point lists and a titled frame
' into the drawing held by draw1.hDwg. halate0 is the public entry point: for each list it loads
' the module-level x1..y9 variables, writes the count and points into masahat's text boxes between
' calls to masahat.pakk1 and masahat.pakk2, and calls masahat.draw1_masahat. kadr runs after the
' lists, and CadUpdate runs last.
Option Strict Off
Option Explicit On
Partial Module Mmasahat

	Private Sub kadr()
		Dim k As String

		' The two tests are complementary, so exactly one sets the centre: x=0, and 3 below the
		' project elevation when it is at or above ground, else 3 above. For project 100 and
		' ground 98, ymarkaz is 97.
		If Val(hajm.txt4.Text) >= Val(hajm.txt5.Text) Then
			xmarkaz = 0
			ymarkaz = Val(hajm.txt4.Text) - 3
		End If

		If Val(hajm.txt4.Text) < Val(hajm.txt5.Text) Then
			xmarkaz = 0
			ymarkaz = Val(hajm.txt4.Text) + 3
		End If

		' A vertical line through the centre, 40 units tall, drawn in colour 2 apart from the
		' frame.
		k = CadApi.CadAddLine(draw1.hDwg, xmarkaz, ymarkaz - 20, 0, xmarkaz, ymarkaz + 20, 0)
		CadApi.CadEntityPutColor(k, 2)
		' Four lines form a 56 by 40 rectangle around the centre; with ymarkaz 97 it spans x
		' -28..28 and y 77..117.
		k = CadApi.CadAddLine(draw1.hDwg, xmarkaz - 28, ymarkaz + 20, 0, xmarkaz + 28, ymarkaz + 20, 0)
		CadApi.CadEntityPutColor(k, 1)
		k = CadApi.CadAddLine(draw1.hDwg, xmarkaz - 28, ymarkaz - 20, 0, xmarkaz + 28, ymarkaz - 20, 0)
		CadApi.CadEntityPutColor(k, 1)
		k = CadApi.CadAddLine(draw1.hDwg, xmarkaz - 28, ymarkaz + 20, 0, xmarkaz - 28, ymarkaz - 20, 0)
		CadApi.CadEntityPutColor(k, 1)
		k = CadApi.CadAddLine(draw1.hDwg, xmarkaz + 28, ymarkaz + 20, 0, xmarkaz + 28, ymarkaz - 20, 0)
		CadApi.CadEntityPutColor(k, 1)
		CadApi.CadSetTextHeight(draw1.hDwg, 0.8)
		' Placed 1.2 units below the bottom edge, right of centre.
		k = CadApi.CadAddText(draw1.hDwg, "http://civilsite.example", xmarkaz + 12, ymarkaz - 21.2, 0)
		CadApi.CadEntityPutColor(k, 6)
		CadApi.CadSetTextHeight(draw1.hDwg, 0.8)
		' Labels sit 1 unit inside the left edge and stack down from 2 units under the top edge;
		' the station reads txt2, "+", then txt3.
		k = CadApi.CadAddText(draw1.hDwg, "Section No: " + hajm.txt1.Text, xmarkaz - 27, ymarkaz + 18, 0)
		CadApi.CadEntityPutColor(k, 5)
		CadApi.CadSetTextHeight(draw1.hDwg, 0.8)
		k = CadApi.CadAddText(draw1.hDwg, "K M :     " + hajm.txt2.Text + "+" + hajm.txt3.Text, xmarkaz - 27, ymarkaz + 17, 0)
		CadApi.CadEntityPutColor(k, 5)
		CadApi.CadSetTextHeight(draw1.hDwg, 0.8)
		k = CadApi.CadAddText(draw1.hDwg, "Ground Elevation: " + hajm.txt5.Text, xmarkaz - 27, ymarkaz + 15, 0)
		CadApi.CadEntityPutColor(k, 3)
		CadApi.CadSetTextHeight(draw1.hDwg, 0.8)
		k = CadApi.CadAddText(draw1.hDwg, "Project Elevation: " + hajm.txt4.Text, xmarkaz - 27, ymarkaz + 14, 0)
		CadApi.CadEntityPutColor(k, 3)
		' Leaves the text height at 0.8 for any text added after this routine.
		CadApi.CadSetTextHeight(draw1.hDwg, 0.8)
	End Sub

	Public Sub halate0()
		hajm.List1.Items.Clear()
		hajm.List1.Items.Add("halat=Unknown")
		hajm.List1.Items.Add("Fill=??")
		hajm.List1.Items.Add("Cut=??")
		hajm.txttype.Text = "Unknown"
		hajm.txtfill.Text = "??"
		hajm.txtcut.Text = "??"
		' Only the exact value "English" gives the two English boxes; any other value shows the
		' single Persian message.
		If main.ttt1.Text = "English" Then
			MsgBox("This State is not defined,Plase try again after modify the section.", MsgBoxStyle.Critical, "No Save")
			MsgBox("This State is not defined .", MsgBoxStyle.OkOnly, "Notice")
		Else
			MsgBox(" چنين حالتي براي برنامه تعريف شده نمي باشد لطفا اطلاعات ورودي را کنترل کنيد همچنين ميتوانيد با کليک روي گزينه ترسيم شکل مقطع معرفي شده را ملاحضه نماييد", MsgBoxStyle.OkOnly, "توجه")
		End If

		' Every block follows the same order: set the globals, pakk1, the point count into Text2,
		' the points into tx/ty, pakk2, then draw1_masahat.
		nchap1 = 5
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

		nchap1 = 9
		x1 = mokhtasat1.txt19.Text
		y1 = mokhtasat1.txt20.Text
		' After the shared first point from mokhtasat1, x is negated. Entering 5 in t1 gives x2 =
		' -5, on the negative side of the frame's line at x=0.
		x2 = -Val(hajm.t1.Text)
		y2 = Val(hajm.t2.Text)
		X3 = -Val(hajm.t3.Text)
		Y3 = Val(hajm.t4.Text)
		x4 = -Val(hajm.t5.Text)
		y4 = Val(hajm.t6.Text)
		x5 = -Val(hajm.t7.Text)
		y5 = Val(hajm.t8.Text)
		x6 = -Val(hajm.t9.Text)
		y6 = Val(hajm.t10.Text)
		x7 = -Val(hajm.t11.Text)
		y7 = Val(hajm.t12.Text)
		x8 = -Val(hajm.t13.Text)
		y8 = Val(hajm.t14.Text)
		x9 = -Val(hajm.t15.Text)
		y9 = Val(hajm.t16.Text)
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

		' Same shape as the first block, but the points after the shared first one come from
		' txt11..txt18.
		nrast1 = 5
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

		nrast1 = 9
		x1 = mokhtasat1.txt19.Text
		y1 = mokhtasat1.txt20.Text
		' Mirror of the second block: x from the tt fields stays positive, while y is assigned as
		' raw text rather than through Val.
		x2 = +Val(hajm.tt1.Text)
		y2 = hajm.tt2.Text
		X3 = +Val(hajm.tt3.Text)
		Y3 = hajm.tt4.Text
		x4 = +Val(hajm.tt5.Text)
		y4 = hajm.tt6.Text
		x5 = +Val(hajm.tt7.Text)
		y5 = hajm.tt8.Text
		x6 = +Val(hajm.tt9.Text)
		y6 = hajm.tt10.Text
		x7 = +Val(hajm.tt11.Text)
		y7 = hajm.tt12.Text
		x8 = +Val(hajm.tt13.Text)
		y8 = hajm.tt14.Text
		x9 = +Val(hajm.tt15.Text)
		y9 = hajm.tt16.Text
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

		' The frame is drawn after the four lists, using hajm's elevations as they stand now.
		kadr()

		' One refresh after every entity has been added.
		CadApi2.CadUpdate(draw1.hDwg)
	End Sub
End Module
