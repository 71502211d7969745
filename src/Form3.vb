' Computes and stores simple circular curve elements from a radius and a deflection angle, and can
' sketch the curve in a CAD drawing window. Curve records live in a text file whose path is kept
' in tmasir1. Each record is four quoted fields: name, radius, angle and the txt4 value. They are
' written with WriteLine and read back four at a time with Input. Picking a name loads its record
' into the text boxes through txt3's TextChanged handler and then runs the calculation in cmd2,
' whose results stay in form fields that the list, grid and drawing routines reuse. Save, update
' and delete change the file, then refresh the name list and clear the inputs.
Imports System.Math

Friend Class Form3
	Inherits System.Windows.Forms.Form
	Dim KMB As Single
	Dim KMA As Single
	''' <summary>
	''' BI, L, T, c and m hold the last results of cmd2 rounded to three decimals; r and Delta hold
	''' its inputs, with Delta in degrees except right after Button1 runs.
	''' </summary>
	Dim BI As Single
	Dim L As Single
	Dim T As Single
	Dim c As Single
	Dim m As Single
	Dim KMP As Single
	Dim r As Single
	Dim Delta As Single
	''' <summary>
	''' Single-precision pi used for the degree-to-radian conversions in cmd2; the drawing routines
	''' use Math.PI instead.
	''' </summary>
	Const pi As Single = 3.1415927
	''' <summary>
	''' Curve name copied from txt3 when cmd2 runs, so listed results carry the name they were
	''' computed with.
	''' </summary>
	Dim na As String

	Private Sub Combo1_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)

	End Sub
	Private Sub Command3_Click()
		com1Open.ShowDialog()
		fopen.rtb1.LoadFile(com1Open.FileName)
		fopen.Show()
	End Sub

	Public Sub ex_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
		Me.Close()
	End Sub

	''' <summary>
	''' Counts records by reading four fields per pass until end of file and shows the total in
	''' txtn.
	''' </summary>
	Private Sub Tedadn()
		Dim x, y, z2, a As String
		Dim nn As Short
		a = ""
		x = ""
		y = ""
		z2 = ""
		nn = FreeFile()
		FileOpen(nn, tmasir1.Text, OpenMode.Input)
		Dim n As Integer
		n = 0
		Do While Not EOF(nn)
			Input(nn, a)
			Input(nn, x)
			Input(nn, y)
			Input(nn, z2)
			n = n + 1
		Loop
		' FileClose with no argument closes every open file number, not only nn.
		FileClose()
		txtn.Text = n
	End Sub

	''' <summary>
	''' Refreshes the record count, then rebuilds Combo1 with each record's name in file order, so
	''' duplicate names appear more than once.
	''' </summary>
	Private Sub activation()
		Tedadn()
		Combo1.Items.Clear()
		Dim x, y, z2, a As String
		Dim nn As Short
		a = ""
		x = ""
		y = ""
		z2 = ""
		nn = FreeFile()
		FileOpen(nn, tmasir1.Text, OpenMode.Input)
		Do While Not EOF(nn)
			Input(nn, a)
			Input(nn, x)
			Input(nn, y)
			Input(nn, z2)
			Combo1.Items.Add(a)
		Loop
		FileClose()
	End Sub


	Private Sub Form3_BindingContextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.BindingContextChanged

	End Sub

	Private Sub Form3_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
		draw2.Close()
	End Sub
	Private Sub Form3_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		Call zaban()
		Command12.Enabled = False
		Button1.Enabled = False
		' The data file path is the text in masirs.masir1 with a fixed suffix appended.
		tmasir1.Text = masirs.masir1.Text & "_SCCurves.js"
		Dim n As Short
		n = FreeFile()
		' Opening in Append mode and closing at once creates the file if it does not yet exist, so
		' the later Input opens do not fail on a new project.
		FileOpen(n, tmasir1.Text, OpenMode.Append)
		FileClose()
		' Resets inputs and buttons to the new-record state before the radius from Form2 is copied
		' in.
		Command22.PerformClick()
		txt1.Text = Form2.lbl1.Text
		Call activation()
	End Sub

	Public Sub op_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
		fopen.Show()
	End Sub

	Private Sub Picture1_Click()
	End Sub

	Private Sub rtb1_Change()
	End Sub

	''' <summary>
	''' Any text in the radius box disables cmd1, the button that opens Form2.
	''' </summary>
	Private Sub txt1_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
		If txt1.Text <> "" Then
			cmd1.Enabled = False
		Else
			cmd1.Enabled = True
		End If
	End Sub

	Private Sub txt3_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
	End Sub

	Private Sub txt3_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs)
		Dim vbKeyReturn As Short = eventArgs.KeyCode
		Dim vbKeyReturn_Test As Short = eventArgs.KeyData \ 65536
		Command11.Enabled = True
		Command33.Enabled = False
		Command99.Enabled = False
	End Sub

	Public Sub uu_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
		frmA.Show()
	End Sub
	Private Sub cmd2_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd2.Click
		Command12.Enabled = False
		' Val yields 0 for empty or non-numeric text, so a blank, textual or non-positive radius
		' or angle reaches the error message at label 1.
		If Val(txt1.Text) <= 0 Then
			GoTo 1
		ElseIf Val(txt2.Text) <= 0 Then
			GoTo 1
		Else
			' From here any runtime error in the calculation also jumps to label 1.
			On Error GoTo 1
			r = Val(txt1.Text)

			na = txt3.Text
			Delta = Val(txt2.Text)
			' For r = 100 and Delta = 60: T = 100·tan 30° = 57.735, L = 100·1.0472 = 104.72, C =
			' 200·sin 30° = 100, BI = 57.735·tan 15° = 15.470 and M = 100·(1 − cos 30°) = 13.397.
			T = r * Tan(Delta * (pi / 180) / 2)
			L = r * (Delta * (pi / 180))
			c = 2 * r * Sin(Delta * (pi / 180) / 2)
			' T·tan(Δ/4) equals r·(sec(Δ/2) − 1), the distance from the intersection point to the
			' curve's midpoint.
			BI = T * Tan(Delta * (pi / 180) / 4)
			m = r * (1 - Cos(Delta * (pi / 180) / 2))
			T = Math.Round(T, 3)
			L = Math.Round(L, 3)
			c = Math.Round(c, 3)
			BI = Math.Round(BI, 3)
			m = Math.Round(m, 3)

			List1.Visible = True
			List1.Items.Clear()
			' Unchecked chk1 lists only name, radius, angle and T; checked lists all eight values.
			' Both enable Command12.
			If chk1.CheckState = System.Windows.Forms.CheckState.Unchecked Then

				List1.Items.Add("Name=   " & na)
				List1.Items.Add("Rmin=   " & r)
				List1.Items.Add("Delta=   " & Delta)
				List1.Items.Add("T=   " & T)
				Command12.Enabled = True
			Else
				List1.Items.Add("Name=     " & na)
				List1.Items.Add("Rmin=     " & r)
				List1.Items.Add("Delta=      " & Delta)
				List1.Items.Add("T=      " & T)
				List1.Items.Add("L=      " & L)
				List1.Items.Add("C=      " & c)
				List1.Items.Add("BI=      " & BI)
				List1.Items.Add("M=     " & m)
				Command12.Enabled = True
			End If
		End If
		GoTo 2
1:
		Dim net As String
		' The message language follows main.ttt1. Both branches exit, so drawing happens only
		' after a successful calculation.
		If (main.ttt1.Text = "English") Then
			net = MsgBox(" Please Enter Correct Data", MsgBoxStyle.Critical, "Error")
			Exit Sub
		Else
			net = MsgBox(" لطفا مقادير خواسته شده را درست وارد کنيد", MsgBoxStyle.Critical, "خطا")
			Exit Sub
		End If
2:

		If chdraw.Checked = True Then


			draw_curve()
		End If
	End Sub

	Private Sub Combo1_SelectedIndexChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Combo1.SelectedIndexChanged
		Command11.Enabled = False
		Command33.Enabled = True
		Command99.Enabled = True
		Button1.Enabled = True


		' Setting txt3 first lets its TextChanged handler load the stored radius and angle before
		' cmd2 recalculates from them.
		txt3.Text = Combo1.Text

		cmd2.PerformClick()
	End Sub

	Private Sub txt1_TextChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt1.TextChanged

	End Sub

	''' <summary>
	''' Runs on every change to the name box and scans the whole file. When the text equals a stored
	''' name, that record fills the inputs and the buttons switch to edit mode. If several records
	''' share the name, the last one wins. With no match, the inputs keep their values.
	''' </summary>
	Private Sub txt3_TextChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt3.TextChanged

		Dim x, y, z2, a As String
		Dim d As Object
		Dim nn As Short
		a = ""
		x = ""
		y = ""
		z2 = ""
		d = txt3.Text
		nn = FreeFile()
		FileOpen(nn, tmasir1.Text, OpenMode.Input)
		Do While Not EOF(nn)
			Input(nn, a)
			Input(nn, x)
			Input(nn, y)
			Input(nn, z2)
			If d = a Then
				Command11.Enabled = False
				Command33.Enabled = True
				Command99.Enabled = True
				txt3.Text = a
				txt1.Text = x
				txt2.Text = y
				txt4.Text = z2
			End If
		Loop
		FileClose()

	End Sub


	''' <summary>
	''' Recalculates, then adds the curve to the drawing already in draw2 without calling
	''' CadFileNew, unlike draw_curve.
	''' </summary>
	Private Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
		cmd2.PerformClick()
		Dim hid As String
		Dim zerex As Single = 0
		Dim zerey As Single = 0
		' This converts the Delta field itself to radians; it returns to degrees on the next cmd2
		' run, which reloads it from txt2.
		Delta = Delta * (Math.PI / 180)
		' The intersection point is at the origin and both tangent points lie T from it, mirrored
		' about the y axis. For T = 57.735 and Δ = 60° they are (−50, −28.87) and (50, −28.87).
		Dim x1 As Single = Cos(Delta / 2) * T
		Dim y1 As Single = Sin(Delta / 2) * T
		Dim x2 As Single = -x1
		Dim y2 As Single = -y1
		Dim x3 As Single = x1
		Dim y3 As Single = -y1

		' davaran_amud's result is read back from rasmeghos1.tx and ty as the point joined to both
		' tangent points and used as the arc's first point argument.
		Call davaran_amud(x2, y2, zerex, zerey, r)
		Dim Cx As Single = CSng(rasmeghos1.tx.Text)
		Dim Cy As Single = CSng(rasmeghos1.ty.Text)
		draw2.Show()


		hid = CadAddLine(draw2.hDwg, zerex, zerey, 0, x2, y2, 0)
		CadEntityPutColor(CInt(hid), 5)

		hid = CadAddLine(draw2.hDwg, zerex, zerey, 0, x3, y3, 0)
		CadEntityPutColor(CInt(hid), 5)

		hid = CadAddLine(draw2.hDwg, x2, y2, 0, Cx, Cy, 0)
		CadEntityPutColor(CInt(hid), 3)


		hid = CadAddLine(draw2.hDwg, x3, y3, 0, Cx, Cy, 0)
		CadEntityPutColor(CInt(hid), 3)
		CadAddArcCSE(draw2.hDwg, Cx, Cy, 0, x2, y2, x3, y3, 0)

		CadUpdate(draw2.hDwg)
		CadExecute(draw2.hDwg, draw2.hVecWnd, 102)

	End Sub
	''' <summary>
	''' Same geometry as Button1, but it first places draw2 beside this form and starts a new
	''' drawing with CadFileNew, so each calculation replaces the previous sketch.
	''' </summary>
	Private Sub draw_curve()
		Dim hid As String

		Dim zerex As Single = 0

		Dim zerey As Single = 0

		' The local Delta holds radians; the field keeps degrees for Results and Button1.
		Dim Delta As Single = Me.Delta * (Math.PI / 180)
		Dim x1 As Single = Cos(Delta / 2) * T
		Dim y1 As Single = Sin(Delta / 2) * T
		Dim x2 As Single = -x1
		Dim y2 As Single = -y1
		Dim x3 As Single = x1
		Dim y3 As Single = -y1

		Call davaran_amud(x2, y2, zerex, zerey, r)
		Dim Cx As Single = rasmeghos1.tx.Text
		Dim Cy As Single = rasmeghos1.ty.Text

		draw2.Show()
		draw2.Top = Me.Top
		draw2.Left = Me.Width + Me.Left
		CadFileNew(draw2.hDwg, draw2.hVecWnd)
		CadLayerPutLock(CadGetLayerByName(draw2.hDwg, "0"), -1)
		CadRegen(draw2.hDwg)

		' Two lines from the origin to the tangent points, two from the tangent points to (Cx,
		' Cy), then the arc between the tangent points.
		hid = CadAddLine(draw2.hDwg, zerex, zerey, 0, x2, y2, 0)
		CadEntityPutColor(CInt(hid), 5)

		hid = CadAddLine(draw2.hDwg, zerex, zerey, 0, x3, y3, 0)
		CadEntityPutColor(CInt(hid), 5)

		hid = CadAddLine(draw2.hDwg, x2, y2, 0, Cx, Cy, 0)
		CadEntityPutColor(CInt(hid), 3)


		hid = CadAddLine(draw2.hDwg, x3, y3, 0, Cx, Cy, 0)
		CadEntityPutColor(CInt(hid), 3)
		CadAddArcCSE(draw2.hDwg, Cx, Cy, 0, x2, y2, x3, y3, 0)

		CadUpdate(draw2.hDwg)
		CadExecute(draw2.hDwg, draw2.hVecWnd, 102)
	End Sub
	''' <summary>
	''' Re-runs cmd2 so formlist shows current values with Delta in degrees. The grid gets 4 or 8
	''' rows, matching the chk1 choice used in cmd2.
	''' </summary>
	Private Sub Command12_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Command12.Click
		cmd2.PerformClick()
		formlist.Show()

		formlist.List1.Items.Clear()

		If chk1.CheckState = System.Windows.Forms.CheckState.Unchecked Then
			With formlist.msf1
				.Cols = 2
				.Rows = 4
				.Clear()
				.Row = 0
				.Col = 0
				.Text = "Name"
				.Row = 0
				.Col = 1
				.Text = na
				.Row = 1
				.Col = 0
				.Text = "Rmin"
				.Row = 1
				.Col = 1
				.Text = r
				.Row = 2
				.Col = 0
				.Text = "Delta"
				.Row = 2
				.Col = 1
				.Text = Delta
				.Row = 3
				.Col = 0
				.Text = "T"
				.Row = 3
				.Col = 1
				.Text = T
			End With
			formlist.List1.Items.Add("Name=   " & na)
			formlist.List1.Items.Add("Rmin=   " & r)
			formlist.List1.Items.Add("Delta=   " & Delta)
			formlist.List1.Items.Add("T=   " & T)
		Else
			With formlist.msf1
				.Cols = 2
				.Rows = 8
				.Clear()
				.Row = 0
				.Col = 0
				.Text = "Name"
				.Row = 0
				.Col = 1
				.Text = na
				.Row = 1
				.Col = 0
				.Text = "Rmin"
				.Row = 1
				.Col = 1
				.Text = r
				.Row = 2
				.Col = 0
				.Text = "Delta"
				.Row = 2
				.Col = 1
				.Text = Delta
				.Row = 3
				.Col = 0
				.Text = "T"
				.Row = 3
				.Col = 1
				.Text = T
				.Row = 4
				.Col = 0
				.Text = "L"
				.Row = 4
				.Col = 1
				.Text = L
				.Row = 5
				.Col = 0
				.Text = "C"
				.Row = 5
				.Col = 1
				.Text = c
				.Row = 6
				.Col = 0
				.Text = "BI"
				.Row = 6
				.Col = 1
				.Text = BI
				.Row = 7
				.Col = 0
				.Text = "M"
				.Row = 7
				.Col = 1
				.Text = m
			End With

			formlist.List1.Items.Add("Name=     " & na)
			formlist.List1.Items.Add("Rmin=     " & r)
			formlist.List1.Items.Add("Delta=      " & Delta)
			formlist.List1.Items.Add("T=      " & T)
			formlist.List1.Items.Add("L=      " & L)
			formlist.List1.Items.Add("C=      " & c)
			formlist.List1.Items.Add("BI=      " & BI)
			formlist.List1.Items.Add("M=     " & m)
		End If
	End Sub


	''' <summary>
	''' New-record mode: only save is enabled and all four inputs are cleared, which can also fire
	''' txt3's TextChanged with an empty name.
	''' </summary>
	Private Sub Command22_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Command22.Click

		Command11.Enabled = True
		Command33.Enabled = False
		Command99.Enabled = False
		Button1.Enabled = False
		txt1.Text = ""
		txt2.Text = ""
		txt3.Text = ""
		txt4.Text = ""
	End Sub

	''' <summary>
	''' Saving needs a name. The record is appended without checking for an existing name, so a
	''' repeated name adds a second record.
	''' </summary>
	Private Sub Command11_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Command11.Click
		If txt3.Text = "" Then
			If main.ttt1.Text = "English" Then
				MsgBox("Please Select a Name for Saveing", , "Notice")
			Else
				MsgBox("براي ذخيره بايد يک نام براي اين سطح انتخاب کنيد", , "توجه")

			End If
			Exit Sub
		End If
		Dim n As Short
		n = FreeFile()
		FileOpen(n, tmasir1.Text, OpenMode.Append)
		WriteLine(n, txt3.Text)
		WriteLine(n, txt1.Text)
		WriteLine(n, txt2.Text)
		WriteLine(n, txt4.Text)
		FileClose()
		' Refreshes the name list and count, then clears the inputs.
		Call activation()
		Call Command22.PerformClick()
	End Sub
	''' <summary>
	''' Updates by copying every record to a temporary file, writing the current inputs in place of
	''' each record whose name equals txt3, then replacing the original file with the copy.
	''' </summary>
	Private Sub Command33_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Command33.Click
		Dim x, y, z2, a As String
		Dim nn As Short
		a = ""
		x = ""
		y = ""
		z2 = ""
		nn = FreeFile()
		FileOpen(nn, tmasir1.Text, OpenMode.Input)
		FileOpen(2, tmasir1.Text & "sytalin1.jpg", OpenMode.Output)
		Do While Not EOF(nn)
			Input(nn, a)
			Input(nn, x)
			Input(nn, y)
			Input(nn, z2)


			If txt3.Text = a Then
				WriteLine(2, txt3.Text)
				WriteLine(2, txt1.Text)
				WriteLine(2, txt2.Text)
				WriteLine(2, txt4.Text)
			Else
				' Other records are written back unchanged in the same four-field layout.
				WriteLine(2, a, x, y, z2)
			End If

		Loop
		FileClose()
		FileClose(2)
		' An opened project leaves the file hidden, and Kill skips hidden files.
		SetAttr(tmasir1.Text, FileAttribute.Normal)
		Kill(tmasir1.Text)
		Rename(tmasir1.Text & "sytalin1.jpg", tmasir1.Text)
		Command22.PerformClick()
		FileClose()
		Call activation()
	End Sub

	''' <summary>
	''' Deletes by copying only records whose name differs from txt3, so every record with that name
	''' is removed.
	''' </summary>
	Private Sub Command99_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Command99.Click
		Dim x, y, z2, a As String
		Dim nn As Short
		a = ""
		x = ""
		y = ""
		z2 = ""
		nn = FreeFile()
		FileOpen(nn, tmasir1.Text, OpenMode.Input)
		FileOpen(2, tmasir1.Text & "sytalin1.jpg", OpenMode.Output)
		Do While Not EOF(nn)
			Input(nn, a)
			Input(nn, x)
			Input(nn, y)
			Input(nn, z2)
			If txt3.Text <> a Then
				WriteLine(2, a, x, y, z2)
			End If
		Loop
		FileClose()
		FileClose(2)
		' An opened project leaves the file hidden, and Kill skips hidden files.
		SetAttr(tmasir1.Text, FileAttribute.Normal)
		Kill(tmasir1.Text)
		Rename(tmasir1.Text & "sytalin1.jpg", tmasir1.Text)
		FileClose()
		Call activation()
		Call Command22.PerformClick()
	End Sub

	''' <summary>
	''' Fills the grid in alldata with a header row and one row per record holding its number, name,
	''' radius and angle; the fourth field is not shown.
	''' </summary>
	Private Sub Command66_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Command66.Click

		Dim x, y, z2, a As String
		Dim nn As Short
		Dim n As Integer
		a = ""
		x = ""
		y = ""
		z2 = ""

		alldata.msf1.Cols = 4
		alldata.msf1.Rows = 1
		With alldata.msf1
			.Col = 0
			.Row = 0
			.Text = "شماره "
			.Col = 1
			.Row = 0
			.Text = "Name "
			.Col = 2
			.Row = 0
			.Text = "R min "
			.Col = 3
			.Row = 0
			.Text = "Delta "

		End With

		nn = FreeFile()
		FileOpen(nn, tmasir1.Text, OpenMode.Input)

		n = 0
		Do While Not EOF(nn)
			Input(nn, a)
			Input(nn, x)
			Input(nn, y)
			Input(nn, z2)

			n = n + 1
			' The grid grows by one row before each record is written, so row n exists when it is
			' filled.
			alldata.msf1.Rows = Val(alldata.msf1.Rows) + 1
			With alldata.msf1
				.Col = 0
				.Row = n
				.Text = n
				.Col = 1
				.Row = n
				.Text = a
				.Col = 2
				.Row = n
				.Text = x
				.Col = 3
				.Row = n
				.Text = y
			End With
		Loop
		FileClose()

		' One extra row after the records holds a fixed two-cell footer, and txtnn receives the
		' record count.
		alldata.msf1.Rows = Val(alldata.msf1.Rows) + 1
		With alldata.msf1
			.Col = 0
			.Row = n + 1
			.Text = "info.user"
			.Col = 1
			.Row = n + 1
			.Text = "@mail.example"
		End With

		alldata.txtnn.Text = n
		alldata.Show()

	End Sub

	Private Sub Command1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Command1.Click
		Me.Close()
	End Sub

	Private Sub cmd1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd1.Click
		Form2.Show()
	End Sub

	''' <summary>
	''' Keeps the drawing window against this form's right edge while drawing is enabled.
	''' </summary>
	Private Sub Form3_Move(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Move
		If chdraw.Checked = True Then


			draw2.Top = Me.Top
			draw2.Left = Me.Width + Me.Left
		End If
	End Sub

	''' <summary>
	''' Unchecking closes the drawing window; checking shows nothing until the next successful cmd2
	''' run calls draw_curve.
	''' </summary>
	Private Sub chdraw_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chdraw.CheckedChanged
		If chdraw.Checked = False Then
			draw2.Close()
		End If
	End Sub

	Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

	End Sub
End Class
