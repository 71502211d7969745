' Computes a length Lt from two values e1 and e2 and a speed v typed into text boxes, using the
' formula picked in Combo1, and shows the formula in lbl1 and the result in txt1. The load handler
' fills Combo1 with five labels, in English or in the other language depending on main.ttt1.Text.
' The selection handler and the button each rebuild the same five labels and compare Combo1.Text
' against them to choose a formula. The labels must match exactly in all three handlers, or no
' branch runs and txt1 keeps its old value.
Option Strict Off
Option Explicit On
Friend Class fasele
	Inherits System.Windows.Forms.Form
	Private Sub Combo1_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Combo1.SelectedIndexChanged
		Dim a1, b, c, d, E As String
		Dim e1, e2, v As Single
		' Val reads the leading numeric text and returns 0 for empty or non-numeric input, so
		' blank boxes give a length of zero instead of an error.
		e1 = Val(txte1.Text)
		e2 = Val(txte2.Text)
		v = Val(txtv.Text)
		' The language depends on the exact text "English" in main.ttt1, and any other value
		' selects the non-English labels.
		If main.ttt1.Text = "English" Then
			a1 = "Dever Before a Simple Circular Curve"
		Else
			a1 = "حداقل طول سرشکن قبل از يک قوس ساده"
		End If
		If main.ttt1.Text = "English" Then
			b = "Dever between tow Reverse Curve"
		Else
			b = "حداقل طول سرشکن بين دو قوس مرکب معکوس"
		End If
		If main.ttt1.Text = "English" Then
			c = "Dever between tow Compound Curve"
		Else
			c = "حداقل طول سرشکن بين دو قوس مرکب هم جهت"
		End If
		If main.ttt1.Text = "English" Then
			d = "Dever between tow Reverse Spiral Curve"
		Else
			d = "حداقل طول سرشکن بين دو قوس معکوس کلوتوئيدي"
		End If
		If main.ttt1.Text = "English" Then
			E = "Dever between Compound Curves and Spiral Curves"
		Else
			E = "حداقل طول سرشکن بين دو قوس معکوس مرکب و  کلوتوئيدي"
		End If
		If Combo1.Text = a1 Then
			lbl1.Text = "Lt=15(e0+e1).V"
			' For example, e1=0.04, e2=0.06 and v=80 give 15*0.1*80, about 120; with Option Strict
			' Off the number is converted to text implicitly.
			txt1.Text = 15 * (e1 + e2) * v
		End If
		If Combo1.Text = b Then
			lbl1.Text = "Lt=15(e1+e2).V"
			txt1.Text = 15 * (e1 + e2) * v
		End If
		If Combo1.Text = c Then
			lbl1.Text = "Lt=0.6 V"
			' Only v is used here, so e1 and e2 are ignored; v=80 gives 48.
			txt1.Text = 0.6 * v
		End If
		If Combo1.Text = d Then
			lbl1.Text = "Lt=13.65(e1+e2).V"
			txt1.Text = 13.65 * (e1 + e2) * v
		End If
		If Combo1.Text = E Then
			lbl1.Text = "Lt=[13.65(e1)+15(e2)].V"
			' With e1=0.04, e2=0.06 and v=80 this gives (0.546+0.9)*80, about 115.68.
			txt1.Text = (13.65 * e1 + 15 * e2) * v
		End If
	End Sub
	
	''' <summary>
	''' Repeats the selection logic so that a length can be recomputed after the text boxes are
	''' edited, without choosing the item again.
	''' </summary>
	Private Sub Command1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command1.Click
		Dim a1, b, c, d, E As String
		Dim e1, e2, v As Single
		e1 = Val(txte1.Text)
		e2 = Val(txte2.Text)
		v = Val(txtv.Text)
		If main.ttt1.Text = "English" Then
			a1 = "Dever Before a Simple Circular Curve"
		Else
			a1 = "حداقل طول سرشکن قبل از يک قوس ساده"
		End If
		If main.ttt1.Text = "English" Then
			b = "Dever between tow Reverse Curve"
		Else
			b = "حداقل طول سرشکن بين دو قوس مرکب معکوس"
		End If
		If main.ttt1.Text = "English" Then
			c = "Dever between tow Compound Curve"
		Else
			c = "حداقل طول سرشکن بين دو قوس مرکب هم جهت"
		End If
		If main.ttt1.Text = "English" Then
			d = "Dever between tow Reverse Spiral Curve"
		Else
			d = "حداقل طول سرشکن بين دو قوس معکوس کلوتوئيدي"
		End If
		If main.ttt1.Text = "English" Then
			E = "Dever between Compound Curves and Spiral Curves"
		Else
			E = "حداقل طول سرشکن بين دو قوس معکوس مرکب و  کلوتوئيدي"
		End If
		If Combo1.Text = a1 Then
			lbl1.Text = "Lt=15(e0+e1).V"
			txt1.Text = 15 * (e1 + e2) * v
		End If
		If Combo1.Text = b Then
			lbl1.Text = "Lt=15(e1+e2).V"
			txt1.Text = 15 * (e1 + e2) * v
		End If
		If Combo1.Text = c Then
			lbl1.Text = "Lt=0.6 V"
			txt1.Text = 0.6 * v
		End If
		If Combo1.Text = d Then
			lbl1.Text = "Lt=13.65(e1+e2).V"
			txt1.Text = 13.65 * (e1 + e2) * v
		End If
		If Combo1.Text = E Then
			lbl1.Text = "Lt=[13.65(e1)+15(e2)].V"
			txt1.Text = (13.65 * e1 + 15 * e2) * v
		End If
	End Sub
	
	Private Sub fasele_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		Dim a1, b, c, d, E As String
		If main.ttt1.Text = "English" Then
			' The title and button caption change only for English; otherwise the designer text
			' stays.
			Text = "Dever"
			Command1.Text = "Dever"
        End If
		If main.ttt1.Text = "English" Then
			a1 = "Dever Before a Simple Circular Curve"
		Else
			a1 = "حداقل طول سرشکن قبل از يک قوس ساده"
		End If
		If main.ttt1.Text = "English" Then
			b = "Dever between tow Reverse Curve"
		Else
			b = "حداقل طول سرشکن بين دو قوس مرکب معکوس"
		End If
		If main.ttt1.Text = "English" Then
			c = "Dever between tow Compound Curve"
		Else
			c = "حداقل طول سرشکن بين دو قوس مرکب هم جهت"
		End If
		If main.ttt1.Text = "English" Then
			d = "Dever between tow Reverse Spiral Curve"
		Else
			d = "حداقل طول سرشکن بين دو قوس معکوس کلوتوئيدي"
		End If
		If main.ttt1.Text = "English" Then
			E = "Dever between Compound Curves and Spiral Curves"
		Else
			E = "حداقل طول سرشکن بين دو قوس معکوس مرکب و  کلوتوئيدي"
		End If
		' Items are appended without clearing, in the order the formulas are listed.
		Combo1.Items.Add(a1)
		Combo1.Items.Add(b)
		Combo1.Items.Add(c)
		Combo1.Items.Add(d)
		Combo1.Items.Add(E)
	End Sub
End Class
