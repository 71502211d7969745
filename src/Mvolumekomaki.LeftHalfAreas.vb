' Computes the cut and fill areas of the left half of one road cross-section and, when asked,
' draws them. Surf_Left_komaki reads the station's template from the _vol3.dat file and builds a
' six-point design line running left from the centreline. It builds a ground line from the section
' grids, then intersects each design segment with each ground segment in turn through
' mdavaran.taghato, and records which segments were crossed in a set of flags. A fixed chain of
' flag patterns picks the polygons, which the berm or stepped-slope settings in _vol4.dat,
' _Berm.dat and _Shib.dat may reshape, and sums each polygon with the shoelace formula into the
' shared L_CL, L_CR, L_FL and L_FR. RasmZamin must run before any Rasm3 call, because it stores
' the ground that Rasm3 tests edges against through RoyeZamin, and both return at once unless
' rasmA holds the caller's array. Surf_Left in Mvolume is the caller that supplies that array and
' copies its first four values back into the area globals.
Partial Module Mvolumekomaki

    ''' <summary>
    ''' Builds the left half of the section picked in sectionkomaki.comboname and leaves signed
    ''' polygon areas in L_CL, L_CR, L_FL and L_FR. X runs negative to the left of the
    ''' centreline (X1 = 0) and Y is elevation. rasmeghos1.TTLx/TTLy show the outermost crossing
    ''' a branch chose, "?" when nothing beyond the platform is crossed, and blank when the
    ''' section is unresolved. mdavaran.taghato hands its result back through rasmeghos1.tx/ty,
    ''' so each call is read back before the next one. Mvolume.Surf_Left (draw3) passes A: the
    ''' station is then the one picked in section, the half is drawn into draw3 and A(0 to 3)
    ''' gets the four areas.
    ''' </summary>
    Public Sub Surf_Left_komaki(Optional ByVal A() As Single = Nothing)
        ' Below, sectionkomaki stands for the form that holds the station: section for draw3.
        Dim sectionkomaki As New Maghta(A IsNot Nothing)
        ' The local sectionkomaki is a Maghta, so every sectionkomaki reference below reads that
        ' object's fields and not the form of the same name. modeR is kept as an Object because it
        ' holds text in one mode and a list index in the other, and the tests against 0, 1 and 2
        ' below compare it through late binding.
        Dim modeR As Object = sectionkomaki.modeR
        ' This must be set before RasmZamin and Rasm3 run, since both do nothing while it is
        ' Nothing. It stays set after this call returns, until the next call replaces it.
        rasmA = A
        Dim v, w As String
        Dim txt, FG1, FL1, S1, ti1, TB1, ix1, Rs2, HH1, TS1, txt1, txt2, txt3, txt4, txt5, txt6, txt7 As String
        Dim tx, tp As String
        Dim h0, L0, h1, h2, v3, h3, h4, h5, h6, ch0, ch1, ch2, ch3, ch4, ch5, ch6 As Single
        Dim X1, X2, X3, X4, X5, X6, Y1, Y2, Y3, Y4, Y5, Y6 As Single
        Dim xc1, yc1, xc2, yc2, xc3, yc3, xc4, yc4, xc5, yc5 As Single
        Dim xb1, yb1, xb2, yb2, xs1, ys1 As Single
        Dim pxA, pyA, pxB, pyB, pxC, pyC, bermS, bermW, bermH, bermD As Single
        Dim P8, P9, P10, P11, s8, s9, s10, s11 As Single
        Dim Ca, Ma, Cb, Mb, Cc, Mc, Cd, Md As Single
        Dim P1x, bhb As Single
        Dim X0(), Y0(), xa(), ha() As Single
        Dim Field, i, L, card, segC, segE, segE2, segF, segT, fn1, fn2 As Integer
        Dim Lc, Ld, Le, Le2, Lf, Lt As Boolean

        txt = "" : FG1 = "" : FL1 = "" : S1 = "" : ti1 = "" : TB1 = "" : ix1 = "" : Rs2 = "" : HH1 = ""
        TS1 = "" : txt1 = "" : txt2 = "" : txt3 = "" : txt4 = "" : txt5 = "" : txt6 = "" : txt7 = ""
        ' tp is the template name. Only the first _vol3.dat record whose first field equals it is
        ' used.
        tp = sectionkomaki.tType.Text
        ' These are cleared first, so a section that matches no pattern, or that lands on a branch
        ' which never writes them, shows blank.
        rasmeghos1.TTLx.Text = ""
        rasmeghos1.TTLy.Text = ""
        '------------------------------------------------------------------------------------------------------
        fn1 = FreeFile()
        ' Each _vol3.dat record holds 17 fields. All 17 are read whether the record matches or
        ' not, which keeps the reads aligned with the start of the next record.
        FileOpen(fn1, masirs.masir1.Text & "_vol3.dat", OpenMode.Input)
        Do While Not EOF(fn1)
            ' Input reads one delimited field per call, so the order of these calls is the record
            ' layout.
            Input(fn1, txt)
            Input(fn1, FG1)
            Input(fn1, FL1)
            Input(fn1, S1)
            Input(fn1, ti1)
            Input(fn1, TB1)
            Input(fn1, ix1)
            Input(fn1, Rs2)
            Input(fn1, HH1)
            Input(fn1, TS1)
            Input(fn1, txt1)
            Input(fn1, txt2)
            Input(fn1, txt3)
            Input(fn1, txt4)
            Input(fn1, txt5)
            Input(fn1, txt6)
            Input(fn1, txt7)
            ' On the first record whose name matches, its fields become the template and the loop
            ' stops. If no record matches, every template value stays 0.
            If tp = txt Then
                tx = txt
                h0 = Val(FG1)
                L0 = Val(FL1)
                h1 = Val(S1)
                h2 = Val(ti1)
                v3 = Val(TB1)
                h3 = Val(ix1)
                h4 = Val(Rs2)
                h5 = Val(HH1)
                h6 = Val(TS1)
                ch1 = Val(txt1)
                ch2 = Val(txt2)
                ch3 = Val(txt3)
                ch4 = Val(txt4)
                ch5 = Val(txt5)
                ch6 = Val(txt6)
                ch0 = Val(txt7)
                Exit Do
            End If
        Loop
        ' FileClose with no argument closes every file opened with FileOpen, not only fn1.
        FileClose() 'vol3

        X1 = 0
        ' Y1 is the design elevation on the centreline, taken from column 3 of the selected
        ' station's row in DG2.
        Y1 = Val(sectionkomaki.DG2.Rows(sectionkomaki.comboname.SelectedIndex).Cells(3).Value)
        ' X2, Y2 sit h0 along a line falling at v3 percent. With h0 = 3.5 and v3 = 2, Atan(0.02)
        ' is about 0.02 rad, so after rounding X2 is -3.499 and Y2 is Y1 - 0.070.
        X2 = -h0 * Math.Cos(Math.Atan(v3 / 100))
        Y2 = Y1 - h0 * Math.Sin(Math.Atan(v3 / 100))
        ' X3 repeats this from X2 with width h1 and slope ch6 percent, so both widths are measured
        ' along the slope and not horizontally.
        X3 = X2 - h1 * Math.Cos(Math.Atan(ch6 / 100))
        Y3 = Y2 - h1 * Math.Sin(Math.Atan(ch6 / 100))
        ' Cos over Sin of Atan(1 / h6) equals h6, so the ditch's inner face drops ch4 over a
        ' horizontal run of ch4 * h6. For example, ch4 = 1 and h6 = 2 put X4 two units left of X3
        ' and one unit below it.
        X4 = X3 - ch4 * Math.Cos(Math.Atan(1 / h6)) / Math.Sin(Math.Atan(1 / h6))
        Y4 = Y3 - ch4
        ' The ditch bottom is level at Y4 and ch2 wide.
        X5 = X4 - ch2
        Y5 = Y4
        ' X6, Y6 only fix the direction of the outer face, one unit up over a run of h4 to the
        ' left. The outer-face search below follows that line on past X6.
        X6 = X5 - 1 * Math.Cos(Math.Atan(1 / h4)) / Math.Sin(Math.Atan(1 / h4))
        Y6 = Y5 + 1

        ' Every later bound test and polygon uses these rounded corners, not the exact
        ' trigonometric values.
        X1 = Math.Round(X1, 3) : X2 = Math.Round(X2, 3) : X3 = Math.Round(X3, 3) : X4 = Math.Round(X4, 3)
        X5 = Math.Round(X5, 3) : X6 = Math.Round(X6, 3)
        Y1 = Math.Round(Y1, 3) : Y2 = Math.Round(Y2, 3) : Y3 = Math.Round(Y3, 3) : Y4 = Math.Round(Y4, 3)
        Y5 = Math.Round(Y5, 3) : Y6 = Math.Round(Y6, 3)

        ' Each seg* value holds the index of the ground segment that one design part crosses. The
        ' L_* areas are zeroed so that a branch which sets only some of them leaves the rest at 0.
        segC = 0 : segE = 0 : segE2 = 0 : segF = 0 : segT = 0
        L_CL = 0 : L_CR = 0 : L_FL = 0 : L_FR = 0

        ' Polygon vertices are stored from index 1, and index 0 is not used.
        ReDim X0(100), Y0(100)
        ' Lc means a crossing on the first two design segments, and Ld that this crossing is on
        ' the second one. Le means a crossing on the ditch's inner face, and Le2 one on that
        ' face's line carried on below X4. Lf means a crossing on the ditch bottom, and Lt one on
        ' the outer face's line beyond X5.
        Lc = False : Ld = False : Le = False : Le2 = False : Lf = False : Lt = False
        ' xa and ha hold up to 51 ground points, with index 0 at the centreline.
        ReDim xa(50), ha(50)
        Field = 50
        xa(0) = 0
        ' This is the ground height at the centreline, from column 2 of the station's DG2 row.
        ha(0) = Val(sectionkomaki.DG2.Rows(sectionkomaki.comboname.SelectedIndex).Cells(2).Value)
        ' All 50 DG1 rows are read, so DG1 must have at least 50 rows. Distances are entered
        ' positive and stored negated, and a blank row gives 0.
        For Field = 0 To 49
            xa(Field + 1) = -Val(sectionkomaki.DG1.Rows(Field).Cells(0).Value)
        Next
        ' Mode 0 takes each height as an elevation, mode 1 adds it to the previous point's height,
        ' and mode 2 adds it to the centreline ground. Each loop stops at the first row with a
        ' blank distance, and a result of exactly 0 becomes 0.000001. Any other mode leaves ha(1
        ' to 50) at 0.
        If modeR = 0 Then
            For i = 1 To 50
                If CStr(sectionkomaki.DG1.Rows(i - 1).Cells(0).Value) = "" Then Exit For
                ha(i) = Val(sectionkomaki.DG1.Rows(i - 1).Cells(1).Value)
                If ha(i) = 0 Then ha(i) = 0.000001
            Next
        ElseIf modeR = 1 Then
            For i = 1 To 50
                If CStr(sectionkomaki.DG1.Rows(i - 1).Cells(0).Value) = "" Then Exit For
                ' For example, with ha(0) = 100 and row heights of 1 then -2, ha(1) = 101 and
                ' ha(2) = 99.
                ha(i) = Val(sectionkomaki.DG1.Rows(i - 1).Cells(1).Value) + Val(ha(i - 1))
                If ha(i) = 0 Then ha(i) = 0.000001
            Next
        ElseIf modeR = 2 Then
            For i = 1 To 50
                If CStr(sectionkomaki.DG1.Rows(i - 1).Cells(0).Value) = "" Then Exit For
                ' For example, with centreline ground 100 and a row height of -1.5, ha(i) = 98.5.
                ha(i) = Val(sectionkomaki.DG1.Rows(i - 1).Cells(1).Value) + Val(sectionkomaki.DG2.Rows(sectionkomaki.comboname.SelectedIndex).Cells(2).Value)
                If ha(i) = 0 Then ha(i) = 0.000001
            Next
        End If

        ' card is one more than the last row with a nonzero distance, found over all 50 rows. For
        ' example, distances 5, 10, 15 and 20 in rows 0 to 3 give card = 4, so ground points 0 to
        ' 4 and ground segments 0 to 3 exist.
        For Field = 0 To 49
            If Val(sectionkomaki.DG1.Rows(Field).Cells(0).Value) <> 0 Then card = Field + 1
        Next
        ' This must come before the first Rasm3 call, because Rasm3 reads the ground it stores.
        RasmZamin(xa, ha, card)

        ' shoulder (1-2) and its extension (2-3)
        Field = 0
        ' Ground segments from xa(Field) to xa(Field + 1) are tried from the centre outwards, so
        ' the crossing nearest the centre wins. Field counts up alongside i and ends at card when
        ' nothing matched.
        For i = 0 To card - 1
            mdavaran.taghato(X1, Y1, X2, Y2, xa(Field), ha(Field), xa(Field + 1), ha(Field + 1))
            xc1 = CSng(rasmeghos1.tx.Text)
            yc1 = CSng(rasmeghos1.ty.Text)
            ' A point counts only if it lies within this design segment's x range, within the
            ' ground segment's x range, and strictly left of the centreline, so a crossing at x =
            ' 0 itself is rejected.
            If xc1 >= X2 And xc1 <= X1 And xc1 >= xa(Field + 1) And xc1 <= xa(Field) And xc1 < 0 Then
                segC = Field
                Lc = True
                Ld = False
                ' A crossing on the first segment skips the search of the second segment, leaving
                ' Ld False.
                GoTo search3
            End If
            Field = Field + 1
        Next
        ' After the loop, Field is card and xc1 is the point found on the last segment. Dropping
        ' the outer ground bound accepts a crossing past the last ground point, on that segment
        ' carried on, and records segC = card. With card = 0 no call is made, xc1 stays 0 and the
        ' < 0 test fails.
        If xc1 >= X2 And xc1 <= X1 And xc1 <= xa(Field) And xc1 < 0 Then
            segC = Field
            Lc = True
            Ld = False
        Else
            ' The second segment, X2 to X3, is searched only when the first has no crossing. A hit
            ' there sets Ld, so later patterns put X2 into the platform polygon.
            Field = 0
            For i = 0 To card - 1
                mdavaran.taghato(X2, Y2, X3, Y3, xa(Field), ha(Field), xa(Field + 1), ha(Field + 1))
                xc1 = CSng(rasmeghos1.tx.Text)
                yc1 = CSng(rasmeghos1.ty.Text)
                If xc1 >= X3 And xc1 <= X2 And xc1 >= xa(Field + 1) And xc1 <= xa(Field) And xc1 < 0 Then
                    segC = Field
                    Lc = True
                    Ld = True
                    GoTo search3
                End If
                Field = Field + 1
            Next
            If xc1 >= X3 And xc1 <= X2 And xc1 <= xa(Field) And xc1 < 0 Then
                segC = Field
                Lc = True
                Ld = True
            End If
        End If

