' Designs a curve made of three arcs and lists records saved in text files. Command5_Click reads
' the middle radius, the total angle, targets T1 and T2 and two offsets. It searches for the two
' end angles whose computed T values fall near the targets, then derives the end radii, arc
' lengths and angles. It writes a rounded summary to List2 and enables Command13 only on success.
' The four list handlers rebuild alldata.msf1 from the file path in one tmasir box, with a header
' row, one row per record and a footer row, then store the record count in alldata.txtnn.
Partial Friend Class Form5
	Inherits System.Windows.Forms.Form

	Private Sub Command5_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command5.Click
		' Disabled first so that every failure path leaves it off; only the success path at the
		' end turns it back on.
		Command13.Enabled = False
		
		
		' Val returns 0 for blank or non-numeric text, so empty, text, zero or negative entries in
		' any of the six boxes all jump to Err.
		If Val(txt21.Text) <= 0 Then GoTo Err
		If Val(txt22.Text) <= 0 Then GoTo Err
		If Val(txt23.Text) <= 0 Then GoTo Err
		If Val(txt24.Text) <= 0 Then GoTo Err
		If Val(txt25.Text) <= 0 Then GoTo Err
		If Val(txt26.Text) <= 0 Then GoTo Err
		' The boxes do not map in order: txt26 feeds t2, while txt24 and txt25 feed p1 and p2.
		R2 = Val(txt21.Text)
		del = Val(txt22.Text)
		t1 = Val(txt23.Text)
		t2 = Val(txt26.Text)
		p1 = Val(txt24.Text)
		p2 = Val(txt25.Text)
		
		
		' Degrees to radians, e.g. 90 becomes about 1.5708.
		delr = del * (CSng(Math.PI) / 180)
		
		
		N = 0
		m = 0
		t1x = 0
		t2x = 0
		
		' Both angle searches start at zero and advance in 0.01-radian steps.
		del1r = 0
		del3r = 0
		
		' The test runs before the step, so with delr = 1.5708 the last pass tests 1.57 and
		' evaluates 1.58, giving at most 158 trials before falling through to Err2.
		Do While (del1r <= delr)
			del1r = del1r + 0.01
			N = N + 1
			
			' The trial angle stays between 0.01 and 5.00 radians, so 1 - Cos(del1r) is never zero
			' here.
			t1x = (p2 + R2 - p1 * Math.Cos(delr) / (1 - Math.Cos(del1r)) - R2 * Math.Cos(delr) + p1 * Math.Cos(delr - del1r) / (1 - Math.Cos(del1r))) / Math.Sin(delr)
			
			' The first angle whose t1x lies within 5 of t1, bounds included, ends the search.
			If Val(t1x) >= Val(t1) - 5 And Val(t1x) <= Val(t1) + 5 Then GoTo pp1
			If N < 500 Then Continue Do
			
			' After 500 trials del1r is 5.00 radians and is used even without a match. This can
			' only happen when delr is at least about 4.99, since smaller totals leave the loop
			' earlier.
			If N >= 500 Then GoTo pp1
		Loop 
		' Reached only when del1r passes delr with no t1x inside the window.
		GoTo Err2
		
pp1: 
		' Mirror search for the third arc with p1 and p2 swapped and a narrower window of 1 around
		' t2.
		Do While (del3r <= delr)
			del3r = del3r + 0.01
			m = m + 1
			
			t2x = (p1 + R2 - p2 * Math.Cos(delr) / (1 - Math.Cos(del3r)) - R2 * Math.Cos(delr) + p2 * Math.Cos(delr - del3r) / (1 - Math.Cos(del3r))) / Math.Sin(delr)
			If Val(t2x) >= Val(t2) - 1 And Val(t2x) <= Val(t2) + 1 Then GoTo pp2
			If m < 500 Then Continue Do
			
			If m >= 500 Then GoTo pp2
		Loop 
		GoTo Err2
		
