' Sets a section's type and its cut and fill totals from the eight module-level values L_CL to
' R_FR. The kind routine tests value patterns in a fixed order. The first pattern whose named
' values are nonzero and whose other values are all zero sets a letter and totals, then jumps to
' the shared output step. Otherwise the type is left as "N", or as "U" if no pattern's nonzero
' test held. The results are written to the section form.
Partial Module Mvolume
    Public Sub kind()
        Dim Vcut, Vfill As Single
        Dim vtype As String
        If L_CL = 0 And L_CR = 0 And L_FL = 0 And L_FR = 0 And R_CL = 0 And R_CR = 0 And R_FL = 0 And R_FR = 0 Then
        End If
        ' "U" survives only when no block's outer test holds; both totals are then zeroed before
        ' output.
        vtype = "U"
        ' Each block sets "N" when its required values are nonzero, and sets a letter only if
        ' every other value is zero; a later block can still match exactly.
        If (L_CL <> 0 And R_CL <> 0 And R_FR <> 0) Then
            vtype = "N"
            If (L_CR = 0 And L_FL = 0 And L_FR = 0 And R_CR = 0 And R_FL = 0) Then
                ' Example: L_CL=-2, R_CL=3, R_FR=1.5, others 0 gives cut 5, fill 1.5, type "C";
                ' Abs means signs never reduce a total.
                Vcut = Math.Abs(L_CL) + Math.Abs(R_CL)
                Vfill = Math.Abs(R_FR)
                vtype = "C"
                GoTo go_n
            End If
        End If
        ' Because the first block ran earlier, this exact match applies only when R_CL is zero.
        If (L_CL <> 0 And R_FR <> 0) Then
            vtype = "N"
            If (L_CR = 0 And L_FL = 0 And L_FR = 0 And R_CL = 0 And R_CR = 0 And R_FL = 0) Then
                Vcut = Math.Abs(L_CL)
                Vfill = Math.Abs(R_FR)
                vtype = "C"
                GoTo go_n
            End If
        End If
        If (L_CL <> 0 And L_FR <> 0 And R_FR <> 0) Then
            vtype = "N"
            If (L_CR = 0 And L_FL = 0 And R_CL = 0 And R_CR = 0 And R_FL = 0) Then
                Vcut = Math.Abs(L_CL)
                Vfill = Math.Abs(L_FR) + Math.Abs(R_FR)
                vtype = "C"
                GoTo go_n
            End If
        End If
        If (L_FL <> 0 And R_FR <> 0) Then
            vtype = "N"
            If (L_CL = 0 And L_CR = 0 And L_FR = 0 And R_CL = 0 And R_CR = 0 And R_FL = 0) Then
                Vcut = 0
                Vfill = Math.Abs(L_FL) + Math.Abs(R_FR)
                vtype = "A"
                GoTo go_n
            End If
        End If
        If (L_CL <> 0 And R_CR <> 0) Then
            vtype = "N"
            If (L_CR = 0 And L_FL = 0 And L_FR = 0 And R_CL = 0 And R_FL = 0 And R_FR = 0) Then
                Vfill = 0
                Vcut = Math.Abs(L_CL) + Math.Abs(R_CR)
                vtype = "B"
                GoTo go_n
            End If
        End If
        If (L_FL <> 0 And R_FL <> 0 And R_CR <> 0) Then
            vtype = "N"
            If (L_CL = 0 And L_CR = 0 And L_FR = 0 And R_CL = 0 And R_FR = 0) Then
                Vcut = Math.Abs(R_CR)
                Vfill = Math.Abs(L_FL) + Math.Abs(R_FL)
                vtype = "D"
                GoTo go_n
            End If
        End If
        If (L_FL <> 0 And R_CR <> 0) Then
            vtype = "N"
            If (L_CL = 0 And L_CR = 0 And L_FR = 0 And R_CL = 0 And R_FL = 0 And R_FR = 0) Then
                Vcut = Math.Abs(R_CR)
                Vfill = Math.Abs(L_FL)
                vtype = "D"
                GoTo go_n
            End If
        End If
        If (L_FL <> 0 And L_CR <> 0 And R_CR <> 0) Then
            vtype = "N"
            If (L_CL = 0 And L_FR = 0 And R_CL = 0 And R_FL = 0 And R_FR = 0) Then
                Vcut = Math.Abs(R_CR) + Math.Abs(L_CR)
                Vfill = Math.Abs(L_FL)
                vtype = "D"
                GoTo go_n
            End If

        End If

' Exact matches reach here with totals already set; falling through leaves "N" or "U".
go_n:

        If vtype = "N" Then
            ' A mixed pattern with no exact match totals all four C-named magnitudes as cut and
            ' all four F-named ones as fill.
            Vcut = Math.Abs(R_CR) + Math.Abs(R_CL) + Math.Abs(L_CR) + Math.Abs(L_CL)
            Vfill = Math.Abs(R_FR) + Math.Abs(R_FL) + Math.Abs(L_FR) + Math.Abs(L_FL)
        End If
        If vtype = "U" Then
            Vcut = 0
            Vfill = 0
        End If
        ' Rounds to three decimals before display.
        section.lblfill.Text = Math.Round(Vfill, 3)
        section.lblcut.Text = Math.Round(Vcut, 3)
        section.txttype.Text = vtype
    End Sub
    Public Sub kk1_0()
        KK1 = 0
    End Sub

End Module