search3:
        ' ditch side slope (3-4)
        Field = 0
        ' The inner face of the ditch is searched for every section, whatever the first search
        ' found.
        For i = 0 To card - 1
            mdavaran.taghato(X3, Y3, X4, Y4, xa(Field), ha(Field), xa(Field + 1), ha(Field + 1))
            xc2 = CSng(rasmeghos1.tx.Text)
            yc2 = CSng(rasmeghos1.ty.Text)
            ' A hit must lie inside the face's box in both x and y. This test comes before the Le2
            ' test, so on the same ground segment a crossing on the face itself wins.
            If xc2 >= X4 And xc2 <= X3 And yc2 >= Y4 And yc2 <= Y3 And xc2 >= xa(Field + 1) And xc2 <= xa(Field) And xc2 < 0 Then
                segE = Field
                Le = True
                GoTo search5
            End If
            ' xc3 and yc3 keep the point even when it does not match, and the Le2 branches below
            ' read them.
            xc3 = xc2
            yc3 = yc2
            ' Le2 needs the point on the face's line past X4, that is, deeper than the ditch.
            ' There is no outer bound on the design side, so the line runs on until it meets the
            ' ground.
            If xc3 <= X4 And xc3 >= xa(Field + 1) And xc3 <= xa(Field) And xc3 < 0 Then
                segE2 = Field
                Le2 = True
                GoTo search5
            End If
            Field = Field + 1
        Next
        ' This is the same after-loop fallback as in the first search: the last ground segment
        ' counts as running on past its end.
        If xc2 >= X4 And xc2 <= X3 And yc2 >= Y4 And yc2 <= Y3 And xc2 <= xa(Field) And xc2 < 0 Then
            segE = Field
            Le = True
            GoTo search5
        End If
        xc3 = xc2
        yc3 = yc2
        If xc3 <= X4 And xc3 <= xa(Field) And xc3 < 0 Then
            segE2 = Field
            Le2 = True
            GoTo search5
        End If

search5:
        ' ditch bottom (4-5)
        Field = 0
        ' The ditch bottom is level, so only x is bounded: the point must lie between X5 and X4
        ' and inside the ground segment.
        For i = 0 To card - 1
            mdavaran.taghato(X4, Y4, X5, Y5, xa(Field), ha(Field), xa(Field + 1), ha(Field + 1))
            xc4 = CSng(rasmeghos1.tx.Text)
            yc4 = CSng(rasmeghos1.ty.Text)
            If xc4 >= X5 And xc4 <= X4 And xc4 >= xa(Field + 1) And xc4 <= xa(Field) And xc4 < 0 Then
                segF = Field
                Lf = True
                GoTo search6
            End If
            Field = Field + 1
        Next
        If xc4 >= X5 And xc4 <= X4 And xc4 <= xa(Field) And xc4 < 0 Then
            segF = Field
            Lf = True
        End If

search6:
        ' outer ditch slope (5-6)
        Field = 0
        For i = 0 To card - 1
            mdavaran.taghato(X5, Y5, X6, Y6, xa(Field), ha(Field), xa(Field + 1), ha(Field + 1))
            xc5 = CSng(rasmeghos1.tx.Text)
            yc5 = CSng(rasmeghos1.ty.Text)
            ' There is no outer bound here. Any crossing on the outer face's line left of X5
            ' counts, so a tall cut carries the face on past X6.
            If xc5 <= X5 And xc5 >= xa(Field + 1) And xc5 <= xa(Field) And xc5 < 0 Then
                segT = Field
                Lt = True
                GoTo cases
            End If
            Field = Field + 1
        Next
        If xc5 <= X5 And xc5 <= xa(Field) And xc5 < 0 Then
            segT = Field
            Lt = True
        End If

cases:
        ' With no crossing anywhere, TTLx and TTLy show "?" and all four areas are 0.
        If Not Lt And Not Lc And Not Le And Not Le2 And Not Lf Then
            rasmeghos1.TTLx.Text = "?"
            rasmeghos1.TTLy.Text = "?"
            L_CL = 0 : L_CR = 0 : L_FL = 0 : L_FR = 0
        ElseIf Not Lt And Lc And Not Le And Not Le2 And Not Lf Then
            rasmeghos1.TTLx.Text = "?"
            rasmeghos1.TTLy.Text = "?"
            L_CL = 0 : L_CR = 0 : L_FL = 0 : L_FR = 0
        Else
            ' The For's upper bound is taken from L once, on entry, so this clears slots 1 up to
            ' the last index the previous polygon used. On the first pass L is 0 and nothing runs.
            ' L then restarts at 1 for the next polygon.
            For L = 1 To L : X0(L) = 0 : Y0(L) = 0 : Next
            L = 1
            ' This is a pure cut on the outer face: Lt is the only one of Lt, Lc, Le and Lf set,
            ' and the design centre is at or below the ground centre.
            If Lt And Not Lc And Not Le And Not Lf And Y1 <= ha(0) Then
                rasmeghos1.TTLx.Text = xc5
                rasmeghos1.TTLy.Text = yc5
                ' Each vol4 record fills Be(1 to 20). The first record with Be(1) = "1" whose
                ' crossing rises more than Be(4) above the ditch edge stops the scan, so Be keeps
                ' that record for berm3.
                fn2 = FreeFile()
                FileOpen(fn2, masirs.masir1.Text & "_vol4.dat", OpenMode.Input)
                Do While Not EOF(fn2)
                    Input(fn2, Be(1))
                    Input(fn2, Be(2))
                    Input(fn2, Be(3))
                    Input(fn2, Be(4))
                    Input(fn2, Be(5))
                    Input(fn2, Be(6))
                    Input(fn2, Be(7))
                    Input(fn2, Be(8))
                    Input(fn2, Be(9))
                    Input(fn2, Be(10))
                    Input(fn2, Be(11))
                    Input(fn2, Be(12))
                    Input(fn2, Be(13))
                    Input(fn2, Be(14))
                    Input(fn2, Be(15))
                    Input(fn2, Be(16))
                    Input(fn2, Be(17))
                    Input(fn2, Be(18))
                    Input(fn2, Be(19))
                    Input(fn2, Be(20))
                    If Be(1) = "1" And yc5 > Y5 + Val(Be(4)) Then
                        FileClose(fn2)
                        fn1 = FreeFile()
                        FileOpen(fn1, masirs.masir1.Text & "_Berm.dat", OpenMode.Input)
                        ' bhb, column 1 of the station's DG2 row, is looked up in the (from, to)
                        ' pairs of _Berm.dat, with both ends inclusive. For example, with a pair
                        ' of 0 and 500, a bhb of 250 takes the berm layout and 600 does not.
                        bhb = Val(sectionkomaki.DG2.Rows(sectionkomaki.comboname.SelectedIndex).Cells(1).Value)
                        Do While Not EOF(fn1)
                            Input(fn1, v)
                            Input(fn1, w)
                            If bhb >= Val(v) And bhb <= Val(w) Then
                                FileClose(fn1)
                                ' The berm file is closed before the jump, and berm3 relies on Be
                                ' still holding the matching vol4 record.
                                GoTo berm3
                            End If
                        Loop
                        FileClose(fn1)
                        ' When no range covers the station, the plain outer face is used.
                        GoTo case3Area
                    End If
                Loop
                ' This is reached when no record asks for berms, and Be then holds the last record
                ' read.
                FileClose(fn2)
case3Area:
                ' The polygon goes from the crossing inwards along the design corners X5 to X1,
                ' then along the ground from the centre out to the inner point of the crossed
                ' segment segT, and back to the crossing. Vertex L repeats vertex 1.
                X0(L) = xc5 : Y0(L) = yc5 : L = L + 1
                X0(L) = X5 : Y0(L) = Y5 : L = L + 1
                X0(L) = X4 : Y0(L) = Y4 : L = L + 1
                X0(L) = X3 : Y0(L) = Y3 : L = L + 1
                X0(L) = X2 : Y0(L) = Y2 : L = L + 1
                X0(L) = X1 : Y0(L) = Y1 : L = L + 1
                For Field = 0 To segT : X0(L) = xa(Field) : Y0(L) = ha(Field) : L = L + 1 : Next
                X0(L) = xc5 : Y0(L) = yc5
                P1x = 0
                ' The shoelace sum adds each pair (i, i + 1) for i up to L - 2, then the closing
                ' pair (L - 1, 1), so vertex L is never summed. For example, vertices (-2,0),
                ' (0,0), (0,1) with L = 4 give terms 0, 0 and a closing (0*0 - (-2)*1)/2 = 1, the
                ' triangle's area. The sign follows the listing order and is positive for
                ' counterclockwise.
                For i = 1 To L - 1 - 1 : P1x = P1x + (X0(i) * Y0(i + 1) - X0(i + 1) * Y0(i)) / 2 : Next
                P1x = P1x + (X0(L - 1) * Y0(1) - X0(1) * Y0(L - 1)) / 2
                ' This is the cut area, reported in L_CL. Rasm3 with True hatches it in the cut
                ' colour.
                L_CL = P1x : L_CR = 0 : L_FL = 0 : L_FR = 0 : Rasm3(X0, Y0, L, True)
                Exit Sub
            End If

            For L = 1 To L : X0(L) = 0 : Y0(L) = 0 : Next
            L = 1
            ' This handles a crossing on the ditch bottom with neither the platform, the inner
            ' face nor the outer face crossed. The polygon runs from the crossing along X4 to X1,
            ' then along the ground from 0 to segF.
            If Not Lt And Not Lc And Not Le And Lf Then
                rasmeghos1.TTLx.Text = xc4
                rasmeghos1.TTLy.Text = yc4
                X0(L) = xc4 : Y0(L) = yc4 : L = L + 1
                X0(L) = X4 : Y0(L) = Y4 : L = L + 1
                X0(L) = X3 : Y0(L) = Y3 : L = L + 1
                X0(L) = X2 : Y0(L) = Y2 : L = L + 1
                X0(L) = X1 : Y0(L) = Y1 : L = L + 1
                For Field = 0 To segF : X0(L) = xa(Field) : Y0(L) = ha(Field) : L = L + 1 : Next
                X0(L) = xc4 : Y0(L) = yc4
                P1x = 0
                For i = 1 To L - 1 - 1 : P1x = P1x + (X0(i) * Y0(i + 1) - X0(i + 1) * Y0(i)) / 2 : Next
                P1x = P1x + (X0(L - 1) * Y0(1) - X0(1) * Y0(L - 1)) / 2
                L_CL = P1x : L_CR = 0 : L_FL = 0 : L_FR = 0 : Rasm3(X0, Y0, L, True)
                Exit Sub
            End If

            For L = 1 To L : X0(L) = 0 : Y0(L) = 0 : Next
            L = 1
            ' This handles fill beyond the ditch from a first-segment crossing. The platform
            ' between the centre and that crossing is one polygon, and the fill below the inner
            ' face's line is another.
            If Lc And Not Ld And Not Le And Le2 And Not Lf And Not Lt Then
                ' Unlike the berm scan, every vol4 record is read here, so Be ends holding the
                ' last one.
                fn2 = FreeFile()
                FileOpen(fn2, masirs.masir1.Text & "_vol4.dat", OpenMode.Input)
                Do While Not EOF(fn2)
                    Input(fn2, Be(1))
                    Input(fn2, Be(2))
                    Input(fn2, Be(3))
                    Input(fn2, Be(4))
                    Input(fn2, Be(5))
                    Input(fn2, Be(6))
                    Input(fn2, Be(7))
                    Input(fn2, Be(8))
                    Input(fn2, Be(9))
                    Input(fn2, Be(10))
                    Input(fn2, Be(11))
                    Input(fn2, Be(12))
                    Input(fn2, Be(13))
                    Input(fn2, Be(14))
                    Input(fn2, Be(15))
                    Input(fn2, Be(16))
                    Input(fn2, Be(17))
                    Input(fn2, Be(18))
                    Input(fn2, Be(19))
                    Input(fn2, Be(20))
                Loop
                FileClose(fn2)
                ' shib2 is handled exactly as shib1.
                If Be(12) = "shib2" Then Be(12) = "shib1"
                ' shib1 steps apply only when the crossing lies deeper than the first step's drop
                ' Be(13) below X3. A station inside a _Shib.dat range then goes to slope5;
                ' otherwise the plain face stays.
                If Be(11) = "1" And Be(12) = "shib1" And yc3 <= Y3 - Val(Be(13)) Then
                    fn1 = FreeFile()
                    FileOpen(fn1, masirs.masir1.Text & "_Shib.dat", OpenMode.Input)
                    bhb = Val(sectionkomaki.DG2.Rows(sectionkomaki.comboname.SelectedIndex).Cells(1).Value)
                    Do While Not EOF(fn1)
                        Input(fn1, v)
                        Input(fn1, w)
                        If bhb >= Val(v) And bhb <= Val(w) Then
                            FileClose(fn1)
                            GoTo slope5
                        End If
                    Loop
                    FileClose(fn1)
                ElseIf Be(11) = "1" And Be(12) = "shib3" And yc3 <= Y4 Then
                    fn1 = FreeFile()
                    FileOpen(fn1, masirs.masir1.Text & "_Shib.dat", OpenMode.Input)
                    bhb = Val(sectionkomaki.DG2.Rows(sectionkomaki.comboname.SelectedIndex).Cells(1).Value)
                    Do While Not EOF(fn1)
                        Input(fn1, v)
                        Input(fn1, w)
                        If bhb >= Val(v) And bhb <= Val(w) Then
                            ' The bands are measured by depth below Y3. Within Be(13) the run is
                            ' Be(13) * Be(14), within Be(15) it is Be(15) * Be(16), and within
                            ' Be(17) it is Be(17) * Be(18); deeper, the code uses Be(17) * Be(20).
                            ' For example, with Be(13) = 2, Be(14) = 1.5 and the crossing 1 below
                            ' Y3, X4 becomes X3 - 3.
                            If yc3 <= Y3 And yc3 >= Y3 - Val(Be(13)) Then
                                X4 = X3 - Val(Be(13) / (1 / Val(Be(14))))
                            ElseIf yc3 <= Y3 - Val(Be(13)) And yc3 >= Y3 - Val(Be(15)) Then
                                X4 = X3 - Val(Be(15) / (1 / Val(Be(16))))
                            ElseIf yc3 <= Y3 - Val(Be(15)) And yc3 >= Y3 - Val(Be(17)) Then
                                X4 = X3 - Val(Be(17) / (1 / Val(Be(18))))
                            ElseIf yc3 <= Y3 - Val(Be(17)) Then
                                X4 = X3 - Val(Be(17) / (1 / Val(Be(20))))
                            End If
                            ' Le2 is cleared first, so if the redone search fails, the jump back
                            ' to cases cannot re-enter an Le2 branch and cannot loop. TTL is
                            ' blanked for that outcome.
                            Le2 = False
                            rasmeghos1.TTLx.Text = ""
                            rasmeghos1.TTLy.Text = ""
                            ' The inner-face search is redone on the new X3 to X4 line. Y4 is
                            ' unchanged, so moving X4 changes the face's slope, and the new X4 is
                            ' kept for the polygons that follow.
                            Field = 0
                            For i = 0 To card - 1
                                mdavaran.taghato(X3, Y3, X4, Y4, xa(Field), ha(Field), xa(Field + 1), ha(Field + 1))
                                xc2 = CSng(rasmeghos1.tx.Text)
                                yc2 = CSng(rasmeghos1.ty.Text)
                                xc3 = xc2
                                yc3 = yc2
                                If xc3 <= X4 And xc3 >= xa(Field + 1) And xc3 <= xa(Field) And xc3 < 0 Then
                                    segE2 = Field
                                    Le2 = True
                                    FileClose(fn1)
                                    GoTo case5Area
                                End If
                                Field = Field + 1
                            Next
                            ' Past the last ground segment, only the design-side and centreline
                            ' bounds are checked.
                            If xc3 <= X4 And xc3 < 0 Then
                                segE2 = Field
                                Le2 = True
                                FileClose(fn1)
                                GoTo case5Area
                            End If
                            ' If the new face has no crossing, the file is closed and the whole
                            ' case table runs again with Le2 False and the new X4.
                            FileClose(fn1)
                            GoTo cases
                        End If
                    Loop
                    ' When no range covers the station, control falls through to the area with the
                    ' original face.
                    FileClose(fn1)
                End If
