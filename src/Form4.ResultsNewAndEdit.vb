' Shows the results from three input panels and edits their saved records. Command10 lists values
' held outside these handlers. Command11 and Command12 compute R1, R2, Delta1, Delta2, T1 and T2
' from their panel's text boxes, run another button's handler first, then fill formlist's grid and
' list with the same labelled rows. Command33 and Command333 rewrite a record file, replacing the
' record whose first field equals the entered name. They then call their panel's reset handler and
' activation.
Option Strict Off
Option Explicit On
Partial Friend Class Form4
	Inherits System.Windows.Forms.Form

#Region "Windows Form Designer generated code "
#End Region

	''' <summary>
	''' Command1's handler runs first, and only then are R1, R2, del, del1, del2, t1, t2, l1, l2,
	''' t11 and t22 read. None of these are declared here, so they are values kept outside this
	''' method.
	''' </summary>
	Private Sub Command10_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command10.Click
		Call Command1_Click(Command1, New System.EventArgs())
		formlist.Show()
		formlist.List1.Items.Clear()


		' Unchecked fills a 9-row grid. Checked uses 13 rows and also shows L1, L2, t1 and t2.
		If chk1.CheckState = System.Windows.Forms.CheckState.Unchecked Then
			With formlist.msf1
				.Cols = 2
				.Rows = 9
				.Clear()

				.Row = 0 : .Col = 0 : .Text = "Name"
				.Row = 0 : .Col = 1 : .Text = Text1.Text
				.Row = 1 : .Col = 0 : .Text = "R1=Rmin="
				.Row = 1 : .Col = 1 : .Text = CStr(R1)
				.Row = 2 : .Col = 0 : .Text = "R2"
				.Row = 2 : .Col = 1 : .Text = CStr(R2)
				.Row = 3 : .Col = 0 : .Text = "R2/R1"
				' R2/R1 is rounded to two places for display, e.g. R1 = 100 and R2 = 150 give 1.5.
				.Row = 3 : .Col = 1 : .Text = CStr(System.Math.Round(R2 / R1, 2))
				.Row = 4 : .Col = 0 : .Text = "Delta"
				.Row = 4 : .Col = 1 : .Text = CStr(del)
				.Row = 5 : .Col = 0 : .Text = "Delta1"
				.Row = 5 : .Col = 1 : .Text = CStr(del1)
				.Row = 6 : .Col = 0 : .Text = "Delta2"
				.Row = 6 : .Col = 1 : .Text = CStr(del2)
				.Row = 7 : .Col = 0 : .Text = "T1"
				.Row = 7 : .Col = 1 : .Text = CStr(t1)
				.Row = 8 : .Col = 0 : .Text = "T2"
				.Row = 8 : .Col = 1 : .Text = CStr(t2)

			End With

			' The list repeats the grid rows as "label=  value" lines, so both views must be kept
			' in step when a row is added.
			formlist.List1.Items.Add("Name=  " & Text1.Text)
			formlist.List1.Items.Add("R1=Rmin=  " & CStr(R1))
			formlist.List1.Items.Add("R2=  " & CStr(R2))
			formlist.List1.Items.Add("R2/R1=  " & CStr(System.Math.Round(R2 / R1, 2)))
			formlist.List1.Items.Add("Delta(degree)=  " & CStr(del))
			formlist.List1.Items.Add("Delta1(degree)=  " & CStr(del1))
			formlist.List1.Items.Add("Delta2(degree)=  " & CStr(del2))
			formlist.List1.Items.Add("T1=  " & CStr(t1))
			formlist.List1.Items.Add("T2=  " & CStr(t2))





		Else

			With formlist.msf1
				.Cols = 2 : .Rows = 13
				.Clear()

				.Row = 0 : .Col = 0 : .Text = "Name"
				.Row = 0 : .Col = 1 : .Text = Text1.Text
				.Row = 1 : .Col = 0 : .Text = "R1=Rmin="
				.Row = 1 : .Col = 1 : .Text = CStr(R1)
				.Row = 2 : .Col = 0 : .Text = "R2"
				.Row = 2 : .Col = 1 : .Text = CStr(R2)
				.Row = 3 : .Col = 0 : .Text = "R2/R1"
				.Row = 3 : .Col = 1 : .Text = CStr(System.Math.Round(R2 / R1, 2))
				.Row = 4 : .Col = 0 : .Text = "Delta"
				.Row = 4 : .Col = 1 : .Text = CStr(del)
				.Row = 5 : .Col = 0 : .Text = "Delta1"
				.Row = 5 : .Col = 1 : .Text = CStr(del1)
				.Row = 6 : .Col = 0 : .Text = "Delta2"
				.Row = 6 : .Col = 1 : .Text = CStr(del2)
				.Row = 7 : .Col = 0 : .Text = "T1"
				.Row = 7 : .Col = 1 : .Text = CStr(t1)
				.Row = 8 : .Col = 0 : .Text = "T2"
				.Row = 8 : .Col = 1 : .Text = CStr(t2)

				' The four extra rows follow the nine shared rows, which is why the grid grows
				' from 9 to 13 rows.
				.Row = 9 : .Col = 0 : .Text = "L1"
				.Row = 9 : .Col = 1 : .Text = CStr(l1)
				.Row = 10 : .Col = 0 : .Text = "L2"
				.Row = 10 : .Col = 1 : .Text = CStr(l2)
				.Row = 11 : .Col = 0 : .Text = "t1"
				.Row = 11 : .Col = 1 : .Text = CStr(t11)
				.Row = 12 : .Col = 0 : .Text = "t2"
				.Row = 12 : .Col = 1 : .Text = CStr(t22)

			End With


			formlist.List1.Items.Add("Name=  " & Text1.Text)
			formlist.List1.Items.Add("R1=Rmin=  " & CStr(R1))
			formlist.List1.Items.Add("R2=  " & CStr(R2))
			formlist.List1.Items.Add("R2/R1=  " & CStr(System.Math.Round(R2 / R1, 2)))
			formlist.List1.Items.Add("Delta(degree)=  " & CStr(del))
			formlist.List1.Items.Add("Delta1=  " & CStr(del1))
			formlist.List1.Items.Add("Delta2=  " & CStr(del2))
			formlist.List1.Items.Add("T1=  " & CStr(t1))
			formlist.List1.Items.Add("T2=  " & CStr(t2))
			formlist.List1.Items.Add("L1=  " & l1)
			formlist.List1.Items.Add("L2=  " & l2)
			formlist.List1.Items.Add("t1=  " & t11)
			formlist.List1.Items.Add("t2=  " & CStr(t22))


		End If


	End Sub

	Private Sub Command11_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command11.Click
		'''بازگشت از بالا
		On Error GoTo L1
		' Every runtime error and any non-positive input jumps to the end of the method, so the
		' user sees no message and formlist is left unchanged.
		If Val(txt31.Text) <= 0 Or Val(txt32.Text) <= 0 Or Val(txt33.Text) <= 0 Or Val(txt34.Text) <= 0 Then GoTo L1
		Dim t2 As Single
		Dim t3 As Single
		Dim t4 As Single
		Dim t5 As Single
		Dim t As Single
		Dim u As Single
		Dim tetax As Single
		Dim teta As Single
		Dim delta As Single
		Dim delta2 As Single

		Dim h As Single


		delta = CSng(Val(txt32.Text))

		t = delta * 0.01745329
		t2 = CSng(Val(txt33.Text))
		t3 = CSng(Val(txt34.Text))


		t5 = CSng(Val(txt31.Text))
		u = t5
		h = 0

