' Computes and draws a nine-point transition spiral, and keeps a text file of named records that
' can be added, replaced, deleted and listed. Command1_Click checks the inputs and sends n, read
' from Text2, to the matching cmN_Click handler. cm9_Click runs cm0_Click first and stops when
' refused is True. It then lists the parameters, computes nine points on y = x³/(6A²) and a centre
' point, and draws two polylines, two lines and an arc through CadApi. The record file at
' tmasir1.Text holds eight fields per record, and the save, update, delete and list handlers read
' or rewrite it in that order.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Friend Class Form8
	Inherits System.Windows.Forms.Form
	
	
	Private Sub cm9_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cm9.Click
		cm0_Click(cm0, New System.EventArgs())
		' Command1_Click sets refused to True before dispatching here, so drawing goes on only if
		' cm0_Click leaves it False.
		If refused Then Exit Sub
		' From here on, any error jumps to er, which shows it. The list and the drawing can be
		' left half built.
		On Error GoTo er
		List1.Items.Add("Name=  " & Text1.Text)
		List1.Items.Add("R=Rmin=  " & txt1.Text)
		List1.Items.Add("Delta=  " & txt2.Text)
		List1.Items.Add("Ls=  " & Ls)
		List1.Items.Add("Delta R =  " & DR)
		List1.Items.Add("t=  " & t1)
		List1.Items.Add("T=  " & T)
		List1.Items.Add("A=  " & A)
		List1.Items.Add("tou =  " & tou)
		
		' This routine draws exactly nine spiral points. With Ls = 90 and N = 9, h = 10 and
		' x1..x9 = 10..90.
		N = 9
		Dim h, x2, y2, x, y As Single
		Dim x3, x4, x5, x6, x7, x8, x9 As Single
		Dim y3, y4, y5, y6, y7, y8, y9 As Single
		
		
		' x1 is rounded before it is used as the step, so x2..x9 build on the rounded step rather
		' than on h itself.
		h = Ls / N
		
		x1 = h
		' Worked case: with A = 30 and x1 = 10, y1 = 1000 / 5400 = 0.18518…, which rounds to
		' 0.185.
		y1 = System.Math.Pow(x1, 3) / (6 * System.Math.Pow(A, 2))
		x1 = Math.Round(x1, 3)
		y1 = Math.Round(y1, 3)
		List1.Items.Add("x1=  " & x1 & "     " & "y1=" & y1)
		
		
		x2 = h + x1
		y2 = System.Math.Pow(x2, 3) / (6 * System.Math.Pow(A, 2))
		x2 = Math.Round(x2, 3)
		y2 = Math.Round(y2, 3)
		List1.Items.Add("x2=  " & x2 & "     " & "y2=  " & y2)
		
		
		x3 = x2 + x1
		y3 = System.Math.Pow(x3, 3) / (6 * System.Math.Pow(A, 2))
		x3 = Math.Round(x3, 3)
		y3 = Math.Round(y3, 3)
		List1.Items.Add("x3=  " & x3 & "     " & "y3=  " & y3)
		
		
		x4 = x3 + x1
		y4 = System.Math.Pow(x4, 3) / (6 * System.Math.Pow(A, 2))
		x4 = Math.Round(x4, 3)
		y4 = Math.Round(y4, 3)
		List1.Items.Add("x4=  " & x4 & "     " & "y4=  " & y4)
		
		
		x5 = x4 + x1
		y5 = System.Math.Pow(x5, 3) / (6 * System.Math.Pow(A, 2))
		x5 = Math.Round(x5, 3)
		y5 = Math.Round(y5, 3)
		List1.Items.Add("x5=  " & x5 & "     " & "y5=  " & y5)
		
		
		x6 = x5 + x1
		y6 = System.Math.Pow(x6, 3) / (6 * System.Math.Pow(A, 2))
		x6 = Math.Round(x6, 3)
		y6 = Math.Round(y6, 3)
		List1.Items.Add("x6=  " & x6 & "     " & "y6=  " & y6)
		
		
		x7 = x6 + x1
		y7 = System.Math.Pow(x7, 3) / (6 * System.Math.Pow(A, 2))
		x7 = Math.Round(x7, 3)
		y7 = Math.Round(y7, 3)
		List1.Items.Add("x7=  " & x7 & "     " & "y7=  " & y7)
		
		x8 = x7 + x1
		y8 = System.Math.Pow(x8, 3) / (6 * System.Math.Pow(A, 2))
		x8 = Math.Round(x8, 3)
		y8 = Math.Round(y8, 3)
		List1.Items.Add("x8=  " & x8 & "     " & "y8=  " & y8)
		
		x9 = x8 + x1
		y9 = System.Math.Pow(x9, 3) / (6 * System.Math.Pow(A, 2))
		x9 = Math.Round(x9, 3)
		y9 = Math.Round(y9, 3)
		List1.Items.Add("x9=  " & x9 & "     " & "y9=  " & y9)
		
		
		' Math.Sin and Math.Cos take radians, so tou must be in radians. With tou = 0 the centre
		' is x0 = x9 and y0 = y9 + R.
		x0 = x9 - R * System.Math.Sin(tou)
		y0 = y9 + R * System.Math.Cos(tou)
		
		x0 = Math.Round(x0, 3)
		y0 = Math.Round(y0, 3)
		List1.Items.Add("X0=  " & x0 & "     " & "Y0=  " & y0)
		
		Dim lName As String

		' Every vertex of the first curve is shifted left by T, so the curve starts at (-T, 0)
		' instead of at the origin.
		CadApi.CadClearVertices()
		CadApi.CadAddVertex(-T, 0, 0)
		CadApi.CadAddVertex(x1 - T, y1, 0)
		CadApi.CadAddVertex(x2 - T, y2, 0)
		CadApi.CadAddVertex(x3 - T, y3, 0)
		CadApi.CadAddVertex(x4 - T, y4, 0)
		CadApi.CadAddVertex(x5 - T, y5, 0)
		CadApi.CadAddVertex(x6 - T, y6, 0)
		CadApi.CadAddVertex(x7 - T, y7, 0)
		CadApi.CadAddVertex(x8 - T, y8, 0)
		CadApi.CadAddVertex(x9 - T, y9, 0)
		
		
		Dim hNewPly As Integer
		hNewPly = CadApi.CadAddPolyline(draw2.hDwg, 0, 0)
		CadApi.CadClearVertices()
		
		' Each davaran call gets the point mirrored about x = 0: -(xk - T) = -xk + T. Its result
		' is then read back from rasmeghos1's tx and ty boxes.
		Call davaran(T, 0, del, True)
		
		
		
		' Option Strict Off lets the box text convert to Single here. Text that is not a number
		' raises an error, which jumps to er.
		x = rasmeghos1.tx.Text
		y = rasmeghos1.ty.Text
		
		CadApi.CadAddVertex(x, y, 0)
		
		Call davaran(-x1 + T, y1, del, True)
		
		x = rasmeghos1.tx.Text
		y = rasmeghos1.ty.Text
		
		CadApi.CadAddVertex(x, y, 0)
		
		Call davaran(-x2 + T, y2, del, True)
		
		x = rasmeghos1.tx.Text
		y = rasmeghos1.ty.Text
		
		CadApi.CadAddVertex(x, y, 0)
		
		Call davaran(-x3 + T, y3, del, True)
		
		x = rasmeghos1.tx.Text
		y = rasmeghos1.ty.Text
		
		CadApi.CadAddVertex(x, y, 0)
		
		Call davaran(-x4 + T, y4, del, True)
		
		x = rasmeghos1.tx.Text
		y = rasmeghos1.ty.Text
		
		CadApi.CadAddVertex(x, y, 0)
		
		Call davaran(-x5 + T, y5, del, True)
		
		x = rasmeghos1.tx.Text
		y = rasmeghos1.ty.Text
		
		CadApi.CadAddVertex(x, y, 0)
		
		Call davaran(-x6 + T, y6, del, True)
		
		x = rasmeghos1.tx.Text
		y = rasmeghos1.ty.Text
		
		CadApi.CadAddVertex(x, y, 0)
		
		Call davaran(-x7 + T, y7, del, True)
		
		x = rasmeghos1.tx.Text
		y = rasmeghos1.ty.Text
		
		CadApi.CadAddVertex(x, y, 0)
		
		Call davaran(-x8 + T, y8, del, True)
		
		x = rasmeghos1.tx.Text
		y = rasmeghos1.ty.Text
		
		CadApi.CadAddVertex(x, y, 0)
		
		Call davaran(-x9 + T, y9, del, True)
		
		x = rasmeghos1.tx.Text
		y = rasmeghos1.ty.Text
		
		CadApi.CadAddVertex(x, y, 0)
		
		
		' After the last call, x and y still hold the mirrored ninth point. The second line and
		' the arc below use it as their far end.
		hNewPly = CadApi.CadAddPolyline(draw2.hDwg, 0, 0)
		' Colour 3 is applied to both lines that join the curve ends to the centre (x0 - T, y0).
		lName = CadApi.CadAddLine(draw2.hDwg, x9 - T, y9, 0, x0 - T, y0, 0)
		
		CadApi.CadEntityPutColor(lName, 3)
		
		lName = CadApi.CadAddLine(draw2.hDwg, x, y, 0, x0 - T, y0, 0)
		CadApi.CadEntityPutColor(lName, 3)
		
		
		CadApi.CadAddArcCSE(draw2.hDwg, x0 - T, y0, 0, x9 - T, y9, x, y, -1)
		
		
		CadApi2.CadUpdate(draw2.hDwg)