pp2: 
		
		' Each end radius is its offset divided by (1 - cos of its angle) plus R2. For example, p1
		' = 1 and del1r = 0.2 give 1 / 0.0199 ≈ 50.2, so R1 ≈ R2 + 50.2.
		R1 = p1 / ((1 - Math.Cos(del1r))) + R2
		R3 = p2 / ((1 - Math.Cos(del3r))) + R2
		
		' Arc length is radius times angle in radians; the middle arc takes whatever part of delr
		' the two end arcs leave.
		l1 = R1 * del1r
		l2 = R2 * (delr - (del1r + del3r))
		
		l3 = R3 * del3r
		L = l1 + l2 + l3
		
		del1 = del1r * (180 / CSng(Math.PI))
		del3 = del3r * (180 / CSng(Math.PI))
		' del2 is the remainder of the total angle; it is zero or negative when the two end angles
		' use up del.
		del2 = del - (del1 + del3)
		
		' The ratio checks and the listing use these rounded radii.
		R1 = Math.Round(R1, 3)
		R2 = Math.Round(R2, 3)
		R3 = Math.Round(R3, 3)
		
		' Rejects end radii more than three times R2; List2 keeps its old content and Command13
		' stays disabled.
		If Val(R1) / Val(R2) > 3 Then
			If main.ttt1.Text = "English" Then
				MsgBox("Please Select (R1/R2)<3 ", MsgBoxStyle.OKOnly, "Error")
			Else
				MsgBox("را کمتر از 3 انتخاب کنيد  R1/R2 نسبت", MsgBoxStyle.OKOnly, "خطا")
			End If
			Exit Sub
		End If
		If Val(R3) / Val(R2) > 3 Then
			If main.ttt1.Text = "English" Then
				MsgBox("Please Select (R3/R2)<3 ", MsgBoxStyle.OKOnly, "Error")
			Else
				MsgBox("را کمتر از 3 انتخاب کنيد  R3/R2 نسبت", MsgBoxStyle.OKOnly, "خطا")
			End If
			Exit Sub
		End If
		del = Math.Round(del, 3)
		del1 = Math.Round(del1, 3)
		del2 = Math.Round(del2, 3)
		del3 = Math.Round(del3, 3)
		' The entered targets t1 and t2 are replaced by the values the searches found.
		t1 = Math.Round(t1x, 3)
		t2 = Math.Round(t2x, 3)
		t1x = Math.Round(t1x, 3)
		t2x = Math.Round(t2x, 3)
		l1 = Math.Round(l1, 3)
		l2 = Math.Round(l2, 3)
		l3 = Math.Round(l3, 3)
		L = Math.Round(L, 3)
		
		' Tested after rounding, so a del2 that rounds to 0.000 is rejected too.
		If del2 <= 0 Then
			If main.ttt1.Text = "English" Then
				MsgBox("Delta2 < 0  , Please Select smaller offset ", MsgBoxStyle.OKOnly, "Error")
			Else
				MsgBox("بدست مي آيد لطفا طول آفست هاي کمتري در نظر بگيريد    Delta2 < 0   ", MsgBoxStyle.OKOnly, "خطا")
			End If
			Exit Sub
		End If
		With Me.List2
			.Items.Clear()
			.Items.Add("Name=  " & txt27.Text)
			.Items.Add("R1=  " & CStr(R1))
			.Items.Add("R2=Rmin=  " & CStr(R2))
			
			.Items.Add("R3=  " & CStr(R3))
			' The ratios come from the already rounded radii and are rounded again to two
			' decimals.
			.Items.Add("R1/R2=  " & CStr(Math.Round(R1 / R2, 2)))
			.Items.Add("R3/R2=  " & CStr(Math.Round(R3 / R2, 2)))
			
			
			.Items.Add("Delta(degree)=  " & CStr(del))
			.Items.Add("Delta1(degree)=  " & CStr(del1))
			.Items.Add("Delta2(degree)=  " & CStr(del2))
			.Items.Add("Delta3(degree)=  " & CStr(del3))
			.Items.Add("T1=  " & CStr(t1x))
			.Items.Add("T2=  " & CStr(t2x))
			.Items.Add("p1=  " & CStr(p1))
			.Items.Add("p2=  " & CStr(p2))
			
		End With
		' Reached only when both searches and all three checks pass.
		Command13.Enabled = True
		' Drawing happens only after the listing is filled and only if chdraw is ticked.
		If chdraw.Checked = True Then draw_curve2()
		Exit Sub
