Option Strict Off
Option Explicit On

Partial Friend Class Form8
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Computes seven points on a cubic parabola spread over Ls and writes the inputs and results
    ''' to List1. It then draws a shifted polyline, a second polyline through davaran's outputs, two
    ''' radius lines to the circle centre and an arc between the two end points. x1, y1, x0, y0 and
    ''' N are not declared here, so their values from this run stay visible to other code after it
    ''' returns.
    ''' </summary>
    Private Sub cm7_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cm7.Click
        ' cm0_Click runs before the On Error line, so an error raised inside it is not routed to
        ' finish.
        cm0_Click(cm0, New System.EventArgs())
        ' Nothing is listed or drawn when refused is still True after cm0_Click. Command1_Click
        ' sets it to True before it dispatches here.
        If refused Then Exit Sub
        'حلقه قرينه در راست
        Dim cmd As String
        ' Only the points after the first are local; the first point and the centre live outside
        ' this method.
        Dim x2, y2, x3, y3, x4, y4, x5, y5, x6, y6, x7, y7, xcc, ycc As Single
        Dim pline As Integer
        ' Any error from here on jumps to finish, where its message is shown. List entries and CAD
        ' entities added before the error stay in place, and CadUpdate is skipped.
        On Error GoTo finish

        ' Name, R and Delta are listed as the raw text typed into the boxes, not as parsed
        ' numbers.
        List1.Items.Add("Name=  " & Text1.Text)
        List1.Items.Add("R=Rmin=  " & txt1.Text)
        List1.Items.Add("Delta=  " & txt2.Text)

        ' Ls, DR, t1, T, a and tou are read here but never set, so they must already hold values
        ' for the current inputs when this method runs.
        List1.Items.Add("Ls=  " & Ls)
        '--------------------------------------------------
        List1.Items.Add("Delta R =  " & DR)
        '------------------------------------------------
        List1.Items.Add("t=  " & t1)
        '-------------------------------------------------
        List1.Items.Add("T=  " & T)
        '------------------------
        List1.Items.Add("A=  " & a)
        '------------------------
        List1.Items.Add("tou =  " & tou)
        '-------------------------
        'محاسبه مختصات x,y نقاط كليدي
        '-----------------------------
        '--------------------------
        N = 7
        '------------------------------
        x1 = Ls / N
        ' Cubic parabola y = x³ / (6·A²), taken from the unrounded x. With Ls = 60, N = 6 and A² =
        ' 6000, x1 = 10 and y1 = 1000 / 36000 ≈ 0.028.
        y1 = (x1 ^ 3) / (6 * a ^ 2)
        ' x2 onward are built from this rounded x1, so the rounding error adds up with each step.
        x1 = System.Math.Round(x1, 3)
        y1 = System.Math.Round(y1, 3)
        ' The rounded pair is both listed and drawn, so the list matches the drawing.
        List1.Items.Add("x1=  " & x1 & "     y1=" & y1)
        '------------------
        x2 = x1 + (Ls / N)
        ' x2 adds the unrounded step Ls / N, while x3 through x7 add the rounded x1.
        y2 = (x2 ^ 3) / (6 * a ^ 2)
        x2 = System.Math.Round(x2, 3)
        y2 = System.Math.Round(y2, 3)
        List1.Items.Add("x2=  " & x2 & "     y2=  " & y2)
        '-------------------------
        x3 = x2 + x1
        y3 = (x3 ^ 3) / (6 * a ^ 2)
        x3 = System.Math.Round(x3, 3)
        y3 = System.Math.Round(y3, 3)
        List1.Items.Add("x3=  " & x3 & "     y3=  " & y3)
        '-------------------------
        x4 = x3 + x1
        y4 = (x4 ^ 3) / (6 * a ^ 2)
        x4 = System.Math.Round(x4, 3)
        y4 = System.Math.Round(y4, 3)
        List1.Items.Add("x4=  " & x4 & "     y4=  " & y4)
        '-------------------------
        x5 = x4 + x1
        y5 = (x5 ^ 3) / (6 * a ^ 2)
        x5 = System.Math.Round(x5, 3)
        y5 = System.Math.Round(y5, 3)
        List1.Items.Add("x5=  " & x5 & "     y5=  " & y5)
        '-------------------------
        x6 = x5 + x1
        y6 = (x6 ^ 3) / (6 * a ^ 2)
        x6 = System.Math.Round(x6, 3)
        y6 = System.Math.Round(y6, 3)
        List1.Items.Add("x6=  " & x6 & "     y6=  " & y6)
        '-------------------------
        x7 = x6 + x1
        ' Seven points are always computed, so x7 ≈ Ls.
        y7 = (x7 ^ 3) / (6 * a ^ 2)
        ' With Ls = 10, x1 rounds to 1.429 and x2 to 2.858. Each later step adds 1.429, so x7 =
        ' 10.003 rather than 10.
        x7 = System.Math.Round(x7, 3)
        y7 = System.Math.Round(y7, 3)
        List1.Items.Add("x7=  " & x7 & "     y7=  " & y7)
        '-------------------------
        x0 = x7 - r * System.Math.Sin(tou)
        ' The centre sits at distance r from the last point, perpendicular to the direction tou.
        ' With tou = 0 it lies straight above, at (x7, y7 + r).
        y0 = y7 + r * System.Math.Cos(tou)
        x0 = System.Math.Round(x0, 3)
        y0 = System.Math.Round(y0, 3)
        ' The listed centre is unshifted; the −T shift is applied only in the drawing calls.
        List1.Items.Add("X0=  " & x0 & "     Y0=  " & y0)
        '------------------------------------------------------------------
        CadApi.CadClearVertices()
        'رسم خط در طرف چپ
        CadApi.CadAddVertex(-T, 0, 0.0#)
        ' The left branch is shifted by −T, so its x runs from −T toward x7 − T.
        CadApi.CadAddVertex(x1 - T, y1, 0.0#)
        ' Vertices go in from the start point outward, and that order sets the polyline's order.
        CadApi.CadAddVertex(x2 - T, y2, 0.0#)
        CadApi.CadAddVertex(x3 - T, y3, 0.0#)
        CadApi.CadAddVertex(x4 - T, y4, 0.0#)
        CadApi.CadAddVertex(x5 - T, y5, 0.0#)
        CadApi.CadAddVertex(x6 - T, y6, 0.0#)
        CadApi.CadAddVertex(x7 - T, y7, 0.0#)

        ' Builds the polyline from the vertices added since CadClearVertices. Clearing right after
        ' keeps these points out of the mirrored polyline.
        pline = CadApi.CadAddPolyline(draw2.hDwg, 0, 0)
        CadApi.CadClearVertices()

        '*********************************************
        davaran(T, 0, del, True)
        ' davaran returns its result through the text boxes of rasmeghos1, so each read must
        ' follow its own call. Option Strict Off converts the text to Single, and non-numeric text
        ' raises an error and jumps to finish.
        xcc = rasmeghos1.tx.Text
        ' ycc must come from the same davaran call as xcc; reading it after the next call would
        ' pair coordinates from two different points.
        ycc = rasmeghos1.ty.Text
        CadApi.CadAddVertex(xcc, ycc, 0.0#)
        '----------------------
        davaran(-x1 + T, y1, del, True)
        xcc = rasmeghos1.tx.Text
        ycc = rasmeghos1.ty.Text
        CadApi.CadAddVertex(xcc, ycc, 0.0#)
        '----------------------
        davaran(-x2 + T, y2, del, True)
        xcc = rasmeghos1.tx.Text
        ycc = rasmeghos1.ty.Text
        CadApi.CadAddVertex(xcc, ycc, 0.0#)
        '----------------------
        davaran(-x3 + T, y3, del, True)
        xcc = rasmeghos1.tx.Text
        ycc = rasmeghos1.ty.Text
        CadApi.CadAddVertex(xcc, ycc, 0.0#)
        '----------------------
        davaran(-x4 + T, y4, del, True)
        xcc = rasmeghos1.tx.Text
        ycc = rasmeghos1.ty.Text
        CadApi.CadAddVertex(xcc, ycc, 0.0#)
        '----------------------
        davaran(-x5 + T, y5, del, True)
        xcc = rasmeghos1.tx.Text
        ycc = rasmeghos1.ty.Text
        CadApi.CadAddVertex(xcc, ycc, 0.0#)
        '----------------------
        davaran(-x6 + T, y6, del, True)
        xcc = rasmeghos1.tx.Text
        ycc = rasmeghos1.ty.Text
        CadApi.CadAddVertex(xcc, ycc, 0.0#)
        '----------------------
        davaran(-x7 + T, y7, del, True)
        ' After this last read, xcc and ycc hold the mirrored end point, which the second radius
        ' line and the arc both reuse.
        xcc = rasmeghos1.tx.Text
        ycc = rasmeghos1.ty.Text
        CadApi.CadAddVertex(xcc, ycc, 0.0#)
        '----------------------
        pline = CadApi.CadAddPolyline(draw2.hDwg, 0, 0)
        '--------------------------------------------------------
        cmd = CadApi.CadAddLine(draw2.hDwg, x7 - T, y7, 0.0#, x0 - T, y0, 0.0#)
        ' Both centre lines get colour 3.
        CadApi.CadEntityPutColor(cmd, 3)
        '--------------
        cmd = CadApi.CadAddLine(draw2.hDwg, xcc, ycc, 0.0#, x0 - T, y0, 0.0#)
        ' This line joins the mirrored end point to the same centre, so both radius lines meet at
        ' (x0 − T, y0).
        CadApi.CadEntityPutColor(cmd, 3)
        '----------------------------
        CadApi.CadAddArcCSE(draw2.hDwg, x0 - T, y0, 0.0#, x7 - T, y7, xcc, ycc, -1)
        ' Refreshes the drawing once, after all entities are added.
        CadApi2.CadUpdate(draw2.hDwg)

' Reached both on success and on error.
finish:
        ' On success Err.Number is 0 and no box appears; on failure only Err.Description is shown.
        If Err.Number <> 0 Then MsgBox(Err.Description)
    End Sub
    ''' <summary>
    ''' Same steps as cm7_Click but with eight points, so x8 ≈ Ls.
    ''' </summary>
    Private Sub cm8_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cm8.Click
        ' Runs the shared pre-step for the eight-point case, before any handler in this method is
        ' set.
        cm0_Click(cm0, New System.EventArgs())
        ' Exits silently when the check leaves refused True.
        If refused Then Exit Sub
        'حلقه قرينه در چپ
        Dim cmd As String
        ' Holds one more pair than cm7_Click, x8 and y8; the first point and the centre again come
        ' from outside this method.
        Dim x2, y2, x3, y3, x4, y4, x5, y5, x6, y6, x7, y7, x8, y8, xcc, ycc As Single
        Dim pline As Integer
        ' Errors after this point are shown at finish, and whatever was already listed or drawn
        ' stays.
        On Error GoTo finish

        List1.Items.Add("Name=  " & Text1.Text)
        List1.Items.Add("R=Rmin=  " & txt1.Text)
        ' Delta is listed as typed; del, passed to davaran below, is a separate value not set in
        ' this method.
        List1.Items.Add("Delta=  " & txt2.Text)

        List1.Items.Add("Ls=  " & Ls)
        '--------------------------------------------------
        List1.Items.Add("Delta R =  " & DR)
        '------------------------------------------------
        List1.Items.Add("t=  " & t1)
        '-------------------------------------------------
        List1.Items.Add("T=  " & T)
        '------------------------
        List1.Items.Add("A=  " & a)
        '------------------------
        List1.Items.Add("tou =  " & tou)
        '-------------------------
        'محاسبه مختصات x,y نقاط كليدي
        '-----------------------------
        '--------------------------
        N = 8
        '------------------------------
        x1 = Ls / N
        ' With Ls = 80, N = 8 and A = 40, x1 = 10 and y1 = 1000 / 9600, which rounds to 0.104.
        y1 = (x1 ^ 3) / (6 * a ^ 2)
        x1 = System.Math.Round(x1, 3)
        y1 = System.Math.Round(y1, 3)
        List1.Items.Add("x1=  " & x1 & "     y1=" & y1)
        '------------------
        x2 = x1 + (Ls / N)
        y2 = (x2 ^ 3) / (6 * a ^ 2)
        x2 = System.Math.Round(x2, 3)
        y2 = System.Math.Round(y2, 3)
        List1.Items.Add("x2=  " & x2 & "     y2=  " & y2)
        '-------------------------
        x3 = x2 + x1
        y3 = (x3 ^ 3) / (6 * a ^ 2)
        x3 = System.Math.Round(x3, 3)
        y3 = System.Math.Round(y3, 3)
        List1.Items.Add("x3=  " & x3 & "     y3=  " & y3)
        '-------------------------
        x4 = x3 + x1
        y4 = (x4 ^ 3) / (6 * a ^ 2)
        x4 = System.Math.Round(x4, 3)
        y4 = System.Math.Round(y4, 3)
        List1.Items.Add("x4=  " & x4 & "     y4=  " & y4)
        '-------------------------
        x5 = x4 + x1
        y5 = (x5 ^ 3) / (6 * a ^ 2)
        x5 = System.Math.Round(x5, 3)
        y5 = System.Math.Round(y5, 3)
        List1.Items.Add("x5=  " & x5 & "     y5=  " & y5)
        '-------------------------
        x6 = x5 + x1
        y6 = (x6 ^ 3) / (6 * a ^ 2)
        x6 = System.Math.Round(x6, 3)
        y6 = System.Math.Round(y6, 3)
        List1.Items.Add("x6=  " & x6 & "     y6=  " & y6)
        '-------------------------
        x7 = x6 + x1
        y7 = (x7 ^ 3) / (6 * a ^ 2)
        x7 = System.Math.Round(x7, 3)
        y7 = System.Math.Round(y7, 3)
        List1.Items.Add("x7=  " & x7 & "     y7=  " & y7)
        '-------------------------
        x8 = x7 + x1
        y8 = (x8 ^ 3) / (6 * a ^ 2)
        ' When Ls / 8 has at most three decimals, as with Ls = 100 giving 12.5, rounding changes
        ' nothing and x8 equals Ls exactly.
        x8 = System.Math.Round(x8, 3)
        y8 = System.Math.Round(y8, 3)
        List1.Items.Add("x8=  " & x8 & "     y8=  " & y8)
        '-------------------------
        x0 = x8 - r * System.Math.Sin(tou)
        ' y0 is built from the eighth point, which is the end of the spiral in this case.
        y0 = y8 + r * System.Math.Cos(tou)
        x0 = System.Math.Round(x0, 3)
        y0 = System.Math.Round(y0, 3)
        List1.Items.Add("X0=  " & x0 & "     Y0=  " & y0)
        '------------------------------------------------------------------
        CadApi.CadClearVertices()
        'رسم خط در طرف چپ
        CadApi.CadAddVertex(-T, 0, 0.0#)
        CadApi.CadAddVertex(x1 - T, y1, 0.0#)
        CadApi.CadAddVertex(x2 - T, y2, 0.0#)
        CadApi.CadAddVertex(x3 - T, y3, 0.0#)
        CadApi.CadAddVertex(x4 - T, y4, 0.0#)
        CadApi.CadAddVertex(x5 - T, y5, 0.0#)
        CadApi.CadAddVertex(x6 - T, y6, 0.0#)
        CadApi.CadAddVertex(x7 - T, y7, 0.0#)
        CadApi.CadAddVertex(x8 - T, y8, 0.0#)

        pline = CadApi.CadAddPolyline(draw2.hDwg, 0, 0)
        ' Emptying the buffer here keeps the eight left-branch points out of the mirrored polyline
        ' built next.
        CadApi.CadClearVertices()
        '*********************************************
        davaran(T, 0, del, True)
        xcc = rasmeghos1.tx.Text
        ycc = rasmeghos1.ty.Text
        CadApi.CadAddVertex(xcc, ycc, 0.0#)
        '----------------------
        davaran(-x1 + T, y1, del, True)
        xcc = rasmeghos1.tx.Text
        ycc = rasmeghos1.ty.Text
        CadApi.CadAddVertex(xcc, ycc, 0.0#)
        '----------------------
        davaran(-x2 + T, y2, del, True)
        xcc = rasmeghos1.tx.Text
        ycc = rasmeghos1.ty.Text
        CadApi.CadAddVertex(xcc, ycc, 0.0#)
        '----------------------
        davaran(-x3 + T, y3, del, True)
        xcc = rasmeghos1.tx.Text
        ycc = rasmeghos1.ty.Text
        CadApi.CadAddVertex(xcc, ycc, 0.0#)
        '----------------------
        davaran(-x4 + T, y4, del, True)
        xcc = rasmeghos1.tx.Text
        ycc = rasmeghos1.ty.Text
        CadApi.CadAddVertex(xcc, ycc, 0.0#)
        '----------------------
        davaran(-x5 + T, y5, del, True)
        xcc = rasmeghos1.tx.Text
        ycc = rasmeghos1.ty.Text
        CadApi.CadAddVertex(xcc, ycc, 0.0#)
        '----------------------
        davaran(-x6 + T, y6, del, True)
        xcc = rasmeghos1.tx.Text
        ycc = rasmeghos1.ty.Text
        CadApi.CadAddVertex(xcc, ycc, 0.0#)
        '----------------------
        davaran(-x7 + T, y7, del, True)
        xcc = rasmeghos1.tx.Text
        ycc = rasmeghos1.ty.Text
        CadApi.CadAddVertex(xcc, ycc, 0.0#)
        '----------------------
        davaran(-x8 + T, y8, del, True)
        ' The last read leaves the mirrored end point in xcc and ycc for the line and arc below.
        xcc = rasmeghos1.tx.Text
        ycc = rasmeghos1.ty.Text
        CadApi.CadAddVertex(xcc, ycc, 0.0#)
        '----------------------
        pline = CadApi.CadAddPolyline(draw2.hDwg, 0, 0)
        '--------------------------------------------------------
        cmd = CadApi.CadAddLine(draw2.hDwg, x8 - T, y8, 0.0#, x0 - T, y0, 0.0#)
        ' Colour 3 marks both radius lines, as in the seven-point case.
        CadApi.CadEntityPutColor(cmd, 3)
        '--------------
        cmd = CadApi.CadAddLine(draw2.hDwg, xcc, ycc, 0.0#, x0 - T, y0, 0.0#)
        CadApi.CadEntityPutColor(cmd, 3)
        '----------------------------
        CadApi.CadAddArcCSE(draw2.hDwg, x0 - T, y0, 0.0#, x8 - T, y8, xcc, ycc, -1)
        ' This single refresh happens only when every step above succeeded, because an error jumps
        ' past it.
        CadApi2.CadUpdate(draw2.hDwg)
finish:
        ' The same message box also reports errors from the CadApi calls and from converting
        ' rasmeghos1's text to Single, not only calculation errors.
        If Err.Number <> 0 Then MsgBox(Err.Description)

    End Sub
End Class
