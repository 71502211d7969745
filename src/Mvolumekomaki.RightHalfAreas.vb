' Works through one fixed sequence for a station. It looks up the design template, builds five
' chained design legs out from the crown point (0, uj) and searches the ground profile once per
' leg. A chain of If blocks keyed on the resulting hit flags then decides the areas. Every
' intersection uses the same channel: taghato is called and its answer is read back from
' rasmeghos1.tx and rasmeghos1.ty, so each result must be copied out before the next call. Some
' blocks branch through _vol4.dat, _Berm.dat and _Shib.dat into labelled blocks that add berm
' steps or stepped slopes before the area is taken. Every path ends at label 9, and Surf_Right
' calls the routine with an array and copies A(4) to A(7) back into the four area fields.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Module Mvolumekomaki
    ''' <summary>
    ''' Computes the right-half areas for the section selected in comboname. It builds the design
    ''' legs from the matching template record in _vol3.dat and finds where each leg meets the
    ''' ground profile from DG1. It then picks a case from the hit flags, stores signed shoelace
    ''' areas in R_CL, R_CR, R_FL and R_FR, and shows the governing hit in rasmeghos1.TTRx/TTRy.
    ''' Every file name is masirs.masir1.Text plus a suffix. Mvolume.Surf_Right (draw3) passes A:
    ''' the station is then the one picked in section, the half is drawn into draw3 and A(4 to 7)
    ''' gets the four areas.
    ''' </summary>
    Public Sub Surf_Right_komaki(Optional ByVal A() As Single = Nothing)
        ' Below, sectionkomaki stands for the form that holds the station: section for draw3.
        Dim sectionkomaki As New Maghta(A IsNot Nothing)
        ' modeR is held as Object and compared with 0, 1 and 2 further down through late binding,
        ' which Option Strict Off allows. Any other value leaves yc(1) to yc(50) at zero, so only
        ' yc(0) carries a level.
        Dim modeR As Object = sectionkomaki.modeR
        ' rasmA is not declared here, so it is module-level state. After this line it refers to
        ' the same array as A, or is Nothing when the routine is called without an argument.
        rasmA = A
        Dim sb1, sb2 As String
        Dim comSel As String
        Dim cmbType As String
        ' These sixteen Singles receive fields 2 to 17 of the matching _vol3.dat record, in that
        ' order. If no record matches they all stay 0, and the leg ends built from them fall on or
        ' near x 0.
        Dim vApbl, X123Fl, X123FRl, AySH3_3, AySH2_3, AySH2_2, AySH2_1, AySH3_1, AySH3_2, Xfr, zfr, zfr2, zfr3, Hfr, Tfl, Tfr As Single
        Dim otaghi, uj, dujaA, dujaB, dta2, dta33, dta4, dta44, dta5, da, db, dc As Single
        Dim tx0, ty0, tx2, ty2, tx2b, ty2b, tx3, ty3, tx4, ty4, txb2, tyb2, tx1s, ty1s, ayMax6, ayMax7 As Single
        Dim pB, yyy As Single
        Dim bermS, bermW, bermH, bermRun, bermX, bermY, stepX0, stepY0, stepX1, stepY1 As Single
        Dim shb13, shb14, shb15, shb16, shb17, shb18, shb19, shb20 As Single
        Dim AY0y1, AY0y2, AY0y3, AY0y4, AY0y5, AY0y6, AY0y7, AY0y8 As Single
        ' J1 is the ground segment index for a hit on leg 1 or 2, J2 for a hit inside leg 3, J3
        ' for a leg-3 result past dta4, J4 for leg 4 and J5 for leg 5. Each is the index of the
        ' ground point that starts the hit segment, and the polygons use it to know how many
        ' profile points lie before each hit.
        Dim J1, J2, J3, J4, J5, N3, N4, N5, JJ As Integer
        Dim fileNo, fileNo2 As Integer

        Dim Com1 As String = ""
        Dim apbl As String = ""
        Dim Spc1 As String = ""
        Dim Hc1 As String = ""
        Dim Itype_Shv_1 As String = ""
        Dim Itype_Shv_2_1 As String = ""
        Dim Itype_Shv_2_2 As String = ""
        Dim Itype_Shv_2_3 As String = ""
        Dim Itype_Shv_3_1 As String = ""
        Dim Itype_Shv_3_2 As String = ""
        Dim Itype_Shv_3_3 As String = ""
        Dim X1 As String = ""
        Dim z1Lcl As String = ""
        Dim z1Rcl As String = ""
        Dim z1Frl As String = ""
        Dim spc1Fl As String = ""
        Dim spc1Frl As String = ""
        cmbType = sectionkomaki.tType.Text

        ' TTRx and TTRy are cleared first, so a path that never writes them, such as the fallback
        ' at label 327, does not show the previous station's hit.
        rasmeghos1.TTRx.Text = ""
        rasmeghos1.TTRy.Text = ""
        If sectionkomaki.tType.Text = "" Then
        End If

        fileNo = FreeFile()
        FileOpen(fileNo, masirs.masir1.Text & "_vol3.dat", OpenMode.Input)
        ' Each record is read field by field with Input, 17 fields per record. Reading stops at
        ' the first record whose first field equals cmbType, so a later record with the same key
        ' is never used.
        Do While Not EOF(fileNo)
            Input(fileNo, Com1)
            Input(fileNo, apbl)
            Input(fileNo, Spc1)
            Input(fileNo, Hc1)
            Input(fileNo, Itype_Shv_1)
            Input(fileNo, Itype_Shv_2_1)
            Input(fileNo, Itype_Shv_2_2)
            Input(fileNo, Itype_Shv_2_3)
            Input(fileNo, Itype_Shv_3_1)
            Input(fileNo, Itype_Shv_3_2)
            Input(fileNo, Itype_Shv_3_3)
            Input(fileNo, X1)
            Input(fileNo, z1Lcl)
            Input(fileNo, z1Rcl)
            Input(fileNo, z1Frl)
            Input(fileNo, spc1Fl)
            Input(fileNo, spc1Frl)
            If cmbType = Com1 Then
                comSel = Com1
                vApbl = Val(apbl)
                X123Fl = Val(Spc1)
                X123FRl = Val(Hc1)
                AySH3_3 = Val(Itype_Shv_1)
                AySH2_3 = Val(Itype_Shv_2_1)
                AySH2_2 = Val(Itype_Shv_2_2)
                AySH2_1 = Val(Itype_Shv_2_3)
                AySH3_1 = Val(Itype_Shv_3_1)
                AySH3_2 = Val(Itype_Shv_3_2)
                Xfr = Val(Itype_Shv_3_3)
                zfr = Val(X1)
                zfr2 = Val(z1Lcl)
                zfr3 = Val(z1Rcl)
                Hfr = Val(z1Frl)
                Tfl = Val(spc1Fl)
                Tfr = Val(spc1Frl)
                Exit Do
            End If
        Loop

        ' FileClose with no argument closes every file opened through FileOpen, not only fileNo.
        FileClose()

        ' The crown point is (otaghi, uj), with otaghi fixed at 0 to match xc(0) = 0 of the ground
        ' profile, so the design and the ground start on the same vertical.
        otaghi = 0
        ' comboname must have a selection, because a SelectedIndex of -1 names no DG2 row. Val
        ' turns a blank cell into 0.
        uj = Val(sectionkomaki.DG2.Rows(sectionkomaki.comboname.SelectedIndex).Cells(3).Value)

        ' Leg 1 runs from the crown for a sloped length X123Fl at a grade of AySH2_2 percent: cos
        ' and sin of atan(grade/100) split that length into run and drop. Example: X123Fl 3.5 and
        ' AySH2_2 2 give atan(0.02) ≈ 0.019997 and a run of ≈ 3.4993; with uj 100, dujaB ≈ 99.930.
        dujaA = X123Fl * Math.Cos(Math.Atan(AySH2_2 / 100))
        dujaB = uj - X123Fl * Math.Sin(Math.Atan(AySH2_2 / 100))
        ' Leg 2 continues from (dujaA, dujaB) for a sloped length AySH3_3 at Tfr percent, split
        ' the same way; a positive Tfr puts dta33 below dujaB.
        dta2 = dujaA + AySH3_3 * Math.Cos(Math.Atan(Tfr / 100))
        dta33 = dujaB - AySH3_3 * Math.Sin(Math.Atan(Tfr / 100))
        ' cos(atan(1/Xfr)) / sin(atan(1/Xfr)) equals Xfr, so leg 3 drops Hfr over a run of Hfr *
        ' Xfr. Example: Hfr 2 and Xfr 1.5 put dta4 3 right of dta2 and dta44 2 below dta33. For
        ' Xfr 0 the Single division gives infinity, atan gives pi/2 and the run is effectively 0.
        dta4 = dta2 + Hfr * Math.Cos(Math.Atan(1 / Xfr)) / Math.Sin(Math.Atan(1 / Xfr))
        dta44 = dta33 - Hfr
        ' Leg 4 is level at da = dta44 and is zfr2 wide.
        dta5 = dta4 + zfr2
        da = dta44
        ' Leg 5 only sets a direction: by the same cotangent identity it rises 1 over a run of
        ' AySH3_1. Its far end (db, dc) limits no hit, because the leg-5 test below has no upper x
        ' bound. Example: AySH3_1 2 gives db = dta5 + 2 and dc = da + 1.
        db = dta5 + 1 * Math.Cos(Math.Atan(1 / AySH3_1)) / Math.Sin(Math.Atan(1 / AySH3_1))
        dc = da + 1

        ' Rounds the crown and every leg end to three decimals before they are compared with
        ' intersection results. Math.Round widens each Single to Double, rounds half to even by
        ' default, and the result is narrowed back on assignment.
        otaghi = Math.Round(otaghi, 3)
        dujaA = Math.Round(dujaA, 3)
        dta2 = Math.Round(dta2, 3)
        dta4 = Math.Round(dta4, 3)
        dta5 = Math.Round(dta5, 3)
        db = Math.Round(db, 3)
        uj = Math.Round(uj, 3)
        dujaB = Math.Round(dujaB, 3)
        dta33 = Math.Round(dta33, 3)
        dta44 = Math.Round(dta44, 3)
        da = Math.Round(da, 3)
        dc = Math.Round(dc, 3)

        J1 = 0
        J2 = 0
        J3 = 0
        J4 = 0
        J5 = 0
        ' The four areas are zeroed before any search, so a path that sets only some of them
        ' leaves the others at 0.
        R_CL = 0 : R_CR = 0 : R_FL = 0 : R_FR = 0
        ' u and uu hold a polygon's x and y values from index 1. A polygon and its closing copy
        ' must fit in 70 entries, which limits how many ground points and berm steps a case can
        ' include.
        Dim u(70) As Single
        Dim uu(70) As Single
        Dim tagMishe0 As Boolean : Dim tagMishe12 As Boolean : Dim tagMishe13 As Boolean : Dim tagMishe As Boolean : Dim tagMishe9b As Boolean : Dim tagMishe8 As Boolean
        tagMishe0 = False : tagMishe12 = False : tagMishe13 = False : tagMishe = False : tagMishe9b = False : tagMishe8 = False
        ' xc and yc hold the ground profile. Index 0 is reserved for the point under the crown, at
        ' x 0 with the level from column 2 of the selected DG2 row, and indices 1 to 50 come from
        ' DG1 rows 0 to 49.
        Dim xc(50) As Single : Dim yc(50) As Single
        N4 = 50
        xc(0) = 0
        yc(0) = Val(sectionkomaki.DG2.Rows(sectionkomaki.comboname.SelectedIndex).Cells(2).Value)
        ' Column 2 of the first 50 DG1 rows is read unconditionally, so DG1 must have at least 50
        ' rows. Blank cells give xc 0.
        For N4 = 0 To 49
            xc(N4 + 1) = Val(sectionkomaki.DG1.Rows(N4).Cells(2).Value)
        Next N4
        ' modeR decides how column 3 becomes a level: mode 0 takes it as it is, mode 1 adds it to
        ' the previous point's level, and mode 2 adds it to yc(0). Filling stops at the first row
        ' whose column 2 is blank, which leaves the later yc values at 0.
        If modeR = 0 Then
            For N5 = 1 To 50
                If CStr(sectionkomaki.DG1.Rows(N5 - 1).Cells(2).Value) = "" Then Exit For
                yc(N5) = Val(sectionkomaki.DG1.Rows(N5 - 1).Cells(3).Value)
                ' A computed level of exactly 0 is stored as 0.000001 in all three modes.
                If yc(N5) = 0 Then yc(N5) = 0.000001
            Next N5
        ElseIf modeR = 1 Then
            For N5 = 1 To 50
                If CStr(sectionkomaki.DG1.Rows(N5 - 1).Cells(2).Value) = "" Then Exit For
                ' Example for mode 1: yc(0) 100 with column-3 values -0.5 and 0.3 gives yc(1) 99.5
                ' and yc(2) 99.8.
                yc(N5) = Val(sectionkomaki.DG1.Rows(N5 - 1).Cells(3).Value) + Val(yc(N5 - 1))
                If yc(N5) = 0 Then yc(N5) = 0.000001
            Next N5
        ElseIf modeR = 2 Then
            For N5 = 1 To 50
                If CStr(sectionkomaki.DG1.Rows(N5 - 1).Cells(2).Value) = "" Then Exit For
                yc(N5) = Val(sectionkomaki.DG1.Rows(N5 - 1).Cells(3).Value) + Val(sectionkomaki.DG2.Rows(sectionkomaki.comboname.SelectedIndex).Cells(2).Value)
                If yc(N5) = 0 Then yc(N5) = 0.000001
            Next N5
        End If

        ' JJ ends as one more than the last DG1 row with a non-zero column 2, so the ground
        ' segments run from index 0 to JJ. If every value is 0, JJ stays 0, the loops below never
        ' run, the zero results fail the x > 0 tests, and every hit flag stays False.
        For N4 = 0 To 49
            If Val(sectionkomaki.DG1.Rows(N4).Cells(2).Value) <> 0 Then JJ = N4 + 1
        Next N4
        RasmZamin(xc, yc, JJ)

        N4 = 0
        ' Tests leg 1 against each ground segment from left to right. taghato gets the leg's two
        ' ends and the segment's two ends, and its answer is accepted only if its x lies within
        ' the leg, within the segment and above 0.
        For N5 = 0 To JJ - 1
            taghato(otaghi, uj, dujaA, dujaB, xc(N4), yc(N4), xc(N4 + 1), yc(N4 + 1))
            tx0 = rasmeghos1.tx.Text
            ty0 = rasmeghos1.ty.Text
            ' The first accepted segment wins: J1 is set and the leg-2 search is skipped.
            ' tagMishe12 False marks the hit as lying on leg 1.
            If tx0 <= dujaA And tx0 >= otaghi And tx0 <= xc(N4 + 1) And tx0 >= xc(N4) And tx0 > 0 Then J1 = N4 : tagMishe0 = True : tagMishe12 = False : GoTo 7
            N4 = N4 + 1
        Next N5
        ' After the loop N4 equals JJ, and tx0 still holds the result for the last segment. This
        ' test drops that segment's right bound, so a hit lying beyond the last ground point is
        ' accepted with J1 = JJ.
        If tx0 <= dujaA And tx0 >= otaghi And tx0 >= xc(N4) And tx0 > 0 Then
            J1 = N4 : tagMishe0 = True : tagMishe12 = False
        Else
            ' Leg 2 is searched only when leg 1 had no hit, by the same rules. A hit there sets
            ' tagMishe12 as well as tagMishe0, and the case blocks use tagMishe12 to decide
            ' whether (dujaA, dujaB) lies between the crown and the hit.
            N4 = 0
            For N5 = 0 To JJ - 1
                taghato(dujaA, dujaB, dta2, dta33, xc(N4), yc(N4), xc(N4 + 1), yc(N4 + 1))
                tx0 = rasmeghos1.tx.Text
                ty0 = rasmeghos1.ty.Text
                If tx0 <= dta2 And tx0 >= dujaA And tx0 <= xc(N4 + 1) And tx0 >= xc(N4) And tx0 > 0 Then J1 = N4 : tagMishe0 = True : tagMishe12 = True : GoTo 7
                N4 = N4 + 1
            Next N5
            If tx0 <= dta2 And tx0 >= dujaA And tx0 >= xc(N4) And tx0 > 0 Then J1 = N4 : tagMishe0 = True : tagMishe12 = True
        End If

7:
        ' Leg 3 is always searched, and two outcomes are kept apart. A hit inside the leg, with x
        ' between dta2 and dta4 and y between dta44 and dta33, sets J2 and tagMishe13; a result
        ' with x at or beyond dta4 sets J3 and tagMishe.
        N4 = 0
        For N5 = 0 To JJ - 1
            taghato(dta2, dta33, dta4, dta44, xc(N4), yc(N4), xc(N4 + 1), yc(N4 + 1))
            tx2 = rasmeghos1.tx.Text
            ty2 = rasmeghos1.ty.Text
            If tx2 <= dta4 And tx2 >= dta2 And ty2 >= dta44 And ty2 <= dta33 And tx2 <= xc(N4 + 1) And tx2 >= xc(N4) And tx2 > 0 Then J2 = N4 : tagMishe13 = True : GoTo 10
            tx2b = tx2
            ty2b = ty2
            ' The beyond-dta4 test runs on the same result in the same pass, once the inside test
            ' has failed for that segment. tx2b and ty2b keep that result for the case blocks and
            ' for the _Shib.dat paths.
            If tx2b >= dta4 And tx2b <= xc(N4 + 1) And tx2b >= xc(N4) And tx2b > 0 Then J3 = N4 : tagMishe = True : GoTo 11
            N4 = N4 + 1
        Next N5
        ' As with leg 1, the post-loop tests drop the last segment's right bound. Labels 10 and 11
        ' mark the same place, so either outcome goes straight on to leg 4.
        If tx2 <= dta4 And tx2 >= dta2 And ty2 >= dta44 And ty2 <= dta33 And tx2 >= xc(N4) And tx2 > 0 Then J2 = N4 : tagMishe13 = True : GoTo 11
        tx2b = tx2
        ty2b = ty2
        If tx2b >= dta4 And tx2b >= xc(N4) And tx2b > 0 Then J3 = N4 : tagMishe = True : GoTo 11

10:
11:
        ' Leg 4 runs from (dta4, dta44) to (dta5, da) and is searched whatever leg 3 found. The
        ' first hit within the leg sets J4 and tagMishe9b.
        N4 = 0
        For N5 = 0 To JJ - 1
            taghato(dta4, dta44, dta5, da, xc(N4), yc(N4), xc(N4 + 1), yc(N4 + 1))
            tx3 = rasmeghos1.tx.Text
            ty3 = rasmeghos1.ty.Text
            If tx3 <= dta5 And tx3 >= dta4 And tx3 <= xc(N4 + 1) And tx3 >= xc(N4) And tx3 > 0 Then J4 = N4 : tagMishe9b = True : GoTo 14
            N4 = N4 + 1
        Next N5
        If tx3 <= dta5 And tx3 >= dta4 And tx3 >= xc(N4) And tx3 > 0 Then J4 = N4 : tagMishe9b = True

14:
        ' Leg 5 has only a lower x bound, dta5, so any result to the right of dta5 inside a ground
        ' segment counts. The first such hit sets J5 and tagMishe8.
        N4 = 0
        For N5 = 0 To JJ - 1
            taghato(dta5, da, db, dc, xc(N4), yc(N4), xc(N4 + 1), yc(N4 + 1))
            tx4 = rasmeghos1.tx.Text
            ty4 = rasmeghos1.ty.Text
            If tx4 >= dta5 And tx4 <= xc(N4 + 1) And tx4 >= xc(N4) And tx4 > 0 Then J5 = N4 : tagMishe8 = True : GoTo tagh
            N4 = N4 + 1
        Next N5
        If tx4 >= dta5 And tx4 >= xc(N4) And tx4 > 0 Then J5 = N4 : tagMishe8 = True

tagh:
        ' The blocks from here are tried in order and each matching block ends at label 9, so the
        ' first flag combination that fits decides the areas. No hit at all, or a hit on leg 1 or
        ' 2 alone, shows ? in TTRx and TTRy and leaves all four areas at 0. tagh is also
        ' re-entered from the _Shib.dat re-searches after they clear tagMishe.
        If Not tagMishe8 And Not tagMishe0 And Not tagMishe13 And Not tagMishe And Not tagMishe9b Then
            rasmeghos1.TTRx.Text = "?" : rasmeghos1.TTRy.Text = "?"
            R_CL = 0 : R_CR = 0 : R_FL = 0 : R_FR = 0
            GoTo 9
        ElseIf Not tagMishe8 And tagMishe0 And Not tagMishe13 And Not tagMishe And Not tagMishe9b Then
            rasmeghos1.TTRx.Text = "?" : rasmeghos1.TTRy.Text = "?"
            R_CL = 0 : R_CR = 0 : R_FL = 0 : R_FR = 0
            GoTo 9
        End If

        ' The upper bound of this For is read once, before N3 changes, so the loop zeroes entries
        ' 1 up to the last polygon's count; on the first pass N3 is 0 and nothing is cleared. N3
        ' is then reset because each polygon is filled from index 1.
        For N3 = 1 To N3
            u(N3) = 0
            uu(N3) = 0
        Next N3
        N3 = 1
        ' Handles a hit on leg 5 only, with the crown at or below yc(0). The area runs from the
        ' leg-5 hit back along the design to the crown and then along ground points 0 to J5, and
        ' it is stored in R_CR.
        If tagMishe8 And Not tagMishe0 And Not tagMishe13 And Not tagMishe9b And uj <= yc(0) Then
            rasmeghos1.TTRx.Text = tx4 : rasmeghos1.TTRy.Text = ty4
            fileNo2 = FreeFile()
            FileOpen(fileNo2, masirs.masir1.Text & "_vol4.dat", OpenMode.Input)
            ' Each _vol4.dat record has 20 fields, read into the module array Be. The loop stops
            ' at the first record that passes the test below, so Be keeps that record's values for
            ' label 230.
            Do While Not EOF(fileNo2)
                Input(fileNo2, Be(1))
                Input(fileNo2, Be(2))
                Input(fileNo2, Be(3))
                Input(fileNo2, Be(4))
                Input(fileNo2, Be(5))
                Input(fileNo2, Be(6))
                Input(fileNo2, Be(7))
                Input(fileNo2, Be(8))
                Input(fileNo2, Be(9))
                Input(fileNo2, Be(10))
                Input(fileNo2, Be(11))
                Input(fileNo2, Be(12))
                Input(fileNo2, Be(13))
                Input(fileNo2, Be(14))
                Input(fileNo2, Be(15))
                Input(fileNo2, Be(16))
                Input(fileNo2, Be(17))
                Input(fileNo2, Be(18))
                Input(fileNo2, Be(19))
                Input(fileNo2, Be(20))
                ' Be(1) equal to "1", together with a hit more than Be(4) above da, leads to the
                ' _Berm.dat check. Example: da 94 and Be(4) 6 need a ty4 above 100.
                If Be(1) = "1" And ty4 > da + Val(Be(4)) Then
                    FileClose(fileNo2)
                    fileNo = FreeFile()
                    FileOpen(fileNo, masirs.masir1.Text & "_Berm.dat", OpenMode.Input)
                    pB = Val(sectionkomaki.DG2.Rows(sectionkomaki.comboname.SelectedIndex).Cells(1).Value)
                    Do While Not EOF(fileNo)
                        Input(fileNo, sb1)
                        Input(fileNo, sb2)
                        ' pB, from column 1 of the selected DG2 row, must lie within an inclusive
                        ' range sb1 to sb2 of _Berm.dat. Both files are closed before the jump to
                        ' label 230; with no matching range, the plain polygon at label 24 is used
                        ' and the rest of _vol4.dat is not read.
                        If pB >= Val(sb1) And pB <= Val(sb2) Then
                            FileClose(fileNo) : GoTo 230
                        End If
                    Loop
                    FileClose(fileNo)
                    GoTo 24
                End If
            Loop
            FileClose(fileNo2)
24:
            ' Vertices run from the hit back along the design to the crown, then left to right
            ' along ground points 0 to J5, and end on the hit again. That last entry repeats
            ' vertex 1, and N3 is not advanced past it.
            u(N3) = tx4 : uu(N3) = ty4 : N3 = N3 + 1
            u(N3) = dta5 : uu(N3) = da : N3 = N3 + 1
            u(N3) = dta4 : uu(N3) = dta44 : N3 = N3 + 1
            u(N3) = dta2 : uu(N3) = dta33 : N3 = N3 + 1
            u(N3) = dujaA : uu(N3) = dujaB : N3 = N3 + 1
            u(N3) = otaghi : uu(N3) = uj : N3 = N3 + 1
            For N4 = 0 To J5
                u(N3) = xc(N4) : uu(N3) = yc(N4) : N3 = N3 + 1
            Next N4
            u(N3) = tx4 : uu(N3) = ty4
            yyy = 0
            ' Shoelace sum: each step adds half of x_i*y_(i+1) - x_(i+1)*y_i, which gives a
            ' positive total for a counter-clockwise vertex order and a negative one for
            ' clockwise. Example: (0,0), (4,0), (0,3) give 0 + 6 plus a closing 0, for 6.
            For N5 = 1 To N3 - 2
                yyy = yyy + (u(N5) * uu(N5 + 1) - u(N5 + 1) * uu(N5)) / 2
            Next N5
            ' The closing term pairs vertex N3 - 1 directly with vertex 1, so the sum never reads
            ' the repeated copy in entry N3. That copy is passed to Rasm3 together with N3.
            yyy = yyy + (u(N3 - 1) * uu(1) - u(1) * uu(N3 - 1)) / 2
            ' Throughout this method Rasm3 gets True with a polygon stored in R_CL or R_CR, and
            ' False with one stored in R_FL or R_FR.
            R_CL = 0 : R_CR = yyy : R_FL = 0 : R_FR = 0 : Rasm3(u, uu, N3, True)
            GoTo 9
        End If

        For N3 = 1 To N3
            u(N3) = 0
            uu(N3) = 0
        Next N3
        N3 = 1
        ' Handles a hit on leg 4 with legs 1 and 2 and the inside of leg 3 all missed; tagMishe is
        ' not tested. The area runs from the leg-4 hit back through dta4, dta2 and dujaA to the
        ' crown and along ground points 0 to J4, and it is stored in R_CR.
        If Not tagMishe8 And Not tagMishe0 And Not tagMishe13 And tagMishe9b Then
            rasmeghos1.TTRx.Text = tx3 : rasmeghos1.TTRy.Text = ty3
            u(N3) = tx3 : uu(N3) = ty3 : N3 = N3 + 1
            u(N3) = dta4 : uu(N3) = dta44 : N3 = N3 + 1
            u(N3) = dta2 : uu(N3) = dta33 : N3 = N3 + 1
            u(N3) = dujaA : uu(N3) = dujaB : N3 = N3 + 1
            u(N3) = otaghi : uu(N3) = uj : N3 = N3 + 1
            For N4 = 0 To J4
                u(N3) = xc(N4) : uu(N3) = yc(N4) : N3 = N3 + 1
            Next N4
            u(N3) = tx3 : uu(N3) = ty3
            yyy = 0
            For N5 = 1 To N3 - 2
                yyy = yyy + (u(N5) * uu(N5 + 1) - u(N5 + 1) * uu(N5)) / 2
            Next N5
            yyy = yyy + (u(N3 - 1) * uu(1) - u(1) * uu(N3 - 1)) / 2
            R_CL = 0 : R_CR = yyy : R_FL = 0 : R_FR = 0 : Rasm3(u, uu, N3, True)
            GoTo 9
        End If

        For N3 = 1 To N3
            u(N3) = 0
            uu(N3) = 0
        Next N3
        N3 = 1
        ' Handles a hit on leg 1 plus a result beyond the end of leg 3, and nothing else. Two
        ' areas come out: R_CL between the crown and the leg-1 hit, and R_FR between the leg-1 hit
        ' and the leg-3 result. Before that, _vol4.dat and _Shib.dat decide whether a stepped
        ' slope replaces the straight leg 3.
        If tagMishe0 And Not tagMishe12 And Not tagMishe13 And tagMishe And Not tagMishe9b And Not tagMishe8 Then
            fileNo2 = FreeFile()
            FileOpen(fileNo2, masirs.masir1.Text & "_vol4.dat", OpenMode.Input)
            ' Unlike the berm lookups, this loop never exits early, so Be ends up holding the last
            ' record of _vol4.dat.
            Do While Not EOF(fileNo2)
                Input(fileNo2, Be(1))
                Input(fileNo2, Be(2))
                Input(fileNo2, Be(3))
                Input(fileNo2, Be(4))
                Input(fileNo2, Be(5))
                Input(fileNo2, Be(6))
                Input(fileNo2, Be(7))
                Input(fileNo2, Be(8))
                Input(fileNo2, Be(9))
                Input(fileNo2, Be(10))
                Input(fileNo2, Be(11))
                Input(fileNo2, Be(12))
                Input(fileNo2, Be(13))
                Input(fileNo2, Be(14))
                Input(fileNo2, Be(15))
                Input(fileNo2, Be(16))
                Input(fileNo2, Be(17))
                Input(fileNo2, Be(18))
                Input(fileNo2, Be(19))
                Input(fileNo2, Be(20))
            Loop
            FileClose(fileNo2)
            ' shib2 is handled exactly as shib1.
            If Be(12) = "shib2" Then Be(12) = "shib1"
            ' For shib1, when the leg-3 result lies at least Be(13) below dta33 and the station is
            ' in a _Shib.dat range, control moves to label 288, which builds a stepped slope from
            ' dta2. Otherwise the block goes on to label 45 with the straight leg.
            If Be(11) = "1" And Be(12) = "shib1" And ty2b <= dta33 - Val(Be(13)) Then
                fileNo = FreeFile()
                FileOpen(fileNo, masirs.masir1.Text & "_Shib.dat", OpenMode.Input)
                pB = Val(sectionkomaki.DG2.Rows(sectionkomaki.comboname.SelectedIndex).Cells(1).Value)
                Do While Not EOF(fileNo)
                    Input(fileNo, sb1)
                    Input(fileNo, sb2)
                    If pB >= Val(sb1) And pB <= Val(sb2) Then
                        FileClose(fileNo) : GoTo 288
                    End If
                Loop
                FileClose(fileNo)
            ElseIf Be(11) = "1" And Be(12) = "shib3" And ty2b <= dta44 Then
                fileNo = FreeFile()
                FileOpen(fileNo, masirs.masir1.Text & "_Shib.dat", OpenMode.Input)
                pB = Val(sectionkomaki.DG2.Rows(sectionkomaki.comboname.SelectedIndex).Cells(1).Value)
                Do While Not EOF(fileNo)
                    Input(fileNo, sb1)
                    Input(fileNo, sb2)
                    If pB >= Val(sb1) And pB <= Val(sb2) Then
                        ' The band depends on how far ty2b lies below dta33: within Be(13), within
                        ' Be(15), within Be(17), or deeper, where the height Be(17) is used with
                        ' the ratio Be(20). Each band sets dta4 = dta2 + height * ratio, because
                        ' dividing by 1/ratio multiplies. Example: Be(13) 2, Be(14) 1.5, dta2 10
                        ' and ty2b 1 below dta33 give dta4 13. On a boundary the earlier band
                        ' wins.
                        If ty2b <= dta33 And ty2b >= dta33 - Val(Be(13)) Then
                            dta4 = dta2 + Val(Be(13) / (1 / Val(Be(14))))
                        ElseIf ty2b <= dta33 - Val(Be(13)) And ty2b >= dta33 - Val(Be(15)) Then
                            dta4 = dta2 + Val(Be(15) / (1 / Val(Be(16))))
                        ElseIf ty2b <= dta33 - Val(Be(15)) And ty2b >= dta33 - Val(Be(17)) Then
                            dta4 = dta2 + Val(Be(17) / (1 / Val(Be(18))))
                        ElseIf ty2b <= dta33 - Val(Be(17)) Then
                            dta4 = dta2 + Val(Be(17) / (1 / Val(Be(20))))
                        End If
                        ' Only the beyond-dta4 test is repeated, with the new dta4 and with dta44
                        ' unchanged, and TTRx and TTRy stay blank until a result is accepted. The
                        ' test after this loop drops the segment bounds altogether.
                        tagMishe = False
                        rasmeghos1.TTRx.Text = "" : rasmeghos1.TTRy.Text = ""
                        N4 = 0
                        For N5 = 0 To JJ - 1
                            taghato(dta2, dta33, dta4, dta44, xc(N4), yc(N4), xc(N4 + 1), yc(N4 + 1))
                            tx2 = rasmeghos1.tx.Text
                            ty2 = rasmeghos1.ty.Text
                            tx2b = tx2
                            ty2b = ty2
                            If tx2b >= dta4 And tx2b <= xc(N4 + 1) And tx2b >= xc(N4) And tx2b > 0 Then J3 = N4 : tagMishe = True : FileClose(fileNo) : GoTo 45
                            N4 = N4 + 1
                        Next N5
                        If tx2b >= dta4 And tx2b > 0 Then J3 = N4 : tagMishe = True : FileClose(fileNo) : GoTo 45
                        ' With no result past the new dta4, the file is closed and the dispatch at
                        ' tagh runs again with tagMishe False. The leg-1-or-2-only rejection then
                        ' matches, and the areas stay 0.
                        FileClose(fileNo) : GoTo tagh
                    End If
                Loop
                FileClose(fileNo)
            End If
45:
            ' TTRx and TTRy show the leg-3 result. The first polygon runs from the leg-1 hit to
            ' the crown and along ground points 0 to J1, and its area goes to R_CL.
            rasmeghos1.TTRx.Text = tx2b : rasmeghos1.TTRy.Text = ty2b
            u(N3) = tx0 : uu(N3) = ty0 : N3 = N3 + 1
            u(N3) = otaghi : uu(N3) = uj : N3 = N3 + 1
            For N4 = 0 To J1
                u(N3) = xc(N4) : uu(N3) = yc(N4) : N3 = N3 + 1
            Next N4
            u(N3) = tx0 : uu(N3) = ty0
            yyy = 0
            For N5 = 1 To N3 - 2
                yyy = yyy + (u(N5) * uu(N5 + 1) - u(N5 + 1) * uu(N5)) / 2
            Next N5
            yyy = yyy + (u(N3 - 1) * uu(1) - u(1) * uu(N3 - 1)) / 2
            R_CL = yyy : R_CR = 0 : R_FL = 0 : Rasm3(u, uu, N3, True)
            For N3 = 1 To N3
                u(N3) = 0
                uu(N3) = 0
            Next N3
            N3 = 1
            ' The second polygon starts at the leg-3 result, goes back along the design through
            ' dta4, dta2 and dujaA to the leg-1 hit, and returns along the ground points after J1.
            u(N3) = tx2b : uu(N3) = ty2b : N3 = N3 + 1
            u(N3) = dta4 : uu(N3) = dta44 : N3 = N3 + 1
            u(N3) = dta2 : uu(N3) = dta33 : N3 = N3 + 1
            u(N3) = dujaA : uu(N3) = dujaB : N3 = N3 + 1
            u(N3) = tx0 : uu(N3) = ty0 : N3 = N3 + 1
            ' J1 = J3 means both results lie on the same ground segment, so no profile point falls
            ' between them and the ring closes at once.
            If J1 = J3 Then
                u(N3) = tx2b : uu(N3) = ty2b
                yyy = 0
                For N5 = 1 To N3 - 2
                    yyy = yyy + (u(N5) * uu(N5 + 1) - u(N5 + 1) * uu(N5)) / 2
                Next N5
                yyy = yyy + (u(N3 - 1) * uu(1) - u(1) * uu(N3 - 1)) / 2
                R_CR = 0 : R_FL = 0 : R_FR = yyy : Rasm3(u, uu, N3, False)
            Else
                For N4 = J1 + 1 To J3
                    u(N3) = xc(N4) : uu(N3) = yc(N4) : N3 = N3 + 1
                Next N4
                u(N3) = tx2b : uu(N3) = ty2b
                yyy = 0
                For N5 = 1 To N3 - 2
                    yyy = yyy + (u(N5) * uu(N5 + 1) - u(N5 + 1) * uu(N5)) / 2
                Next N5
                yyy = yyy + (u(N3 - 1) * uu(1) - u(1) * uu(N3 - 1)) / 2
                R_CR = 0 : R_FL = 0 : R_FR = yyy : Rasm3(u, uu, N3, False)
            End If
            GoTo 9
        End If

        For N3 = 1 To N3
            u(N3) = 0
            uu(N3) = 0
        Next N3
        N3 = 1
        ' Same as the leg-1 block above, except that the first hit is on leg 2. dujaA then lies
        ' between the crown and the hit, so it joins the R_CL polygon and is left out of the R_FR
        ' one. The shib1 path goes to label 308, and a failed re-search again ends in the
        ' rejection at tagh.
        If tagMishe0 And tagMishe12 And Not tagMishe13 And tagMishe And Not tagMishe9b And Not tagMishe8 Then
            fileNo2 = FreeFile()
            FileOpen(fileNo2, masirs.masir1.Text & "_vol4.dat", OpenMode.Input)
            Do While Not EOF(fileNo2)
                Input(fileNo2, Be(1))
                Input(fileNo2, Be(2))
                Input(fileNo2, Be(3))
                Input(fileNo2, Be(4))
                Input(fileNo2, Be(5))
                Input(fileNo2, Be(6))
                Input(fileNo2, Be(7))
                Input(fileNo2, Be(8))
                Input(fileNo2, Be(9))
                Input(fileNo2, Be(10))
                Input(fileNo2, Be(11))
                Input(fileNo2, Be(12))
                Input(fileNo2, Be(13))
                Input(fileNo2, Be(14))
                Input(fileNo2, Be(15))
                Input(fileNo2, Be(16))
                Input(fileNo2, Be(17))
                Input(fileNo2, Be(18))
                Input(fileNo2, Be(19))
                Input(fileNo2, Be(20))
            Loop
            FileClose(fileNo2)
            If Be(12) = "shib2" Then Be(12) = "shib1"
            If Be(11) = "1" And Be(12) = "shib1" And ty2b <= dta33 - Val(Be(13)) Then
                fileNo = FreeFile()
                FileOpen(fileNo, masirs.masir1.Text & "_Shib.dat", OpenMode.Input)
                pB = Val(sectionkomaki.DG2.Rows(sectionkomaki.comboname.SelectedIndex).Cells(1).Value)
                Do While Not EOF(fileNo)
                    Input(fileNo, sb1)
                    Input(fileNo, sb2)
                    If pB >= Val(sb1) And pB <= Val(sb2) Then
                        FileClose(fileNo) : GoTo 308
                    End If
                Loop
                FileClose(fileNo)
            ElseIf Be(11) = "1" And Be(12) = "shib3" And ty2b <= dta44 Then
                fileNo = FreeFile()
                FileOpen(fileNo, masirs.masir1.Text & "_Shib.dat", OpenMode.Input)
                pB = Val(sectionkomaki.DG2.Rows(sectionkomaki.comboname.SelectedIndex).Cells(1).Value)
                Do While Not EOF(fileNo)
                    Input(fileNo, sb1)
                    Input(fileNo, sb2)
                    If pB >= Val(sb1) And pB <= Val(sb2) Then
                        If ty2b <= dta33 And ty2b >= dta33 - Val(Be(13)) Then
                            dta4 = dta2 + Val(Be(13) / (1 / Val(Be(14))))
                        ElseIf ty2b <= dta33 - Val(Be(13)) And ty2b >= dta33 - Val(Be(15)) Then
                            dta4 = dta2 + Val(Be(15) / (1 / Val(Be(16))))
                        ElseIf ty2b <= dta33 - Val(Be(15)) And ty2b >= dta33 - Val(Be(17)) Then
                            dta4 = dta2 + Val(Be(17) / (1 / Val(Be(18))))
                        ElseIf ty2b <= dta33 - Val(Be(17)) Then
                            dta4 = dta2 + Val(Be(17) / (1 / Val(Be(20))))
                        End If
                        tagMishe = False
                        rasmeghos1.TTRx.Text = "" : rasmeghos1.TTRy.Text = ""
                        N4 = 0
                        For N5 = 0 To JJ - 1
                            taghato(dta2, dta33, dta4, dta44, xc(N4), yc(N4), xc(N4 + 1), yc(N4 + 1))
                            tx2 = rasmeghos1.tx.Text
                            ty2 = rasmeghos1.ty.Text
                            tx2b = tx2
                            ty2b = ty2
                            If tx2b >= dta4 And tx2b <= xc(N4 + 1) And tx2b >= xc(N4) And tx2b > 0 Then J3 = N4 : tagMishe = True : FileClose(fileNo) : GoTo 68
                            N4 = N4 + 1
                        Next N5
                        If tx2b >= dta4 And tx2b > 0 Then J3 = N4 : tagMishe = True : FileClose(fileNo) : GoTo 68
                        FileClose(fileNo) : GoTo tagh
                    End If
                Loop
                FileClose(fileNo)
            End If
68:
            rasmeghos1.TTRx.Text = tx2b : rasmeghos1.TTRy.Text = ty2b
            u(N3) = tx0 : uu(N3) = ty0 : N3 = N3 + 1
            u(N3) = dujaA : uu(N3) = dujaB : N3 = N3 + 1
            u(N3) = otaghi : uu(N3) = uj : N3 = N3 + 1
            For N4 = 0 To J1
                u(N3) = xc(N4) : uu(N3) = yc(N4) : N3 = N3 + 1
            Next N4
            u(N3) = tx0 : uu(N3) = ty0
            yyy = 0
            For N5 = 1 To N3 - 2
                yyy = yyy + (u(N5) * uu(N5 + 1) - u(N5 + 1) * uu(N5)) / 2
            Next N5
            yyy = yyy + (u(N3 - 1) * uu(1) - u(1) * uu(N3 - 1)) / 2
            R_CL = yyy : R_CR = 0 : R_FL = 0 : Rasm3(u, uu, N3, True)
            For N3 = 1 To N3
                u(N3) = 0
                uu(N3) = 0
            Next N3
            N3 = 1
            u(N3) = tx2b : uu(N3) = ty2b : N3 = N3 + 1
            u(N3) = dta4 : uu(N3) = dta44 : N3 = N3 + 1
            u(N3) = dta2 : uu(N3) = dta33 : N3 = N3 + 1
            u(N3) = tx0 : uu(N3) = ty0 : N3 = N3 + 1
            If J1 = J3 Then
                u(N3) = tx2b : uu(N3) = ty2b
                yyy = 0
                For N5 = 1 To N3 - 2
                    yyy = yyy + (u(N5) * uu(N5 + 1) - u(N5 + 1) * uu(N5)) / 2
                Next N5
                yyy = yyy + (u(N3 - 1) * uu(1) - u(1) * uu(N3 - 1)) / 2
                R_CR = 0 : R_FL = 0 : R_FR = yyy : Rasm3(u, uu, N3, False)
            Else
                For N4 = J1 + 1 To J3
                    u(N3) = xc(N4) : uu(N3) = yc(N4) : N3 = N3 + 1
                Next N4
                u(N3) = tx2b : uu(N3) = ty2b
                yyy = 0
                For N5 = 1 To N3 - 2
                    yyy = yyy + (u(N5) * uu(N5 + 1) - u(N5 + 1) * uu(N5)) / 2
                Next N5
                yyy = yyy + (u(N3 - 1) * uu(1) - u(1) * uu(N3 - 1)) / 2
                R_CR = 0 : R_FL = 0 : R_FR = yyy : Rasm3(u, uu, N3, False)
            End If
            GoTo 9
        End If

        For N3 = 1 To N3
            u(N3) = 0
            uu(N3) = 0
        Next N3
        N3 = 1
        ' Handles a hit inside leg 3 with legs 1 and 2 missed and the crown at or below yc(0).
        ' When error1 is visible, its grid gets a row with the station name and a fixed message.
        ' The area from the leg-3 hit back to the crown and along ground points 0 to J2 goes to
        ' R_CR.
        If Not tagMishe0 And tagMishe13 And Not tagMishe And uj <= yc(0) Then
            If error1.Visible Then error1.DG1.Rows.Add() : error1.DG1.Rows(error1.DG1.RowCount - 1).Cells(0).Value = sectionkomaki.comboname.Text : error1.DG1.Rows(error1.DG1.RowCount - 1).Cells(1).Value = " مقطع اجرایی نمی باشد"
            u(N3) = tx2 : uu(N3) = ty2 : N3 = N3 + 1
            u(N3) = dta2 : uu(N3) = dta33 : N3 = N3 + 1
            u(N3) = dujaA : uu(N3) = dujaB : N3 = N3 + 1
            u(N3) = otaghi : uu(N3) = uj : N3 = N3 + 1
            For N4 = 0 To J2
                u(N3) = xc(N4) : uu(N3) = yc(N4) : N3 = N3 + 1
            Next N4
            u(N3) = tx2 : uu(N3) = ty2
            yyy = 0
            For N5 = 1 To N3 - 2
                yyy = yyy + (u(N5) * uu(N5 + 1) - u(N5 + 1) * uu(N5)) / 2
            Next N5
            yyy = yyy + (u(N3 - 1) * uu(1) - u(1) * uu(N3 - 1)) / 2
            R_CL = 0 : R_CR = yyy : R_FL = 0 : R_FR = 0 : Rasm3(u, uu, N3, True)
            GoTo 9
        End If

        For N3 = 1 To N3
            u(N3) = 0
            uu(N3) = 0
        Next N3
        N3 = 1
        ' Builds the same polygon when the crown is at or above yc(0) and leg 5 has no hit, but
        ' stores it in R_FR. When uj equals yc(0), the block above is reached first and wins.
        If Not tagMishe0 And tagMishe13 And Not tagMishe And Not tagMishe8 And uj >= yc(0) Then
            If error1.Visible Then error1.DG1.Rows.Add() : error1.DG1.Rows(error1.DG1.RowCount - 1).Cells(0).Value = sectionkomaki.comboname.Text : error1.DG1.Rows(error1.DG1.RowCount - 1).Cells(1).Value = " مقطع اجرایی نمی باشد"
            u(N3) = tx2 : uu(N3) = ty2 : N3 = N3 + 1
            u(N3) = dta2 : uu(N3) = dta33 : N3 = N3 + 1
            u(N3) = dujaA : uu(N3) = dujaB : N3 = N3 + 1
            u(N3) = otaghi : uu(N3) = uj : N3 = N3 + 1
            For N4 = 0 To J2
                u(N3) = xc(N4) : uu(N3) = yc(N4) : N3 = N3 + 1
            Next N4
            u(N3) = tx2 : uu(N3) = ty2
            yyy = 0
            For N5 = 1 To N3 - 2
                yyy = yyy + (u(N5) * uu(N5 + 1) - u(N5 + 1) * uu(N5)) / 2
            Next N5
            yyy = yyy + (u(N3 - 1) * uu(1) - u(1) * uu(N3 - 1)) / 2
            R_CL = 0 : R_CR = 0 : R_FL = 0 : R_FR = yyy : Rasm3(u, uu, N3, False)
            GoTo 9
        End If

        For N3 = 1 To N3
            u(N3) = 0
            uu(N3) = 0
        Next N3
        N3 = 1
        ' Handles a result beyond dta4 on leg 3 with legs 1 and 2 missed and the crown at or above
        ' yc(0). The same _vol4.dat and _Shib.dat choice applies, with label 275 as the shib1
        ' target and label 103 as the plain polygon. A failed re-search returns to tagh, where the
        ' remaining flags pick the block.
        If Not tagMishe0 And Not tagMishe13 And tagMishe And uj >= yc(0) Then
            fileNo2 = FreeFile()
            FileOpen(fileNo2, masirs.masir1.Text & "_vol4.dat", OpenMode.Input)
            Do While Not EOF(fileNo2)
                Input(fileNo2, Be(1))
                Input(fileNo2, Be(2))
                Input(fileNo2, Be(3))
                Input(fileNo2, Be(4))
                Input(fileNo2, Be(5))
                Input(fileNo2, Be(6))
                Input(fileNo2, Be(7))
                Input(fileNo2, Be(8))
                Input(fileNo2, Be(9))
                Input(fileNo2, Be(10))
                Input(fileNo2, Be(11))
                Input(fileNo2, Be(12))
                Input(fileNo2, Be(13))
                Input(fileNo2, Be(14))
                Input(fileNo2, Be(15))
                Input(fileNo2, Be(16))
                Input(fileNo2, Be(17))
                Input(fileNo2, Be(18))
                Input(fileNo2, Be(19))
                Input(fileNo2, Be(20))
            Loop
            FileClose(fileNo2)
            If Be(12) = "shib2" Then Be(12) = "shib1"
            If Be(11) = "1" And Be(12) = "shib1" And ty2b <= dta33 - Val(Be(13)) Then
                fileNo = FreeFile()
                FileOpen(fileNo, masirs.masir1.Text & "_Shib.dat", OpenMode.Input)
                pB = Val(sectionkomaki.DG2.Rows(sectionkomaki.comboname.SelectedIndex).Cells(1).Value)
                Do While Not EOF(fileNo)
                    Input(fileNo, sb1)
                    Input(fileNo, sb2)
                    If pB >= Val(sb1) And pB <= Val(sb2) Then
                        FileClose(fileNo) : GoTo 275
                    End If
                Loop
                FileClose(fileNo)
            ElseIf Be(11) = "1" And Be(12) = "shib3" And ty2b <= dta44 Then
                fileNo = FreeFile()
                FileOpen(fileNo, masirs.masir1.Text & "_Shib.dat", OpenMode.Input)
                pB = Val(sectionkomaki.DG2.Rows(sectionkomaki.comboname.SelectedIndex).Cells(1).Value)
                Do While Not EOF(fileNo)
                    Input(fileNo, sb1)
                    Input(fileNo, sb2)
                    If pB >= Val(sb1) And pB <= Val(sb2) Then
                        If ty2b <= dta33 And ty2b >= dta33 - Val(Be(13)) Then
                            dta4 = dta2 + Val(Be(13) / (1 / Val(Be(14))))
                        ElseIf ty2b <= dta33 - Val(Be(13)) And ty2b >= dta33 - Val(Be(15)) Then
                            dta4 = dta2 + Val(Be(15) / (1 / Val(Be(16))))
                        ElseIf ty2b <= dta33 - Val(Be(15)) And ty2b >= dta33 - Val(Be(17)) Then
                            dta4 = dta2 + Val(Be(17) / (1 / Val(Be(18))))
                        ElseIf ty2b <= dta33 - Val(Be(17)) Then
                            dta4 = dta2 + Val(Be(17) / (1 / Val(Be(20))))
                        End If
                        tagMishe = False
                        rasmeghos1.TTRx.Text = "" : rasmeghos1.TTRy.Text = ""
                        N4 = 0
                        For N5 = 0 To JJ - 1
                            taghato(dta2, dta33, dta4, dta44, xc(N4), yc(N4), xc(N4 + 1), yc(N4 + 1))
                            tx2 = rasmeghos1.tx.Text
                            ty2 = rasmeghos1.ty.Text
                            tx2b = tx2
                            ty2b = ty2
                            If tx2b >= dta4 And tx2b <= xc(N4 + 1) And tx2b >= xc(N4) And tx2b > 0 Then J3 = N4 : tagMishe = True : FileClose(fileNo) : GoTo 103
                            N4 = N4 + 1
                        Next N5
                        If tx2b >= dta4 And tx2b > 0 Then J3 = N4 : tagMishe = True : FileClose(fileNo) : GoTo 103
                        FileClose(fileNo) : GoTo tagh
                    End If
                Loop
                FileClose(fileNo)
            End If
103:
            rasmeghos1.TTRx.Text = tx2b : rasmeghos1.TTRy.Text = ty2b
            ' The polygon runs from the leg-3 result back along legs 3, 2 and 1 to the crown and
            ' along ground points 0 to J3, and its area goes to R_FR.
            u(N3) = tx2b : uu(N3) = ty2b : N3 = N3 + 1
            u(N3) = dta4 : uu(N3) = dta44 : N3 = N3 + 1
            u(N3) = dta2 : uu(N3) = dta33 : N3 = N3 + 1
            u(N3) = dujaA : uu(N3) = dujaB : N3 = N3 + 1
            u(N3) = otaghi : uu(N3) = uj : N3 = N3 + 1
            For N4 = 0 To J3
                u(N3) = xc(N4) : uu(N3) = yc(N4) : N3 = N3 + 1
            Next N4
            u(N3) = tx2b : uu(N3) = ty2b
            yyy = 0
            For N5 = 1 To N3 - 2
                yyy = yyy + (u(N5) * uu(N5 + 1) - u(N5 + 1) * uu(N5)) / 2
            Next N5
            yyy = yyy + (u(N3 - 1) * uu(1) - u(1) * uu(N3 - 1)) / 2
            R_CL = 0 : R_CR = 0 : R_FL = 0 : R_FR = yyy : Rasm3(u, uu, N3, False)
            GoTo 9
        End If

        For N3 = 1 To N3
            u(N3) = 0
            uu(N3) = 0
        Next N3
        N3 = 1
        ' Handles hits on leg 1, inside leg 3 and on leg 5. TTRx and TTRy show the leg-5 hit, but
        ' the areas are taken only up to the leg-3 hit: R_CL from the crown to the leg-1 hit, and
        ' R_FR from the leg-1 hit to the leg-3 hit.
        If tagMishe0 And Not tagMishe12 And tagMishe13 And Not tagMishe And Not tagMishe9b And tagMishe8 Then
            rasmeghos1.TTRx.Text = tx4 : rasmeghos1.TTRy.Text = ty4
            u(N3) = tx0 : uu(N3) = ty0 : N3 = N3 + 1
            u(N3) = otaghi : uu(N3) = uj : N3 = N3 + 1
            For N4 = 0 To J1
                u(N3) = xc(N4) : uu(N3) = yc(N4) : N3 = N3 + 1
            Next N4
            u(N3) = tx0 : uu(N3) = ty0
            yyy = 0
            For N5 = 1 To N3 - 2
                yyy = yyy + (u(N5) * uu(N5 + 1) - u(N5 + 1) * uu(N5)) / 2
            Next N5
            yyy = yyy + (u(N3 - 1) * uu(1) - u(1) * uu(N3 - 1)) / 2
            R_CL = yyy : R_CR = 0 : R_FL = 0 : Rasm3(u, uu, N3, True)
            For N3 = 1 To N3
                u(N3) = 0
                uu(N3) = 0
            Next N3
            N3 = 1
            u(N3) = tx2 : uu(N3) = ty2 : N3 = N3 + 1
            u(N3) = dta2 : uu(N3) = dta33 : N3 = N3 + 1
            u(N3) = dujaA : uu(N3) = dujaB : N3 = N3 + 1
            u(N3) = tx0 : uu(N3) = ty0 : N3 = N3 + 1
            ' J1 = J2 means both hits lie on one ground segment, so the ring closes without
            ' profile points; otherwise points J1 + 1 to J2 are added between the two hits.
            If J1 = J2 Then
                u(N3) = tx2 : uu(N3) = ty2
                yyy = 0
                For N5 = 1 To N3 - 2
                    yyy = yyy + (u(N5) * uu(N5 + 1) - u(N5 + 1) * uu(N5)) / 2
                Next N5
                yyy = yyy + (u(N3 - 1) * uu(1) - u(1) * uu(N3 - 1)) / 2
                R_CR = 0 : R_FL = 0 : R_FR = yyy : Rasm3(u, uu, N3, False)
            Else
                For N4 = J1 + 1 To J2
                    u(N3) = xc(N4) : uu(N3) = yc(N4) : N3 = N3 + 1
                Next N4
                u(N3) = tx2 : uu(N3) = ty2
                yyy = 0
                For N5 = 1 To N3 - 2
                    yyy = yyy + (u(N5) * uu(N5 + 1) - u(N5 + 1) * uu(N5)) / 2
                Next N5
                yyy = yyy + (u(N3 - 1) * uu(1) - u(1) * uu(N3 - 1)) / 2
                R_CR = 0 : R_FL = 0 : R_FR = yyy : Rasm3(u, uu, N3, False)
            End If
            GoTo 9
        End If

        For N3 = 1 To N3
            u(N3) = 0
            uu(N3) = 0
        Next N3
        N3 = 1
        ' Leg-2 variant of the block above: dujaA moves into the R_CL polygon, and the R_FR
        ' polygon goes from the leg-3 hit through dta2 straight to the leg-2 hit.
        If tagMishe0 And tagMishe12 And tagMishe13 And Not tagMishe And Not tagMishe9b And tagMishe8 Then
            rasmeghos1.TTRx.Text = tx4 : rasmeghos1.TTRy.Text = ty4
            u(N3) = tx0 : uu(N3) = ty0 : N3 = N3 + 1
            u(N3) = dujaA : uu(N3) = dujaB : N3 = N3 + 1
            u(N3) = otaghi : uu(N3) = uj : N3 = N3 + 1
            For N4 = 0 To J1
                u(N3) = xc(N4) : uu(N3) = yc(N4) : N3 = N3 + 1
            Next N4
            u(N3) = tx0 : uu(N3) = ty0
            yyy = 0
            For N5 = 1 To N3 - 2
                yyy = yyy + (u(N5) * uu(N5 + 1) - u(N5 + 1) * uu(N5)) / 2
            Next N5
            yyy = yyy + (u(N3 - 1) * uu(1) - u(1) * uu(N3 - 1)) / 2
            R_CL = yyy : R_CR = 0 : R_FL = 0 : Rasm3(u, uu, N3, True)
            For N3 = 1 To N3
                u(N3) = 0
                uu(N3) = 0
            Next N3
            N3 = 1
            u(N3) = tx2 : uu(N3) = ty2 : N3 = N3 + 1
            u(N3) = dta2 : uu(N3) = dta33 : N3 = N3 + 1
            u(N3) = tx0 : uu(N3) = ty0 : N3 = N3 + 1
            If J1 = J2 Then
                u(N3) = tx2 : uu(N3) = ty2
                yyy = 0
                For N5 = 1 To N3 - 2
                    yyy = yyy + (u(N5) * uu(N5 + 1) - u(N5 + 1) * uu(N5)) / 2
                Next N5
                yyy = yyy + (u(N3 - 1) * uu(1) - u(1) * uu(N3 - 1)) / 2
                R_CR = 0 : R_FL = 0 : R_FR = yyy : Rasm3(u, uu, N3, False)
            Else
                For N4 = J1 + 1 To J2
                    u(N3) = xc(N4) : uu(N3) = yc(N4) : N3 = N3 + 1
                Next N4
                u(N3) = tx2 : uu(N3) = ty2
                yyy = 0
                For N5 = 1 To N3 - 2
                    yyy = yyy + (u(N5) * uu(N5 + 1) - u(N5 + 1) * uu(N5)) / 2
                Next N5
                yyy = yyy + (u(N3 - 1) * uu(1) - u(1) * uu(N3 - 1)) / 2
                R_CR = 0 : R_FL = 0 : R_FR = yyy : Rasm3(u, uu, N3, False)
            End If
            GoTo 9
        End If

        For N3 = 1 To N3
            u(N3) = 0
            uu(N3) = 0
        Next N3
        N3 = 1
        ' Handles hits on leg 1, inside leg 3 and on leg 4. The polygons are the same as for the
        ' leg-5 combination; only TTRx and TTRy show the leg-4 hit instead.
        If tagMishe0 And Not tagMishe12 And tagMishe13 And Not tagMishe And tagMishe9b And Not tagMishe8 Then
            rasmeghos1.TTRx.Text = tx3 : rasmeghos1.TTRy.Text = ty3
            u(N3) = tx0 : uu(N3) = ty0 : N3 = N3 + 1
            u(N3) = otaghi : uu(N3) = uj : N3 = N3 + 1
            For N4 = 0 To J1
                u(N3) = xc(N4) : uu(N3) = yc(N4) : N3 = N3 + 1
            Next N4
            u(N3) = tx0 : uu(N3) = ty0
            yyy = 0
            For N5 = 1 To N3 - 2
                yyy = yyy + (u(N5) * uu(N5 + 1) - u(N5 + 1) * uu(N5)) / 2
            Next N5
            yyy = yyy + (u(N3 - 1) * uu(1) - u(1) * uu(N3 - 1)) / 2
            R_CL = yyy : R_CR = 0 : R_FL = 0 : Rasm3(u, uu, N3, True)
            For N3 = 1 To N3
                u(N3) = 0
                uu(N3) = 0
            Next N3
            N3 = 1
            u(N3) = tx2 : uu(N3) = ty2 : N3 = N3 + 1
            u(N3) = dta2 : uu(N3) = dta33 : N3 = N3 + 1
            u(N3) = dujaA : uu(N3) = dujaB : N3 = N3 + 1
            u(N3) = tx0 : uu(N3) = ty0 : N3 = N3 + 1
            If J1 = J2 Then
                u(N3) = tx2 : uu(N3) = ty2
                yyy = 0
                For N5 = 1 To N3 - 2
                    yyy = yyy + (u(N5) * uu(N5 + 1) - u(N5 + 1) * uu(N5)) / 2
                Next N5
                yyy = yyy + (u(N3 - 1) * uu(1) - u(1) * uu(N3 - 1)) / 2
                R_CR = 0 : R_FL = 0 : R_FR = yyy : Rasm3(u, uu, N3, False)
            Else
                For N4 = J1 + 1 To J2
                    u(N3) = xc(N4) : uu(N3) = yc(N4) : N3 = N3 + 1
                Next N4
                u(N3) = tx2 : uu(N3) = ty2
                yyy = 0
                For N5 = 1 To N3 - 2
                    yyy = yyy + (u(N5) * uu(N5 + 1) - u(N5 + 1) * uu(N5)) / 2
                Next N5
                yyy = yyy + (u(N3 - 1) * uu(1) - u(1) * uu(N3 - 1)) / 2
                R_CR = 0 : R_FL = 0 : R_FR = yyy : Rasm3(u, uu, N3, False)
            End If
            GoTo 9
        End If

        For N3 = 1 To N3
            u(N3) = 0
            uu(N3) = 0
        Next N3
        N3 = 1
        ' Leg-2 variant of the leg-4 combination, with dujaA placed as in the other leg-2 blocks.
        If tagMishe0 And tagMishe12 And tagMishe13 And Not tagMishe And tagMishe9b And Not tagMishe8 Then
            rasmeghos1.TTRx.Text = tx3 : rasmeghos1.TTRy.Text = ty3
            u(N3) = tx0 : uu(N3) = ty0 : N3 = N3 + 1
            u(N3) = dujaA : uu(N3) = dujaB : N3 = N3 + 1
            u(N3) = otaghi : uu(N3) = uj : N3 = N3 + 1
            For N4 = 0 To J1
                u(N3) = xc(N4) : uu(N3) = yc(N4) : N3 = N3 + 1
            Next N4
            u(N3) = tx0 : uu(N3) = ty0
            yyy = 0
            For N5 = 1 To N3 - 2
                yyy = yyy + (u(N5) * uu(N5 + 1) - u(N5 + 1) * uu(N5)) / 2
            Next N5
            yyy = yyy + (u(N3 - 1) * uu(1) - u(1) * uu(N3 - 1)) / 2
            R_CL = yyy : R_CR = 0 : R_FL = 0 : Rasm3(u, uu, N3, True)
            For N3 = 1 To N3
                u(N3) = 0
                uu(N3) = 0
            Next N3
            N3 = 1
            u(N3) = tx2 : uu(N3) = ty2 : N3 = N3 + 1
            u(N3) = dta2 : uu(N3) = dta33 : N3 = N3 + 1
            u(N3) = tx0 : uu(N3) = ty0 : N3 = N3 + 1
            If J1 = J2 Then
                u(N3) = tx2 : uu(N3) = ty2
                yyy = 0
                For N5 = 1 To N3 - 2
                    yyy = yyy + (u(N5) * uu(N5 + 1) - u(N5 + 1) * uu(N5)) / 2
                Next N5
                yyy = yyy + (u(N3 - 1) * uu(1) - u(1) * uu(N3 - 1)) / 2
                R_CR = 0 : R_FL = 0 : R_FR = yyy : Rasm3(u, uu, N3, False)
            Else
                For N4 = J1 + 1 To J2
                    u(N3) = xc(N4) : uu(N3) = yc(N4) : N3 = N3 + 1
                Next N4
                u(N3) = tx2 : uu(N3) = ty2
                yyy = 0
                For N5 = 1 To N3 - 2
                    yyy = yyy + (u(N5) * uu(N5 + 1) - u(N5 + 1) * uu(N5)) / 2
                Next N5
                yyy = yyy + (u(N3 - 1) * uu(1) - u(1) * uu(N3 - 1)) / 2
                R_CR = 0 : R_FL = 0 : R_FR = yyy : Rasm3(u, uu, N3, False)
            End If
            GoTo 9
        End If

        For N3 = 1 To N3
            u(N3) = 0
            uu(N3) = 0
        Next N3
        N3 = 1
        ' Handles hits inside leg 3 and on leg 4 with legs 1 and 2 missed. R_FL takes the area
        ' from the leg-3 hit back to the crown and along ground points 0 to J2; R_CR takes the
        ' area between the leg-3 and leg-4 hits, closed through dta4.
        If Not tagMishe0 And tagMishe13 And Not tagMishe And tagMishe9b And Not tagMishe8 Then
            rasmeghos1.TTRx.Text = tx3 : rasmeghos1.TTRy.Text = ty3
            u(N3) = tx2 : uu(N3) = ty2 : N3 = N3 + 1
            u(N3) = dta2 : uu(N3) = dta33 : N3 = N3 + 1
            u(N3) = dujaA : uu(N3) = dujaB : N3 = N3 + 1
            u(N3) = otaghi : uu(N3) = uj : N3 = N3 + 1
            For N4 = 0 To J2
                u(N3) = xc(N4) : uu(N3) = yc(N4) : N3 = N3 + 1
            Next N4
            u(N3) = tx2 : uu(N3) = ty2
            yyy = 0
            For N5 = 1 To N3 - 2
                yyy = yyy + (u(N5) * uu(N5 + 1) - u(N5 + 1) * uu(N5)) / 2
            Next N5
            yyy = yyy + (u(N3 - 1) * uu(1) - u(1) * uu(N3 - 1)) / 2
            R_CL = 0 : R_FL = yyy : R_FR = 0 : Rasm3(u, uu, N3, False)
            For N3 = 1 To N3
                u(N3) = 0
                uu(N3) = 0
            Next N3
            N3 = 1
            u(N3) = tx3 : uu(N3) = ty3 : N3 = N3 + 1
            u(N3) = dta4 : uu(N3) = dta44 : N3 = N3 + 1
            u(N3) = tx2 : uu(N3) = ty2 : N3 = N3 + 1
            ' When J2 = J4, the ring is just the two hits and dta4; otherwise ground points J2 + 1
            ' to J4 follow the leg-3 hit.
            If J2 = J4 Then
                u(N3) = tx3 : uu(N3) = ty3
                yyy = 0
                For N5 = 1 To N3 - 2
                    yyy = yyy + (u(N5) * uu(N5 + 1) - u(N5 + 1) * uu(N5)) / 2
                Next N5
                yyy = yyy + (u(N3 - 1) * uu(1) - u(1) * uu(N3 - 1)) / 2
                R_CL = 0 : R_CR = yyy : R_FR = 0 : Rasm3(u, uu, N3, True)
            Else
                For N4 = J2 + 1 To J4
                    u(N3) = xc(N4) : uu(N3) = yc(N4) : N3 = N3 + 1
                Next N4
                u(N3) = tx3 : uu(N3) = ty3
                yyy = 0
                For N5 = 1 To N3 - 2
                    yyy = yyy + (u(N5) * uu(N5 + 1) - u(N5 + 1) * uu(N5)) / 2
                Next N5
                yyy = yyy + (u(N3 - 1) * uu(1) - u(1) * uu(N3 - 1)) / 2
                R_CL = 0 : R_CR = yyy : R_FR = 0 : Rasm3(u, uu, N3, True)
            End If
            GoTo 9
        End If

        For N3 = 1 To N3
            u(N3) = 0
            uu(N3) = 0
        Next N3
        N3 = 1
        ' Uses the same split with the outer hit on leg 5. The R_CR polygon runs from the leg-5
        ' hit through dta5 and dta4 to the leg-3 hit and back along ground points J2 + 1 to J5.
        If Not tagMishe0 And tagMishe13 And Not tagMishe And Not tagMishe9b And tagMishe8 Then
            rasmeghos1.TTRx.Text = tx4 : rasmeghos1.TTRy.Text = ty4
            u(N3) = tx2 : uu(N3) = ty2 : N3 = N3 + 1
            u(N3) = dta2 : uu(N3) = dta33 : N3 = N3 + 1
            u(N3) = dujaA : uu(N3) = dujaB : N3 = N3 + 1
            u(N3) = otaghi : uu(N3) = uj : N3 = N3 + 1
            For N4 = 0 To J2
                u(N3) = xc(N4) : uu(N3) = yc(N4) : N3 = N3 + 1
            Next N4
            u(N3) = tx2 : uu(N3) = ty2
            yyy = 0
            For N5 = 1 To N3 - 2
                yyy = yyy + (u(N5) * uu(N5 + 1) - u(N5 + 1) * uu(N5)) / 2
            Next N5
            yyy = yyy + (u(N3 - 1) * uu(1) - u(1) * uu(N3 - 1)) / 2
            R_CL = 0 : R_FL = yyy : R_FR = 0 : Rasm3(u, uu, N3, False)
            For N3 = 1 To N3
                u(N3) = 0
                uu(N3) = 0
            Next N3
            N3 = 1
            u(N3) = tx4 : uu(N3) = ty4 : N3 = N3 + 1
            u(N3) = dta5 : uu(N3) = da : N3 = N3 + 1
            u(N3) = dta4 : uu(N3) = dta44 : N3 = N3 + 1
            u(N3) = tx2 : uu(N3) = ty2 : N3 = N3 + 1
            If J2 = J5 Then
                u(N3) = tx4 : uu(N3) = ty4
                yyy = 0
                For N5 = 1 To N3 - 2
                    yyy = yyy + (u(N5) * uu(N5 + 1) - u(N5 + 1) * uu(N5)) / 2
                Next N5
                yyy = yyy + (u(N3 - 1) * uu(1) - u(1) * uu(N3 - 1)) / 2
                R_CL = 0 : R_CR = yyy : R_FR = 0 : Rasm3(u, uu, N3, True)
            Else
                For N4 = J2 + 1 To J5
                    u(N3) = xc(N4) : uu(N3) = yc(N4) : N3 = N3 + 1
                Next N4
                u(N3) = tx4 : uu(N3) = ty4
                yyy = 0
                For N5 = 1 To N3 - 2
                    yyy = yyy + (u(N5) * uu(N5 + 1) - u(N5 + 1) * uu(N5)) / 2
                Next N5
                yyy = yyy + (u(N3 - 1) * uu(1) - u(1) * uu(N3 - 1)) / 2
                R_CL = 0 : R_CR = yyy : R_FR = 0 : Rasm3(u, uu, N3, True)
            End If
            GoTo 9
        End If

        For N3 = 1 To N3
            u(N3) = 0
            uu(N3) = 0
        Next N3
        N3 = 1
        ' Handles hits on leg 1 and leg 5 only. R_FL is the crown-to-leg-1 area, and R_CR is the
        ' area from the leg-1 hit along the whole design to the leg-5 hit. A _vol4.dat record that
        ' passes the berm test, for a station in a _Berm.dat range, sends control to label 241
        ' instead.
        If tagMishe0 And Not tagMishe12 And Not tagMishe13 And Not tagMishe And Not tagMishe9b And tagMishe8 Then
            rasmeghos1.TTRx.Text = tx4 : rasmeghos1.TTRy.Text = ty4
            fileNo2 = FreeFile()
            FileOpen(fileNo2, masirs.masir1.Text & "_vol4.dat", OpenMode.Input)
            Do While Not EOF(fileNo2)
                Input(fileNo2, Be(1))
                Input(fileNo2, Be(2))
                Input(fileNo2, Be(3))
                Input(fileNo2, Be(4))
                Input(fileNo2, Be(5))
                Input(fileNo2, Be(6))
                Input(fileNo2, Be(7))
                Input(fileNo2, Be(8))
                Input(fileNo2, Be(9))
                Input(fileNo2, Be(10))
                Input(fileNo2, Be(11))
                Input(fileNo2, Be(12))
                Input(fileNo2, Be(13))
                Input(fileNo2, Be(14))
                Input(fileNo2, Be(15))
                Input(fileNo2, Be(16))
                Input(fileNo2, Be(17))
                Input(fileNo2, Be(18))
                Input(fileNo2, Be(19))
                Input(fileNo2, Be(20))
                If Be(1) = "1" And ty4 > da + Val(Be(4)) Then
                    FileClose(fileNo2)
                    fileNo = FreeFile()
                    FileOpen(fileNo, masirs.masir1.Text & "_Berm.dat", OpenMode.Input)
                    pB = Val(sectionkomaki.DG2.Rows(sectionkomaki.comboname.SelectedIndex).Cells(1).Value)
                    Do While Not EOF(fileNo)
                        Input(fileNo, sb1)
                        Input(fileNo, sb2)
                        If pB >= Val(sb1) And pB <= Val(sb2) Then
                            FileClose(fileNo) : GoTo 241
                        End If
                    Loop
                    FileClose(fileNo)
                    GoTo 198
                End If
            Loop
            FileClose(fileNo2)
198:
            ' The crown-to-leg-1 ring is built as in the other leg-1 blocks, but here its area
            ' goes to R_FL and it is drawn with False.
            u(N3) = tx0 : uu(N3) = ty0 : N3 = N3 + 1
            u(N3) = otaghi : uu(N3) = uj : N3 = N3 + 1
            For N4 = 0 To J1
                u(N3) = xc(N4) : uu(N3) = yc(N4) : N3 = N3 + 1
            Next N4
            u(N3) = tx0 : uu(N3) = ty0
            yyy = 0
            For N5 = 1 To N3 - 2
                yyy = yyy + (u(N5) * uu(N5 + 1) - u(N5 + 1) * uu(N5)) / 2
            Next N5
            yyy = yyy + (u(N3 - 1) * uu(1) - u(1) * uu(N3 - 1)) / 2
            R_CL = 0 : R_FL = yyy : R_FR = 0 : Rasm3(u, uu, N3, False)
            For N3 = 1 To N3
                u(N3) = 0
                uu(N3) = 0
            Next N3
            N3 = 1
            ' The outer ring starts at the leg-5 hit, walks the design back through dta5, dta4,
            ' dta2 and dujaA to the leg-1 hit, and then adds any ground points from J1 + 1 to J5.
            u(N3) = tx4 : uu(N3) = ty4 : N3 = N3 + 1
            u(N3) = dta5 : uu(N3) = da : N3 = N3 + 1
            u(N3) = dta4 : uu(N3) = dta44 : N3 = N3 + 1
            u(N3) = dta2 : uu(N3) = dta33 : N3 = N3 + 1
            u(N3) = dujaA : uu(N3) = dujaB : N3 = N3 + 1
            u(N3) = tx0 : uu(N3) = ty0 : N3 = N3 + 1
            If J1 = J5 Then
                u(N3) = tx4 : uu(N3) = ty4
                yyy = 0
                For N5 = 1 To N3 - 2
                    yyy = yyy + (u(N5) * uu(N5 + 1) - u(N5 + 1) * uu(N5)) / 2
                Next N5
                yyy = yyy + (u(N3 - 1) * uu(1) - u(1) * uu(N3 - 1)) / 2
                R_CL = 0 : R_CR = yyy : R_FR = 0 : Rasm3(u, uu, N3, True)
            Else
                For N4 = J1 + 1 To J5
                    u(N3) = xc(N4) : uu(N3) = yc(N4) : N3 = N3 + 1
                Next N4
                u(N3) = tx4 : uu(N3) = ty2
                yyy = 0
                For N5 = 1 To N3 - 2
                    yyy = yyy + (u(N5) * uu(N5 + 1) - u(N5 + 1) * uu(N5)) / 2
                Next N5
                yyy = yyy + (u(N3 - 1) * uu(1) - u(1) * uu(N3 - 1)) / 2
                R_CL = 0 : R_CR = yyy : R_FR = 0 : Rasm3(u, uu, N3, True)
            End If
            GoTo 9
        End If

        For N3 = 1 To N3
            u(N3) = 0
            uu(N3) = 0
        Next N3
        N3 = 1
        ' Leg-2 variant: berm stations go to label 258 and others to label 217. The R_CR polygon
        ' omits dujaA, because the leg-2 hit already lies past it.
        If tagMishe0 And tagMishe12 And Not tagMishe13 And Not tagMishe And Not tagMishe9b And tagMishe8 Then
            rasmeghos1.TTRx.Text = tx4 : rasmeghos1.TTRy.Text = ty4
            fileNo2 = FreeFile()
            FileOpen(fileNo2, masirs.masir1.Text & "_vol4.dat", OpenMode.Input)
            Do While Not EOF(fileNo2)
                Input(fileNo2, Be(1))
                Input(fileNo2, Be(2))
                Input(fileNo2, Be(3))
                Input(fileNo2, Be(4))
                Input(fileNo2, Be(5))
                Input(fileNo2, Be(6))
                Input(fileNo2, Be(7))
                Input(fileNo2, Be(8))
                Input(fileNo2, Be(9))
                Input(fileNo2, Be(10))
                Input(fileNo2, Be(11))
                Input(fileNo2, Be(12))
                Input(fileNo2, Be(13))
                Input(fileNo2, Be(14))
                Input(fileNo2, Be(15))
                Input(fileNo2, Be(16))
                Input(fileNo2, Be(17))
                Input(fileNo2, Be(18))
                Input(fileNo2, Be(19))
                Input(fileNo2, Be(20))
                If Be(1) = "1" And ty4 > da + Val(Be(4)) Then
                    FileClose(fileNo2)
                    fileNo = FreeFile()
                    FileOpen(fileNo, masirs.masir1.Text & "_Berm.dat", OpenMode.Input)
                    pB = Val(sectionkomaki.DG2.Rows(sectionkomaki.comboname.SelectedIndex).Cells(1).Value)
                    Do While Not EOF(fileNo)
                        Input(fileNo, sb1)
                        Input(fileNo, sb2)
                        If pB >= Val(sb1) And pB <= Val(sb2) Then
                            FileClose(fileNo) : GoTo 258
                        End If
                    Loop
                    FileClose(fileNo)
                    GoTo 217
                End If
            Loop
            FileClose(fileNo2)
217:
            u(N3) = tx0 : uu(N3) = ty0 : N3 = N3 + 1
            u(N3) = dujaA : uu(N3) = dujaB : N3 = N3 + 1
            u(N3) = otaghi : uu(N3) = uj : N3 = N3 + 1
            For N4 = 0 To J1
                u(N3) = xc(N4) : uu(N3) = yc(N4) : N3 = N3 + 1
            Next N4
            u(N3) = tx0 : uu(N3) = ty0
            yyy = 0
            For N5 = 1 To N3 - 2
                yyy = yyy + (u(N5) * uu(N5 + 1) - u(N5 + 1) * uu(N5)) / 2
            Next N5
            yyy = yyy + (u(N3 - 1) * uu(1) - u(1) * uu(N3 - 1)) / 2
            R_CL = 0 : R_FL = yyy : R_FR = 0 : Rasm3(u, uu, N3, False)
            For N3 = 1 To N3
                u(N3) = 0
                uu(N3) = 0
            Next N3
            N3 = 1
            u(N3) = tx4 : uu(N3) = ty4 : N3 = N3 + 1
            u(N3) = dta5 : uu(N3) = da : N3 = N3 + 1
            u(N3) = dta4 : uu(N3) = dta44 : N3 = N3 + 1
            u(N3) = dta2 : uu(N3) = dta33 : N3 = N3 + 1
            u(N3) = tx0 : uu(N3) = ty0 : N3 = N3 + 1
            If J1 = J5 Then
                u(N3) = tx4 : uu(N3) = ty4
                yyy = 0
                For N5 = 1 To N3 - 2
                    yyy = yyy + (u(N5) * uu(N5 + 1) - u(N5 + 1) * uu(N5)) / 2
                Next N5
                yyy = yyy + (u(N3 - 1) * uu(1) - u(1) * uu(N3 - 1)) / 2
                R_CL = 0 : R_CR = yyy : R_FR = 0 : Rasm3(u, uu, N3, True)
            Else
                For N4 = J1 + 1 To J5
                    u(N3) = xc(N4) : uu(N3) = yc(N4) : N3 = N3 + 1
                Next N4
                u(N3) = tx4 : uu(N3) = ty2
                yyy = 0
                For N5 = 1 To N3 - 2
                    yyy = yyy + (u(N5) * uu(N5 + 1) - u(N5 + 1) * uu(N5)) / 2
                Next N5
                yyy = yyy + (u(N3 - 1) * uu(1) - u(1) * uu(N3 - 1)) / 2
                R_CL = 0 : R_CR = yyy : R_FR = 0 : Rasm3(u, uu, N3, True)
            End If
            GoTo 9
        End If
        ' No block matched the flags, so control goes to the fallback at label 327.
        GoTo 327

230:
        For N3 = 1 To N3
            u(N3) = 0
            uu(N3) = 0
        Next N3
        N3 = 1
        ' Berm geometry comes from the chosen _vol4.dat record. bermS is 1/Be(7), so bermRun =
        ' bermH * Be(7). The first berm starts Be(4) above da, at a run of Be(4) * Be(3) beyond
        ' dta5. Example: Be(3) 1.5, Be(4) 6, Be(5) 2, Be(6) 6 and Be(7) 1 put it at (dta5 + 9, da
        ' + 6); each step then runs 2 level and rises 6 over 6.
        bermS = 1 / Val(Be(7))
        bermW = Val(Be(5))
        bermH = Val(Be(6))
        bermRun = bermH / bermS
        bermX = dta5 + Val(Be(4)) / (1 / Val(Be(3)))
        bermY = da + Val(Be(4))
        u(N3) = dta5 : uu(N3) = da : N3 = N3 + 1
        u(N3) = bermX : uu(N3) = bermY : N3 = N3 + 1
        ' Each pass adds a level step bermW wide and intersects the next slope with the ground
        ' between xc(J5) and the leg-5 hit. stepX0 repeats the vertex added just before it, which
        ' adds x*y - x*y = 0 to the sum and leaves the area unchanged.
        For N4 = 1 To nberm
            stepX0 = bermX : stepY0 = bermY
            stepX1 = stepX0 + bermW : stepY1 = stepY0
            bermX = stepX1 + bermRun : bermY = stepY1 + bermH
            u(N3) = stepX0 : uu(N3) = stepY0 : N3 = N3 + 1
            u(N3) = stepX1 : uu(N3) = stepY1 : N3 = N3 + 1
            taghato(stepX1, stepY1, bermX, bermY, xc(J5), yc(J5), tx4, ty4)
            ayMax6 = Val(rasmeghos1.tx.Text) : ayMax7 = Val(rasmeghos1.ty.Text)
            rasmeghos1.TTRx.Text = ayMax6 : rasmeghos1.TTRy.Text = ayMax7
            ' The last berm takes its result whatever the x. Earlier berms take it only when it
            ' falls between stepX1 and bermX; otherwise the top of that slope is added and the
            ' next berm is tried.
            If N4 = nberm Then
                u(N3) = ayMax6 : uu(N3) = ayMax7 : N3 = N3 + 1
                GoTo 235
            End If
            If ayMax6 <= bermX And ayMax6 >= stepX1 Then
                u(N3) = ayMax6 : uu(N3) = ayMax7 : N3 = N3 + 1
                GoTo 235
            End If
            u(N3) = bermX : uu(N3) = bermY : N3 = N3 + 1
        Next N4
        ' Reached only when nberm is below 1, because the last pass of the loop always jumps to
        ' label 235. A level line through the first berm point is used instead, and a fixed
        ' message goes to error1 when it is visible.
        taghato(bermX + 5, bermY, bermX, bermY, xc(J5), yc(J5), tx4, ty4)
        ayMax6 = Val(rasmeghos1.tx.Text) : ayMax7 = Val(rasmeghos1.ty.Text)
        rasmeghos1.TTRx.Text = ayMax6 : rasmeghos1.TTRy.Text = ayMax7
        If error1.Visible Then error1.DG1.Rows.Add() : error1.DG1.Rows(error1.DG1.RowCount - 1).Cells(0).Value = sectionkomaki.comboname.Text : error1.DG1.Rows(error1.DG1.RowCount - 1).Cells(1).Value = "عدم تقاطع در برم سمت راست"
        u(N3) = ayMax6 : uu(N3) = ayMax7 : N3 = N3 + 1
        u(N3) = xc(J5) : uu(N3) = yc(J5) : N3 = N3 + 1
        GoTo 236
235:
        ' xc(J5) is added here and again by the first pass of the loop below; the repeated vertex
        ' adds nothing to the sum.
        u(N3) = xc(J5) : uu(N3) = yc(J5) : N3 = N3 + 1
236:
        ' The ring returns right to left along ground points J5 to 0, then goes up through the
        ' crown and the design legs to dta5. dta5 is also vertex 1, so it closes the ring without
        ' advancing N3.
        For N4 = J5 To 0 Step -1
            u(N3) = xc(N4) : uu(N3) = yc(N4) : N3 = N3 + 1
        Next N4
        u(N3) = otaghi : uu(N3) = uj : N3 = N3 + 1
        u(N3) = dujaA : uu(N3) = dujaB : N3 = N3 + 1
        u(N3) = dta2 : uu(N3) = dta33 : N3 = N3 + 1
        u(N3) = dta4 : uu(N3) = dta44 : N3 = N3 + 1
        u(N3) = dta5 : uu(N3) = da
        yyy = 0
        For N5 = 1 To N3 - 2
            yyy = yyy + (u(N5) * uu(N5 + 1) - u(N5 + 1) * uu(N5)) / 2
        Next N5
        yyy = yyy + (u(N3 - 1) * uu(1) - u(1) * uu(N3 - 1)) / 2
        R_CL = 0 : R_CR = yyy : R_FL = 0 : R_FR = 0 : Rasm3(u, uu, N3, True)
        GoTo 9

241:
        For N3 = 1 To N3
            u(N3) = 0
            uu(N3) = 0
        Next N3
        N3 = 1
        ' Label 241 first stores the crown-to-leg-1 area in R_FL, then builds the berm polygon
        ' from dta5 as at label 230.
        u(N3) = tx0 : uu(N3) = ty0 : N3 = N3 + 1
        u(N3) = otaghi : uu(N3) = uj : N3 = N3 + 1
        For N4 = 0 To J1
            u(N3) = xc(N4) : uu(N3) = yc(N4) : N3 = N3 + 1
        Next N4
        u(N3) = tx0 : uu(N3) = ty0
        yyy = 0
        For N5 = 1 To N3 - 2
            yyy = yyy + (u(N5) * uu(N5 + 1) - u(N5 + 1) * uu(N5)) / 2
        Next N5
        yyy = yyy + (u(N3 - 1) * uu(1) - u(1) * uu(N3 - 1)) / 2
        R_CL = 0 : R_FL = yyy : R_FR = 0 : Rasm3(u, uu, N3, False)
        For N3 = 1 To N3
            u(N3) = 0
            uu(N3) = 0
        Next N3
        N3 = 1
        bermS = 1 / Val(Be(7))
        bermW = Val(Be(5))
        bermH = Val(Be(6))
        bermRun = bermH / bermS
        bermX = dta5 + Val(Be(4)) / (1 / Val(Be(3)))
        bermY = da + Val(Be(4))
        u(N3) = dta5 : uu(N3) = da : N3 = N3 + 1
        u(N3) = bermX : uu(N3) = bermY : N3 = N3 + 1
        For N4 = 1 To nberm
            stepX0 = bermX : stepY0 = bermY
            stepX1 = stepX0 + bermW : stepY1 = stepY0
            bermX = stepX1 + bermRun : bermY = stepY1 + bermH
            u(N3) = stepX0 : uu(N3) = stepY0 : N3 = N3 + 1
            u(N3) = stepX1 : uu(N3) = stepY1 : N3 = N3 + 1
            taghato(stepX1, stepY1, bermX, bermY, xc(J5), yc(J5), tx4, ty4)
            ayMax6 = Val(rasmeghos1.tx.Text) : ayMax7 = Val(rasmeghos1.ty.Text)
            rasmeghos1.TTRx.Text = ayMax6 : rasmeghos1.TTRy.Text = ayMax7
            If N4 = nberm Then
                u(N3) = ayMax6 : uu(N3) = ayMax7 : N3 = N3 + 1
                GoTo 252
            End If
            If ayMax6 <= bermX And ayMax6 >= stepX1 Then
                u(N3) = ayMax6 : uu(N3) = ayMax7 : N3 = N3 + 1
                GoTo 252
            End If
            u(N3) = bermX : uu(N3) = bermY : N3 = N3 + 1
        Next N4
        ' Reached only when nberm is below 1. The level line runs left from the first berm point.
        ' When J1 = J5 it is intersected with the segment from xc(J1) to the leg-1 hit; otherwise
        ' it is intersected with the segment from xc(J5) to the leg-5 hit.
        If J1 = J5 Then
            taghato(bermX - 5, bermY, bermX, bermY, xc(J1), yc(J1), tx0, ty0)
            txb2 = Val(rasmeghos1.tx.Text) : tyb2 = Val(rasmeghos1.ty.Text)
            rasmeghos1.TTRx.Text = txb2 : rasmeghos1.TTRy.Text = tyb2
            If error1.Visible Then error1.DG1.Rows.Add() : error1.DG1.Rows(error1.DG1.RowCount - 1).Cells(0).Value = sectionkomaki.comboname.Text : error1.DG1.Rows(error1.DG1.RowCount - 1).Cells(1).Value = "عدم تقاطع در برم سمت راست"
            u(N3) = txb2 : uu(N3) = tyb2 : N3 = N3 + 1
            u(N3) = tx0 : uu(N3) = ty0 : N3 = N3 + 1
        Else
            taghato(bermX - 5, bermY, bermX, bermY, xc(J5), yc(J5), tx4, ty4)
            txb2 = Val(rasmeghos1.tx.Text) : tyb2 = Val(rasmeghos1.ty.Text)
            rasmeghos1.TTRx.Text = txb2 : rasmeghos1.TTRy.Text = tyb2
            If error1.Visible Then error1.DG1.Rows.Add() : error1.DG1.Rows(error1.DG1.RowCount - 1).Cells(0).Value = sectionkomaki.comboname.Text : error1.DG1.Rows(error1.DG1.RowCount - 1).Cells(1).Value = "عدم تقاطع در برم سمت راست"
            u(N3) = txb2 : uu(N3) = tyb2 : N3 = N3 + 1
            u(N3) = xc(J5) : uu(N3) = yc(J5) : N3 = N3 + 1
        End If
        GoTo 253
252:
        ' When J1 = J5, no ground point lies between the two hits, so the ring turns straight to
        ' the leg-1 hit.
        If J1 = J5 Then
            u(N3) = tx0 : uu(N3) = ty0 : N3 = N3 + 1
        Else
            u(N3) = xc(J5) : uu(N3) = yc(J5) : N3 = N3 + 1
        End If
253:
        ' Otherwise the ground points from J5 down to J1 + 1 are walked back before the leg-1 hit.
        ' That hit is then added once more, a repeated vertex with no effect on the sum, before
        ' the design legs lead back to dta5.
        If J1 = J5 Then
        Else
            For N4 = J5 To J1 + 1 Step -1
                u(N3) = xc(N4) : uu(N3) = yc(N4) : N3 = N3 + 1
            Next N4
            u(N3) = tx0 : uu(N3) = ty0 : N3 = N3 + 1
        End If
        u(N3) = tx0 : uu(N3) = ty0 : N3 = N3 + 1
        u(N3) = dujaA : uu(N3) = dujaB : N3 = N3 + 1
        u(N3) = dta2 : uu(N3) = dta33 : N3 = N3 + 1
        u(N3) = dta4 : uu(N3) = dta44 : N3 = N3 + 1
        u(N3) = dta5 : uu(N3) = da
        yyy = 0
        For N5 = 1 To N3 - 2
            yyy = yyy + (u(N5) * uu(N5 + 1) - u(N5 + 1) * uu(N5)) / 2
        Next N5
        yyy = yyy + (u(N3 - 1) * uu(1) - u(1) * uu(N3 - 1)) / 2
        R_CL = 0 : R_CR = yyy : R_FR = 0 : Rasm3(u, uu, N3, True)
        GoTo 9

258:
        ' Leg-2 variant of label 241: the R_FL polygon includes dujaA, and the berm polygon
        ' returns from the leg-2 hit directly to dta2.
        For N3 = 1 To N3
            u(N3) = 0
            uu(N3) = 0
        Next N3
        N3 = 1
        u(N3) = tx0 : uu(N3) = ty0 : N3 = N3 + 1
        u(N3) = dujaA : uu(N3) = dujaB : N3 = N3 + 1
        u(N3) = otaghi : uu(N3) = uj : N3 = N3 + 1
        For N4 = 0 To J1
            u(N3) = xc(N4) : uu(N3) = yc(N4) : N3 = N3 + 1
        Next N4
        u(N3) = tx0 : uu(N3) = ty0
        yyy = 0
        For N5 = 1 To N3 - 2
            yyy = yyy + (u(N5) * uu(N5 + 1) - u(N5 + 1) * uu(N5)) / 2
        Next N5
        yyy = yyy + (u(N3 - 1) * uu(1) - u(1) * uu(N3 - 1)) / 2
        R_CL = 0 : R_FL = yyy : R_FR = 0 : Rasm3(u, uu, N3, False)
        For N3 = 1 To N3
            u(N3) = 0
            uu(N3) = 0
        Next N3
        N3 = 1
        bermS = 1 / Val(Be(7))
        bermW = Val(Be(5))
        bermH = Val(Be(6))
        bermRun = bermH / bermS
        bermX = dta5 + Val(Be(4)) / (1 / Val(Be(3)))
        bermY = da + Val(Be(4))
        u(N3) = dta5 : uu(N3) = da : N3 = N3 + 1
        u(N3) = bermX : uu(N3) = bermY : N3 = N3 + 1
        For N4 = 1 To nberm
            stepX0 = bermX : stepY0 = bermY
            stepX1 = stepX0 + bermW : stepY1 = stepY0
            bermX = stepX1 + bermRun : bermY = stepY1 + bermH
            u(N3) = stepX0 : uu(N3) = stepY0 : N3 = N3 + 1
            u(N3) = stepX1 : uu(N3) = stepY1 : N3 = N3 + 1
            taghato(stepX1, stepY1, bermX, bermY, xc(J5), yc(J5), tx4, ty4)
            ayMax6 = Val(rasmeghos1.tx.Text) : ayMax7 = Val(rasmeghos1.ty.Text)
            rasmeghos1.TTRx.Text = ayMax6 : rasmeghos1.TTRy.Text = ayMax7
            If N4 = nberm Then
                u(N3) = ayMax6 : uu(N3) = ayMax7 : N3 = N3 + 1
                GoTo 269
            End If
            If ayMax6 <= bermX And ayMax6 >= stepX1 Then
                u(N3) = ayMax6 : uu(N3) = ayMax7 : N3 = N3 + 1
                GoTo 269
            End If
            u(N3) = bermX : uu(N3) = bermY : N3 = N3 + 1
        Next N4
        If J1 = J5 Then
            taghato(bermX - 5, bermY, bermX, bermY, xc(J1), yc(J1), tx0, ty0)
            txb2 = Val(rasmeghos1.tx.Text) : tyb2 = Val(rasmeghos1.ty.Text)
            rasmeghos1.TTRx.Text = txb2 : rasmeghos1.TTRy.Text = tyb2
            If error1.Visible Then error1.DG1.Rows.Add() : error1.DG1.Rows(error1.DG1.RowCount - 1).Cells(0).Value = sectionkomaki.comboname.Text : error1.DG1.Rows(error1.DG1.RowCount - 1).Cells(1).Value = "عدم تقاطع در برم سمت راست"
            u(N3) = txb2 : uu(N3) = tyb2 : N3 = N3 + 1
            u(N3) = tx0 : uu(N3) = ty0 : N3 = N3 + 1
        Else
            taghato(bermX - 5, bermY, bermX, bermY, xc(J5), yc(J5), tx4, ty4)
            txb2 = Val(rasmeghos1.tx.Text) : tyb2 = Val(rasmeghos1.ty.Text)
            rasmeghos1.TTRx.Text = txb2 : rasmeghos1.TTRy.Text = tyb2
            If error1.Visible Then error1.DG1.Rows.Add() : error1.DG1.Rows(error1.DG1.RowCount - 1).Cells(0).Value = sectionkomaki.comboname.Text : error1.DG1.Rows(error1.DG1.RowCount - 1).Cells(1).Value = "عدم تقاطع در برم سمت راست"
            u(N3) = txb2 : uu(N3) = tyb2 : N3 = N3 + 1
            u(N3) = xc(J5) : uu(N3) = yc(J5) : N3 = N3 + 1
        End If
        GoTo 270
269:
        If J1 = J5 Then
            u(N3) = tx0 : uu(N3) = ty0 : N3 = N3 + 1
        Else
            u(N3) = xc(J5) : uu(N3) = yc(J5) : N3 = N3 + 1
        End If
270:
        If J1 = J5 Then
        Else
            For N4 = J5 To J1 + 1 Step -1
                u(N3) = xc(N4) : uu(N3) = yc(N4) : N3 = N3 + 1
            Next N4
            u(N3) = tx0 : uu(N3) = ty0 : N3 = N3 + 1
        End If
        u(N3) = tx0 : uu(N3) = ty0 : N3 = N3 + 1
        u(N3) = dta2 : uu(N3) = dta33 : N3 = N3 + 1
        u(N3) = dta4 : uu(N3) = dta44 : N3 = N3 + 1
        u(N3) = dta5 : uu(N3) = da
        yyy = 0
        For N5 = 1 To N3 - 2
            yyy = yyy + (u(N5) * uu(N5 + 1) - u(N5 + 1) * uu(N5)) / 2
        Next N5
        yyy = yyy + (u(N3 - 1) * uu(1) - u(1) * uu(N3 - 1)) / 2
        R_CL = 0 : R_CR = yyy : R_FR = 0 : Rasm3(u, uu, N3, True)
        GoTo 9

275:
        For N3 = 1 To N3
            u(N3) = 0
            uu(N3) = 0
        Next N3
        N3 = 1
        ' As in the other _Shib.dat paths, the loop reads every record and recomputes the slope
        ' points each time, so only the last record's values remain.
        fileNo2 = FreeFile()
        FileOpen(fileNo2, masirs.masir1.Text & "_vol4.dat", OpenMode.Input)
        Do While Not EOF(fileNo2)
            Input(fileNo2, Be(1))
            Input(fileNo2, Be(2))
            Input(fileNo2, Be(3))
            Input(fileNo2, Be(4))
            Input(fileNo2, Be(5))
            Input(fileNo2, Be(6))
            Input(fileNo2, Be(7))
            Input(fileNo2, Be(8))
            Input(fileNo2, Be(9))
            Input(fileNo2, Be(10))
            Input(fileNo2, Be(11))
            Input(fileNo2, Be(12))
            Input(fileNo2, Be(13))
            Input(fileNo2, Be(14))
            Input(fileNo2, Be(15))
            Input(fileNo2, Be(16))
            Input(fileNo2, Be(17))
            Input(fileNo2, Be(18))
            Input(fileNo2, Be(19))
            Input(fileNo2, Be(20))
            shb13 = Val(Be(13))
            shb14 = Val(Be(14))
            shb15 = Val(Be(15))
            shb16 = Val(Be(16))
            shb17 = Val(Be(17))
            shb18 = Val(Be(18))
            ' The fourth band's height is fixed at 3 here and is not read from Be(19).
            shb19 = 3
            shb20 = Val(Be(20))
            ' The four bands descend from (dta2, dta33), and each one drops its height over a run
            ' of height * ratio. Example: dta2 10, dta33 50, Be(13) 2, Be(14) 1.5, Be(15) 2 and
            ' Be(16) 1 give (13, 48) and then (15, 46).
            AY0y1 = dta2 + shb13 / (1 / shb14)
            AY0y2 = dta33 - shb13
            AY0y3 = AY0y1 + shb15 / (1 / shb16)
            AY0y4 = AY0y2 - shb15
            AY0y5 = AY0y3 + shb17 / (1 / shb18)
            AY0y6 = AY0y4 - shb17
            AY0y7 = AY0y5 + shb19 / (1 / shb20)
            AY0y8 = AY0y6 - shb19
        Loop
        FileClose(fileNo2)
        ' Intersects the ground segment from xc(J3) to the leg-3 result with each band in turn.
        ' The first band whose x range holds the result ends the search, and the deepest band has
        ' no right limit.
        taghato(xc(J3), yc(J3), tx2b, ty2b, AY0y1, AY0y2, AY0y3, AY0y4)
        tx1s = rasmeghos1.tx.Text : ty1s = rasmeghos1.ty.Text
        rasmeghos1.TTRx.Text = tx1s : rasmeghos1.TTRy.Text = ty1s
        If tx1s >= AY0y1 And tx1s <= AY0y3 Then
            u(N3) = tx1s : uu(N3) = ty1s : N3 = N3 + 1
            u(N3) = AY0y1 : uu(N3) = AY0y2 : N3 = N3 + 1
        Else
            taghato(xc(J3), yc(J3), tx2b, ty2b, AY0y3, AY0y4, AY0y5, AY0y6)
            tx1s = rasmeghos1.tx.Text : ty1s = rasmeghos1.ty.Text
            rasmeghos1.TTRx.Text = tx1s : rasmeghos1.TTRy.Text = ty1s
            If tx1s >= AY0y3 And tx1s <= AY0y5 Then
                u(N3) = tx1s : uu(N3) = ty1s : N3 = N3 + 1
                u(N3) = AY0y3 : uu(N3) = AY0y4 : N3 = N3 + 1
                u(N3) = AY0y1 : uu(N3) = AY0y2 : N3 = N3 + 1
            Else
                taghato(xc(J3), yc(J3), tx2b, ty2b, AY0y5, AY0y6, AY0y7, AY0y8)
                tx1s = rasmeghos1.tx.Text : ty1s = rasmeghos1.ty.Text
                rasmeghos1.TTRx.Text = tx1s : rasmeghos1.TTRy.Text = ty1s
                If tx1s >= AY0y5 Then
                    u(N3) = tx1s : uu(N3) = ty1s : N3 = N3 + 1
                    u(N3) = AY0y5 : uu(N3) = AY0y6 : N3 = N3 + 1
                    u(N3) = AY0y3 : uu(N3) = AY0y4 : N3 = N3 + 1
                    u(N3) = AY0y1 : uu(N3) = AY0y2 : N3 = N3 + 1
                Else
                    ' No band was hit: all four band ends are added, and label 282 closes the ring
                    ' with a level line from the lowest end, sending a fixed message to error1
                    ' when it is visible.
                    u(N3) = AY0y7 : uu(N3) = AY0y8 : N3 = N3 + 1
                    u(N3) = AY0y5 : uu(N3) = AY0y6 : N3 = N3 + 1
                    u(N3) = AY0y3 : uu(N3) = AY0y4 : N3 = N3 + 1
                    u(N3) = AY0y1 : uu(N3) = AY0y2 : N3 = N3 + 1
                    GoTo 282
                End If
            End If
        End If
        ' From the top of the slope, the ring follows the design to the crown, then ground points
        ' 0 to J3, and closes on the slope hit; dta4 is not part of it.
        u(N3) = dta2 : uu(N3) = dta33 : N3 = N3 + 1
        u(N3) = dujaA : uu(N3) = dujaB : N3 = N3 + 1
        u(N3) = otaghi : uu(N3) = uj : N3 = N3 + 1
        For N4 = 0 To J3
            u(N3) = xc(N4) : uu(N3) = yc(N4) : N3 = N3 + 1
        Next N4
        u(N3) = tx1s : uu(N3) = ty1s
        GoTo 285
282:
        u(N3) = dta2 : uu(N3) = dta33 : N3 = N3 + 1
        u(N3) = dujaA : uu(N3) = dujaB : N3 = N3 + 1
        u(N3) = otaghi : uu(N3) = uj : N3 = N3 + 1
        For N4 = 0 To J3
            u(N3) = xc(N4) : uu(N3) = yc(N4) : N3 = N3 + 1
        Next N4
        ' Intersects the level line at AY0y8, running right from AY0y7, with the same ground
        ' segment. AY0y7 then serves as the closing copy of vertex 1.
        taghato(xc(J3), yc(J3), tx2b, ty2b, AY0y7, AY0y8, AY0y7 + 5, AY0y8)
        tx1s = rasmeghos1.tx.Text : ty1s = rasmeghos1.ty.Text
        rasmeghos1.TTRx.Text = tx1s : rasmeghos1.TTRy.Text = ty1s
        u(N3) = tx1s : uu(N3) = ty1s : N3 = N3 + 1
        If error1.Visible Then error1.DG1.Rows.Add() : error1.DG1.Rows(error1.DG1.RowCount - 1).Cells(0).Value = sectionkomaki.comboname.Text : error1.DG1.Rows(error1.DG1.RowCount - 1).Cells(1).Value = "عدم تقاطع در شیب سمت راست"
        u(N3) = AY0y7 : uu(N3) = AY0y8
285:
        yyy = 0
        For N5 = 1 To N3 - 2
            yyy = yyy + (u(N5) * uu(N5 + 1) - u(N5 + 1) * uu(N5)) / 2
        Next N5
        yyy = yyy + (u(N3 - 1) * uu(1) - u(1) * uu(N3 - 1)) / 2
        R_CL = 0 : R_CR = 0 : R_FL = 0 : R_FR = yyy : Rasm3(u, uu, N3, False)
        GoTo 9

288:
        For N3 = 1 To N3
            u(N3) = 0
            uu(N3) = 0
        Next N3
        N3 = 1
        ' Label 288 is the shib1 path of the leg-1 block. It reads the slope bands as at label
        ' 275, stores the crown-to-leg-1 area in R_CL, and then builds the slope polygon between
        ' the two hits.
        fileNo2 = FreeFile()
        FileOpen(fileNo2, masirs.masir1.Text & "_vol4.dat", OpenMode.Input)
        Do While Not EOF(fileNo2)
            Input(fileNo2, Be(1))
            Input(fileNo2, Be(2))
            Input(fileNo2, Be(3))
            Input(fileNo2, Be(4))
            Input(fileNo2, Be(5))
            Input(fileNo2, Be(6))
            Input(fileNo2, Be(7))
            Input(fileNo2, Be(8))
            Input(fileNo2, Be(9))
            Input(fileNo2, Be(10))
            Input(fileNo2, Be(11))
            Input(fileNo2, Be(12))
            Input(fileNo2, Be(13))
            Input(fileNo2, Be(14))
            Input(fileNo2, Be(15))
            Input(fileNo2, Be(16))
            Input(fileNo2, Be(17))
            Input(fileNo2, Be(18))
            Input(fileNo2, Be(19))
            Input(fileNo2, Be(20))
            shb13 = Val(Be(13))
            shb14 = Val(Be(14))
            shb15 = Val(Be(15))
            shb16 = Val(Be(16))
            shb17 = Val(Be(17))
            shb18 = Val(Be(18))
            shb19 = 3
            shb20 = Val(Be(20))
            AY0y1 = dta2 + shb13 / (1 / shb14)
            AY0y2 = dta33 - shb13
            AY0y3 = AY0y1 + shb15 / (1 / shb16)
            AY0y4 = AY0y2 - shb15
            AY0y5 = AY0y3 + shb17 / (1 / shb18)
            AY0y6 = AY0y4 - shb17
            AY0y7 = AY0y5 + shb19 / (1 / shb20)
            AY0y8 = AY0y6 - shb19
        Loop
        FileClose(fileNo2)
        u(N3) = tx0 : uu(N3) = ty0 : N3 = N3 + 1
        u(N3) = otaghi : uu(N3) = uj : N3 = N3 + 1
        For N4 = 0 To J1
            u(N3) = xc(N4) : uu(N3) = yc(N4) : N3 = N3 + 1
        Next N4
        u(N3) = tx0 : uu(N3) = ty0
        yyy = 0
        For N5 = 1 To N3 - 2
            yyy = yyy + (u(N5) * uu(N5 + 1) - u(N5 + 1) * uu(N5)) / 2
        Next N5
        yyy = yyy + (u(N3 - 1) * uu(1) - u(1) * uu(N3 - 1)) / 2
        R_CL = yyy : R_FL = 0 : R_FR = 0 : Rasm3(u, uu, N3, True)
        For N3 = 1 To N3
            u(N3) = 0
            uu(N3) = 0
        Next N3
        N3 = 1
        taghato(xc(J3), yc(J3), tx2b, ty2b, AY0y1, AY0y2, AY0y3, AY0y4)
        tx1s = rasmeghos1.tx.Text : ty1s = rasmeghos1.ty.Text
        rasmeghos1.TTRx.Text = tx1s : rasmeghos1.TTRy.Text = ty1s
        If tx1s >= AY0y1 And tx1s <= AY0y3 Then
            u(N3) = tx1s : uu(N3) = ty1s : N3 = N3 + 1
            u(N3) = AY0y1 : uu(N3) = AY0y2 : N3 = N3 + 1
        Else
            taghato(xc(J3), yc(J3), tx2b, ty2b, AY0y3, AY0y4, AY0y5, AY0y6)
            tx1s = rasmeghos1.tx.Text : ty1s = rasmeghos1.ty.Text
            rasmeghos1.TTRx.Text = tx1s : rasmeghos1.TTRy.Text = ty1s
            If tx1s >= AY0y3 And tx1s <= AY0y5 Then
                u(N3) = tx1s : uu(N3) = ty1s : N3 = N3 + 1
                u(N3) = AY0y3 : uu(N3) = AY0y4 : N3 = N3 + 1
                u(N3) = AY0y1 : uu(N3) = AY0y2 : N3 = N3 + 1
            Else
                taghato(xc(J3), yc(J3), tx2b, ty2b, AY0y5, AY0y6, AY0y7, AY0y8)
                tx1s = rasmeghos1.tx.Text : ty1s = rasmeghos1.ty.Text
                rasmeghos1.TTRx.Text = tx1s : rasmeghos1.TTRy.Text = ty1s
                If tx1s >= AY0y5 Then
                    u(N3) = tx1s : uu(N3) = ty1s : N3 = N3 + 1
                    u(N3) = AY0y5 : uu(N3) = AY0y6 : N3 = N3 + 1
                    u(N3) = AY0y3 : uu(N3) = AY0y4 : N3 = N3 + 1
                    u(N3) = AY0y1 : uu(N3) = AY0y2 : N3 = N3 + 1
                Else
                    u(N3) = AY0y7 : uu(N3) = AY0y8 : N3 = N3 + 1
                    u(N3) = AY0y5 : uu(N3) = AY0y6 : N3 = N3 + 1
                    u(N3) = AY0y3 : uu(N3) = AY0y4 : N3 = N3 + 1
                    u(N3) = AY0y1 : uu(N3) = AY0y2 : N3 = N3 + 1
                    GoTo 302
                End If
            End If
        End If
299:
        ' Label 299 closes the slope polygon through dta2, dujaA and the leg-1 hit, adds ground
        ' points J1 + 1 to J3 when J1 and J3 differ, and ends on the slope hit.
        u(N3) = dta2 : uu(N3) = dta33 : N3 = N3 + 1
        u(N3) = dujaA : uu(N3) = dujaB : N3 = N3 + 1
        u(N3) = tx0 : uu(N3) = ty0 : N3 = N3 + 1
        If J1 = J3 Then
            u(N3) = tx1s : uu(N3) = ty1s
        Else
            For N4 = J1 + 1 To J3
                u(N3) = xc(N4) : uu(N3) = yc(N4) : N3 = N3 + 1
            Next N4
            u(N3) = tx1s : uu(N3) = ty1s
        End If
        GoTo 305
302:
        ' Fallback when no band was hit: the level line from AY0y7 is intersected with the ground,
        ' and the fixed message is logged only when J1 and J3 differ.
        u(N3) = dta2 : uu(N3) = dta33 : N3 = N3 + 1
        u(N3) = dujaA : uu(N3) = dujaB : N3 = N3 + 1
        u(N3) = tx0 : uu(N3) = ty0 : N3 = N3 + 1
        taghato(xc(J3), yc(J3), tx2b, ty2b, AY0y7, AY0y8, AY0y7 + 5, AY0y8)
        tx1s = rasmeghos1.tx.Text : ty1s = rasmeghos1.ty.Text
        rasmeghos1.TTRx.Text = tx1s : rasmeghos1.TTRy.Text = ty1s
        If J1 = J3 Then
            u(N3) = tx1s : uu(N3) = ty1s : N3 = N3 + 1
            u(N3) = AY0y7 : uu(N3) = AY0y8
        Else
            For N4 = J1 + 1 To J3
                u(N3) = xc(N4) : uu(N3) = yc(N4) : N3 = N3 + 1
            Next N4
            u(N3) = tx1s : uu(N3) = ty1s : N3 = N3 + 1
            If error1.Visible Then error1.DG1.Rows.Add() : error1.DG1.Rows(error1.DG1.RowCount - 1).Cells(0).Value = sectionkomaki.comboname.Text : error1.DG1.Rows(error1.DG1.RowCount - 1).Cells(1).Value = "عدم تقاطع در شیب سمت راست"
            u(N3) = AY0y7 : uu(N3) = AY0y8
        End If
305:
        yyy = 0
        For N5 = 1 To N3 - 2
            yyy = yyy + (u(N5) * uu(N5 + 1) - u(N5 + 1) * uu(N5)) / 2
        Next N5
        yyy = yyy + (u(N3 - 1) * uu(1) - u(1) * uu(N3 - 1)) / 2
        R_CR = 0 : R_FL = 0 : R_FR = yyy : Rasm3(u, uu, N3, False)
        GoTo 9

308:
        For N3 = 1 To N3
            u(N3) = 0
            uu(N3) = 0
        Next N3
        N3 = 1
        ' Label 308 is the shib1 path of the leg-2 block, and its R_CL polygon includes dujaA. A
        ' hit on the first or second band continues at label 299 and so closes through dujaA; the
        ' deeper bands close through dta2 straight to the leg-2 hit.
        fileNo2 = FreeFile()
        FileOpen(fileNo2, masirs.masir1.Text & "_vol4.dat", OpenMode.Input)
        Do While Not EOF(fileNo2)
            Input(fileNo2, Be(1))
            Input(fileNo2, Be(2))
            Input(fileNo2, Be(3))
            Input(fileNo2, Be(4))
            Input(fileNo2, Be(5))
            Input(fileNo2, Be(6))
            Input(fileNo2, Be(7))
            Input(fileNo2, Be(8))
            Input(fileNo2, Be(9))
            Input(fileNo2, Be(10))
            Input(fileNo2, Be(11))
            Input(fileNo2, Be(12))
            Input(fileNo2, Be(13))
            Input(fileNo2, Be(14))
            Input(fileNo2, Be(15))
            Input(fileNo2, Be(16))
            Input(fileNo2, Be(17))
            Input(fileNo2, Be(18))
            Input(fileNo2, Be(19))
            Input(fileNo2, Be(20))
            shb13 = Val(Be(13))
            shb14 = Val(Be(14))
            shb15 = Val(Be(15))
            shb16 = Val(Be(16))
            shb17 = Val(Be(17))
            shb18 = Val(Be(18))
            shb19 = 3
            shb20 = Val(Be(20))
            AY0y1 = dta2 + shb13 / (1 / shb14)
            AY0y2 = dta33 - shb13
            AY0y3 = AY0y1 + shb15 / (1 / shb16)
            AY0y4 = AY0y2 - shb15
            AY0y5 = AY0y3 + shb17 / (1 / shb18)
            AY0y6 = AY0y4 - shb17
            AY0y7 = AY0y5 + shb19 / (1 / shb20)
            AY0y8 = AY0y6 - shb19
        Loop
        FileClose(fileNo2)
        u(N3) = tx0 : uu(N3) = ty0 : N3 = N3 + 1
        u(N3) = dujaA : uu(N3) = dujaB : N3 = N3 + 1
        u(N3) = otaghi : uu(N3) = uj : N3 = N3 + 1
        For N4 = 0 To J1
            u(N3) = xc(N4) : uu(N3) = yc(N4) : N3 = N3 + 1
        Next N4
        u(N3) = tx0 : uu(N3) = ty0
        yyy = 0
        For N5 = 1 To N3 - 2
            yyy = yyy + (u(N5) * uu(N5 + 1) - u(N5 + 1) * uu(N5)) / 2
        Next N5
        yyy = yyy + (u(N3 - 1) * uu(1) - u(1) * uu(N3 - 1)) / 2
        R_CL = yyy : R_FL = 0 : R_FR = 0 : Rasm3(u, uu, N3, True)
        For N3 = 1 To N3
            u(N3) = 0
            uu(N3) = 0
        Next N3
        N3 = 1
        taghato(xc(J3), yc(J3), tx2b, ty2b, AY0y1, AY0y2, AY0y3, AY0y4)
        tx1s = rasmeghos1.tx.Text : ty1s = rasmeghos1.ty.Text
        rasmeghos1.TTRx.Text = tx1s : rasmeghos1.TTRy.Text = ty1s
        If tx1s >= AY0y1 And tx1s <= AY0y3 Then
            u(N3) = tx1s : uu(N3) = ty1s : N3 = N3 + 1
            u(N3) = AY0y1 : uu(N3) = AY0y2 : N3 = N3 + 1
            GoTo 299
        End If
        taghato(xc(J3), yc(J3), tx2b, ty2b, AY0y3, AY0y4, AY0y5, AY0y6)
        tx1s = rasmeghos1.tx.Text : ty1s = rasmeghos1.ty.Text
        rasmeghos1.TTRx.Text = tx1s : rasmeghos1.TTRy.Text = ty1s
        If tx1s >= AY0y3 And tx1s <= AY0y5 Then
            u(N3) = tx1s : uu(N3) = ty1s : N3 = N3 + 1
            u(N3) = AY0y3 : uu(N3) = AY0y4 : N3 = N3 + 1
            u(N3) = AY0y1 : uu(N3) = AY0y2 : N3 = N3 + 1
            GoTo 299
        End If
        taghato(xc(J3), yc(J3), tx2b, ty2b, AY0y5, AY0y6, AY0y7, AY0y8)
        tx1s = rasmeghos1.tx.Text : ty1s = rasmeghos1.ty.Text
        rasmeghos1.TTRx.Text = tx1s : rasmeghos1.TTRy.Text = ty1s
        If tx1s >= AY0y5 Then
            u(N3) = tx1s : uu(N3) = ty1s : N3 = N3 + 1
            u(N3) = AY0y5 : uu(N3) = AY0y6 : N3 = N3 + 1
            u(N3) = AY0y3 : uu(N3) = AY0y4 : N3 = N3 + 1
            u(N3) = AY0y1 : uu(N3) = AY0y2 : N3 = N3 + 1
        Else
            u(N3) = AY0y7 : uu(N3) = AY0y8 : N3 = N3 + 1
            u(N3) = AY0y5 : uu(N3) = AY0y6 : N3 = N3 + 1
            u(N3) = AY0y3 : uu(N3) = AY0y4 : N3 = N3 + 1
            u(N3) = AY0y1 : uu(N3) = AY0y2 : N3 = N3 + 1
            GoTo 321
        End If
        u(N3) = dta2 : uu(N3) = dta33 : N3 = N3 + 1
        u(N3) = tx0 : uu(N3) = ty0 : N3 = N3 + 1
        If J1 = J3 Then
            u(N3) = tx1s : uu(N3) = ty1s
        Else
            For N4 = J1 + 1 To J3
                u(N3) = xc(N4) : uu(N3) = yc(N4) : N3 = N3 + 1
            Next N4
            u(N3) = tx1s : uu(N3) = ty1s
        End If
        GoTo 324
321:
        u(N3) = dta2 : uu(N3) = dta33 : N3 = N3 + 1
        u(N3) = tx0 : uu(N3) = ty0 : N3 = N3 + 1
        taghato(xc(J3), yc(J3), tx2b, ty2b, AY0y7, AY0y8, AY0y7 + 5, AY0y8)
        tx1s = rasmeghos1.tx.Text : ty1s = rasmeghos1.ty.Text
        rasmeghos1.TTRx.Text = tx1s : rasmeghos1.TTRy.Text = ty1s
        If J1 = J3 Then
            u(N3) = tx1s : uu(N3) = ty1s : N3 = N3 + 1
            u(N3) = AY0y7 : uu(N3) = AY0y8
        Else
            For N4 = J1 + 1 To J3
                u(N3) = xc(N4) : uu(N3) = yc(N4) : N3 = N3 + 1
            Next N4
            u(N3) = tx1s : uu(N3) = ty1s : N3 = N3 + 1
            If error1.Visible Then error1.DG1.Rows.Add() : error1.DG1.Rows(error1.DG1.RowCount - 1).Cells(0).Value = sectionkomaki.comboname.Text : error1.DG1.Rows(error1.DG1.RowCount - 1).Cells(1).Value = "عدم تقاطع در شیب سمت راست"
            u(N3) = AY0y7 : uu(N3) = AY0y8
        End If
324:
        yyy = 0
        For N5 = 1 To N3 - 2
            yyy = yyy + (u(N5) * uu(N5 + 1) - u(N5 + 1) * uu(N5)) / 2
        Next N5
        yyy = yyy + (u(N3 - 1) * uu(1) - u(1) * uu(N3 - 1)) / 2
        R_CR = 0 : R_FL = 0 : R_FR = yyy : Rasm3(u, uu, N3, False)
        GoTo 9

327:
        ' Reached when the hit flags fit none of the blocks. A fixed message naming the station
        ' goes to error1 when it is visible, and all four areas are set to 0.
        If error1.Visible Then error1.DG1.Rows.Add() : error1.DG1.Rows(error1.DG1.RowCount - 1).Cells(0).Value = sectionkomaki.comboname.Text : error1.DG1.Rows(error1.DG1.RowCount - 1).Cells(1).Value = " مقطع ناشناس در محاسبات نیمه راست"
        R_CL = 0 : R_CR = 0 : R_FL = 0 : R_FR = 0

9:
        If pavshap.CheckBox1.Checked = True Then

        End If


    End Sub
End Module

Partial Module Mvolume
    ''' <summary>
    ''' The right half of the station selected in section, for draw3: Surf_Right_komaki computes
    ''' and draws it, and its areas go where kind() reads them.
    ''' </summary>
    Public Sub Surf_Right()
        ' A has indices 0 to 7; only 4 to 7 are read back here.
        Dim A(7) As Single
        Surf_Right_komaki(A)
        ' This copy runs after Surf_Right_komaki has already set R_CL to R_FR itself, so whatever
        ' A(4) to A(7) hold on return replaces those values.
        R_CL = A(4) : R_CR = A(5) : R_FL = A(6) : R_FR = A(7)
    End Sub
End Module
