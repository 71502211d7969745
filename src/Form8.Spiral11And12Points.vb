' Two button handlers lay out a cubic transition curve with 11 or 12 equal x-steps and draw it.
' Each one first runs cm0_Click and stops if refused is set. It then lists the inputs and the
' form-level values (Ls, DR, t1, T, a, tou) in List1 and computes y = x^3/(6a^2) at every step,
' rounded to three decimals. It derives a circle center from the last point, r and tou. Into
' draw2.hDwg it draws a polyline shifted by -T, a second polyline whose points come back from
' davaran through rasmeghos1's tx and ty boxes, two lines joining each curve end to the center,
' and an arc between those ends.
Option Strict Off
Option Explicit On

Partial Friend Class Form8
	Inherits System.Windows.Forms.Form
    Private Sub cm11_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cm11.Click
        ' Calls cm0_Click directly so its work runs first; the refused flag it leaves behind
        ' decides whether anything below runs.
        cm0_Click(cm0, New System.EventArgs())
        ' When refused is set, nothing is listed and nothing is drawn.
        If refused Then Exit Sub
        ' From here any error jumps to L0, which shows the error message. The list keeps the lines already
        ' added, and entities drawn so far stay in the drawing.
        On Error GoTo L0
        ' In a VB.NET Dim list every name here is Single. x1, y1, x0, y0, N, r, a, T, Ls and del
        ' are not declared in these handlers, so they are form-level state and keep the values
        ' written here after the click.
        Dim dx, x2, y2, x3, y3, x4, y4, x5, y5, x6, y6, x7, y7, x8, y8, x9, y9, x10, y10, x11, y11, tx1, ty1 As Single
        Dim AcadEnt As String

        ' Parameters are appended, not replaced, so repeated clicks keep adding lines to List1.
        List1.Items.Add("Name=  " & Text1.Text)
        List1.Items.Add("R=Rmin=  " & txt1.Text)
        List1.Items.Add("Delta=  " & txt2.Text)
        List1.Items.Add("Ls=  " & CStr(Ls))
        List1.Items.Add("Delta R =  " & CStr(DR))
        List1.Items.Add("t=  " & CStr(t1))
        List1.Items.Add("T=  " & CStr(T))
        List1.Items.Add("A=  " & CStr(a))
        List1.Items.Add("tou =  " & CStr(tou))
        '---------------------- محاسبه مختصات- x1,y1--------------------------
        ' Exactly 11 points are computed, so the step is Ls / 11 whatever Text2 holds.
        N = 11
        ' Example: Ls = 50 gives dx = 4.5454...
        dx = Ls / N
        ' The first point sits one step from the origin; y follows the cubic x^3/(6a^2), e.g. a =
        ' 50 and x = 10 give 1000/15000 = 0.067 after rounding.
        x1 = dx
        y1 = (x1 ^ 3) / (6 * a ^ 2)
        x1 = Math.Round(x1, 3)
        y1 = Math.Round(y1, 3)
        List1.Items.Add("x1=  " & CStr(x1) & "     y1=" & CStr(y1))
        ' Later points add the rounded x1 to the rounded previous x. With Ls = 50, x2 = 4.5454 +
        ' 4.545, which rounds to 9.09, and then x3 = 9.09 + 4.545 = 13.635.
        x2 = dx + x1
        y2 = (x2 ^ 3) / (6 * a ^ 2)
        x2 = Math.Round(x2, 3)
        y2 = Math.Round(y2, 3)
        List1.Items.Add("x2=  " & CStr(x2) & "     y2=  " & CStr(y2))
        ' From here on every x is the previous rounded x plus the rounded x1, so xk is close to k
        ' times x1.
        x3 = x2 + x1
        y3 = (x3 ^ 3) / (6 * a ^ 2)
        x3 = Math.Round(x3, 3)
        y3 = Math.Round(y3, 3)
        List1.Items.Add("x3=  " & CStr(x3) & "     y3=  " & CStr(y3))
        x4 = x3 + x1
        y4 = (x4 ^ 3) / (6 * a ^ 2)
        x4 = Math.Round(x4, 3)
        y4 = Math.Round(y4, 3)
        List1.Items.Add("x4=  " & CStr(x4) & "     y4=  " & CStr(y4))
        x5 = x4 + x1
        y5 = (x5 ^ 3) / (6 * a ^ 2)
        x5 = Math.Round(x5, 3)
        y5 = Math.Round(y5, 3)
        List1.Items.Add("x5=  " & CStr(x5) & "     y5=  " & CStr(y5))
        x6 = x5 + x1
        y6 = (x6 ^ 3) / (6 * a ^ 2)
        x6 = Math.Round(x6, 3)
        y6 = Math.Round(y6, 3)
        List1.Items.Add("x6=  " & CStr(x6) & "     y6=  " & CStr(y6))
        x7 = x6 + x1
        y7 = (x7 ^ 3) / (6 * a ^ 2)
        x7 = Math.Round(x7, 3)
        y7 = Math.Round(y7, 3)
        List1.Items.Add("x7=  " & CStr(x7) & "     y7=  " & CStr(y7))
        x8 = x7 + x1
        y8 = (x8 ^ 3) / (6 * a ^ 2)
        x8 = Math.Round(x8, 3)
        y8 = Math.Round(y8, 3)
        List1.Items.Add("x8=  " & CStr(x8) & "     y8=  " & CStr(y8))
        x9 = x8 + x1
        y9 = (x9 ^ 3) / (6 * a ^ 2)
        x9 = Math.Round(x9, 3)
        y9 = Math.Round(y9, 3)
        List1.Items.Add("x9=  " & CStr(x9) & "     y9=  " & CStr(y9))
        x10 = x9 + x1
        y10 = (x10 ^ 3) / (6 * a ^ 2)
        x10 = Math.Round(x10, 3)
        y10 = Math.Round(y10, 3)
        List1.Items.Add("x10=  " & CStr(x10) & "     y10=  " & CStr(y10))
        x11 = x10 + x1
        y11 = (x11 ^ 3) / (6 * a ^ 2)
        x11 = Math.Round(x11, 3)
        y11 = Math.Round(y11, 3)
        List1.Items.Add("x11=  " & CStr(x11) & "     y11=  " & CStr(y11))
        '-------------------------- محاسبه مختصات مرکز دایره-----------------------------------
        x0 = (x11 - r * Math.Sin(tou))
        y0 = (y11 + r * Math.Cos(tou))
        x0 = Math.Round(x0, 3)
        y0 = Math.Round(y0, 3)
        List1.Items.Add("X0=  " & CStr(x0) & "     Y0=  " & CStr(y0))
        '*********************  رسم پلاین ******************************

        CadClearVertices()
        ' Every point is shifted by -T. The spiral starts on the tangent at (-T, 0).
        CadAddVertex(-T, 0, 0)
        ' Each spiral point is listed with x shifted by -T and y unchanged, giving 12 vertices
        ' with the start point.
        CadAddVertex(x1 - T, y1, 0)
        CadAddVertex(x2 - T, y2, 0)
        CadAddVertex(x3 - T, y3, 0)
        CadAddVertex(x4 - T, y4, 0)
        CadAddVertex(x5 - T, y5, 0)
        CadAddVertex(x6 - T, y6, 0)
        CadAddVertex(x7 - T, y7, 0)
        CadAddVertex(x8 - T, y8, 0)
        CadAddVertex(x9 - T, y9, 0)
        CadAddVertex(x10 - T, y10, 0)
        CadAddVertex(x11 - T, y11, 0)
        Dim pDwg As Integer
        ' Builds the first polyline in draw2.hDwg from the vertices added since the last clear.
        pDwg = CadAddPolyline(draw2.hDwg, 0, 0)
        ' Empties the vertex list so the second polyline does not reuse the first one's points.
        CadClearVertices()
        ' The start point is passed with x negated relative to the first polyline, -(-T) = T.
        ' After each call the transformed point is read back from rasmeghos1's text boxes.
        Call davaran(T, 0, del, True)
        ' Text is converted to Single implicitly under Option Strict Off, so text that is not a
        ' number raises an error and jumps to L0.
        tx1 = rasmeghos1.tx.Text
        ty1 = rasmeghos1.ty.Text

        CadAddVertex(tx1, ty1, 0)
        ' T - x1 is the first polyline's x negated, e.g. T = 30 and x1 = 4.545 give 25.455; del is
        ' passed unchanged on every call.
        Call davaran(-x1 + T, y1, del, True)
        tx1 = rasmeghos1.tx.Text
        ty1 = rasmeghos1.ty.Text

        CadAddVertex(tx1, ty1, 0)
        Call davaran(-x2 + T, y2, del, True)
        tx1 = rasmeghos1.tx.Text
        ty1 = rasmeghos1.ty.Text

        CadAddVertex(tx1, ty1, 0)
        Call davaran(-x3 + T, y3, del, True)
        tx1 = rasmeghos1.tx.Text
        ty1 = rasmeghos1.ty.Text

        CadAddVertex(tx1, ty1, 0)
        Call davaran(-x4 + T, y4, del, True)
        tx1 = rasmeghos1.tx.Text
        ty1 = rasmeghos1.ty.Text

        CadAddVertex(tx1, ty1, 0)
        Call davaran(-x5 + T, y5, del, True)
        tx1 = rasmeghos1.tx.Text
        ty1 = rasmeghos1.ty.Text

        CadAddVertex(tx1, ty1, 0)
        Call davaran(-x6 + T, y6, del, True)
        tx1 = rasmeghos1.tx.Text
        ty1 = rasmeghos1.ty.Text

        CadAddVertex(tx1, ty1, 0)
        Call davaran(-x7 + T, y7, del, True)
        tx1 = rasmeghos1.tx.Text
        ty1 = rasmeghos1.ty.Text

        CadAddVertex(tx1, ty1, 0)
        Call davaran(-x8 + T, y8, del, True)
        tx1 = rasmeghos1.tx.Text
        ty1 = rasmeghos1.ty.Text

        CadAddVertex(tx1, ty1, 0)
        Call davaran(-x9 + T, y9, del, True)
        tx1 = rasmeghos1.tx.Text
        ty1 = rasmeghos1.ty.Text

        CadAddVertex(tx1, ty1, 0)
        Call davaran(-x10 + T, y10, del, True)
        tx1 = rasmeghos1.tx.Text
        ty1 = rasmeghos1.ty.Text

        CadAddVertex(tx1, ty1, 0)
        ' The last point's transformed result stays in tx1 and ty1 after this call. The second
        ' line and the arc below use it.
        Call davaran(-x11 + T, y11, del, True)
        tx1 = rasmeghos1.tx.Text
        ty1 = rasmeghos1.ty.Text

        CadAddVertex(tx1, ty1, 0)
        ' Builds the second polyline from the 12 transformed vertices.
        pDwg = CadAddPolyline(draw2.hDwg, 0, 0)

        '****************** خطوط ********************************

        AcadEnt = CadAddLine(draw2.hDwg, x11 - T, y11, 0, x0 - T, y0, 0)
        ' Both radial lines get color 3; the polylines and the arc keep the default color.
        CadEntityPutColor(AcadEnt, 3)

        ' Joins the transformed last point to the same center, which is not transformed.
        AcadEnt = CadAddLine(draw2.hDwg, tx1, ty1, 0, x0 - T, y0, 0)
        CadEntityPutColor(AcadEnt, 3)
        'قوس
        CadAddArcCSE(draw2.hDwg, (x0 - T), y0, 0, (x11 - T), y11, tx1, ty1, -1)
        ' Refreshes the drawing once, after all entities have been added.
        CadUpdate(draw2.hDwg)

        Exit Sub
