' Computes the elements of a spiral transition curve from the form's inputs, lists them and draws
' the result. The cm0 Click handler checks the inputs and fills the shared fields Ls, DR, t1, T, a
' and tou. It clears refused only when every step succeeds. The cm10 handler runs cm0 first, lists
' those values and ten points of the cubic spiral, and finds the circle centre. It then adds two
' polylines, two radius lines and an arc to draw2's drawing through CadApi. The second polyline's
' points are read back from rasmeghos1's text boxes after each mdavaran.davaran call.
Partial Friend Class Form8
    Inherits System.Windows.Forms.Form

    Public WithEvents chdraw As System.Windows.Forms.CheckBox

    Private Sub H()
    End Sub
    ''' <summary>
    ''' refused stays True unless the calculation finishes, and any non-positive value in txt1,
    ''' txt2, txt3 or Text2 jumps straight to the error message.
    ''' </summary>
    Private Sub cm0_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cm0.Click
        List1.Visible = True

        List1.Items.Clear()
        refused = True
        If Val(txt1.Text) <= 0 Then GoTo 1
        If Val(txt2.Text) <= 0 Then GoTo 1
        If Val(txt3.Text) <= 0 Then GoTo 1
        If Val(Text2.Text) <= 0 Then GoTo 1


        On Error GoTo 1
        r = Val(txt1.Text)
        del = Val(txt2.Text)
        ' 0.017453292 is pi/180, so the angle typed in degrees is used in radians.
        delr = del * 0.017453292F
        Ls1 = (Val(txt3.Text) ^ 3) / (28 * r)
        Ls2 = (13.65 * Val(txt3.Text) * Val(txt4.Text))
        ' Ls is the larger of the two candidate lengths.
        If Ls1 >= Ls2 Then
            Ls = Ls1
        Else
            Ls = Ls2
        End If
        ' Worked example with R=300 and Ls=60: DR = 3600/7200 = 0.5, a = sqrt(18000) ≈ 134.164,
        ' and tou = 60/600 = 0.1 radian.
        DR = (Ls ^ 2) / (24 * r)
        t1 = (r + DR) * Math.Tan(delr / 2)
        T = t1 + Ls / 2
        a = (r * Ls) ^ 0.5
        tou = Ls / (2 * r)
        ' Rounding comes after every value has been derived, but cm10 works from these rounded
        ' values.
        Ls = Math.Round(Ls, 3)
        DR = Math.Round(DR, 3)
        t1 = Math.Round(t1, 3)
        T = Math.Round(T, 3)
        a = Math.Round(a, 3)
        tou = Math.Round(tou, 3)

        refused = False
        Exit Sub
1:
2:      If main.ttt1.Text = "English" Then MsgBox(" Please Enter Correct Data", MsgBoxStyle.Critical, "Error") Else MsgBox(" لطفا مقادير خواسته شده را درست وارد کنيد", MsgBoxStyle.Critical, "خطا")
        Exit Sub