case5Area:
                ' The outermost point reported is the crossing on the inner face's line.
                rasmeghos1.TTLx.Text = xc3
                rasmeghos1.TTLy.Text = yc3
                ' The first polygon is the first crossing, the centre, and the ground from 0 to
                ' segC. Its area goes into L_CR and is drawn as cut; L_FL is set by the second
                ' polygon.
                X0(L) = xc1 : Y0(L) = yc1 : L = L + 1
                X0(L) = X1 : Y0(L) = Y1 : L = L + 1
                For Field = 0 To segC : X0(L) = xa(Field) : Y0(L) = ha(Field) : L = L + 1 : Next
                X0(L) = xc1 : Y0(L) = yc1
                P1x = 0
                For i = 1 To L - 1 - 1 : P1x = P1x + (X0(i) * Y0(i + 1) - X0(i + 1) * Y0(i)) / 2 : Next
                P1x = P1x + (X0(L - 1) * Y0(1) - X0(1) * Y0(L - 1)) / 2
                L_CL = 0 : L_CR = P1x : L_FR = 0 : Rasm3(X0, Y0, L, True)
                For L = 1 To L : X0(L) = 0 : Y0(L) = 0 : Next
                L = 1
                ' The second polygon runs from the fill crossing back up the face to X3, X2 and
                ' the first crossing, then along the ground out to segE2, unless both crossings
                ' share a ground segment.
                X0(L) = xc3 : Y0(L) = yc3 : L = L + 1
                X0(L) = X4 : Y0(L) = Y4 : L = L + 1
                X0(L) = X3 : Y0(L) = Y3 : L = L + 1
                X0(L) = X2 : Y0(L) = Y2 : L = L + 1
                X0(L) = xc1 : Y0(L) = yc1 : L = L + 1
                ' When both crossings lie on the same ground segment, no ground vertex lies
                ' between them.
                If segC = segE2 Then
                    X0(L) = xc3 : Y0(L) = yc3
                    P1x = 0
                    For i = 1 To L - 1 - 1 : P1x = P1x + (X0(i) * Y0(i + 1) - X0(i + 1) * Y0(i)) / 2 : Next
                    P1x = P1x + (X0(L - 1) * Y0(1) - X0(1) * Y0(L - 1)) / 2
                    ' The fill area goes into L_FL, while the L_CR value from the first polygon is
                    ' kept.
                    L_CL = 0 : L_FL = P1x : L_FR = 0 : Rasm3(X0, Y0, L, False)
                Else
                    For Field = segC + 1 To segE2 : X0(L) = xa(Field) : Y0(L) = ha(Field) : L = L + 1 : Next
                    X0(L) = xc3 : Y0(L) = yc3
                    P1x = 0
                    For i = 1 To L - 1 - 1 : P1x = P1x + (X0(i) * Y0(i + 1) - X0(i + 1) * Y0(i)) / 2 : Next
                    P1x = P1x + (X0(L - 1) * Y0(1) - X0(1) * Y0(L - 1)) / 2
                    L_CL = 0 : L_FL = P1x : L_FR = 0 : Rasm3(X0, Y0, L, False)
                End If
                Exit Sub
            End If

            For L = 1 To L : X0(L) = 0 : Y0(L) = 0 : Next
            L = 1
            ' This is the same as the previous pattern but with the first crossing on the second
            ' segment, so X2 joins the first polygon and drops out of the second.
            If Lc And Ld And Not Le And Le2 And Not Lf And Not Lt Then
                fn2 = FreeFile()
                FileOpen(fn2, masirs.masir1.Text & "_vol4.dat", OpenMode.Input)
                Do While Not EOF(fn2)
                    Input(fn2, Be(1))
                    Input(fn2, Be(2))
                    Input(fn2, Be(3))
                    Input(fn2, Be(4))
                    Input(fn2, Be(5))
                    Input(fn2, Be(6))
                    Input(fn2, Be(7))
                    Input(fn2, Be(8))
                    Input(fn2, Be(9))
                    Input(fn2, Be(10))
                    Input(fn2, Be(11))
                    Input(fn2, Be(12))
                    Input(fn2, Be(13))
                    Input(fn2, Be(14))
                    Input(fn2, Be(15))
                    Input(fn2, Be(16))
                    Input(fn2, Be(17))
                    Input(fn2, Be(18))
                    Input(fn2, Be(19))
                    Input(fn2, Be(20))
                Loop
                FileClose(fn2)
                If Be(12) = "shib2" Then Be(12) = "shib1"
                If Be(11) = "1" And Be(12) = "shib1" And yc3 <= Y3 - Val(Be(13)) Then
                    fn1 = FreeFile()
                    FileOpen(fn1, masirs.masir1.Text & "_Shib.dat", OpenMode.Input)
                    bhb = Val(sectionkomaki.DG2.Rows(sectionkomaki.comboname.SelectedIndex).Cells(1).Value)
                    Do While Not EOF(fn1)
                        Input(fn1, v)
                        Input(fn1, w)
                        If bhb >= Val(v) And bhb <= Val(w) Then
                            FileClose(fn1)
                            GoTo slope6
                        End If
                    Loop
                    FileClose(fn1)
                ElseIf Be(11) = "1" And Be(12) = "shib3" And yc3 <= Y4 Then
                    fn1 = FreeFile()
                    FileOpen(fn1, masirs.masir1.Text & "_Shib.dat", OpenMode.Input)
                    bhb = Val(sectionkomaki.DG2.Rows(sectionkomaki.comboname.SelectedIndex).Cells(1).Value)
                    Do While Not EOF(fn1)
                        Input(fn1, v)
                        Input(fn1, w)
                        If bhb >= Val(v) And bhb <= Val(w) Then
                            If yc3 <= Y3 And yc3 >= Y3 - Val(Be(13)) Then
                                X4 = X3 - Val(Be(13) / (1 / Val(Be(14))))
                            ElseIf yc3 <= Y3 - Val(Be(13)) And yc3 >= Y3 - Val(Be(15)) Then
                                X4 = X3 - Val(Be(15) / (1 / Val(Be(16))))
                            ElseIf yc3 <= Y3 - Val(Be(15)) And yc3 >= Y3 - Val(Be(17)) Then
                                X4 = X3 - Val(Be(17) / (1 / Val(Be(18))))
                            ElseIf yc3 <= Y3 - Val(Be(17)) Then
                                X4 = X3 - Val(Be(17) / (1 / Val(Be(20))))
                            End If
                            Le2 = False
                            rasmeghos1.TTLx.Text = ""
                            rasmeghos1.TTLy.Text = ""
                            Field = 0
                            For i = 0 To card - 1
                                mdavaran.taghato(X3, Y3, X4, Y4, xa(Field), ha(Field), xa(Field + 1), ha(Field + 1))
                                xc2 = CSng(rasmeghos1.tx.Text)
                                yc2 = CSng(rasmeghos1.ty.Text)
                                xc3 = xc2
                                yc3 = yc2
                                If xc3 <= X4 And xc3 >= xa(Field + 1) And xc3 <= xa(Field) And xc3 < 0 Then
                                    segE2 = Field
                                    Le2 = True
                                    FileClose(fn1)
                                    GoTo case6Area
                                End If
                                Field = Field + 1
                            Next
                            If xc3 <= X4 And xc3 < 0 Then
                                segE2 = Field
                                Le2 = True
                                FileClose(fn1)
                                GoTo case6Area
                            End If
                            FileClose(fn1)
                            GoTo cases
                        End If
                    Loop
                    FileClose(fn1)
                End If
case6Area:
                rasmeghos1.TTLx.Text = xc3
                rasmeghos1.TTLy.Text = yc3
                X0(L) = xc1 : Y0(L) = yc1 : L = L + 1
                X0(L) = X2 : Y0(L) = Y2 : L = L + 1
                X0(L) = X1 : Y0(L) = Y1 : L = L + 1
                For Field = 0 To segC : X0(L) = xa(Field) : Y0(L) = ha(Field) : L = L + 1 : Next
                X0(L) = xc1 : Y0(L) = yc1
                P1x = 0
                For i = 1 To L - 1 - 1 : P1x = P1x + (X0(i) * Y0(i + 1) - X0(i + 1) * Y0(i)) / 2 : Next
                P1x = P1x + (X0(L - 1) * Y0(1) - X0(1) * Y0(L - 1)) / 2
                L_CL = 0 : L_CR = P1x : L_FR = 0 : Rasm3(X0, Y0, L, True)
                For L = 1 To L : X0(L) = 0 : Y0(L) = 0 : Next
                L = 1
                X0(L) = xc3 : Y0(L) = yc3 : L = L + 1
                X0(L) = X4 : Y0(L) = Y4 : L = L + 1
                X0(L) = X3 : Y0(L) = Y3 : L = L + 1
                X0(L) = xc1 : Y0(L) = yc1 : L = L + 1
                If segC = segE2 Then
                    X0(L) = xc3 : Y0(L) = yc3
                    P1x = 0
                    For i = 1 To L - 1 - 1 : P1x = P1x + (X0(i) * Y0(i + 1) - X0(i + 1) * Y0(i)) / 2 : Next
                    P1x = P1x + (X0(L - 1) * Y0(1) - X0(1) * Y0(L - 1)) / 2
                    L_CL = 0 : L_FL = P1x : L_FR = 0 : Rasm3(X0, Y0, L, False)
                Else
                    For Field = segC + 1 To segE2 : X0(L) = xa(Field) : Y0(L) = ha(Field) : L = L + 1 : Next
                    X0(L) = xc3 : Y0(L) = yc3
                    P1x = 0
                    For i = 1 To L - 1 - 1 : P1x = P1x + (X0(i) * Y0(i + 1) - X0(i + 1) * Y0(i)) / 2 : Next
                    P1x = P1x + (X0(L - 1) * Y0(1) - X0(1) * Y0(L - 1)) / 2
                    L_CL = 0 : L_FL = P1x : L_FR = 0 : Rasm3(X0, Y0, L, False)
                End If
                Exit Sub
            End If

            For L = 1 To L : X0(L) = 0 : Y0(L) = 0 : Next
            L = 1
            ' This handles a crossing on the inner face only, with the design centre at or below
            ' the ground. The section is flagged with a message row in error1 when that form is
            ' shown, and the whole half is one cut polygon. TTLx and TTLy are not written here, so
            ' they stay blank.
            If Not Lc And Le And Not Le2 And Y1 <= ha(0) Then
                If error1.Visible Then
                    error1.DG1.Rows.Add()
                    error1.DG1.Rows(error1.DG1.RowCount - 1).Cells(0).Value = sectionkomaki.comboname.Text
                    error1.DG1.Rows(error1.DG1.RowCount - 1).Cells(1).Value = " مقطع اجرایی نمی باشد"
                End If
                X0(L) = xc2 : Y0(L) = yc2 : L = L + 1
                X0(L) = X3 : Y0(L) = Y3 : L = L + 1
                X0(L) = X2 : Y0(L) = Y2 : L = L + 1
                X0(L) = X1 : Y0(L) = Y1 : L = L + 1
                For Field = 0 To segE : X0(L) = xa(Field) : Y0(L) = ha(Field) : L = L + 1 : Next
                X0(L) = xc2 : Y0(L) = yc2
                P1x = 0
                For i = 1 To L - 1 - 1 : P1x = P1x + (X0(i) * Y0(i + 1) - X0(i + 1) * Y0(i)) / 2 : Next
                P1x = P1x + (X0(L - 1) * Y0(1) - X0(1) * Y0(L - 1)) / 2
                L_CL = P1x : L_CR = 0 : L_FL = 0 : L_FR = 0 : Rasm3(X0, Y0, L, True)
                Exit Sub
            End If

            For L = 1 To L : X0(L) = 0 : Y0(L) = 0 : Next
            L = 1
            ' This builds the same polygon when the design centre is at or above the ground and
            ' there is no outer crossing, and stores it as fill in L_FL. When Y1 equals ha(0), the
            ' previous pattern has already taken the section.
            If Not Lc And Le And Not Le2 And Not Lt And Y1 >= ha(0) Then
                If error1.Visible Then
                    error1.DG1.Rows.Add()
                    error1.DG1.Rows(error1.DG1.RowCount - 1).Cells(0).Value = sectionkomaki.comboname.Text
                    error1.DG1.Rows(error1.DG1.RowCount - 1).Cells(1).Value = " مقطع اجرایی نمی باشد"
                End If
                X0(L) = xc2 : Y0(L) = yc2 : L = L + 1
                X0(L) = X3 : Y0(L) = Y3 : L = L + 1
                X0(L) = X2 : Y0(L) = Y2 : L = L + 1
                X0(L) = X1 : Y0(L) = Y1 : L = L + 1
                For Field = 0 To segE : X0(L) = xa(Field) : Y0(L) = ha(Field) : L = L + 1 : Next
                X0(L) = xc2 : Y0(L) = yc2
                P1x = 0
                For i = 1 To L - 1 - 1 : P1x = P1x + (X0(i) * Y0(i + 1) - X0(i + 1) * Y0(i)) / 2 : Next
                P1x = P1x + (X0(L - 1) * Y0(1) - X0(1) * Y0(L - 1)) / 2
                L_CL = 0 : L_CR = 0 : L_FL = P1x : L_FR = 0 : Rasm3(X0, Y0, L, False)
                Exit Sub
            End If

            For L = 1 To L : X0(L) = 0 : Y0(L) = 0 : Next
            L = 1
            ' This handles fill from the centre: the only crossing is on the inner face's line
            ' below X4, and the design centre is at or above the ground.
            If Not Lc And Not Le And Le2 And Y1 >= ha(0) Then
                fn2 = FreeFile()
                FileOpen(fn2, masirs.masir1.Text & "_vol4.dat", OpenMode.Input)
                Do While Not EOF(fn2)
                    Input(fn2, Be(1))
                    Input(fn2, Be(2))
                    Input(fn2, Be(3))
                    Input(fn2, Be(4))
                    Input(fn2, Be(5))
                    Input(fn2, Be(6))
                    Input(fn2, Be(7))
                    Input(fn2, Be(8))
                    Input(fn2, Be(9))
                    Input(fn2, Be(10))
                    Input(fn2, Be(11))
                    Input(fn2, Be(12))
                    Input(fn2, Be(13))
                    Input(fn2, Be(14))
                    Input(fn2, Be(15))
                    Input(fn2, Be(16))
                    Input(fn2, Be(17))
                    Input(fn2, Be(18))
                    Input(fn2, Be(19))
                    Input(fn2, Be(20))
                Loop
                FileClose(fn2)
                If Be(12) = "shib2" Then Be(12) = "shib1"
                ' The same step and band rules as in the first fill pattern apply here, leading to
                ' slope9 or to case9Area.
                If Be(11) = "1" And Be(12) = "shib1" And yc3 <= Y3 - Val(Be(13)) Then
                    fn1 = FreeFile()
                    FileOpen(fn1, masirs.masir1.Text & "_Shib.dat", OpenMode.Input)
                    bhb = Val(sectionkomaki.DG2.Rows(sectionkomaki.comboname.SelectedIndex).Cells(1).Value)
                    Do While Not EOF(fn1)
                        Input(fn1, v)
                        Input(fn1, w)
                        If bhb >= Val(v) And bhb <= Val(w) Then
                            FileClose(fn1)
                            GoTo slope9
                        End If
                    Loop
                    FileClose(fn1)
                ElseIf Be(11) = "1" And Be(12) = "shib3" And yc3 <= Y4 Then
                    fn1 = FreeFile()
                    FileOpen(fn1, masirs.masir1.Text & "_Shib.dat", OpenMode.Input)
                    bhb = Val(sectionkomaki.DG2.Rows(sectionkomaki.comboname.SelectedIndex).Cells(1).Value)
                    Do While Not EOF(fn1)
                        Input(fn1, v)
                        Input(fn1, w)
                        If bhb >= Val(v) And bhb <= Val(w) Then
                            If yc3 <= Y3 And yc3 >= Y3 - Val(Be(13)) Then
                                X4 = X3 - Val(Be(13) / (1 / Val(Be(14))))
                            ElseIf yc3 <= Y3 - Val(Be(13)) And yc3 >= Y3 - Val(Be(15)) Then
                                X4 = X3 - Val(Be(15) / (1 / Val(Be(16))))
                            ElseIf yc3 <= Y3 - Val(Be(15)) And yc3 >= Y3 - Val(Be(17)) Then
                                X4 = X3 - Val(Be(17) / (1 / Val(Be(18))))
                            ElseIf yc3 <= Y3 - Val(Be(17)) Then
                                X4 = X3 - Val(Be(17) / (1 / Val(Be(20))))
                            End If
                            Le2 = False
                            rasmeghos1.TTLx.Text = ""
                            rasmeghos1.TTLy.Text = ""
                            Field = 0
                            For i = 0 To card - 1
                                mdavaran.taghato(X3, Y3, X4, Y4, xa(Field), ha(Field), xa(Field + 1), ha(Field + 1))
                                xc2 = CSng(rasmeghos1.tx.Text)
                                yc2 = CSng(rasmeghos1.ty.Text)
                                xc3 = xc2
                                yc3 = yc2
                                If xc3 <= X4 And xc3 >= xa(Field + 1) And xc3 <= xa(Field) And xc3 < 0 Then
                                    segE2 = Field
                                    Le2 = True
                                    FileClose(fn1)
                                    GoTo case9Area
                                End If
                                Field = Field + 1
                            Next
                            If xc3 <= X4 And xc3 < 0 Then
                                segE2 = Field
                                Le2 = True
                                FileClose(fn1)
                                GoTo case9Area
                            End If
                            FileClose(fn1)
                            GoTo cases
                        End If
                    Loop
                    FileClose(fn1)
                End If
