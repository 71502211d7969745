' Three button handlers compute and draw a curve of the form y = x^3 / (6 a^2) with four, five or
' six points, followed by a circular arc. Each one runs cm0_Click first and stops if refused is
' set, then lists the inputs and each rounded point in List1. It splits Ls into N equal steps and
' places the arc centre r away from the last point, along the normal to the direction tou. It
' draws the points as a polyline shifted left by T and draws a second polyline from points passed
' through mdavaran.davaran and read back from rasmeghos1's tx and ty boxes. It then adds two lines
' from the curve ends to the centre and the arc between those ends, and refreshes the drawing held
' in draw2.hDwg. Form fields such as x1, y1, x0, y0 and N are shared by the handlers and keep the
' values of the last run.
Option Strict Off
Option Explicit On
Imports System.Math
Partial Friend Class Form8
	Inherits System.Windows.Forms.Form
#Region "Fendebex2"
    ''' <summary>
    ''' Builds the four-point version, and cm5 and cm6 repeat the same steps with five and six
    ''' points, so a change to the formula, the rounding or the drawing order here usually has to be
    ''' made in all three handlers.
    ''' </summary>
    Private Sub cm4_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cm4.Click
        Call cm0_Click(cm0, New System.EventArgs())
        ' The fields listed and used below are read only after cm0_Click has run, and when it
        ' leaves refused True nothing is listed or drawn.
        If refused Then Exit Sub
        ' From here on, any error jumps to er, which shows the error and leaves. List entries and
        ' drawing entities already added stay in place.
        On Error GoTo er
        ' The inputs and derived values are listed before the points, so each run's points follow
        ' the data they came from.
        List1.Items.Add("Name=  " & Text1.Text)
        List1.Items.Add("R=Rmin=  " & txt1.Text)
        List1.Items.Add("Delta=  " & txt2.Text)
        List1.Items.Add("Ls=  " & CStr(Ls))
        List1.Items.Add("Delta R =  " & CStr(DR))
        List1.Items.Add("t=  " & CStr(t1))
        List1.Items.Add("T=  " & CStr(T))
        List1.Items.Add("A=  " & CStr(a))
        List1.Items.Add("tou =  " & CStr(tou))
        ' N is a form field, not a local, so it keeps the value 4 after this handler returns.
        N = 4
        Dim h As Single
        Dim a1 As String
        Dim z As Single
        Dim s As Single
        Dim v As Integer
        ' Each step is Ls / N, so for Ls = 60 and N = 4, h = 15 and the points fall at x = 15, 30,
        ' 45 and 60.
        h = Ls / N

        x1 = h
        ' Ordinates are computed from the unrounded x. With a = 50, 6 a^2 = 15000, so x = 15 gives
        ' y = 0.225 and x = 60 gives y = 14.4. An a of zero gives infinite y from floating-point
        ' division rather than an error.
        y1 = (x1 ^ 3) / (6 * a ^ 2)
        ' Round returns a Double, which Option Strict Off narrows back to Single, so the list and
        ' the drawing both use values kept to three decimals.
        x1 = Round(x1, 3)
        y1 = Round(y1, 3)
        List1.Items.Add("x1=  " & CStr(x1) & "     y1=" & CStr(y1))
        Dim x2 As Single
        ' x2 adds the unrounded step h to the rounded x1, and each later point adds the rounded x1
        ' to the previous rounded point.
        x2 = h + x1
        Dim y22 As Single

        y22 = (x2 ^ 3) / (6 * (a ^ 2))
        x2 = Round(x2, 3)
        y22 = Round(y22, 3)
        List1.Items.Add("x2=  " & CStr(x2) & "     y2=  " & CStr(y22))
        Dim x3 As Single
        x3 = x2 + x1
        Dim y33 As Single
        y33 = (x3 ^ 3) / (6 * (a ^ 2))
        x3 = Round(x3, 3)
        y33 = Round(y33, 3)
        List1.Items.Add("x3=  " & CStr(x3) & "     y3=  " & CStr(y33))
        Dim x4 As Single
        x4 = x3 + x1
        Dim y44 As Single
        y44 = (x4 ^ 3) / (6 * (a ^ 2))
        x4 = Round(x4, 3)
        y44 = Round(y44, 3)
        List1.Items.Add("x4=  " & CStr(x4) & "     y4=  " & CStr(y44))
        ' The centre lies r from the last point along (-sin tou, cos tou), the normal to a
        ' direction at angle tou in radians. For x4 = 60, y4 = 14.4, r = 100 and tou = 0.3, this
        ' gives X0 = 30.448 and Y0 = 109.934.
        x0 = x4 - r * Sin(tou)
        y0 = y44 + r * Cos(tou)
        x0 = Round(x0, 3)
        y0 = Round(y0, 3)
        List1.Items.Add("X0=  " & CStr(x0) & "     Y0=  " & CStr(y0))
        ' The first polyline is the computed points, each moved left by T, starting at (-T, 0)
        ' where x = 0.
        Call CadApi.CadClearVertices()
        Call CadApi.CadAddVertex(-T, 0, 0.0#)
        Call CadApi.CadAddVertex(x1 - T, y1, 0.0#)
        Call CadApi.CadAddVertex(x2 - T, y22, 0.0#)
        Call CadApi.CadAddVertex(x3 - T, y33, 0.0#)
        Call CadApi.CadAddVertex(x4 - T, y44, 0.0#)
        v = CadApi.CadAddPolyline(My.Forms.draw2.hDwg, 0, 0)
        Call CadApi.CadClearVertices()
        ' For the second polyline, each point's x is negated about the shift, since -x + T = -(x -
        ' T), and passed to mdavaran.davaran. The result is read back from rasmeghos1.tx and ty
        ' and converted from text to Single, so non-numeric text raises an error that lands at er.
        Call mdavaran.davaran(T, 0, del, True)
        z = rasmeghos1.tx.Text
        s = rasmeghos1.ty.Text
        Call CadApi.CadAddVertex(z, s, 0.0#)

        Call mdavaran.davaran(-x1 + T, y1, del, True)
        z = rasmeghos1.tx.Text
        s = rasmeghos1.ty.Text

        Call CadApi.CadAddVertex(z, s, 0.0#)
        Call mdavaran.davaran(-x2 + T, y22, del, True)
        z = rasmeghos1.tx.Text
        s = rasmeghos1.ty.Text

        Call CadApi.CadAddVertex(z, s, 0.0#)
        Call mdavaran.davaran(-x3 + T, y33, del, True)
        z = rasmeghos1.tx.Text
        s = rasmeghos1.ty.Text

        Call CadApi.CadAddVertex(z, s, 0.0#)
        Call mdavaran.davaran(-x4 + T, y44, del, True)
        z = rasmeghos1.tx.Text
        s = rasmeghos1.ty.Text

        ' z and s now hold the last converted point, and the second radial line and the arc's end
        ' both use it, so any davaran call placed after this one would move them.
        Call CadApi.CadAddVertex(z, s, 0.0#)

        v = CadApi.CadAddPolyline(My.Forms.draw2.hDwg, 0, 0)
        ' Each of the two lines joins the shifted centre to the end of one polyline.
        a1 = CadApi.CadAddLine(My.Forms.draw2.hDwg, (x4 - T), y44, 0.0#, (x0 - T), y0, 0.0#)
        Call CadApi.CadEntityPutColor(CInt(a1), 3)

        a1 = CadApi.CadAddLine(My.Forms.draw2.hDwg, z, s, 0.0#, (x0 - T), y0, 0.0#)
        Call CadApi.CadEntityPutColor(CInt(a1), 3)
        ' The arc is centred on the shifted centre and runs from the first polyline's last point
        ' to the second polyline's last point (z, s).
        Call CadApi.CadAddArcCSE(My.Forms.draw2.hDwg, x0 - T, y0, 0.0#, x4 - T, y44, z, s, -1)
        ' The drawing is refreshed once, after every entity has been added.
        Call CadApi2.CadUpdate(My.Forms.draw2.hDwg)
        Exit Sub
er:
        MsgBox(Err.Description)

    End Sub
    ''' <summary>
    ''' Follows the same steps as cm4 with five points, and only the point count and the extra x5,
    ''' y5 steps differ.
    ''' </summary>
    Private Sub cm5_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cm5.Click
        Call cm0_Click(cm0, New System.EventArgs())
        If refused Then Exit Sub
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
        ' This handler always builds five points, so x5 lands on Ls.
        N = 5
        Dim h As Single
        Dim a1 As String
        Dim z As Single
        Dim s As Single
        Dim v As Integer
        ' For Ls = 60, h = 12, which gives x = 12, 24, 36, 48 and 60.
        h = Ls / N


        x1 = h
        y1 = (x1 ^ 3) / (6 * (a ^ 2))
        x1 = Round(x1, 3)
        y1 = Round(y1, 3)
        List1.Items.Add("x1=  " & CStr(x1) & "     y1=" & CStr(y1))
        Dim x2 As Single
        x2 = h + x1
        Dim y22 As Single

        y22 = (x2 ^ 3) / (6 * (a ^ 2))
        x2 = Round(x2, 3)
        y22 = Round(y22, 3)
        List1.Items.Add("x2=  " & CStr(x2) & "     y2=  " & CStr(y22))
        Dim x3 As Single
        x3 = x2 + x1
        Dim y33 As Single
        y33 = (x3 ^ 3) / (6 * (a ^ 2))
        x3 = Round(x3, 3)
        y33 = Round(y33, 3)
        List1.Items.Add("x3=  " & CStr(x3) & "     y3=  " & CStr(y33))
        Dim x4 As Single
        x4 = x3 + x1
        Dim y44 As Single
        y44 = (x4 ^ 3) / (6 * (a ^ 2))
        x4 = Round(x4, 3)
        y44 = Round(y44, 3)
        List1.Items.Add("x4=  " & CStr(x4) & "     y4=  " & CStr(y44))
        Dim x5 As Single
        x5 = x4 + x1
        Dim y55 As Single
        y55 = (x5 ^ 3) / (6 * (a ^ 2))
        x5 = Round(x5, 3)
        y55 = Round(y55, 3)
        List1.Items.Add("x5=  " & CStr(x5) & "     y5=  " & CStr(y55))
        ' The centre is taken from the fifth point, the last one of this curve.
        x0 = x5 - r * Sin(tou)
        y0 = y55 + r * Cos(tou)
        x0 = Round(x0, 3)
        y0 = Round(y0, 3)
        List1.Items.Add("X0=  " & CStr(x0) & "     Y0=  " & CStr(y0))
        Call CadApi.CadClearVertices()
        Call CadApi.CadAddVertex(-T, 0, 0.0#)
        Call CadApi.CadAddVertex(x1 - T, y1, 0.0#)
        Call CadApi.CadAddVertex(x2 - T, y22, 0.0#)
        Call CadApi.CadAddVertex(x3 - T, y33, 0.0#)
        Call CadApi.CadAddVertex(x4 - T, y44, 0.0#)
        Call CadApi.CadAddVertex(x5 - T, y55, 0.0#)
        v = CadApi.CadAddPolyline(My.Forms.draw2.hDwg, 0, 0)
        Call CadApi.CadClearVertices()
        Call mdavaran.davaran(T, 0, del, True)
        z = rasmeghos1.tx.Text
        s = rasmeghos1.ty.Text
        Call CadApi.CadAddVertex(z, s, 0.0#)

        Call mdavaran.davaran(-x1 + T, y1, del, True)
        z = rasmeghos1.tx.Text
        s = rasmeghos1.ty.Text

        Call CadApi.CadAddVertex(z, s, 0.0#)
        Call mdavaran.davaran(-x2 + T, y22, del, True)
        z = rasmeghos1.tx.Text
        s = rasmeghos1.ty.Text

        Call CadApi.CadAddVertex(z, s, 0.0#)
        Call mdavaran.davaran(-x3 + T, y33, del, True)
        z = rasmeghos1.tx.Text
        s = rasmeghos1.ty.Text

        Call CadApi.CadAddVertex(z, s, 0.0#)
        Call mdavaran.davaran(-x4 + T, y44, del, True)
        z = rasmeghos1.tx.Text
        s = rasmeghos1.ty.Text

        Call CadApi.CadAddVertex(z, s, 0.0#)

        ' The fifth converted point is the last one, so z and s keep it for the second radial line
        ' and the arc end.
        Call mdavaran.davaran(-x5 + T, y55, del, True)
        z = rasmeghos1.tx.Text
        s = rasmeghos1.ty.Text

        Call CadApi.CadAddVertex(z, s, 0.0#)


        v = CadApi.CadAddPolyline(My.Forms.draw2.hDwg, 0, 0)


        a1 = CadApi.CadAddLine(My.Forms.draw2.hDwg, (x5 - T), y55, 0.0#, (x0 - T), y0, 0.0#)
        Call CadApi.CadEntityPutColor(CInt(a1), 3)

        a1 = CadApi.CadAddLine(My.Forms.draw2.hDwg, z, s, 0.0#, (x0 - T), y0, 0.0#)
        Call CadApi.CadEntityPutColor(CInt(a1), 3)

        ' Both arc end points are the fifth point of each polyline.
        Call CadApi.CadAddArcCSE(My.Forms.draw2.hDwg, x0 - T, y0, 0.0#, x5 - T, y55, z, s, -1)
        Call CadApi2.CadUpdate(My.Forms.draw2.hDwg)
        Exit Sub
er:
        MsgBox(Err.Description)

    End Sub


    ''' <summary>
    ''' Follows the same steps as cm4 with six points.
    ''' </summary>
    Private Sub cm6_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cm6.Click
        Call cm0_Click(cm0, New System.EventArgs())
        If refused Then Exit Sub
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
        ' This handler always builds six points, so x6 lands on Ls.
        N = 6
        Dim h As Single
        Dim a1 As String
        Dim z As Single
        Dim s As Single
        Dim v As Integer
        ' For Ls = 60, h = 10, which gives x = 10, 20, 30, 40, 50 and 60.
        h = Ls / N

        x1 = h


        y1 = (x1 ^ 3) / (6 * (a ^ 2))
        x1 = Round(x1, 3)
        y1 = Round(y1, 3)
        List1.Items.Add("x1=  " & CStr(x1) & "     y1=" & CStr(y1))
        Dim x2 As Single
        x2 = h + x1
        Dim y22 As Single

        y22 = (x2 ^ 3) / (6 * (a ^ 2))
        x2 = Round(x2, 3)
        y22 = Round(y22, 3)
        List1.Items.Add("x2=  " & CStr(x2) & "     y2=  " & CStr(y22))
        Dim x3 As Single
        x3 = x2 + x1
        Dim y33 As Single
        y33 = (x3 ^ 3) / (6 * (a ^ 2))
        x3 = Round(x3, 3)
        y33 = Round(y33, 3)
        List1.Items.Add("x3=  " & CStr(x3) & "     y3=  " & CStr(y33))
        Dim x4 As Single
        x4 = x3 + x1
        Dim y44 As Single
        y44 = (x4 ^ 3) / (6 * (a ^ 2))
        x4 = Round(x4, 3)
        y44 = Round(y44, 3)
        List1.Items.Add("x4=  " & CStr(x4) & "     y4=  " & CStr(y44))
        Dim x5 As Single
        x5 = x4 + x1
        Dim y55 As Single
        y55 = (x5 ^ 3) / (6 * (a ^ 2))
        x5 = Round(x5, 3)
        y55 = Round(y55, 3)
        List1.Items.Add("x5=  " & CStr(x5) & "     y5=  " & CStr(y55))

        Dim x6 As Single
        ' x6 is the rounded x5 plus the rounded x1, so it meets Ls exactly only when the rounding
        ' is exact. Ls = 1 gives x1 = 0.167 and x6 = 1.002.
        x6 = x5 + x1
        Dim y66 As Single
        y66 = (x6 ^ 3) / (6 * (a ^ 2))
        x6 = Round(x6, 3)
        y66 = Round(y66, 3)
        List1.Items.Add("x6=  " & CStr(x6) & "     y6=  " & CStr(y66))
        ' The centre is taken from the sixth point, the last one of this curve.
        x0 = x6 - r * Sin(tou)
        y0 = y66 + r * Cos(tou)
        x0 = Round(x0, 3)
        y0 = Round(y0, 3)
        List1.Items.Add("X0=  " & CStr(x0) & "     Y0=  " & CStr(y0))
        Call CadApi.CadClearVertices()
        Call CadApi.CadAddVertex(-T, 0, 0.0#)
        Call CadApi.CadAddVertex(x1 - T, y1, 0.0#)
        Call CadApi.CadAddVertex(x2 - T, y22, 0.0#)
        Call CadApi.CadAddVertex(x3 - T, y33, 0.0#)
        Call CadApi.CadAddVertex(x4 - T, y44, 0.0#)
        Call CadApi.CadAddVertex(x5 - T, y55, 0.0#)
        Call CadApi.CadAddVertex(x6 - T, y66, 0.0#)
        v = CadApi.CadAddPolyline(My.Forms.draw2.hDwg, 0, 0)
        Call CadApi.CadClearVertices()
        Call mdavaran.davaran(T, 0, del, True)
        z = rasmeghos1.tx.Text
        s = rasmeghos1.ty.Text
        Call CadApi.CadAddVertex(z, s, 0.0#)

        Call mdavaran.davaran(-x1 + T, y1, del, True)
        z = rasmeghos1.tx.Text
        s = rasmeghos1.ty.Text

        Call CadApi.CadAddVertex(z, s, 0.0#)
        Call mdavaran.davaran(-x2 + T, y22, del, True)
        z = rasmeghos1.tx.Text
        s = rasmeghos1.ty.Text

        Call CadApi.CadAddVertex(z, s, 0.0#)
        Call mdavaran.davaran(-x3 + T, y33, del, True)
        z = rasmeghos1.tx.Text
        s = rasmeghos1.ty.Text

        Call CadApi.CadAddVertex(z, s, 0.0#)
        Call mdavaran.davaran(-x4 + T, y44, del, True)
        z = rasmeghos1.tx.Text
        s = rasmeghos1.ty.Text

        Call CadApi.CadAddVertex(z, s, 0.0#)

        Call mdavaran.davaran(-x5 + T, y55, del, True)
        z = rasmeghos1.tx.Text
        s = rasmeghos1.ty.Text

        Call CadApi.CadAddVertex(z, s, 0.0#)
        ' This sixth conversion sets the z and s used by the second radial line and the arc below.
        Call mdavaran.davaran(-x6 + T, y66, del, True)
        z = rasmeghos1.tx.Text
        s = rasmeghos1.ty.Text

        Call CadApi.CadAddVertex(z, s, 0.0#)
        v = CadApi.CadAddPolyline(My.Forms.draw2.hDwg, 0, 0)


        a1 = CadApi.CadAddLine(My.Forms.draw2.hDwg, (x6 - T), y66, 0.0#, (x0 - T), y0, 0.0#)
        Call CadApi.CadEntityPutColor(CInt(a1), 3)

        a1 = CadApi.CadAddLine(My.Forms.draw2.hDwg, z, s, 0.0#, (x0 - T), y0, 0.0#)
        Call CadApi.CadEntityPutColor(CInt(a1), 3)

        Call CadApi.CadAddArcCSE(My.Forms.draw2.hDwg, x0 - T, y0, 0.0#, x6 - T, y66, z, s, -1)
        Call CadApi2.CadUpdate(My.Forms.draw2.hDwg)
        Exit Sub
er:
        MsgBox(Err.Description)

    End Sub

#End Region

End Class