' Reached only through On Error, because Exit Sub above keeps normal flow out. Entities already
' added stay in the drawing.
L0:
        MsgBox(Err.Description)
    End Sub
    ''' <summary>
    ''' Does the same as cm11_Click with one more point, so the center and the end entities hang
    ''' from x12 and y12.
    ''' </summary>
    Private Sub cm12_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cm12.Click
        cm0_Click(cm0, New System.EventArgs())
        If refused Then Exit Sub
        ' As in cm11, an error jumps to L0, and lines already listed and entities already drawn
        ' remain.
        On Error GoTo L0
        Dim dx, x2, y2, x3, y3, x4, y4, x5, y5, x6, y6, x7, y7, x8, y8, x9, y9, x10, y10, x11, y11, x12, y12, tx1, ty1 As Single
        Dim AcadEnt As String

        List1.Items.Add("Name=  " & Text1.Text)
        List1.Items.Add("R=Rmin=  " & txt1.Text)
        List1.Items.Add("Delta=  " & txt2.Text)
        List1.Items.Add("Ls=  " & CStr(Ls))
        List1.Items.Add("Delta R =  " & CStr(DR))
        List1.Items.Add("t=  " & CStr(t1))
        List1.Items.Add("T=  " & CStr(T))
        List1.Items.Add("A=  " & CStr(a))
        List1.Items.Add("tou =  " & CStr(tou))
        '---------------------- محاسبه مختصات- x1,y1--------------------------
        ' Exactly 12 points are computed, so the step is Ls / 12 whatever Text2 holds.
        N = 12
        ' Exactly 12 points are computed, e.g. Ls = 60 gives dx = 5.
        dx = Ls / N
        x1 = dx
        y1 = (x1 ^ 3) / (6 * a ^ 2)
        x1 = Math.Round(x1, 3)
        y1 = Math.Round(y1, 3)
        List1.Items.Add("x1=  " & CStr(x1) & "     y1=" & CStr(y1))
        ' Same rounded accumulation as in cm11: each x adds the rounded x1 to the rounded previous
        ' x.
        x2 = dx + x1
        y2 = (x2 ^ 3) / (6 * a ^ 2)
        x2 = Math.Round(x2, 3)
        y2 = Math.Round(y2, 3)
        List1.Items.Add("x2=  " & CStr(x2) & "     y2=  " & CStr(y2))
        x3 = x2 + x1
        y3 = (x3 ^ 3) / (6 * a ^ 2)
        x3 = Math.Round(x3, 3)
        y3 = Math.Round(y3, 3)
        List1.Items.Add("x3=  " & CStr(x3) & "     y3=  " & CStr(y3))
        x4 = x3 + x1
        y4 = (x4 ^ 3) / (6 * a ^ 2)
        x4 = Math.Round(x4, 3)
        y4 = Math.Round(y4, 3)
        List1.Items.Add("x4=  " & CStr(x4) & "     y4=  " & CStr(y4))
        x5 = x4 + x1
        y5 = (x5 ^ 3) / (6 * a ^ 2)
        x5 = Math.Round(x5, 3)
        y5 = Math.Round(y5, 3)
        List1.Items.Add("x5=  " & CStr(x5) & "     y5=  " & CStr(y5))
        x6 = x5 + x1
        y6 = (x6 ^ 3) / (6 * a ^ 2)
        x6 = Math.Round(x6, 3)
        y6 = Math.Round(y6, 3)
        List1.Items.Add("x6=  " & CStr(x6) & "     y6=  " & CStr(y6))
        x7 = x6 + x1
        y7 = (x7 ^ 3) / (6 * a ^ 2)
        x7 = Math.Round(x7, 3)
        y7 = Math.Round(y7, 3)
        List1.Items.Add("x7=  " & CStr(x7) & "     y7=  " & CStr(y7))
        x8 = x7 + x1
        y8 = (x8 ^ 3) / (6 * a ^ 2)
        x8 = Math.Round(x8, 3)
        y8 = Math.Round(y8, 3)
        List1.Items.Add("x8=  " & CStr(x8) & "     y8=  " & CStr(y8))
        x9 = x8 + x1
        y9 = (x9 ^ 3) / (6 * a ^ 2)
        x9 = Math.Round(x9, 3)
        y9 = Math.Round(y9, 3)
        List1.Items.Add("x9=  " & CStr(x9) & "     y9=  " & CStr(y9))
        x10 = x9 + x1
        y10 = (x10 ^ 3) / (6 * a ^ 2)
        x10 = Math.Round(x10, 3)
        y10 = Math.Round(y10, 3)
        List1.Items.Add("x10=  " & CStr(x10) & "     y10=  " & CStr(y10))
        x11 = x10 + x1
        y11 = (x11 ^ 3) / (6 * a ^ 2)
        x11 = Math.Round(x11, 3)
        y11 = Math.Round(y11, 3)
        List1.Items.Add("x11=  " & CStr(x11) & "     y11=  " & CStr(y11))
        ' The twelfth point is the last spiral point, and it is the one used for the center.
        x12 = x11 + x1
        y12 = (x12 ^ 3) / (6 * a ^ 2)
        x12 = Math.Round(x12, 3)
        y12 = Math.Round(y12, 3)
        List1.Items.Add("x12=  " & CStr(x12) & "     y12=  " & CStr(y12))
        '-------------------------- محاسبه مختصات مرکز دایره-----------------------------------
        x0 = (x12 - r * Math.Sin(tou))
        y0 = (y12 + r * Math.Cos(tou))
        x0 = Math.Round(x0, 3)
        y0 = Math.Round(y0, 3)
        List1.Items.Add("X0=  " & CStr(x0) & "     Y0=  " & CStr(y0))
        '*********************  رسم پلاین ******************************

        CadClearVertices()
        ' 13 vertices here: the start at (-T, 0) plus 12 shifted points.
        CadAddVertex(-T, 0, 0)
        CadAddVertex(x1 - T, y1, 0)
        CadAddVertex(x2 - T, y2, 0)
        CadAddVertex(x3 - T, y3, 0)
        CadAddVertex(x4 - T, y4, 0)
        CadAddVertex(x5 - T, y5, 0)
        CadAddVertex(x6 - T, y6, 0)
        CadAddVertex(x7 - T, y7, 0)
        CadAddVertex(x8 - T, y8, 0)
        CadAddVertex(x9 - T, y9, 0)
        CadAddVertex(x10 - T, y10, 0)
        CadAddVertex(x11 - T, y11, 0)
        CadAddVertex(x12 - T, y12, 0)
        Dim pDwg As Integer
        ' Builds the first polyline, then the vertex list is cleared for the transformed set.
        pDwg = CadAddPolyline(draw2.hDwg, 0, 0)
        CadClearVertices()

        ' Each davaran result is read from rasmeghos1.tx and rasmeghos1.ty; the same implicit
        ' text-to-Single conversion applies.
        Call davaran(T, 0, del, True)
        tx1 = rasmeghos1.tx.Text
        ty1 = rasmeghos1.ty.Text

        CadAddVertex(tx1, ty1, 0)
        Call davaran(-x1 + T, y1, del, True)
        tx1 = rasmeghos1.tx.Text
        ty1 = rasmeghos1.ty.Text

        CadAddVertex(tx1, ty1, 0)
        Call davaran(-x2 + T, y2, del, True)
        tx1 = rasmeghos1.tx.Text
        ty1 = rasmeghos1.ty.Text

        CadAddVertex(tx1, ty1, 0)
        Call davaran(-x3 + T, y3, del, True)
        tx1 = rasmeghos1.tx.Text
        ty1 = rasmeghos1.ty.Text

        CadAddVertex(tx1, ty1, 0)
        Call davaran(-x4 + T, y4, del, True)
        tx1 = rasmeghos1.tx.Text
        ty1 = rasmeghos1.ty.Text

        CadAddVertex(tx1, ty1, 0)
        Call davaran(-x5 + T, y5, del, True)
        tx1 = rasmeghos1.tx.Text
        ty1 = rasmeghos1.ty.Text

        CadAddVertex(tx1, ty1, 0)
        Call davaran(-x6 + T, y6, del, True)
        tx1 = rasmeghos1.tx.Text
        ty1 = rasmeghos1.ty.Text

        CadAddVertex(tx1, ty1, 0)
        Call davaran(-x7 + T, y7, del, True)
        tx1 = rasmeghos1.tx.Text
        ty1 = rasmeghos1.ty.Text

        CadAddVertex(tx1, ty1, 0)
        Call davaran(-x8 + T, y8, del, True)
        tx1 = rasmeghos1.tx.Text
        ty1 = rasmeghos1.ty.Text

        CadAddVertex(tx1, ty1, 0)
        Call davaran(-x9 + T, y9, del, True)
        tx1 = rasmeghos1.tx.Text
        ty1 = rasmeghos1.ty.Text

        CadAddVertex(tx1, ty1, 0)
        Call davaran(-x10 + T, y10, del, True)
        tx1 = rasmeghos1.tx.Text
        ty1 = rasmeghos1.ty.Text

        CadAddVertex(tx1, ty1, 0)
        Call davaran(-x11 + T, y11, del, True)
        tx1 = rasmeghos1.tx.Text
        ty1 = rasmeghos1.ty.Text

        CadAddVertex(tx1, ty1, 0)
        ' After this call tx1 and ty1 hold the transformed twelfth point, used by the line and the
        ' arc below.
        Call davaran(-x12 + T, y12, del, True)
        tx1 = rasmeghos1.tx.Text
        ty1 = rasmeghos1.ty.Text

        CadAddVertex(tx1, ty1, 0)
        ' Builds the second polyline from the 13 transformed vertices.
        pDwg = CadAddPolyline(draw2.hDwg, 0, 0)

        '****************** خطوط ********************************

        AcadEnt = CadAddLine(draw2.hDwg, x12 - T, y12, 0, x0 - T, y0, 0)
        CadEntityPutColor(AcadEnt, 3)

        ' Joins the transformed end point to the untransformed center.
        AcadEnt = CadAddLine(draw2.hDwg, tx1, ty1, 0, x0 - T, y0, 0)
        CadEntityPutColor(AcadEnt, 3)
        'قوس
        CadAddArcCSE(draw2.hDwg, (x0 - T), y0, 0, (x12 - T), y12, tx1, ty1, -1)
        ' Redraws draw2.hDwg once all entities are in place.
        CadUpdate(draw2.hDwg)
        Exit Sub
L0:
        ' Shows the error text; nothing already drawn is removed.
        MsgBox(Err.Description)
    End Sub

End Class