case9Area:
                rasmeghos1.TTLx.Text = xc3
                rasmeghos1.TTLy.Text = yc3
                ' There is one fill polygon: the crossing, X4 up to X1, and the ground from 0 to
                ' segE2.
                X0(L) = xc3 : Y0(L) = yc3 : L = L + 1
                X0(L) = X4 : Y0(L) = Y4 : L = L + 1
                X0(L) = X3 : Y0(L) = Y3 : L = L + 1
                X0(L) = X2 : Y0(L) = Y2 : L = L + 1
                X0(L) = X1 : Y0(L) = Y1 : L = L + 1
                For Field = 0 To segE2 : X0(L) = xa(Field) : Y0(L) = ha(Field) : L = L + 1 : Next
                X0(L) = xc3 : Y0(L) = yc3
                P1x = 0
                For i = 1 To L - 1 - 1 : P1x = P1x + (X0(i) * Y0(i + 1) - X0(i + 1) * Y0(i)) / 2 : Next
                P1x = P1x + (X0(L - 1) * Y0(1) - X0(1) * Y0(L - 1)) / 2
                L_CL = 0 : L_CR = 0 : L_FL = P1x : L_FR = 0 : Rasm3(X0, Y0, L, False)
                Exit Sub
            End If

            For L = 1 To L : X0(L) = 0 : Y0(L) = 0 : Next
            L = 1
            ' Here the platform is crossed on the first segment and the inner face and outer
            ' face's line are also crossed. The platform cut is one polygon and the fill from the
            ' first crossing to the inner-face crossing is another; the outer crossing is only
            ' reported in TTL.
            If Lc And Not Ld And Le And Not Le2 And Not Lf And Lt Then
                rasmeghos1.TTLx.Text = xc5
                rasmeghos1.TTLy.Text = yc5
                X0(L) = xc1 : Y0(L) = yc1 : L = L + 1
                X0(L) = X1 : Y0(L) = Y1 : L = L + 1
                For Field = 0 To segC : X0(L) = xa(Field) : Y0(L) = ha(Field) : L = L + 1 : Next
                X0(L) = xc1 : Y0(L) = yc1
                P1x = 0
                For i = 1 To L - 1 - 1 : P1x = P1x + (X0(i) * Y0(i + 1) - X0(i + 1) * Y0(i)) / 2 : Next
                P1x = P1x + (X0(L - 1) * Y0(1) - X0(1) * Y0(L - 1)) / 2
                L_CL = 0 : L_CR = P1x : L_FR = 0 : Rasm3(X0, Y0, L, True)
                For L = 1 To L : X0(L) = 0 : Y0(L) = 0 : Next
                L = 1
                X0(L) = xc2 : Y0(L) = yc2 : L = L + 1
                X0(L) = X3 : Y0(L) = Y3 : L = L + 1
                X0(L) = X2 : Y0(L) = Y2 : L = L + 1
                X0(L) = xc1 : Y0(L) = yc1 : L = L + 1
                ' Ground vertices segC + 1 to segE lie between the two crossings, and there are
                ' none when they share a segment.
                If segC = segE Then
                    X0(L) = xc2 : Y0(L) = yc2
                    P1x = 0
                    For i = 1 To L - 1 - 1 : P1x = P1x + (X0(i) * Y0(i + 1) - X0(i + 1) * Y0(i)) / 2 : Next
                    P1x = P1x + (X0(L - 1) * Y0(1) - X0(1) * Y0(L - 1)) / 2
                    L_CL = 0 : L_FL = P1x : L_FR = 0 : Rasm3(X0, Y0, L, False)
                Else
                    For Field = segC + 1 To segE : X0(L) = xa(Field) : Y0(L) = ha(Field) : L = L + 1 : Next
                    X0(L) = xc2 : Y0(L) = yc2
                    P1x = 0
                    For i = 1 To L - 1 - 1 : P1x = P1x + (X0(i) * Y0(i + 1) - X0(i + 1) * Y0(i)) / 2 : Next
                    P1x = P1x + (X0(L - 1) * Y0(1) - X0(1) * Y0(L - 1)) / 2
                    L_CL = 0 : L_FL = P1x : L_FR = 0 : Rasm3(X0, Y0, L, False)
                End If
                Exit Sub
            End If

            For L = 1 To L : X0(L) = 0 : Y0(L) = 0 : Next
            L = 1
            ' This is the same with the first crossing on the second segment: X2 joins the
            ' platform polygon and leaves the fill polygon.
            If Lc And Ld And Le And Not Le2 And Not Lf And Lt Then
                rasmeghos1.TTLx.Text = xc5
                rasmeghos1.TTLy.Text = yc5
                X0(L) = xc1 : Y0(L) = yc1 : L = L + 1
                X0(L) = X2 : Y0(L) = Y2 : L = L + 1
                X0(L) = X1 : Y0(L) = Y1 : L = L + 1
                For Field = 0 To segC : X0(L) = xa(Field) : Y0(L) = ha(Field) : L = L + 1 : Next
                X0(L) = xc1 : Y0(L) = yc1
                P1x = 0
                For i = 1 To L - 1 - 1 : P1x = P1x + (X0(i) * Y0(i + 1) - X0(i + 1) * Y0(i)) / 2 : Next
                P1x = P1x + (X0(L - 1) * Y0(1) - X0(1) * Y0(L - 1)) / 2
                L_CL = 0 : L_CR = P1x : L_FR = 0 : Rasm3(X0, Y0, L, True)
                For L = 1 To L : X0(L) = 0 : Y0(L) = 0 : Next
                L = 1
                X0(L) = xc2 : Y0(L) = yc2 : L = L + 1
                X0(L) = X3 : Y0(L) = Y3 : L = L + 1
                X0(L) = xc1 : Y0(L) = yc1 : L = L + 1
                If segC = segE Then
                    X0(L) = xc2 : Y0(L) = yc2
                    P1x = 0
                    For i = 1 To L - 1 - 1 : P1x = P1x + (X0(i) * Y0(i + 1) - X0(i + 1) * Y0(i)) / 2 : Next
                    P1x = P1x + (X0(L - 1) * Y0(1) - X0(1) * Y0(L - 1)) / 2
                    L_CL = 0 : L_FL = P1x : L_FR = 0 : Rasm3(X0, Y0, L, False)
                Else
                    For Field = segC + 1 To segE : X0(L) = xa(Field) : Y0(L) = ha(Field) : L = L + 1 : Next
                    X0(L) = xc2 : Y0(L) = yc2
                    P1x = 0
                    For i = 1 To L - 1 - 1 : P1x = P1x + (X0(i) * Y0(i + 1) - X0(i + 1) * Y0(i)) / 2 : Next
                    P1x = P1x + (X0(L - 1) * Y0(1) - X0(1) * Y0(L - 1)) / 2
                    L_CL = 0 : L_FL = P1x : L_FR = 0 : Rasm3(X0, Y0, L, False)
                End If
                Exit Sub
            End If

            For L = 1 To L : X0(L) = 0 : Y0(L) = 0 : Next
            L = 1
            ' This builds the same two polygons as the matching outer-face pattern, with the
            ' ditch-bottom crossing reported in TTL instead.
            If Lc And Not Ld And Le And Not Le2 And Lf And Not Lt Then
                rasmeghos1.TTLx.Text = xc4
                rasmeghos1.TTLy.Text = yc4
                X0(L) = xc1 : Y0(L) = yc1 : L = L + 1
                X0(L) = X1 : Y0(L) = Y1 : L = L + 1
                For Field = 0 To segC : X0(L) = xa(Field) : Y0(L) = ha(Field) : L = L + 1 : Next
                X0(L) = xc1 : Y0(L) = yc1
                P1x = 0
                For i = 1 To L - 1 - 1 : P1x = P1x + (X0(i) * Y0(i + 1) - X0(i + 1) * Y0(i)) / 2 : Next
                P1x = P1x + (X0(L - 1) * Y0(1) - X0(1) * Y0(L - 1)) / 2
                L_CL = 0 : L_CR = P1x : L_FR = 0 : Rasm3(X0, Y0, L, True)
                For L = 1 To L : X0(L) = 0 : Y0(L) = 0 : Next
                L = 1
                X0(L) = xc2 : Y0(L) = yc2 : L = L + 1
                X0(L) = X3 : Y0(L) = Y3 : L = L + 1
                X0(L) = X2 : Y0(L) = Y2 : L = L + 1
                X0(L) = xc1 : Y0(L) = yc1 : L = L + 1
                If segC = segE Then
                    X0(L) = xc2 : Y0(L) = yc2
                    P1x = 0
                    For i = 1 To L - 1 - 1 : P1x = P1x + (X0(i) * Y0(i + 1) - X0(i + 1) * Y0(i)) / 2 : Next
                    P1x = P1x + (X0(L - 1) * Y0(1) - X0(1) * Y0(L - 1)) / 2
                    L_CL = 0 : L_FL = P1x : L_FR = 0 : Rasm3(X0, Y0, L, False)
                Else
                    For Field = segC + 1 To segE : X0(L) = xa(Field) : Y0(L) = ha(Field) : L = L + 1 : Next
                    X0(L) = xc2 : Y0(L) = yc2
                    P1x = 0
                    For i = 1 To L - 1 - 1 : P1x = P1x + (X0(i) * Y0(i + 1) - X0(i + 1) * Y0(i)) / 2 : Next
                    P1x = P1x + (X0(L - 1) * Y0(1) - X0(1) * Y0(L - 1)) / 2
                    L_CL = 0 : L_FL = P1x : L_FR = 0 : Rasm3(X0, Y0, L, False)
                End If
                Exit Sub
            End If

            For L = 1 To L : X0(L) = 0 : Y0(L) = 0 : Next
            L = 1
            ' This is the second-segment version of the previous pattern, with the same polygon
            ' split.
            If Lc And Ld And Le And Not Le2 And Lf And Not Lt Then
                rasmeghos1.TTLx.Text = xc4
                rasmeghos1.TTLy.Text = yc4
                X0(L) = xc1 : Y0(L) = yc1 : L = L + 1
                X0(L) = X2 : Y0(L) = Y2 : L = L + 1
                X0(L) = X1 : Y0(L) = Y1 : L = L + 1
                For Field = 0 To segC : X0(L) = xa(Field) : Y0(L) = ha(Field) : L = L + 1 : Next
                X0(L) = xc1 : Y0(L) = yc1
                P1x = 0
                For i = 1 To L - 1 - 1 : P1x = P1x + (X0(i) * Y0(i + 1) - X0(i + 1) * Y0(i)) / 2 : Next
                P1x = P1x + (X0(L - 1) * Y0(1) - X0(1) * Y0(L - 1)) / 2
                L_CL = 0 : L_CR = P1x : L_FR = 0 : Rasm3(X0, Y0, L, True)
                For L = 1 To L : X0(L) = 0 : Y0(L) = 0 : Next
                L = 1
                X0(L) = xc2 : Y0(L) = yc2 : L = L + 1
                X0(L) = X3 : Y0(L) = Y3 : L = L + 1
                X0(L) = xc1 : Y0(L) = yc1 : L = L + 1
                If segC = segE Then
                    X0(L) = xc2 : Y0(L) = yc2
                    P1x = 0
                    For i = 1 To L - 1 - 1 : P1x = P1x + (X0(i) * Y0(i + 1) - X0(i + 1) * Y0(i)) / 2 : Next
                    P1x = P1x + (X0(L - 1) * Y0(1) - X0(1) * Y0(L - 1)) / 2
                    L_CL = 0 : L_FL = P1x : L_FR = 0 : Rasm3(X0, Y0, L, False)
                Else
                    For Field = segC + 1 To segE : X0(L) = xa(Field) : Y0(L) = ha(Field) : L = L + 1 : Next
                    X0(L) = xc2 : Y0(L) = yc2
                    P1x = 0
                    For i = 1 To L - 1 - 1 : P1x = P1x + (X0(i) * Y0(i + 1) - X0(i + 1) * Y0(i)) / 2 : Next
                    P1x = P1x + (X0(L - 1) * Y0(1) - X0(1) * Y0(L - 1)) / 2
                    L_CL = 0 : L_FL = P1x : L_FR = 0 : Rasm3(X0, Y0, L, False)
                End If
                Exit Sub
            End If

            For L = 1 To L : X0(L) = 0 : Y0(L) = 0 : Next
            L = 1
            If Not Lc And Le And Not Le2 And Lf And Not Lt Then
                rasmeghos1.TTLx.Text = xc4
                rasmeghos1.TTLy.Text = yc4
                X0(L) = xc2 : Y0(L) = yc2 : L = L + 1
                X0(L) = X3 : Y0(L) = Y3 : L = L + 1
                X0(L) = X2 : Y0(L) = Y2 : L = L + 1
                X0(L) = X1 : Y0(L) = Y1 : L = L + 1
                For Field = 0 To segE : X0(L) = xa(Field) : Y0(L) = ha(Field) : L = L + 1 : Next
                X0(L) = xc2 : Y0(L) = yc2
                P1x = 0
                For i = 1 To L - 1 - 1 : P1x = P1x + (X0(i) * Y0(i + 1) - X0(i + 1) * Y0(i)) / 2 : Next
                P1x = P1x + (X0(L - 1) * Y0(1) - X0(1) * Y0(L - 1)) / 2
                L_CR = 0 : L_FL = 0 : L_FR = P1x : Rasm3(X0, Y0, L, False)
                For L = 1 To L : X0(L) = 0 : Y0(L) = 0 : Next
                L = 1
                X0(L) = xc4 : Y0(L) = yc4 : L = L + 1
                X0(L) = X4 : Y0(L) = Y4 : L = L + 1
                X0(L) = xc2 : Y0(L) = yc2 : L = L + 1
                If segE = segF Then
                    X0(L) = xc4 : Y0(L) = yc4
                    P1x = 0
                    For i = 1 To L - 1 - 1 : P1x = P1x + (X0(i) * Y0(i + 1) - X0(i + 1) * Y0(i)) / 2 : Next
                    P1x = P1x + (X0(L - 1) * Y0(1) - X0(1) * Y0(L - 1)) / 2
                    L_CL = P1x : L_CR = 0 : L_FL = 0 : Rasm3(X0, Y0, L, True)
                Else
                    For Field = segE + 1 To segF : X0(L) = xa(Field) : Y0(L) = ha(Field) : L = L + 1 : Next
                    X0(L) = xc4 : Y0(L) = yc4
                    P1x = 0
                    For i = 1 To L - 1 - 1 : P1x = P1x + (X0(i) * Y0(i + 1) - X0(i + 1) * Y0(i)) / 2 : Next
                    P1x = P1x + (X0(L - 1) * Y0(1) - X0(1) * Y0(L - 1)) / 2
                    L_CL = P1x : L_CR = 0 : L_FL = 0 : Rasm3(X0, Y0, L, True)
                End If
                Exit Sub
            End If

            For L = 1 To L : X0(L) = 0 : Y0(L) = 0 : Next
            L = 1
            ' Here the inner face and the outer face are both crossed and the design centre is
            ' above the ground. Fill runs from the centre to the inner-face crossing, then cut
            ' from there to the outer crossing.
            If Not Lc And Le And Not Le2 And Not Lf And Lt Then
                rasmeghos1.TTLx.Text = xc5
                rasmeghos1.TTLy.Text = yc5
                X0(L) = xc2 : Y0(L) = yc2 : L = L + 1
                X0(L) = X3 : Y0(L) = Y3 : L = L + 1
                X0(L) = X2 : Y0(L) = Y2 : L = L + 1
                X0(L) = X1 : Y0(L) = Y1 : L = L + 1
                For Field = 0 To segE : X0(L) = xa(Field) : Y0(L) = ha(Field) : L = L + 1 : Next
                X0(L) = xc2 : Y0(L) = yc2
                P1x = 0
                For i = 1 To L - 1 - 1 : P1x = P1x + (X0(i) * Y0(i + 1) - X0(i + 1) * Y0(i)) / 2 : Next
                P1x = P1x + (X0(L - 1) * Y0(1) - X0(1) * Y0(L - 1)) / 2
                ' This first area is stored in L_FR, not L_FL, and L_CL is left for the second
                ' polygon to set.
                L_CR = 0 : L_FL = 0 : L_FR = P1x : Rasm3(X0, Y0, L, False)
                For L = 1 To L : X0(L) = 0 : Y0(L) = 0 : Next
                L = 1
                X0(L) = xc5 : Y0(L) = yc5 : L = L + 1
                X0(L) = X5 : Y0(L) = Y5 : L = L + 1
                X0(L) = X4 : Y0(L) = Y4 : L = L + 1
                X0(L) = xc2 : Y0(L) = yc2 : L = L + 1
                If segE = segT Then
                    X0(L) = xc5 : Y0(L) = yc5
                    P1x = 0
                    For i = 1 To L - 1 - 1 : P1x = P1x + (X0(i) * Y0(i + 1) - X0(i + 1) * Y0(i)) / 2 : Next
                    P1x = P1x + (X0(L - 1) * Y0(1) - X0(1) * Y0(L - 1)) / 2
                    L_CL = P1x : L_CR = 0 : L_FL = 0 : Rasm3(X0, Y0, L, True)
                Else
                    For Field = segE + 1 To segT : X0(L) = xa(Field) : Y0(L) = ha(Field) : L = L + 1 : Next
                    X0(L) = xc5 : Y0(L) = yc5
                    P1x = 0
                    For i = 1 To L - 1 - 1 : P1x = P1x + (X0(i) * Y0(i + 1) - X0(i + 1) * Y0(i)) / 2 : Next
                    P1x = P1x + (X0(L - 1) * Y0(1) - X0(1) * Y0(L - 1)) / 2
                    L_CL = P1x : L_CR = 0 : L_FL = 0 : Rasm3(X0, Y0, L, True)
                End If
                Exit Sub
            End If

            For L = 1 To L : X0(L) = 0 : Y0(L) = 0 : Next
            L = 1
            ' Here the platform is fill and the cut runs out to the outer face: the first crossing
            ' is on the first segment and the only other one is on the outer face's line. The berm
            ' test is the same as in the pure cut case.
            If Lc And Not Ld And Not Le And Not Le2 And Not Lf And Lt Then
                rasmeghos1.TTLx.Text = xc5
                rasmeghos1.TTLy.Text = yc5
                fn2 = FreeFile()
                FileOpen(fn2, masirs.masir1.Text & "_vol4.dat", OpenMode.Input)
                Do While Not EOF(fn2)
                    Input(fn2, Be(1))
                    Input(fn2, Be(2))
                    Input(fn2, Be(3))
                    Input(fn2, Be(4))
                    Input(fn2, Be(5))
                    Input(fn2, Be(6))
                    Input(fn2, Be(7))
                    Input(fn2, Be(8))
                    Input(fn2, Be(9))
                    Input(fn2, Be(10))
                    Input(fn2, Be(11))
                    Input(fn2, Be(12))
                    Input(fn2, Be(13))
                    Input(fn2, Be(14))
                    Input(fn2, Be(15))
                    Input(fn2, Be(16))
                    Input(fn2, Be(17))
                    Input(fn2, Be(18))
                    Input(fn2, Be(19))
                    Input(fn2, Be(20))
                    If Be(1) = "1" And yc5 > Y5 + Val(Be(4)) Then
                        FileClose(fn2)
                        fn1 = FreeFile()
                        FileOpen(fn1, masirs.masir1.Text & "_Berm.dat", OpenMode.Input)
                        bhb = Val(sectionkomaki.DG2.Rows(sectionkomaki.comboname.SelectedIndex).Cells(1).Value)
                        Do While Not EOF(fn1)
                            Input(fn1, v)
                            Input(fn1, w)
                            If bhb >= Val(v) And bhb <= Val(w) Then
                                FileClose(fn1)
                                GoTo berm16
                            End If
                        Loop
                        FileClose(fn1)
                        GoTo case16Area
                    End If
                Loop
                FileClose(fn2)
