' Finds where two connected straight segments cross four reference lines, and writes each
' crossing's coordinates into text boxes on mokhtasat1. The first segment runs from (0, hajm.txt5)
' to (-t1, t2), and the second runs from (-t1, t2) to (-t3, t4). Each reference line is given by a
' point and a slope equal to the tangent of an angle in radians, or by a slope of zero. Both
' routines work through the same shared variables (x01..y03, m1, m2, X, Y). When both find a
' crossing for the same reference line, the routine run later overwrites the result and its 0/1
' flag.
#Region "Imports"

Imports System.Math

#End Region

Partial Module halat
	''' <summary>
	''' Segment one's slope comes from its two endpoints. The four tests below reuse it and change
	''' only the reference line.
	''' </summary>
	Sub minc01()
		x01 = 0
		y01 = Val(hajm.txt5.Text)
		x03 = -Val(hajm.t1.Text)
		y03 = Val(hajm.t2.Text)
		m1 = (Val(hajm.t2.Text) - Val(hajm.txt5.Text)) / (-Val(hajm.t1.Text) - 0)
		x02 = Val(mokhtasat1.txt5.Text)
		y02 = Val(mokhtasat1.txt6.Text)
		m2 = Tan(Val(mokhtasat1.txt39.Text))
		' Parallel lines never meet, so only this reference line is skipped.
		If (m1 <> m2) Then
		' This solves y01+m1(x-x01) = y02+m2(x-x02). For example, y = 2 + x (m1 = 1) against the
		' flat line y = 1 (m2 = 0) gives X = (2-1)/(0-1) = -1 and Y = 2 - 1 = 1.
		X = ((y01 - y02 - (m1 * (x01)) + (m2 * x02)) / (m2 - m1))
		Y = ((y01 - (m1 * (x01))) + (m1 * X))
		' A crossing counts only if it lies between the reference point and x = 0, and also within
		' the segment's x range [x03, x01].
		If (((X > x02) And (X < 0))) Then
			If (((X >= x03) And (X <= x01))) Then mokhtasat1.txt47.Text = X : mokhtasat1.txt48.Text = Y : mokhtasat1.txt47h.Text = 0
		End If
		End If
		x02 = Val(mokhtasat1.txt5.Text)
		y02 = Val(mokhtasat1.txt6.Text)
		m2 = Tan(Val(mokhtasat1.txt35.Text))
		If (m1 <> m2) Then
		X = ((y01 - y02 - (m1 * (x01)) + (m2 * x02)) / (m2 - m1))
		Y = ((y01 - (m1 * (x01))) + (m1 * X))
		If (X < Val(mokhtasat1.txt5.Text)) Then
			If ((X >= x03) And (X <= x01)) Then mokhtasat1.txt41.Text = X : mokhtasat1.txt42.Text = Y : mokhtasat1.txt41h.Text = 0
		End If
		End If
		x02 = Val(mokhtasat1.txt9.Text)
		y02 = Val(mokhtasat1.txt10.Text)
		' This reference line is horizontal through (txt9, txt10), limited on the right by txt7.
		m2 = 0
		If (m1 <> m2) Then
		X = ((y01 - y02 - (m1 * (x01)) + (m2 * x02)) / (m2 - m1))
		Y = ((y01 - (m1 * (x01))) + (m1 * X))
		If (((X > x02) And (X < Val(mokhtasat1.txt7.Text)))) Then
			If (((X >= x03) And (X <= x01))) Then mokhtasat1.txt45.Text = X : mokhtasat1.txt46.Text = Y : mokhtasat1.txt45h.Text = 0
		End If
		End If
		x02 = Val(mokhtasat1.txt9.Text)
		y02 = Val(mokhtasat1.txt10.Text)
		m2 = Tan(Val(mokhtasat1.txt37.Text))
		' This is the last test, so exiting here only skips this reference line.
		If (m1 = m2) Then Exit Sub
		X = ((y01 - y02 - (m1 * (x01)) + (m2 * x02)) / (m2 - m1))
		Y = ((y01 - (m1 * (x01))) + (m1 * X))
		If (X < Val(mokhtasat1.txt9.Text)) Then
			If (((X >= x03) And (X <= x01))) Then mokhtasat1.txt43.Text = X : mokhtasat1.txt44.Text = Y : mokhtasat1.txt43h.Text = 0
		End If

	End Sub

	''' <summary>
	''' This runs the same four tests for segment two and flags any crossing it writes with 1.
	''' </summary>
	Sub minc02()
		' Any runtime error ends the routine at once, and values already written stay in place.
		On Error GoTo exit1
		x01 = -Val(hajm.t1.Text)
		y01 = Val(hajm.t2.Text)
		x03 = -Val(hajm.t3.Text)
		y03 = Val(hajm.t4.Text)
		m1 = (y03 - y01) / (x03 - x01)
		x02 = Val(mokhtasat1.txt5.Text)
		y02 = Val(mokhtasat1.txt6.Text)
		m2 = Tan(Val(mokhtasat1.txt39.Text))
		If (m1 <> m2) Then
		X = ((y01 - y02 - (m1 * (x01)) + (m2 * x02)) / (m2 - m1))
		Y = ((y01 - (m1 * (x01))) + (m1 * X))
		If (((X > x02) And (X < 0))) Then
			If (((X >= x03) And (X <= x01))) Then mokhtasat1.txt47.Text = X : mokhtasat1.txt48.Text = Y : mokhtasat1.txt47h.Text = 1
		End If
		End If
		x02 = Val(mokhtasat1.txt5.Text)
		y02 = Val(mokhtasat1.txt6.Text)
		m2 = Tan(Val(mokhtasat1.txt35.Text))

		If (m1 <> m2) Then
		X = ((y01 - y02 - (m1 * (x01)) + (m2 * x02)) / (m2 - m1))
		Y = ((y01 - (m1 * (x01))) + (m1 * X))
		If (X < Val(mokhtasat1.txt5.Text)) Then
			If ((X >= x03) And (X <= x01)) Then mokhtasat1.txt41.Text = X : mokhtasat1.txt42.Text = Y : mokhtasat1.txt41h.Text = 1
		End If
		End If
		x02 = Val(mokhtasat1.txt9.Text)
		y02 = Val(mokhtasat1.txt10.Text)
		m2 = 0
		If (m1 <> m2) Then
		X = ((y01 - y02 - (m1 * (x01)) + (m2 * x02)) / (m2 - m1))
		Y = ((y01 - (m1 * (x01))) + (m1 * X))
		If (((X > x02) And (X < Val(mokhtasat1.txt7.Text)))) Then
			If (((X >= x03) And (X <= x01))) Then mokhtasat1.txt45.Text = X : mokhtasat1.txt46.Text = Y : mokhtasat1.txt45h.Text = 1
		End If
		End If
		x02 = Val(mokhtasat1.txt9.Text)
		y02 = Val(mokhtasat1.txt10.Text)
		m2 = Tan(Val(mokhtasat1.txt37.Text))
		If (m1 = m2) Then Exit Sub
		X = ((y01 - y02 - (m1 * (x01)) + (m2 * x02)) / (m2 - m1))
		Y = ((y01 - (m1 * (x01))) + (m1 * X))
		If (X < Val(mokhtasat1.txt9.Text)) Then
			If (((X >= x03) And (X <= x01))) Then mokhtasat1.txt43.Text = X : mokhtasat1.txt44.Text = Y : mokhtasat1.txt43h.Text = 1
		End If
exit1:
	End Sub

End Module
