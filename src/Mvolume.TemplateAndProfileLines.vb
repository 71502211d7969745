' Draws road cross-section templates and longitudinal profiles into CAD windows, and recalculates
' level columns in a data grid. A cross-section is built from a parameter record found in
' "_vol3.dat" and drawn beside a fixed reference outline. The ground and project profiles come
' from "_vol1.dat" and "_Proje.dat", with elevations multiplied by 10 before plotting, and lock
' points from "_Lock.dat" are marked on top. drawproject1 calls drawground1 first, so the ground
' line is on the sheet before the project line is added. Every data file path is
' masirs.masir1.Text plus a fixed suffix.
Partial Module Mvolume

    ''' <summary>
    ''' Starts a new drawing and draws a fixed left reference outline in colour 1. When a template
    ''' type is entered, it also draws the right reference outline and the computed left and right
    ''' half-sections in colour 2, each starting from the project elevation. Outward from the
    ''' centre, each side runs two segments at a percent cross-fall, then a drop, a flat bottom and
    ''' a rise.
    ''' </summary>
    Public Sub mokhtasatnp1()
        Dim q, r, s, t, u, v, w, x, y, z, aa, ab, ac, ad As Single
        Dim aht, abt, axt, axl, ext, exl, edt, edl, aaat, ccct, ahl, abl As Single
        Dim projecttype As String, intError As Integer, aha As Integer

        ' Create FreeCad Output Window
        CadApi.CadFileNew(draw3.hDwg, draw3.hVecWnd)

        Dim v1$, v2$, v3$, v4$, v5$, v6$, v7$, v8$, v9$, va$, vb$, vc$, vd$, ve$, vf$
        Dim typep As String
        ' Only the first polyline uses these defaults, because the variables are overwritten
        ' before the next draw.
        aht = 0
        abt = 0
        axt = -5.4
        axl = -0.32
        ext = -6.5
        exl = -0.39
        edt = -7.4
        edl = -2.2
        aaat = -8.2
        ccct = -2.2
        ahl = -8.9
        abl = -0.7

        draw3.Show()
        CadApi.CadClearVertices()
        ' Vertices run from the outer end in to the centre. CadAddPolyline joins the vertices
        ' added since CadClearVertices.
        CadApi.CadAddVertex(ahl, abl, 0)
        CadApi.CadAddVertex(aaat, ccct, 0)
        CadApi.CadAddVertex(edt, edl, 0)
        CadApi.CadAddVertex(ext, exl, 0)
        CadApi.CadAddVertex(axt, axl, 0)
        CadApi.CadAddVertex(aht, abt, 0)
        aha = CadApi.CadAddPolyline(draw3.hDwg, 0, 0)
        CadApi.CadEntityPutColor(aha, 1)
        v1$ = "" : v2$ = "" : v3$ = "" : v4$ = "" : v5$ = "" : v6$ = "" : v7$ = "" : v8$ = "" : v9$ = ""
        va$ = "" : vb$ = "" : vc$ = "" : vd$ = "" : ve$ = "" : vf$ = ""
        ' If the type is empty, no file is read and only the left reference outline is drawn.
        typep = section.tType.Text


        If section.tType.Text = "" Then
            MsgBox("سطحی معرفی نشده")
        Else
            ' Each record has 15 comma-separated fields. The loop stops at the first record whose
            ' first field equals the type, so a later duplicate is ignored. If nothing matches,
            ' every parameter stays zero.
            intError = FreeFile()
            FileOpen(intError, masirs.masir1.Text + "_vol3.dat", OpenMode.Input)

            Do While Not EOF(intError)
                Input(intError, v1$)
                Input(intError, v2$)
                Input(intError, v3$)
                Input(intError, v4$)
                Input(intError, v5$)
                Input(intError, v6$)
                Input(intError, v7$)
                Input(intError, v8$)
                Input(intError, v9$)
                Input(intError, va$)
                Input(intError, vb$)
                Input(intError, vc$)
                Input(intError, vd$)
                Input(intError, ve$)
                Input(intError, vf$)
                If typep = v1$ Then
                    projecttype = v1$
                    w = Val(v2$)
                    x = Val(v3$)
                    y = Val(v4$)
                    z = Val(v5$)
                    aa = Val(v6$)
                    ab = Val(v7$)
                    ac = Val(v8$)
                    ad = Val(v9$)
                    q = Val(va$)
                    r = Val(vb$)
                    s = Val(vc$)
                    t = Val(vd$)
                    u = Val(ve$)
                    v = Val(vf$)
                    Exit Do
                End If
            Loop
            ' Called without an argument, FileClose closes every file opened with FileOpen.
            FileClose()

            ' Example with stproject 100, w = 3.5 and aa = 2: the angle is Atan(0.02), giving axt
            ' ≈ -3.4993 and axl ≈ 99.93. A negative aa raises the edge instead.
            aht = 0
            abt = Val(draw3.stproject.Text)
            axt = -w * System.Math.Cos(System.Math.Atan(aa / 100))
            axl = abt - w * System.Math.Sin(System.Math.Atan(aa / 100))
            ext = axt - y * System.Math.Cos(System.Math.Atan(aa / 100))
            exl = axl - y * System.Math.Sin(System.Math.Atan(aa / 100))
            ' Cos(Atan(1/q))/Sin(Atan(1/q)) equals q, so a drop of height u spans u*q
            ' horizontally. For example, u = 2 and q = 1.5 move edt 3 units left while the level
            ' falls by 2.
            edt = ext - u * System.Math.Cos(System.Math.Atan(1 / q)) / System.Math.Sin(System.Math.Atan(1 / q))
            edl = exl - u
            aaat = edt - s
            ccct = edl
            ' The rise uses ac in the same way. It climbs u again, so abl ends level with exl.
            ahl = aaat - u * System.Math.Cos(System.Math.Atan(1 / ac)) / System.Math.Sin(System.Math.Atan(1 / ac))
            abl = ccct + u

            draw3.Show()
            CadApi.CadClearVertices()
            CadApi.CadAddVertex(ahl, abl, 0)
            CadApi.CadAddVertex(aaat, ccct, 0)
            CadApi.CadAddVertex(edt, edl, 0)
            CadApi.CadAddVertex(ext, exl, 0)
            CadApi.CadAddVertex(axt, axl, 0)
            CadApi.CadAddVertex(aht, abt, 0)
            aha = CadApi.CadAddPolyline(draw3.hDwg, 0, 0)
            CadApi.CadEntityPutColor(aha, 2)

            ' The right reference outline mirrors the left one about the centre line.
            aht = 0
            abt = 0
            axt = 5.4
            axl = -0.32
            ext = 6.5
            exl = -0.39
            edt = 7.4
            edl = -2.2
            aaat = 8.2
            ccct = -2.2
            ahl = 8.9
            abl = -0.7

            CadApi.CadClearVertices()
            CadApi.CadAddVertex(ahl, abl, 0)
            CadApi.CadAddVertex(aaat, ccct, 0)
            CadApi.CadAddVertex(edt, edl, 0)
            CadApi.CadAddVertex(ext, exl, 0)
            CadApi.CadAddVertex(axt, axl, 0)
            CadApi.CadAddVertex(aht, abt, 0)
            aha = CadApi.CadAddPolyline(draw3.hDwg, 0, 0)
            CadApi.CadEntityPutColor(aha, 1)
            aht = 0
            abt = Val(draw3.stproject.Text)
            ' The right side swaps in its own parameters: x and z at slope ab, v with r, t and ad.
            ' Each horizontal step is added rather than subtracted.
            axt = x * System.Math.Cos(System.Math.Atan(ab / 100))
            axl = abt - x * System.Math.Sin(System.Math.Atan(ab / 100))
            ext = axt + z * System.Math.Cos(System.Math.Atan(ab / 100))
            exl = axl - z * System.Math.Sin(System.Math.Atan(ab / 100))
            edt = ext + v * System.Math.Cos(System.Math.Atan(1 / r)) / System.Math.Sin(System.Math.Atan(1 / r))
            edl = exl - v
            aaat = edt + t
            ccct = edl
            ahl = aaat + v * System.Math.Cos(System.Math.Atan(1 / ad)) / System.Math.Sin(System.Math.Atan(1 / ad))
            abl = ccct + v

            draw3.Show()
            CadApi.CadClearVertices()
            CadApi.CadAddVertex(ahl, abl, 0)
            CadApi.CadAddVertex(aaat, ccct, 0)
            CadApi.CadAddVertex(edt, edl, 0)
            CadApi.CadAddVertex(ext, exl, 0)
            CadApi.CadAddVertex(axt, axl, 0)
            CadApi.CadAddVertex(aht, abt, 0)
            aha = CadApi.CadAddPolyline(draw3.hDwg, 0, 0)
            CadApi.CadEntityPutColor(aha, 2)

            ' Update drawing window
            CadApi2.CadUpdate(draw3.hDwg)
            CadApi.CadExecute(draw3.hDwg, draw3.hVecWnd, 102)

        End If

    End Sub
    ''' <summary>
    ''' Rewrites DG1 columns 1 and 3 according to the mode in comboR. Mode 0 copies values as
    ''' numbers. Mode 1 makes a running total and then adds the reference from column 2 of the DG2
    ''' row chosen in comboname. Mode 2 adds that reference to each value directly.
    ''' </summary>
    Public Sub Tabdil_vagheii()
        Dim i, j As Integer, Sjame(50) As String, Vjame(50) As String
        If section.comboR.SelectedIndex = 0 Then
            j = 1
            ' Rows are read from index 0 until the key cell is empty or 50 rows are taken. Storage
            ' starts at index 1 so that j - 1 refers to the previous row.
            Do Until CStr(section.DG1.Rows(j - 1).Cells(0).Value) = ""
                Sjame(j) = Val(section.DG1.Rows(j - 1).Cells(1).Value)
                j = j + 1
                If j > 50 Then Exit Do
            Loop
        ElseIf section.comboR.SelectedIndex = 1 Then
            j = 1
            Do Until CStr(section.DG1.Rows(j - 1).Cells(0).Value) = ""
                ' Sjame(0) is never assigned and Val of it is 0, so the total starts at zero. For
                ' example, 2, 3, 5 with reference 100 become 2, 5, 10 and then 102, 105, 110.
                Sjame(j) = Val(section.DG1.Rows(j - 1).Cells(1).Value) + Val(Sjame(j - 1))
                j = j + 1
                If j > 50 Then Exit Do
            Loop
            j = 1
            Do Until CStr(section.DG1.Rows(j - 1).Cells(0).Value) = ""
                Sjame(j) = Val(Sjame(j)) + Val(section.DG2.Rows(section.comboname.SelectedIndex).Cells(2).Value)
                j = j + 1
                If j > 50 Then Exit Do
            Loop
        ElseIf section.comboR.SelectedIndex = 2 Then
            j = 1
            Do Until CStr(section.DG1.Rows(j - 1).Cells(0).Value) = ""
                Sjame(j) = Val(section.DG1.Rows(j - 1).Cells(1).Value) + Val(section.DG2.Rows(section.comboname.SelectedIndex).Cells(2).Value)
                j = j + 1
                If j > 50 Then Exit Do
            Loop
        End If

        ' All 50 slots are written back, so the grid needs at least 50 rows. Slots past the last
        ' entry hold Nothing and clear their cells.
        For i = 1 To 50
            section.DG1.Rows(i - 1).Cells(1).Value = Sjame(i)
        Next i
        ' Find Vjame
        If section.comboR.SelectedIndex = 0 Then
            j = 1
            Do Until CStr(section.DG1.Rows(j - 1).Cells(2).Value) = ""
                Vjame(j) = Val(section.DG1.Rows(j - 1).Cells(3).Value)
                j = j + 1
                If j > 50 Then Exit Do
            Loop
        ElseIf section.comboR.SelectedIndex = 1 Then
            j = 1
            Do Until CStr(section.DG1.Rows(j - 1).Cells(2).Value) = ""
                Vjame(j) = Val(section.DG1.Rows(j - 1).Cells(3).Value) + Val(Vjame(j - 1))
                j = j + 1
                If j > 50 Then Exit Do
            Loop
            j = 1
            Do Until CStr(section.DG1.Rows(j - 1).Cells(2).Value) = ""
                Vjame(j) = Val(Vjame(j)) + Val(section.DG2.Rows(section.comboname.SelectedIndex).Cells(2).Value)
                j = j + 1
                If j > 50 Then Exit Do
            Loop
        ElseIf section.comboR.SelectedIndex = 2 Then
            j = 1
            Do Until CStr(section.DG1.Rows(j - 1).Cells(2).Value) = ""
                Vjame(j) = Val(section.DG1.Rows(j - 1).Cells(3).Value) + Val(section.DG2.Rows(section.comboname.SelectedIndex).Cells(2).Value)
                j = j + 1
                If j > 50 Then Exit Do
            Loop
        End If

        For i = 1 To 50
            section.DG1.Rows(i - 1).Cells(3).Value = Vjame(i)
        Next i
    End Sub
    ''' <summary>
    ''' Recursive quicksort of arayname from L to R inclusive, in ascending order. Arrays are
    ''' reference types, so the swaps reach the caller's array despite ByVal.
    ''' </summary>
    Public Sub sort(ByVal arayname() As Single, ByVal L As Single, ByVal R As Single)
        Dim i As Single, j As Single, k, x As Single
        i = L
        j = R
        ' If L + R is odd, the Single index is rounded on conversion. For example, (0 + 3) / 2 =
        ' 1.5 picks element 2.
        x = arayname((L + R) / 2)
        Do
            Do While arayname(i) < x And i < R
                i = i + 1
            Loop
            Do While x < arayname(j) And j > L
                j = j - 1
            Loop
            ' Both indices step past each swap, so the loop always advances. When they cross, L..j
            ' holds no value above the pivot and i..R none below it.
            If i <= j Then
                k = arayname(i)
                arayname(i) = arayname(j)
                arayname(j) = k
                i = i + 1
                j = j - 1
            End If
        Loop While i <= j
        If L < j Then sort(arayname, L, j)
        If i < R Then sort(arayname, i, R)
    End Sub

    ''' <summary>
    ''' Opens a new draw1 drawing with layer "0" locked, plots the ground profile in colour 96, then
    ''' calls kadr_Project.
    ''' </summary>
    Public Sub drawground1()
        Dim str1, str2, str3, str4 As String, qj As String, intError, k As Integer
        draw1.Show()
        CadApi.CadFileNew(draw1.hDwg, draw1.hVecWnd)
        CadApi.CadLayerPutLock(CadApi.CadGetLayerByName(draw1.hDwg, "0"), True)
        CadApi2.CadRegen(draw1.hDwg)

        CadApi.CadClearVertices()
        str1 = "" : str2 = "" : str3 = "" : str4 = ""

        intError = FreeFile()
        FileOpen(intError, masirs.masir1.Text + "_vol1.dat", OpenMode.Input)
        k = 1
        Do Until EOF(intError)
            ' Each record has four fields: a name, x, y and a fourth field that is read but
            ' unused.
            Input(intError, str1$)
            Input(intError, str2$)
            Input(intError, str3$)
            Input(intError, str4$)
            ' Records fill the module-level SName, Lxg and Lyg arrays from index 1. Lyg is stored
            ' unscaled. With three records, k ends at 4 and N at 3.
            SName(k) = str1$
            Lxg(k) = Val(str2)
            Lyg(k) = Val(str3)
            CadApi.CadAddVertex(Lxg(k), Lyg(k) * 10, 0)
            k = k + 1
        Loop
        FileClose()

        N = k - 1

        qj = CadApi.CadAddPolyline(draw1.hDwg, 0, 0)
        CadApi.CadEntityPutColor(qj, 96)


        CadApi.CadExecute(draw1.hDwg, draw1.hVecWnd, 102)
        kadr_Project()

    End Sub

    ''' <summary>
    ''' Draws the ground profile through drawground1. It then overlays the project line in colour 5
    ''' with a dash-dot linetype, the vertical curves and the lock markers.
    ''' </summary>
    Public Sub drawproject1()
        drawground1()


        Dim str1 As String = "", str2 As String = "", str3 As String = "", qj As String
        Dim Ix(2000000), Iy(2000000) As Single, strl, slop As String
        Dim intError, k, kj As Integer
        draw1.Show()
        ' Clearing the buffer keeps any leftover ground vertices out of the project polyline.
        CadApi.CadClearVertices()
        intError = FreeFile()
        k = 1
        ' Records have three fields; the third is ignored. Y is multiplied by 10 to match the
        ' ground profile's scale.
        FileOpen(intError, masirs.masir1.Text + "_Proje.dat", OpenMode.Input)
        Do While Not EOF(intError)
            Input(intError, str1$)
            Input(intError, str2$)
            Input(intError, str3$)
            Ix(k) = Val(str1)
            Iy(k) = Val(str2)

            CadApi.CadAddVertex(Ix(k), (Iy(k) * 10), 0)
            k = k + 1
        Loop
        FileClose(intError)
        kj = k - 1
        slop = "1,0,-1"
        strl = CadApi.CadAddLinetype(draw1.hDwg, "L_1", slop, "- . - . ")
        CadApi2.CadRegen(draw1.hDwg)
        CadApi.CadSetCurLinetypeByName(draw1.hDwg, "L_1")
        qj = CadApi.CadAddPolyline(draw1.hDwg, 0, 0)
        CadApi.CadEntityPutColor(qj, 5)
        ' Restoring "ByLayer" stops later entities, including the vertical curves, from inheriting
        ' "L_1".
        CadApi.CadSetCurLinetypeByName(draw1.hDwg, "ByLayer")

        Vertical_Curve_drawing()

        intError = FreeFile()
        FileOpen(intError, masirs.masir1.Text + "_Lock.dat", OpenMode.Input)
        Do While Not EOF(intError)
            Input(intError, str1$)
            Input(intError, str2$)
            Input(intError, str3$)
            ' Records with an empty first field are skipped. Any other record gets a point, a
            ' 4-unit cross in colour 22 and a chainage label 7.5 units left and 2 units below.
            If str1 = "" Then

            Else


                CadApi.CadAddPoint(draw1.hDwg, Val(str2), (Val(str3) * 10), 0)
                qj = CadApi.CadAddLine(draw1.hDwg, Val(str2) - 2, (Val(str3) * 10), 0, Val(str2) + 2, (Val(str3) * 10), 0)
                CadApi.CadEntityPutColor(qj, 22)
                qj = CadApi.CadAddLine(draw1.hDwg, Val(str2), (Val(str3) * 10) + 2, 0, Val(str2), (Val(str3) * 10) - 2, 0)
                CadApi.CadEntityPutColor(qj, 22)
                qj = CadApi.CadAddText2(draw1.hDwg, "Lock Project Elev. @ ch." + str2, (Val(str2) - 7.5), (Val(str3) * 10) - 2, 0, 0, 0.7, 1, 0, 0)
                CadApi.CadEntityPutColor(qj, 22)
                ' The caption sits at h1 - 12, not at the lock's elevation, so all lock captions
                ' share one row.
                qj = CadApi.CadAddText2(draw1.hDwg, "Lock", (Val(str2) - 3), h1 - 12, 0, 0, 1.5, 1.5, 0, 0)
                CadApi.CadEntityPutColor(qj, 22)
            End If
        Loop
        FileClose(intError)

        ' Update FreeCad Window
        CadApi2.CadUpdate(draw1.hDwg)
    End Sub

End Module