case16Area:
                X0(L) = xc1 : Y0(L) = yc1 : L = L + 1
                X0(L) = X1 : Y0(L) = Y1 : L = L + 1
                For Field = 0 To segC : X0(L) = xa(Field) : Y0(L) = ha(Field) : L = L + 1 : Next
                X0(L) = xc1 : Y0(L) = yc1
                P1x = 0
                For i = 1 To L - 1 - 1 : P1x = P1x + (X0(i) * Y0(i + 1) - X0(i + 1) * Y0(i)) / 2 : Next
                P1x = P1x + (X0(L - 1) * Y0(1) - X0(1) * Y0(L - 1)) / 2
                ' The platform part is fill here and is kept in L_FR.
                L_CR = 0 : L_FL = 0 : L_FR = P1x : Rasm3(X0, Y0, L, False)
                For L = 1 To L : X0(L) = 0 : Y0(L) = 0 : Next
                L = 1
                ' The second polygon is the outer crossing, X5 to X2, the first crossing, then any
                ' ground vertices between the two crossings. It is stored as cut in L_CL.
                X0(L) = xc5 : Y0(L) = yc5 : L = L + 1
                X0(L) = X5 : Y0(L) = Y5 : L = L + 1
                X0(L) = X4 : Y0(L) = Y4 : L = L + 1
                X0(L) = X3 : Y0(L) = Y3 : L = L + 1
                X0(L) = X2 : Y0(L) = Y2 : L = L + 1
                X0(L) = xc1 : Y0(L) = yc1 : L = L + 1
                If segC = segT Then
                    X0(L) = xc5 : Y0(L) = yc5
                    P1x = 0
                    For i = 1 To L - 1 - 1 : P1x = P1x + (X0(i) * Y0(i + 1) - X0(i + 1) * Y0(i)) / 2 : Next
                    P1x = P1x + (X0(L - 1) * Y0(1) - X0(1) * Y0(L - 1)) / 2
                    L_CL = P1x : L_CR = 0 : L_FL = 0 : Rasm3(X0, Y0, L, True)
                Else
                    For Field = segC + 1 To segT : X0(L) = xa(Field) : Y0(L) = ha(Field) : L = L + 1 : Next
                    X0(L) = xc5 : Y0(L) = yc5
                    P1x = 0
                    For i = 1 To L - 1 - 1 : P1x = P1x + (X0(i) * Y0(i + 1) - X0(i + 1) * Y0(i)) / 2 : Next
                    P1x = P1x + (X0(L - 1) * Y0(1) - X0(1) * Y0(L - 1)) / 2
                    L_CL = P1x : L_CR = 0 : L_FL = 0 : Rasm3(X0, Y0, L, True)
                End If
                Exit Sub
            End If

            For L = 1 To L : X0(L) = 0 : Y0(L) = 0 : Next
            L = 1
            ' This is the same with the first crossing on the second segment: X2 moves into the
            ' platform polygon, and the cut polygon stops at X3.
            If Lc And Ld And Not Le And Not Le2 And Not Lf And Lt Then
                rasmeghos1.TTLx.Text = xc5
                rasmeghos1.TTLy.Text = yc5
                fn2 = FreeFile()
                FileOpen(fn2, masirs.masir1.Text & "_vol4.dat", OpenMode.Input)
                Do While Not EOF(fn2)
                    Input(fn2, Be(1))
                    Input(fn2, Be(2))
                    Input(fn2, Be(3))
                    Input(fn2, Be(4))
                    Input(fn2, Be(5))
                    Input(fn2, Be(6))
                    Input(fn2, Be(7))
                    Input(fn2, Be(8))
                    Input(fn2, Be(9))
                    Input(fn2, Be(10))
                    Input(fn2, Be(11))
                    Input(fn2, Be(12))
                    Input(fn2, Be(13))
                    Input(fn2, Be(14))
                    Input(fn2, Be(15))
                    Input(fn2, Be(16))
                    Input(fn2, Be(17))
                    Input(fn2, Be(18))
                    Input(fn2, Be(19))
                    Input(fn2, Be(20))
                    If Be(1) = "1" And yc5 > Y5 + Val(Be(4)) Then
                        FileClose(fn2)
                        fn1 = FreeFile()
                        FileOpen(fn1, masirs.masir1.Text & "_Berm.dat", OpenMode.Input)
                        bhb = Val(sectionkomaki.DG2.Rows(sectionkomaki.comboname.SelectedIndex).Cells(1).Value)
                        Do While Not EOF(fn1)
                            Input(fn1, v)
                            Input(fn1, w)
                            If bhb >= Val(v) And bhb <= Val(w) Then
                                FileClose(fn1)
                                GoTo berm17
                            End If
                        Loop
                        FileClose(fn1)
                        GoTo case17Area
                    End If
                Loop
                FileClose(fn2)
case17Area:
                X0(L) = xc1 : Y0(L) = yc1 : L = L + 1
                X0(L) = X2 : Y0(L) = Y2 : L = L + 1
                X0(L) = X1 : Y0(L) = Y1 : L = L + 1
                For Field = 0 To segC : X0(L) = xa(Field) : Y0(L) = ha(Field) : L = L + 1 : Next
                X0(L) = xc1 : Y0(L) = yc1
                P1x = 0
                For i = 1 To L - 1 - 1 : P1x = P1x + (X0(i) * Y0(i + 1) - X0(i + 1) * Y0(i)) / 2 : Next
                P1x = P1x + (X0(L - 1) * Y0(1) - X0(1) * Y0(L - 1)) / 2
                L_CR = 0 : L_FL = 0 : L_FR = P1x : Rasm3(X0, Y0, L, False)
                For L = 1 To L : X0(L) = 0 : Y0(L) = 0 : Next
                L = 1
                X0(L) = xc5 : Y0(L) = yc5 : L = L + 1
                X0(L) = X5 : Y0(L) = Y5 : L = L + 1
                X0(L) = X4 : Y0(L) = Y4 : L = L + 1
                X0(L) = X3 : Y0(L) = Y3 : L = L + 1
                X0(L) = xc1 : Y0(L) = yc1 : L = L + 1
                If segC = segT Then
                    X0(L) = xc5 : Y0(L) = yc5
                    P1x = 0
                    For i = 1 To L - 1 - 1 : P1x = P1x + (X0(i) * Y0(i + 1) - X0(i + 1) * Y0(i)) / 2 : Next
                    P1x = P1x + (X0(L - 1) * Y0(1) - X0(1) * Y0(L - 1)) / 2
                    L_CL = P1x : L_CR = 0 : L_FL = 0 : Rasm3(X0, Y0, L, True)
                Else
                    For Field = segC + 1 To segT : X0(L) = xa(Field) : Y0(L) = ha(Field) : L = L + 1 : Next
                    X0(L) = xc5 : Y0(L) = yc5
                    P1x = 0
                    For i = 1 To L - 1 - 1 : P1x = P1x + (X0(i) * Y0(i + 1) - X0(i + 1) * Y0(i)) / 2 : Next
                    P1x = P1x + (X0(L - 1) * Y0(1) - X0(1) * Y0(L - 1)) / 2
                    L_CL = P1x : L_CR = 0 : L_FL = 0 : Rasm3(X0, Y0, L, True)
                End If
                Exit Sub
            End If
            ' Any flag combination not matched above reaches the unknown-section handling.
            GoTo unknownSection

