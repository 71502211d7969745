' Three button handlers work with a transition curve whose points follow y = x^3/(6A^2). cm16
' validates the text boxes and computes the parameters into form-level fields (r, del, Ls, DR, t1,
' T, a, tou). It then lists N points and the point X0, Y0, but draws nothing. cm3 and cm15 first
' run cm0_Click and stop if refused is set. They then list 3 or 15 points from the fields as
' cm0_Click leaves them. Finally they draw two polylines, two lines to (X0 - T, Y0) and an arc
' joining the ends of the polylines.
Imports System.Math

Partial Friend Class Form8
	Inherits System.Windows.Forms.Form

	Private Sub cm15_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cm15.Click
		' cm0_Click runs first; if it leaves refused set, nothing is listed or drawn, and no
		' parameter is recomputed here.
		Call cm0_Click(cm0, New System.EventArgs())
		If refused Then Exit Sub
		' Any error from here on ends the handler with its message, and entities already added stay
		' in the drawing.
		On Error GoTo L0

		Dim p, Pk As String
		Dim x, y As Single
		List1.Items.Add("Name=  " & Text1.Text)
		List1.Items.Add("R=Rmin=  " & txt1.Text)
		List1.Items.Add("Delta=  " & txt2.Text)
		List1.Items.Add("Ls=  " & Ls)
		List1.Items.Add("Delta R =  " & DR)
		List1.Items.Add("t=  " & t1)
		List1.Items.Add("T=  " & T)
		List1.Items.Add("A=  " & a)
		List1.Items.Add("tou =  " & tou)
		N = 15
		Dim xi, xii, xiii As Single
		Dim xiv As Single
		' Fifteen points are always listed, and the last lies at Ls.
		xi = Ls / N
		' x1 keeps the rounded step, and each later point adds that rounded value to the previous
		' rounded x. With Ls = 10 the step 0.66667 rounds to 0.667, x2 is 1.334 and x15 comes out
		' at 10.005.
		x1 = xi
		' Each y uses the x before rounding. With A = 77.46 and x = 60, y = 216000 / 36000.3,
		' about 6.0.
		y1 = (x1 ^ 3) / (6 * (a ^ 2))
		x1 = Round(x1, 3)
		y1 = Round(y1, 3)
		List1.Items.Add("x1=  " & x1 & "     y1=" & y1)
		Dim xv, xvi, xvii As Single
		Dim xviii As Single
		xii = xi + x1
		Dim y2 As Single
		y2 = (xii ^ 3) / (6 * (a ^ 2))
		xii = Round(xii, 3)
		y2 = Round(y2, 3)
		List1.Items.Add("x2=  " & xii & "     y2=  " & y2)
		xiii = xii + x1
		Dim y3 As Single
		y3 = (xiii ^ 3) / (6 * (a ^ 2))
		xiii = Round(xiii, 3)
		y3 = Round(y3, 3)
		List1.Items.Add("x3=  " & xiii & "     y3=  " & y3)
		xiv = xiii + x1
		Dim y4 As Single
		y4 = (xiv ^ 3) / (6 * (a ^ 2))
		xiv = Round(xiv, 3)
		y4 = Round(y4, 3)
		List1.Items.Add("x4=  " & xiv & "     y4=  " & y4)
		xv = xiv + x1
		Dim y5 As Single
		y5 = (xv ^ 3) / (6 * (a ^ 2))
		xv = Round(xv, 3)
		y5 = Round(y5, 3)
		List1.Items.Add("x5=  " & xv & "     y5=  " & y5)
		xvi = xv + x1
		Dim y6 As Single
		y6 = (xvi ^ 3) / (6 * (a ^ 2))
		xvi = Round(xvi, 3)
		y6 = Round(y6, 3)
		List1.Items.Add("x6=  " & xvi & "     y6=  " & y6)
		xvii = xvi + x1
		Dim y7 As Single
		y7 = (xvii ^ 3) / (6 * (a ^ 2))
		xvii = Round(xvii, 3)
		y7 = Round(y7, 3)
		List1.Items.Add("x7=  " & xvii & "     y7=  " & y7)
		xviii = xvii + x1
		Dim y8 As Single
		y8 = (xviii ^ 3) / (6 * (a ^ 2))
		xviii = Round(xviii, 3)
		y8 = Round(y8, 3)
		List1.Items.Add("x8=  " & xviii & "     y8=  " & y8)
		Dim xix As Single
		Dim y9 As Single
		xix = xviii + x1
		y9 = (xix ^ 3) / (6 * (a ^ 2))
		xix = Round(xix, 3)
		y9 = Round(y9, 3)
		List1.Items.Add("x9=  " & xix & "     y9=  " & y9)
		Dim xx As Single
		Dim y10 As Single
		xx = xix + x1
		y10 = (xx ^ 3) / (6 * (a ^ 2))
		xx = Round(xx, 3)
		y10 = Round(y10, 3)
		List1.Items.Add("x10=  " & xx & "     y10=  " & y10)
		Dim xxi As Single
		Dim y11 As Single
		xxi = xx + x1
		y11 = (xxi ^ 3) / (6 * (a ^ 2))
		xxi = Round(xxi, 3)
		y11 = Round(y11, 3)
		List1.Items.Add("x11=  " & xxi & "     y11=  " & y11)
		Dim xxii As Single
		Dim y12 As Single
		xxii = xxi + x1
		y12 = (xxii ^ 3) / (6 * (a ^ 2))
		xxii = Round(xxii, 3)
		y12 = Round(y12, 3)
		List1.Items.Add("x12=  " & xxii & "     y12=  " & y12)
		Dim xxiii As Single
		Dim y13 As Single
		xxiii = xxii + x1
		y13 = (xxiii ^ 3) / (6 * (a ^ 2))
		xxiii = Round(xxiii, 3)
		y13 = Round(y13, 3)
		List1.Items.Add("x13=  " & xxiii & "     y13=  " & y13)
		Dim xxiv As Single
		Dim y14 As Single
		xxiv = xxiii + x1
		y14 = (xxiv ^ 3) / (6 * (a ^ 2))
		xxiv = Round(xxiv, 3)
		y14 = Round(y14, 3)
		List1.Items.Add("x14=  " & xxiv & "     y14=  " & y14)
		Dim xxv As Single
		Dim y15 As Single
		xxv = xxiv + x1
		y15 = (xxv ^ 3) / (6 * (a ^ 2))
		xxv = Round(xxv, 3)
		y15 = Round(y15, 3)
		List1.Items.Add("x15=  " & xxv & "     y15=  " & y15)
		' (X0, Y0) is reached from the last curve point using r and tou. With r = 100, tou = 0.3
		' and a last point of (60, 6) it comes to (30.448, 101.534).
		x0 = xxv - r * Sin(tou)
		y0 = y15 + r * Cos(tou)
		x0 = Round(x0, 3)
		y0 = Round(y0, 3)
		List1.Items.Add("X0=  " & x0 & "     Y0=  " & y0)

		' The first branch is the listed points shifted left by T, starting at (-T, 0). The vertex
		' buffer is cleared first so earlier vertices do not join this polyline.
		Call CadApi.CadClearVertices()
		Call CadApi.CadAddVertex(-T, 0, 0)
		Call CadApi.CadAddVertex(x1 - T, y1, 0)
		Call CadApi.CadAddVertex(xii - T, y2, 0)
		Call CadApi.CadAddVertex(xiii - T, y3, 0)
		Call CadApi.CadAddVertex(xiv - T, y4, 0)
		Call CadApi.CadAddVertex(xv - T, y5, 0)
		Call CadApi.CadAddVertex(xvi - T, y6, 0)
		Call CadApi.CadAddVertex(xvii - T, y7, 0)
		Call CadApi.CadAddVertex(xviii - T, y8, 0)
		Call CadApi.CadAddVertex(xix - T, y9, 0)
		Call CadApi.CadAddVertex(xx - T, y10, 0)
		Call CadApi.CadAddVertex(xxi - T, y11, 0)
		Call CadApi.CadAddVertex(xxii - T, y12, 0)
		Call CadApi.CadAddVertex(xxiii - T, y13, 0)
		Call CadApi.CadAddVertex(xxiv - T, y14, 0)
		Call CadApi.CadAddVertex(xxv - T, y15, 0)
		Dim hent As Integer
		hent = CadApi.CadAddPolyline(draw2.hDwg, 0, 0)
		' The buffer is cleared again so the second polyline gets only the vertices added below.
		CadApi.CadClearVertices()

		' Each davaran call is followed by reading rasmeghos1.tx and ty, so the vertex added is
		' whatever those boxes hold after that call. Its inputs are the same points with x negated
		' and shifted right by T, passed along with del. Text that CSng cannot convert jumps to
		' L0.
		Call mdavaran.davaran(T, 0, del, True)
		x = CSng(rasmeghos1.tx.Text)
		y = CSng(rasmeghos1.ty.Text)
		CadApi.CadAddVertex(x, y, 0)

		Call mdavaran.davaran(-x1 + T, y1, del, True)
		x = CSng(rasmeghos1.tx.Text)
		y = CSng(rasmeghos1.ty.Text)
		CadApi.CadAddVertex(x, y, 0)

		Call mdavaran.davaran(-xii + T, y2, del, True)
		x = CSng(rasmeghos1.tx.Text)
		y = CSng(rasmeghos1.ty.Text)
		CadApi.CadAddVertex(x, y, 0)
		Call mdavaran.davaran(-xiii + T, y3, del, True)
		x = CSng(rasmeghos1.tx.Text)
		y = CSng(rasmeghos1.ty.Text)
		CadApi.CadAddVertex(x, y, 0)
		Call mdavaran.davaran(-xiv + T, y4, del, True)

		x = CSng(rasmeghos1.tx.Text)
		y = CSng(rasmeghos1.ty.Text)
		CadApi.CadAddVertex(x, y, 0)
		Call mdavaran.davaran(-xv + T, y5, del, True)
		x = CSng(rasmeghos1.tx.Text)
		y = CSng(rasmeghos1.ty.Text)
		CadApi.CadAddVertex(x, y, 0)
		Call mdavaran.davaran(-xvi + T, y6, del, True)
		x = CSng(rasmeghos1.tx.Text)
		y = CSng(rasmeghos1.ty.Text)
		CadApi.CadAddVertex(x, y, 0)
		Call mdavaran.davaran(-xvii + T, y7, del, True)
		x = CSng(rasmeghos1.tx.Text)
		y = CSng(rasmeghos1.ty.Text)
		CadApi.CadAddVertex(x, y, 0)
		Call mdavaran.davaran(-xviii + T, y8, del, True)
		x = CSng(rasmeghos1.tx.Text)
		y = CSng(rasmeghos1.ty.Text)
		CadApi.CadAddVertex(x, y, 0)
		Call mdavaran.davaran(-xix + T, y9, del, True)
		x = CSng(rasmeghos1.tx.Text)
		y = CSng(rasmeghos1.ty.Text)
		CadApi.CadAddVertex(x, y, 0)
		Call mdavaran.davaran(-xx + T, y10, del, True)
		x = CSng(rasmeghos1.tx.Text)
		y = CSng(rasmeghos1.ty.Text)
		CadApi.CadAddVertex(x, y, 0)
		Call mdavaran.davaran(-xxi + T, y11, del, True)
		x = CSng(rasmeghos1.tx.Text)
		y = CSng(rasmeghos1.ty.Text)
		CadApi.CadAddVertex(x, y, 0)
		Call mdavaran.davaran(-xxii + T, y12, del, True)
		x = CSng(rasmeghos1.tx.Text)
		y = CSng(rasmeghos1.ty.Text)
		CadApi.CadAddVertex(x, y, 0)
		Call mdavaran.davaran(-xxiii + T, y13, del, True)
		x = CSng(rasmeghos1.tx.Text)
		y = CSng(rasmeghos1.ty.Text)
		CadApi.CadAddVertex(x, y, 0)
		Call mdavaran.davaran(-xxiv + T, y14, del, True)
		x = CSng(rasmeghos1.tx.Text)
		y = CSng(rasmeghos1.ty.Text)
		CadApi.CadAddVertex(x, y, 0)
		' After this block, x and y keep the result for the last point; the closing line and the
		' arc below use them as the end of the second branch.
		Call mdavaran.davaran(-xxv + T, y15, del, True)
		x = CSng(rasmeghos1.tx.Text)
		y = CSng(rasmeghos1.ty.Text)
		CadApi.CadAddVertex(x, y, 0)

		hent = CadApi.CadAddPolyline(draw2.hDwg, 0, 0)
		Dim i As String
		' This line joins the end of the first branch to (X0 - T, Y0), and the next joins the end
		' of the second branch to the same point, both in color 3. i holds each returned handle as
		' text, which CInt turns back into a number.
		i = CadApi.CadAddLine(draw2.hDwg, xxv - T, y15, 0, x0 - T, y0, 0)
		CadApi.CadEntityPutColor(CInt(i), 3)
		i = CadApi.CadAddLine(draw2.hDwg, x, y, 0, x0 - T, y0, 0)
		CadApi.CadEntityPutColor(CInt(i), 3)
		' The arc is centered on (X0 - T, Y0) and runs from the first branch's end to the end of
		' the second branch.
		CadApi.CadAddArcCSE(draw2.hDwg, x0 - T, y0, 0, xxv - T, y15, x, y, -1)
		CadApi2.CadUpdate(draw2.hDwg)

