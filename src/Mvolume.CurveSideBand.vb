' Draws a band of horizontal-curve markers along a baseline in the CAD drawing draw1.hDwg, all in
' colour 194. It reads seven-field records from the file named by masirs.masir1.Text plus
' "_HorSide.mpg". For each record it draws a bracket with two text labels and extends the
' baseline. Tyr carries each record's end X into the next pass to join consecutive records. If the
' file cannot be opened, only the "Left" and "Right" captions are drawn.
Partial Module Mvolume
    Public Sub Horizontal_side()
        On Error Resume Next
        Dim Trx1 As String, Trx2 As String, Tyr As String, Tgp As String, Txl As String, Txr As String, Tdelta As String, Tbcl As String
        Dim Eid_uc As Integer
        Eid_uc = 194
        Dim Tempchk As Integer, Chk1 As String
        Trx1 = ""
        Trx2 = ""
        Tgp = ""
        Txl = ""
        Txr = ""
        Tdelta = ""
        Tbcl = ""
        Dim Po_ As Single = 0.0
        Dim Ygp As Single
        ' The baseline height comes from h1; for example, h1 = 200 gives Ygp = 70.
        Ygp = h1 + 40 - 170
        Chk1 = CadAddText2(draw1.hDwg, "Left", Po_ + 0.5, Ygp + 5, 0, 0, 3, 1, 0, 0)
        CadEntityPutColor(Chk1, Eid_uc)
        Chk1 = CadAddText2(draw1.hDwg, "Right", Po_ + 0.5, Ygp - 7 - 1, 0, 0, 3, 1, 0, 0)
        CadEntityPutColor(Chk1, Eid_uc)
        Tempchk = 0
        Dim FileNum As Integer
        FileNum = FreeFile()
        Err.Clear()
        FileOpen(FileNum, masirs.masir1.Text & "_HorSide.mpg", OpenMode.Input)
        ' Under On Error Resume Next, a failed open leaves Err set, so the routine leaves here
        ' after drawing only the two captions.
        If Err.Number <> 0 Then Exit Sub
        While Not EOF(FileNum)
            Input(FileNum, Trx1)
            Input(FileNum, Trx2)
            Input(FileNum, Tgp)
            Input(FileNum, Txl)
            Input(FileNum, Txr)
            Input(FileNum, Tdelta)
            Input(FileNum, Tbcl)
            ' "K1" draws the bracket 8 units below the baseline with its labels above, and "K2"
            ' mirrors it. Any other code draws no bracket but still extends the baseline.
            If Tgp = "K1" Then
                Chk1 = CadAddLine(draw1.hDwg, Val(Trx1), Ygp, 0, Val(Trx1), Ygp - 8, 0)
                CadEntityPutColor(Chk1, Eid_uc)
                Chk1 = CadAddLine(draw1.hDwg, Val(Trx1), Ygp - 8, 0, Val(Trx2), Ygp - 8, 0)
                CadEntityPutColor(Chk1, Eid_uc)
                Chk1 = CadAddLine(draw1.hDwg, Val(Trx2), Ygp, 0, Val(Trx2), Ygp - 8, 0)
                CadEntityPutColor(Chk1, Eid_uc)
                ' The label is centred between the two ends, so ends at 100 and 160 put it at x =
                ' 130.
                Chk1 = CadAddText2(draw1.hDwg, "L=" & Txl & " R=" & Txr & " Delta=" & Tdelta, (Val(Trx1) + Val(Trx2)) / 2, Ygp + 7, 0, 1, 3, 1, 0, 0)
                CadEntityPutColor(Chk1, Eid_uc)
                Chk1 = CadAddText2(draw1.hDwg, Tbcl, (Val(Trx1) + Val(Trx2)) / 2, Ygp + 4 - 1.5, 0, 1, 3, 1, 0, 0)
                CadEntityPutColor(Chk1, Eid_uc)
            ElseIf Tgp = "K2" Then
                Chk1 = CadAddLine(draw1.hDwg, Val(Trx1), Ygp, 0, Val(Trx1), Ygp + 8, 0)
                CadEntityPutColor(Chk1, Eid_uc)
                Chk1 = CadAddLine(draw1.hDwg, Val(Trx1), Ygp + 8, 0, Val(Trx2), Ygp + 8, 0)
                CadEntityPutColor(Chk1, Eid_uc)
                Chk1 = CadAddLine(draw1.hDwg, Val(Trx2), Ygp, 0, Val(Trx2), Ygp + 8, 0)
                CadEntityPutColor(Chk1, Eid_uc)
                Chk1 = CadAddText2(draw1.hDwg, "L=" & Txl & " R=" & Txr & " Delta=" & Tdelta, (Val(Trx1) + Val(Trx2)) / 2, Ygp - 5, 0, 1, 3, 1, 0, 0)
                CadEntityPutColor(Chk1, Eid_uc)
                Chk1 = CadAddText2(draw1.hDwg, Tbcl, (Val(Trx1) + Val(Trx2)) / 2, Ygp - 8 - 1.5, 0, 1, 3, 1, 0, 0)
                CadEntityPutColor(Chk1, Eid_uc)
            End If
            ' The first record links the origin Po_ to its start. Each later record fills the gap
            ' from its start back to the previous record's end.
            If Tempchk = 0 Then
                Chk1 = CadAddLine(draw1.hDwg, Po_, Ygp, 0, Val(Trx1), Ygp, 0)
                CadEntityPutColor(Chk1, Eid_uc)
            Else
                Chk1 = CadAddLine(draw1.hDwg, Val(Trx1), Ygp, 0, Val(Tyr), Ygp, 0)
                CadEntityPutColor(Chk1, Eid_uc)
            End If
            Tyr = Trx2
            Tempchk = Tempchk + 1
        End While
        FileClose(FileNum)
        ' The baseline runs 20 units past Lxg(N). If no record was read, Trx2 is empty, so Val
        ' gives 0 and the line starts at x = 0.
        Chk1 = CadAddLine(draw1.hDwg, Val(Trx2), Ygp, 0, Val(Lxg(N)) + 20, Ygp, 0)
        CadEntityPutColor(Chk1, Eid_uc)
    End Sub
End Module