berm3:
            ' berms on the cut side
            For L = 1 To L : X0(L) = 0 : Y0(L) = 0 : Next
            L = 1
            ' The first rise goes from X5 up by Be(4) with a run of Be(4) * Be(3). Each berm is
            ' then a flat of width Be(5) and a rise of Be(6) with a run of Be(6) * Be(7). For
            ' example, X5 = -10, Y5 = 0, Be(4) = 2 and Be(3) = 1.5 end the first rise at (-13, 2).
            ' Be(5) = 2, Be(6) = 4 and Be(7) = 1.5 then run the first berm to (-15, 2) and its
            ' rise to (-21, 6).
            bermS = 1 / Val(Be(7))
            bermW = Val(Be(5))
            bermH = Val(Be(6))
            bermD = bermH / bermS
            pxC = X5 - Val(Be(4)) / (1 / Val(Be(3)))
            pyC = Y5 + Val(Be(4))
            X0(L) = X5 : Y0(L) = Y5 : L = L + 1
            X0(L) = pxC : Y0(L) = pyC : L = L + 1
            ' Mvolume.nberm berms are tried in turn, and each rise from B to C is intersected with
            ' the ground.
            For Field = 1 To Mvolume.nberm
                pxA = pxC
                pyA = pyC
                pxB = pxA - bermW
                pyB = pyA
                pxC = pxB - bermD
                pyC = pyB + bermH
                X0(L) = pxA : Y0(L) = pyA : L = L + 1
                X0(L) = pxB : Y0(L) = pyB : L = L + 1
                ' The ground here is the line through xa(segT) and the original outer crossing,
                ' not the whole ground profile.
                mdavaran.taghato(pxB, pyB, pxC, pyC, xa(segT), ha(segT), xc5, yc5)
                xb2 = Val(rasmeghos1.tx.Text)
                yb2 = Val(rasmeghos1.ty.Text)
                rasmeghos1.TTLx.Text = xb2
                rasmeghos1.TTLy.Text = yb2
                ' On the last berm the point is taken even if it falls outside B to C, so once
                ' nberm is at least 1 the loop always leaves through one of these jumps.
                If Field = Mvolume.nberm Then
                    X0(L) = xb2 : Y0(L) = yb2 : L = L + 1
                    GoTo berm3Found
                End If
                ' B to C runs leftwards, so the hit must lie between pxC and pxB.
                If xb2 >= pxC And xb2 <= pxB Then
                    X0(L) = xb2 : Y0(L) = yb2 : L = L + 1
                    GoTo berm3Found
                End If
                ' With no hit on this rise, its top corner joins the polygon and the next berm
                ' starts there.
                X0(L) = pxC : Y0(L) = pyC : L = L + 1
            Next
            ' This is reached only when Mvolume.nberm is below 1. A level line through the top of
            ' the first rise is intersected with the ground, and the section is flagged in error1
            ' when that form is shown.
            mdavaran.taghato(pxC - 5, pyC, pxC, pyC, xa(segT), ha(segT), xc5, yc5)
            xb2 = Val(rasmeghos1.tx.Text)
            yb2 = Val(rasmeghos1.ty.Text)
            rasmeghos1.TTLx.Text = xb2
            rasmeghos1.TTLy.Text = yb2
            If error1.Visible Then
                error1.DG1.Rows.Add()
                error1.DG1.Rows(error1.DG1.RowCount - 1).Cells(0).Value = sectionkomaki.comboname.Text
                error1.DG1.Rows(error1.DG1.RowCount - 1).Cells(1).Value = "عدم تقاطع در برم سمت چپ"
            End If
            X0(L) = xb2 : Y0(L) = yb2 : L = L + 1
            X0(L) = xa(segT) : Y0(L) = ha(segT) : L = L + 1
            GoTo berm3Ground
berm3Found:
            ' The polygon closes the berm part on the ground at the crossed segment's inner point.
            X0(L) = xa(segT) : Y0(L) = ha(segT) : L = L + 1
berm3Ground:
            ' Step -1 walks the ground inwards from segT to the centre, after which the design
            ' runs from X1 out to X5, closing at the first vertex.
            For Field = segT To 0 Step -1 : X0(L) = xa(Field) : Y0(L) = ha(Field) : L = L + 1 : Next
            X0(L) = X1 : Y0(L) = Y1 : L = L + 1
            X0(L) = X2 : Y0(L) = Y2 : L = L + 1
            X0(L) = X3 : Y0(L) = Y3 : L = L + 1
            X0(L) = X4 : Y0(L) = Y4 : L = L + 1
            X0(L) = X5 : Y0(L) = Y5
            P1x = 0
            For i = 1 To L - 1 - 1 : P1x = P1x + (X0(i) * Y0(i + 1) - X0(i + 1) * Y0(i)) / 2 : Next
            P1x = P1x + (X0(L - 1) * Y0(1) - X0(1) * Y0(L - 1)) / 2
            ' The whole area is cut and goes into L_CL. Its sign follows this listing, which runs
            ' the opposite way round to case3Area's.
            L_CL = P1x : L_CR = 0 : L_FL = 0 : L_FR = 0 : Rasm3(X0, Y0, L, True)
            Exit Sub

berm16:
            ' The platform polygon is built first, as in case16Area, and stored as fill in L_FR.
            ' The berm polygon then repeats berm3's construction.
            For L = 1 To L : X0(L) = 0 : Y0(L) = 0 : Next
            L = 1
            X0(L) = xc1 : Y0(L) = yc1 : L = L + 1
            X0(L) = X1 : Y0(L) = Y1 : L = L + 1
            For Field = 0 To segC : X0(L) = xa(Field) : Y0(L) = ha(Field) : L = L + 1 : Next
            X0(L) = xc1 : Y0(L) = yc1
            P1x = 0
            For i = 1 To L - 1 - 1 : P1x = P1x + (X0(i) * Y0(i + 1) - X0(i + 1) * Y0(i)) / 2 : Next
            P1x = P1x + (X0(L - 1) * Y0(1) - X0(1) * Y0(L - 1)) / 2
            L_CR = 0 : L_FL = 0 : L_FR = P1x : Rasm3(X0, Y0, L, False)
            For L = 1 To L : X0(L) = 0 : Y0(L) = 0 : Next
            L = 1
            bermS = 1 / Val(Be(7))
            bermW = Val(Be(5))
            bermH = Val(Be(6))
            bermD = bermH / bermS
            pxC = X5 - Val(Be(4)) / (1 / Val(Be(3)))
            pyC = Y5 + Val(Be(4))
            X0(L) = X5 : Y0(L) = Y5 : L = L + 1
            X0(L) = pxC : Y0(L) = pyC : L = L + 1
            ' This is the same berm walk as in berm3, still against the ground line through
            ' xa(segT) and the outer crossing.
            For Field = 1 To Mvolume.nberm
                pxA = pxC
                pyA = pyC
                pxB = pxA - bermW
                pyB = pyA
                pxC = pxB - bermD
                pyC = pyB + bermH
                X0(L) = pxA : Y0(L) = pyA : L = L + 1
                X0(L) = pxB : Y0(L) = pyB : L = L + 1
                mdavaran.taghato(pxB, pyB, pxC, pyC, xa(segT), ha(segT), xc5, yc5)
                xb2 = Val(rasmeghos1.tx.Text)
                yb2 = Val(rasmeghos1.ty.Text)
                rasmeghos1.TTLx.Text = xb2
                rasmeghos1.TTLy.Text = yb2
                If Field = Mvolume.nberm Then
                    X0(L) = xb2 : Y0(L) = yb2 : L = L + 1
                    GoTo berm16Found
                End If
                If xb2 >= pxC And xb2 <= pxB Then
                    X0(L) = xb2 : Y0(L) = yb2 : L = L + 1
                    GoTo berm16Found
                End If
                X0(L) = pxC : Y0(L) = pyC : L = L + 1
            Next
            ' This is reached only when nberm is below 1. The level line at the first rise's top
            ' is intersected with the ground line that ends at whichever crossing lies on the
            ' crossed segment.
            If segC = segT Then
                mdavaran.taghato(pxC - 5, pyC, pxC, pyC, xa(segC), ha(segC), xc1, yc1)
                xb1 = Val(rasmeghos1.tx.Text)
                yb1 = Val(rasmeghos1.ty.Text)
                rasmeghos1.TTLx.Text = xb1
                rasmeghos1.TTLy.Text = yb1
                If error1.Visible Then
                    error1.DG1.Rows.Add()
                    error1.DG1.Rows(error1.DG1.RowCount - 1).Cells(0).Value = sectionkomaki.comboname.Text
                    error1.DG1.Rows(error1.DG1.RowCount - 1).Cells(1).Value = "عدم تقاطع در برم سمت چپ"
                End If
                X0(L) = xb1 : Y0(L) = yb1 : L = L + 1
                X0(L) = xc1 : Y0(L) = yc1 : L = L + 1
            Else
                mdavaran.taghato(pxC - 5, pyC, pxC, pyC, xa(segT), ha(segT), xc5, yc5)
                xb1 = Val(rasmeghos1.tx.Text)
                yb1 = Val(rasmeghos1.ty.Text)
                rasmeghos1.TTLx.Text = xb1
                rasmeghos1.TTLy.Text = yb1
                If error1.Visible Then
                    error1.DG1.Rows.Add()
                    error1.DG1.Rows(error1.DG1.RowCount - 1).Cells(0).Value = sectionkomaki.comboname.Text
                    error1.DG1.Rows(error1.DG1.RowCount - 1).Cells(1).Value = "عدم تقاطع در برم سمت چپ"
                End If
                X0(L) = xb1 : Y0(L) = yb1 : L = L + 1
                X0(L) = xa(segT) : Y0(L) = ha(segT) : L = L + 1
            End If
            GoTo berm16Ground
berm16Found:
            ' The berm part closes on the ground at the first crossing when both crossings share a
            ' segment, and otherwise at the crossed segment's inner point.
            If segC = segT Then
                X0(L) = xc1 : Y0(L) = yc1 : L = L + 1
            Else
                X0(L) = xa(segT) : Y0(L) = ha(segT) : L = L + 1
            End If
berm16Ground:
            ' The ground runs from segT back to segC + 1, then to the first crossing. The next
            ' line adds that crossing again; a repeated vertex gives a zero shoelace term, and
            ' Rasm3 skips zero-length edges.
            If segC <> segT Then
                For Field = segT To segC + 1 Step -1 : X0(L) = xa(Field) : Y0(L) = ha(Field) : L = L + 1 : Next
                X0(L) = xc1 : Y0(L) = yc1 : L = L + 1
            End If
            ' The design runs from the first crossing over X2 to X5, closing at the first vertex,
            ' X5.
            X0(L) = xc1 : Y0(L) = yc1 : L = L + 1
            X0(L) = X2 : Y0(L) = Y2 : L = L + 1
            X0(L) = X3 : Y0(L) = Y3 : L = L + 1
            X0(L) = X4 : Y0(L) = Y4 : L = L + 1
            X0(L) = X5 : Y0(L) = Y5
            P1x = 0
            For i = 1 To L - 1 - 1 : P1x = P1x + (X0(i) * Y0(i + 1) - X0(i + 1) * Y0(i)) / 2 : Next
            P1x = P1x + (X0(L - 1) * Y0(1) - X0(1) * Y0(L - 1)) / 2
            L_CL = P1x : L_CR = 0 : L_FL = 0 : Rasm3(X0, Y0, L, True)
            Exit Sub

berm17:
            ' This is berm16 with the first crossing on the second segment: X2 goes into the
            ' platform polygon, and the berm polygon returns over X3 only.
            For L = 1 To L : X0(L) = 0 : Y0(L) = 0 : Next
            L = 1
            X0(L) = xc1 : Y0(L) = yc1 : L = L + 1
            X0(L) = X2 : Y0(L) = Y2 : L = L + 1
            X0(L) = X1 : Y0(L) = Y1 : L = L + 1
            For Field = 0 To segC : X0(L) = xa(Field) : Y0(L) = ha(Field) : L = L + 1 : Next
            X0(L) = xc1 : Y0(L) = yc1
            P1x = 0
            For i = 1 To L - 1 - 1 : P1x = P1x + (X0(i) * Y0(i + 1) - X0(i + 1) * Y0(i)) / 2 : Next
            P1x = P1x + (X0(L - 1) * Y0(1) - X0(1) * Y0(L - 1)) / 2
            L_CR = 0 : L_FL = 0 : L_FR = P1x : Rasm3(X0, Y0, L, False)
            For L = 1 To L : X0(L) = 0 : Y0(L) = 0 : Next
            L = 1
            bermS = 1 / Val(Be(7))
            bermW = Val(Be(5))
            bermH = Val(Be(6))
            bermD = bermH / bermS
            pxC = X5 - Val(Be(4)) / (1 / Val(Be(3)))
            pyC = Y5 + Val(Be(4))
            X0(L) = X5 : Y0(L) = Y5 : L = L + 1
            X0(L) = pxC : Y0(L) = pyC : L = L + 1
            For Field = 1 To Mvolume.nberm
                pxA = pxC
                pyA = pyC
                pxB = pxA - bermW
                pyB = pyA
                pxC = pxB - bermD
                pyC = pyB + bermH
                X0(L) = pxA : Y0(L) = pyA : L = L + 1
                X0(L) = pxB : Y0(L) = pyB : L = L + 1
                mdavaran.taghato(pxB, pyB, pxC, pyC, xa(segT), ha(segT), xc5, yc5)
                xb2 = Val(rasmeghos1.tx.Text)
                yb2 = Val(rasmeghos1.ty.Text)
                rasmeghos1.TTLx.Text = xb2
                rasmeghos1.TTLy.Text = yb2
                If Field = Mvolume.nberm Then
                    X0(L) = xb2 : Y0(L) = yb2 : L = L + 1
                    GoTo berm17Found
                End If
                If xb2 >= pxC And xb2 <= pxB Then
                    X0(L) = xb2 : Y0(L) = yb2 : L = L + 1
                    GoTo berm17Found
                End If
                X0(L) = pxC : Y0(L) = pyC : L = L + 1
            Next
            If segC = segT Then
                mdavaran.taghato(pxC - 5, pyC, pxC, pyC, xa(segC), ha(segC), xc1, yc1)
                xb1 = Val(rasmeghos1.tx.Text)
                yb1 = Val(rasmeghos1.ty.Text)
                rasmeghos1.TTLx.Text = xb1
                rasmeghos1.TTLy.Text = yb1
                If error1.Visible Then
                    error1.DG1.Rows.Add()
                    error1.DG1.Rows(error1.DG1.RowCount - 1).Cells(0).Value = sectionkomaki.comboname.Text
                    error1.DG1.Rows(error1.DG1.RowCount - 1).Cells(1).Value = "عدم تقاطع در برم سمت چپ"
                End If
                X0(L) = xb1 : Y0(L) = yb1 : L = L + 1
                X0(L) = xc1 : Y0(L) = yc1 : L = L + 1
            Else
                mdavaran.taghato(pxC - 5, pyC, pxC, pyC, xa(segT), ha(segT), xc5, yc5)
                xb1 = Val(rasmeghos1.tx.Text)
                yb1 = Val(rasmeghos1.ty.Text)
                rasmeghos1.TTLx.Text = xb1
                rasmeghos1.TTLy.Text = yb1
                If error1.Visible Then
                    error1.DG1.Rows.Add()
                    error1.DG1.Rows(error1.DG1.RowCount - 1).Cells(0).Value = sectionkomaki.comboname.Text
                    error1.DG1.Rows(error1.DG1.RowCount - 1).Cells(1).Value = "عدم تقاطع در برم سمت چپ"
                End If
                X0(L) = xb1 : Y0(L) = yb1 : L = L + 1
                X0(L) = xa(segT) : Y0(L) = ha(segT) : L = L + 1
            End If
            GoTo berm17Ground
berm17Found:
            If segC = segT Then
                X0(L) = xc1 : Y0(L) = yc1 : L = L + 1
            Else
                X0(L) = xa(segT) : Y0(L) = ha(segT) : L = L + 1
            End If
berm17Ground:
            If segC <> segT Then
                ' This is the same ground walk as in berm16, between the crossed segment and the
                ' first crossing.
                For Field = segT To segC + 1 Step -1 : X0(L) = xa(Field) : Y0(L) = ha(Field) : L = L + 1 : Next
                X0(L) = xc1 : Y0(L) = yc1 : L = L + 1
            End If
            X0(L) = xc1 : Y0(L) = yc1 : L = L + 1
            X0(L) = X3 : Y0(L) = Y3 : L = L + 1
            X0(L) = X4 : Y0(L) = Y4 : L = L + 1
            X0(L) = X5 : Y0(L) = Y5
            P1x = 0
            For i = 1 To L - 1 - 1 : P1x = P1x + (X0(i) * Y0(i + 1) - X0(i + 1) * Y0(i)) / 2 : Next
            P1x = P1x + (X0(L - 1) * Y0(1) - X0(1) * Y0(L - 1)) / 2
            L_CL = P1x : L_CR = 0 : L_FL = 0 : Rasm3(X0, Y0, L, True)
            Exit Sub