' A normal run also falls through to this label; Err.Number is then zero, so a message appears
' only after an error.
L0:
		If Err.Number <> 0 Then MsgBox(Err.Description)

	End Sub
	''' <summary>
	''' This handler validates the inputs, derives the curve parameters into form fields and lists N
	''' points, with N taken from Text2; nothing is drawn.
	''' </summary>
	Private Sub cm16_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cm16.Click
		Dim p, Pk As String
		List1.Items.Clear()
		' Any non-positive entry goes straight to the error message. Val gives 0 for text that
		' does not start with a number, so such text is caught here too.
		If Val(txt1.Text) <= 0 Then GoTo L1
		If Val(txt2.Text) <= 0 Then GoTo L1
		If Val(txt3.Text) <= 0 Then GoTo L1
		If Val(Text2.Text) <= 0 Then GoTo L1
		' From here a failed conversion, such as CShort("12abc") below, ends at the same error
		' message.
		On Error GoTo L1
		r = Val(txt1.Text)
		del = Val(txt2.Text)
		' Degrees to radians: 0.017453292 is pi/180, so del = 90 gives delr of about 1.5708.
		delr = del * 0.017453292F
		Ls1 = (Val(txt3.Text) ^ 3) / (28 * r)
		Ls2 = 13.65 * Val(txt3.Text()) * Val(txt4.Text())
		' Ls is the larger of the two candidates: with Ls1 = 77.14 and Ls2 = 40, Ls becomes 77.14.
		If Ls1 >= Ls2 Then
			Ls = Ls1
		Else
			Ls = Ls2
		End If
		' With r = 100 and Ls = 60: DR = 3600/2400 = 1.5, A = sqrt(6000) is about 77.46, tou =
		' 60/200 = 0.3, and T is t1 plus 30.
		DR = (Ls ^ 2) / (24 * r)
		t1 = (r + DR) * Tan(delr / 2)
		T = t1 + Ls / 2
		a = (r * Ls) ^ 0.5
		tou = Ls / (2 * r)
		' Rounding happens only after every value is derived, so t1, T and A are computed from the
		' unrounded Ls and DR; the rounded values stay in the fields.
		Ls = Round(Ls, 3)
		DR = Round(DR, 3)
		t1 = Round(t1, 3)
		T = Round(T, 3)
		a = Round(a, 3)
		tou = Round(tou, 3)

		List1.Items.Add("Name=  " & Text1.Text)
		List1.Items.Add("R=Rmin=  " & txt1.Text)
		List1.Items.Add("Delta=  " & txt2.Text)
		List1.Items.Add("Ls=  " & Ls)
		List1.Items.Add("Delta R =  " & DR)
		List1.Items.Add("t=  " & t1)
		List1.Items.Add("T=  " & T)
		List1.Items.Add("A=  " & a)
		List1.Items.Add("tou =  " & tou)

		' A value that passes the Val check but is not a whole-number string, such as "12abc",
		' makes CShort fail and jumps to L1.
		N = CShort(Text2.Text)
		li = Ls / N
		x1 = li
		y1 = (x1 ^ 3) / (6 * (a ^ 2))
		x1 = Round(x1, 3)
		y1 = Round(y1, 3)

		List1.Items.Add("x1=  " & x1 & "     y1=" & y1)
		yi = y1
		For k = 2 To N
			' (k - k) is always zero, so each pass adds the rounded step x1 to the previous
			' rounded x, as the fixed-count handlers do.
			li = li + x1 + (k - k)
			yi = (li ^ 3) / (6 * (a ^ 2))
			li = Round(li, 3)
			yi = Round(yi, 3)
			List1.Items.Add("x" & k & "=  " & li & "     y" & k & "=  " & yi)
		Next k
		' After the loop, li and yi hold the last point. If N is 1 the loop does not run, and they
		' keep Ls and y1.
		x0 = li - r * Sin(tou)
		y0 = yi + r * Cos(tou)
		x0 = Round(x0, 3)
		y0 = Round(y0, 3)
		List1.Items.Add("X0=  " & x0 & "     Y0=  " & y0)
		' The jump past the L1 block means a successful run shows no message.
		GoTo L2