' A successful run also falls through to this label. Err.Number is then 0, so no message appears.
er: 
		If Err.Number <> 0 Then MsgBox(Err.Description)
	End Sub
	
	Private Sub cmd1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd1.Click
		Form2.Show()
	End Sub
	
	''' <summary>
	''' Accepts Text2 only when it holds a whole number. For 9, 9 / 9 = 1 and the handler exits
	''' quietly. For 2.5 the result is 1.25, and for 0 it is NaN, so the notice appears.
	''' </summary>
	Private Sub cmd44_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd44.Click
		On Error GoTo k
		Dim x As Single
		x = Val(Text2.Text)
		x = x / Int(x)
		If x = 1 Then Exit Sub
k: 
		Dim intstr As String
		If main.ttt1.Text = "English" Then
			intstr = CStr(MsgBox("You should select an Integer for n", MsgBoxStyle.OkOnly, "Notice"))
		Else
			intstr = CStr(MsgBox("انتخاب نماييد n شما بايد يک عدد طبيعي براي", MsgBoxStyle.OkOnly, "توجه"))
		End If
		
	End Sub
	
	
	''' <summary>
	''' Picking a saved name disables Save, enables Update and Delete, and redraws with the name
	''' copied into Text1.
	''' </summary>
	Private Sub Combo1_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Combo1.SelectedIndexChanged
		
		Command11.Enabled = False
		Command33.Enabled = True
		Command99.Enabled = True
		
		Text1.Text = Combo1.Text
		Call Command1_Click(Command1, New System.EventArgs())
		
		
	End Sub
	
	''' <summary>
	''' Rejects e greater than f, then checks that n is whole and lies between 3 and 15. Text2 =
	''' "9.6" shows the whole-number notice but still passes the range test, and CShort rounds it to
	''' 10, so cm10_Click runs.
	''' </summary>
	Private Sub Command1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command1.Click
		refused = True
		
		If Val(txt4.Text) > Val(Text3.Text) Then
			If main.ttt1.Text = "English" Then
				MsgBox("Please Select e < f ", MsgBoxStyle.OkOnly, "Notice")
			Else
				MsgBox("کوچکتر اتخاب گردد  f  بايد از  e  مقدار", MsgBoxStyle.OkOnly, "توجه")
			End If
			Exit Sub
		End If
		
		
		cmd44_Click(cmd44, New System.EventArgs())
		
		
		If Val(Text2.Text) > 15 Or Val(Text2.Text) < 3 Then
			GoTo er
		End If
		
		Select Case CShort(Val(Text2.Text))
			
			
			Case 3
				cm3_Click(cm3, New System.EventArgs())
			Case 4
				cm4_Click(cm4, New System.EventArgs())
			Case 5
				cm5_Click(cm5, New System.EventArgs())
			Case 6
				cm6_Click(cm6, New System.EventArgs())
			Case 7
				cm7_Click(cm7, New System.EventArgs())
			Case 8
				cm8_Click(cm8, New System.EventArgs())
			Case 9
				cm9_Click(cm9, New System.EventArgs())
			Case 10
				cm10_Click(cm10, New System.EventArgs())
			Case 11
				cm11_Click(cm11, New System.EventArgs())
			Case 12
				cm12_Click(cm12, New System.EventArgs())
			Case 13
				cm13_Click(cm13, New System.EventArgs())
			Case 14
				cm14_Click(cm14, New System.EventArgs())
			Case 15
				cm15_Click(cm15, New System.EventArgs())
				
		End Select
		
		
		
		Exit Sub
		
er: 
		Dim lame As String
		If main.ttt1.Text = "English" Then
			lame = CStr(MsgBox("Please Select a Number between 3 to 15 ", MsgBoxStyle.OkOnly, "Notice"))
		Else
			lame = CStr(MsgBox("لطفا عددي بين 3 الي 15 انتخاب نماييد ", MsgBoxStyle.OkOnly, "توجه"))
		End If
	End Sub
	
	Private Sub Command2_Click()
		
	End Sub
	
	Private Sub Command3_Click()
		
	End Sub
	
	Private Sub Command11_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command11.Click
		Dim fn As Short
		
		' The date is stored as the eighth field, after the seven values shown in the grid columns
		' of Command66_Click.
		txta.Text = Today
		
		If Text1.Text = "" Then
			If main.ttt1.Text = "English" Then
				MsgBox("Please Select a Name For Saving", MsgBoxStyle.OkOnly, "Notice")
			Else
				MsgBox("براي ذخيره بايد يک نام براي اين قوس انتخاب کنيد", MsgBoxStyle.OkOnly, "توجه")
			End If
			Exit Sub
		Else
			
			fn = FreeFile
			' Append mode adds the record to the end of the file. A name that already exists is
			' not checked, so duplicates can be stored.
			FileOpen(fn, tmasir1.Text, OpenMode.Append)
			' Each WriteLine writes one quoted field per line. The order name, R, Delta, n, v
			' (txt3), e (txt4), f (Text3), date must match the eight Input calls in the readers.
			WriteLine(fn, Text1.Text)
			WriteLine(fn, txt1.Text)
			WriteLine(fn, txt2.Text)
			WriteLine(fn, Text2.Text)
			WriteLine(fn, txt3.Text)
			WriteLine(fn, txt4.Text)
			WriteLine(fn, Text3.Text)
			WriteLine(fn, txta.Text)
			' FileClose with no arguments closes every file opened with FileOpen.
			FileClose()
			activation()
			Call Command22_Click(Command22, New System.EventArgs())
		End If
	End Sub
	
	
	''' <summary>
	''' Returns the buttons to save mode and clears only the name, R and Delta boxes. The other
	''' inputs keep their values.
	''' </summary>
	Private Sub Command22_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command22.Click
		Command11.Enabled = True
		Command33.Enabled = False
		Command99.Enabled = False
		
		Text1.Text = ""
		txt1.Text = ""
		txt2.Text = ""
		
		
	End Sub
	
	
	''' <summary>
	''' Rewrites the whole file. Every record whose first field equals Text1 is replaced by the
	''' current form values, and the other records are copied unchanged.
	''' </summary>
	Private Sub Command33_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command33.Click
		Dim fn As Short
		m1 = ""
		m2 = ""
		m3 = ""
		m4 = ""
		m5 = ""
		m6 = ""
		m7 = ""
		m8 = ""
		fn = FreeFile
		FileOpen(fn, tmasir1.Text, OpenMode.Input)
		FileOpen(2, tmasir1.Text & "sytalin1.jpg", OpenMode.Output)
		' Each pass reads exactly eight fields, so the file must hold whole records of eight
		' fields each.
		Do While Not EOF(fn)
			Input(fn, m1)
			Input(fn, m2)
			Input(fn, m3)
			Input(fn, m4)
			Input(fn, m5)
			Input(fn, m6)
			Input(fn, m7)
			Input(fn, m8)
			If Text1.Text = m1 Then
				WriteLine(2, Text1.Text)
				WriteLine(2, txt1.Text)
				WriteLine(2, txt2.Text)
				WriteLine(2, Text2.Text)
				WriteLine(2, txt3.Text)
				WriteLine(2, txt4.Text)
				WriteLine(2, Text3.Text)
				WriteLine(2, txta.Text)
			Else
				' This writes all eight fields on one line, while the replacement above writes one
				' field per line. Input reads fields regardless of line breaks, so both layouts
				' read back the same way.
				WriteLine(2, m1, m2, m3, m4, m5, m6, m7, m8)
			End If
		Loop 
		' Both files are closed before the original is deleted and the temporary copy is renamed
		' over it.
		FileClose()
		FileClose(2)
		' An opened project leaves the file hidden, and Kill skips hidden files.
		SetAttr(tmasir1.Text, FileAttribute.Normal)
		Kill(tmasir1.Text)
		Rename(tmasir1.Text & "sytalin1.jpg", tmasir1.Text)
		Call Command22_Click(Command22, New System.EventArgs())
		FileClose()
		activation()
	End Sub


    Private Sub Command4_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command4.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Fills the alldata grid with a header row, then one numbered row per record showing the first
    ''' seven fields. The stored date is not displayed.
    ''' </summary>
    Private Sub Command66_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command66.Click
        Dim fn As Short
        Dim i As Integer
        Dim s1, s2, s3, s4, s5, s6, s7, s8 As String
        s1 = ""
        s2 = ""
        s3 = ""
        s4 = ""
        s5 = ""
        s6 = ""
        s7 = ""
        s8 = ""
        alldata.msf1.Cols = 8
        alldata.msf1.Rows = 1
        With alldata.msf1
            .Col = 0 : .Row = 0 : .Text = "شماره "
            .Col = 1 : .Row = 0 : .Text = "Name "
            .Col = 2 : .Row = 0 : .Text = "R min "
            .Col = 3 : .Row = 0 : .Text = "Delta "
            .Col = 4 : .Row = 0 : .Text = "n "
            .Col = 5 : .Row = 0 : .Text = "v "
            .Col = 6 : .Row = 0 : .Text = "e "
            .Col = 7 : .Row = 0 : .Text = "f "
        End With
        fn = FreeFile
        FileOpen(fn, tmasir1.Text, OpenMode.Input)
        i = 0
        Do While Not EOF(fn)
            Input(fn, s1)
            Input(fn, s2)
            Input(fn, s3)
            Input(fn, s4)
            Input(fn, s5)
            Input(fn, s6)
            Input(fn, s7)
            Input(fn, s8)
            i = i + 1
            ' The grid grows one row at a time, so row i always exists before its cells are
            ' written.
            alldata.msf1.Rows = Val(alldata.msf1.Rows) + 1
            With alldata.msf1
                .Col = 0 : .Row = i : .Text = i
                .Col = 1 : .Row = i : .Text = s1
                .Col = 2 : .Row = i : .Text = s2
                .Col = 3 : .Row = i : .Text = s3
                .Col = 4 : .Row = i : .Text = s4
                .Col = 5 : .Row = i : .Text = s5
                .Col = 6 : .Row = i : .Text = s6
                .Col = 7 : .Row = i : .Text = s7
            End With
        Loop
        FileClose()
        ' One extra row with fixed text is added after the records. txtnn receives only the record
        ' count i.
        alldata.msf1.Rows = Val(alldata.msf1.Rows) + 1
        With alldata.msf1
            .Col = 0 : .Row = i + 1 : .Text = "someone"
            .Col = 1 : .Row = i + 1 : .Text = "@example.com"
        End With
        alldata.txtnn.Text = i
        alldata.Show()

    End Sub


    ''' <summary>
    ''' Copies every record except those whose name equals Text1, so all records sharing that name
    ''' are removed.
    ''' </summary>
    Private Sub Command99_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command99.Click
        Dim fn As Short
        m1 = ""
        m2 = ""
        m3 = ""
        m4 = ""
        m5 = ""
        m6 = ""
        m7 = ""
        m8 = ""
        fn = FreeFile
        FileOpen(fn, tmasir1.Text, OpenMode.Input)
        FileOpen(2, tmasir1.Text & "sytalin1.jpg", OpenMode.Output)
        Do While Not EOF(fn)
            Input(fn, m1)
            Input(fn, m2)
            Input(fn, m3)
            Input(fn, m4)
            Input(fn, m5)
            Input(fn, m6)
            Input(fn, m7)
            Input(fn, m8)
            If Text1.Text <> m1 Then
                WriteLine(2, m1, m2, m3, m4, m5, m6, m7, m8)
            End If
        Loop
        FileClose()
        FileClose(2)
        ' An opened project leaves the file hidden, and Kill skips hidden files.
        SetAttr(tmasir1.Text, FileAttribute.Normal)
        Kill(tmasir1.Text)
        Rename(tmasir1.Text & "sytalin1.jpg", tmasir1.Text)
        FileClose()
        activation()
        Command22_Click(Command22, New System.EventArgs())
    End Sub
    Public Sub ds_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        frmA.Show()
    End Sub
End Class