10:
		' Searches for Delta1 by stepping the angle tetax up from 0 in 0.01 radian steps. The
		' search stops at the first step whose computed T1 (t4) lies within 1 of the entered T1
		' (t2).
		tetax = 0

15:
		' The search also ends, with nothing shown, once tetax passes Delta. For Delta = 30
		' degrees (t ≈ 0.5236), this happens after 53 steps, so the 500-step cap only matters
		' above about 286 degrees.
		If tetax > t Then GoTo L1
		tetax = tetax + 0.01

		h = h + 1

		t4 = (u * (1 - System.Math.Cos(t)) + ((t3 * System.Math.Sin(t) - (u * (1 - System.Math.Cos(tetax)))) / (1 - System.Math.Cos(t) + (System.Math.Cos(tetax) - 1)) - u) * (1 - System.Math.Cos(t - tetax))) / System.Math.Sin(t)

		If (Val(t4) >= (Val(t2) - 1)) And (Val(t4) <= (Val(t2) + 1)) Then GoTo L2

		If h < 500 Then GoTo 15
		If h >= 500 Then GoTo L1
L2:

		' R2 uses the same expression that appears inside the T1 formula, evaluated at the
		' matching angle.
		t5 = (t3 * System.Math.Sin(t) - u * (1 - System.Math.Cos(tetax))) / (1 - System.Math.Cos(t) + (System.Math.Cos(tetax) - 1))
		teta = tetax / 0.01745329

		' Delta2 is the remainder of the total angle, e.g. Delta = 50 and Delta1 = 20 give 30.
		delta2 = delta - teta

		' All values are rounded to three places only after the search, so the rounding does not
		' affect the match test.
		u = CSng(System.Math.Round(u, 3))
		t5 = CSng(System.Math.Round(t5, 3))


		t2 = CSng(System.Math.Round(t2, 3))
		t3 = CSng(System.Math.Round(t3, 3))
		teta = CSng(System.Math.Round(teta, 3))
		delta2 = CSng(System.Math.Round(delta2, 3))
		t4 = CSng(System.Math.Round(t4, 3))


		' Command6's handler runs before the results are written.
		Call Command6_Click(Command6, New System.EventArgs())
		formlist.Show()

		With formlist.msf1
			.Clear()
			.Cols = 2
			.Rows = 9
			.Clear()
			.Row = 0 : .Col = 0 : .Text = "Name"
			.Row = 0 : .Col = 1 : .Text = txt35.Text
			.Row = 1 : .Col = 0 : .Text = "R1=Rmin="
			.Row = 1 : .Col = 1 : .Text = CStr(u)
			.Row = 2 : .Col = 0 : .Text = "R2"
			.Row = 2 : .Col = 1 : .Text = CStr(t5)
			.Row = 3 : .Col = 0 : .Text = "R2/R1"
			' T2 is shown as the entered value t3, while T1 is the computed t4, not the entered
			' target.
			.Row = 3 : .Col = 1 : .Text = CStr(System.Math.Round(t5 / u, 2))
			.Row = 4 : .Col = 0 : .Text = "Delta"
			.Row = 4 : .Col = 1 : .Text = CStr(delta)
			.Row = 5 : .Col = 0 : .Text = "Delta1"
			.Row = 5 : .Col = 1 : .Text = CStr(teta)
			.Row = 6 : .Col = 0 : .Text = "Delta2"
			.Row = 6 : .Col = 1 : .Text = CStr(delta2)
			.Row = 7 : .Col = 0 : .Text = "T1"
			.Row = 7 : .Col = 1 : .Text = CStr(t4)
			.Row = 8 : .Col = 0 : .Text = "T2"
			.Row = 8 : .Col = 1 : .Text = CStr(t3)

		End With

		formlist.List1.Items.Clear()
		With formlist.List1
			.Items.Clear()
			.Items.Add("Name= " & txt35.Text)
			.Items.Add("R1=Rmin= " & CStr(u))
			.Items.Add("R2= " & CStr(t5))
			.Items.Add("R2/R1=  " & CStr(System.Math.Round(t5 / u, 2)))
			.Items.Add("Delta(degree)= " & CStr(delta))
			.Items.Add("Delta1(degree)= " & CStr(teta))
			.Items.Add("Delta2(degree)= " & CStr(delta2))
			.Items.Add("T1= " & CStr(t4))
			.Items.Add("T2= " & CStr(t3))


		End With

