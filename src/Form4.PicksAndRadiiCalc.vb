' Computes a curve made of two arcs from three inputs: the first radius, the total deflection in
' degrees and the radius ratio. It lists the tangent lengths in List1, plus arc lengths and
' per-arc tangents when chk1 is checked. The combo handlers copy the chosen name into a text box,
' switch related buttons on or off, and then call the matching calculation handler directly, so
' choosing an entry recalculates at once. Invalid input goes to one labelled error block, whose
' message language follows main.ttt1.Text.
Imports System.Math
Partial Friend Class Form4
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
    Public WithEvents Command1 As System.Windows.Forms.Button
    Public WithEvents Command6 As System.Windows.Forms.Button
    Public WithEvents Command5 As System.Windows.Forms.Button
    Public WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Public WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Public WithEvents chdraw As System.Windows.Forms.CheckBox
#End Region 
  ''' <summary>
  ''' Both of these buttons do nothing but show Form2.
  ''' </summary>
  Private Sub cmd1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd1.Click
        Form2.Show()
  End Sub
  Private Sub cmd2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd2.Click
        Form2.Show()
  End Sub
  ''' <summary>
  ''' Choosing an entry stores its text as the name printed in the result list and reruns the
  ''' calculation with Command1 as the sender.
  ''' </summary>
  Private Sub Combo1_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Combo1.SelectedIndexChanged

        Command8.Enabled = False
        Command33.Enabled = True
        Command99.Enabled = True
        Button1.Enabled = True
        Text1.Text = Combo1.Text
        Command1_Click(Command1, New System.EventArgs())
    End Sub
    ''' <summary>
    ''' Same pattern as Combo1, writing the selection to txt35 and then running Command6_Click.
    ''' </summary>
    Private Sub Combo2_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Combo2.SelectedIndexChanged

        Command88.Enabled = False
        Command333.Enabled = True
        Command999.Enabled = True
        Button2.Enabled = True
        txt35.Text = Combo2.Text
        Command6_Click(Command6, New System.EventArgs())
    End Sub
    ''' <summary>
    ''' Same pattern as Combo1, writing the selection to txt25 and then running Command5_Click.
    ''' </summary>
    Private Sub Combo3_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Combo3.SelectedIndexChanged

        Command888.Enabled = False
        Command3333.Enabled = True
        Command9999.Enabled = True
        Button3.Enabled = True
        txt25.Text = Combo3.Text
        Command5_Click(Command5, New System.EventArgs())
    End Sub
    Private Sub Command1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)

        ' Command10 is switched back on only when the results are listed, so any failed run leaves
        ' it disabled.
        Command10.Enabled = False
        ' Ratios above 3 are refused with their own message before any error trap is set, so this
        ' path exits without reaching label 1.
        If Val(txt3.Text) > 3 Then
            If main.ttt1.Text = "English" Then
                MsgBox("Please Select (R2/R1)<3 ", MsgBoxStyle.Critical, "Error")
            Else
                MsgBox("را کمتر از 3 انتخاب کنيد  R2/R1 نسبت", MsgBoxStyle.Critical, "خطا")
            End If
            Exit Sub

        Else
            ' From here on, any runtime error jumps to the shared error block at label 1.
            On Error GoTo 1

        End If

        Dim b As String
        ' Val returns 0 for non-numeric text, so empty, zero, negative or non-numeric inputs all
        ' go to the same error block.
        If Val(txt1.Text) <= 0 Then GoTo 1
        If Val(txt2.Text) <= 0 Then GoTo 1
        If Val(txt3.Text) <= 0 Then GoTo 1

        del = txt2.Text
        R1 = Val(txt1.Text)
        R2 = Val(txt3.Text) * R1
        N = Val(txt3.Text)

        ' Splits the deflection so that del2/del1 equals N; for example, del=30 and N=2 give
        ' del2=20 and del1=10.
        del2 = (N * del) / (1 + N)
        del1 = del - del2

        ' Converts degrees to radians using a single-precision value of pi/180.
        delr = del * (0.0174532925F)
        del1r = del1 * (0.0174532925F)
        del2r = del2 * (0.0174532925F)

        ' Tangent lengths from the intersection point to each end of the combined curve; R1=100,
        ' N=2 and del=30 give T1≈38.856 and T2≈50.55.
        t1 = (R1 * (1 - Cos(delr)) + (R2 - R1) * (1 - Cos(del2r))) / Sin(delr)
        t2 = (R2 * (1 - Cos(delr)) - (R2 - R1) * (1 - Cos(del1r))) / Sin(delr)
        ' Each arc's length and its own tangent, R*tan(angle/2), which appear only in the detailed
        ' list.
        l1 = R1 * del1r
        l2 = R2 * del2r
        t11 = R1 * Tan(del1r / 2)
        t22 = R2 * Tan(del2r / 2)
        t1 = Math.Round(t1, 3)
        t2 = Math.Round(t2, 3)

        l1 = Math.Round(l1, 3)
        l2 = Math.Round(l2, 3)
        t11 = Math.Round(t11, 3)
        t22 = Math.Round(t22, 3)
        List1.Items.Clear()
        ' Unchecked chk1 gives the short list, which includes the rounded ratio; checked drops the
        ' ratio and adds L1, L2, t1 and t2.
        If chk1.CheckState = System.Windows.Forms.CheckState.Unchecked Then
            List1.Items.Add("Name=  " & Text1.Text)
            List1.Items.Add("R1=Rmin=  " & R1)
            List1.Items.Add("R2=  " & R2)
            List1.Items.Add("R2/R1=  " & Math.Round(R2 / R1, 2))
            List1.Items.Add("Delta(degree)=  " & del)
            List1.Items.Add("Delta1(degree)=  " & del1)
            List1.Items.Add("Delta2(degree)=  " & del2)
            List1.Items.Add("T1=  " & t1)
            List1.Items.Add("T2=  " & t2)
            Command10.Enabled = True
        Else
            List1.Items.Add("Name=  " & Text1.Text)
            List1.Items.Add("R1=Rmin=  " & R1)
            List1.Items.Add("R2=  " & R2)
            List1.Items.Add("Delta(degree)=  " & del)
            List1.Items.Add("Delta1=  " & del1)
            List1.Items.Add("Delta2=  " & del2)
            List1.Items.Add("T1=  " & t1)
            List1.Items.Add("T2=  " & t2)
            List1.Items.Add("L1=  " & l1)
            List1.Items.Add("L2=  " & l2)
            List1.Items.Add("t1=  " & t11)
            List1.Items.Add("t2=  " & t22)
            Command10.Enabled = True
        End If
        Exit Sub

1:
2:      If main.ttt1.Text = "English" Then
            b = MsgBox(" Please Enter Correct Data", MsgBoxStyle.Critical, "Error")
        Else
            b = MsgBox(" لطفا مقادير خواسته شده را درست وارد کنيد", MsgBoxStyle.Critical, "خطا")
        End If
        Exit Sub
3:
    End Sub
End Class
