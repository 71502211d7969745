' Draws the vertical alignment sheet of a road profile into the open CAD drawing `draw1.hDwg`,
' with every elevation multiplied by 10 for vertical exaggeration. First it reads the `_vol1.dat`
' ground/project points, labels each project elevation and its cut/fill difference, and fills the
' module-level `Lxg`, `Lyp` and `N`. Then it reads the `_Proje.dat` PVIs and computes grades and
' the start and end of each parabolic curve. With these it draws the curve markers, the PVI data
' and the grade band, then samples the finished grade line every 2 units into one polyline.
' `Bridge` and `Horizontal_side` run afterwards, and `CadUpdate` refreshes the view.
Option Strict Off
Option Explicit On

Imports Microsoft.VisualBasic.Compatibility
Partial Module Mvolume

    Public Sub Vertical_Curve_drawing()
        Dim Xi(10000000) As Single, sam As Single
        Dim Zi(10000000) As Single
        Dim g(10000) As Single, Yin(10000) As Single, Lin(10000) As Single, Load As Integer
        Dim G1(10000000) As Single, G2(10000000) As Single, x1(10000000) As Single, x2(10000000) As Single
        Dim y1(10000000) As Single, y2(10000000) As Single
        Dim Eval(10000) As Single, Krah(10000000) As Single
        Dim chain(10000000) As String
        Dim dat1, dat2, dat3, dat5 As String
        Dim tedad, tedad1 As Integer
        Dim i, j, hatti, flag As Integer
        Dim enti As String
        Dim zhorz, aChain As Single

        dat1 = ""
        dat2 = ""
        dat3 = ""
        dat5 = ""
        ' گرفتن اطلاعات منحنی قائم
        Load = FreeFile()
        ' Each record holds four comma-separated fields: chain label, chainage, ground elevation
        ' and project elevation; arrays are filled from index 1.
        FileOpen(Load, masirs.masir1.Text & "_vol1.dat", OpenMode.Input)
        i = 1
        Do While Not EOF(Load)
            Input(Load, dat1)
            Input(Load, dat2)
            Input(Load, dat3)
            Input(Load, dat5)
            chain(i) = dat1
            Lxg(i) = Val(dat2)
            Lyg(i) = Val(dat3)
            Lyp(i) = Val(dat5)
            i = i + 1
        Loop
        FileClose()
        ' `N` is the point count; the grade-line sampling below spans `Lxg(1)` to `Lxg(N)`.
        N = i - 1

        ' Band heights are in drawing units, so the elevation bounds get the same ×10 scale as the
        ' profile.
        h1 = Val(thmin) * 10
        h2 = Val(thmax) * 10

        For i = 1 To N
            k1 = Val(Lxg(i))
            k2 = Val(Lyg(i))

            zhorz = Val(k1)
            aChain = Val(h1 - 40)
            ' The project elevation is written vertically at y = h1 − 29, in a row below the
            ' profile.
            enti = CadApi.CadAddText2(draw1.hDwg, CStr(System.Math.Round(Lyp(i), 2)), zhorz, aChain - 29 + 40, 0, 0, 3, 1, System.Math.PI / 2, 0)
            Call CadApi.CadEntityPutColor(CInt(enti), 1)
            ' The cut/fill label goes just above the project level for fill (difference ≥ 0) and
            ' 1.5 m below it for cut, so it clears the grade line.
            If (Lyp(i) - Lyg(i)) >= 0 Then
                aChain = CSng(Lyp(i) + 0.06)
            Else
                aChain = CSng(Lyp(i) - 1.5)
            End If
            enti = CadApi.CadAddText2(draw1.hDwg, Format(Val(CStr(System.Math.Round(Lyp(i) - Lyg(i), 2))), "F2"), Lxg(i), aChain * 10, 0, 0, 3, 1, System.Math.PI / 2, 0)
            Call CadApi.CadEntityPutColor(CInt(enti), 30)
        Next

        ' گرفتن اطلاعات پروفیل طولی
        Load = FreeFile()
        ' Each record holds PVI chainage, PVI elevation and vertical curve length; the first and
        ' last records are the alignment ends.
        FileOpen(Load, masirs.masir1.Text & "_Proje.dat", OpenMode.Input)
        i = 1
        Do While Not EOF(Load)
            Input(Load, dat1)
            Input(Load, dat2)
            Input(Load, dat3)
            g(i) = Val(dat1)
            Yin(i) = Val(dat2)
            Lin(i) = Val(dat3)
            i = i + 1
        Loop
        FileClose()
        tedad = i - 1

        ' `Eval(i)` is the grade between PVI i and i+1 as rise over run; e.g. 2 m over 100 m gives
        ' 0.02.
        For i = 1 To tedad - 1
            Eval(i) = (Yin(i + 1) - Yin(i)) / (g(i + 1) - g(i))
        Next

        ' The grade band and PVI labels use a raised baseline; it is restored after the last
        ' segment is drawn.
        h1 = h1 + 40

        ' Only interior PVIs (2 to tedad−1) carry curves, each centred on its PVI with half its
        ' length on each side.
        For i = 1 To tedad - 2
            Krah(i + 1) = Eval(i + 1) - Eval(i)
            ' Example: g=1000, Yin=50, L=100, grades 0.02 then −0.01 give A=−0.03, BVC at 950 with
            ' elevation 49, EVC at 1050 with elevation 49.5.
            G1(i + 1) = g(i + 1) - Lin(i + 1) / 2
            x1(i + 1) = -Eval(i) * (g(i + 1) - G1(i + 1)) + Yin(i + 1)
            G2(i + 1) = g(i + 1) + Lin(i + 1) / 2
            x2(i + 1) = Eval(i + 1) * (g(i + 1) - G1(i + 1)) + Yin(i + 1)

            enti = CadApi.CadAddCircle(draw1.hDwg, G1(i + 1), x1(i + 1) * 10, 0, 0.5)
            Call CadApi.CadEntityPutColor(CInt(enti), 2)

            enti = CadApi.CadAddCircle(draw1.hDwg, G2(i + 1), x2(i + 1) * 10, 0, 0.5)
            Call CadApi.CadEntityPutColor(CInt(enti), 2)

            ' Flag at the curve start: a 22.5-unit staff with a triangle pointing toward
            ' +chainage, numbered by curve.
            enti = CadApi.CadAddLine(draw1.hDwg, G1(i + 1), x1(i + 1) * 10, 0, G1(i + 1), x1(i + 1) * 10 + 22.5, 0)
            Call CadApi.CadEntityPutColor(CInt(enti), 5)

            enti = CadApi.CadAddLine(draw1.hDwg, G1(i + 1), x1(i + 1) * 10 + 22.5, 0, G1(i + 1) + 2.5, x1(i + 1) * 10 + 20, 0)
            Call CadApi.CadEntityPutColor(CInt(enti), 5)

            enti = CadApi.CadAddLine(draw1.hDwg, G1(i + 1), x1(i + 1) * 10 + 17.5, 0, G1(i + 1) + 2.5, x1(i + 1) * 10 + 20, 0)
            Call CadApi.CadEntityPutColor(CInt(enti), 5)

            enti = CadApi.CadAddText2(draw1.hDwg, CStr(i), G1(i + 1) + 2.2 + 5, x1(i + 1) * 10 + 17.5, 0, 0, 4, 1, System.Math.PI / 2, 0)
            Call CadApi.CadEntityPutColor(CInt(enti), 5)

            enti = CadApi.CadAddText2(draw1.hDwg, "ch." & CStr(G1(i + 1)), G1(i + 1) - 1, x1(i + 1) * 10 + 1.5, 0, 0, 4, 1, System.Math.PI / 2, 0)
            Call CadApi.CadEntityPutColor(CInt(enti), 5)

            ' Mirror flag at the curve end, with its triangle pointing back toward the curve.
            enti = CadApi.CadAddLine(draw1.hDwg, G2(i + 1), x2(i + 1) * 10, 0, G2(i + 1), x2(i + 1) * 10 + 22.5, 0)
            Call CadApi.CadEntityPutColor(CInt(enti), 5)

            enti = CadApi.CadAddLine(draw1.hDwg, G2(i + 1), x2(i + 1) * 10 + 22.5, 0, G2(i + 1) - 2.5, x2(i + 1) * 10 + 20, 0)
            Call CadApi.CadEntityPutColor(CInt(enti), 5)

            enti = CadApi.CadAddLine(draw1.hDwg, G2(i + 1), x2(i + 1) * 10 + 17.5, 0, G2(i + 1) - 2.5, x2(i + 1) * 10 + 20, 0)
            Call CadApi.CadEntityPutColor(CInt(enti), 5)

            enti = CadApi.CadAddText2(draw1.hDwg, CStr(i), G2(i + 1) - 1 - 2, x2(i + 1) * 10 + 17.5, 0, 0, 4, 1, System.Math.PI / 2, 0)
            Call CadApi.CadEntityPutColor(CInt(enti), 5)

            enti = CadApi.CadAddText2(draw1.hDwg, "ch." & CStr(G2(i + 1)), G2(i + 1) + 1.7 + 4, x2(i + 1) * 10 + 2, 0, 0, 4, 1, System.Math.PI / 2, 0)
            Call CadApi.CadEntityPutColor(CInt(enti), 5)


            ' Numbered bubble above the PVI, joined to the grade line by the vertical leader drawn
            ' next.
            enti = CadApi.CadAddCircle(draw1.hDwg, g(i + 1), Yin(i + 1) * 10 + 10 + 22 + 2, 0, 4)
            Call CadApi.CadEntityPutColor(CInt(enti), 5)

            enti = CadApi.CadAddText2(draw1.hDwg, CStr(i), g(i + 1) - 0.5 - 0.5, Yin(i + 1) * 10 + 10 + 21.3, 0, 0, 4, 1, 0, 0)
            Call CadApi.CadEntityPutColor(CInt(enti), 5)

            enti = CadApi.CadAddLine(draw1.hDwg, g(i + 1), Yin(i + 1) * 10, 0, g(i + 1), Yin(i + 1) * 10 + 20 + 10, 0)
            Call CadApi.CadEntityPutColor(CInt(enti), 5)


            ' Chainage is split into whole kilometres and remaining metres; 12345.67 gives "KM= 12
            ' + 345.67".
            enti = CadApi.CadAddText2(draw1.hDwg, "KM= " & CStr(CLng(Int(Val(g(i + 1)))) \ 1000) & " + " & CStr(System.Math.Round(Val(g(i + 1)) - (CLng(Int(Val(g(i + 1)))) \ 1000) * 1000, 2)), g(i + 1) - 1.5, Yin(i + 1) * 10 + 29.5 + 22.5 + 10, 0, 0, 4, 1, 0, 0)
            Call CadApi.CadEntityPutColor(CInt(enti), 5)

            enti = CadApi.CadAddText2(draw1.hDwg, "Elev.= " & CStr(Yin(i + 1)), g(i + 1) - 1.5, Yin(i + 1) * 10 + 28 + 10 + 18.0, 0, 0, 4, 1, 0, 0)
            Call CadApi.CadEntityPutColor(CInt(enti), 5)

            enti = CadApi.CadAddText2(draw1.hDwg, "A= " & CStr(System.Math.Round(Krah(i + 1), 2)), g(i + 1) - 1.5, (Yin(i + 1) * 10 + 26.5) + 14 + 10, 0, 0, 4, 1, 0, 0)
            Call CadApi.CadEntityPutColor(CInt(enti), 5)

            enti = CadApi.CadAddText2(draw1.hDwg, "L= " & CStr(Lin(i + 1)) & " m", g(i + 1) - 1.5, Yin(i + 1) * 10 + 25 + 10 + 10, 0, 0, 4, 1, 0, 0)
            Call CadApi.CadEntityPutColor(CInt(enti), 5)

            ' Ev is the external ordinate |A|·L/8; the example above gives 0.03·100/8 = 0.375.
            enti = CadApi.CadAddText2(draw1.hDwg, "Ev= " & CStr(System.Math.Abs(System.Math.Round(Krah(i + 1) / 8 * Lin(i + 1), 3))), g(i + 1) - 1.5, Yin(i + 1) * 10 + 23.5 + 6 + 10, 0, 0, 4, 1, 0, 0)
            Call CadApi.CadEntityPutColor(CInt(enti), 5)

            ' Grade band between h1−130 and h1−155: a divider at each PVI, then triangular marks
            ' at the curve start and end.
            enti = CadApi.CadAddLine(draw1.hDwg, g(i + 1), h1 - 130, 0, g(i + 1), h1 - 155, 0)
            Call CadApi.CadEntityPutColor(CInt(enti), 152)

            enti = CadApi.CadAddLine(draw1.hDwg, G1(i + 1), h1 - 155, 0, G1(i + 1), h1 - 149, 0)
            Call CadApi.CadEntityPutColor(CInt(enti), 144)
            enti = CadApi.CadAddLine(draw1.hDwg, G1(i + 1), h1 - 155, 0, G1(i + 1) + 3, h1 - 152, 0)
            Call CadApi.CadEntityPutColor(CInt(enti), 144)
            enti = CadApi.CadAddLine(draw1.hDwg, G1(i + 1) + 3, h1 - 152, 0, G1(i + 1), h1 - 149, 0)
            Call CadApi.CadEntityPutColor(CInt(enti), 144)

            enti = CadApi.CadAddLine(draw1.hDwg, G2(i + 1), h1 - 155, 0, G2(i + 1), h1 - 149, 0)
            Call CadApi.CadEntityPutColor(CInt(enti), 145)
            enti = CadApi.CadAddLine(draw1.hDwg, G2(i + 1), h1 - 155, 0, G2(i + 1) - 3, h1 - 152, 0)
            Call CadApi.CadEntityPutColor(CInt(enti), 144)
            enti = CadApi.CadAddLine(draw1.hDwg, G2(i + 1) - 3, h1 - 152, 0, G2(i + 1), h1 - 149, 0)
            Call CadApi.CadEntityPutColor(CInt(enti), 144)

            ' Grade and slope-length labels sit 10 units left of the segment midpoint.
            enti = CadApi.CadAddText2(draw1.hDwg, "g= " & CStr(System.Math.Round(Eval(i) * 100, 2)) & " %", (g(i + 1) - g(i)) / 2 - 10 + g(i), h1 - 141, 0, 0, 4, 1, 0, 0)
            Call CadApi.CadEntityPutColor(CInt(enti), 154)

            enti = CadApi.CadAddText2(draw1.hDwg, "L= " & CStr(System.Math.Round((((Yin(i + 1) - Yin(i)) ^ 2 + (g(i + 1) - g(i)) ^ 2) ^ 0.5), 2)), (g(i + 1) - g(i)) / 2 - 10 + g(i), h1 - 147, 0, 0, 4, 1, 0, 0)
            Call CadApi.CadEntityPutColor(CInt(enti), 154)

            ' The diagonal in the band rises for a positive grade, falls for a negative one and is
            ' level at h1−149 for zero.
            If Eval(i) > 0 Then
                enti = CadApi.CadAddLine(draw1.hDwg, g(i), h1 - 155, 0, g(i + 1), h1 - 130, 0)
                Call CadApi.CadEntityPutColor(CInt(enti), 152)
            ElseIf Eval(i) < 0 Then
                enti = CadApi.CadAddLine(draw1.hDwg, g(i), h1 - 130, 0, g(i + 1), h1 - 155, 0)
                Call CadApi.CadEntityPutColor(CInt(enti), 152)
            ElseIf Eval(i) = 0 Then
                enti = CadApi.CadAddLine(draw1.hDwg, g(i), h1 - 149, 0, g(i + 1), h1 - 149, 0)
                Call CadApi.CadEntityPutColor(CInt(enti), 152)
            End If
        Next i

        ' After the loop `i` equals tedad−1, so this repeats the band drawing for the final grade
        ' segment, which the loop never reaches. With only two PVIs the loop does not run and `i`
        ' stays 1.
        enti = CadApi.CadAddText2(draw1.hDwg, "g= " & CStr(System.Math.Round(Eval(i) * 100, 2)) & " %", (g(i + 1) - g(i)) / 2 - 10 + g(i), h1 - 141, 0, 0, 4, 1, 0, 0)
        Call CadApi.CadEntityPutColor(CInt(enti), 154)

        enti = CadApi.CadAddText2(draw1.hDwg, "L= " & CStr(System.Math.Round((((Yin(i + 1) - Yin(i)) ^ 2 + (g(i + 1) - g(i)) ^ 2) ^ 0.5), 2)), (g(i + 1) - g(i)) / 2 - 10 + g(i), h1 - 147, 0, 0, 4, 1, 0, 0)
        Call CadApi.CadEntityPutColor(CInt(enti), 154)

        If Eval(i) > 0 Then
            enti = CadApi.CadAddLine(draw1.hDwg, g(i), h1 - 155, 0, g(i + 1), h1 - 130, 0)
            Call CadApi.CadEntityPutColor(CInt(enti), 152)
        ElseIf Eval(i) < 0 Then
            enti = CadApi.CadAddLine(draw1.hDwg, g(i), h1 - 130, 0, g(i + 1), h1 - 155, 0)
            Call CadApi.CadEntityPutColor(CInt(enti), 152)
        ElseIf Eval(i) = 0 Then
            enti = CadApi.CadAddLine(draw1.hDwg, g(i), h1 - 149, 0, g(i + 1), h1 - 149, 0)
            Call CadApi.CadEntityPutColor(CInt(enti), 152)
        End If


        ' Restores the baseline raised before the PVI loop.
        h1 = h1 - 40

        ' Vertices accumulate globally until `CadAddPolylineW`, so the list is emptied first.
        CadApi.CadClearVertices()

        j = 1
        ' `hatti` is the index of the current grade; `flag` marks that the walk is inside curve
        ' hatti+1.
        hatti = 1
        flag = 0

        Xi(j) = Lxg(1)

        ' Samples every 2 units from the first ground chainage to the last one.
        Do While Xi(j) <= Lxg(N)
            ' Strict bounds mean a zero-length curve is never entered, and no parabola sample
            ' divides by L = 0.
            If (Xi(j) > G1(hatti + 1)) And (Xi(j) < G2(hatti + 1)) Then
                Zi(j) = Eval(hatti) * (Xi(j) - g(hatti + 1)) + Yin(hatti + 1)
                ' Parabolic offset A/(2L)·(x−BVC)² is added to the incoming tangent. At the PVI of
                ' the example this gives 50 − 0.03/200·50² = 49.625, which equals Yin − Ev.
                Zi(j) = Zi(j) + Krah(hatti + 1) / (2 * Lin(hatti + 1)) * (Xi(j) - G1(hatti + 1)) ^ 2
                flag = 1
            Else
                ' The walk moves to the next grade after leaving a curve, or on reaching the end
                ' of one no sample fell inside (L = 0 or under the 2-unit step), but never past
                ' the last grade. Curves must not overlap.
                If flag = 1 Or (Xi(j) >= G2(hatti + 1) And hatti + 1 < tedad) Then
                    hatti = hatti + 1
                    flag = 0
                End If
                ' Off a curve the elevation lies on the current grade line through PVI hatti+1.
                Zi(j) = Eval(hatti) * (Xi(j) - g(hatti + 1)) + Yin(hatti + 1)
            End If
            ' Elevations are scaled by 10 to match the rest of the profile.
            Call CadApi.CadAddVertex(Xi(j), Zi(j) * 10, 0)
            j = j + 1
            Xi(j) = Xi(j - 1) + 2
        Loop

        ' The collected vertices become one 0.4-wide polyline for the finished grade line.
        enti = CadApi.CadAddPolylineW(draw1.hDwg, 0, 0, 0.4)
        Call CadApi.CadEntityPutColor(CInt(enti), 1)

        Call Bridge()
        Call Horizontal_side()

        Call CadApi2.CadUpdate(draw1.hDwg)

    End Sub
End Module
