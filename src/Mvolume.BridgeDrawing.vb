' Draws a symbol and a vertical label into the open drawing for each structure record listed in
' the project's "_Bridg.dat" file. Each record gives a start chainage, an end chainage, a kind and
' an optional note. The record is drawn only where its start chainage equals an entry of Lxg, and
' the matching Lyp entry sets the height. Bridge, Pipe and Tunnel symbols, and the four-sided
' Other symbol, are built from lines and arcs through CadApi. Filled parts are made by registering
' boundary entities with CadApi2.CadAddHatchPath before each CadAddHatch call.
Partial Module Mvolume
 
    Sub Bridge()
        Dim c As Integer
        Dim NC As Integer

        Dim Lstart As String
        Dim Lend As String
        Dim JBridge As String
        Dim Sp As String
        Dim Ent As String
        Dim HatchId As String
        Dim Sy As Single
        Dim Ax As Single
        Dim Ay As Single
        Dim ChColor As Integer

        ' Every line, arc, hatch and label below gets this one colour number.
        ChColor = 191
        Lstart = ""
        Lend = ""
        JBridge = ""
        Sp = ""

        ' The file name is the text of masirs.masir1 with "_Bridg.dat" appended, and FreeFile
        ' picks an unused handle for it.
        NC = FreeFile()
        FileOpen(NC, masirs.masir1.Text & "_Bridg.dat", OpenMode.Input)

        ' EOF is tested only before a record, so the file must hold complete groups of four
        ' comma-separated fields; a short final group makes Input read past the end and raise an
        ' error.
        Do Until EOF(NC)
            Input(NC, Lstart)
            Input(NC, Lend)
            Input(NC, JBridge)
            Input(NC, Sp)

            ' Every entry of Lxg is scanned without stopping at the first hit, so a chainage
            ' listed twice in Lxg draws the symbol twice, and a record with no match draws
            ' nothing.
            For c = 1 To N
                If Val(Lstart) = Val(Lxg(c)) Then
                    ' Ay is Lyp scaled by 10 and lowered by 12, e.g. Lyp "85.3" gives 841.
                    Ax = Val(Lstart)
                    Ay = Val(Lyp(c)) * 10 - 12
                    ' The absolute value makes the length independent of which chainage is larger,
                    ' e.g. start 1200 and end 1212.456 give L=12.46.
                    Sy = Math.Abs(Math.Round(Val(Lend) - Val(Lstart), 2))

                    ' A Bridge is a filled 2 by 2 cap from Ay+5 to Ay+7, an outlined column from
                    ' Ay to Ay+5, and two filled 2 by 5 blocks below Ay on either side of the
                    ' column.
                    If JBridge = "Bridge" Then
                        Ent = CadApi.CadAddLine(draw1.hDwg, Ax - 1, Ay + 7, 0, Ax + 1, Ay + 7, 0)
                        CadApi.CadEntityPutColor(Ent, ChColor)
                        CadApi2.CadAddHatchPath(draw1.hDwg, Ent)
                        Ent = CadApi.CadAddLine(draw1.hDwg, Ax - 1, Ay + 7, 0, Ax - 1, Ay + 5, 0)
                        CadApi.CadEntityPutColor(Ent, ChColor)
                        CadApi2.CadAddHatchPath(draw1.hDwg, Ent)
                        Ent = CadApi.CadAddLine(draw1.hDwg, Ax + 1, Ay + 7, 0, Ax + 1, Ay + 5, 0)
                        CadApi.CadEntityPutColor(Ent, ChColor)
                        CadApi2.CadAddHatchPath(draw1.hDwg, Ent)
                        Ent = CadApi.CadAddLine(draw1.hDwg, Ax - 1, Ay + 5, 0, Ax + 1, Ay + 5, 0)
                        CadApi.CadEntityPutColor(Ent, ChColor)
                        CadApi2.CadAddHatchPath(draw1.hDwg, Ent)
                        ' The four cap lines must be registered as hatch paths before this call,
                        ' or the solid fill has no boundary.
                        HatchId = CadApi2.CadAddHatch(draw1.hDwg, My.Application.Info.DirectoryPath & "\hatches.pat", "Solid", 20, 0)
                        CadApi.CadEntityPutColor(HatchId, ChColor)


                        ' These column lines are not passed to CadAddHatchPath, so the column
                        ' stays unfilled; its top edge is the cap's bottom line at Ay+5.
                        Ent = CadApi.CadAddLine(draw1.hDwg, Ax - 1, Ay, 0, Ax + 1, Ay, 0)
                        CadApi.CadEntityPutColor(Ent, ChColor)
                        Ent = CadApi.CadAddLine(draw1.hDwg, Ax - 1, Ay, 0, Ax - 1, Ay + 5, 0)
                        CadApi.CadEntityPutColor(Ent, ChColor)
                        Ent = CadApi.CadAddLine(draw1.hDwg, Ax + 1, Ay, 0, Ax + 1, Ay + 5, 0)
                        CadApi.CadEntityPutColor(Ent, ChColor)
                        ' Left block spans Ax-3 to Ax-1 and Ay-5 to Ay, and its four edges become
                        ' the next hatch boundary.
                        Ent = CadApi.CadAddLine(draw1.hDwg, Ax - 3, Ay, 0, Ax - 1, Ay, 0)
                        CadApi.CadEntityPutColor(Ent, ChColor)
                        CadApi2.CadAddHatchPath(draw1.hDwg, Ent)
                        Ent = CadApi.CadAddLine(draw1.hDwg, Ax - 3, Ay - 5, 0, Ax - 1, Ay - 5, 0)
                        CadApi.CadEntityPutColor(Ent, ChColor)
                        CadApi2.CadAddHatchPath(draw1.hDwg, Ent)
                        Ent = CadApi.CadAddLine(draw1.hDwg, Ax - 3, Ay, 0, Ax - 3, Ay - 5, 0)
                        CadApi.CadEntityPutColor(Ent, ChColor)
                        CadApi2.CadAddHatchPath(draw1.hDwg, Ent)
                        Ent = CadApi.CadAddLine(draw1.hDwg, Ax - 1, Ay, 0, Ax - 1, Ay - 5, 0)
                        CadApi.CadEntityPutColor(Ent, ChColor)
                        CadApi2.CadAddHatchPath(draw1.hDwg, Ent)
                        HatchId = CadApi2.CadAddHatch(draw1.hDwg, My.Application.Info.DirectoryPath & "\hatches.pat", "Solid", 20, 0)
                        CadApi.CadEntityPutColor(HatchId, ChColor)



                        ' Right block mirrors the left one over Ax+1 to Ax+3.
                        Ent = CadApi.CadAddLine(draw1.hDwg, Ax + 3, Ay, 0, Ax + 1, Ay, 0)
                        CadApi.CadEntityPutColor(Ent, ChColor)
                        CadApi2.CadAddHatchPath(draw1.hDwg, Ent)
                        Ent = CadApi.CadAddLine(draw1.hDwg, Ax + 3, Ay - 5, 0, Ax + 1, Ay - 5, 0)
                        CadApi.CadEntityPutColor(Ent, ChColor)
                        CadApi2.CadAddHatchPath(draw1.hDwg, Ent)
                        Ent = CadApi.CadAddLine(draw1.hDwg, Ax + 3, Ay, 0, Ax + 3, Ay - 5, 0)
                        CadApi.CadEntityPutColor(Ent, ChColor)
                        CadApi2.CadAddHatchPath(draw1.hDwg, Ent)
                        Ent = CadApi.CadAddLine(draw1.hDwg, Ax + 1, Ay, 0, Ax + 1, Ay - 5, 0)
                        CadApi.CadEntityPutColor(Ent, ChColor)
                        CadApi2.CadAddHatchPath(draw1.hDwg, Ent)
                        HatchId = CadApi2.CadAddHatch(draw1.hDwg, My.Application.Info.DirectoryPath & "\hatches.pat", "Solid", 20, 0)
                        CadApi.CadEntityPutColor(HatchId, ChColor)

                        ' The leader runs from the top of the symbol at Ay+7 up to Ay+20, where
                        ' the label starts.
                        Ent = CadApi.CadAddLine(draw1.hDwg, Ax, Ay + 7, 0, Ax, Ay + 20, 0)
                        CadApi.CadEntityPutColor(Ent, ChColor)
                        ' The label is placed at Ax+0.5 and Ay+20, 1.8 high and turned by pi/2. An
                        ' empty note gives, e.g., "Bridge L=12.46 @ ch.1200". Otherwise the note
                        ' is inserted in square brackets before the "@".
                        If Sp = "" Then
                            Ent = CadApi.CadAddText2(draw1.hDwg, JBridge & " L=" & Sy & "" & Sp & " @ ch." & Lstart, Ax + 0.5, Ay + 20, 0, 0, 1.8, 1, Math.PI / 2, 0)
                        Else
                            Ent = CadApi.CadAddText2(draw1.hDwg, JBridge & " L=" & Sy & " [" & Sp & "] @ ch." & Lstart, Ax + 0.5, Ay + 20, 0, 0, 1.8, 1, Math.PI / 2, 0)
                        End If
                        CadApi.CadEntityPutColor(Ent, ChColor)

                    ElseIf JBridge = "Tunnel" Then

                        ' A Tunnel is an unfilled half circle of radius 2 on a base line from Ax-2
                        ' to Ax+2 at Ay+5, so its top is at Ay+7, where the leader begins.
                        Ent = CadApi.CadAddLine(draw1.hDwg, Ax - 2, Ay + 5, 0, Ax + 2, Ay + 5, 0)
                        CadApi.CadEntityPutColor(Ent, ChColor)
                        Ent = CadApi.CadAddArc(draw1.hDwg, Ax, Ay + 5, 0, 2, 0, Math.PI)
                        CadApi.CadEntityPutColor(Ent, ChColor)
                        Ent = CadApi.CadAddLine(draw1.hDwg, Ax, Ay + 7, 0, Ax, Ay + 20, 0)
                        CadApi.CadEntityPutColor(Ent, ChColor)
                        If Sp = "" Then
                            Ent = CadApi.CadAddText2(draw1.hDwg, JBridge & " L=" & Sy & "" & Sp & " @ ch." & Lstart, Ax + 0.5, Ay + 20, 0, 0, 1.8, 1, Math.PI / 2, 0)
                        Else
                            Ent = CadApi.CadAddText2(draw1.hDwg, JBridge & " L=" & Sy & " [" & Sp & "] @ ch." & Lstart, Ax + 0.5, Ay + 20, 0, 0, 1.8, 1, Math.PI / 2, 0)
                        End If
                        CadApi.CadEntityPutColor(Ent, ChColor)

                    ElseIf JBridge = "Pipe" Then

                        ' A Pipe draws the same outline as Tunnel, then a second base line and an
                        ' arc with end angle -pi are registered as the boundary of a solid fill.
                        Ent = CadApi.CadAddLine(draw1.hDwg, Ax - 2, Ay + 5, 0, Ax + 2, Ay + 5, 0)
                        CadApi.CadEntityPutColor(Ent, ChColor)
                        Ent = CadApi.CadAddArc(draw1.hDwg, Ax, Ay + 5, 0, 2, 0, Math.PI)
                        CadApi.CadEntityPutColor(Ent, ChColor)
                        Ent = CadApi.CadAddLine(draw1.hDwg, Ax - 2, Ay + 5, 0, Ax + 2, Ay + 5, 0)
                        CadApi.CadEntityPutColor(Ent, ChColor)
                        CadApi2.CadAddHatchPath(draw1.hDwg, Ent)
                        Ent = CadApi.CadAddArc(draw1.hDwg, Ax, Ay + 5, 0, 2, 0, -Math.PI)
                        CadApi.CadEntityPutColor(Ent, ChColor)
                        CadApi2.CadAddHatchPath(draw1.hDwg, Ent)
                        HatchId = CadApi2.CadAddHatch(draw1.hDwg, My.Application.Info.DirectoryPath & "\hatches.pat", "Solid", 20, 0)
                        CadApi.CadEntityPutColor(HatchId, ChColor)

                        Ent = CadApi.CadAddLine(draw1.hDwg, Ax, Ay + 7, 0, Ax, Ay + 20, 0)
                        CadApi.CadEntityPutColor(Ent, ChColor)
                        If Sp = "" Then
                            Ent = CadApi.CadAddText2(draw1.hDwg, JBridge & " L=" & Sy & "" & Sp & " @ ch." & Lstart, Ax + 0.5, Ay + 20, 0, 0, 1.8, 1, Math.PI / 2, 0)
                        Else
                            Ent = CadApi.CadAddText2(draw1.hDwg, JBridge & " L=" & Sy & " [" & Sp & "] @ ch." & Lstart, Ax + 0.5, Ay + 20, 0, 0, 1.8, 1, Math.PI / 2, 0)
                        End If
                        CadApi.CadEntityPutColor(Ent, ChColor)

                    ElseIf JBridge = "Other" Then

                        ' An Other is a triangle with a 4 wide base at Ay+5 and its apex at Ax,
                        ' Ay+7.
                        Ent = CadApi.CadAddLine(draw1.hDwg, Ax - 2, Ay + 5, 0, Ax + 2, Ay + 5, 0)
                        CadApi.CadEntityPutColor(Ent, ChColor)

                        Ent = CadApi.CadAddLine(draw1.hDwg, Ax - 2, Ay + 5, 0, Ax, Ay + 7, 0)
                        CadApi.CadEntityPutColor(Ent, ChColor)
                        Ent = CadApi.CadAddLine(draw1.hDwg, Ax, Ay + 7, 0, Ax + 2, Ay + 5, 0)
                        CadApi.CadEntityPutColor(Ent, ChColor)


                        Ent = CadApi.CadAddLine(draw1.hDwg, Ax, Ay + 7, 0, Ax, Ay + 20, 0)
                        CadApi.CadEntityPutColor(Ent, ChColor)
                        If Sp = "" Then
                            Ent = CadApi.CadAddText2(draw1.hDwg, JBridge & " L=" & Sy & "" & Sp & " @ ch." & Lstart, Ax + 0.5, Ay + 20, 0, 0, 1.8, 1, Math.PI / 2, 0)
                        Else
                            Ent = CadApi.CadAddText2(draw1.hDwg, JBridge & " L=" & Sy & " [" & Sp & "] @ ch." & Lstart, Ax + 0.5, Ay + 20, 0, 0, 1.8, 1, Math.PI / 2, 0)
                        End If
                        CadApi.CadEntityPutColor(Ent, ChColor)

                    End If
                End If
            Next
        Loop
        ' Called with no argument, FileClose closes every file opened through FileOpen, not only
        ' handle NC.
        FileClose()

    End Sub

End Module