' Reached when either angle search runs past the total angle without a match.
Err2: 
		If main.ttt1.Text = "English" Then
			Ms1 = MsgBox("Please Select a Smaller Radius or Longer Length", MsgBoxStyle.OKOnly, "Error")
		Else
			Ms1 = MsgBox("لطفا مقدار شعاع را کمتر کنيد يا طول بيشتري انتخاب نماييد", MsgBoxStyle.OKOnly, "خطا")
		End If
		Exit Sub
' Reached only from the six input checks at the top.
Err: 
		If main.ttt1.Text = "English" Then
			Ms1 = MsgBox(" Please Enter Correct Data ", MsgBoxStyle.OKOnly, "Error")
		Else
			Ms1 = MsgBox(" لطفا مقادير خواسته شده را درست وارد کنيد", MsgBoxStyle.OKOnly, "خطا")
		End If
		Exit Sub
	End Sub
	
	
	
	
	
	Private Sub Command6_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command6.Click
		Form2.Show()
	End Sub
	
	Private Sub Command66_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command66.Click
		Dim f As Short
		Dim no As String = ""
		Dim Name1 As String = ""
		Dim rmin As String = ""
		Dim del As String = ""
		Dim p1 As String = ""
		Dim p2 As String = ""
		Dim r1r2 As String = ""
		Dim r3r2 As String = ""
		' Shrinking to the header row drops every record from a previous load before this file is
		' read.
		alldata.msf1.Cols = 8
		alldata.msf1.Rows = 1
		Dim a As Integer
		With alldata.msf1
			.Col = 0
			.Row = 0
			.Text = "شماره "
			' Only the column 0 header follows the language setting; the other headers are fixed.
			If main.ttt1.Text = "English" Then .Text = "Number"
			
			.Col = 1
			.Row = 0
			.Text = "Name "
			
			.Col = 2
			.Row = 0
			.Text = "R min "
			
			
			.Col = 3
			.Row = 0
			.Text = "Delta "
			
			
			.Col = 4
			.Row = 0
			.Text = "P1 "
			.Col = 5
			.Row = 0
			.Text = "P2 "
			.Col = 6
			.Row = 0
			.Text = "R1/R2 "
			.Col = 7
			.Row = 0
			.Text = "R3/R2 "
			
		End With
		
		' FreeFile supplies an unused file number for FileOpen.
		f = FreeFile
		FileOpen(f, tmasir1.Text, OpenMode.Input)
		a = 0
		' Input reads comma-delimited fields in sequence, eight per record, so each record in the
		' file must hold eight fields.
		While Not EOF(f)
			Input(f, no)
			Input(f, Name1)
			Input(f, rmin)
			Input(f, del)
			Input(f, p1)
			Input(f, p2)
			Input(f, r1r2)
			Input(f, r3r2)
			a = a + 1
			' The grid grows by one row before filling, so row a exists when it is written.
			alldata.msf1.Rows = Val(alldata.msf1.Rows) + 1
			With alldata.msf1
				.Col = 0
				.Row = a
				' Column 0 holds the running count a, and the first seven fields read fill columns
				' 1 to 7 in that order.
				.Text = a
				.Col = 1
				.Row = a
				.Text = no
				.Col = 2
				.Row = a
				.Text = Name1
				.Col = 3
				.Row = a
				.Text = rmin
				
				.Col = 4
				.Row = a
				.Text = del
				.Col = 5
				.Row = a
				.Text = p1
				.Col = 6
				.Row = a
				.Text = p2
				.Col = 7
				.Row = a
				.Text = r1r2
			End With
			
			
		End While
		' With no argument FileClose closes every file opened through FileOpen.
		FileClose()
		
		' A footer row with fixed text in columns 0 and 1 follows the last record.
		alldata.msf1.Rows = Val(alldata.msf1.Rows) + 1
		With alldata.msf1
			.Col = 0
			.Row = a + 1
			.Text = "road.designer"
			.Col = 1
			.Row = a + 1
			.Text = "@mail.example"
		End With
		' Holds records only, excluding header and footer rows; for example, three records give a
		' five-row grid and "3".
		alldata.txtnn.Text = a
		
		alldata.Show()
	End Sub
	
	''' <summary>
	''' Same flow as Command66_Click but reads tmasir2; its column 0 header is always the Persian
	''' text.
	''' </summary>
	Private Sub Command666_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command666.Click
		Dim f As Short
		Dim no As String = ""
		Dim Name1 As String = ""
		Dim rmin As String = ""
		Dim del As String = ""
		Dim tan1 As String = ""
		Dim tan2 As String = ""
		Dim p1 As String = ""
		Dim p2 As String = ""
		
		alldata.msf1.Cols = 8
		alldata.msf1.Rows = 1
		Dim a As Integer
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
			
			.Col = 4
			.Row = 0
			.Text = "T1 "
			
			
			.Col = 5
			.Row = 0
			.Text = "T2 "
			
			.Col = 6
			.Row = 0
			.Text = "P1 "
			.Col = 7
			.Row = 0
			.Text = "P2 "
		End With
		
		f = FreeFile
		FileOpen(f, tmasir2.Text, OpenMode.Input)
		a = 0
		While Not EOF(f)
			Input(f, no)
			Input(f, Name1)
			Input(f, rmin)
			Input(f, del)
			Input(f, tan1)
			Input(f, tan2)
			Input(f, p1)
			Input(f, p2)
			a = a + 1
			alldata.msf1.Rows = Val(alldata.msf1.Rows) + 1
			' Columns 1 to 4 receive no, Name1, rmin and del; columns 5 to 7 receive p1, tan1 and
			' tan2.
			With alldata.msf1
				.Col = 0
				.Row = a
				.Text = a
				.Col = 1
				.Row = a
				.Text = no
				.Col = 2
				.Row = a
				.Text = Name1
				.Col = 3
				.Row = a
				.Text = rmin
				.Col = 4
				.Row = a
				.Text = del
				.Col = 5
				.Row = a
				.Text = p1
				.Col = 6
				.Row = a
				.Text = tan1
				.Col = 7
				.Row = a
				.Text = tan2
				
			End With
			
		End While
		FileClose()
		
		alldata.msf1.Rows = Val(alldata.msf1.Rows) + 1
		With alldata.msf1
			.Col = 0
			.Row = a + 1
			.Text = "road.designer"
			.Col = 1
			.Row = a + 1
			.Text = "@mail.example"
		End With
		alldata.txtnn.Text = a
		
		alldata.Show()
	End Sub
	
	''' <summary>
	''' Same flow with tmasir3: nine fields per record and nine grid columns, of which the first
	''' eight fields fill columns 1 to 8.
	''' </summary>
	Private Sub Command6666_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command6666.Click
		Dim f As Short
		Dim no As String = ""
		Dim Name1 As String = ""
		Dim rmin As String = ""
		Dim del As String = ""
		Dim del1 As String = ""
		Dim del2 As String = ""
		Dim del3 As String = ""
		Dim p1 As String = ""
		Dim p2 As String = ""
		
		alldata.msf1.Cols = 9
		alldata.msf1.Rows = 1
		Dim a As Integer
		With alldata.msf1
			.Col = 0
			.Row = 0
			.Text = "شماره "
			If main.ttt1.Text = "English" Then .Text = "Number"
			
			.Col = 1
			.Row = 0
			.Text = "Name "
			
			.Col = 2
			.Row = 0
			.Text = "R min "
			
			
			.Col = 3
			.Row = 0
			.Text = "Delta "
			
			.Col = 4
			.Row = 0
			.Text = "Delta1 "
			
			.Col = 5
			.Row = 0
			.Text = "Delta2 "
			
			
			.Col = 6
			.Row = 0
			.Text = "Delta3 "
			
			.Col = 7
			.Row = 0
			.Text = "P1 "
			.Col = 8
			.Row = 0
			.Text = "P2 "
		End With
		
		f = FreeFile
		FileOpen(f, tmasir3.Text, OpenMode.Input)
		a = 0
		While Not EOF(f)
			Input(f, no)
			Input(f, Name1)
			Input(f, rmin)
			Input(f, del)
			Input(f, del1)
			Input(f, del2)
			Input(f, del3)
			Input(f, p1)
			Input(f, p2)
			a = a + 1
			alldata.msf1.Rows = Val(alldata.msf1.Rows) + 1
			With alldata.msf1
				.Col = 0
				.Row = a
				.Text = a
				.Col = 1
				.Row = a
				.Text = no
				.Col = 2
				.Row = a
				.Text = Name1
				.Col = 3
				.Row = a
				.Text = rmin
				.Col = 4
				.Row = a
				.Text = del
				.Col = 5
				.Row = a
				.Text = del1
				.Col = 6
				.Row = a
				.Text = del2
				.Col = 7
				.Row = a
				.Text = del3
				.Col = 8
				.Row = a
				.Text = p1
				
			End With
			
		End While
		FileClose()
		
		alldata.msf1.Rows = Val(alldata.msf1.Rows) + 1
		With alldata.msf1
			.Col = 0
			.Row = a + 1
			.Text = "road.designer"
			.Col = 1
			.Row = a + 1
			.Text = "@mail.example"
		End With
		alldata.txtnn.Text = a
		
		alldata.Show()
	End Sub
	
	''' <summary>
	''' Same flow with tmasir4: seven fields per record and seven grid columns, of which the first
	''' six fields fill columns 1 to 6.
	''' </summary>
	Private Sub Command66t_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command66t.Click
		Dim f As Short
		Dim no As String = ""
		Dim Name1 As String = ""
		Dim rmin As String = ""
		Dim del As String = ""
		Dim del1 As String = ""
		Dim del2 As String = ""
		Dim del3 As String = ""
		
		alldata.msf1.Cols = 7
		alldata.msf1.Rows = 1
		Dim a As Integer
		With alldata.msf1
			.Col = 0
			.Row = 0
			.Text = "شماره "
			If main.ttt1.Text = "English" Then .Text = "Number"
			
			.Col = 1
			.Row = 0
			.Text = "Name "
			
			.Col = 2
			.Row = 0
			.Text = "R min "
			
			
			.Col = 3
			.Row = 0
			.Text = "Delta "
			
			.Col = 4
			.Row = 0
			.Text = "Delta1 "
			
			.Col = 5
			.Row = 0
			.Text = "Delta2 "
			
			
			.Col = 6
			.Row = 0
			.Text = "Delta3 "
			
			
		End With
		
		f = FreeFile
		FileOpen(f, tmasir4.Text, OpenMode.Input)
		a = 0
		While Not EOF(f)
			Input(f, no)
			Input(f, Name1)
			Input(f, rmin)
			Input(f, del)
			Input(f, del1)
			Input(f, del2)
			Input(f, del3)
			a = a + 1
			alldata.msf1.Rows = Val(alldata.msf1.Rows) + 1
			With alldata.msf1
				.Col = 0
				.Row = a
				.Text = a
				.Col = 1
				.Row = a
				.Text = no
				.Col = 2
				.Row = a
				.Text = Name1
				.Col = 3
				.Row = a
				.Text = rmin
				.Col = 4
				.Row = a
				.Text = del
				.Col = 5
				.Row = a
				.Text = del1
				.Col = 6
				.Row = a
				.Text = del2
				
				
			End With
		End While
		FileClose()
		
		alldata.msf1.Rows = Val(alldata.msf1.Rows) + 1
		With alldata.msf1
			.Col = 0
			.Row = a + 1
			.Text = "road.designer"
			.Col = 1
			.Row = a + 1
			.Text = "@mail.example"
		End With
		alldata.txtnn.Text = a
		
		alldata.Show()
	End Sub
End Class
