' Lets the user look up and edit records kept in four files of fields read with Input, whose paths
' are built from masirs.masir1.Text, and keeps this form's text boxes in step with each other.
' Form5_Load makes sure each file exists, then activation fills one combo per file with the first
' field of every record. Typing a name in txt7, txt27, txt38 or txt46 rescans that group's file
' and copies the matching record into the group's boxes, using the shared fields m1 to m9 as
' scratch. Button1_Click computes three joined arcs from field values and draws them in draw2.
Option Strict Off
Option Explicit On
Partial Friend Class Form5
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' Fills Combo1 to Combo4 from the four files in order, adding only the first field of each
	''' record. The files must exist, which Form5_Load ensures by creating them before calling this.
	''' If a file is empty, its loop never runs and its combo stays empty.
	''' </summary>
	Private Sub activation()
		Dim Resp As Short
		Combo1.Items.Clear()
		Combo2.Items.Clear()
		Combo3.Items.Clear()
		Combo4.Items.Clear()
		m1 = ""
		m2 = ""
		m3 = ""
		m4 = ""
		m5 = ""
		m6 = ""
		m7 = ""
		m8 = ""
		Resp = FreeFile
		FileOpen(Resp, tmasir1.Text, OpenMode.Input)
		Do While Not EOF(Resp)
			Input(Resp, m1)
			Input(Resp, m2)
			Input(Resp, m3)
			Input(Resp, m4)
			Input(Resp, m5)
			Input(Resp, m6)
			Input(Resp, m7)
			Input(Resp, m8)
			Combo1.Items.Add(m1)
		Loop 
		' FileClose with no argument closes every file opened through FileOpen, not just Resp, so
		' each file is shut before the next FreeFile call.
		FileClose()
		Resp = FreeFile
		FileOpen(Resp, tmasir2.Text, OpenMode.Input)
		Do While Not EOF(Resp)
			Input(Resp, m1)
			Input(Resp, m2)
			Input(Resp, m3)
			Input(Resp, m4)
			Input(Resp, m5)
			Input(Resp, m6)
			Input(Resp, m7)
			Input(Resp, m8)
			Combo2.Items.Add(m1)
		Loop 
		FileClose()
		Resp = FreeFile
		FileOpen(Resp, tmasir3.Text, OpenMode.Input)
		' Records in the third file have nine fields, one more than the first two files, so m9 is
		' read here too.
		Do While Not EOF(Resp)
			Input(Resp, m1)
			Input(Resp, m2)
			Input(Resp, m3)
			Input(Resp, m4)
			Input(Resp, m5)
			Input(Resp, m6)
			Input(Resp, m7)
			Input(Resp, m8)
			Input(Resp, m9)
			Combo3.Items.Add(m1)
		Loop 
		FileClose()
		Resp = FreeFile
		FileOpen(Resp, tmasir4.Text, OpenMode.Input)
		' Records in the fourth file have only seven fields.
		Do While Not EOF(Resp)
			Input(Resp, m1)
			Input(Resp, m2)
			Input(Resp, m3)
			Input(Resp, m4)
			Input(Resp, m5)
			Input(Resp, m6)
			Input(Resp, m7)
			Combo4.Items.Add(m1)
		Loop 
		FileClose()
	End Sub
	
	Private Sub Form5_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
		draw2.Close()
	End Sub
	Private Sub Form5_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		zaban()
		
		Dim Resp As Short
		Command12.Enabled = False
		Command13.Enabled = False
		Command14.Enabled = False
		Command15.Enabled = False
		
		tmasir1.Text = masirs.masir1.Text & "_3CCCurves1.js"
		tmasir2.Text = masirs.masir1.Text & "_3CCCurves2.js"
		tmasir3.Text = masirs.masir1.Text & "_3CCCurves3.js"
		tmasir4.Text = masirs.masir1.Text & "_3CCCurves4.js"
		
		' Opening a file for Append creates it empty when it is missing, so the Input opens in
		' activation and the lookup handlers do not fail on a first run.
		Resp = FreeFile
		FileOpen(Resp, tmasir1.Text, OpenMode.Append)
		FileClose()
		
		Resp = FreeFile
		FileOpen(Resp, tmasir2.Text, OpenMode.Append)
		FileClose()
		
		Resp = FreeFile
		FileOpen(Resp, tmasir3.Text, OpenMode.Append)
		FileClose()
		
		Resp = FreeFile
		FileOpen(Resp, tmasir4.Text, OpenMode.Append)
		FileClose()
		
		Command22_Click(Command22, New System.EventArgs())
		Command222_Click(Command222, New System.EventArgs())
		Command2222_Click(Command2222, New System.EventArgs())
		Command22t_Click(Command22t, New System.EventArgs())
		
		' Runs after the files are guaranteed to exist, so the combos can be filled without error.
		activation()
	End Sub
	
	Public Sub hj_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
		frmA.Show()
	End Sub
	
	Private Sub Text4_Change()
		
	End Sub
	
	Private Sub Text7_Change()
		
	End Sub
	
	Private Sub txt1_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txt1.TextChanged
		
		' Disables cmd1 while txt1 holds text and enables it again when the box is cleared.
		If txt1.Text <> "" Then
			cmd1.Enabled = False
		Else
			cmd1.Enabled = True
		End If
		
		' Mirrors txt1 into the first box of the other three groups, so those groups always show
		' the same value.
		txt21.Text = txt1.Text
		txt31.Text = txt1.Text
		txt41.Text = txt1.Text
	End Sub
	
	
	Private Sub txt2_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txt2.TextChanged
		
		txt22.Text = txt2.Text
		txt32.Text = txt2.Text
		txt42.Text = txt2.Text
	End Sub
	
	
	Private Sub txt23_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txt23.TextChanged
		
		txt26.Text = txt23.Text
	End Sub
	
	
	Private Sub txt24_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txt24.TextChanged
		
		txt25.Text = txt24.Text
	End Sub
	
	
	''' <summary>
	''' Looks up the record whose first field equals the typed name in the second file. It does not
	''' stop at the first hit, so if two records share a name, the last one wins.
	''' </summary>
	Private Sub txt27_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txt27.TextChanged
		Dim Resp As Short
		Dim curName As Object
		m1 = ""
		m2 = ""
		m3 = ""
		m4 = ""
		m5 = ""
		m6 = ""
		m7 = ""
		m8 = ""
		curName = txt27.Text
		Resp = FreeFile
		FileOpen(Resp, tmasir2.Text, OpenMode.Input)
		Do While Not EOF(Resp)
			Input(Resp, m1)
			Input(Resp, m2)
			Input(Resp, m3)
			Input(Resp, m4)
			Input(Resp, m5)
			Input(Resp, m6)
			Input(Resp, m7)
			Input(Resp, m8)
			If curName = m1 Then
				Command88.Enabled = False
				Command333.Enabled = True
				Command999.Enabled = True
				' Assigning the same text it already holds does not raise TextChanged again, so
				' this handler does not recurse.
				txt27.Text = m1
				txt21.Text = m2
				txt22.Text = m3
				' Order matters: setting txt24 copies into txt25, and setting txt23 copies into
				' txt26, then both are overwritten with the stored m6 and m7.
				txt24.Text = m5
				txt23.Text = m4
				txt25.Text = m6
				txt26.Text = m7
				Text2.Text = m8
			End If 
		Loop 
		FileClose()
	End Sub
	''' <summary>
	''' KeyDown comes before the text change for the same keystroke, so these three buttons are
	''' reset first, and the lookup in txt27_TextChanged flips them back only when the new text
	''' matches a record.
	''' </summary>
	Private Sub txt27_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles txt27.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		Command88.Enabled = True
		Command333.Enabled = False
		Command999.Enabled = False
		
	End Sub
	
	
	Private Sub txt3_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txt3.TextChanged
		
		txt4.Text = txt3.Text
	End Sub
	
	
	Private Sub txt32_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txt32.TextChanged
		
		' Splits txt32 into a 60 percent middle part and two equal ends, e.g. 10 gives txt34 = 6,
		' txt33 = 2 and txt35 = 2.
		txt34.Text = 0.6 * Val(txt32.Text)
		txt33.Text = (Val(txt32.Text) - Val(txt34.Text)) / 2
		' Setting txt34 above already recomputed txt35 from the old txt33, so this line restores
		' the equal split.
		txt35.Text = (Val(txt32.Text) - Val(txt34.Text)) / 2
	End Sub
	
	
	Private Sub txt34_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txt34.TextChanged
		
		' Keeps the three parts summing to txt32: with txt32 = 10 and txt33 = 2, typing 5 here
		' gives txt35 = 3.
		txt35.Text = Val(txt32.Text) - (Val(txt34.Text) + Val(txt33.Text))
	End Sub
	
	
	Private Sub txt36_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txt36.TextChanged
		
		txt37.Text = txt36.Text
	End Sub
	
	
	Private Sub txt38_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txt38.TextChanged
		Dim Resp As Short
		Dim curName As Object
		m1 = ""
		m2 = ""
		m3 = ""
		m4 = ""
		m5 = ""
		m6 = ""
		m7 = ""
		m8 = ""
		m9 = ""
		curName = txt38.Text
		Resp = FreeFile
		FileOpen(Resp, tmasir3.Text, OpenMode.Input)
		Do While Not EOF(Resp)
			Input(Resp, m1)
			Input(Resp, m2)
			Input(Resp, m3)
			Input(Resp, m4)
			Input(Resp, m5)
			Input(Resp, m6)
			Input(Resp, m7)
			Input(Resp, m8)
			Input(Resp, m9)
			If curName = m1 Then
				Command888.Enabled = False
				Command3333.Enabled = True
				Command9999.Enabled = True
				txt38.Text = m1
				txt31.Text = m2
				' Setting txt32 and txt34 triggers their split calculations, and setting txt36
				' copies into txt37. Each is then overwritten with stored values by the later
				' assignments, so the loaded record wins.
				txt32.Text = m3
				txt33.Text = m4
				txt34.Text = m5
				txt35.Text = m6
				txt36.Text = m7
				txt37.Text = m8
				Text2.Text = m9
			End If 
		Loop 
		FileClose()
	End Sub
	Private Sub txt38_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles txt38.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		Command888.Enabled = True
		Command3333.Enabled = False
		Command9999.Enabled = False
		
	End Sub
	
	Private Sub txt42_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txt42.TextChanged
		
		txt44.Text = 0.6 * Val(txt42.Text)
		txt43.Text = (Val(txt42.Text) - Val(txt44.Text)) / 2
		txt45.Text = (Val(txt42.Text) - Val(txt44.Text)) / 2
	End Sub
	
	
	Private Sub txt44_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txt44.TextChanged
		
		txt45.Text = Val(txt42.Text) - (Val(txt44.Text) + Val(txt43.Text))
	End Sub
	
	
	Private Sub txt46_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txt46.TextChanged
		Dim Resp As Short
		Dim curName As Object
		
		m1 = ""
		m2 = ""
		m3 = ""
		m4 = ""
		m5 = ""
		m6 = ""
		m7 = ""
		curName = txt46.Text
		Resp = FreeFile
		FileOpen(Resp, tmasir4.Text, OpenMode.Input)
		Do While Not EOF(Resp)
			Input(Resp, m1)
			Input(Resp, m2)
			Input(Resp, m3)
			Input(Resp, m4)
			Input(Resp, m5)
			Input(Resp, m6)
			Input(Resp, m7)
			' The fourth file's records have no second copy field, so only six boxes plus Text2
			' are filled.
			If curName = m1 Then
				Command2t.Enabled = False
				Command33t.Enabled = True
				Command99t.Enabled = True
				txt46.Text = m1
				txt41.Text = m2
				txt42.Text = m3
				txt43.Text = m4
				txt44.Text = m5
				txt45.Text = m6
				Text2.Text = m7
			End If 
		Loop 
		FileClose()
	End Sub
	Private Sub txt46_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles txt46.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		Command2t.Enabled = True
		Command33t.Enabled = False
		Command99t.Enabled = False
		
	End Sub
	
	
	Private Sub txt5_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txt5.TextChanged
		
		txt6.Text = txt5.Text
	End Sub
	
	
	Private Sub txt7_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txt7.TextChanged
		Dim Resp As Short
		Dim curName As Object
		m1 = ""
		m2 = ""
		m3 = ""
		m4 = ""
		m5 = ""
		m6 = ""
		m7 = ""
		m8 = ""
		
		curName = txt7.Text
		Resp = FreeFile
		FileOpen(Resp, tmasir1.Text, OpenMode.Input)
		Do While Not EOF(Resp)
			Input(Resp, m1)
			Input(Resp, m2)
			Input(Resp, m3)
			Input(Resp, m4)
			Input(Resp, m5)
			Input(Resp, m6)
			Input(Resp, m7)
			Input(Resp, m8)
			If curName = m1 Then
				Command2.Enabled = False
				Command33.Enabled = True
				Command99.Enabled = True
				txt7.Text = m1
				txt1.Text = m2
				txt2.Text = m3
				' Setting txt3 copies it into txt4, and setting txt5 copies into txt6, before the
				' next assignments put the stored m5 and m7 there. Setting txt1 and txt2 also
				' mirrors them into the other groups.
				txt3.Text = m4
				txt4.Text = m5
				txt5.Text = m6
				txt6.Text = m7
				Text2.Text = m8
			End If 
		Loop 
		FileClose()
	End Sub
	Private Sub txt7_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles txt7.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		Command2.Enabled = True
		Command33.Enabled = False
		Command99.Enabled = False
		
	End Sub
	''' <summary>
	''' Builds three arcs from fields t1, t2, del, del1, del2, R1, R2 and R3, and draws them in
	''' draw2, each arc with its two connecting lines in one color.
	''' </summary>
	Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
		Dim p1, p2, p12, p13, p14, p15 As Single
		Dim ename As String
		Dim W1 As Single = 0
		Dim W2 As Single = 0
		Dim X, Y, xx, yy As Single
		Dim pnt0, pnt11 As Single
		Dim pnt7, pnt8, pnt9, pnt10 As Single
		
		Command1.PerformClick()
		' Drawing goes ahead only if Command12 is enabled once Command1's click handler has run.
		If Not Command12.Enabled Then Exit Sub
		
		
		p12 = -t1
		p13 = 0
		' Converts del from degrees to radians and stores it back in the field.
		del = del * (Math.PI / 180)
		p14 = Math.Cos(del) * t2
		p15 = Math.Sin(del) * t2
		' The end point is the point at distance t2 and angle del, with y negated; e.g. del = 90
		' degrees and t2 = 5 give (0, -5).
		p1 = p14
		p2 = -p15
		X = p12
		' The first center lies R1 straight below the start point (-t1, 0).
		Y = p13 - R1
		Call davaran_1(X, Y, p12, p13, del1, False)
		' davaran_1 and davaran_rasta leave their result in rasmeghos1.tx and ty, which are read
		' back here, with implicit text-to-Single conversion allowed by Option Strict Off.
		xx = rasmeghos1.tx.Text
		yy = rasmeghos1.ty.Text
		
		Call davaran_rasta(X, Y, xx, yy, R2 - R1)
		pnt9 = rasmeghos1.tx.Text
		pnt10 = rasmeghos1.ty.Text
		Call davaran_1(pnt9, pnt10, xx, yy, del2, False)
		
		pnt0 = rasmeghos1.tx.Text
		pnt11 = rasmeghos1.ty.Text
		Call davaran_rasta(pnt9, pnt10, pnt0, pnt11, R3 - R2)
		pnt7 = rasmeghos1.tx.Text
		pnt8 = rasmeghos1.ty.Text
		
		draw2.Show()
		
		' Lines from (W1, W2), which stays at the origin, to the start and end points are drawn in
		' color 5. Each arc's two lines share its color: 3, 32 and 60.
		ename = CadApi.CadAddLine(draw2.hDwg, W1, W2, 0, p12, p13, 0)
		CadApi.CadEntityPutColor(ename, 5)
		ename = CadApi.CadAddLine(draw2.hDwg, W1, W2, 0, p1, p2, 0)
		CadApi.CadEntityPutColor(ename, 5)
		ename = CadApi.CadAddLine(draw2.hDwg, p12, p13, 0, X, Y, 0)
		CadApi.CadEntityPutColor(ename, 3)
		
		ename = CadApi.CadAddLine(draw2.hDwg, xx, yy, 0, X, Y, 0)
		CadApi.CadEntityPutColor(ename, 3)
		ename = CadApi.CadAddLine(draw2.hDwg, xx, yy, 0, pnt9, pnt10, 0)
		CadApi.CadEntityPutColor(ename, 32)
		ename = CadApi.CadAddLine(draw2.hDwg, pnt0, pnt11, 0, pnt9, pnt10, 0)
		CadApi.CadEntityPutColor(ename, 32)
		
		ename = CadApi.CadAddLine(draw2.hDwg, pnt0, pnt11, 0, pnt7, pnt8, 0)
		CadApi.CadEntityPutColor(ename, 60)
		ename = CadApi.CadAddLine(draw2.hDwg, p1, p2, 0, pnt7, pnt8, 0)
		CadApi.CadEntityPutColor(ename, 60)
		
		' Each arc is added with the same center and two points used by that arc's lines.
		ename = CadApi.CadAddArcCSE(draw2.hDwg, X, Y, 0, p12, p13, xx, yy, False)
		CadApi.CadEntityPutColor(ename, 3)
		ename = CadApi.CadAddArcCSE(draw2.hDwg, pnt9, pnt10, 0, xx, yy, pnt0, pnt11, False)
		CadApi.CadEntityPutColor(ename, 32)
		ename = CadApi.CadAddArcCSE(draw2.hDwg, pnt7, pnt8, 0, pnt0, pnt11, p1, p2, False)
		CadApi.CadEntityPutColor(ename, 60)
		' Updates the drawing after all entities are added, then calls CadExecute on draw2's
		' window.
		CadApi2.CadUpdate(draw2.hDwg)
		
		CadApi.CadExecute(draw2.hDwg, draw2.hVecWnd, 102)
	End Sub
End Class
