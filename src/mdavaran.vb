''' <summary>
''' Rotates and offsets 2D points, writing each result rounded to three decimals into rasmeghos1.tx
''' and rasmeghos1.ty, so each call overwrites the last. davaran_1 rotates about any centre by
''' shifting the point, calling davaran and reading its text output back; davaran_amud builds on
''' davaran_1, while davaran_rasta and taghato work on lines directly.
''' </summary>
Module mdavaran
    Public Sub davaran(ByVal X0 As Single, ByVal Y0 As Single, ByVal Beta As Double, ByVal Jahat As Boolean)
        Beta = Beta / 180 * System.Math.PI
        Dim A As Single
        Dim R As Single = (X0 ^ 2 + Y0 ^ 2) ^ 0.5
        ' Atan spans only -90 to 90 degrees; when X0 < 0 the true angle is half a turn more,
        ' restored below by negating FX and FY. X0 = 0 divides to infinity, giving ±90 degrees.
        If X0 <> 0 Or Y0 <> 0 Then A = Math.Atan((Y0) / (X0))
        Dim FX, FY As Single

        'Jahat DARAVARAN-saat 1, bargashti 0
        If Jahat = True Then
            FX = R * Math.Cos(A + Beta)
            FY = R * Math.Sin(A + Beta)
            If X0 < 0 Then
                FX = -FX
                FY = -FY
            End If
        ElseIf Jahat = False Then
            FX = R * Math.Cos(A - Beta)
            FY = R * Math.Sin(A - Beta)
            If X0 < 0 Then
                FX = -FX
                FY = -FY
            End If
        End If

        rasmeghos1.tx.Text = Math.Round(FX, 3)
        rasmeghos1.ty.Text = Math.Round(FY, 3)

    End Sub

    Sub davaran_1(ByVal X0 As Single, _
    ByVal Y0 As Single, _
    ByVal X1 As Single, _
    ByVal Y1 As Single, _
    ByVal Beta As Double, _
    ByVal Jahat As Boolean)

        Dim x_final, y_final As Single

        X1 = X1 - X0
        Y1 = Y1 - Y0
        davaran(X1, Y1, Beta, Jahat)
        ' Reads back the already rounded output of davaran. Example: centre (1,1), point (2,1), 90
        ' degrees, True: offset (1,0) becomes (0,1), result (1,2).
        x_final = CSng(rasmeghos1.tx.Text)
        y_final = CSng(rasmeghos1.ty.Text)
        x_final = x_final + X0
        y_final = y_final + Y0
        rasmeghos1.tx.Text = Math.Round(x_final, 3)
        rasmeghos1.ty.Text = Math.Round(y_final, 3)
    End Sub

    Sub davaran_amud(ByVal X1 As Single, _
    ByVal Y1 As Single, _
    ByVal X2 As Single, _
    ByVal Y2 As Single, _
    ByVal R As Single)


        Dim saz_radyan As Double
        Dim saz_daraje As Double
        Dim x_markaz, y_markaz As Single

        ' Rotating the point R below (X1, Y1) by the slope angle puts it R off the line,
        ' perpendicular to it: for (0,0) to (1,1) it lands near (0.707R, -0.707R).
        saz_radyan = Math.Atan((Y2 - Y1) / (X2 - X1))
        saz_daraje = saz_radyan * (180 / System.Math.PI)
        x_markaz = X1
        y_markaz = Y1 - R
        davaran_1(X1, Y1, _
        x_markaz, y_markaz, _
        saz_daraje, True)
    End Sub
    Public Asare_enghebaZ As Single
    Public Sub davaran_rasta(ByVal x1 As Single, ByVal y1 As Single, ByVal x2 As Single, ByVal y2 As Single, ByVal R As Single)

        Dim A As Double = Math.Atan((y2 - y1) / (x2 - x1))
        A = Math.Abs(A)

        Dim RX As Single = Math.Cos(A) * R
        Dim RY As Single = Math.Sin(A) * R
        Dim FX, FY As Single

        ' The point moves R along the line, away from (x2, y2): with (x2, y2) up and to the right
        ' both coordinates decrease, on a level line only X changes.
        FX = x1 - Math.Sign(x2 - x1) * RX
        FY = y1 - Math.Sign(y2 - y1) * RY
        rasmeghos1.tx.Text = Math.Round(FX, 3)
        rasmeghos1.ty.Text = Math.Round(FY, 3)
    End Sub

    Public Sub taghato(ByVal x1 As Single, ByVal y1 As Single, _
    ByVal x2 As Single, ByVal y2 As Single, _
    ByVal x3 As Single, ByVal y3 As Single, _
    ByVal x4 As Single, ByVal y4 As Single)

        Dim sh1, sh2 As Single
        sh1 = (y2 - y1) / (x2 - x1)
        sh2 = (y4 - y3) / (x4 - x3)
        ' Solves sh1(x - x1) + y1 = sh2(x - x3) + y3; vertical lines are overridden below.
        ' Example: (0,0)-(2,2) and (0,2)-(2,0) give (1,1).
        Dim XT As Single = (sh2 * x3 - y3 - sh1 * x1 + y1) / (sh2 - sh1)
        Dim YT As Single = sh1 * XT - sh1 * x1 + y1
        If x1 = x2 And x3 <> x4 Then
            XT = x1
            YT = sh2 * XT - sh2 * x3 + y3
        End If
        If x3 = x4 And x1 <> x2 Then
            XT = x3
            YT = sh1 * XT - sh1 * x1 + y1
        End If
        rasmeghos1.tx.Text = Math.Round(XT, 3)
        rasmeghos1.ty.Text = Math.Round(YT, 3)
    End Sub
End Module