slope9:
            ' stepped side slope on the fill side
            For L = 1 To L : X0(L) = 0 : Y0(L) = 0 : Next
            L = 1
            ' Every vol4 record is read and the step corners are recomputed each time, so the last
            ' record sets them. The first three steps drop by Be(13), Be(15) and Be(17), each with
            ' a run of that drop times Be(14), Be(16) and Be(18).
            fn2 = FreeFile()
            FileOpen(fn2, masirs.masir1.Text & "_vol4.dat", OpenMode.Input)
            Do While Not EOF(fn2)
                Input(fn2, Be(1))
                Input(fn2, Be(2))
                Input(fn2, Be(3))
                Input(fn2, Be(4))
                Input(fn2, Be(5))
                Input(fn2, Be(6))
                Input(fn2, Be(7))
                Input(fn2, Be(8))
                Input(fn2, Be(9))
                Input(fn2, Be(10))
                Input(fn2, Be(11))
                Input(fn2, Be(12))
                Input(fn2, Be(13))
                Input(fn2, Be(14))
                Input(fn2, Be(15))
                Input(fn2, Be(16))
                Input(fn2, Be(17))
                Input(fn2, Be(18))
                Input(fn2, Be(19))
                Input(fn2, Be(20))
                P8 = Val(Be(13))
                s8 = Val(Be(14))
                P9 = Val(Be(15))
                s9 = Val(Be(16))
                P10 = Val(Be(17))
                s10 = Val(Be(18))
                ' The fourth step's drop is fixed at 3, and only its run factor, Be(20), comes
                ' from the record.
                P11 = 3
                s11 = Val(Be(20))
                ' For example, with X3 = -8, Y3 = 10, Be(13) = 2 and Be(14) = 1.5, Ca = -11 and Ma
                ' = 8. Be(15) = 2 and Be(16) = 2 then give Cb = -15 and Mb = 6.
                Ca = X3 - P8 / (1 / s8)
                Ma = Y3 - P8
                Cb = Ca - P9 / (1 / s9)
                Mb = Ma - P9
                Cc = Cb - P10 / (1 / s10)
                Mc = Mb - P10
                Cd = Cc - P11 / (1 / s11)
                Md = Mc - P11
            Loop
            FileClose(fn2)
            ' The first face, X3 to Ca, is not tried, because this path needs the crossing deeper
            ' than Ma. The ground line through xa(segE2) and the original crossing is tried
            ' against the second face first, then the third, then the fourth.
            mdavaran.taghato(xa(segE2), ha(segE2), xc3, yc3, Ca, Ma, Cb, Mb)
            xs1 = CSng(rasmeghos1.tx.Text)
            ys1 = CSng(rasmeghos1.ty.Text)
            rasmeghos1.TTLx.Text = xs1
            rasmeghos1.TTLy.Text = ys1
            ' A hit is accepted only within the face's x range, and the corners above it are added
            ' going back up towards X3.
            If xs1 <= Ca And xs1 >= Cb Then
                X0(L) = xs1 : Y0(L) = ys1 : L = L + 1
                X0(L) = Ca : Y0(L) = Ma : L = L + 1
            Else
                ' The third face, Cb to Cc, is reached only when the second face's hit lay outside
                ' its x range.
                mdavaran.taghato(xa(segE2), ha(segE2), xc3, yc3, Cb, Mb, Cc, Mc)
                xs1 = CSng(rasmeghos1.tx.Text)
                ys1 = CSng(rasmeghos1.ty.Text)
                rasmeghos1.TTLx.Text = xs1
                rasmeghos1.TTLy.Text = ys1
                If xs1 <= Cb And xs1 >= Cc Then
                    X0(L) = xs1 : Y0(L) = ys1 : L = L + 1
                    X0(L) = Cb : Y0(L) = Mb : L = L + 1
                    X0(L) = Ca : Y0(L) = Ma : L = L + 1
                Else
                    mdavaran.taghato(xa(segE2), ha(segE2), xc3, yc3, Cc, Mc, Cd, Md)
                    xs1 = CSng(rasmeghos1.tx.Text)
                    ys1 = CSng(rasmeghos1.ty.Text)
                    rasmeghos1.TTLx.Text = xs1
                    rasmeghos1.TTLy.Text = ys1
                    ' The fourth face has no outer bound and takes any point left of Cc.
                    If xs1 <= Cc Then
                        X0(L) = xs1 : Y0(L) = ys1 : L = L + 1
                        X0(L) = Cc : Y0(L) = Mc : L = L + 1
                        X0(L) = Cb : Y0(L) = Mb : L = L + 1
                        X0(L) = Ca : Y0(L) = Ma : L = L + 1
                    Else
                        ' With no hit on any face, all four corners go in and the toe is handled
                        ' below.
                        X0(L) = Cd : Y0(L) = Md : L = L + 1
                        X0(L) = Cc : Y0(L) = Mc : L = L + 1
                        X0(L) = Cb : Y0(L) = Mb : L = L + 1
                        X0(L) = Ca : Y0(L) = Ma : L = L + 1
                        GoTo slope9Toe
                    End If
                End If
            End If
            ' The polygon continues from X3 to X1 and along the ground from the centre out to
            ' segE2, closing at the face crossing.
            X0(L) = X3 : Y0(L) = Y3 : L = L + 1
            X0(L) = X2 : Y0(L) = Y2 : L = L + 1
            X0(L) = X1 : Y0(L) = Y1 : L = L + 1
            For Field = 0 To segE2 : X0(L) = xa(Field) : Y0(L) = ha(Field) : L = L + 1 : Next
            X0(L) = xs1 : Y0(L) = ys1
            GoTo slope9Area
slope9Toe:
            X0(L) = X3 : Y0(L) = Y3 : L = L + 1
            X0(L) = X2 : Y0(L) = Y2 : L = L + 1
            X0(L) = X1 : Y0(L) = Y1 : L = L + 1
            For Field = 0 To segE2 : X0(L) = xa(Field) : Y0(L) = ha(Field) : L = L + 1 : Next
            ' A level line at the toe height Md, from Cd to 5 units right of it, is intersected
            ' with the ground, and the section is flagged in error1 when that form is shown.
            mdavaran.taghato(xa(segE2), ha(segE2), xc3, yc3, Cd, Md, Cd + 5, Md)
            xs1 = CSng(rasmeghos1.tx.Text)
            ys1 = CSng(rasmeghos1.ty.Text)
            rasmeghos1.TTLx.Text = xs1
            rasmeghos1.TTLy.Text = ys1
            ' The toe crossing follows the ground vertices, then the polygon closes at Cd, its
            ' first vertex.
            X0(L) = xs1 : Y0(L) = ys1 : L = L + 1
            If error1.Visible Then
                error1.DG1.Rows.Add()
                error1.DG1.Rows(error1.DG1.RowCount - 1).Cells(0).Value = sectionkomaki.comboname.Text
                error1.DG1.Rows(error1.DG1.RowCount - 1).Cells(1).Value = "عدم تقاطع در شیب چپ"
            End If
            X0(L) = Cd : Y0(L) = Md
slope9Area:
            P1x = 0
            For i = 1 To L - 1 - 1 : P1x = P1x + (X0(i) * Y0(i + 1) - X0(i + 1) * Y0(i)) / 2 : Next
            P1x = P1x + (X0(L - 1) * Y0(1) - X0(1) * Y0(L - 1)) / 2
            ' The stepped fill area is the only nonzero area in this outcome.
            L_CL = 0 : L_CR = 0 : L_FL = P1x : L_FR = 0 : Rasm3(X0, Y0, L, False)
            Exit Sub

slope5:
            ' The step corners are the same as in slope9. The platform polygon from the first
            ' crossing is then stored as cut in L_CR, and the stepped fill polygon runs from the
            ' face crossing up the steps to X3, X2 and the first crossing.
            fn2 = FreeFile()
            FileOpen(fn2, masirs.masir1.Text & "_vol4.dat", OpenMode.Input)
            Do While Not EOF(fn2)
                Input(fn2, Be(1))
                Input(fn2, Be(2))
                Input(fn2, Be(3))
                Input(fn2, Be(4))
                Input(fn2, Be(5))
                Input(fn2, Be(6))
                Input(fn2, Be(7))
                Input(fn2, Be(8))
                Input(fn2, Be(9))
                Input(fn2, Be(10))
                Input(fn2, Be(11))
                Input(fn2, Be(12))
                Input(fn2, Be(13))
                Input(fn2, Be(14))
                Input(fn2, Be(15))
                Input(fn2, Be(16))
                Input(fn2, Be(17))
                Input(fn2, Be(18))
                Input(fn2, Be(19))
                Input(fn2, Be(20))
                P8 = Val(Be(13))
                s8 = Val(Be(14))
                P9 = Val(Be(15))
                s9 = Val(Be(16))
                P10 = Val(Be(17))
                s10 = Val(Be(18))
                P11 = 3
                s11 = Val(Be(20))
                Ca = X3 - P8 / (1 / s8)
                Ma = Y3 - P8
                Cb = Ca - P9 / (1 / s9)
                Mb = Ma - P9
                Cc = Cb - P10 / (1 / s10)
                Mc = Mb - P10
                Cd = Cc - P11 / (1 / s11)
                Md = Mc - P11
            Loop
            FileClose(fn2)
            For L = 1 To L : X0(L) = 0 : Y0(L) = 0 : Next
            L = 1
            X0(L) = xc1 : Y0(L) = yc1 : L = L + 1
            X0(L) = X1 : Y0(L) = Y1 : L = L + 1
            For Field = 0 To segC : X0(L) = xa(Field) : Y0(L) = ha(Field) : L = L + 1 : Next
            X0(L) = xc1 : Y0(L) = yc1
            P1x = 0
            For i = 1 To L - 1 - 1 : P1x = P1x + (X0(i) * Y0(i + 1) - X0(i + 1) * Y0(i)) / 2 : Next
            P1x = P1x + (X0(L - 1) * Y0(1) - X0(1) * Y0(L - 1)) / 2
            L_CL = 0 : L_CR = P1x : L_FR = 0 : Rasm3(X0, Y0, L, True)
            For L = 1 To L : X0(L) = 0 : Y0(L) = 0 : Next
            L = 1
            ' The fill crossing is searched exactly as in slope9, against the second, third and
            ' fourth faces in turn.
            mdavaran.taghato(xa(segE2), ha(segE2), xc3, yc3, Ca, Ma, Cb, Mb)
            xs1 = CSng(rasmeghos1.tx.Text)
            ys1 = CSng(rasmeghos1.ty.Text)
            rasmeghos1.TTLx.Text = xs1
            rasmeghos1.TTLy.Text = ys1
            If xs1 <= Ca And xs1 >= Cb Then
                X0(L) = xs1 : Y0(L) = ys1 : L = L + 1
                X0(L) = Ca : Y0(L) = Ma : L = L + 1
            Else
                mdavaran.taghato(xa(segE2), ha(segE2), xc3, yc3, Cb, Mb, Cc, Mc)
                xs1 = CSng(rasmeghos1.tx.Text)
                ys1 = CSng(rasmeghos1.ty.Text)
                rasmeghos1.TTLx.Text = xs1
                rasmeghos1.TTLy.Text = ys1
                If xs1 <= Cb And xs1 >= Cc Then
                    X0(L) = xs1 : Y0(L) = ys1 : L = L + 1
                    X0(L) = Cb : Y0(L) = Mb : L = L + 1
                    X0(L) = Ca : Y0(L) = Ma : L = L + 1
                Else
                    mdavaran.taghato(xa(segE2), ha(segE2), xc3, yc3, Cc, Mc, Cd, Md)
                    xs1 = CSng(rasmeghos1.tx.Text)
                    ys1 = CSng(rasmeghos1.ty.Text)
                    rasmeghos1.TTLx.Text = xs1
                    rasmeghos1.TTLy.Text = ys1
                    If xs1 <= Cc Then
                        X0(L) = xs1 : Y0(L) = ys1 : L = L + 1
                        X0(L) = Cc : Y0(L) = Mc : L = L + 1
                        X0(L) = Cb : Y0(L) = Mb : L = L + 1
                        X0(L) = Ca : Y0(L) = Ma : L = L + 1
                    Else
                        X0(L) = Cd : Y0(L) = Md : L = L + 1
                        X0(L) = Cc : Y0(L) = Mc : L = L + 1
                        X0(L) = Cb : Y0(L) = Mb : L = L + 1
                        X0(L) = Ca : Y0(L) = Ma : L = L + 1
                        GoTo slope5Toe
                    End If
                End If
            End If
            X0(L) = X3 : Y0(L) = Y3 : L = L + 1
            X0(L) = X2 : Y0(L) = Y2 : L = L + 1
            X0(L) = xc1 : Y0(L) = yc1 : L = L + 1
            ' Ground vertices between the two crossings are added only when they lie on different
            ' segments.
            If segC = segE2 Then
                X0(L) = xs1 : Y0(L) = ys1
            Else
                For Field = segC + 1 To segE2 : X0(L) = xa(Field) : Y0(L) = ha(Field) : L = L + 1 : Next
                X0(L) = xs1 : Y0(L) = ys1
            End If
            GoTo slope5Area
slope5Toe:
            X0(L) = X3 : Y0(L) = Y3 : L = L + 1
            X0(L) = X2 : Y0(L) = Y2 : L = L + 1
            X0(L) = xc1 : Y0(L) = yc1 : L = L + 1
            mdavaran.taghato(xa(segE2), ha(segE2), xc3, yc3, Cd, Md, Cd + 5, Md)
            xs1 = CSng(rasmeghos1.tx.Text)
            ys1 = CSng(rasmeghos1.ty.Text)
            rasmeghos1.TTLx.Text = xs1
            rasmeghos1.TTLy.Text = ys1
            ' At the toe, when both crossings share a ground segment, the polygon closes at Cd
            ' without an error row. Otherwise the ground vertices are added and the section is
            ' flagged.
            If segC = segE2 Then
                X0(L) = xs1 : Y0(L) = ys1 : L = L + 1
                X0(L) = Cd : Y0(L) = Md
            Else
                For Field = segC + 1 To segE2 : X0(L) = xa(Field) : Y0(L) = ha(Field) : L = L + 1 : Next
                X0(L) = xs1 : Y0(L) = ys1 : L = L + 1
                If error1.Visible Then
                    error1.DG1.Rows.Add()
                    error1.DG1.Rows(error1.DG1.RowCount - 1).Cells(0).Value = sectionkomaki.comboname.Text
                    error1.DG1.Rows(error1.DG1.RowCount - 1).Cells(1).Value = "عدم تقاطع در شیب چپ"
                End If
                X0(L) = Cd : Y0(L) = Md
            End If
slope5Area:
            P1x = 0
            For i = 1 To L - 1 - 1 : P1x = P1x + (X0(i) * Y0(i + 1) - X0(i + 1) * Y0(i)) / 2 : Next
            P1x = P1x + (X0(L - 1) * Y0(1) - X0(1) * Y0(L - 1)) / 2
            ' The stepped fill goes into L_FL, and the L_CR value from the platform polygon is
            ' kept.
            L_CL = 0 : L_FL = P1x : L_FR = 0 : Rasm3(X0, Y0, L, False)
            Exit Sub

