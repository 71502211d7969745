' Sorts one section into a situation letter from the eight shared values L_CL, L_CR, L_FL, L_FR,
' R_CL, R_CR, R_FL and R_FR, which it reads but never changes, and writes the result into the DG2
' row picked by comboname's selected index. A chain of pattern tests checks which of the values
' are non-zero. The first exact pattern sets the letter and the max and min totals, then jumps to
' label a. Afterwards the totals and letter are stored, and when totalvolume is visible a letter
' for each side and the eight magnitudes are stored too.
Partial Module Mvolumekomaki
    Public Sub kind_komaki()
        ' Both totals start at 0 and only ever hold sums of absolute values, so the signs of the
        ' inputs never matter.
        Dim maxnum, minnum As Single
        Dim situation As String
        If L_CL = 0 And L_CR = 0 And L_FL = 0 And L_FR = 0 And R_CL = 0 And R_CR = 0 And R_FL = 0 And R_FR = 0 Then

        End If
        ' "U" survives only when no block's outer non-zero test passes, and then both totals are
        ' forced to 0 below.
        situation = "U"
        ' In each block the outer test marks the case "N" as soon as its required values are
        ' non-zero, and the inner test demands that every other value is zero. Blocks run in
        ' order, so a later exact match still replaces an earlier "N".
        If L_CL <> 0 And R_CL <> 0 And R_FR <> 0 Then
            situation = "N"
            If L_CR = 0 And L_FL = 0 And L_FR = 0 And R_CR = 0 And R_FL = 0 Then
                maxnum = Math.Abs(L_CL) + Math.Abs(R_CL)
                minnum = Math.Abs(R_FR)
                situation = "C"
                GoTo a
            End If
        End If
        ' For example, L_CL = 2 and R_FR = -1.5 with all else 0 fails the block above because R_CL
        ' is 0, then matches here: maxnum 2, minnum 1.5, letter "C".
        If L_CL <> 0 And R_FR <> 0 Then
            situation = "N"
            If L_CR = 0 And L_FL = 0 And L_FR = 0 And R_CL = 0 And R_CR = 0 And R_FL = 0 Then
                maxnum = Math.Abs(L_CL)
                minnum = Math.Abs(R_FR)
                situation = "C"
                GoTo a
            End If
        End If
        If L_CL <> 0 And L_FR <> 0 And R_FR <> 0 Then
            situation = "N"
            If L_CR = 0 And L_FL = 0 And R_CL = 0 And R_CR = 0 And R_FL = 0 Then
                maxnum = Math.Abs(L_CL)
                minnum = Math.Abs(L_FR) + Math.Abs(R_FR)
                situation = "C"
                GoTo a
            End If
        End If
        ' "A" is the only letter that forces maxnum to 0: only L_FL and R_FR are non-zero, and
        ' both feed minnum.
        If L_FL <> 0 And R_FR <> 0 Then
            situation = "N"
            If L_CL = 0 And L_CR = 0 And L_FR = 0 And R_CL = 0 And R_CR = 0 And R_FL = 0 Then
                maxnum = 0
                minnum = Math.Abs(L_FL) + Math.Abs(R_FR)
                situation = "A"
                GoTo a
            End If
        End If
        ' "B" mirrors "A": only L_CL and R_CR are non-zero, they feed maxnum, and minnum is 0.
        If L_CL <> 0 And R_CR <> 0 Then
            situation = "N"
            If L_CR = 0 And L_FL = 0 And L_FR = 0 And R_CL = 0 And R_FL = 0 And R_FR = 0 Then
                minnum = 0
                maxnum = Math.Abs(L_CL) + Math.Abs(R_CR)
                situation = "B"
                GoTo a
            End If
        End If
        ' The three "D" blocks always count R_CR, plus L_CR when present, toward maxnum and the FL
        ' values toward minnum.
        If L_FL <> 0 And R_FL <> 0 And R_CR <> 0 Then
            situation = "N"
            If L_CL = 0 And L_CR = 0 And L_FR = 0 And R_CL = 0 And R_FR = 0 Then
                maxnum = Math.Abs(R_CR)
                minnum = Math.Abs(L_FL) + Math.Abs(R_FL)
                situation = "D"
                GoTo a
            End If
        End If
        If L_FL <> 0 And R_CR <> 0 Then
            situation = "N"
            If L_CL = 0 And L_CR = 0 And L_FR = 0 And R_CL = 0 And R_FL = 0 And R_FR = 0 Then
                maxnum = Math.Abs(R_CR)
                minnum = Math.Abs(L_FL)
                situation = "D"
                GoTo a
            End If
        End If
        If L_FL <> 0 And L_CR <> 0 And R_CR <> 0 Then
            situation = "N"
            If L_CL = 0 And L_FR = 0 And R_CL = 0 And R_FL = 0 And R_FR = 0 Then
                maxnum = Math.Abs(R_CR) + Math.Abs(L_CR)
                minnum = Math.Abs(L_FL)
                situation = "D"
                GoTo a
            End If
        End If
