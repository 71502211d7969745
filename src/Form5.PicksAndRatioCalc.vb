' Computes a three-centred compound curve from a minimum radius, two radius ratios, a total
' deflection angle and two offsets, and lists the radii, partial angles, tangent lengths and arc
' lengths. Each combo box copies its selected text into a name field, resets three buttons and
' reruns the calculation handler for its own group. Command1_Click validates the input, derives
' the three partial angles and then the tangents and arcs. It reports errors in English or Persian
' depending on main.ttt1. It optionally draws the curve when chdraw is checked.
Option Strict Off
Option Explicit On
Partial Friend Class Form5
	Inherits System.Windows.Forms.Form
	Public WithEvents PictureBox1 As System.Windows.Forms.PictureBox
	Public WithEvents PictureBox2 As System.Windows.Forms.PictureBox
	Public WithEvents PictureBox3 As System.Windows.Forms.PictureBox
	Public WithEvents Button2 As System.Windows.Forms.Button
	Public WithEvents Button6 As System.Windows.Forms.Button
	Public WithEvents Button7 As System.Windows.Forms.Button
	Public WithEvents chdraw As System.Windows.Forms.CheckBox
	Private Sub cmd1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd1.Click
		Form2.Show()
	End Sub
	''' <summary>
	''' The selected text becomes the name shown on the first line of the results, and the results
	''' are rebuilt at once.
	''' </summary>
	Private Sub Combo1_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Combo1.SelectedIndexChanged
		Command2.Enabled = False
		Command33.Enabled = True
		Command99.Enabled = True
		txt7.Text = Combo1.Text
		Command1_Click(Command1, New System.EventArgs())
	End Sub
	Private Sub Combo2_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Combo2.SelectedIndexChanged
		Command88.Enabled = False
		Command333.Enabled = True
		Command999.Enabled = True
		txt27.Text = Combo2.Text
		Command5_Click(Command5, New System.EventArgs())
	End Sub
	Private Sub Combo3_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Combo3.SelectedIndexChanged
		Command888.Enabled = False
		Command3333.Enabled = True
		Command9999.Enabled = True
		txt38.Text = Combo3.Text
		Command7_Click(Command7, New System.EventArgs())
	End Sub
	Private Sub Combo4_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Combo4.SelectedIndexChanged
		Command2t.Enabled = False
		Command33t.Enabled = True
		Command99t.Enabled = True
		txt46.Text = Combo4.Text
		Command10_Click(Command10, New System.EventArgs())
	End Sub
	''' <summary>
	''' Command12 stays disabled unless every step below succeeds, so it is enabled only while the
	''' list holds a complete, valid result.
	''' </summary>
	Private Sub Command1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command1.Click
		Command12.Enabled = False
		If Val(txt1.Text) <= 0 Then
			GoTo L1
		End If
		If Val(txt2.Text) <= 0 Then
			GoTo L1
		End If
		If Val(txt3.Text) <= 0 Then
			GoTo L1
		End If
		If Val(txt4.Text) <= 0 Then
			GoTo L1
		End If
		If Val(txt5.Text) <= 0 Then
			GoTo L1
		End If
		' Error trapping starts only after the positivity checks, so any runtime error in the
		' maths reaches the generic message at L1.
		On Error GoTo L1
		del = Val(txt2.Text)
		p1 = Val(txt3.Text)
		p2 = Val(txt4.Text)
		R2 = Val(txt1.Text)
		' txt5 and txt6 are ratios to R2, not radii, so R1/R2 here equals the txt5 value.
		R1 = R2 * Val(txt5.Text)
		R3 = R2 * Val(txt6.Text)
		If Val(R1) / Val(R2) > 3 Then
			If main.ttt1.Text = "English" Then
				MsgBox("Please Select (R1/R2) < 3", MsgBoxStyle.Critical, "Error")
			Else
				MsgBox("را کمتر از 3 انتخاب کنيد  R1/R2 نسبت", MsgBoxStyle.Critical, "خطا")
			End If
			Exit Sub
		ElseIf Val(R3) / Val(R2) > 3 Then 
			If main.ttt1.Text = "English" Then
				MsgBox("Please Select (R3/R2) < 3", MsgBoxStyle.Critical, "Error")
			Else
				MsgBox("را کمتر از 3 انتخاب کنيد  R3/R2 نسبت", MsgBoxStyle.Critical, "خطا")
			End If
			Exit Sub
		End If
		delr = del * 0.017453292!
		n1 = R1 - R2
		' The Atan expression equals Acos(1 - p1/n1). For example, with R2=100, ratio 1.5 and
		' p1=5, n1=50 and Acos(0.9) gives about 0.451 rad, or 25.84 degrees.
		del1r = System.Math.Atan(-(1 - (p1 / n1)) / System.Math.Sqrt(1 - (1 - (p1 / n1)) * (1 - (p1 / n1)))) + (2 * System.Math.Atan(1))
		n2 = R3 - R2
		del3r = System.Math.Atan(-(1 - (p2 / n2)) / System.Math.Sqrt(1 - (1 - (p2 / n2)) * (1 - (p2 / n2)))) + (2 * System.Math.Atan(1))
		' A NaN appears when 1 - p/n falls outside -1..1, meaning an offset is too large for the
		' radius difference.
		If Double.IsNaN(del1r) Or Double.IsNaN(del3r) Then GoTo L1
		' The middle arc takes whatever deflection the outer arcs leave, so it must stay positive.
		del2r = delr - (del1r + del3r)
		If del2r <= 0 Then
			If main.ttt1.Text = "English" Then
				MsgBox(" Delta2 < 0 , Please select smaller offset  ", MsgBoxStyle.OkOnly, "Error")
			Else
				MsgBox("بدست مي آيد لطفا طول آفست هاي کمتري در نظر بگيريد    Delta2 < 0   ", MsgBoxStyle.OkOnly, "خطا")
			End If
			Exit Sub
		End If
		' The tangent lengths use the unrounded radii and angles, because all rounding happens
		' afterwards.
		t1 = (R3 - R1 * System.Math.Cos(delr) - (R3 - R2) * System.Math.Cos(del3r) - (R2 - R1) * System.Math.Cos(del2r + del3r)) / System.Math.Sin(delr)
		t2 = (R1 - (R3 * System.Math.Cos(delr)) + (R2 - R1) * System.Math.Cos(del1r) + (R3 - R2) * System.Math.Cos(del1r + del2r)) / System.Math.Sin(delr)
		l1 = R1 * del1r
		l2 = R2 * del2r
		l3 = R3 * del3r
		L = l1 + l2 + l3
		del1 = del1r * 57.295776!
		del2 = del2r * 57.295776!
		del3 = del3r * 57.295776!
		' From here on, values are rounded for display only. The ratios printed below are computed
		' from the rounded radii.
		R1 = System.Math.Round(R1, 3)
		R2 = System.Math.Round(R2, 3)
		R3 = System.Math.Round(R3, 3)
		del = System.Math.Round(del, 3)
		del1 = System.Math.Round(del1, 2)
		del2 = System.Math.Round(del2, 2)
		del3 = System.Math.Round(del3, 2)
		t1 = System.Math.Round(t1, 3)
		t2 = System.Math.Round(t2, 3)
		l1 = System.Math.Round(l1, 3)
		l2 = System.Math.Round(l2, 3)
		l3 = System.Math.Round(l3, 3)
		L = System.Math.Round(L, 3)
		List1.Items.Clear()
		' When unchecked, the list shows the radius ratios but no arc lengths. When checked, it
		' shows the arc lengths instead of the ratios.
		If chk1.CheckState = System.Windows.Forms.CheckState.Unchecked Then
			List1.Items.Clear()
			List1.Items.Add("Name=  " & txt7.Text)
			List1.Items.Add("R1=  " & R1)
			List1.Items.Add("R2=Rmin=  " & R2)
			List1.Items.Add("R3=  " & R3)
			List1.Items.Add("R1/R2=  " & Math.Round(R1 / R2, 2))
			List1.Items.Add("R3/R2=  " & Math.Round(R3 / R2, 2))
			List1.Items.Add("Delta(degree)=  " & del)
			List1.Items.Add("Delta1(degree)=  " & del1)
			List1.Items.Add("Delta2(degree)=  " & del2)
			List1.Items.Add("Delta3(degree)=  " & del3)
			List1.Items.Add("T1=  " & t1)
			List1.Items.Add("T2=  " & t2)
			List1.Items.Add("p1=  " & p1)
			List1.Items.Add("p2=  " & p2)
		Else
			List1.Items.Add("Name=  " & txt7.Text)
			List1.Items.Add("R2=Rmin=  " & R2)
			List1.Items.Add("R1=  " & R1)
			List1.Items.Add("R3=  " & R3)
			List1.Items.Add("Delta(degree)=  " & del)
			List1.Items.Add("Delta1(degree)=  " & del1)
			List1.Items.Add("Delta2(degree)=  " & del2)
			List1.Items.Add("Delta3(degree)=  " & del3)
			List1.Items.Add("T1=  " & t1)
			List1.Items.Add("T2=  " & t2)
			List1.Items.Add("p1=  " & p1)
			List1.Items.Add("p2=  " & p2)
			List1.Items.Add("L1=  " & l1)
			List1.Items.Add("L2=  " & l2)
			List1.Items.Add("L3=  " & l3)
			List1.Items.Add("L=  " & L)
		End If
		Command12.Enabled = True
		GoTo L2
L1: 
		If main.ttt1.Text = "English" Then
			MsgBox(" Please Select Correct Data", MsgBoxStyle.Critical, "Error")
		Else
			MsgBox(" لطفا مقادير خواسته شده را درست وارد کنيد", MsgBoxStyle.Critical, "خطا")
		End If
		Exit Sub
L2: 
		' Drawing is reached only through L2, after a successful calculation, so draw_curve1 never
		' runs on invalid input.
		If chdraw.Checked = True Then draw_curve1()
	End Sub
End Class
