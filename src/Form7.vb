Imports System.Math

''' <summary>
''' Reverse loop (serpentine) curve. The main curve of radius R is centred on the intersection
''' point; on each side an auxiliary curve of radius R2 leaves the tangent bending away from the
''' loop, and a straight of length m joins it to the main curve. Named curves are kept as
''' five-field records (name, R, Delta, R2, m) in a text file.
''' </summary>
Friend Class Form7
	Inherits System.Windows.Forms.Form
	Dim r, Delta, r2, m As Double
	' T, the auxiliary and main curve angles (radians) and the arc lengths, unrounded.
	Dim T, alfa, beta, L1, L2, L As Double

	Private Sub Form7_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
		Call zaban()
		Command12.Enabled = False
		tmasir1.Text = masirs.masir1.Text & "_RLCurves.js"
		' Opening for Append creates the file when it is missing.
		Dim n As Short = FreeFile()
		FileOpen(n, tmasir1.Text, OpenMode.Append)
		FileClose(n)
		Command22_Click(Command22, EventArgs.Empty)
		activation()
	End Sub

	''' <summary>Refreshes Combo1 with every record name in file order.</summary>
	Private Sub activation()
		Dim a, x, y, z, w As String
		a = "" : x = "" : y = "" : z = "" : w = ""
		Combo1.Items.Clear()
		Dim nn As Short = FreeFile()
		FileOpen(nn, tmasir1.Text, OpenMode.Input)
		Do While Not EOF(nn)
			Input(nn, a) : Input(nn, x) : Input(nn, y) : Input(nn, z) : Input(nn, w)
			Combo1.Items.Add(a)
		Loop
		FileClose(nn)
	End Sub

	Private Sub Text1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Text1.TextChanged
		Dim a, x, y, z, w As String
		a = "" : x = "" : y = "" : z = "" : w = ""
		Dim nn As Short = FreeFile()
		FileOpen(nn, tmasir1.Text, OpenMode.Input)
		Do While Not EOF(nn)
			Input(nn, a) : Input(nn, x) : Input(nn, y) : Input(nn, z) : Input(nn, w)
			' The last record with this name fills the inputs and switches to edit mode.
			If a = Text1.Text Then
				Command11.Enabled = False
				Command33.Enabled = True
				Command99.Enabled = True
				txt1.Text = x
				txt2.Text = y
				txt3.Text = z
				txt4.Text = w
			End If
		Loop
		FileClose(nn)
	End Sub

	Private Sub Combo1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Combo1.SelectedIndexChanged
		Text1.Text = Combo1.Text
		Command1.PerformClick()
	End Sub

	Private Sub Command1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Command1.Click
		Command12.Enabled = False
		' Val gives 0 for empty or non-numeric text, so such inputs are refused too.
		If Val(txt1.Text) <= 0 Or Val(txt2.Text) <= 0 Or Val(txt3.Text) <= 0 Or Val(txt4.Text) < 0 Then
			If main.ttt1.Text = "English" Then
				MsgBox(" Please Enter Correct Data", MsgBoxStyle.Critical, "Error")
			Else
				MsgBox(" لطفا مقادير خواسته شده را درست وارد کنيد", MsgBoxStyle.Critical, "خطا")
			End If
			Exit Sub
		End If
		r = Val(txt1.Text)
		Delta = Val(txt2.Text)
		r2 = Val(txt3.Text)
		m = Val(txt4.Text)
		' The straight is an inner tangent of the auxiliary circle (centre R2 off the tangent point)
		' and the main circle (centre on the PI): T² + R2² = m² + (R + R2)².
		T = Sqrt(m ^ 2 + r ^ 2 + 2 * r * r2)
		' R2 + iT = (R + R2 + im)·e^(i·alfa) gives the auxiliary turn; the main curve turns back by
		' Delta + 2·alfa. R = 50, Delta = 120, R2 = 30, m = 20: T = 76.811, alfa = 54.63°,
		' main angle 229.26°, L = 2·28.604 + 2·20 + 200.067 = 297.275.
		alfa = Atan2(T, r2) - Atan2(m, r + r2)
		beta = Delta * PI / 180 + 2 * alfa
		L1 = r2 * alfa
		L2 = r * beta
		L = 2 * L1 + 2 * m + L2
		ListElements(List1)
		Command12.Enabled = True
		If chdraw.Checked = True Then draw_curve()
	End Sub

	''' <summary>The elements as label, value pairs; angles in degrees, rounded to 3 places.</summary>
	Private Function Elements() As String()
		Return New String() {"Name", Text1.Text, "R", r, "Delta", Delta, "R2", r2, "m", m, "T", Round(T, 3), _
			"Delta aux", Round(alfa * 180 / PI, 3), "Delta main", Round(beta * 180 / PI, 3), _
			"L aux1", Round(L1, 3), "L main", Round(L2, 3), "L aux2", Round(L1, 3), "L", Round(L, 3)}
	End Function

	Private Sub ListElements(ByVal list As ListBox)
		Dim s() As String = Elements()
		list.Items.Clear()
		For k As Integer = 0 To s.Length - 1 Step 2
			list.Items.Add(s(k) & "=   " & s(k + 1))
		Next
	End Sub

	''' <summary>
	''' Starts a new drawing in draw2: the PI at (0,0) and the tangents as in Form3 (arriving at
	''' Delta/2, symmetric about the y axis); the loop runs round the PI on the far side.
	''' </summary>
	Private Sub draw_curve()
		Dim h As Double = Delta * PI / 360
		' Left side: tangent point, auxiliary centre, and the two ends of the straight. The right
		' side mirrors them in the y axis.
		Dim tx As Double = -T * Cos(h), ty As Double = -T * Sin(h)
		Dim cx As Double = tx - r2 * Sin(h), cy As Double = ty + r2 * Cos(h)
		Dim sx As Double = cx + r2 * Sin(h + alfa), sy As Double = cy - r2 * Cos(h + alfa)
		Dim ex As Double = -r * Sin(h + alfa), ey As Double = r * Cos(h + alfa)
		Dim hid As String
		draw2.Show()
		draw2.Top = Me.Top
		draw2.Left = Me.Width + Me.Left
		CadFileNew(draw2.hDwg, draw2.hVecWnd)
		CadLayerPutLock(CadGetLayerByName(draw2.hDwg, "0"), -1)
		CadRegen(draw2.hDwg)
		For Each sg As Integer In New Integer() {1, -1}
			hid = CadAddLine(draw2.hDwg, 0, 0, 0, sg * tx, ty, 0)
			CadEntityPutColor(CInt(hid), 5)
			hid = CadAddLine(draw2.hDwg, sg * sx, sy, 0, sg * ex, ey, 0)
			CadEntityPutColor(CInt(hid), 3)
		Next
		' All three arcs counter-clockwise from start to end.
		CadAddArcCSE(draw2.hDwg, cx, cy, 0, tx, ty, sx, sy, -1)
		CadAddArcCSE(draw2.hDwg, 0, 0, 0, -ex, ey, ex, ey, -1)
		CadAddArcCSE(draw2.hDwg, -cx, cy, 0, -sx, sy, -tx, ty, -1)
		CadUpdate(draw2.hDwg)
		CadExecute(draw2.hDwg, draw2.hVecWnd, 102)
	End Sub

	''' <summary>
	''' Called by the alignment drawing before it turns the sketch to the vertex. draw_curve already
	''' draws in Form3's frame, so the entities are only selected, as rotat1 leaves them.
	''' </summary>
	Public Sub rotat3()
		CadSelectByLayer(draw2.hDwg, -1)
		CadUpdate(draw2.hDwg)
	End Sub

	Private Sub Command12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Command12.Click
		' Recomputes first so the table shows the current inputs.
		Command1.PerformClick()
		Dim s() As String = Elements()
		formlist.Show()
		With formlist.msf1
			.Cols = 2
			.Rows = s.Length \ 2
			.Clear()
			For k As Integer = 0 To s.Length - 1
				.Row = k \ 2
				.Col = k Mod 2
				.Text = s(k)
			Next
		End With
		ListElements(formlist.List1)
	End Sub

	Private Sub Command22_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Command22.Click
		Command11.Enabled = True
		Command33.Enabled = False
		Command99.Enabled = False
		Text1.Text = ""
		txt1.Text = ""
		txt2.Text = ""
		txt3.Text = ""
		txt4.Text = ""
	End Sub

	''' <summary>Appends the inputs as a record; saving a name twice leaves two records.</summary>
	Private Sub Command11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Command11.Click
		If Text1.Text = "" Then
			If main.ttt1.Text = "English" Then
				MsgBox("Please Select a Name for Saving", , "Notice")
			Else
				MsgBox("براي ذخيره بايد يک نام براي اين قوس انتخاب کنيد", , "توجه")
			End If
			Exit Sub
		End If
		Dim n As Short = FreeFile()
		FileOpen(n, tmasir1.Text, OpenMode.Append)
		WriteLine(n, Text1.Text, txt1.Text, txt2.Text, txt3.Text, txt4.Text)
		FileClose(n)
		activation()
		Command22_Click(Command22, EventArgs.Empty)
	End Sub

	Private Sub Command33_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Command33.Click
		Rewrite(True)
	End Sub

	Private Sub Command99_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Command99.Click
		Rewrite(False)
	End Sub

	''' <summary>
	''' Copies the data file to a temporary file, replacing the records named Text1 by the inputs
	''' (keep) or dropping them, then puts the copy in its place.
	''' </summary>
	Private Sub Rewrite(ByVal keep As Boolean)
		Dim a, x, y, z, w As String
		a = "" : x = "" : y = "" : z = "" : w = ""
		Dim nn As Short = FreeFile()
		FileOpen(nn, tmasir1.Text, OpenMode.Input)
		Dim n2 As Short = FreeFile()
		FileOpen(n2, tmasir1.Text & "sytalin1.jpg", OpenMode.Output)
		Do While Not EOF(nn)
			Input(nn, a) : Input(nn, x) : Input(nn, y) : Input(nn, z) : Input(nn, w)
			If a <> Text1.Text Then
				WriteLine(n2, a, x, y, z, w)
			ElseIf keep Then
				WriteLine(n2, Text1.Text, txt1.Text, txt2.Text, txt3.Text, txt4.Text)
			End If
		Loop
		FileClose(nn, n2)
		' An opened project leaves the file hidden, and Kill skips hidden files.
		SetAttr(tmasir1.Text, FileAttribute.Normal)
		Kill(tmasir1.Text)
		Rename(tmasir1.Text & "sytalin1.jpg", tmasir1.Text)
		activation()
		Command22_Click(Command22, EventArgs.Empty)
	End Sub

	Private Sub Command66_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Command66.Click
		Dim a, x, y, z, w As String
		a = "" : x = "" : y = "" : z = "" : w = ""
		Dim n As Integer = 0
		alldata.msf1.Cols = 6
		alldata.msf1.Rows = 1
		PutRow(0, New String() {"شماره ", "Name ", "R ", "Delta ", "R2 ", "m "})
		Dim nn As Short = FreeFile()
		FileOpen(nn, tmasir1.Text, OpenMode.Input)
		' Row 0 is the header, record n goes to row n with its number in column 0.
		Do While Not EOF(nn)
			Input(nn, a) : Input(nn, x) : Input(nn, y) : Input(nn, z) : Input(nn, w)
			n = n + 1
			alldata.msf1.Rows = n + 1
			PutRow(n, New String() {n, a, x, y, z, w})
		Loop
		FileClose(nn)
		alldata.txtnn.Text = n
		alldata.Show()
	End Sub

	Private Sub PutRow(ByVal n As Integer, ByVal cells() As String)
		alldata.msf1.Row = n
		For k As Integer = 0 To cells.Length - 1
			alldata.msf1.Col = k
			alldata.msf1.Text = cells(k)
		Next
	End Sub

	Private Sub Command4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Command4.Click
		Me.Close()
	End Sub

	Private Sub Form7_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
		draw2.Close()
	End Sub

	''' <summary>Keeps the drawing window against the right edge of this form.</summary>
	Private Sub Form7_Move(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Move
		If chdraw.Checked = True Then
			draw2.Top = Me.Top
			draw2.Left = Me.Width + Me.Left
		End If
	End Sub

	Private Sub chdraw_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chdraw.CheckedChanged
		If chdraw.Checked = False Then
			draw2.Close()
		End If
	End Sub
End Class
