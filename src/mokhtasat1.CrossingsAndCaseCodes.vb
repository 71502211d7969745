' Finds where pairs of straight lines cross, then sorts the outcome into a case code. Each line is
' given by a point from two text boxes and an angle whose tangent is used as the slope, and each
' crossing is written to a pair of boxes whose names end in "a". Command1_Click runs the ccmmd
' routines, then halat.minc and halat.minr, then jagozar1, which copies crossings into txt41 to
' txt56 wherever those read as zero. Last come the kccm checks, which compare those boxes with the
' inputs and write a code to txth. The class fields x, y, x01, y01, m1, m2, x02 and y02 are shared
' by all the ccmmd routines, so each call overwrites the last.
Imports VB = Microsoft.VisualBasic
Partial Friend Class mokhtasat1
	Inherits System.Windows.Forms.Form
	
#Region "کمینه کردن جوشگاه جواب ها  حد قابل قبول تنش ها و کرنش ها"
	
	Private Sub ccmmd6()
		
		y01 = Val(txt22.Text)
		m1 = Math.Tan(Val(txt29.Text))
		x01 = Val(txt21.Text)
		
		y02 = Val(txt10.Text)
		m2 = Math.Tan(Val(txt37.Text))
		x02 = Val(txt9.Text)
		
		' The test is exact, so slopes that differ only slightly pass it and give a very large x
		' from the tiny divisor.
		If m1 = m2 Then
			txt43a.Text = "x"
			txt44a.Text = "y"
		Else
			x = (y01 - y02 - (m1 * x01) + (m2 * x02)) / (m2 - m1)
			y = ((y01) - (m1 * x01) + (m1 * x))
			
			' The Double is turned into text using the current culture, and Val reads only "." as
			' the decimal point; hajm's c2 runs this under the invariant culture, which writes ".".
			txt43a.Text = x
			txt44a.Text = y
		End If
	End Sub
	
	Private Sub ccmmd7()
		
		y01 = Val(txt22.Text)
		m1 = Math.Tan(Val(txt29.Text))
		x01 = Val(txt21.Text)
		
		y02 = Val(txt4.Text)
		m2 = Math.Tan(Val(txt39.Text))
		x02 = Val(txt3.Text)
		
		If m1 = m2 Then
			txt47a.Text = "x"
			txt48a.Text = "y"
		Else
			x = (y01 - y02 - (m1 * x01) + (m2 * x02)) / (m2 - m1)
			y = ((y01) - (m1 * x01) + (m1 * x))
			
			txt47a.Text = x
			txt48a.Text = y
		End If
	End Sub
	
	Private Sub ccmmd8()
		
		y01 = Val(txt22.Text)
		m1 = Math.Tan(Val(txt29.Text))
		x01 = Val(txt21.Text)
		
		y02 = Val(txt8.Text)
		' With m2 = 0 the x02 term drops out, so txt7 has no effect and the crossing lies at y =
		' txt8. Only a base line whose slope is exactly 0 reaches the parallel branch.
		m2 = 0
		x02 = Val(txt7.Text)
		
		If m1 = m2 Then
			txt45a.Text = "x"
			txt46a.Text = "y"
		Else
			x = (y01 - y02 - (m1 * x01) + (m2 * x02)) / (m2 - m1)
			y = ((y01) - (m1 * x01) + (m1 * x))
			
			txt45a.Text = x
			txt46a.Text = y
		End If
	End Sub
	
	Private Sub ccmmd9()
		
		y01 = Val(txt26.Text)
		m1 = Math.Tan(Val(txt31.Text))
		x01 = Val(txt25.Text)
		
		y02 = Val(txt12.Text)
		m2 = Math.Tan(Val(txt40.Text))
		x02 = Val(txt11.Text)
		
		If m1 = m2 Then
			txt49a.Text = "x"
			txt50a.Text = "y"
		Else
			x = (y01 - y02 - (m1 * x01) + (m2 * x02)) / (m2 - m1)
			y = ((y01) - (m1 * x01) + (m1 * x))
			
			txt49a.Text = x
			txt50a.Text = y
		End If
	End Sub
	
	Private Sub ccmmd10()
		
		y01 = Val(txt26.Text)
		m1 = Math.Tan(Val(txt31.Text))
		x01 = Val(txt25.Text)
		
		y02 = Val(txt14.Text)
		m2 = Math.Tan(Val(txt36.Text))
		x02 = Val(txt13.Text)
		
		If m1 = m2 Then
			txt51a.Text = "x"
			txt52a.Text = "y"
		Else
			x = (y01 - y02 - (m1 * x01) + (m2 * x02)) / (m2 - m1)
			y = ((y01) - (m1 * x01) + (m1 * x))
			
			txt51a.Text = x
			txt52a.Text = y
		End If
	End Sub
	
	Private Sub ccmmd11()
		
		y01 = Val(txt26.Text)
		m1 = Math.Tan(Val(txt31.Text))
		x01 = Val(txt25.Text)
		
		y02 = Val(txt18.Text)
		m2 = Math.Tan(Val(txt38.Text))
		x02 = Val(txt17.Text)
		
		If m1 = m2 Then
			txt55a.Text = "x"
			txt56a.Text = "y"
		Else
			x = (y01 - y02 - (m1 * x01) + (m2 * x02)) / (m2 - m1)
			y = ((y01) - (m1 * x01) + (m1 * x))
			
			txt55a.Text = x
			txt56a.Text = y
		End If
	End Sub
	
	Private Sub ccmmd12()
		
		y01 = Val(txt26.Text)
		m1 = Math.Tan(Val(txt31.Text))
		x01 = Val(txt25.Text)
		
		y02 = Val(txt16.Text)
		' As in ccmmd8, this is a horizontal line at height txt16, so txt15 does not change the
		' crossing written to txt53a and txt54a.
		m2 = 0
		x02 = Val(txt15.Text)
		
		If m1 = m2 Then
			txt53a.Text = "x"
			txt54a.Text = "y"
		Else
			x = (y01 - y02 - (m1 * x01) + (m2 * x02)) / (m2 - m1)
			y = ((y01) - (m1 * x01) + (m1 * x))
			
			txt53a.Text = x
			txt54a.Text = y
		End If
	End Sub
	
