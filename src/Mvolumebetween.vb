''' <summary>
''' Computes cut and fill volumes between consecutive cross sections and writes them into the
''' totalvolume grid. The two grid walkers, calCVoL1 and calCVoL2, load a pair of sections into the
''' shared module fields T1, T2, C1, F1, C2, F2 and DisT. They then call calCVol and read the result
''' back from VcuT and VfilL, so the fields must be set before every calCVol call because no routine
''' takes parameters. calCVol picks a formula from the pair of one-letter section types, and each
''' formula routine overwrites the shared scratch fields. calCVoL2 works per side, summing separate
''' left and right volumes taken from the sectionkomaki grid.
''' </summary>
Module Mvolumebetween
    ''' <summary>
    ''' Scratch values shared by the formula routines: Sc and Sf areas per section, length L,
    ''' partial lengths l1, l2, L1prim and L2prim, and volumes Vc and Vf; each routine sets the ones
    ''' it uses before reading them.
    ''' </summary>
    Dim l2, L, Sc1, Sf1, Vf, Vc, Sf2, Sc2, l1, L1prim, L2prim As Single
    Dim T1, T2 As String
    ''' <summary>
    ''' Results of the last calCVol call: VcuT is the cut volume and VfilL the fill volume; both
    ''' stay 0 when the type pair matches no formula.
    ''' </summary>
    Dim VcuT, VfilL As Single
    Dim DisT As Single

    ''' <summary>
    ''' Left-side (VcL, VfL) and right-side (VcR, VfR) volumes that calCVoL2 holds between two
    ''' calCVol calls, each rounded to three decimals before they are added.
    ''' </summary>
    Dim VcL As Single
    Dim VfL As Single
    Dim VcR As Single
    Dim VfR As Single

    ''' <summary>
    ''' C1/F1 and C2/F2 are the C and F areas of the first and second section; the formula routines
    ''' read them through Val.
    ''' </summary>
    Dim C1, F1, C2, F2 As Single
    ''' <summary>
    ''' Rows of DG1 alternate section, distance, section, so each odd row i1 sits between sections
    ''' i0 and i0+2 (type in cell 3, areas in cells 4 and 5, distance in cell 6) and receives cut
    ''' and fill in cells 7 and 8. With 5 rows, fin is 2 and the loop runs for i = 0 and 2, pairing
    ''' rows 0 and 2 into row 1 and rows 2 and 4 into row 3.
    ''' </summary>
    Public Sub calCVoL1()
        Dim i, i0, i1, i2 As Integer
        i0 = 0
        i1 = 1
        i2 = 0
        Dim fin As Integer
        fin = totalvolume.DG1.RowCount - 3
        For i = i2 To fin Step 2

            T1 = totalvolume.DG1.Rows(i0).Cells(3).Value
            C1 = totalvolume.DG1.Rows(i0).Cells(4).Value
            F1 = totalvolume.DG1.Rows(i0).Cells(5).Value
            T2 = totalvolume.DG1.Rows(i0 + 2).Cells(3).Value
            C2 = totalvolume.DG1.Rows(i0 + 2).Cells(4).Value
            F2 = totalvolume.DG1.Rows(i0 + 2).Cells(5).Value
            DisT = totalvolume.DG1.Rows(i1).Cells(6).Value
            calCVol()
            totalvolume.DG1.Rows(i1).Cells(7).Value = CStr(Math.Round(VcuT, 3))
            totalvolume.DG1.Rows(i1).Cells(8).Value = CStr(Math.Round(VfilL, 3))
            i0 = i0 + 2
            i1 = i1 + 2
        Next
    End Sub

    ''' <summary>
    ''' Recomputes the volumes around each section marked N, using per-side data from
    ''' sectionkomaki.DG2, where DG2 row n matches DG1 row 2n. For each marked section it fills the
    ''' distance row above (pairing n with n-1) and the one below (pairing n with n+1). Each value
    ''' is the sum of a left volume from cells 15 and 7 to 10 and a right volume from cells 16 and
    ''' 11 to 14.
    ''' </summary>
    Public Sub calCVoL2()
        ' A runtime error in any statement makes execution continue at the next one, so a failing
        ' read leaves the field with its previous value and the loop goes on.
        On Error Resume Next
        Do
            Dim i, i0, i1, i2 As Integer
            i0 = 0
            i1 = 1
            i2 = 0

            For i = i2 To totalvolume.DG1.RowCount - 1 Step 2
                If CStr(totalvolume.DG1.Rows(i0).Cells(3).Value) = "N" Then
                    Exit For
                End If
                i0 = i0 + 2
                i1 = i1 + 2
            Next
            ' i passes RowCount-1 only when the scan found no N. The scan covers every section
            ' row, the last one included.
            If i > totalvolume.DG1.RowCount - 1 Then
                Exit Do
            End If
            ' Marking the row N1 keeps the next scan from finding it again, which is what lets the
            ' Do loop end once no N remains.
            totalvolume.DG1.Rows(i0).Cells(3).Value = "N1"
            Dim n As Integer
            ' i0 is always even here, so the division is exact; DG1 row 4 maps to DG2 row 2.
            n = i0 / 2
            T1 = sectionkomaki.DG2.Rows(n).Cells(15).Value
            ' Left C areas add cells 7 and 9 and left F areas add 8 and 10; Val turns empty or
            ' non-numeric text into 0.
            C1 = Val(sectionkomaki.DG2.Rows(n).Cells(7).Value) + Val(sectionkomaki.DG2.Rows(n).Cells(9).Value)
            F1 = Val(sectionkomaki.DG2.Rows(n).Cells(8).Value) + Val(sectionkomaki.DG2.Rows(n).Cells(10).Value)
            T2 = sectionkomaki.DG2.Rows(n - 1).Cells(15).Value
            C2 = Val(sectionkomaki.DG2.Rows(n - 1).Cells(7).Value) + Val(sectionkomaki.DG2.Rows(n - 1).Cells(9).Value)
            F2 = Val(sectionkomaki.DG2.Rows(n - 1).Cells(8).Value) + Val(sectionkomaki.DG2.Rows(n - 1).Cells(10).Value)
            ' i1 - 2 is the distance row just above section i0, between it and the previous
            ' section.
            DisT = totalvolume.DG1.Rows(i1 - 2).Cells(6).Value
            calCVol()
            VcL = Math.Round(VcuT, 3)
            VfL = Math.Round(VfilL, 3)

            T1 = sectionkomaki.DG2.Rows(n).Cells(16).Value
            C1 = Val(sectionkomaki.DG2.Rows(n).Cells(11).Value) + Val(sectionkomaki.DG2.Rows(n).Cells(13).Value)
            F1 = Val(sectionkomaki.DG2.Rows(n).Cells(12).Value) + Val(sectionkomaki.DG2.Rows(n).Cells(14).Value)
            T2 = sectionkomaki.DG2.Rows(n - 1).Cells(16).Value
            C2 = Val(sectionkomaki.DG2.Rows(n - 1).Cells(11).Value) + Val(sectionkomaki.DG2.Rows(n - 1).Cells(13).Value)
            F2 = Val(sectionkomaki.DG2.Rows(n - 1).Cells(12).Value) + Val(sectionkomaki.DG2.Rows(n - 1).Cells(14).Value)
            DisT = totalvolume.DG1.Rows(i1 - 2).Cells(6).Value
            calCVol()
            VcR = Math.Round(VcuT, 3)
            VfR = Math.Round(VfilL, 3)
            ' Left and right results are summed after each was rounded to three decimals.
            VcuT = Val(VcR) + Val(VcL)
            VfilL = Val(VfR) + Val(VfL)

            totalvolume.DG1.Rows(i1 - 2).Cells(7).Value = CStr(Math.Round(VcuT, 3))
            totalvolume.DG1.Rows(i1 - 2).Cells(8).Value = CStr(Math.Round(VfilL, 3))

            ' Same two-sided calculation toward the next section, n + 1, written into distance row
            ' i1 just below.
            T1 = sectionkomaki.DG2.Rows(n).Cells(15).Value
            C1 = Val(sectionkomaki.DG2.Rows(n).Cells(7).Value) + Val(sectionkomaki.DG2.Rows(n).Cells(9).Value)
            F1 = Val(sectionkomaki.DG2.Rows(n).Cells(8).Value) + Val(sectionkomaki.DG2.Rows(n).Cells(10).Value)
            T2 = sectionkomaki.DG2.Rows(n + 1).Cells(15).Value
            C2 = Val(sectionkomaki.DG2.Rows(n + 1).Cells(7).Value) + Val(sectionkomaki.DG2.Rows(n + 1).Cells(9).Value)
            F2 = Val(sectionkomaki.DG2.Rows(n + 1).Cells(8).Value) + Val(sectionkomaki.DG2.Rows(n + 1).Cells(10).Value)
            DisT = totalvolume.DG1.Rows(i1).Cells(6).Value
            calCVol()
            VcL = Math.Round(VcuT, 3)
            VfL = Math.Round(VfilL, 3)

            T1 = sectionkomaki.DG2.Rows(n).Cells(16).Value
            C1 = Val(sectionkomaki.DG2.Rows(n).Cells(11).Value) + Val(sectionkomaki.DG2.Rows(n).Cells(13).Value)
            F1 = Val(sectionkomaki.DG2.Rows(n).Cells(12).Value) + Val(sectionkomaki.DG2.Rows(n).Cells(14).Value)
            T2 = sectionkomaki.DG2.Rows(n + 1).Cells(16).Value
            C2 = Val(sectionkomaki.DG2.Rows(n + 1).Cells(11).Value) + Val(sectionkomaki.DG2.Rows(n + 1).Cells(13).Value)
            F2 = Val(sectionkomaki.DG2.Rows(n + 1).Cells(12).Value) + Val(sectionkomaki.DG2.Rows(n + 1).Cells(14).Value)
            DisT = totalvolume.DG1.Rows(i1).Cells(6).Value
            calCVol()
            VcR = Math.Round(VcuT, 3)
            VfR = Math.Round(VfilL, 3)
            VcuT = Val(VcR) + Val(VcL)
            VfilL = Val(VfR) + Val(VfL)


            totalvolume.DG1.Rows(i1).Cells(7).Value = CStr(Math.Round(VcuT, 3))
            totalvolume.DG1.Rows(i1).Cells(8).Value = CStr(Math.Round(VfilL, 3))

        Loop
    End Sub

    ''' <summary>
    ''' Resets both results, then picks a formula from the type pair, matching either letter case.
    ''' Each mixed pair appears in both orders and goes to one routine, which checks T1 to tell
    ''' which side holds which area. Any other pair, including an empty or unknown code, leaves both
    ''' results at 0.
    ''' </summary>
    Public Sub calCVol()
        VcuT = 0
        VfilL = 0

        If (T1 = "a" Or T1 = "A") And (T2 = "a" Or T2 = "A") Then
            aa1()
            Exit Sub
        End If
        If (T1 = "b" Or T1 = "B") And (T2 = "b" Or T2 = "B") Then
            BB1()
            Exit Sub
        End If
        If (T1 = "a" Or T1 = "A") And (T2 = "b" Or T2 = "B") Then
            ab1()
            Exit Sub
        End If
        If (T1 = "b" Or T1 = "B") And (T2 = "a" Or T2 = "A") Then
            ab1()
            Exit Sub
        End If
        If (T1 = "c" Or T1 = "C") And (T2 = "c" Or T2 = "C") Then
            CC1()
            Exit Sub
        End If
        If (T1 = "d" Or T1 = "D") And (T2 = "d" Or T2 = "D") Then
            dd1()
            Exit Sub
        End If
        If (T1 = "c" Or T1 = "C") And (T2 = "d" Or T2 = "D") Then
            CD1()
            Exit Sub
        End If
        If (T1 = "d" Or T1 = "D") And (T2 = "c" Or T2 = "C") Then
            CD1()
            Exit Sub
        End If
        If (T1 = "b" Or T1 = "B") And (T2 = "c" Or T2 = "C") Then
            BC1()
            Exit Sub
        End If
        If (T1 = "c" Or T1 = "C") And (T2 = "b" Or T2 = "B") Then
            BC1()
            Exit Sub
        End If
        If (T1 = "b" Or T1 = "B") And (T2 = "d" Or T2 = "D") Then
            BD1()
            Exit Sub
        End If
        If (T1 = "d" Or T1 = "D") And (T2 = "b" Or T2 = "B") Then
            BD1()
            Exit Sub
        End If
        If (T1 = "a" Or T1 = "A") And (T2 = "c" Or T2 = "C") Then
            AC1()
            Exit Sub
        End If
        If (T1 = "c" Or T1 = "C") And (T2 = "a" Or T2 = "A") Then
            AC1()
            Exit Sub
        End If
        If (T1 = "a" Or T1 = "A") And (T2 = "d" Or T2 = "D") Then
            AD1()
            Exit Sub
        End If
        If (T1 = "d" Or T1 = "D") And (T2 = "a" Or T2 = "A") Then
            AD1()
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Two a-type sections use only their F areas, averaged and multiplied by the distance, with
    ''' cut left at 0; F areas 10 and 30 over 20 give 400.
    ''' </summary>
    Public Sub aa1()

        Sf1 = Val(F1)
        Sf2 = Val(F2)
        L = DisT

        Vf = (Sf1 + Sf2) / 2 * L
        VcuT = 0
        VfilL = Vf
    End Sub

    ''' <summary>
    ''' Mirror of aa1 for two b-type sections, using only C areas, so fill is 0.
    ''' </summary>
    Public Sub BB1()

        Sc1 = Val(C1)
        Sc2 = Val(C2)
        L = DisT

        Vc = (Sc1 + Sc2) / 2 * L
        VcuT = Vc
        VfilL = 0
    End Sub


    ''' <summary>
    ''' Both sections carry both areas, so cut and fill are each end-area averages over the full
    ''' distance.
    ''' </summary>
    Public Sub CC1()

        Sc1 = Val(C1)
        Sf1 = Val(F1)

        Sc2 = Val(C2)
        Sf2 = Val(F2)

        L = DisT

        Vf = (Sf1 + Sf2) / 2 * L
        Vc = (Sc1 + Sc2) / 2 * L
        VcuT = Vc
        VfilL = Vf
    End Sub

    ''' <summary>
    ''' Same averages as CC1, applied to two d-type sections.
    ''' </summary>
    Public Sub dd1()

        Sc1 = Val(C1)
        Sf1 = Val(F1)

        Sc2 = Val(C2)
        Sf2 = Val(F2)

        L = DisT

        Vf = (Sf1 + Sf2) / 2 * L
        Vc = (Sc1 + Sc2) / 2 * L
        VcuT = Vc
        VfilL = Vf
    End Sub


    ''' <summary>
    ''' A b section (C only) and an a section (F only): the distance is split in proportion to the
    ''' two areas, and each area tapers to zero over its share, giving share times half the area.
    ''' With L 20, F 30 and C 10, l1 is 15 and l2 is 5, so fill is 225 and cut 25. If both areas are
    ''' 0 the Single division gives NaN rather than an error.
    ''' </summary>
    Public Sub ab1()

        If T1 = "b" Or T1 = "B" Then

            Sc1 = Val(C1)
            Sf2 = Val(F2)
            L = DisT

            l1 = L * Sf2 / (Sf2 + Sc1)
            l2 = L * Sc1 / (Sf2 + Sc1)

            Vc = l2 * (Sc1 / 2)

            Vf = l1 * (Sf2 / 2)

            VcuT = Vc
            VfilL = Vf
        End If

        ' Same split with the sides swapped: F comes from the first section and C from the second.
        If T1 = "a" Or T1 = "A" Then

            Sf1 = Val(F1)
            Sc2 = Val(C2)
            L = DisT

            l1 = L * Sf1 / (Sf1 + Sc2)
            l2 = L * Sc2 / (Sf1 + Sc2)
            Vc = l2 * (Sc2 / 2)

            Vf = l1 * (Sf1 / 2)

            VcuT = Vc
            VfilL = Vf
        End If

    End Sub

    ''' <summary>
    ''' An a section (F only) next to a c section: fill is averaged over the whole distance with the
    ''' a side's C taken as 0, while the c side's C tapers to zero over l2, its share against the a
    ''' side's F. With L 20, a-side F 30, c-side C 10 and F 20, l2 is 5, fill 500 and cut 25.
    ''' </summary>
    Public Sub AC1()

        If T1 = "a" Or T1 = "A" Then
            Sc1 = 0
            Sf1 = Val(F1)
            Sc2 = Val(C2)
            Sf2 = Val(F2)
            L = DisT
            l2 = Sc2 * L / (Sf1 + Sc2)
            Vf = L * (Sf1 + Sf2) / 2
            Vc = l2 * (Sc2 / 2)
            VcuT = Vc
            VfilL = Vf

        End If

        ' Mirror case with the c section first; Sc2 is zeroed as the a side's C area.
        If T1 = "c" Or T1 = "C" Then
            Sc1 = Val(C1)
            Sf1 = Val(F1)
            Sc2 = 0
            Sf2 = Val(F2)
            L = DisT
            l2 = Sc1 * L / (Sf2 + Sc1)
            Vf = L * (Sf2 + Sf1) / 2
            Vc = l2 * (Sc1 / 2)
            VcuT = Vc
            VfilL = Vf

        End If
    End Sub

    ''' <summary>
    ''' Same formulas as AC1 for an a section next to a d section.
    ''' </summary>
    Public Sub AD1()

        If T1 = "a" Or T1 = "A" Then

            Sc1 = 0
            Sf1 = Val(F1)
            Sc2 = Val(C2)
            Sf2 = Val(F2)
            L = DisT
            l2 = Sc2 * L / (Sf1 + Sc2)
            Vf = L * (Sf1 + Sf2) / 2
            Vc = l2 * (Sc2 / 2)
            VcuT = Vc
            VfilL = Vf
        End If

        If T1 = "d" Or T1 = "D" Then

            Sc1 = Val(C1)
            Sf1 = Val(F1)
            Sc2 = 0
            Sf2 = Val(F2)
            L = DisT
            l2 = Sc1 * L / (Sf2 + Sc1)
            Vf = L * (Sf2 + Sf1) / 2
            Vc = l2 * (Sc1 / 2)
            VcuT = Vc
            VfilL = Vf

        End If
    End Sub

    ''' <summary>
    ''' A b section (C only) next to a c section: cut is averaged over the full distance and the c
    ''' side's F tapers to zero over l2, its share against the b side's C. With L 20, b-side C 30,
    ''' c-side C 10 and F 10, l2 is 5, cut 400 and fill 25.
    ''' </summary>
    Public Sub BC1()

        If T1 = "b" Or T1 = "B" Then
            Sc1 = Val(C1)
            Sf1 = 0
            Sc2 = Val(C2)
            Sf2 = Val(F2)
            L = DisT
            l2 = Sf2 * L / (Sc1 + Sf2)
            Vc = L * (Sc1 + Sc2) / 2
            Vf = l2 * (Sf2 / 2)
            VcuT = Vc
            VfilL = Vf
        End If

        If T1 = "c" Or T1 = "C" Then
            Sc1 = Val(C1)
            Sf1 = Val(F1)
            Sc2 = Val(C2)
            Sf2 = 0
            L = DisT
            l2 = Sf1 * L / (Sc2 + Sf1)
            Vc = L * (Sc1 + Sc2) / 2
            Vf = l2 * (Sf1 / 2)
            VcuT = Vc
            VfilL = Vf
        End If

    End Sub

    ''' <summary>
    ''' Same formulas as BC1 for a b section next to a d section.
    ''' </summary>
    Public Sub BD1()

        If T1 = "b" Or T1 = "B" Then
            Sc1 = Val(C1)
            Sf1 = 0
            Sc2 = Val(C2)
            Sf2 = Val(F2)
            L = DisT
            l2 = Sf2 * L / (Sc1 + Sf2)
            Vc = L * (Sc1 + Sc2) / 2
            Vf = l2 * (Sf2 / 2)
            VcuT = Vc
            VfilL = Vf
        End If

        If T1 = "d" Or T1 = "D" Then
            Sc1 = Val(C1)
            Sf1 = Val(F1)
            Sc2 = Val(C2)
            Sf2 = 0
            L = DisT
            l2 = Sf1 * L / (Sc2 + Sf1)
            Vc = L * (Sc1 + Sc2) / 2
            Vf = l2 * (Sf1 / 2)
            VcuT = Vc
            VfilL = Vf
        End If

    End Sub

    ''' <summary>
    ''' Both sections have C and F, so each volume is the sum of two wedges, one tapering from each
    ''' end over a share set against the opposite area at the other end. With L 20, first C 10 and F
    ''' 10, second C 30 and F 10: l1 5, l2 15, L1prim 10, L2prim 10, cut 225 + 50 = 275, fill 25 +
    ''' 50 = 75.
    ''' </summary>
    Public Sub CD1()

        If T1 = "c" Or T1 = "C" Then

            Sc1 = Val(C1)
            Sf1 = Val(F1)
            Sc2 = Val(C2)
            Sf2 = Val(F2)
            L = DisT
            l1 = L * Sf1 / (Sf1 + Sc2)
            l2 = L * Sc2 / (Sf1 + Sc2)
            L1prim = L * Sc1 / (Sf2 + Sc1)
            L2prim = L * Sf2 / (Sf2 + Sc1)

            Vc = l2 * Sc2 / 2 + L1prim * (Sc1 / 2)
            Vf = l1 * Sf1 / 2 + L2prim * (Sf2 / 2)

            VcuT = Vc
            VfilL = Vf

        End If

        ' Same formulas as the c branch; they are symmetric in the two sections, so swapping them
        ' gives the same volumes.
        If T1 = "d" Or T1 = "D" Then

            Sc1 = Val(C1)
            Sf1 = Val(F1)
            Sc2 = Val(C2)
            Sf2 = Val(F2)
            L = DisT
            l1 = L * Sf1 / (Sf1 + Sc2)
            l2 = L * Sc2 / (Sf1 + Sc2)
            L1prim = L * Sc1 / (Sf2 + Sc1)
            L2prim = L * Sf2 / (Sf2 + Sc1)

            Vc = l2 * Sc2 / 2 + L1prim * (Sc1 / 2)
            Vf = l1 * Sf1 / 2 + L2prim * (Sf2 / 2)

            VcuT = Vc
            VfilL = Vf

        End If

    End Sub


End Module