L1:
555:
	End Sub

	Private Sub Command12_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command12.Click

		'''بازگشت از بالا
		On Error GoTo L1
		' The two partial angles must add up to the total Delta as decimal values, e.g. 20 + 30 = 50.
		' Otherwise nothing is computed or shown.
		If CDec(Val(txt23.Text)) + CDec(Val(txt24.Text)) <> CDec(Val(txt22.Text)) Then Exit Sub
		''اگرانحراف زاویه ای درنظرمنفی بود آنگاه  
		If Val(txt21.Text) <= 0 Or Val(txt22.Text) <= 0 Or Val(txt23.Text) < 0 Or Val(txt24.Text) < 0 Then GoTo L1
		On Error GoTo L1
''''''        تعریف متغیر های   فازر        '''''''''''''''
		'    تعریف رادیوس  فازر
		'    تعریف  الف  بدون دلتا
		'    تعریف  الف 1
		'    تعریف  الف 2
		'    تعریف   دلتا0   کل
		'    تعریف   دلتا 1

		Dim R1 As Single
		' These locals hide the outer R1, R2, del, del1 and del2 that Command10 displays, so this
		' method does not change those values.
		Dim del1 As Single
		Dim del2 As Single
		Dim del0 As Single

		Dim del As Single
		Dim del01 As Single
		Dim del02 As Single
		Dim del1A As Single
		Dim del2A As Single

		Dim R2 As Single

		' Val reads the leading number from the text and gives 0 when there is none, which is why
		' the checks above compare against 0.
		R1 = CSng(Val(txt21.Text))
		del = CSng(Val(txt22.Text))
		del01 = CSng(Val(txt23.Text))
		del02 = CSng(Val(txt24.Text))
		';;;;;;;;;;;;   تعریف  روابط   ;;;;;;;;;;;;;;;;;;;;

		del0 = del * 0.01745329
		del1 = del01 * 0.01745329
		del2 = del02 * 0.01745329

		'''calculate     R2

		R2 = R1 / del01 * del02

		'''END CALCULATION

		'''calculate   del1a
		'''calculate   del2a

		del1A = (R1 * (1 - System.Math.Cos(del0)) + (R2 - R1) * (1 - System.Math.Cos(del2))) / System.Math.Sin(del0)
		del2A = (R2 * (1 - System.Math.Cos(del0)) - (R2 - R1) * (1 - System.Math.Cos(del1))) / System.Math.Sin(del0)


		'''roundness
		R1 = CSng(System.Math.Round(R1, 3))
		R2 = CSng(System.Math.Round(R2, 3))
		del1A = CSng(System.Math.Round(del1A, 3))
		del2A = CSng(System.Math.Round(del2A, 3))

		' Command5's handler runs before the results are written.
		Call Command5_Click(Command5, New System.EventArgs())


		formlist.Show()


		With formlist.msf1
			.Clear()
			.Cols = 2
			.Rows = 9
			.Clear()
			.Row = 0 : .Col = 0 : .Text = "Name"
			.Row = 0 : .Col = 1 : .Text = txt25.Text
			.Row = 1 : .Col = 0 : .Text = "R1=Rmin="
			.Row = 1 : .Col = 1 : .Text = CStr(R1)
			.Row = 2 : .Col = 0 : .Text = "R2"
			.Row = 2 : .Col = 1 : .Text = CStr(R2)
			.Row = 3 : .Col = 0 : .Text = "R2/R1"
			.Row = 3 : .Col = 1 : .Text = CStr(System.Math.Round(R2 / R1, 2))
			.Row = 4 : .Col = 0 : .Text = "Delta"
			.Row = 4 : .Col = 1 : .Text = CStr(del)
			.Row = 5 : .Col = 0 : .Text = "Delta1"
			.Row = 5 : .Col = 1 : .Text = CStr(del01)
			.Row = 6 : .Col = 0 : .Text = "Delta2"
			.Row = 6 : .Col = 1 : .Text = CStr(del02)
			.Row = 7 : .Col = 0 : .Text = "T1"
			.Row = 7 : .Col = 1 : .Text = CStr(del1A)
			.Row = 8 : .Col = 0 : .Text = "T2"
			.Row = 8 : .Col = 1 : .Text = CStr(del2A)

		End With

		formlist.List1.Items.Clear()
		With formlist.List1
			.Items.Clear()
			.Items.Add("Name= " & txt25.Text)
			.Items.Add("R1=Rmin= " & CStr(R1))
			.Items.Add("R2= " & CStr(R2))
			.Items.Add("R2/R1=  " & CStr(System.Math.Round(R2 / R1, 2)))
			.Items.Add("Delta(degree)= " & CStr(del))
			.Items.Add("Delta1(degree)= " & CStr(del01))
			.Items.Add("Delta2(degree)= " & CStr(del02))
			.Items.Add("T1= " & CStr(del1A))
			.Items.Add("T2= " & CStr(del2A))


		End With


		' Without this exit, the successful path would fall through into the error label. It still
		' ends the same way, because the label holds no code.
		Exit Sub
L1:
444:

	End Sub

	Private Sub Command2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command2.Click
		Close()
	End Sub

	Private Sub Command22_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command22.Click
		' Returns the first panel to its starting state: Command8 is enabled, the save and related
		' buttons are disabled, and the inputs are cleared. Text2 is also cleared by the other two
		' reset handlers.
		Command8.Enabled = True
		Command33.Enabled = False
		Command99.Enabled = False
		Button1.Enabled = False
		txt1.Text = ""
		txt2.Text = ""
		Text1.Text = ""
		Text2.Text = ""

	End Sub

	Private Sub Command222_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command222.Click
		Command88.Enabled = True
		Command333.Enabled = False
		Command999.Enabled = False
		Button2.Enabled = False
		txt31.Text = ""
		txt32.Text = ""
		txt33.Text = ""
		txt34.Text = ""
		txt35.Text = ""
		Text2.Text = ""

	End Sub

	Private Sub Command2222_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command2222.Click
		Command888.Enabled = True
		Command3333.Enabled = False
		Command9999.Enabled = False
		Button3.Enabled = False
		txt21.Text = ""
		txt22.Text = ""
		txt23.Text = ""
		txt24.Text = ""
		txt25.Text = ""
		Text2.Text = ""

	End Sub

	Private Sub Command3_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command3.Click
		Close()
	End Sub

	''' <summary>
	''' The m1 to m5 buffers are cleared first so that values from an earlier edit are not carried
	''' into this read.
	''' </summary>
	Private Sub Command33_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command33.Click
		m1 = ""
		m2 = ""
		m3 = ""

		m4 = ""
		m5 = ""

		Dim U As Short
		U = FreeFile()

		' Each record is read as five fields. The output goes to a temporary file named after the
		' original path, using the fixed file number 2.
		FileOpen(U, tmasir1.Text, OpenMode.Input)

		FileOpen(2, tmasir1.Text & "sytalin1.jpg", OpenMode.Output)

		Do While Not EOF(U)
			Input(U, m1)
			Input(U, m2)
			Input(U, m3)

			Input(U, m4)
			Input(U, m5)

			' The matching record is rewritten from the form's fields, one field per line, while
			' other records are copied as one comma-separated line. Input reads both layouts back
			' as separate fields.
			If Text1.Text = m1 Then
				WriteLine(2, Text1.Text)
				WriteLine(2, txt1.Text)
				WriteLine(2, txt2.Text)
				WriteLine(2, txt3.Text)

				WriteLine(2, Text2.Text)
			Else
				WriteLine(2, m1, m2, m3, m4, m5)
			End If
		Loop

		' FileClose with no argument closes every open file, including U. The original is closed
		' before it is deleted and replaced by the temporary file.
		FileClose()
		FileClose(2)


		' An opened project leaves the file hidden, and Kill skips hidden files.
		SetAttr(tmasir1.Text, FileAttribute.Normal)
		Kill(tmasir1.Text)

		Rename(tmasir1.Text & "sytalin1.jpg", tmasir1.Text)

		' The panel's reset handler runs after the file has been replaced, so the inputs are
		' cleared only once the edit is saved.
		Call Command22_Click(Command22, New System.EventArgs())

		FileClose()

		Call activation()

	End Sub

	Private Sub Command333_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command333.Click
		m1 = ""
		m2 = ""
		m3 = ""

		m4 = ""
		m5 = ""

		Dim U As Short
		U = FreeFile()

		' This panel's records have six fields, m1 to m6, so the read loop and the copy of
		' non-matching records both handle six values.
		FileOpen(U, tmasir2.Text, OpenMode.Input)

		FileOpen(2, tmasir2.Text & "sytalin1.jpg", OpenMode.Output)

		Do While Not EOF(U)
			Input(U, m1)
			Input(U, m2)
			Input(U, m3)

			Input(U, m4)
			Input(U, m5)
			Input(U, m6)

			' The record is matched on the name in txt35. Its replacement writes the name, the
			' four inputs and Text2.
			If txt35.Text = m1 Then
				WriteLine(2, txt35.Text)
				WriteLine(2, txt31.Text)
				WriteLine(2, txt32.Text)
				WriteLine(2, txt33.Text)
				WriteLine(2, txt34.Text)

				WriteLine(2, Text2.Text)
			Else
				WriteLine(2, m1, m2, m3, m4, m5, m6)

			End If
		Loop

		FileClose()
		FileClose(2)


		' An opened project leaves the file hidden, and Kill skips hidden files.
		SetAttr(tmasir2.Text, FileAttribute.Normal)
		Kill(tmasir2.Text)

		Rename(tmasir2.Text & "sytalin1.jpg", tmasir2.Text)

		' The reset handler for this panel clears txt31 to txt35 and Text2 and re-enables
		' Command88.
		Call Command222_Click(Command222, New System.EventArgs())

		FileClose()

		Call activation()

	End Sub

End Class