#End Region 
	
#Region "کنترل قیود و بدست آوردن منطقه"
	
	''' <summary>
	''' Each kccm routine is a chain of nested comparisons. It writes its code to txth only when
	''' every comparison holds, and otherwise leaves txth unchanged.
	''' </summary>
	Private Sub kccm1()
		
		If Val(txt2.Text) > Val(txt20.Text) Then
			If Val(txt42.Text) < Val(txt8.Text) Then
				If Val(txt52.Text) < Val(txt16.Text) Then
					If Val(txt41.Text) < Val(txt7.Text) Then
						If Val(txt51.Text) > Val(txt15.Text) Then
							txth.Text = "1"
						End If
					End If
				End If
			End If
		End If
	End Sub
	
	Private Sub kccm2()
		' Unlike kccm1, this branch needs txt2 below txt20, and it compares txt44 with the
		' crossing in txt46 rather than with an input box.
		If Val(txt2.Text) < Val(txt20.Text) Then
			If Val(txt44.Text) > Val(txt46.Text) Then
				If Val(txt56.Text) > Val(txt18.Text) Then
					If Val(txt43.Text) < Val(txt9.Text) Then
						If Val(txt55.Text) > Val(txt17.Text) Then
							txth.Text = "2"
						End If
					End If
				End If
			End If
		End If
	End Sub
	
	Private Sub kccm31()
		
		If Val(txt2.Text) > Val(txt20.Text) Then
			' VB And and Or evaluate both sides. Together the two tests require txt5 < txt47 < 0.
			If (Val(txt47.Text) > Val(txt5.Text)) And (Val(txt47.Text) < 0) Then
				' This passes when txt49 lies outside the range from 0 to txt13, on either side.
				If (Val(txt49.Text) > Val(txt13.Text)) Or (Val(txt49.Text) < 0) Then
					' kccm31 and kccm3 differ only here and on the next line: this one compares
					' with txt13 and txt14, while kccm3 uses txt15 and txt16.
					If Val(txt51.Text) > Val(txt13.Text) Then
						If Val(txt52.Text) < Val(txt14.Text) Then
							If Val(txt43.Text) < Val(txt9.Text) Then
								If Val(txt44.Text) > Val(txt10.Text) Then
									txth.Text = "31"
								End If
							End If
						End If
					End If
				End If
			End If
		End If
	End Sub
	
	Private Sub kccm3()
		
		If Val(txt2.Text) > Val(txt20.Text) Then
			If (Val(txt47.Text) > Val(txt5.Text)) And (Val(txt47.Text) < 0) Then
				If (Val(txt49.Text) > Val(txt13.Text)) Or (Val(txt49.Text) < 0) Then
					If Val(txt51.Text) > Val(txt15.Text) Then
						If Val(txt52.Text) < Val(txt16.Text) Then
							If Val(txt43.Text) < Val(txt9.Text) Then
								If Val(txt44.Text) > Val(txt10.Text) Then
									txth.Text = "3"
								End If
							End If
						End If
					End If
				End If
			End If
		End If
	End Sub
	
	Private Sub kccm41()
		
		If Val(txt2.Text) > Val(txt20.Text) Then
			' This needs 0 < txt49 < txt13, the reverse of the txt49 test in kccm3.
			If (Val(txt49.Text) < Val(txt13.Text)) And (Val(txt49.Text) > 0) Then
				If (Val(txt47.Text) < Val(txt5.Text)) Or (Val(txt47.Text) > 0) Then
					' kccm41 compares with txt5 and txt6 here, while kccm4 uses txt7 and txt8.
					If Val(txt41.Text) < Val(txt5.Text) Then
						If Val(txt42.Text) < Val(txt6.Text) Then
							If Val(txt55.Text) > Val(txt17.Text) Then
								If Val(txt56.Text) > Val(txt18.Text) Then
									txth.Text = "41"
								End If
							End If
						End If
					End If
				End If
			End If
		End If
	End Sub
	
	Private Sub kccm4()
		
		If Val(txt2.Text) > Val(txt20.Text) Then
			If (Val(txt49.Text) < Val(txt13.Text)) And (Val(txt49.Text) > 0) Then
				If (Val(txt47.Text) < Val(txt5.Text)) Or (Val(txt47.Text) > 0) Then
					If Val(txt41.Text) < Val(txt7.Text) Then
						If Val(txt42.Text) < Val(txt8.Text) Then
							If Val(txt55.Text) > Val(txt17.Text) Then
								If Val(txt56.Text) > Val(txt18.Text) Then
									txth.Text = "4"
								End If
							End If
						End If
					End If
				End If
			End If
		End If
	End Sub
	
	Private Sub kccm51()
		
		If Val(txt2.Text) < Val(txt20.Text) Then
			If (Val(txt49.Text) < Val(txt13.Text)) And (Val(txt49.Text) > 0) Then
				If (Val(txt47.Text) < Val(txt5.Text)) Or (Val(txt47.Text) > 0) Then
					If Val(txt43.Text) < Val(txt9.Text) Then
						If Val(txt44.Text) > Val(txt10.Text) Then
							If Val(txt51.Text) > Val(txt13.Text) Then
								If Val(txt52.Text) < Val(txt14.Text) Then
									txth.Text = "51"
								End If
							End If
						End If
					End If
				End If
			End If
		End If
	End Sub
	
	Private Sub kccm5()
		
		If Val(txt2.Text) < Val(txt20.Text) Then
			If (Val(txt49.Text) < Val(txt13.Text)) And (Val(txt49.Text) > 0) Then
				If (Val(txt47.Text) < Val(txt5.Text)) Or (Val(txt47.Text) > 0) Then
					If Val(txt43.Text) < Val(txt9.Text) Then
						If Val(txt44.Text) > Val(txt10.Text) Then
							If Val(txt51.Text) > Val(txt15.Text) Then
								If Val(txt52.Text) < Val(txt16.Text) Then
									txth.Text = "5"
								End If
							End If
						End If
					End If
				End If
			End If
		End If
	End Sub
	
	Private Sub kccm61()
		
		If Val(txt2.Text) < Val(txt20.Text) Then
			If (Val(txt47.Text) > Val(txt5.Text)) And (Val(txt47.Text) < 0) Then
				If (Val(txt49.Text) > Val(txt13.Text)) Or (Val(txt49.Text) < 0) Then
					If Val(txt55.Text) > Val(txt17.Text) Then
						If Val(txt56.Text) > Val(txt18.Text) Then
							If Val(txt41.Text) < Val(txt5.Text) Then
								If Val(txt42.Text) < Val(txt6.Text) Then
									txth.Text = "61"
								End If
							End If
						End If
					End If
				End If
			End If
		End If
	End Sub
	
	Private Sub kccm6()
		
		If Val(txt2.Text) < Val(txt20.Text) Then
			If (Val(txt47.Text) > Val(txt5.Text)) And (Val(txt47.Text) < 0) Then
				If (Val(txt49.Text) > Val(txt13.Text)) Or (Val(txt49.Text) < 0) Then
					If Val(txt55.Text) > Val(txt17.Text) Then
						If Val(txt56.Text) > Val(txt18.Text) Then
							If Val(txt41.Text) < Val(txt7.Text) Then
								If Val(txt42.Text) < Val(txt8.Text) Then
									txth.Text = "6"
								End If
							End If
						End If
					End If
				End If
			End If
		End If
	End Sub
	
	Private Sub kccm7()
		
		If Val(txt2.Text) > Val(txt20.Text) Then
			If Val(txt42.Text) > Val(txt8.Text) Then
				If Val(txt44.Text) > Val(txt10.Text) Then
					If Val(txt52.Text) < Val(txt16.Text) Then
						' Together with the next test, this needs txt7 < txt41 < txt5. If txt7 is
						' not below txt5, no value passes.
						If Val(txt41.Text) < Val(txt5.Text) Then
							If Val(txt41.Text) > Val(txt7.Text) Then
								txth.Text = "7"
								
							End If
						End If
					End If
				End If
			End If
		End If
	End Sub
	
	Private Sub kccm8()
		
		If Val(txt2.Text) > Val(txt20.Text) Then
			If Val(txt52.Text) > Val(txt16.Text) Then
				If Val(txt56.Text) > Val(txt18.Text) Then
					If Val(txt42.Text) < Val(txt8.Text) Then
						' Together with the next test, this needs txt13 < txt51 < txt15.
						If Val(txt51.Text) > Val(txt13.Text) Then
							If Val(txt51.Text) < Val(txt15.Text) Then
								txth.Text = "8"
							End If
						End If
					End If
				End If
			End If
		End If
	End Sub
	
	Private Sub kccm9()
		
		If Val(txt2.Text) > Val(txt20.Text) Then
			If Val(txt42.Text) > Val(txt8.Text) Then
				' The checks here and below keep txt42 between txt8 and txt6 and txt52 between
				' txt16 and txt14.
				If Val(txt42.Text) < Val(txt6.Text) Then
					If Val(txt52.Text) > Val(txt16.Text) Then
						If Val(txt52.Text) < Val(txt14.Text) Then
							txth.Text = "9"
						End If
					End If
				End If
			End If
		End If
	End Sub

