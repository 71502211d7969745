' Turns the results of the form's calculations into a two-column report on formlist, writing the
' same values into its grid msf1 and its list box List1. Each of the four report buttons first
' calls a calculation handler directly with a fresh EventArgs. It then reads the shared fields
' that handler left behind: R1, R2, R3, the del values, t1, t2, p1 and p2. Each button takes the
' report's name from a different text box, so each report pairs one calculation with one input
' panel. Because every report reads the same fields, the values shown are only as current as the
' calculation run just before them.
Partial Friend Class Form5
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' Runs the Command1 calculation and reports it; chk1 chooses between the 14-row layout and an
	''' 18-row layout that adds the l1, l2, l3 and L values.
	''' </summary>
	Private Sub Command12_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command12.Click
		
		' Calling the handler directly means R1 through p2, and the L values, are recomputed from
		' the current inputs before they are read below.
		Command1_Click(Command1, New System.EventArgs())
		' Here formlist is shown before its contents are written, and List1 is emptied once at
		' this point; the checked branch depends on this clear because it adds items without
		' clearing again.
		formlist.Show()
		formlist.List1.Items.Clear()
		If chk1.CheckState = System.Windows.Forms.CheckState.Unchecked Then
			With formlist.msf1
				' Rows must be set before any cell is addressed, and the layout writes rows 0 to
				' 13, so 14 is the minimum; Clear then empties every cell so no text from an
				' earlier, longer report survives.
				.Cols = 2
				.Rows = 14
				.Clear()
				' Each cell is written by first selecting it with Row and Col and then assigning
				' Text, so the order of these three assignments matters: Text always goes to the
				' cell selected last.
				.Row = 0
				.Col = 0
				.Text = "Name"
				.Row = 0
				.Col = 1
				.Text = txt7.Text
				.Row = 1
				.Col = 0
				.Text = "R1"
				.Row = 1
				.Col = 1
				.Text = CStr(R1)
				.Row = 2
				.Col = 0
				.Text = "R2=Rmin="
				.Row = 2
				.Col = 1
				.Text = CStr(R2)
				.Row = 3
				.Col = 0
				.Text = "R3"
				.Row = 3
				.Col = 1
				.Text = CStr(R3)
				.Row = 4
				.Col = 0
				.Text = "R1/R2="
				.Row = 4
				.Col = 1
				' The ratio is rounded to two decimals for display only, and the fields keep full
				' precision. For example R1 = 25 and R2 = 10 give 2.5, and a ratio of exactly
				' 1.125 shows as 1.12 because Math.Round rounds a midpoint to the even digit by
				' default.
				.Text = CStr(System.Math.Round(R1 / R2, 2))
				.Row = 5
				.Col = 0
				.Text = "R3/R2="
				.Row = 5
				.Col = 1
				.Text = CStr(System.Math.Round(R3 / R2, 2))
				.Row = 6
				.Col = 0
				.Text = "Delta"
				.Row = 6
				.Col = 1
				.Text = CStr(del)
				.Row = 7
				.Col = 0
				.Text = "Delta1"
				.Row = 7
				.Col = 1
				.Text = CStr(del1)
				.Row = 8
				.Col = 0
				.Text = "Delta2"
				.Row = 8
				.Col = 1
				.Text = CStr(del2)
				.Row = 9
				.Col = 0
				.Text = "Delta3"
				.Row = 9
				.Col = 1
				.Text = CStr(del3)
				.Row = 10
				.Col = 0
				.Text = "T1"
				.Row = 10
				.Col = 1
				.Text = CStr(t1)
				.Row = 11
				.Col = 0
				.Text = "T2"
				.Row = 11
				.Col = 1
				.Text = CStr(t2)
				.Row = 12
				.Col = 0
				.Text = "P1"
				.Row = 12
				.Col = 1
				.Text = CStr(p1)
				.Row = 13
				.Col = 0
				.Text = "P2"
				.Row = 13
				.Col = 1
				.Text = CStr(p2)
				
			End With
			' The list repeats the grid as "label=  value" strings; here the Delta labels carry a
			' degree unit that the grid labels omit.
			formlist.List1.Items.Clear()
			formlist.List1.Items.Add("Name=  " & txt7.Text)
			formlist.List1.Items.Add("R1=  " & R1)
			formlist.List1.Items.Add("R2=Rmin=  " & R2)
			formlist.List1.Items.Add("R3=  " & R3)
			formlist.List1.Items.Add("R1/R2=  " & System.Math.Round(R1 / R2, 2))
			formlist.List1.Items.Add("R3/R2=  " & System.Math.Round(R3 / R2, 2))
			formlist.List1.Items.Add("Delta(degree)=  " & del)
			formlist.List1.Items.Add("Delta1(degree)=  " & del1)
			formlist.List1.Items.Add("Delta2(degree)=  " & del2)
			formlist.List1.Items.Add("Delta3(degree)=  " & del3)
			formlist.List1.Items.Add("T1=  " & t1)
			formlist.List1.Items.Add("T2=  " & t2)
			formlist.List1.Items.Add("p1=  " & p1)
			formlist.List1.Items.Add("p2=  " & p2)
		Else
			With formlist.msf1
				.Cols = 2
				' Eighteen rows hold the fourteen shared rows plus rows 14 to 17 for l1, l2, l3
				' and L.
				.Rows = 18
				.Clear()
				.Row = 0
				.Col = 0
				.Text = "Name"
				.Row = 0
				.Col = 1
				.Text = txt7.Text
				.Row = 1
				.Col = 0
				.Text = "R1"
				.Row = 1
				.Col = 1
				.Text = CStr(R1)
				.Row = 2
				.Col = 0
				.Text = "R2=Rmin="
				.Row = 2
				.Col = 1
				.Text = CStr(R2)
				.Row = 3
				.Col = 0
				.Text = "R3"
				.Row = 3
				.Col = 1
				.Text = CStr(R3)
				.Row = 4
				.Col = 0
				.Text = "R1/R2="
				.Row = 4
				.Col = 1
				.Text = CStr(System.Math.Round(R1 / R2, 2))
				.Row = 5
				.Col = 0
				.Text = "R3/R2="
				.Row = 5
				.Col = 1
				.Text = CStr(System.Math.Round(R3 / R2, 2))
				.Row = 6
				.Col = 0
				.Text = "Delta"
				.Row = 6
				.Col = 1
				.Text = CStr(del)
				.Row = 7
				.Col = 0
				.Text = "Delta1"
				.Row = 7
				.Col = 1
				.Text = CStr(del1)
				.Row = 8
				.Col = 0
				.Text = "Delta2"
				.Row = 8
				.Col = 1
				.Text = CStr(del2)
				.Row = 9
				.Col = 0
				.Text = "Delta3"
				.Row = 9
				.Col = 1
				.Text = CStr(del3)
				.Row = 10
				.Col = 0
				.Text = "T1"
				.Row = 10
				.Col = 1
				.Text = CStr(t1)
				.Row = 11
				.Col = 0
				.Text = "T2"
				.Row = 11
				.Col = 1
				.Text = CStr(t2)
				.Row = 12
				.Col = 0
				.Text = "P1"
				.Row = 12
				.Col = 1
				.Text = CStr(p1)
				.Row = 13
				.Col = 0
				.Text = "P2"
				.Row = 13
				.Col = 1
				.Text = CStr(p2)
				.Row = 14
				.Col = 0
				.Text = "L1"
				.Row = 14
				.Col = 1
				.Text = CStr(l1)
				.Row = 15
				.Col = 0
				.Text = "L2"
				.Row = 15
				.Col = 1
				.Text = CStr(l2)
				.Row = 16
				.Col = 0
				.Text = "L3"
				.Row = 16
				.Col = 1
				.Text = CStr(l3)
				.Row = 17
				.Col = 0
				.Text = "L"
				.Row = 17
				.Col = 1
				.Text = CStr(L)
				
				
			End With
			' List1 is not cleared in this branch, so it relies on the clear at the start of the
			' method; this list also puts R2 ahead of R1, unlike the grid and the unchecked
			' branch.
			formlist.List1.Items.Add("Name=  " & txt7.Text)
			formlist.List1.Items.Add("R2=Rmin=  " & R2)
			formlist.List1.Items.Add("R1=  " & R1)
			formlist.List1.Items.Add("R3=  " & R3)
			formlist.List1.Items.Add("R1/R2=  " & System.Math.Round(R1 / R2, 2))
			formlist.List1.Items.Add("R3/R2=  " & System.Math.Round(R3 / R2, 2))
			formlist.List1.Items.Add("Delta(degree)=  " & del)
			formlist.List1.Items.Add("Delta1(degree)=  " & del1)
			formlist.List1.Items.Add("Delta2(degree)=  " & del2)
			formlist.List1.Items.Add("Delta3(degree)=  " & del3)
			formlist.List1.Items.Add("T1=  " & t1)
			formlist.List1.Items.Add("T2=  " & t2)
			formlist.List1.Items.Add("p1=  " & p1)
			formlist.List1.Items.Add("p2=  " & p2)
			formlist.List1.Items.Add("L1=  " & l1)
			formlist.List1.Items.Add("L2=  " & l2)
			formlist.List1.Items.Add("L3=  " & l3)
			formlist.List1.Items.Add("L=  " & L)
			
		End If
		
	End Sub
	
	''' <summary>
	''' Reports the Command5 calculation using the name in txt27, with the same fourteen-row layout
	''' as the unchecked case of Command12.
	''' </summary>
	Private Sub Command13_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command13.Click
		
		' The calculation must run before the grid is filled, since every value below is read from
		' fields it sets.
		Command5_Click(Command5, New System.EventArgs())
		
		With formlist.msf1
			.Cols = 2
			.Rows = 14
			.Clear()
			.Row = 0
			.Col = 0
			.Text = "Name"
			.Row = 0
			.Col = 1
			.Text = txt27.Text
			.Row = 1
			.Col = 0
			.Text = "R1"
			.Row = 1
			.Col = 1
			.Text = CStr(R1)
			.Row = 2
			.Col = 0
			.Text = "R2=Rmin="
			.Row = 2
			.Col = 1
			.Text = CStr(R2)
			.Row = 3
			.Col = 0
			.Text = "R3"
			.Row = 3
			.Col = 1
			.Text = CStr(R3)
			.Row = 4
			.Col = 0
			.Text = "R1/R2="
			.Row = 4
			.Col = 1
			.Text = CStr(System.Math.Round(R1 / R2, 2))
			.Row = 5
			.Col = 0
			.Text = "R3/R2="
			.Row = 5
			.Col = 1
			.Text = CStr(System.Math.Round(R3 / R2, 2))
			.Row = 6
			.Col = 0
			.Text = "Delta"
			.Row = 6
			.Col = 1
			.Text = CStr(del)
			.Row = 7
			.Col = 0
			.Text = "Delta1"
			.Row = 7
			.Col = 1
			.Text = CStr(del1)
			.Row = 8
			.Col = 0
			.Text = "Delta2"
			.Row = 8
			.Col = 1
			.Text = CStr(del2)
			.Row = 9
			.Col = 0
			.Text = "Delta3"
			.Row = 9
			.Col = 1
			.Text = CStr(del3)
			.Row = 10
			.Col = 0
			.Text = "T1"
			.Row = 10
			.Col = 1
			.Text = CStr(t1)
			.Row = 11
			.Col = 0
			.Text = "T2"
			.Row = 11
			.Col = 1
			.Text = CStr(t2)
			.Row = 12
			.Col = 0
			.Text = "P1"
			.Row = 12
			.Col = 1
			.Text = CStr(p1)
			.Row = 13
			.Col = 0
			.Text = "P2"
			.Row = 13
			.Col = 1
			.Text = CStr(p2)
			
		End With
		' The list is filled after the grid and formlist is shown last, so the form appears with
		' both views already complete.
		formlist.List1.Items.Clear()
		With formlist.List1
			.Items.Clear()
			.Items.Add("Name=  " & txt27.Text)
			.Items.Add("R1=  " & R1)
			.Items.Add("R2=Rmin=  " & R2)
			.Items.Add("R3=  " & R3)
			.Items.Add("R1/R2=  " & System.Math.Round(R1 / R2, 2))
			.Items.Add("R3/R2=  " & System.Math.Round(R3 / R2, 2))
			.Items.Add("Delta(degree)=  " & del)
			.Items.Add("Delta1(degree)=  " & del1)
			.Items.Add("Delta2(degree)=  " & del2)
			.Items.Add("Delta3(degree)=  " & del3)
			' The list shows t1x and t2x under the T1 and T2 labels, while grid rows 10 and 11
			' above show t1 and t2.
			.Items.Add("T1=  " & t1x)
			.Items.Add("T2=  " & t2x)
			.Items.Add("p1=  " & p1)
			.Items.Add("p2=  " & p2)
			
		End With
		formlist.Show()
		
	End Sub
	
	''' <summary>
	''' Reports the Command7 calculation using the name in txt38; the grid and the list carry the
	''' same fourteen values in the same order.
	''' </summary>
	Private Sub Command14_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command14.Click
		
		' Running Command7_Click first refreshes the shared fields the grid and list read; without
		' it the report would show whatever the last calculation from any button left.
		Command7_Click(Command7, New System.EventArgs())
		
		With formlist.msf1
			.Cols = 2
			.Rows = 14
			.Clear()
			.Row = 0
			.Col = 0
			.Text = "Name"
			.Row = 0
			.Col = 1
			.Text = txt38.Text
			.Row = 1
			.Col = 0
			.Text = "R1"
			.Row = 1
			.Col = 1
			.Text = CStr(R1)
			.Row = 2
			.Col = 0
			.Text = "R2=Rmin="
			.Row = 2
			.Col = 1
			.Text = CStr(R2)
			.Row = 3
			.Col = 0
			.Text = "R3"
			.Row = 3
			.Col = 1
			.Text = CStr(R3)
			.Row = 4
			.Col = 0
			.Text = "R1/R2="
			.Row = 4
			.Col = 1
			.Text = CStr(System.Math.Round(R1 / R2, 2))
			.Row = 5
			.Col = 0
			.Text = "R3/R2="
			.Row = 5
			.Col = 1
			.Text = CStr(System.Math.Round(R3 / R2, 2))
			.Row = 6
			.Col = 0
			.Text = "Delta"
			.Row = 6
			.Col = 1
			.Text = CStr(del)
			.Row = 7
			.Col = 0
			.Text = "Delta1"
			.Row = 7
			.Col = 1
			.Text = CStr(del1)
			.Row = 8
			.Col = 0
			.Text = "Delta2"
			.Row = 8
			.Col = 1
			.Text = CStr(del2)
			.Row = 9
			.Col = 0
			.Text = "Delta3"
			.Row = 9
			.Col = 1
			.Text = CStr(del3)
			.Row = 10
			.Col = 0
			.Text = "T1"
			.Row = 10
			.Col = 1
			.Text = CStr(t1)
			.Row = 11
			.Col = 0
			.Text = "T2"
			.Row = 11
			.Col = 1
			.Text = CStr(t2)
			.Row = 12
			.Col = 0
			.Text = "P1"
			.Row = 12
			.Col = 1
			.Text = CStr(p1)
			.Row = 13
			.Col = 0
			.Text = "P2"
			.Row = 13
			.Col = 1
			.Text = CStr(p2)
			
		End With
		formlist.List1.Items.Clear()
		With formlist.List1
			.Items.Clear()
			.Items.Add("Name=  " & txt38.Text)
			.Items.Add("R1=  " & R1)
			.Items.Add("R2=Rmin=  " & R2)
			.Items.Add("R3=  " & R3)
			.Items.Add("R1/R2=  " & System.Math.Round(R1 / R2, 2))
			.Items.Add("R3/R2=  " & System.Math.Round(R3 / R2, 2))
			.Items.Add("Delta(degree)=  " & del)
			.Items.Add("Delta1(degree)=  " & del1)
			.Items.Add("Delta2(degree)=  " & del2)
			.Items.Add("Delta3(degree)=  " & del3)
			.Items.Add("T1=  " & t1)
			.Items.Add("T2=  " & t2)
			.Items.Add("p1=  " & p1)
			.Items.Add("p2=  " & p2)
		End With
		formlist.Show()
		
	End Sub
	
	''' <summary>
	''' Reports the Command10 calculation with the name in txt46, in the same fourteen-row grid and
	''' fourteen-item list.
	''' </summary>
	Private Sub Command15_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command15.Click
		
		' All four calculations write the same fields, so this call is what makes the values below
		' belong to Command10 rather than to whichever calculation ran last.
		Command10_Click(Command10, New System.EventArgs())
		
		
		With formlist.msf1
			.Cols = 2
			.Rows = 14
			.Clear()
			.Row = 0
			.Col = 0
			.Text = "Name"
			.Row = 0
			.Col = 1
			.Text = txt46.Text
			.Row = 1
			.Col = 0
			.Text = "R1"
			.Row = 1
			.Col = 1
			.Text = CStr(R1)
			.Row = 2
			.Col = 0
			.Text = "R2=Rmin="
			.Row = 2
			.Col = 1
			.Text = CStr(R2)
			.Row = 3
			.Col = 0
			.Text = "R3"
			.Row = 3
			.Col = 1
			.Text = CStr(R3)
			.Row = 4
			.Col = 0
			.Text = "R1/R2="
			.Row = 4
			.Col = 1
			.Text = CStr(System.Math.Round(R1 / R2, 2))
			.Row = 5
			.Col = 0
			.Text = "R3/R2="
			.Row = 5
			.Col = 1
			.Text = CStr(System.Math.Round(R3 / R2, 2))
			.Row = 6
			.Col = 0
			.Text = "Delta"
			.Row = 6
			.Col = 1
			.Text = CStr(del)
			.Row = 7
			.Col = 0
			.Text = "Delta1"
			.Row = 7
			.Col = 1
			.Text = CStr(del1)
			.Row = 8
			.Col = 0
			.Text = "Delta2"
			.Row = 8
			.Col = 1
			.Text = CStr(del2)
			.Row = 9
			.Col = 0
			.Text = "Delta3"
			.Row = 9
			.Col = 1
			.Text = CStr(del3)
			.Row = 10
			.Col = 0
			.Text = "T1"
			.Row = 10
			.Col = 1
			.Text = CStr(t1)
			.Row = 11
			.Col = 0
			.Text = "T2"
			.Row = 11
			.Col = 1
			.Text = CStr(t2)
			.Row = 12
			.Col = 0
			.Text = "P1"
			.Row = 12
			.Col = 1
			.Text = CStr(p1)
			.Row = 13
			.Col = 0
			.Text = "P2"
			.Row = 13
			.Col = 1
			.Text = CStr(p2)
			
		End With
		formlist.List1.Items.Clear()
		With formlist.List1
			.Items.Clear()
			.Items.Add("Name=  " & txt46.Text)
			.Items.Add("R1=  " & R1)
			.Items.Add("R2=Rmin=  " & R2)
			.Items.Add("R3=  " & R3)
			.Items.Add("R1/R2=  " & System.Math.Round(R1 / R2, 2))
			.Items.Add("R3/R2=  " & System.Math.Round(R3 / R2, 2))
			.Items.Add("Delta(degree)=  " & del)
			.Items.Add("Delta1(degree)=  " & del1)
			.Items.Add("Delta2(degree)=  " & del2)
			.Items.Add("Delta3(degree)=  " & del3)
			.Items.Add("T1=  " & t1)
			.Items.Add("T2=  " & t2)
			.Items.Add("p1=  " & p1)
			.Items.Add("p2=  " & p2)
			
		End With
		formlist.Show()
		
	End Sub
	
	''' <summary>
	''' Has no Handles clause, so this declaration alone does not attach it to any control event.
	''' </summary>
	Private Sub Command19_Click()
		
		' CStr(Today) gives the current date with no time part, in the short date pattern of the
		' current culture, so the text differs between locales.
		Text2.Text = CStr(Today)
		
	End Sub
End Class
