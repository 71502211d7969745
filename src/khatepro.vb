' Manages a list of project points stored in a text file of number, X, Y triples. The file path is
' built on load and kept in tmasir1. Each action reopens and scans the whole file: Tedad6 counts
' the triples to get the point count and the next number, and the grid and combo box are rebuilt
' from that count. xvay reads two consecutive points to give the slope and length between them.
' Saving appends a triple, deleting the last point rewrites the file through a temporary copy, and
' deleting all points replaces it with an empty file.
Option Strict Off
Option Explicit On
Friend Class khatepro
	Inherits System.Windows.Forms.Form
	''' <summary>
	''' m1 to m3 are shared buffers for the triple being read; each reader clears them before it
	''' opens the file.
	''' </summary>
	Dim m7, m5, m3, m1, m2, m4, m6, m8 As String
	Dim lineLength As Single
	Public Sub New()
		MyBase.New()
		InitializeComponent()
		Me.MdiParent = main
		main.Show()
	End Sub
	''' <summary>
	''' Counts records by reading three fields per pass, so a file with n triples gives txtn = n and
	''' txt1 = n + 1, the number offered for the next point; an empty file gives 0 and 1.
	''' </summary>
	Sub Tedad6()
		Dim yal As Short
		m1 = ""
		m2 = ""
		m3 = ""
		yal = FreeFile
		FileOpen(yal, tmasir1.Text, OpenMode.Input)
		Dim i As Integer
		Do Until EOF(yal)
			Input(yal, m1)
			Input(yal, m2)
			Input(yal, m3)
			i = i + 1
		Loop 
		FileClose()
		txt1.Text = i + 1
		txtn.Text = i
	End Sub
	Private Sub Combo1_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Combo1.SelectedIndexChanged
		
		Text2.Text = Combo1.Text
		xvay
	End Sub
	
	Private Sub Command1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command1.Click
		Dim tel As Short
		m1 = ""
		m2 = ""
		m3 = ""
		tel = FreeFile
		FileOpen(tel, tmasir1.Text, OpenMode.Input)
		' Copies every triple except the one numbered txtn into a sibling file, so with points 1
		' to 4 only point 4 is dropped; the copy then replaces the original.
		FileOpen(2, tmasir1.Text & "sytalin1.jpg", OpenMode.Output)
		
		Do Until EOF(tel)
			Input(tel, m1)
			Input(tel, m2)
			Input(tel, m3)
			If txtn.Text <> m1 Then
				WriteLine(2, m1, m2, m3)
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
		' Clears the inputs, recounts the points and redraws the grid from the rewritten file.
		Command22_Click(Command22, New System.EventArgs())
		Command66_Click(Command66, New System.EventArgs())
	End Sub
	
	Private Sub Command11_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command11.Click
		Dim tel As Short
		Text1.Text = ""
		' Both coordinates must be present and numeric before the file is touched.
		If txt2nn.Text = "" Or txt4.Text = "" Then
			If main.ttt1.Text = "English" Then
				MsgBox("Please Enter Require Data", MsgBoxStyle.OkOnly, "Notice")
				Exit Sub
			Else
				MsgBox("لطفا اطلاعات لازم را وارد کنيد", MsgBoxStyle.OkOnly, "توجه")
				Exit Sub
			End If
		Else
			If IsNumeric(txt2nn.Text) And IsNumeric(txt4.Text) Then
			Else
				If main.ttt1.Text = "English" Then
					MsgBox("Enter Data should be Numeric", MsgBoxStyle.Critical, "Error")
				Else
					MsgBox("مختصات نقاط بايد به صورت عددي وارد شود", MsgBoxStyle.Critical, "خطا")
				End If
				Exit Sub
			End If
			
			m1 = ""
			m2 = ""
			m3 = ""
			tel = FreeFile
			FileOpen(tel, tmasir1.Text, OpenMode.Input)
			
			Do Until EOF(tel)
				
				Input(tel, m1)
				Input(tel, m2)
				Input(tel, m3)
				
				
				' Keeps the X of the current last point, whose number equals the count, for the
				' ordering check below; Text1 stays empty when there are no points.
				If m1 = txtn.Text Then Text1.Text = m2
			Loop 
			
			FileClose()
			'ذخيره نقاط در فايل صف
			tel = FreeFile
			' The new point is appended before it is checked, using txt1 as its number.
			FileOpen(tel, tmasir1.Text, OpenMode.Append)
			WriteLine(tel, txt1.Text)
			WriteLine(tel, txt2nn.Text)
			WriteLine(tel, txt4.Text)
			FileClose()
			' A new X of zero skips the check; otherwise an X not greater than the previous
			' point's X is rejected, e.g. previous 120 and new 100.
			If Val(txt2nn.Text) = 0 Then
			ElseIf Val(Text1.Text) >= Val(txt2nn.Text) Then
				If main.ttt1.Text = "English" Then
					MsgBox("Please Enter the Points from begin to end of project with sort", MsgBoxStyle.OkOnly, "Notice")
				Else
					MsgBox("لطفا نقاط را از ابتداي مسير تا انتها و به ترتيب وارد کنيد", MsgBoxStyle.OkOnly, "توجه")
				End If
				' activation recounts the file including the appended point, so the Command1_Click
				' call below removes exactly that point again.
				Call activation()
				Command22_Click(Command22, New System.EventArgs())
				Command66_Click(Command66, New System.EventArgs())
				Command1_Click(Command1, New System.EventArgs())
				Exit Sub
			End If
			Call activation()
			Command22_Click(Command22, New System.EventArgs())
			Command66_Click(Command66, New System.EventArgs())
			Exit Sub
		End If
	End Sub
	Sub xvay()
		
		tx2.Text = ""
		ty2.Text = ""
		tx3.Text = ""
		ty3.Text = ""
		txtm.Text = ""
		txtl.Text = ""
		m1 = ""
		m2 = ""
		m3 = ""
		Dim tel As Short
		'gereftan x و y 3 نکته
		Text3.Text = Val(Text2.Text) + 1
		If Val(Text3.Text) > Val(txtn.Text) Then Exit Sub
		tel = FreeFile
		FileOpen(tel, tmasir1.Text, OpenMode.Input)
		Do Until EOF(tel)
			
			Input(tel, m1)
			Input(tel, m2)
			Input(tel, m3)
			If Text2.Text = m1 Then
				tx2.Text = m2
				ty2.Text = m3
			End If
		Loop 
		
		FileClose()
		tel = FreeFile
		FileOpen(tel, tmasir1.Text, OpenMode.Input)
		Do Until EOF(tel)
			
			Input(tel, m1)
			Input(tel, m2)
			Input(tel, m3)
			If Text3.Text = m1 Then
				tx3.Text = m2
				ty3.Text = m3
			End If
		Loop 
		
		FileClose()
		' Slope is dY over dX between the two points read above.
		txtm.Text = (Val(ty3.Text) - Val(ty2.Text)) / (Val(tx3.Text) - Val(tx2.Text))
		Dim xx As Single
		xx = System.Math.Atan(Val(txtm.Text))
		' Replacing an angle of exactly zero with a tiny value still gives a cosine that rounds to
		' 1, so a horizontal segment's length is just dX.
		If xx = 0 Then
			xx = 0.00000001
		End If
		Dim segmentLength As Single
		' dX divided by the cosine of the slope angle equals the straight distance: from (0,0) to
		' (3,4), slope 1.333, angle 0.927, cosine 0.6, length 3 / 0.6 = 5. The sign follows dX, so
		' a next point with a smaller X gives a negative length.
		segmentLength = ((Val(tx3.Text) - Val(tx2.Text)) / (System.Math.Cos(Val(xx))))
		txtl.Text = Math.Round(segmentLength, 2)
		
	End Sub
	
	Private Sub Command2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command2.Click
		xvay()
	End Sub
	
	Private Sub Command22_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command22.Click
		Command11.Enabled = True
		txt4.Text = ""
		txt2nn.Text = ""
		Call khatepro_Activated(Me, New System.EventArgs())
	End Sub
	
	Private Sub Command33_Click()
	End Sub
	
	Private Sub Command3_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command3.Click
		hajm.command1666()
	End Sub
	
	Private Sub Command66_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command66.Click
		Dim i As Object
		Dim sal As Short
		Call khatepro_Activated(Me, New System.EventArgs())
		Call activation()
		msf1.Cols = 3
		' One grid row per counted point, plus the header row.
		msf1.Rows = Val(txtn.Text) + 1
		For i = 1 To Val(txtn.Text)
			With msf1

                .Row = i
                .Col = 0
                .Text = i
            End With
        Next i

		m1 = ""
		m2 = ""
		m3 = ""
		sal = FreeFile
		FileOpen(sal, tmasir1.Text, OpenMode.Input)
		Do Until EOF(sal)
			
			Input(sal, m1)
			Input(sal, m2)
			Input(sal, m3)
			  With msf1
				' Each triple lands on the row given by its own number, so the numbers in the file
				' must lie between 1 and the count.
				.Row = Val(m1)
				.Col = 1
				.Text = m2
				.Row = Val(m1)
				.Col = 2
				.Text = m3
    			End With
        Loop 
		FileClose()
	End Sub
	
	Private Sub Command99_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command99.Click
		Dim tel As Short
		Dim k As String
		If main.ttt1.Text = "English" Then
			k = MsgBox("Are you sure you want to delete all points?", MsgBoxStyle.YesNo, "Notice")
		Else
			k = MsgBox("آيا مطمئن هستيد که ميخواهيد تمام نقاط معرفي شده را پاک کنيد", MsgBoxStyle.YesNo, "توجه")
		End If
		' The MsgBox result converted to text gives its numeric value: 7 is No and 6 is Yes.
		If k = CStr(7) Then
            Exit Sub
        ElseIf k = CStr(6) Then
            ' An opened project leaves the file hidden, and Kill skips hidden files.
            SetAttr(tmasir1.Text, FileAttribute.Normal)
            Kill(tmasir1.Text)
            tel = FreeFile
            ' Opening for Append recreates the file empty, leaving zero points.
            FileOpen(tel, tmasir1.Text, OpenMode.Append)
            FileClose()
            Command22_Click(Command22, New System.EventArgs())
        End If
        Command66_Click(Command66, New System.EventArgs())
    End Sub
	Private Sub khatepro_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
		Dim i As Integer, sal As Object
		Combo1.Items.Clear()
		sal = FreeFile
        ' Opening in Append mode and closing creates the file if it is missing without changing
        ' existing data, so Tedad6 can always open it for reading.
        FileOpen(sal, tmasir1.Text, OpenMode.Append)
        FileClose()
        Call Tedad6()
		For i = 1 To Val(txtn.Text)
			Combo1.Items.Add((CStr(i)))
        Next i
    End Sub

	Private Sub activation()
		
		' Command22_Click already runs the Activated handler, which fills the combo box; here it
		' is cleared and filled again with the same numbers.
		Command22_Click(Command22, New System.EventArgs())
		Combo1.Items.Clear()
		
		If Val(txtn.Text) < 1 Then
		Else
			Dim i As Integer
			
			Dim p As Single
			p = Val(txtn.Text)
            For i = 1 To p
                Combo1.Items.Add(i)
            Next
        End If
    End Sub
	Private Sub khatepro_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		Call language.zaban()
		If main.ttt1.Text = "English" Then
			Me.ToolTip1.SetToolTip(Command22, "New Point")
			Me.ToolTip1.SetToolTip(Command11, "Save")
			Me.ToolTip1.SetToolTip(Command1, "Delete last data")
			Me.ToolTip1.SetToolTip(Command99, "Delete all data")
			Me.ToolTip1.SetToolTip(Command3, "Auto Sent and Save for Final Project Level")
		End If
		' The point file path is built from the path held on the masirs form.
		tmasir1.Text = masirs.masir1.Text & "_Proje.dat"
		msf1.Cols = 3
		msf1.Rows = 1
		With msf1
			.Clear()
			.Row = 0
			.Col = 0
			.Text = "تعداد"
			If main.ttt1.Text = "English" Then
                .Text = "Number"
            End If
            .Row = 0
			.Col = 1
			.Text = "X"
			.Row = 0
			.Col = 2
			.Text = "Y"
		End With
		
		' Fills the grid from the file once the headers are in place.
		Command66_Click(Command66, New System.EventArgs())
	End Sub
End Class