' For a mixed "N" case every CL and CR magnitude goes to maxnum and every FL and FR magnitude to
' minnum; for example L_CL 1, L_FL 2, R_CR 3 gives max 4, min 2.
a:      If situation = "N" Then
            maxnum = Math.Abs(R_CR) + Math.Abs(R_CL) + Math.Abs(L_CR) + Math.Abs(L_CL)
            minnum = Math.Abs(R_FR) + Math.Abs(R_FL) + Math.Abs(L_FR) + Math.Abs(L_FL)
        End If
        If situation = "U" Then
            maxnum = 0
            minnum = 0
        End If
        ' Each side gets its own letter from its four values alone. A combination not listed
        ' writes nothing, so the cell keeps whatever it held before.
        If totalvolume.Visible = True Then
            If L_CL = 0 And L_CR = 0 And L_FL = 0 And L_FR = 0 Then
                sectionkomaki.DG2.Rows(sectionkomaki.comboname.SelectedIndex).Cells(15).Value = "U"
            ElseIf L_CL = 0 And L_CR = 0 And L_FL <> 0 And L_FR = 0 Then
                sectionkomaki.DG2.Rows(sectionkomaki.comboname.SelectedIndex).Cells(15).Value = "A"
            ElseIf L_CL <> 0 And L_CR = 0 And L_FL = 0 And L_FR = 0 Then
                sectionkomaki.DG2.Rows(sectionkomaki.comboname.SelectedIndex).Cells(15).Value = "B"
            ElseIf L_CL <> 0 And L_CR = 0 And L_FL = 0 And L_FR <> 0 Then
                sectionkomaki.DG2.Rows(sectionkomaki.comboname.SelectedIndex).Cells(15).Value = "C"
            ElseIf L_CL = 0 And L_CR <> 0 And L_FL <> 0 And L_FR = 0 Then
                sectionkomaki.DG2.Rows(sectionkomaki.comboname.SelectedIndex).Cells(15).Value = "D"
            End If
        End If
        If totalvolume.Visible = True Then
            If R_CL = 0 And R_CR = 0 And R_FL = 0 And R_FR = 0 Then
                sectionkomaki.DG2.Rows(sectionkomaki.comboname.SelectedIndex).Cells(16).Value = "U"
            ElseIf R_CL = 0 And R_CR = 0 And R_FL = 0 And R_FR <> 0 Then
                sectionkomaki.DG2.Rows(sectionkomaki.comboname.SelectedIndex).Cells(16).Value = "A"
            ElseIf R_CL = 0 And R_CR <> 0 And R_FL = 0 And R_FR = 0 Then
                sectionkomaki.DG2.Rows(sectionkomaki.comboname.SelectedIndex).Cells(16).Value = "B"
            ElseIf R_CL <> 0 And R_CR = 0 And R_FL = 0 And R_FR <> 0 Then
                sectionkomaki.DG2.Rows(sectionkomaki.comboname.SelectedIndex).Cells(16).Value = "C"
            ElseIf R_CL = 0 And R_CR <> 0 And R_FL <> 0 And R_FR = 0 Then
                sectionkomaki.DG2.Rows(sectionkomaki.comboname.SelectedIndex).Cells(16).Value = "D"
            End If
        End If
        ' These three cells are written on every call, whatever totalvolume shows, into the row at
        ' comboname's selected index, which must name an existing DG2 row. Values are rounded to 3
        ' decimals, so 1.23456 is stored as 1.235.
        sectionkomaki.DG2.Rows(sectionkomaki.comboname.SelectedIndex).Cells(4).Value = Math.Round(minnum, 3)
        sectionkomaki.DG2.Rows(sectionkomaki.comboname.SelectedIndex).Cells(5).Value = Math.Round(maxnum, 3)
        sectionkomaki.DG2.Rows(sectionkomaki.comboname.SelectedIndex).Cells(6).Value = situation

        ' Cells 7 to 14 hold magnitudes in the order L_CL, L_FL, L_CR, L_FR, R_CL, R_FL, R_CR,
        ' R_FR; FL comes before CR here.
        If totalvolume.Visible = True Then

            sectionkomaki.DG2.Rows(sectionkomaki.comboname.SelectedIndex).Cells(7).Value = Math.Round(Math.Abs(L_CL), 3)
            sectionkomaki.DG2.Rows(sectionkomaki.comboname.SelectedIndex).Cells(8).Value = Math.Round(Math.Abs(L_FL), 3)
            sectionkomaki.DG2.Rows(sectionkomaki.comboname.SelectedIndex).Cells(9).Value = Math.Round(Math.Abs(L_CR), 3)
            sectionkomaki.DG2.Rows(sectionkomaki.comboname.SelectedIndex).Cells(10).Value = Math.Round(Math.Abs(L_FR), 3)

            sectionkomaki.DG2.Rows(sectionkomaki.comboname.SelectedIndex).Cells(11).Value = Math.Round(Math.Abs(R_CL), 3)
            sectionkomaki.DG2.Rows(sectionkomaki.comboname.SelectedIndex).Cells(12).Value = Math.Round(Math.Abs(R_FL), 3)
            sectionkomaki.DG2.Rows(sectionkomaki.comboname.SelectedIndex).Cells(13).Value = Math.Round(Math.Abs(R_CR), 3)
            sectionkomaki.DG2.Rows(sectionkomaki.comboname.SelectedIndex).Cells(14).Value = Math.Round(Math.Abs(R_FR), 3)
        End If
    End Sub

End Module