L1:
		' The message language follows main.ttt1: exactly "English" picks the English text, and
		' anything else picks the other one.
		If main.ttt1.Text = "English" Then
			p = MsgBox(" Please Enter Correct Data", 16, "Error")
		Else
			p = MsgBox(" لطفا مقادير خواسته شده را درست وارد کنيد", 16, "خطا")
		End If
		Exit Sub
L2:
	End Sub
	''' <summary>
	''' This works like the fifteen-point handler but with three points, so each branch is a
	''' three-segment polyline ending at x3.
	''' </summary>
	Private Sub cm3_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cm3.Click
		Dim p, Pk As String
		Dim x, y As Single
		Call cm0_Click(cm0, New System.EventArgs())
		If refused Then Exit Sub
		On Error GoTo L0

		List1.Items.Add("Name=  " & Text1.Text)
		List1.Items.Add("R=Rmin=  " & txt1.Text)
		List1.Items.Add("Delta=  " & txt2.Text)
		List1.Items.Add("Ls=  " & Ls)
		List1.Items.Add("Delta R =  " & DR)
		List1.Items.Add("t=  " & t1)
		List1.Items.Add("T=  " & T)
		List1.Items.Add("A=  " & a)
		List1.Items.Add("tou =  " & tou)
		N = 3
		Dim xi, xii As Single
		Dim xiii As Single
		' With Ls = 60 the step is 20, so the points lie at x = 20, 40 and 60, and with A = 77.46
		' the last y is about 6.
		xi = Ls / N
		x1 = xi
		y1 = (x1 ^ 3) / (6 * (a ^ 2))
		x1 = Round(x1, 3)
		y1 = Round(y1, 3)
		List1.Items.Add("x1=  " & x1 & "     y1=" & y1)
		xii = xi + x1
		Dim y2 As Single
		y2 = (xii ^ 3) / (6 * (a ^ 2))
		xii = Round(xii, 3)
		y2 = Round(y2, 3)
		List1.Items.Add("x2=  " & xii & "     y2=  " & y2)
		xiii = xii + x1
		Dim y3 As Single
		y3 = (xiii ^ 3) / (6 * (a ^ 2))
		xiii = Round(xiii, 3)
		y3 = Round(y3, 3)
		List1.Items.Add("x3=  " & xiii & "     y3=  " & y3)

		x0 = xiii - r * Sin(tou)
		y0 = y3 + r * Cos(tou)
		x0 = Round(x0, 3)
		y0 = Round(y0, 3)
		List1.Items.Add("X0=  " & x0 & "     Y0=  " & y0)
		Call CadApi.CadClearVertices()
		Call CadApi.CadAddVertex(-T, 0, 0)
		Call CadApi.CadAddVertex(x1 - T, y1, 0)
		Call CadApi.CadAddVertex(xii - T, y2, 0)
		Call CadApi.CadAddVertex(xiii - T, y3, 0)
		Dim hent As Integer
		hent = CadApi.CadAddPolyline(draw2.hDwg, 0, 0)
		CadApi.CadClearVertices()

		Call mdavaran.davaran(T, 0, del, True)
		x = CSng(rasmeghos1.tx.Text)
		y = CSng(rasmeghos1.ty.Text)
		CadApi.CadAddVertex(x, y, 0)

		Call mdavaran.davaran(-x1 + T, y1, del, True)
		x = CSng(rasmeghos1.tx.Text)
		y = CSng(rasmeghos1.ty.Text)
		CadApi.CadAddVertex(x, y, 0)

		Call mdavaran.davaran(-xii + T, y2, del, True)
		x = CSng(rasmeghos1.tx.Text)
		y = CSng(rasmeghos1.ty.Text)
		CadApi.CadAddVertex(x, y, 0)

		Call mdavaran.davaran(-xiii + T, y3, del, True)
		x = CSng(rasmeghos1.tx.Text)
		y = CSng(rasmeghos1.ty.Text)
		CadApi.CadAddVertex(x, y, 0)

		hent = CadApi.CadAddPolyline(draw2.hDwg, 0, 0)

		Dim i As String
		i = CadApi.CadAddLine(draw2.hDwg, xiii - T, y3, 0, x0 - T, y0, 0)
		CadApi.CadEntityPutColor(CInt(i), 3)
		i = CadApi.CadAddLine(draw2.hDwg, x, y, 0, x0 - T, y0, 0)
		CadApi.CadEntityPutColor(CInt(i), 3)
		CadApi.CadAddArcCSE(draw2.hDwg, x0 - T, y0, 0, xiii - T, y3, x, y, -1)

		CadApi2.CadUpdate(draw2.hDwg)
L0:
		If Err.Number <> 0 Then MsgBox(Err.Description)
	End Sub
End Class