3:
    End Sub

    ''' <summary>
    ''' Reuses cm0 to validate and fill the shared fields, and stops if cm0 set refused.
    ''' </summary>
    Private Sub cm10_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cm10.Click
        cm0_Click(cm0, New System.EventArgs())
        If refused Then Exit Sub

        ' Any runtime error here ends the handler with its message.
        On Error GoTo 3
        List1.Items.Add("Name=  " & Text1.Text)
        List1.Items.Add("R=Rmin=  " & txt1.Text)
        List1.Items.Add("Delta=  " & txt2.Text)
        List1.Items.Add("Ls=  " & Ls)
        List1.Items.Add("Delta R =  " & DR)
        List1.Items.Add("t=  " & t1)
        List1.Items.Add("T=  " & T)
        List1.Items.Add("A=  " & a)
        List1.Items.Add("tou =  " & tou)

        ' With N=10 the step below is Ls/10.
        N = 10


        Dim x2, x3, x4, x5, x6, x7, x8, x9, x10 As Single
        Dim y2, y3, y4, y5, y6, y7, y8, y9, y10 As Single
        ' This local r hides the radius field, so the centre calculation must use Me.r.
        Dim r As Single

        ' Points are Ls/N apart and exactly ten are produced, so x10 = Ls.
        r = Ls / N
        ' Each later x adds this step to the rounded x before it, and y = x³/(6a²). With Ls=60 the
        ' step is 6, x10 = 60, and y10 = 216000/(6·18000) = 2.
        x1 = r
        y1 = (x1 ^ 3) / (6 * a ^ 2)
        x1 = Math.Round(x1, 3)
        y1 = Math.Round(y1, 3)
        List1.Items.Add("x1=  " & x1 & Space(5) & "y1=" & y1)

        x2 = r + x1
        y2 = (x2 ^ 3) / (6 * a ^ 2)
        x2 = Math.Round(x2, 3)
        y2 = Math.Round(y2, 3)
        List1.Items.Add("x2=  " & x2 & Space(5) & "y2=  " & y2)
        x3 = x2 + x1
        y3 = (x3 ^ 3) / (6 * a ^ 2)
        x3 = Math.Round(x3, 3)
        y3 = Math.Round(y3, 3)
        List1.Items.Add("x3=  " & x3 & Space(5) & "y3=  " & y3)
        x4 = x3 + x1
        y4 = (x4 ^ 3) / (6 * a ^ 2)
        x4 = Math.Round(x4, 3)
        y4 = Math.Round(y4, 3)
        List1.Items.Add("x4=  " & x4 & Space(5) & "y4=  " & y4)
        x5 = x4 + x1
        y5 = (x5 ^ 3) / (6 * a ^ 2)
        x5 = Math.Round(x5, 3)
        y5 = Math.Round(y5, 3)
        List1.Items.Add("x5=  " & x5 & Space(5) & "y5=  " & y5)
        x6 = x5 + x1
        y6 = (x6 ^ 3) / (6 * a ^ 2)
        x6 = Math.Round(x6, 3)
        y6 = Math.Round(y6, 3)
        List1.Items.Add("x6=  " & x6 & Space(5) & "y6=  " & y6)
        x7 = x6 + x1
        y7 = (x7 ^ 3) / (6 * a ^ 2)
        x7 = Math.Round(x7, 3)
        y7 = Math.Round(y7, 3)
        List1.Items.Add("x7=  " & x7 & Space(5) & "y7=  " & y7)
        x8 = x7 + x1
        y8 = (x8 ^ 3) / (6 * a ^ 2)
        x8 = Math.Round(x8, 3)
        y8 = Math.Round(y8, 3)
        List1.Items.Add("x8=  " & x8 & Space(5) & "y8=  " & y8)
        x9 = x8 + x1
        y9 = (x9 ^ 3) / (6 * a ^ 2)
        x9 = Math.Round(x9, 3)
        y9 = Math.Round(y9, 3)
        List1.Items.Add("x9=  " & x9 & Space(5) & "y9=  " & y9)
        x10 = x9 + x1
        y10 = (x10 ^ 3) / (6 * a ^ 2)
        x10 = Math.Round(x10, 3)
        y10 = Math.Round(y10, 3)
        List1.Items.Add("x10=  " & x10 & Space(5) & "y10=  " & y10)

        ' The circle centre lies R back along the normal at the spiral's end. With tou=0.1: x0 =
        ' 60 − 300·sin 0.1 ≈ 30.05 and y0 = 2 + 300·cos 0.1 ≈ 300.50, which is about R + DR above
        ' the tangent.
        x0 = x10 - Me.r * Math.Sin(tou)
        y0 = y10 + Me.r * Math.Cos(tou)
        x0 = Math.Round(x0, 3)
        y0 = Math.Round(y0, 3)

        List1.Items.Add("X0=  " & x0 & Space(5) & "Y0=  " & y0)
        Dim ht1 As String
        Dim cx0, cy0 As Single
        Dim ppl As Integer
        ' The vertex list is cleared before each batch, so each polyline is built from the points
        ' added just before it.
        CadApi.CadClearVertices()

        ' Shifting every x by −T puts the spiral's start at (−T, 0).
        CadApi.CadAddVertex(-T, 0, 0.0#)
        CadApi.CadAddVertex(x1 - T, y1, 0.0#)
        CadApi.CadAddVertex(x2 - T, y2, 0.0#)
        CadApi.CadAddVertex(x3 - T, y3, 0.0#)
        CadApi.CadAddVertex(x4 - T, y4, 0.0#)
        CadApi.CadAddVertex(x5 - T, y5, 0.0#)
        CadApi.CadAddVertex(x6 - T, y6, 0.0#)
        CadApi.CadAddVertex(x7 - T, y7, 0.0#)
        CadApi.CadAddVertex(x8 - T, y8, 0.0#)
        CadApi.CadAddVertex(x9 - T, y9, 0.0#)
        CadApi.CadAddVertex(x10 - T, y10, 0.0#)


        ppl = CadApi.CadAddPolyline(draw2.hDwg, 0, 0)


        CadApi.CadClearVertices()
        ' Each point is mirrored to T − x and passed with del to davaran, and its result is read
        ' from rasmeghos1.tx and ty. Each read must follow its call, and cx0 and cy0 finish
        ' holding the last point, which the lines and arc below use.
        mdavaran.davaran(T, 0, del, True)
        cx0 = rasmeghos1.tx.Text
        cy0 = rasmeghos1.ty.Text
        CadApi.CadAddVertex(cx0, cy0, 0.0#)

        mdavaran.davaran(-x1 + T, y1, del, True)
        cx0 = rasmeghos1.tx.Text
        cy0 = rasmeghos1.ty.Text
        CadApi.CadAddVertex(cx0, cy0, 0.0#)

        mdavaran.davaran(-x2 + T, y2, del, True)
        cx0 = rasmeghos1.tx.Text
        cy0 = rasmeghos1.ty.Text
        CadApi.CadAddVertex(cx0, cy0, 0.0#)

        mdavaran.davaran(-x3 + T, y3, del, True)
        cx0 = rasmeghos1.tx.Text
        cy0 = rasmeghos1.ty.Text
        CadApi.CadAddVertex(cx0, cy0, 0.0#)

        mdavaran.davaran(-x4 + T, y4, del, True)
        cx0 = rasmeghos1.tx.Text
        cy0 = rasmeghos1.ty.Text
        CadApi.CadAddVertex(cx0, cy0, 0.0#)

        mdavaran.davaran(-x5 + T, y5, del, True)
        cx0 = rasmeghos1.tx.Text
        cy0 = rasmeghos1.ty.Text
        CadApi.CadAddVertex(cx0, cy0, 0.0#)

        mdavaran.davaran(-x6 + T, y6, del, True)
        cx0 = rasmeghos1.tx.Text
        cy0 = rasmeghos1.ty.Text
        CadApi.CadAddVertex(cx0, cy0, 0.0#)

        mdavaran.davaran(-x7 + T, y7, del, True)
        cx0 = rasmeghos1.tx.Text
        cy0 = rasmeghos1.ty.Text
        CadApi.CadAddVertex(cx0, cy0, 0.0#)

        mdavaran.davaran(-x8 + T, y8, del, True)
        cx0 = rasmeghos1.tx.Text
        cy0 = rasmeghos1.ty.Text
        CadApi.CadAddVertex(cx0, cy0, 0.0#)

        mdavaran.davaran(-x9 + T, y9, del, True)
        cx0 = rasmeghos1.tx.Text
        cy0 = rasmeghos1.ty.Text
        CadApi.CadAddVertex(cx0, cy0, 0.0#)

        mdavaran.davaran(-x10 + T, y10, del, True)
        cx0 = rasmeghos1.tx.Text
        cy0 = rasmeghos1.ty.Text
        CadApi.CadAddVertex(cx0, cy0, 0.0#)

        ppl = CadApi.CadAddPolyline(draw2.hDwg, 0, 0)
        ' Both radius lines run from a spiral end to the centre and get colour 3.
        ht1 = CadApi.CadAddLine(draw2.hDwg, x10 - T, y10, 0.0#, x0 - T, y0, 0.0#)
        CadApi.CadEntityPutColor(CInt(ht1), 3)
        ht1 = CadApi.CadAddLine(draw2.hDwg, cx0, cy0, 0.0#, x0 - T, y0, 0.0#)
        CadApi.CadEntityPutColor(CInt(ht1), 3)
        ' The arc is centred on the circle centre and spans between the ends of the two spirals.
        CadApi.CadAddArcCSE(draw2.hDwg, x0 - T, y0, 0.0#, x10 - T, y10, cx0, cy0, -1)
        ' The drawing is refreshed only after every entity has been added.
        CadApi2.CadUpdate(draw2.hDwg)

3:
        If Err.Number <> 0 Then MsgBox(Err.Description)
    End Sub
End Class
