' Draws a longitudinal profile sheet into the CAD drawing from shared point arrays: for points 1
' to N, Lxg gives each station, used directly as the x coordinate, Lyg gives its ground elevation
' and SName its name. Elevations are drawn at ten times scale, and h1 and h2, taken from the
' lowest and highest elevation, set the height of every band row, the frame and the elevation
' ticks. Per-point labels come first, then band rows with captions, the outer frame, the vertical
' ordinates and the elevation scale, and finally the view is refreshed. N must be at least 1, and
' Lxg(0) is overwritten.
Partial Module Mvolume
    Sub kadr_Project()
        Dim id As String
        Dim i As Integer

        CadApi.CadAddTStyle(draw1.hDwg, "style1", "italic.vcf")
        CadApi.CadSetCurTStyleByName(draw1.hDwg, "style1")

        draw1.Show()
        ' Scans points 1 to N for the lowest and highest ground elevation, starting both from
        ' point 1.
        thmin = Lyg(1)
        thmax = Lyg(1)
        For i = 1 To N
            If thmin >= Lyg(i) Then
                thmin = Lyg(i)
            End If
            If thmax < Lyg(i) Then
                thmax = Lyg(i)
            End If
        Next
        ' Scaling by 10 and adding 40 puts h1 - 50 at thmin*10 - 10, the datum line that the
        ' ordinates start from. For example, thmin = 12.3 gives h1 = 163 and a datum at 113.
        h1 = thmin * 10
        h2 = thmax * 10

        h1 = h1 + 40
        ' Acts as a sentinel for the previous-station test below: point 1 compares against a
        ' thousands part of 1, so a first station of 500 gets the double mark and a station of
        ' 1200 does not.
        Lxg(0) = 1000
        For i = 1 To N
            k1 = Lxg(i)
            k2 = Lyg(i)

            Dim x1 As Single = Val(k1)
            Dim y1 As Single = h1 - 74

            ' Labels are rotated a quarter turn so they read vertically, and each one is stacked
            ' at its own height below h1.
            id = CadApi.CadAddText2(draw1.hDwg, SName(i), x1, y1 - 25 - 3, 0, 0, 3, 1, Math.PI / 2, 0)
            CadApi.CadEntityPutColor(CInt(id), 150)


            x1 = Val(k1)
            y1 = h1 - 60
            k2 = CStr(Math.Round(Val(k2), 2))
            id = CadApi.CadAddText2(draw1.hDwg, CStr(k2), x1, y1 - 29, 0, 0, 3, 1, Math.PI / 2, 0)
            CadApi.CadEntityPutColor(CInt(id), 96)


            x1 = Val(k1)
            y1 = h1 - 92
            ' Splits the station into its part within the thousand and its thousands count. For
            ' example, 2345.678 gives "345.68" here and "2 +" on the next label.
            id = CadApi.CadAddText2(draw1.hDwg, Math.Round(Val(Lxg(i)) - (Int(Val(Lxg(i))) \ 1000) * 1000, 2), x1, y1 - 25, 0, 0, 3, 1, Math.PI / 2, 0)
            CadApi.CadEntityPutColor(CInt(id), 5)
            x1 = Val(k1)
            y1 = h1 - 102
            id = CadApi.CadAddText2(draw1.hDwg, Math.Round(Int(Val(Lxg(i))) \ 1000, 2) & " +", x1, y1 - 25, 0, 0, 3, 1, Math.PI / 2, 0)
            CadApi.CadEntityPutColor(CInt(id), 5)
            If Int(Val(Lxg(i - 1))) \ 1000 <> Int(Val(Lxg(i))) \ 1000 Then
                id = CadApi.CadAddLine(draw1.hDwg, CSng(Lxg(i)) + 2, h1 - 103, 0, CSng(Lxg(i)) + 2, h1 - 130, 0)
                CadApi.CadEntityPutColor(CInt(id), 20)
                id = CadApi.CadAddLine(draw1.hDwg, CSng(Lxg(i)) + 2.2, h1 - 103, 0, CSng(Lxg(i)) + 2.2, h1 - 130, 0)
                CadApi.CadEntityPutColor(CInt(id), 20)
            End If
        Next

        ' The datum label reads thmin - 1 because the line sits at thmin*10 - 10.
        id = CadApi.CadAddText2(draw1.hDwg, "Elev:" & (h1 - 25 - 25) / 10, 2, h1 - 25 - 25 + 2, 0, 0, 2, 0.8, CSng(0), 5)
        CadApi.CadEntityPutColor(CInt(id), 7)

        id = CadApi.CadAddLine(draw1.hDwg, CSng(0), CSng(h1 - 25 - 25), 0, Val(Lxg(N)) + 20, CSng(h1 - 25 - 25), 0)
        CadApi.CadEntityPutColor(CInt(id), 60)

        id = CadApi.CadAddLine(draw1.hDwg, CSng(0), CSng(h1 - 25 - 25), 0, CSng(-50), CSng(h1 - 25 - 25), 0)
        CadApi.CadEntityPutColor(CInt(id), 60)

        ' Each band caption sits at x = -50, and the separator lines between bands run from there
        ' to 20 past the last station.
        CadApi.CadSetTextHeight(draw1.hDwg, 4)
        id = CadApi.CadAddText(draw1.hDwg, "Project", CSng(-50), CSng(h1 - 35 - 25), 0)
        CadApi.CadEntityPutColor(CInt(id), 1)
        id = CadApi.CadAddText(draw1.hDwg, "Elevation", CSng(-50), CSng(h1 - 40 - 25), 0)
        CadApi.CadEntityPutColor(CInt(id), 1)

        CadApi.CadAddLine(draw1.hDwg, CSng(-50), CSng(h1 - 70), 0, Val(Lxg(N)) + 20, CSng(h1 - 70), 0)
        id = CadApi.CadAddText(draw1.hDwg, "Ground", CSng(-50), CSng(h1 - 80), 0)
        CadApi.CadEntityPutColor(CInt(id), 96)
        id = CadApi.CadAddText(draw1.hDwg, "Elevation", CSng(-50), CSng(h1 - 85), 0)
        CadApi.CadEntityPutColor(CInt(id), 96)

        CadApi.CadAddLine(draw1.hDwg, CSng(-50), CSng(h1 - 90), 0, Val(Lxg(N)) + 20, CSng(h1 - 90), 0)
        id = CadApi.CadAddText(draw1.hDwg, "Stations", CSng(-50), CSng(h1 - 99), 0)
        CadApi.CadEntityPutColor(CInt(id), 150)


        CadApi.CadAddLine(draw1.hDwg, CSng(-50), CSng(h1 - 103), 0, Val(Lxg(N)) + 20, CSng(h1 - 103), 0)
        id = CadApi.CadAddText(draw1.hDwg, "Station ", CSng(-50), CSng(h1 - 114), 0)
        CadApi.CadEntityPutColor(CInt(id), 5)
        id = CadApi.CadAddText(draw1.hDwg, "Location", CSng(-50), CSng(h1 - 121), 0)
        CadApi.CadEntityPutColor(CInt(id), 5)

        CadApi.CadAddLine(draw1.hDwg, CSng(-50), CSng(h1 - 130), 0, Val(Lxg(N)) + 20, CSng(h1 - 130), 0)
        CadApi.CadEntityPutColor(CInt(id), 5)

        id = CadApi.CadAddText(draw1.hDwg, "Slopes", CSng(-50), CSng(h1 - 145), 0)
        CadApi.CadEntityPutColor(CInt(id), 154)

        CadApi.CadAddLine(draw1.hDwg, CSng(-50), CSng(h1 - 155), 0, Val(Lxg(N)) + 20, CSng(h1 - 155), 0)

        id = CadApi.CadAddText(draw1.hDwg, "Hor. Curves", CSng(-50), CSng(h1 - 172), 0)
        CadApi.CadEntityPutColor(CInt(id), 7)

        CadApi.CadAddLine(draw1.hDwg, CSng(-50), CSng(h1 - 185), 0, Val(Lxg(N)) + 20, CSng(h1 - 185), 0)

        id = CadApi.CadAddText(draw1.hDwg, "Dever", CSng(-50), CSng(h1 - 208), 0)
        CadApi.CadEntityPutColor(CInt(id), 7)

        CadApi.CadAddLine(draw1.hDwg, CSng(-50), CSng(h1 - 230), 0, Val(Lxg(N)) + 20, CSng(h1 - 230), 0)

        id = CadApi.CadAddText(draw1.hDwg, "Dever Location", CSng(-50), CSng(h1 - 240), 0)
        CadApi.CadEntityPutColor(CInt(id), 7)
        CadApi.CadAddLine(draw1.hDwg, CSng(-50), CSng(h1 - 245), 0, Val(Lxg(N)) + 20, CSng(h1 - 245), 0)

        id = CadApi.CadAddText(draw1.hDwg, "KM Dever", CSng(-50), CSng(h1 - 253), 0)
        CadApi.CadEntityPutColor(CInt(id), 7)

        ' The outer frame spans x from -70 to 40 past the last station, and y from h1 - 265 up to
        ' h2 + 65.
        id = CadApi.CadAddLine(draw1.hDwg, CSng(-70), CSng(h1 - 240 - 25), 0, Val(Lxg(N)) + 40, CSng(h1 - 240 - 25), 0)
        CadApi.CadEntityPutColor(CInt(id), 150)
        id = CadApi.CadAddText2(draw1.hDwg, "[http://www.roadprofile.example]  [contact@roadprofile.example] ", CSng(-70), CSng(h1 - 250 - 25), 0, 0, 6, 1, 0, 0)
        CadApi.CadEntityPutColor(CInt(id), 2)
        id = CadApi.CadAddLine(draw1.hDwg, CSng(-70), CSng(h1 - 240 - 25), 0, CSng(-70), CSng(h2 + 40 + 25), 0)
        CadApi.CadEntityPutColor(CInt(id), 150)

        id = CadApi.CadAddLine(draw1.hDwg, CSng(-70), CSng(h2 + 40 + 25), 0, Val(Lxg(N)) + 40, CSng(h2 + 40 + 25), 0)
        CadApi.CadEntityPutColor(CInt(id), 150)

        id = CadApi.CadAddLine(draw1.hDwg, Val(Lxg(N)) + 40, CSng(h2 + 40 + 25), 0, Val(Lxg(N)) + 40, CSng(h1 - 240 - 25), 0)
        CadApi.CadEntityPutColor(CInt(id), 150)


        For i = 1 To N
            ' Each ordinate rises from the datum to the point's elevation at ten times scale.
            id = CadApi.CadAddLine(draw1.hDwg, CSng(Lxg(i)), thmin * 10 - 10, 0, CSng(Lxg(i)), CSng(Lyg(i) * 10), 0)
            CadApi.CadEntityPutColor(CInt(id), 3)
        Next

        k1 = 0
        ' Restores h1 to thmin*10 and then places a tick every 50 drawing units, which is 5
        ' elevation units. With thmin = 12.3 and thmax = 20, ticks fall at 123, 173 and 223, and
        ' the loop ends at 273 because that is past h2 + 50 = 250.
        h1 = h1 - 40
        Do
            If Not Val(k1) >= Val(h2) + 40 Then
                id = CadApi.CadAddText2(draw1.hDwg, "Elev:" & h1 / 10, 2, h1 + 2, 0, 0, 2, 0.8, CSng(0), 5)
                CadApi.CadEntityPutColor(CInt(id), 7)
                id = CadApi.CadAddLine(draw1.hDwg, 2, CSng(h1), 0, 12, CSng(h1), 0)
                CadApi.CadEntityPutColor(CInt(id), 41)
            End If

            k1 = (h1 + 50)
            h1 = h1 + 50
        Loop While Val(k1) <= Val(CStr(h2)) + 50
        ' Refreshes the drawing before command 102 runs on the view window, so the new entities
        ' are included.
        CadApi2.CadUpdate(draw1.hDwg)

        CadApi.CadExecute(draw1.hDwg, draw1.hVecWnd, 102)

    End Sub

End Module
