' Computes a 13-point cubic curve with ordinates x³/(6a²) at equal steps of Ls/13 and draws it
' twice into draw2's drawing. The cm0 handler runs first; this handler stops if that sets refused,
' then uses the shared fields Ls, T, a, tou, r and del. Each point is listed in List1 and added as
' a polyline vertex shifted left by T. Each point is also passed with the mirrored abscissa T − x
' through mdavaran.davaran, and the result, read back from rasmeghos1's tx and ty boxes, forms a
' second polyline. Two lines and an arc then join the end of each curve to a common centre point
' (x0, y0).
Imports System.Math
Partial Friend Class Form8
 Inherits System.Windows.Forms.Form

    Private Sub cm13_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cm13.Click
        ' The values listed and drawn below are read from shared fields after this call, and when
        ' refused is set the handler leaves before listing or drawing anything.
        cm0_Click(cm0, New System.EventArgs())
        If refused Then Exit Sub
        ' Errors raised here jump to the end, which shows their message. List rows and vertices
        ' added before the error stay in place. Errors inside the cm0 handler called above are not
        ' covered by this handler.
        On Error GoTo aha

        List1.Items.Add("Name=  " & Text1.Text)
        List1.Items.Add("R=Rmin=  " & txt1.Text)
        List1.Items.Add("Delta=  " & txt2.Text)
        List1.Items.Add("Ls=  " & CStr(Ls))
        List1.Items.Add("Delta R =  " & CStr(DR))
        List1.Items.Add("t=  " & CStr(t1))
        List1.Items.Add("T=  " & CStr(T))
        List1.Items.Add("A=  " & CStr(a))
        List1.Items.Add("tou =  " & CStr(tou))
        ' N is a shared field, so it stays 13 for any code that reads it after this click.
        N = 13



        Dim H As String
        Dim i, j, l, m, o, p, q, s, u, w, z, ab, ac, ad, ae, af As Single
        Dim c, d As Single
        Dim hpl As Integer
        Dim v As Single


        ' Exactly 13 points are produced, so x13 ends at Ls.
        v = Ls / N
        x1 = v
        ' The ordinate is taken from the unrounded abscissa, and then both are rounded to three
        ' decimals. For example, Ls = 26 and a = 10 give v = 2 and y1 = 8 / 600 ≈ 0.0133, which is
        ' listed as 0.013.
        y1 = (x1 ^ 3) / (6 * a ^ 2)
        x1 = Round(x1, 3)
        y1 = Round(y1, 3)
        List1.Items.Add("x1=  " & CStr(x1) & "     y1=" & CStr(y1))


        ' From here on, each abscissa is the previous rounded abscissa plus the rounded x1, so
        ' rounding differences add up over the steps. The variables x2 to x13 hold ordinates,
        ' while o, p, q, s, u, w, z, ab, i, j, l and m hold the matching abscissas.
        o = x1 + v
        Dim x2 As Single
        x2 = (o ^ 3) / (6 * a ^ 2)
        o = Round(o, 3)
        x2 = Round(x2, 3)
        List1.Items.Add("x2=  " & CStr(o) & "     y2=  " & CStr(x2))


        p = o + x1
        Dim x3 As Single
        x3 = (p ^ 3) / (6 * a ^ 2)
        p = Round(p, 3)
        x3 = Round(x3, 3)
        List1.Items.Add("x3=  " & CStr(p) & "     y3=  " & CStr(x3))


        q = p + x1
        Dim x4 As Single
        x4 = (q ^ 3) / (6 * a ^ 2)
        q = Round(q, 3)
        x4 = Round(x4, 3)
        List1.Items.Add("x4=  " & CStr(q) & "     y4=  " & CStr(x4))


        s = q + x1
        Dim x5 As Single
        x5 = (s ^ 3) / (6 * a ^ 2)
        s = Round(s, 3)
        x5 = Round(x5, 3)
        List1.Items.Add("x5=  " & CStr(s) & "     y5=  " & CStr(x5))


        u = s + x1
        Dim x6 As Single
        x6 = (u ^ 3) / (6 * a ^ 2)
        u = Round(u, 3)
        x6 = Round(x6, 3)
        List1.Items.Add("x6=  " & CStr(u) & "     y6=  " & CStr(x6))


        w = u + x1
        Dim x7 As Single
        x7 = (w ^ 3) / (6 * a ^ 2)
        w = Round(w, 3)
        x7 = Round(x7, 3)
        List1.Items.Add("x7=  " & CStr(w) & "     y7=  " & CStr(x7))


        z = w + x1
        Dim x8 As Single
        x8 = (z ^ 3) / (6 * a ^ 2)
        z = Round(z, 3)
        x8 = Round(x8, 3)
        List1.Items.Add("x8=  " & CStr(z) & "     y8=  " & CStr(x8))


        ab = z + x1
        Dim x9 As Single
        x9 = (ab ^ 3) / (6 * a ^ 2)
        ab = Round(ab, 3)
        x9 = Round(x9, 3)
        List1.Items.Add("x9=  " & CStr(ab) & "     y9=  " & CStr(x9))


        i = ab + x1
        Dim x10 As Single
        x10 = (i ^ 3) / (6 * a ^ 2)
        i = Round(i, 3)
        x10 = Round(x10, 3)
        List1.Items.Add("x10=  " & CStr(i) & "     y10=  " & CStr(x10))

        j = i + x1
        Dim x11 As Single
        x11 = (j ^ 3) / (6 * a ^ 2)
        j = Round(j, 3)
        x11 = Round(x11, 3)
        List1.Items.Add("x11=  " & CStr(j) & "     y11=  " & CStr(x11))


        l = j + x1
        Dim x12 As Single
        x12 = (l ^ 3) / (6 * a ^ 2)
        l = Round(l, 3)
        x12 = Round(x12, 3)
        List1.Items.Add("x12=  " & CStr(l) & "     y12=  " & CStr(x12))


        m = l + x1
        Dim x13 As Single
        x13 = (m ^ 3) / (6 * a ^ 2)
        m = Round(m, 3)
        x13 = Round(x13, 3)
        List1.Items.Add("x13=  " & CStr(m) & "     y13=  " & CStr(x13))

        ' The point (x0, y0) lies at distance r from the 13th point (m, x13), offset by
        ' −r·sin(tou) in x and +r·cos(tou) in y. Both connecting lines end there, and the arc
        ' below is centred there.
        x0 = m - r * Sin(tou)
        y0 = x13 + r * Cos(tou)
        x0 = Round(x0, 3)
        y0 = Round(y0, 3)
        List1.Items.Add("X0=  " & CStr(x0) & "     Y0=  " & CStr(y0))

        ''PolyLine
        CadClearVertices()
        ' The first curve starts at (−T, 0), and every vertex is moved left by T.
        CadAddVertex(-T, 0, 0)
        CadAddVertex(x1 - T, y1, 0)
        CadAddVertex(o - T, x2, 0)
        CadAddVertex(p - T, x3, 0)
        CadAddVertex(q - T, x4, 0)
        CadAddVertex(s - T, x5, 0)
        CadAddVertex(u - T, x6, 0)
        CadAddVertex(w - T, x7, 0)
        CadAddVertex(z - T, x8, 0)
        CadAddVertex(ab - T, x9, 0)
        CadAddVertex(i - T, x10, 0)
        CadAddVertex(j - T, x11, 0)
        CadAddVertex(l - T, x12, 0)
        CadAddVertex(m - T, x13, 0)
        hpl = CadAddPolyline(draw2.hDwg, 0, 0)
        ' Clearing here keeps the first curve's vertices out of the second polyline.
        CadClearVertices()

        ' Each davaran call gets the mirrored abscissa T − x with the same ordinate. Its result is
        ' read from rasmeghos1's tx and ty right after the call and converted implicitly to
        ' Single, so text that is not numeric raises an error handled at aha.
        mdavaran.davaran(T, 0, del, True)
        c = rasmeghos1.tx.Text
        d = rasmeghos1.ty.Text
        CadAddVertex(c, d, 0)

        mdavaran.davaran(-x1 + T, y1, del, True)
        c = rasmeghos1.tx.Text
        d = rasmeghos1.ty.Text
        CadAddVertex(c, d, 0)

        mdavaran.davaran(-o + T, x2, del, True)
        c = rasmeghos1.tx.Text
        d = rasmeghos1.ty.Text
        CadAddVertex(c, d, 0)

        mdavaran.davaran(-p + T, x3, del, True)
        c = rasmeghos1.tx.Text
        d = rasmeghos1.ty.Text
        CadAddVertex(c, d, 0)

        mdavaran.davaran(-q + T, x4, del, True)
        c = rasmeghos1.tx.Text
        d = rasmeghos1.ty.Text
        CadAddVertex(c, d, 0)

        mdavaran.davaran(-s + T, x5, del, True)
        c = rasmeghos1.tx.Text
        d = rasmeghos1.ty.Text
        CadAddVertex(c, d, 0)

        mdavaran.davaran(-u + T, x6, del, True)
        c = rasmeghos1.tx.Text
        d = rasmeghos1.ty.Text
        CadAddVertex(c, d, 0)
        mdavaran.davaran(-w + T, x7, del, True)
        c = rasmeghos1.tx.Text
        d = rasmeghos1.ty.Text
        CadAddVertex(c, d, 0)
        mdavaran.davaran(-z + T, x8, del, True)
        c = rasmeghos1.tx.Text
        d = rasmeghos1.ty.Text
        CadAddVertex(c, d, 0)


        mdavaran.davaran(-ab + T, x9, del, True)
        c = rasmeghos1.tx.Text
        d = rasmeghos1.ty.Text
        CadAddVertex(c, d, 0)
        mdavaran.davaran(-i + T, x10, del, True)
        c = rasmeghos1.tx.Text
        d = rasmeghos1.ty.Text
        CadAddVertex(c, d, 0)
        mdavaran.davaran(-j + T, x11, del, True)
        c = rasmeghos1.tx.Text
        d = rasmeghos1.ty.Text
        CadAddVertex(c, d, 0)
        mdavaran.davaran(-l + T, x12, del, True)
        c = rasmeghos1.tx.Text
        d = rasmeghos1.ty.Text
        CadAddVertex(c, d, 0)
        ' After this last call, c and d keep the 13th mirrored point, which the second line and
        ' the arc use as their end.
        mdavaran.davaran(-m + T, x13, del, True)
        c = rasmeghos1.tx.Text
        d = rasmeghos1.ty.Text
        CadAddVertex(c, d, 0)

        hpl = CadAddPolyline(draw2.hDwg, 0, 0)

        ''Line
        H = CadAddLine(draw2.hDwg, m - T, x13, 0, x0 - T, y0, 0)
        CadEntityPutColor(H, 3)

        ''Line
        H = CadAddLine(draw2.hDwg, c, d, 0, x0 - T, y0, 0)
        CadEntityPutColor(H, 3)

        ' The arc is centred at (x0 − T, y0) and runs from the end of the first curve to the end
        ' of the second.
        CadAddArcCSE(draw2.hDwg, x0 - T, y0, 0, m - T, x13, c, d, -1)


        ' CadUpdate is called once, after all entities have been added.
        CadUpdate(draw2.hDwg)


' Control also falls through to this label after a normal run, so the Err.Number test keeps a
' successful click from showing a message.
aha:
        If Err.Number <> 0 Then MsgBox(Err.Description)


    End Sub

End Class
