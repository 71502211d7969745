''' <summary>
''' Computes two volumes, Vc and Vf, over a length L from end values typed into the hajm2 form, with
''' one public Sub per case, and shows the inputs and results in hajm2.List1 and in the txtc and
''' txtf boxes. Every Sub reads its inputs with Val, so blank or non-numeric text becomes 0. Where
''' both ends have the same kind of value, the average-end-area form (S1 + S2) / 2 * L is used. In
''' the mixed cases, L is split in proportion to two values, and each part contributes a triangle
''' volume of length * value / 2. Most mixed-case Subs pick one of two branches from the single
''' letter in txt4, upper or lower case, and do nothing at all if it matches neither letter.
''' </summary>
Module mhajm
    ''' <summary>
    ''' Module-level scratch values shared by every Sub. Each branch assigns every field it reads
    ''' before using it, so results never depend on which Sub ran before. l1 + l2 and L1prim +
    ''' L2prim each equal L whenever their denominator is non-zero.
    ''' </summary>
    Dim l2, L, Sc1, Sf1, Vf, vc, Sf2, Sc2, l1, L1prim, L2prim As Single
    ''' <summary>
    ''' Case A-A has only Sf values, so Vc is fixed at 0 and Vf is a plain trapezoid.
    ''' </summary>
    Public Sub aa()
        Sf1 = Val(hajm2.txt6.Text)
        Sf2 = Val(hajm2.txt66.Text)
        L = Val(hajm2.txt7.Text)
        ' For example, Sf1 = 10, Sf2 = 20 and L = 5 give Vf = 30 / 2 * 5 = 75.
        Vf = (Sf1 + Sf2) / 2 * L
        With hajm2.List1
            .Items.Clear()
            .Items.Add("halat=  A-A")
            .Items.Add("Sf1=  " & Sf1)
            .Items.Add("Sf2=  " & Sf2)
            .Items.Add("L=  " & L)
            .Items.Add("Vc=  0")
            .Items.Add("Vf=  " & Vf)
        End With
        ' The Single result is converted implicitly to text for the box. Zero is written as the
        ' literal "0" so both boxes are refreshed on every call.
        hajm2.txtc.Text = "0"
        hajm2.txtf.Text = Vf
    End Sub
    ''' <summary>
    ''' This is the mirror of aa: only the Sc values are read, Vf is fixed at 0, and Vc is the
    ''' trapezoid volume.
    ''' </summary>
    Public Sub BB()
        Sc1 = Val(hajm2.txt5.Text)
        Sc2 = Val(hajm2.txt55.Text)
        L = Val(hajm2.txt7.Text)

        vc = (Sc1 + Sc2) / 2 * L
        With hajm2.List1
            .Items.Clear()
            .Items.Add("halat=  B-B")
            .Items.Add("Sc1=  " & Sc1)
            .Items.Add("Sc2=  " & Sc2)
            .Items.Add("L=  " & L)
            .Items.Add("Vc=  " & vc)
            .Items.Add("Vf=  0")
        End With
        hajm2.txtc.Text = vc
        hajm2.txtf.Text = "0"
    End Sub
    ''' <summary>
    ''' Both pairs are read and each volume uses the same average-end-area form over the full L; dd
    ''' repeats this exactly under the label D-D.
    ''' </summary>
    Public Sub CC()
        Sc1 = Val(hajm2.txt5.Text)
        Sf1 = Val(hajm2.txt6.Text)
        Sc2 = Val(hajm2.txt55.Text)
        Sf2 = Val(hajm2.txt66.Text)
        L = Val(hajm2.txt7.Text)

        Vf = (Sf1 + Sf2) / 2 * L
        vc = (Sc1 + Sc2) / 2 * L
        With hajm2.List1
            .Items.Clear()
            .Items.Add("halat=  C-C")
            .Items.Add("Sf1=  " & Sf1)
            .Items.Add("Sc1=  " & Sc1)
            .Items.Add("Sf2=  " & Sf2)
            .Items.Add("Sc2=  " & Sc2)
            .Items.Add("L=  " & L)
            .Items.Add("Vc=  " & vc)
            .Items.Add("Vf=  " & Vf)
        End With
        hajm2.txtc.Text = vc
        hajm2.txtf.Text = Vf
    End Sub
    ''' <summary>
    ''' Identical arithmetic and output order to CC; only the "halat" label differs.
    ''' </summary>
    Public Sub dd()

        Sc1 = Val(hajm2.txt5.Text)
        Sf1 = Val(hajm2.txt6.Text)
        Sc2 = Val(hajm2.txt55.Text)
        Sf2 = Val(hajm2.txt66.Text)
        L = Val(hajm2.txt7.Text)

        Vf = (Sf1 + Sf2) / 2 * L
        vc = (Sc1 + Sc2) / 2 * L

        With hajm2.List1
            .Items.Clear()
            .Items.Add("halat=  D-D")
            .Items.Add("Sf1=  " & Sf1)
            .Items.Add("Sc1=  " & Sc1)
            .Items.Add("Sf2=  " & Sf2)
            .Items.Add("Sc2=  " & Sc2)
            .Items.Add("L=  " & L)
            .Items.Add("Vc=  " & vc)
            .Items.Add("Vf=  " & Vf)
        End With

        hajm2.txtc.Text = vc
        hajm2.txtf.Text = Vf
    End Sub
    ''' <summary>
    ''' Each end has one value of a different kind, Sc1 at one end and Sf2 at the other, or Sf1 and
    ''' Sc2. L is split so each part is proportional to one end's value, and each volume is a
    ''' triangle over its own part.
    ''' </summary>
    Public Sub ab()
        ' The two If blocks are independent, but they cannot both run because txt4 can equal only
        ' one letter. Any other text, including blank or extra spaces, leaves the list and boxes
        ' as they were.
        If hajm2.txt4.Text = "b" Or hajm2.txt4.Text = "B" Then


            Sc1 = Val(hajm2.txt5.Text)
            Sf2 = Val(hajm2.txt66.Text)
            L = Val(hajm2.txt7.Text)
            ' Because l1 and l2 share a denominator, they sum to L. If Sf2 + Sc1 is 0, the Single
            ' division gives NaN instead of throwing.
            l1 = L * Sf2 / (Sf2 + Sc1)
            l2 = L * Sc1 / (Sf2 + Sc1)
            ' Worked case: Sc1 = 6, Sf2 = 4 and L = 10 give l1 = 4 and l2 = 6, so vc = 6 * 3 = 18
            ' and Vf = 4 * 2 = 8.
            vc = l2 * (Sc1 / 2)
            Vf = l1 * (Sf2 / 2)

            With hajm2.List1
                .Items.Clear()
                .Items.Add("halat=  B-A")
                .Items.Add("Sc1=  " & Sc1)
                .Items.Add("Sf2=  " & Sf2)
                .Items.Add("L=  " & L)
                .Items.Add("L1=  " & l1)
                .Items.Add("L2=  " & l2)
                .Items.Add("Vc=  " & vc)
                .Items.Add("Vf=  " & Vf)
            End With
            hajm2.txtc.Text = vc
            hajm2.txtf.Text = Vf

        End If

        ' Same split with the other pair: l1 follows Sf1 and l2 follows Sc2.
        If hajm2.txt4.Text = "a" Or hajm2.txt4.Text = "A" Then


            Sf1 = Val(hajm2.txt6.Text)
            Sc2 = Val(hajm2.txt55.Text)
            L = Val(hajm2.txt7.Text)

            l1 = L * Sf1 / (Sf1 + Sc2)
            l2 = L * Sc2 / (Sf1 + Sc2)
            vc = l2 * (Sc2 / 2)
            Vf = l1 * (Sf1 / 2)
            With hajm2.List1
                .Items.Clear()
                .Items.Add("halat=  A-B")
                .Items.Add("Sf1=  " & Sf1)
                .Items.Add("Sc2=  " & Sc2)
                .Items.Add("L=  " & L)
                .Items.Add("L1=  " & l1)
                .Items.Add("L2=  " & l2)
                .Items.Add("Vc=  " & vc)
                .Items.Add("Vf=  " & Vf)
            End With
            hajm2.txtc.Text = vc
            hajm2.txtf.Text = Vf
        End If

    End Sub
    ''' <summary>
    ''' One end carries only an Sf value and the other carries both kinds. Vf is therefore the
    ''' full-length trapezoid, while Vc is a triangle over the part of L found by the split.
    ''' </summary>
    Public Sub AC()


        If hajm2.txt4.Text = "a" Or hajm2.txt4.Text = "A" Then

            ' Sc1 is zeroed rather than read, although this branch never uses it in a formula.
            Sc1 = 0
            Sf1 = Val(hajm2.txt6.Text)
            Sc2 = Val(hajm2.txt55.Text)
            Sf2 = Val(hajm2.txt66.Text)
            L = Val(hajm2.txt7.Text)

            ' Worked case: Sf1 = 4, Sc2 = 6, Sf2 = 8 and L = 10 give l2 = 6, Vf = 10 * 12 / 2 = 60
            ' and vc = 6 * 3 = 18.
            l2 = Sc2 * L / (Sf1 + Sc2)
            Vf = L * (Sf1 + Sf2) / 2
            vc = l2 * (Sc2 / 2)
            With hajm2.List1
                .Items.Clear()
                .Items.Add("halat=  A-C")
                .Items.Add("Sf1=  " & Sf1)
                .Items.Add("Sf2=  " & Sf2)
                .Items.Add("Sc2=  " & Sc2)
                .Items.Add("L=  " & L)
                .Items.Add("L2=  " & l2)
                .Items.Add("Vc=  " & vc)
                .Items.Add("Vf=  " & Vf)
            End With
            hajm2.txtc.Text = vc
            hajm2.txtf.Text = Vf

        End If


        ' This is the mirrored branch: Sc2 is zeroed, and the split uses Sc1 against Sf2.
        If hajm2.txt4.Text = "c" Or hajm2.txt4.Text = "C" Then

            Sc1 = Val(hajm2.txt5.Text)
            Sf1 = Val(hajm2.txt6.Text)
            Sc2 = 0
            Sf2 = Val(hajm2.txt66.Text)
            L = Val(hajm2.txt7.Text)

            ' A zero Sc1 makes l2 and vc 0, while Vf is still the trapezoid. If Sc1 and Sf2 are
            ' both 0, the division yields NaN.
            l2 = Sc1 * L / (Sf2 + Sc1)
            Vf = L * (Sf2 + Sf1) / 2
            vc = l2 * (Sc1 / 2)

            With hajm2.List1
                .Items.Clear()
                .Items.Add("halat=  C-A")
                .Items.Add("Sf1=  " & Sf1)
                .Items.Add("Sc1=  " & Sc1)
                .Items.Add("Sf2=  " & Sf2)
                .Items.Add("L=  " & L)
                .Items.Add("L2=  " & l2)
                .Items.Add("Vc=  " & vc)
                .Items.Add("Vf=  " & Vf)
            End With

            hajm2.txtc.Text = vc
            hajm2.txtf.Text = Vf
        End If

    End Sub
    ''' <summary>
    ''' The arithmetic is identical to AC, with "d" taking the place of "c" and different labels in
    ''' the list.
    ''' </summary>
    Public Sub AD()


        If hajm2.txt4.Text = "a" Or hajm2.txt4.Text = "A" Then

            Sc1 = 0
            Sf1 = Val(hajm2.txt6.Text)
            Sc2 = Val(hajm2.txt55.Text)
            Sf2 = Val(hajm2.txt66.Text)
            L = Val(hajm2.txt7.Text)

            l2 = Sc2 * L / (Sf1 + Sc2)
            Vf = L * (Sf1 + Sf2) / 2
            vc = l2 * (Sc2 / 2)
            With hajm2.List1
                .Items.Clear()
                .Items.Add("halat=  A-D")
                .Items.Add("Sf1=  " & Sf1)
                .Items.Add("Sf2=  " & Sf2)
                .Items.Add("Sc2=  " & Sc2)
                .Items.Add("L=  " & L)
                .Items.Add("L2=  " & l2)
                .Items.Add("Vc=  " & vc)
                .Items.Add("Vf=  " & Vf)
            End With
            hajm2.txtc.Text = vc
            hajm2.txtf.Text = Vf

        End If


        ' Same steps as the "c" branch of AC: Sc2 is zeroed, and the split pairs Sc1 with Sf2.
        If hajm2.txt4.Text = "d" Or hajm2.txt4.Text = "D" Then

            Sc1 = Val(hajm2.txt5.Text)
            Sf1 = Val(hajm2.txt6.Text)
            Sc2 = 0
            Sf2 = Val(hajm2.txt66.Text)
            L = Val(hajm2.txt7.Text)

            l2 = Sc1 * L / (Sf2 + Sc1)
            Vf = L * (Sf2 + Sf1) / 2
            vc = l2 * (Sc1 / 2)

            With hajm2.List1
                .Items.Clear()
                .Items.Add("halat=  D-A")
                .Items.Add("Sf1=  " & Sf1)
                .Items.Add("Sc1=  " & Sc1)
                .Items.Add("Sf2=  " & Sf2)
                .Items.Add("L=  " & L)
                .Items.Add("L2=  " & l2)
                .Items.Add("Vc=  " & vc)
                .Items.Add("Vf=  " & Vf)
            End With

            hajm2.txtc.Text = vc
            hajm2.txtf.Text = Vf
        End If

    End Sub
    ''' <summary>
    ''' This mirrors AC with the roles swapped. Vc is the full-length trapezoid of Sc1 and Sc2, and
    ''' Vf is a triangle over a part of L proportional to the single Sf value.
    ''' </summary>
    Public Sub BC()
        If hajm2.txt4.Text = "b" Or hajm2.txt4.Text = "B" Then


            Sc1 = Val(hajm2.txt5.Text)
            Sf1 = 0
            Sc2 = Val(hajm2.txt55.Text)
            Sf2 = Val(hajm2.txt66.Text)
            L = Val(hajm2.txt7.Text)

            ' Worked case: Sc1 = 5, Sf2 = 5, Sc2 = 3 and L = 8 give l2 = 4, vc = 8 * 8 / 2 = 32
            ' and Vf = 4 * 2.5 = 10.
            l2 = Sf2 * L / (Sc1 + Sf2)
            vc = L * (Sc1 + Sc2) / 2
            Vf = l2 * (Sf2 / 2)
            With hajm2.List1
                .Items.Clear()
                .Items.Add("halat=  B-C")
                .Items.Add("Sc1=  " & Sc1)
                .Items.Add("Sf2=  " & Sf2)
                .Items.Add("Sc2=  " & Sc2)
                .Items.Add("L=  " & L)
                .Items.Add("L2=  " & l2)
                .Items.Add("Vc=  " & vc)
                .Items.Add("Vf=  " & Vf)
            End With
            hajm2.txtc.Text = vc
            hajm2.txtf.Text = Vf

        End If
        ' Mirrored branch: Sf2 is zeroed, and the split pairs Sf1 with Sc2.
        If hajm2.txt4.Text = "c" Or hajm2.txt4.Text = "C" Then

            Sc1 = Val(hajm2.txt5.Text)
            Sf1 = Val(hajm2.txt6.Text)
            Sc2 = Val(hajm2.txt55.Text)
            Sf2 = 0
            L = Val(hajm2.txt7.Text)

            l2 = Sf1 * L / (Sc2 + Sf1)
            vc = L * (Sc1 + Sc2) / 2
            Vf = l2 * (Sf1 / 2)
            With hajm2.List1
                .Items.Clear()
                .Items.Add("halat=  C-B")
                .Items.Add("Sf1=  " & Sf1)
                .Items.Add("Sc1=  " & Sc1)
                .Items.Add("Sc2=  " & Sc2)
                .Items.Add("L=  " & L)
                .Items.Add("L2=  " & l2)
                .Items.Add("Vc=  " & vc)
                .Items.Add("Vf=  " & Vf)
            End With
            hajm2.txtc.Text = vc
            hajm2.txtf.Text = Vf
        End If
    End Sub
    ''' <summary>
    ''' The arithmetic is identical to BC, with "d" in place of "c" and the labels B-D and D-B.
    ''' </summary>
    Public Sub BD()
        If hajm2.txt4.Text = "b" Or hajm2.txt4.Text = "B" Then


            Sc1 = Val(hajm2.txt5.Text)
            Sf1 = 0
            Sc2 = Val(hajm2.txt55.Text)
            Sf2 = Val(hajm2.txt66.Text)
            L = Val(hajm2.txt7.Text)

            l2 = Sf2 * L / (Sc1 + Sf2)
            vc = L * (Sc1 + Sc2) / 2
            Vf = l2 * (Sf2 / 2)
            With hajm2.List1
                .Items.Clear()
                .Items.Add("halat=  B-D")
                .Items.Add("Sc1=  " & Sc1)
                .Items.Add("Sf2=  " & Sf2)
                .Items.Add("Sc2=  " & Sc2)
                .Items.Add("L=  " & L)
                .Items.Add("L2=  " & l2)
                .Items.Add("Vc=  " & vc)
                .Items.Add("Vf=  " & Vf)
            End With
            hajm2.txtc.Text = vc
            hajm2.txtf.Text = Vf

        End If

        ' Same steps as the "c" branch of BC.
        If hajm2.txt4.Text = "d" Or hajm2.txt4.Text = "D" Then

            Sc1 = Val(hajm2.txt5.Text)
            Sf1 = Val(hajm2.txt6.Text)
            Sc2 = Val(hajm2.txt55.Text)
            Sf2 = 0
            L = Val(hajm2.txt7.Text)

            l2 = Sf1 * L / (Sc2 + Sf1)
            vc = L * (Sc1 + Sc2) / 2
            Vf = l2 * (Sf1 / 2)
            With hajm2.List1
                .Items.Clear()
                .Items.Add("halat=  D-B")
                .Items.Add("Sf1=  " & Sf1)
                .Items.Add("Sc1=  " & Sc1)
                .Items.Add("Sc2=  " & Sc2)
                .Items.Add("L=  " & L)
                .Items.Add("L2=  " & l2)
                .Items.Add("Vc=  " & vc)
                .Items.Add("Vf=  " & Vf)
            End With
            hajm2.txtc.Text = vc
            hajm2.txtf.Text = Vf
        End If
    End Sub
    ''' <summary>
    ''' Both ends carry both kinds of value, so two splits are made. The first split divides L
    ''' between Sf1 and Sc2, and the second divides L between Sc1 and Sf2. Each volume is the sum of
    ''' two triangles, one from each split.
    ''' </summary>
    Public Sub CD()

        ' The "c" and "d" branches run the same formulas and differ only in the label written to
        ' the list.
        If hajm2.txt4.Text = "c" Or hajm2.txt4.Text = "C" Then


            Sc1 = Val(hajm2.txt5.Text)
            Sf1 = Val(hajm2.txt6.Text)
            Sc2 = Val(hajm2.txt55.Text)
            Sf2 = Val(hajm2.txt66.Text)
            L = Val(hajm2.txt7.Text)

            ' These two parts, l1 and l2, come from the split of L between Sf1 and Sc2.
            l1 = L * Sf1 / (Sf1 + Sc2)
            l2 = L * Sc2 / (Sf1 + Sc2)
            ' L1prim and L2prim come from the second split, of L between Sc1 and Sf2. A zero
            ' denominator in either split turns the dependent volume into NaN.
            L1prim = L * Sc1 / (Sf2 + Sc1)
            L2prim = L * Sf2 / (Sf2 + Sc1)


            ' Worked case: Sf1 = 2, Sc2 = 2, Sc1 = 3, Sf2 = 1 and L = 8 give l1 = l2 = 4, L1prim =
            ' 6 and L2prim = 2. That makes vc = 4 + 9 = 13 and Vf = 4 + 1 = 5.
            vc = l2 * Sc2 / 2 + L1prim * (Sc1 / 2)
            Vf = l1 * Sf1 / 2 + L2prim * (Sf2 / 2)


            With hajm2.List1
                .Items.Clear()
                .Items.Add("halat=  C-D")
                .Items.Add("Sf1=  " & Sf1)
                .Items.Add("Sc1=  " & Sc1)
                .Items.Add("Sf2=  " & Sf2)
                .Items.Add("Sc2=  " & Sc2)
                .Items.Add("L=  " & L)
                .Items.Add("L1=  " & l1)
                .Items.Add("L2=  " & l2)
                .Items.Add("L1'=  " & L1prim)
                .Items.Add("L2'=  " & L2prim)
                .Items.Add("Vc=  " & vc)
                .Items.Add("Vf=  " & Vf)
            End With

            hajm2.txtc.Text = vc
            hajm2.txtf.Text = Vf

        End If


        ' This branch repeats the "c" branch exactly, writing the label D-C instead.
        If hajm2.txt4.Text = "d" Or hajm2.txt4.Text = "D" Then

            Sc1 = Val(hajm2.txt5.Text)
            Sf1 = Val(hajm2.txt6.Text)
            Sc2 = Val(hajm2.txt55.Text)
            Sf2 = Val(hajm2.txt66.Text)
            L = Val(hajm2.txt7.Text)

            l1 = L * Sf1 / (Sf1 + Sc2)
            l2 = L * Sc2 / (Sf1 + Sc2)
            L1prim = L * Sc1 / (Sf2 + Sc1)
            L2prim = L * Sf2 / (Sf2 + Sc1)


            vc = l2 * Sc2 / 2 + L1prim * (Sc1 / 2)
            Vf = l1 * Sf1 / 2 + L2prim * (Sf2 / 2)

            With hajm2.List1
                .Items.Clear()
                .Items.Add("halat=  D-C")
                .Items.Add("Sf1=  " & Sf1)
                .Items.Add("Sc1=  " & Sc1)
                .Items.Add("Sf2=  " & Sf2)
                .Items.Add("Sc2=  " & Sc2)
                .Items.Add("L=  " & L)
                .Items.Add("L1=  " & l1)
                .Items.Add("L2=  " & l2)
                .Items.Add("L1'=  " & L1prim)
                .Items.Add("L2'=  " & L2prim)
                .Items.Add("Vc=  " & vc)
                .Items.Add("Vf=  " & Vf)
            End With

            hajm2.txtc.Text = vc
            hajm2.txtf.Text = Vf
        End If
    End Sub


End Module
