''' <summary>
''' Minimum radius of a horizontal curve from the design speed V (km/h), the superelevation e and
''' the side friction f. The result in lbl1 is what Form3 takes as its R min.
''' </summary>
Friend Class Form2
	Inherits System.Windows.Forms.Form

	Private Sub Form2_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
		Call zaban()
	End Sub

	Private Sub Command1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Command1.Click
		Dim v, ee, f As Double
		v = Val(txt1.Text)
		ee = Val(txt2.Text)
		f = Val(txt3.Text)
		If v <= 0 Or ee + f <= 0 Then
			If main.ttt1.Text = "English" Then
				MsgBox(" Please Enter Correct Data", MsgBoxStyle.Critical, "Error")
			Else
				MsgBox(" لطفا مقادير خواسته شده را درست وارد کنيد", MsgBoxStyle.Critical, "خطا")
			End If
			Exit Sub
		End If
		' R = V² / (127.2 (e + f)), the formula Form8 uses: V = 80, e = 0.08 and f = 0.1 give 279.525.
		lbl1.Text = Math.Round(v ^ 2 / (127.2 * (ee + f)), 3)
	End Sub

	Private Sub Command2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Command2.Click
		Me.Close()
	End Sub
End Class
