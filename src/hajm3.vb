' Builds a station-by-station earthwork table in the flex grid msf1 and can plot its cumulative
' column as a CAD drawing. Loading the form, or calling fadd44, resets the header row and calls
' activation555, which counts the stations in a file, adds grid rows and runs Command5_Click.
' Command5_Click walks each station pair through cmd3_Click, which exchanges values with the hajm
' and hajm2 forms. Command6_Click and Command7_Click then derive columns 7-10 and the column sums.
' The fields i, k1-k4 and a are shared scratch state, so a method that calls another must not rely
' on i afterwards.
Option Strict Off
Option Explicit On
Imports AxTINYLib
Imports AxMSFlexGridLib
Friend Class hajm3
	Inherits System.Windows.Forms.Form
	''' <summary>
	''' i is used by every loop and is reassigned inside cmd3_Click, so any caller's loop counter is
	''' overwritten by that call.
	''' </summary>
	Dim radif, N, i As Integer
	Dim j As String
	''' <summary>
	''' Scratch Singles shared by the grid calculations; each method assigns them before reading
	''' them.
	''' </summary>
	Dim k8, k6, k4, k2, k1, k3, k5, k7, k9, k10 As Single
	Dim a, b As Object
	
	Private Sub c1_Click()
		
	End Sub
	Private Sub burukner_Click()
		
	End Sub
	''' <summary>
	''' Copies the text that the last grid click stored in Txtclip to the clipboard.
	''' </summary>
	Sub c_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles c.Click
		My.Computer.Clipboard.Clear()
		My.Computer.Clipboard.SetText(Txtclip.Text)
	End Sub
	
	''' <summary>
	''' Computes one segment, from station Combo1 to station Combo1 + 1, into grid row Combo1. For
	''' each of the two stations it sets hajm.Combo1 to the station number, then copies hajm's
	''' values into hajm2, with cut and fill rounded to 3 decimals. hajm2.volume() then supplies the
	''' distance and volumes. Cells are written only when empty, so rerunning keeps earlier values.
	''' </summary>
	Private Sub cmd3_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd3.Click
		Combo1.Enabled = False
		Combo2.Enabled = False
		i = CShort(Combo1.Text)
		hajm.Combo1.Text = CStr(i)
		hajm2.txt3.Text = hajm.txt2nn.Text
		hajm2.txt4.Text = hajm.txttype.Text
		hajm2.txt5.Text = CStr(Math.Round(CDbl(hajm.txtcut.Text), 3))
		hajm2.txt6.Text = CStr(Math.Round(CDbl(hajm.txtfill.Text), 3))
		With msf1
			.Row = i
			.Col = 1
			' Row i gets the first station's state, cut and fill; row i + 1 gets the second
			' station's values below, so the last station's values end up in row N.
			If msf1.Text = "" Then .Text = hajm2.txt4.Text
			.Row = i
			.Col = 2
			If msf1.Text = "" Then .Text = hajm2.txt5.Text
			.Row = i
			.Col = 3
			If msf1.Text = "" Then .Text = hajm2.txt6.Text
		End With
		i = i + 1
		hajm.Combo1.Text = CStr(i)
		hajm2.txt33.Text = hajm.txt2nn.Text
		hajm2.txt44.Text = hajm.txttype.Text
		hajm2.txt55.Text = CStr(Math.Round(CDbl(hajm.txtcut.Text), 3))
		hajm2.txt66.Text = CStr(Math.Round(CDbl(hajm.txtfill.Text), 3))
		With msf1
			.Row = i
			.Col = 1
			If msf1.Text = "" Then .Text = hajm2.txt44.Text
			.Row = i
			.Col = 2
			If msf1.Text = "" Then .Text = hajm2.txt55.Text
			.Row = i
			.Col = 3
			If msf1.Text = "" Then .Text = hajm2.txt66.Text
		End With
		' Results go back to row i - 1, the pair's first station, because i was advanced above.
		hajm2.volume()
		With msf1
			.Row = i - 1
			.Col = 4
			' Column 4 uses Val, which yields 0 for non-numeric text, while columns 5 and 6 use
			' CDbl.
			If msf1.Text = "" Then .Text = CStr(Math.Round(Val(hajm2.txt7.Text), 3))
			.Row = i - 1
			.Col = 5
			If msf1.Text = "" Then .Text = CStr(Math.Round(CDbl(hajm2.txtc.Text), 3))
			.Row = i - 1
			.Col = 6
			If msf1.Text = "" Then .Text = CStr(Math.Round(CDbl(hajm2.txtf.Text), 3))
		End With
		hajm2.Close()
		Combo1.Enabled = True
		Combo2.Enabled = True
	End Sub
	
	''' <summary>
	''' Plots cumulative volume (column 10) against cumulative distance. It temporarily adds column
	''' 11 and fills it with running sums of column 4. It then draws a polyline through the
	''' (distance × 10, volume) points starting at the origin and labels each station. Finally it
	''' adds grid lines, axis titles and axes sized from zz, the largest absolute volume, and
	''' removes column 11 again.
	''' </summary>
	Private Sub Command1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command1.Click
		draw1.Show()
		Dim k11, zz As Single
		zz = 0
		msf1.Cols = 12
		k2 = 0
		' Example: distances 20 and 30 in rows 1 and 2 give 20 and 50 in column 11.
		For i = 1 To (Val(txtn.Text) - 1)
			With msf1
				.Col = 4
				.Row = i
			End With
			k1 = Val(msf1.Text)
			k2 = Val((k1)) + Val((k2))
			With msf1
				.Col = 11
				.Row = i
				.Text = CStr(Math.Round(k2, 3))
			End With
		Next 
		
		With msf1
			.Col = 11
			.Row = 1
		End With
		k1 = Val(msf1.Text)
		
		With msf1
			.Col = 10
			.Row = 1
		End With
		k2 = Val(msf1.Text)
		' The first segment runs from the origin to row 1's point; x is the distance scaled by 10,
		' y is the volume unscaled.
		CadApi.CadAddLine(draw1.hDwg, 0, 0, 0, (k1 * 10), k2, 0)
		k3 = k1
		' zz keeps the largest absolute cumulative volume, and the grid extends 200 units past it
		' above and below.
		If Math.Abs(k2) >= zz Then zz = Math.Abs(k2)
		
		' Each pass joins row i - 1's point to row i's. With a single data row the body never runs
		' and k3 keeps row 1's distance.
		For i = 2 To (Val(txtn.Text) - 1)
			With msf1
				.Col = 11
				.Row = i - 1
			End With
			k1 = Val(msf1.Text)
			With msf1
				.Col = 10
				.Row = i - 1
			End With
			k2 = Val(msf1.Text)
			
			With msf1
				.Col = 11
				.Row = i
			End With
			k3 = Val(msf1.Text)
			With msf1
				.Col = 10
				.Row = i
			End With
			k4 = Val(msf1.Text)
			CadApi.CadAddLine(draw1.hDwg, (k1 * 10), k2, 0, (k3 * 10), k4, 0)
			If Math.Abs(k2) >= zz Then zz = Math.Abs(k2)
			If Math.Abs(k4) >= zz Then zz = Math.Abs(k4)
		Next 
		
		With msf1
			.Col = 11
			.Row = i
		End With
		
		For i = 1 To (Val(txtn.Text) - 1)
			With msf1
				.Col = 11
				.Row = i
			End With
			k11 = Val(msf1.Text) * 10
			' The label sits at the scaled x, below the axis at y = -30 and turned a quarter turn,
			' and shows the unscaled distance rounded to 2 decimals. Its handle is kept in a so
			' that its colour can be set.
			a = CadApi.CadAddText2(draw1.hDwg, CStr(Math.Round(Val(k11) / 10, 2)), k11, -30, 0, 0, 20, 1, (Math.PI / 2), 0)
			CadApi.CadEntityPutColor(CInt(a), 3)
		Next 
		With msf1
			.Col = 10
			.Row = i
		End With
		
		' k3 is the last cumulative distance drawn. A step of 1000 units is 100
		' m along x and 1000 m^3 along y.
		For i = 0 To k3 * 10 + 10 Step 1000
			a = CadApi.CadAddLine(draw1.hDwg, i, zz + 200, 0, i, -zz - 200, 0)
			CadApi.CadEntityPutColor(CInt(a), 60)
		Next 
		
		' Lines below the axis, each labelled with its y value at x = -100; the next loop does the
		' same above the axis.
		For i = 0 To -zz - 200 Step -1000
			a = CadApi.CadAddLine(draw1.hDwg, 0, i, 0, k3 * 10 + 10, i, 0)
			CadApi.CadEntityPutColor(CInt(a), 60)
			CadApi.CadSetTextHeight(draw1.hDwg, 20)
			a = CadApi.CadAddText(draw1.hDwg, CStr(i), -100, i, 0)
			CadApi.CadEntityPutColor(CInt(a), 3)
		Next 
		
		For i = 0 To zz + 200 Step 1000
			a = CadApi.CadAddLine(draw1.hDwg, 0, i, 0, k3 * 10 + 10, i, 0)
			CadApi.CadEntityPutColor(CInt(a), 60)
			CadApi.CadSetTextHeight(draw1.hDwg, 20)
			a = CadApi.CadAddText(draw1.hDwg, CStr(i), -100, i, 0)
			CadApi.CadEntityPutColor(CInt(a), 3)
		Next 
		CadApi.CadSetTextHeight(draw1.hDwg, 20)
		a = CadApi.CadAddText(draw1.hDwg, "m^3", 0, zz + 200, 0)
		CadApi.CadEntityPutColor(CInt(a), 3)
		a = CadApi.CadAddText(draw1.hDwg, "m", (k3 * 10 + 200), -30, 0)
		CadApi.CadEntityPutColor(CInt(a), 3)
		a = CadApi.CadAddText(draw1.hDwg, "http://www.roadtools.example", 0, -zz - 250, 0)
		CadApi.CadEntityPutColor(CInt(a), 1)
		' The two main axes, in colour 6, span the full plotted width and height.
		a = CadApi.CadAddLine(draw1.hDwg, 0, 0, 0, (k3 * 10 + 200), 0, 0)
		CadApi.CadEntityPutColor(CInt(a), 6)
		
		a = CadApi.CadAddLine(draw1.hDwg, 0, zz + 200, 0, 0, -zz - 200, 0)
		CadApi.CadEntityPutColor(CInt(a), 6)
		CadApi2.CadUpdate(draw1.hDwg)
		draw1.Show()
		CadApi.CadExecute(draw1.hDwg, draw1.hVecWnd, 102)
		' Returning to 11 columns discards column 11, so the running distances exist only while
		' the plot is drawn.
		msf1.Cols = 11
	End Sub
	Private Sub Command2_Click()
		
	End Sub
	
	Private Sub Command3_Click()
		
	End Sub
	
	Private Sub Command4_Click()
		
	End Sub
	Public Sub fadd45()
		
	End Sub
	''' <summary>
	''' Resets the grid to a header row plus row 1 and rebuilds all rows through activation555.
	''' Headers switch to English when main.ttt1 reads "English", otherwise the Persian labels stay.
	''' Unlike hajm3_Load, column 10 is labelled "Volume ***".
	''' </summary>
	Public Sub fadd44()
		main.GhToolStripMenuItem2.Enabled = True
		msf1.Cols = 11
		msf1.Rows = 2
		msf1.FixedCols = 1
		msf1.FixedRows = 1
		With msf1
			.Clear()
			.Row = 1
			.Col = 0
			.Text = CStr(1)
			.Row = 0
			.Col = 0
			.Text = "شماره ايستگاه"
			If main.ttt1.Text = "English" Then .Text = "Station No."
			.Row = 0
			.Col = 1
			.Text = "نوع مقطع"
			If main.ttt1.Text = "English" Then .Text = "STATE"
			.Row = 0
			.Col = 2
			.Text = "Cut"
			.Row = 0
			.Col = 3
			.Text = "Fill"
			.Row = 0
			.Col = 4
			.Text = "فاصله دو مقطع"
			If main.ttt1.Text = "English" Then .Text = "Distance"
			.Row = 0
			.Col = 5
			.Text = "خاکبرداري"
			If main.ttt1.Text = "English" Then .Text = "Cut"
			.Row = 0
			.Col = 6
			.Text = "خاکريزي "
			If main.ttt1.Text = "English" Then .Text = "Fill"
			.Row = 0
			.Col = 7
			.Text = "تصحيح انقباض خاکريزي"
			If main.ttt1.Text = "English" Then .Text = "Correction"
			.Row = 0
			.Col = 8
			.Text = "+ خاکبرداري "
			If main.ttt1.Text = "English" Then .Text = "Cut +"
			.Row = 0
			.Col = 9
			.Text = "- خاکريزي "
			If main.ttt1.Text = "English" Then .Text = "Fill -"
			.Row = 0
			.Col = 10
			.Text = "اضافه حجم تجمعي"
			If main.ttt1.Text = "English" Then .Text = "Volume ***"
		End With
		activation555()
	End Sub
	
	''' <summary>
	''' Recomputes every segment between the chosen stations, walking the pairs backward from the
	''' end, then fills columns 7-10 and the sums. Example: Combo1 = 1 and Combo2 = 4 call
	''' cmd3_Click for the pairs (3,4), (2,3) and (1,2).
	''' </summary>
	Private Sub Command5_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command5.Click
		' Equal or reversed station numbers are rejected with an error box, because at least one
		' pair is needed.
		If Val(Combo1.Text) >= Val(Combo2.Text) Then
			MsgBox("لطفا ترتيب مقاطع را درست انتخاب کنيد", MsgBoxStyle.Critical, "خطا")
			Exit Sub
		End If
		txt1.Text = Combo1.Text
		txt2.Text = Combo2.Text
		' a starts as text; with Option Strict Off, a - 1 converts it to a number, so on later
		' passes a holds a Double.
		a = txt2.Text
		Do
			Combo2.Text = CStr(a)
			Combo1.Text = CStr((a - 1))
			cmd3_Click(cmd3, New System.EventArgs())
			' Stops after the pair whose first station equals txt1.
			If a > CDbl(txt1.Text) + 1 Then a = a - 1 Else Exit Do
		Loop 
		' The combos are reset to the full range 1..N, whatever range was just processed.
		Combo1.Text = CStr(1)
		Combo2.Text = CStr(N)
		Command6_Click(Command6, New System.EventArgs())
		Command7_Click(Command7, New System.EventArgs()) ' donbale sam
	End Sub
	
	''' <summary>
	''' Totals columns 5 and 6 over data rows 1..n-1 and writes "SUM= " text into row n, the row
	''' below the last segment. Val returns 0 for empty cells, so they add nothing.
	''' </summary>
	Private Sub Command7_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command7.Click
		k2 = 0
		For i = 1 To (Val(txtn.Text) - 1)
			With msf1
				.Col = 5
				.Row = i
			End With
			k1 = Val(msf1.Text)
			k2 = Val((k1)) + Val((k2))
		Next 
		With msf1
			.Col = 5
			.Row = Val(txtn.Text)
			.Text = "SUM= " & CStr(Math.Round(k2, 3))
		End With
		k2 = 0
		For i = 1 To (Val(txtn.Text) - 1)
			With msf1
				.Col = 6
				.Row = i
			End With
			k1 = Val(msf1.Text)
			k2 = Val((k1)) + Val((k2))
		Next 
		
		With msf1
			.Col = 6
			.Row = Val(txtn.Text)
			.Text = "SUM= " & CStr(Math.Round(k2, 3))
		End With
	End Sub
	
	''' <summary>
	''' Fill correction: column 7 = column 6 × (1 + txten / 100). For example, fill 200 with txten
	''' 10 gives 220.
	''' </summary>
	Private Sub Command6_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command6.Click
		For i = 1 To Val(txtn.Text) - 1
			With msf1
				.Col = 6
				.Row = i
				k1 = Val(msf1.Text)
			End With
			k2 = (k1 * Val(txten.Text)) / 100 + (k1)
			With msf1
				.Col = 7
				.Row = i
				.Text = CStr(Math.Round(k2, 3))
			End With
		Next 
		' Net = cut − corrected fill. A net of zero or more goes to column 8 with 0 in column 9; a
		' negative net goes to column 9, kept negative, with 0 in column 8.
		For i = 1 To Val(txtn.Text) - 1
			With msf1
				.Col = 5
				.Row = i
			End With
			k1 = msf1.Text
			With msf1
				.Col = 7
				.Row = i
			End With
			k2 = msf1.Text
			k3 = Val((k1)) - Val((k2))
			If Val((k3)) >= 0 Then
				With msf1
					.Col = 8
					.Row = i
					.Text = CStr(Math.Round(k3, 3))
					.Col = 9
					.Row = i
					.Text = CStr(0)
				End With
			End If
			If Val((k3)) < 0 Then
				With msf1
					.Col = 8
					.Row = i
					.Text = CStr(0)
					.Col = 9
					.Row = i
					.Text = CStr(Math.Round(k3, 3))
				End With
			End If
		Next 
		' Column 10 is the running total of column 8 + column 9. Example: nets 280 and then −200
		' give 280 and 80.
		With msf1
			.Col = 8
			.Row = 1
		End With
		k1 = msf1.Text
		With msf1
			.Col = 9
			.Row = 1
		End With
		k2 = msf1.Text
		
		k3 = Val((k1)) + Val((k2))
		With msf1
			.Col = 10
			.Row = 1
			.Text = CStr(Math.Round(k3, 3))
		End With
		For i = 2 To Val(txtn.Text) - 1
			With msf1
				.Col = 8
				.Row = i
			End With
			k1 = msf1.Text
			With msf1
				.Col = 9
				.Row = i
			End With
			k2 = msf1.Text
			With msf1
				.Col = 10
				.Row = i - 1
			End With
			k3 = msf1.Text
			k4 = Val((k3)) + (Val((k1)) + Val((k2)))
			With msf1
				.Col = 10
				.Row = i
				.Text = CStr(Math.Round(k4, 3))
			End With
		Next 
	End Sub
	''' <summary>
	''' Counts the records in the file at hajm.tmasir1, two comma-separated fields per station. From
	''' that count it sets txtn, sets hajm.txt1 to count + 1, lists 1..N in both combos and adds
	''' grid rows 2..N, leaving rows 0 to N. It then runs Command5_Click over the whole range.
	''' Example: 4 records give rows 1-3 for the pairs and row 4 for the sums.
	''' </summary>
	Public Sub activation555()
		Dim k, k1 As String
		k = ""
		k1 = ""
		Dim FF As Short
		' FreeFile returns an unused file number; FileClose() with no argument closes every file
		' opened with FileOpen.
		FF = CShort(FreeFile())
		FileOpen(FF, hajm.tmasir1.Text, OpenMode.Input, OpenAccess.Default, OpenShare.Default)
		Dim k7 As Integer
		k7 = 0
		While Not EOF(FF)
			Input(FF, k)
			Input(FF, k1)
			k7 = k7 + 1
		End While
		
		FileClose()
		
		hajm.txt1.Text = CStr(k7 + 1)
		txtn.Text = CStr(k7)
		Combo1.Items.Clear()
		Combo2.Items.Clear()
		' With no records, N keeps its previous value, which starts at 0.
		If Val(txtn.Text) >= 1 Then
			N = CInt(Val(txtn.Text))
			For i = 1 To N
				Combo1.Items.Add(CStr((i)))
				Combo2.Items.Add(CStr((i)))
			Next 
		End If
		Combo1.Text = CStr(1)
		Combo2.Text = CStr(N)
		j = CStr(Val(Combo2.Text))
		
		' j is a string, and Option Strict Off converts it for the loop bound. Each AddItem
		' appends a row with the station number in column 0.
		For i = 2 To (j)
			msf1.AddItem(CStr(i))
		Next 
		
		Command5_Click(Command5, New System.EventArgs())
	End Sub
	''' <summary>
	''' Draws the plot by running Command1_Click.
	''' </summary>
	Sub fg_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles fg.Click
		Command1_Click(Command1, New System.EventArgs())
	End Sub
	
	''' <summary>
	''' Disables the main menu item that hajm3_Load enabled.
	''' </summary>
	Private Sub hajm3_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
		main.GhToolStripMenuItem2.Enabled = False
	End Sub
	
	''' <summary>
	''' Runs language.zaban(), then the same grid reset as fadd44 except for column 10's English
	''' header, and builds the table straight away.
	''' </summary>
	Private Sub hajm3_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		language.zaban()
		main.GhToolStripMenuItem2.Enabled = True
		msf1.Cols = 11
		msf1.Rows = 2
		msf1.FixedCols = 1
		msf1.FixedRows = 1
		With msf1
			.Clear()
			.Row = 1
			.Col = 0
			.Text = CStr(1)
			.Row = 0
			.Col = 0
			.Text = "شماره ايستگاه"
			If main.ttt1.Text = "English" Then .Text = "Station No."
			.Row = 0
			.Col = 1
			.Text = "نوع مقطع"
			If main.ttt1.Text = "English" Then .Text = "STATE"
			.Row = 0
			.Col = 2
			.Text = "Cut"
			.Row = 0
			.Col = 3
			.Text = "Fill"
			.Row = 0
			.Col = 4
			.Text = "فاصله دو مقطع"
			If main.ttt1.Text = "English" Then .Text = "Distance"
			.Row = 0
			.Col = 5
			.Text = "خاکبرداري"
			If main.ttt1.Text = "English" Then .Text = "Cut"
			.Row = 0
			.Col = 6
			.Text = "خاکريزي "
			If main.ttt1.Text = "English" Then .Text = "Fill"
			.Row = 0
			.Col = 7
			.Text = "تصحيح انقباض خاکريزي"
			If main.ttt1.Text = "English" Then .Text = "Correction"
			.Row = 0
			.Col = 8
			.Text = "+ خاکبرداري "
			If main.ttt1.Text = "English" Then .Text = "Cut +"
			.Row = 0
			.Col = 9
			.Text = "- خاکريزي "
			If main.ttt1.Text = "English" Then .Text = "Fill -"
			.Row = 0
			.Col = 10
			.Text = "اضافه حجم تجمعي"
			If main.ttt1.Text = "English" Then .Text = "Additional Extra Volume"
		End With
		activation555()
	End Sub
	
	Private Sub hajm3_Resize(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Resize
		' Any error while resizing jumps to label 55 and ends the handler, so a failed width
		' change also skips the height.
		On Error GoTo 55
		' The grid keeps a 700-twip margin in width and 2300 twips in height; sizes are converted
		' to twips, offset, then converted back to pixels.
		msf1.Width = CInt(Compatibility.VB6.TwipsToPixelsX(Compatibility.VB6.PixelsToTwipsX(Me.Width) - 700))
		msf1.Height = CInt(Compatibility.VB6.TwipsToPixelsY(Compatibility.VB6.PixelsToTwipsY(Me.Height) - 2300))
55: 
	End Sub
	Private Sub msf1_ClickEvent(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles msf1.ClickEvent
		' Clip is the selected range as text. Clipboard.SetText rejects an empty string, so an
		' empty selection leaves the clipboard alone, while Txtclip still receives the text.
		If msf1.Clip <> "" Then My.Computer.Clipboard.SetText(msf1.Clip)
		Txtclip.Text = msf1.Clip
	End Sub
	
	Private Sub msf1_MouseDownEvent(ByVal eventSender As System.Object, ByVal eventArgs As AxMSFlexGridLib.DMSFlexGridEvents_MouseDownEvent) Handles msf1.MouseDownEvent
		
		If eventArgs.Button = 2 Then
		End If
		
	End Sub
	''' <summary>
	''' Reruns the whole computation. Filled cells in columns 1-6 are kept, while columns 7-10 and
	''' the sums are rewritten.
	''' </summary>
	Sub Sd_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Sd.Click
		Command5_Click(Command5, New System.EventArgs())
	End Sub
	Private Sub aaa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles aaa.Click
		
	End Sub
	Private Sub msf1_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles msf1.Enter
		
	End Sub
	
	Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
		If Date.Now.Year < 2009 Then
			My.Computer.Clipboard.Clear()
			My.Computer.Clipboard.SetText(Txtclip.Text)
		End If
	End Sub
End Class
