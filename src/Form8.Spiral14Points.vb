' Computes fourteen points of the curve y = x^3/(6a^2) at even steps along Ls, lists the inputs
' and rounded coordinates in List1, and draws the result into draw2's drawing through CadApi. The
' form-level values Ls, a, tou, r, T and del feed the formulas, and this only happens once
' cm0_Click has run without setting refused. Two polylines are drawn: one shifted by -T, and one
' mirrored and passed point by point through mdavaran.davaran, whose output is read back from
' rasmeghos1's text boxes. Two lines and an arc then join both curve ends to an offset point
' X0,Y0.
Option Strict Off
Option Explicit On
Partial Friend Class Form8
    Inherits System.Windows.Forms.Form

    Private Sub cm14_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cm14.Click
        Dim hDwg As Integer
        Dim c, d As Single
        Dim s As String
        Dim dx As Single
        ' refused is checked only after cm0_Click returns, so a refusal stops this method before
        ' it lists or draws anything.
        cm0_Click(cm0, New System.EventArgs())
        If refused Then Exit Sub
        ' Any runtime error from here jumps to er, which shows its message; the list and the
        ' drawing may be left half built.
        On Error GoTo er


        List1.Items.Add("Name=  " & Text1.Text)
        List1.Items.Add("R=Rmin=  " & txt1.Text)
        List1.Items.Add("Delta=  " & txt2.Text)
        List1.Items.Add("Ls=  " & CStr(Ls))
        List1.Items.Add("Delta R =  " & CStr(DR))
        List1.Items.Add("t=  " & CStr(t1))
        List1.Items.Add("T=  " & CStr(T))
        List1.Items.Add("A=  " & CStr(a))
        List1.Items.Add("tou =  " & CStr(tou))
        ' Only fourteen points are ever produced, so the step is Ls/14 and x14 reaches Ls
        ' whatever Text2 holds.
        N = 14

        ' For example, Ls = 70 gives dx = 5, and with a = 100 the first ordinate is 125/60000 ≈
        ' 0.00208, which is listed as 0.002.
        dx = Ls / N
        x1 = dx
        y1 = (x1 ^ 3) / (6 * a ^ 2)

        ' y1 is computed before rounding, so it uses the unrounded x. The rounded pair is then
        ' both listed and drawn.
        x1 = System.Math.Round(x1, 3)
        y1 = System.Math.Round(y1, 3)

        List1.Items.Add("x1=  " & CStr(x1) & "     y1=" & CStr(y1))
        Dim x2, x3, x4, x5, x6, x7, x8, x9, x10, x11, x12, x13, x14 As Single
        Dim y2, y3, y4, y5, y6, y7, y8, y9, y10, y11, y12, y13, y14 As Single
        x2 = dx + x1
        y2 = (x2 ^ 3) / (6 * a ^ 2)

        x2 = System.Math.Round(x2, 3)
        y2 = System.Math.Round(y2, 3)

        List1.Items.Add("x2=  " & CStr(x2) & "     y2=  " & CStr(y2))
        ' From here on, each x is the previous rounded x plus the rounded x1, so round(dx, 3) is
        ' the step that accumulates. With dx = 5 the x values run 5, 10, …, 70.
        x3 = x2 + x1
        y3 = (x3 ^ 3) / (6 * a ^ 2)


        x3 = System.Math.Round(x3, 3)
        y3 = System.Math.Round(y3, 3)

        List1.Items.Add("x3=  " & CStr(x3) & "     y3=  " & CStr(y3))
        x4 = x3 + x1
        y4 = (x4 ^ 3) / (6 * a ^ 2)


        x4 = System.Math.Round(x4, 3)
        y4 = System.Math.Round(y4, 3)

        List1.Items.Add("x4=  " & CStr(x4) & "     y4=  " & CStr(y4))
        x5 = x4 + x1
        y5 = (x5 ^ 3) / (6 * a ^ 2)


        x5 = System.Math.Round(x5, 3)
        y5 = System.Math.Round(y5, 3)

        List1.Items.Add("x5=  " & CStr(x5) & "     y5=  " & CStr(y5))
        x6 = x5 + x1
        y6 = (x6 ^ 3) / (6 * a ^ 2)

        x6 = System.Math.Round(x6, 3)
        y6 = System.Math.Round(y6, 3)

        List1.Items.Add("x6=  " & CStr(x6) & "     y6=  " & CStr(y6))
        x7 = x6 + x1
        y7 = (x7 ^ 3) / (6 * a ^ 2)


        x7 = System.Math.Round(x7, 3)
        y7 = System.Math.Round(y7, 3)

        List1.Items.Add("x7=  " & CStr(x7) & "     y7=  " & CStr(y7))
        x8 = x7 + x1
        y8 = (x8 ^ 3) / (6 * a ^ 2)


        x8 = System.Math.Round(x8, 3)
        y8 = System.Math.Round(y8, 3)

        List1.Items.Add("x8=  " & CStr(x8) & "     y8=  " & CStr(y8))
        x9 = x8 + x1
        y9 = (x9 ^ 3) / (6 * a ^ 2)


        x9 = System.Math.Round(x9, 3)
        y9 = System.Math.Round(y9, 3)

        List1.Items.Add("x9=  " & CStr(x9) & "     y9=  " & CStr(y9))
        x10 = x9 + x1
        y10 = (x10 ^ 3) / (6 * a ^ 2)

        x10 = System.Math.Round(x10, 3)
        y10 = System.Math.Round(y10, 3)

        List1.Items.Add("x10=  " & CStr(x10) & "     y10=  " & CStr(y10))
        x11 = x10 + x1
        y11 = (x11 ^ 3) / (6 * a ^ 2)

        x11 = System.Math.Round(x11, 3)
        y11 = System.Math.Round(y11, 3)

        List1.Items.Add("x11=  " & CStr(x11) & "     y11=  " & CStr(y11))
        x12 = x11 + x1
        y12 = (x12 ^ 3) / (6 * a ^ 2)

        x12 = System.Math.Round(x12, 3)
        y12 = System.Math.Round(y12, 3)

        List1.Items.Add("x12=  " & CStr(x12) & "     y12=  " & CStr(y12))
        x13 = x12 + x1
        y13 = (x13 ^ 3) / (6 * a ^ 2)

        x13 = System.Math.Round(x13, 3)
        y13 = System.Math.Round(y13, 3)

        List1.Items.Add("x13=  " & CStr(x13) & "     y13=  " & CStr(y13))
        x14 = x13 + x1
        y14 = (x14 ^ 3) / (6 * a ^ 2)

        x14 = System.Math.Round(x14, 3)
        y14 = System.Math.Round(y14, 3)

        List1.Items.Add("x14=  " & CStr(x14) & "     y14=  " & CStr(y14))
        ' tou goes to Math.Sin and Math.Cos, so it is taken in radians. X0,Y0 lies at distance r
        ' from the fourteenth point, in the direction (-sin tou, cos tou).
        x0 = x14 - r * System.Math.Sin(tou)
        y0 = y14 + r * System.Math.Cos(tou)

        x0 = System.Math.Round(x0, 3)
        y0 = System.Math.Round(y0, 3)

        List1.Items.Add("X0=  " & CStr(x0) & "     Y0=  " & CStr(y0))
        ' The vertex list is shared CadApi state. It is cleared before each polyline so that one
        ' curve's points do not leak into the next.
        CadApi.CadClearVertices()
        ' Every drawn x is shifted by -T. The first vertex is on the tangent, y = 0.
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
        CadApi.CadAddVertex(x10 - T, y10, 0)
        CadApi.CadAddVertex(x11 - T, y11, 0)
        CadApi.CadAddVertex(x12 - T, y12, 0)
        CadApi.CadAddVertex(x13 - T, y13, 0)
        CadApi.CadAddVertex(x14 - T, y14, 0)
        ' The fifteen vertices gathered so far become one polyline, and the list is emptied right
        ' after.
        hDwg = CadApi.CadAddPolyline(draw2.hDwg, 0, 0)
        CadApi.CadClearVertices()
        ' davaran gets the mirrored x (T - x), the same y and del. Its result is read from
        ' rasmeghos1.tx and ty rather than returned, so each call must be followed by that read
        ' before the next call overwrites the boxes.
        mdavaran.davaran(T, 0, del, True)
        ' Option Strict Off converts the box text to Single implicitly. A blank or non-numeric box
        ' raises an error that jumps to er.
        c = rasmeghos1.tx.Text
        d = rasmeghos1.ty.Text
        CadApi.CadAddVertex(c, d, 0)
        mdavaran.davaran(-x1 + T, y1, del, True)
        c = rasmeghos1.tx.Text
        d = rasmeghos1.ty.Text
        CadApi.CadAddVertex(c, d, 0)

        mdavaran.davaran(-x2 + T, y2, del, True)
        c = rasmeghos1.tx.Text
        d = rasmeghos1.ty.Text
        CadApi.CadAddVertex(c, d, 0)
        mdavaran.davaran(-x3 + T, y3, del, True)
        c = rasmeghos1.tx.Text
        d = rasmeghos1.ty.Text
        CadApi.CadAddVertex(c, d, 0)
        mdavaran.davaran(-x4 + T, y4, del, True)
        c = rasmeghos1.tx.Text
        d = rasmeghos1.ty.Text
        CadApi.CadAddVertex(c, d, 0)
        mdavaran.davaran(-x5 + T, y5, del, True)
        c = rasmeghos1.tx.Text
        d = rasmeghos1.ty.Text
        CadApi.CadAddVertex(c, d, 0)
        mdavaran.davaran(-x6 + T, y6, del, True)
        c = rasmeghos1.tx.Text
        d = rasmeghos1.ty.Text
        CadApi.CadAddVertex(c, d, 0)
        mdavaran.davaran(-x7 + T, y7, del, True)
        c = rasmeghos1.tx.Text
        d = rasmeghos1.ty.Text
        CadApi.CadAddVertex(c, d, 0)
        mdavaran.davaran(-x8 + T, y8, del, True)
        c = rasmeghos1.tx.Text
        d = rasmeghos1.ty.Text
        CadApi.CadAddVertex(c, d, 0)
        mdavaran.davaran(-x9 + T, y9, del, True)
        c = rasmeghos1.tx.Text
        d = rasmeghos1.ty.Text
        CadApi.CadAddVertex(c, d, 0)
        mdavaran.davaran(-x10 + T, y10, del, True)
        c = rasmeghos1.tx.Text
        d = rasmeghos1.ty.Text
        CadApi.CadAddVertex(c, d, 0)
        mdavaran.davaran(-x11 + T, y11, del, True)
        c = rasmeghos1.tx.Text
        d = rasmeghos1.ty.Text
        CadApi.CadAddVertex(c, d, 0)
        mdavaran.davaran(-x12 + T, y12, del, True)
        c = rasmeghos1.tx.Text
        d = rasmeghos1.ty.Text
        CadApi.CadAddVertex(c, d, 0)
        mdavaran.davaran(-x13 + T, y13, del, True)
        c = rasmeghos1.tx.Text
        d = rasmeghos1.ty.Text
        CadApi.CadAddVertex(c, d, 0)
        mdavaran.davaran(-x14 + T, y14, del, True)
        c = rasmeghos1.tx.Text
        d = rasmeghos1.ty.Text
        CadApi.CadAddVertex(c, d, 0)
        hDwg = CadApi.CadAddPolyline(draw2.hDwg, 0, 0)
        ' Both joining lines get colour index 3. This one runs from the end of the shifted curve
        ' to the shifted X0,Y0.
        s = CadApi.CadAddLine(draw2.hDwg, x14 - T, y14, 0, x0 - T, y0, 0)
        CadApi.CadEntityPutColor(s, 3)
        ' c and d still hold the output of the last davaran call, the transformed fourteenth
        ' point, so this line joins the second curve's end to the same X0,Y0.
        s = CadApi.CadAddLine(draw2.hDwg, c, d, 0, x0 - T, y0, 0)
        CadApi.CadEntityPutColor(s, 3)
        ' The arc receives the shifted X0,Y0 first, then the end of the first curve, then the end
        ' of the second.
        CadApi.CadAddArcCSE(draw2.hDwg, x0 - T, y0, 0, x14 - T, y14, c, d, -1)
        ' The drawing is refreshed once, only after every entity has been added; an error skips
        ' this refresh.
        CadApi2.CadUpdate(draw2.hDwg)
        Exit Sub
er:
        MsgBox(Err.Description)
    End Sub
End Class