#End Region 
	
#Region "جاگذاري مقادير کمينه وبيشينه "

	''' <summary>
	''' Fills each box from txt41 to txt56 with its computed crossing only when the box reads as
	''' zero, so a non-zero value already in a box is kept.
	''' </summary>
	Private Sub jagozar1()

		' Val gives 0 for an empty box, for text that does not start with a number and for "0", so
		' all of these are replaced. A letter copied in from the parallel case still reads as 0
		' and is replaced again on the next run.
		If Val(txt47.Text) = 0 Then txt47.Text = txt47a.Text
		If Val(txt48.Text) = 0 Then txt48.Text = txt48a.Text
		If Val(txt41.Text) = 0 Then txt41.Text = txt41a.Text
		If Val(txt42.Text) = 0 Then txt42.Text = txt42a.Text
		If Val(txt45.Text) = 0 Then txt45.Text = txt45a.Text
		If Val(txt46.Text) = 0 Then txt46.Text = txt46a.Text

		If Val(txt43.Text) = 0 Then txt43.Text = txt43a.Text
		If Val(txt44.Text) = 0 Then txt44.Text = txt44a.Text
		If Val(txt49.Text) = 0 Then txt49.Text = txt49a.Text
		If Val(txt50.Text) = 0 Then txt50.Text = txt50a.Text

		If Val(txt51.Text) = 0 Then txt51.Text = txt51a.Text
		If Val(txt52.Text) = 0 Then txt52.Text = txt52a.Text
		If Val(txt53.Text) = 0 Then txt53.Text = txt53a.Text
		If Val(txt54.Text) = 0 Then txt54.Text = txt54a.Text
		If Val(txt55.Text) = 0 Then txt55.Text = txt55a.Text
		If Val(txt56.Text) = 0 Then txt56.Text = txt56a.Text

	End Sub


	Private Sub Command1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command1.Click
		
		ccmmd1()
		ccmmd2()
		ccmmd3()
		ccmmd4()
		ccmmd5()
		ccmmd6()
		ccmmd7()
		ccmmd8()
		ccmmd9()
		ccmmd10()
		ccmmd11()
		ccmmd12()
		
		halat.minc()
		halat.minr()
		
		' This must follow the crossing routines so the a-boxes hold this run's results. It must
		' also come before the kccm checks, which read txt41 to txt56.
		jagozar1()
		
		' Codes are written in this order, so when several checks hold, the last one listed wins.
		' For example, if both kccm3 and kccm31 hold, txth ends as 31.
		kccm1()
		kccm2()
		kccm3()
		kccm31()
		kccm4()
		kccm41()
		kccm5()
		kccm51()
		kccm6()
		kccm61()
		kccm7()
		kccm8()
		kccm9()
		
	End Sub
	
	Public Sub pakk3()
		' Runs the whole calculation from outside the form by calling the click handler directly,
		' passing Command1 as the sender.
		Command1_Click(Command1, New System.EventArgs())
		
	End Sub
	
	Public Sub pakk4()
		
		Me.Close()
	End Sub
	
#End Region 
	
	Private Sub mokhtasat1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
	End Sub
	
End Class