slope6:
            ' This is slope5 with the first crossing on the second segment: X2 moves into the
            ' platform polygon and out of the stepped fill polygon.
            fn2 = FreeFile()
            FileOpen(fn2, masirs.masir1.Text & "_vol4.dat", OpenMode.Input)
            Do While Not EOF(fn2)
                Input(fn2, Be(1))
                Input(fn2, Be(2))
                Input(fn2, Be(3))
                Input(fn2, Be(4))
                Input(fn2, Be(5))
                Input(fn2, Be(6))
                Input(fn2, Be(7))
                Input(fn2, Be(8))
                Input(fn2, Be(9))
                Input(fn2, Be(10))
                Input(fn2, Be(11))
                Input(fn2, Be(12))
                Input(fn2, Be(13))
                Input(fn2, Be(14))
                Input(fn2, Be(15))
                Input(fn2, Be(16))
                Input(fn2, Be(17))
                Input(fn2, Be(18))
                Input(fn2, Be(19))
                Input(fn2, Be(20))
                P8 = Val(Be(13))
                s8 = Val(Be(14))
                P9 = Val(Be(15))
                s9 = Val(Be(16))
                P10 = Val(Be(17))
                s10 = Val(Be(18))
                P11 = 3
                s11 = Val(Be(20))
                Ca = X3 - P8 / (1 / s8)
                Ma = Y3 - P8
                Cb = Ca - P9 / (1 / s9)
                Mb = Ma - P9
                Cc = Cb - P10 / (1 / s10)
                Mc = Mb - P10
                Cd = Cc - P11 / (1 / s11)
                Md = Mc - P11
            Loop
            FileClose(fn2)
            For L = 1 To L : X0(L) = 0 : Y0(L) = 0 : Next
            L = 1
            X0(L) = xc1 : Y0(L) = yc1 : L = L + 1
            X0(L) = X2 : Y0(L) = Y2 : L = L + 1
            X0(L) = X1 : Y0(L) = Y1 : L = L + 1
            For Field = 0 To segC : X0(L) = xa(Field) : Y0(L) = ha(Field) : L = L + 1 : Next
            X0(L) = xc1 : Y0(L) = yc1
            P1x = 0
            For i = 1 To L - 1 - 1 : P1x = P1x + (X0(i) * Y0(i + 1) - X0(i + 1) * Y0(i)) / 2 : Next
            P1x = P1x + (X0(L - 1) * Y0(1) - X0(1) * Y0(L - 1)) / 2
            L_CL = 0 : L_CR = P1x : L_FR = 0 : Rasm3(X0, Y0, L, True)
            For L = 1 To L : X0(L) = 0 : Y0(L) = 0 : Next
            L = 1
            ' The face search order and bounds are the same as in slope9 and slope5.
            mdavaran.taghato(xa(segE2), ha(segE2), xc3, yc3, Ca, Ma, Cb, Mb)
            xs1 = CSng(rasmeghos1.tx.Text)
            ys1 = CSng(rasmeghos1.ty.Text)
            rasmeghos1.TTLx.Text = xs1
            rasmeghos1.TTLy.Text = ys1
            If xs1 <= Ca And xs1 >= Cb Then
                X0(L) = xs1 : Y0(L) = ys1 : L = L + 1
                X0(L) = Ca : Y0(L) = Ma : L = L + 1
            Else
                mdavaran.taghato(xa(segE2), ha(segE2), xc3, yc3, Cb, Mb, Cc, Mc)
                xs1 = CSng(rasmeghos1.tx.Text)
                ys1 = CSng(rasmeghos1.ty.Text)
                rasmeghos1.TTLx.Text = xs1
                rasmeghos1.TTLy.Text = ys1
                If xs1 <= Cb And xs1 >= Cc Then
                    X0(L) = xs1 : Y0(L) = ys1 : L = L + 1
                    X0(L) = Cb : Y0(L) = Mb : L = L + 1
                    X0(L) = Ca : Y0(L) = Ma : L = L + 1
                Else
                    mdavaran.taghato(xa(segE2), ha(segE2), xc3, yc3, Cc, Mc, Cd, Md)
                    xs1 = CSng(rasmeghos1.tx.Text)
                    ys1 = CSng(rasmeghos1.ty.Text)
                    rasmeghos1.TTLx.Text = xs1
                    rasmeghos1.TTLy.Text = ys1
                    If xs1 <= Cc Then
                        X0(L) = xs1 : Y0(L) = ys1 : L = L + 1
                        X0(L) = Cc : Y0(L) = Mc : L = L + 1
                        X0(L) = Cb : Y0(L) = Mb : L = L + 1
                        X0(L) = Ca : Y0(L) = Ma : L = L + 1
                    Else
                        X0(L) = Cd : Y0(L) = Md : L = L + 1
                        X0(L) = Cc : Y0(L) = Mc : L = L + 1
                        X0(L) = Cb : Y0(L) = Mb : L = L + 1
                        X0(L) = Ca : Y0(L) = Ma : L = L + 1
                        GoTo slope6Toe
                    End If
                End If
            End If
            ' X2 is left out here because it lies between the centre and the first crossing, which
            ' is on the second segment.
            X0(L) = X3 : Y0(L) = Y3 : L = L + 1
            X0(L) = xc1 : Y0(L) = yc1 : L = L + 1
            If segC = segE2 Then
                X0(L) = xs1 : Y0(L) = ys1
            Else
                For Field = segC + 1 To segE2 : X0(L) = xa(Field) : Y0(L) = ha(Field) : L = L + 1 : Next
                X0(L) = xs1 : Y0(L) = ys1
            End If
            GoTo slope6Area
slope6Toe:
            X0(L) = X3 : Y0(L) = Y3 : L = L + 1
            X0(L) = xc1 : Y0(L) = yc1 : L = L + 1
            mdavaran.taghato(xa(segE2), ha(segE2), xc3, yc3, Cd, Md, Cd + 5, Md)
            xs1 = CSng(rasmeghos1.tx.Text)
            ys1 = CSng(rasmeghos1.ty.Text)
            rasmeghos1.TTLx.Text = xs1
            rasmeghos1.TTLy.Text = ys1
            If segC = segE2 Then
                X0(L) = xs1 : Y0(L) = ys1 : L = L + 1
                X0(L) = Cd : Y0(L) = Md
            Else
                For Field = segC + 1 To segE2 : X0(L) = xa(Field) : Y0(L) = ha(Field) : L = L + 1 : Next
                X0(L) = xs1 : Y0(L) = ys1 : L = L + 1
                If error1.Visible Then
                    error1.DG1.Rows.Add()
                    error1.DG1.Rows(error1.DG1.RowCount - 1).Cells(0).Value = sectionkomaki.comboname.Text
                    error1.DG1.Rows(error1.DG1.RowCount - 1).Cells(1).Value = "عدم تقاطع در شیب چپ"
                End If
                X0(L) = Cd : Y0(L) = Md
            End If
slope6Area:
            P1x = 0
            For i = 1 To L - 1 - 1 : P1x = P1x + (X0(i) * Y0(i + 1) - X0(i + 1) * Y0(i)) / 2 : Next
            P1x = P1x + (X0(L - 1) * Y0(1) - X0(1) * Y0(L - 1)) / 2
            L_CL = 0 : L_FL = P1x : L_FR = 0 : Rasm3(X0, Y0, L, False)
            Exit Sub

unknownSection:
            ' This is reached only by the jump after the case table. The section is flagged in
            ' error1 when that form is shown, and TTL and all four areas are cleared.
            If error1.Visible Then
                error1.DG1.Rows.Add()
                error1.DG1.Rows(error1.DG1.RowCount - 1).Cells(0).Value = sectionkomaki.comboname.Text
                error1.DG1.Rows(error1.DG1.RowCount - 1).Cells(1).Value = " مقطع ناشناس در محاسبات نیمه چپ"
            End If
            rasmeghos1.TTLx.Text = ""
            rasmeghos1.TTLy.Text = ""
            L_CL = 0 : L_CR = 0 : L_FL = 0 : L_FR = 0
        End If
    End Sub

    ''' <summary>
    ''' The controls the halves take the station from: sectionkomaki's, or section's when draw3
    ''' draws; modeR is the height mode, sectionkomaki.TxtR's text or section.comboR's index.
    ''' </summary>
    Private Class Maghta
        ''' <summary>
        ''' The fields hold the controls of whichever form the constructor picked.
        ''' </summary>
        Public tType As TextBox, comboname As ComboBox, DG1, DG2 As DataGridView, modeR As Object
        ''' <summary>
        ''' draw3 is True when Surf_Left_komaki was handed an area array.
        ''' </summary>
        Public Sub New(ByVal draw3 As Boolean)
            If draw3 Then
                tType = section.tType : comboname = section.comboname : DG1 = section.DG1 : DG2 = section.DG2
                modeR = section.comboR.SelectedIndex
            Else
                tType = sectionkomaki.tType : comboname = sectionkomaki.comboname : DG1 = sectionkomaki.DG1 : DG2 = sectionkomaki.DG2
                modeR = sectionkomaki.TxtR.Text
            End If
        End Sub
    End Class

    ' For draw3 (Mvolume.Surf_Left/Surf_Right): the array the areas go back in, Nothing when the
    ' halves are computed for sectionkomaki, and the ground of the half being drawn.
    Private rasmA() As Single
    ''' <summary>
    ''' rasmX and rasmY refer to the same xa and ha arrays, and rasmN is card. RoyeZamin reads them.
    ''' </summary>
    Private rasmX(), rasmY() As Single, rasmN As Integer

    ''' <summary>
    ''' For draw3 only: draws the ground points 0 to n of the half as a polyline in colour 3 and
    ''' keeps them for Rasm3.
    ''' </summary>
    Private Sub RasmZamin(ByVal x() As Single, ByVal y() As Single, ByVal n As Integer)
        ' rasmA is Nothing when the half is computed for sectionkomaki, so nothing is drawn and no
        ' ground is stored.
        If rasmA Is Nothing Then Exit Sub
        ' These are stored before the n = 0 test, so a half with no ground rows still leaves
        ' RoyeZamin a ground to test, which never matches.
        rasmX = x : rasmY = y : rasmN = n
        If n = 0 Then Exit Sub
        Dim k As Integer
        ' The vertices are collected in CadApi's vertex list and made into one polyline, which
        ' gets colour 3.
        CadApi.CadClearVertices()
        ' This adds vertices 0 to n, so n + 1 points, the centre included.
        For k = 0 To n : CadApi.CadAddVertex(x(k), y(k), 0) : Next
        CadApi.CadEntityPutColor(CadApi.CadAddPolyline(draw3.hDwg, 0, 0), 3)
    End Sub

    ''' <summary>
    ''' Called with each area polygon once it is summed: vertices 1 to n - 1, vertex n repeating
    ''' vertex 1. For draw3 only: hands the areas found so far back through rasmA, draws the
    ''' polygon's design edges (those on neither the ground nor the centreline) in colour 2 and,
    ''' when draw3.ToolColor is checked, hatches it on layer "khatch", cut in 31 and fill in 61
    ''' (Mvolume's C_Color and F_Color).
    ''' </summary>
    Private Sub Rasm3(ByVal x() As Single, ByVal y() As Single, ByVal n As Integer, ByVal cut As Boolean)
        If rasmA Is Nothing Then Exit Sub
        ' All eight values are copied on each call, including the right half's R_* as they stand.
        ' The array must therefore hold at least 8 values, and it ends with the values after the
        ' last polygon.
        rasmA(0) = L_CL : rasmA(1) = L_CR : rasmA(2) = L_FL : rasmA(3) = L_FR
        rasmA(4) = R_CL : rasmA(5) = R_CR : rasmA(6) = R_FL : rasmA(7) = R_FR
        Dim k, e As Integer
        For k = 1 To n - 1
            ' An edge is drawn unless both ends lie on the centreline x = 0, it has zero length,
            ' or its midpoint lies on the ground.
            If (x(k) <> 0 Or x(k + 1) <> 0) And (x(k) <> x(k + 1) Or y(k) <> y(k + 1)) And Not RoyeZamin((x(k) + x(k + 1)) / 2, (y(k) + y(k + 1)) / 2) Then
                e = CadApi.CadAddLine(draw3.hDwg, x(k), y(k), 0, x(k + 1), y(k + 1), 0)
                CadApi.CadEntityPutColor(e, 2)
            End If
        Next
        ' When hatching is on, this adds the layer khatch, makes it current, hatches the polygon
        ' through vertices 1 to n, and then makes layer 0 current again.
        If draw3.ToolColor.Checked Then
            CadApi.CadAddLayer(draw3.hDwg, "khatch", 7, 0, 0)
            CadApi.CadSetCurLayer(draw3.hDwg, CadApi.CadGetLayerByName(draw3.hDwg, "khatch"))
            CadApi.CadClearVertices()
            ' Vertex n repeats vertex 1, so the hatched polyline is closed by its own points.
            For k = 1 To n : CadApi.CadAddVertex(x(k), y(k), 0) : Next
            CadApi2.CadAddHatchPath(draw3.hDwg, CadApi.CadAddPolyline(draw3.hDwg, 0, 0))
            ' The Solid pattern is read from hatches.pat in the application folder.
            e = CadApi2.CadAddHatch(draw3.hDwg, My.Application.Info.DirectoryPath & "\hatches.pat", "Solid", 1, 0)
            CadApi.CadEntityPutColor(e, If(cut, 31, 61))
            CadApi.CadSetCurLayer(draw3.hDwg, CadApi.CadGetLayerByName(draw3.hDwg, "0"))
        End If
    End Sub

    ''' <summary>
    ''' True when (px, py) lies within 0.01 of the ground kept by RasmZamin; the last ground
    ''' segment counts as running on past its end, as the searches take it.
    ''' </summary>
    Private Function RoyeZamin(ByVal px As Single, ByVal py As Single) As Boolean
        Dim k As Integer, dx, dy, t As Single
        ' Each ground segment from 0 to rasmN - 1 is tried, and the first one within the tolerance
        ' returns True.
        For k = 0 To rasmN - 1
            dx = rasmX(k + 1) - rasmX(k) : dy = rasmY(k + 1) - rasmY(k)
            ' t is where the point projects along segment k, 0 at its start and 1 at its end,
            ' clamped to 0 and, on all but the last segment, to 1. For example, with ground (0,0)
            ' to (-10,0) and the point (-5, 0.004), t = 50 / 100 = 0.5 and the gap is 0 + 0.004,
            ' which is below 0.01, so the point counts.
            t = ((px - rasmX(k)) * dx + (py - rasmY(k)) * dy) / (dx * dx + dy * dy)
            If t < 0 Then t = 0
            If t > 1 And k < rasmN - 1 Then t = 1
            ' The gap is the sum of the absolute x and y offsets, not the straight-line distance.
            ' A zero-length segment makes t NaN, every comparison with NaN is False, and that
            ' segment never matches.
            If Math.Abs(px - rasmX(k) - t * dx) + Math.Abs(py - rasmY(k) - t * dy) < 0.01 Then Return True
        Next
        ' The result is also False when no ground was stored, that is, when rasmN is 0.
        Return False
    End Function
End Module

Partial Module Mvolume
    ''' <summary>
    ''' The left half of the station selected in section, for draw3: Surf_Left_komaki computes
    ''' and draws it, and its areas go where kind() reads them.
    ''' </summary>
    Public Sub Surf_Left()
        ' A has eight slots, 0 to 7, as Rasm3 writes. Passing any array makes Surf_Left_komaki
        ' draw into draw3.
        Dim A(7) As Single
        Surf_Left_komaki(A)
        ' A changes only when Rasm3 runs, so after a "?" or unknown outcome it stays all 0, which
        ' matches the zeroed areas.
        L_CL = A(0) : L_CR = A(1) : L_FL = A(2) : L_FR = A(3)
    End Sub
End Module
