' Draws one cross-section sheet into the CAD drawing held by draw3: a ticked frame, a centre axis,
' a small triangle marker, header and quantity text, and optionally a coordinate block and a title
' block. Values come from the selected row of section.DG2, from section's labels and from
' rasmeghos1, and the options come from section_print. The orientation radio buttons and the
' combon count choose one of six layout branches: the fall-through default or the labels L0 to L4.
' Each branch repeats the same drawing steps with its own frame size and offsets, and each ends
' the procedure. The counter KK1 lives outside this procedure and goes up on every call while
' CheckBox4 is ticked, so whether a title block and page number appear depends on how many calls
' came before.
Partial Module Mvolume
    ''' <summary>
    ''' Requires comboname to have an item selected whose index is a valid DG2 row, because every
    ''' branch indexes Rows by SelectedIndex. A SelectedIndex of -1 makes that lookup throw before
    ''' anything is drawn.
    ''' </summary>
    Sub kadr_section()
        ' hDwg is read once here and used only by CadAddTStyle; every later call reads draw3.hDwg
        ' again, so both refer to the same drawing for the length of the call.
        Dim hDwg As Integer = draw3.hDwg
        Dim a As String
        Dim X1, yy1 As Single
        Dim str1 As String = "style1"         'برای تنظیم سبک متن
        Dim str2 As String = "italic.vcf"
        ' Registers text style style1 with the font file in str2. It has to exist before the next
        ' line makes it current, and text added after that point is created while it is the
        ' current style.
        CadApi.CadAddTStyle(hDwg, str1, str2)
        CadApi.CadSetCurTStyleByName(draw3.hDwg, "style1")
        a = ""
        ' Z and E are the horizontal and vertical offsets for the header text; each branch sets
        ' its own pair before placing text.
        Dim Z, E As Single
        ' X1 stays 0, so every layout is centred on x = 0, and all x coordinates below are written
        ' relative to it. Changing X1 moves the whole sheet sideways.
        X1 = 0
        ' rrr is the distance of the triangle marker to the left of the centre axis: 24 in the
        ' 56-wide layouts and 16 in the 38-wide ones, which keeps it 4 or 3 units inside the left
        ' border.
        Dim rrr As Single

        'START
        yy1 = Val(section.DG2.Rows(section.comboname.SelectedIndex).Cells(4).Value)

        ' The tests compare combon.Text as exact strings. rbh with "1", either button with "3",
        ' and any case not listed (neither button checked, or text other than "1" to "4") have no
        ' GoTo and fall through to the default layout directly below. Only L0 to L4 are jump
        ' targets.
        If section_print.rbh.Checked = True And section_print.combon.Text = "1" Then


        ElseIf section_print.rbv.Checked = True And section_print.combon.Text = "1" Then

            GoTo L0

        ElseIf section_print.rbh.Checked = True And section_print.combon.Text = "2" Then

            GoTo L1

        ElseIf section_print.rbv.Checked = True And section_print.combon.Text = "2" Then


            GoTo L2
        ElseIf section_print.rbh.Checked = True And section_print.combon.Text = "3" Then


        ElseIf section_print.rbv.Checked = True And section_print.combon.Text = "3" Then


        ElseIf section_print.rbh.Checked = True And section_print.combon.Text = "4" Then


            GoTo L3
        ElseIf section_print.rbv.Checked = True And section_print.combon.Text = "4" Then


            GoTo L4

        End If

        ' Default layout: the frame is 56 wide (x from -28 to 28) and 38 tall (yy1 - 19 to yy1 +
        ' 19), with a vertical axis along x = X1 that spans the full height.
        a = CadApi.CadAddLine(draw3.hDwg, X1, yy1 - 19, 0, X1, yy1 + 19, 0)
        CadApi.CadEntityPutColor(CInt(a), 152)
        ' i runs -19, -17, ... 19, which gives 20 ticks, each 1 unit wide, at odd offsets from
        ' yy1. These include the two axis ends at yy1 ± 19.
        For i = -19 To 19 Step 2
            a = CadApi.CadAddLine(draw3.hDwg, X1 - 0.5, yy1 - i, 0, X1 + 0.5, yy1 - i, 0)
            CadApi.CadEntityPutColor(CInt(a), 152)
        Next

        ' Top border at yy1 + 19, drawn in colour 5 while its ticks use 152. The loop gives 29
        ' ticks at even x from -28 to 28, corners included, each hanging 0.5 down into the frame.
        a = CadApi.CadAddLine(draw3.hDwg, X1 - 28, yy1 + 19, 0, X1 + 28, yy1 + 19, 0)
        CadApi.CadEntityPutColor(CInt(a), 5)
        For i = -28 To 28 Step 2
            a = CadApi.CadAddLine(draw3.hDwg, X1 - i, yy1 + 19, 0, X1 - i, yy1 + 19 - 0.5, 0)
            CadApi.CadEntityPutColor(CInt(a), 152)
        Next

        ' Bottom border at yy1 - 19. Its ticks rise 0.5 into the frame, so both borders point
        ' their ticks inward.
        a = CadApi.CadAddLine(draw3.hDwg, X1 - 28, yy1 - 19, 0, X1 + 28, yy1 - 19, 0)
        CadApi.CadEntityPutColor(CInt(a), 5)
        For i = -28 To 28 Step 2
            a = CadApi.CadAddLine(draw3.hDwg, X1 - i, yy1 - 19, 0, X1 - i, yy1 - 19 + 0.5, 0)
            CadApi.CadEntityPutColor(CInt(a), 152)
        Next

        ' Left border at x = -28, with 20 ticks at the same odd y offsets as the axis, each
        ' reaching 0.5 to the right.
        a = CadApi.CadAddLine(draw3.hDwg, X1 - 28, yy1 + 19, 0, X1 - 28, yy1 - 19, 0)
        CadApi.CadEntityPutColor(CInt(a), 5)
        For i = -19 To 19 Step 2
            a = CadApi.CadAddLine(draw3.hDwg, X1 - 28, yy1 - i, 0, X1 - 28 + 0.5, yy1 - i, 0)
            CadApi.CadEntityPutColor(CInt(a), 152)
        Next

        ' Right border at x = 28. Its ticks reach 0.5 to the left, again inward.
        a = CadApi.CadAddLine(draw3.hDwg, X1 + 28, yy1 + 19, 0, X1 + 28, yy1 - 19, 0)
        CadApi.CadEntityPutColor(CInt(a), 5)
        For i = -19 To 19 Step 2
            a = CadApi.CadAddLine(draw3.hDwg, X1 + 28, yy1 - i, 0, X1 + 28 - 0.5, yy1 - i, 0)
            CadApi.CadEntityPutColor(CInt(a), 152)
        Next

        'قطب نما
        rrr = 24
        ' The linetype set here stays current for every entity added after it in this call,
        ' including the title-block lines.
        CadApi.CadSetCurLinetypeByName(draw3.hDwg, "ByLayer")
        ' Marker: a 3-unit flag line at yy1 + 2 starting at x = X1 - rrr, then a stem dropping to
        ' yy1 + 1.
        a = CadApi.CadAddLine(draw3.hDwg, X1 - rrr, yy1 + 2, 0, X1 - rrr + 3, yy1 + 2, 0)
        CadApi.CadEntityPutColor(CInt(a), 163)
        a = CadApi.CadAddLine(draw3.hDwg, X1 - rrr, yy1 + 2, 0, X1 - rrr, yy1 + 1, 0)
        CadApi.CadEntityPutColor(CInt(a), 163)
        ' These three lines form a downward triangle. The top edge is 1 wide at yy1 + 1, and the
        ' two sides meet at (X1 - rrr, yy1), so the tip rests on the level yy1.
        a = CadApi.CadAddLine(draw3.hDwg, X1 - 0.5 - rrr, yy1 + 1, 0, X1 + 0.5 - rrr, yy1 + 1, 0)
        CadApi.CadEntityPutColor(CInt(a), 163)
        a = CadApi.CadAddLine(draw3.hDwg, X1 - 0.5 - rrr, yy1 + 1, 0, X1 - rrr, yy1, 0)
        CadApi.CadEntityPutColor(CInt(a), 163)
        a = CadApi.CadAddLine(draw3.hDwg, X1 - rrr, yy1, 0, X1 + 0.5 - rrr, yy1 + 1, 0)
        CadApi.CadEntityPutColor(CInt(a), 163)
        ' A 0.8-wide base line at yy1 through the triangle's tip.
        a = CadApi.CadAddLine(draw3.hDwg, X1 - 0.4 - rrr, yy1, 0, X1 + 0.4 - rrr, yy1, 0)
        CadApi.CadEntityPutColor(CInt(a), 163)
        ' The marker is labelled with the raw column 2 value at yy1 + 2.3, just above the flag
        ' line. The same cell is printed again later as Ground Elevation.
        a = CadApi.CadAddText2(draw3.hDwg, section.DG2.Rows(section.comboname.SelectedIndex).Cells(2).Value, X1 - rrr, yy1 + 2.3, 0, 0, 0.6, 1, 0, 0)
        CadApi.CadEntityPutColor(CInt(a), 152)

        ' With Z = 25 and E = 14, the left text column sits at x = -25 and the right one at X1 + Z
        ' - 11 = 14. The header rows sit at yy1 + 14 and yy1 + 13, inside the ±19 border.
        Z = 25
        E = 14
        CadApi.CadSetTextHeight(draw3.hDwg, 0.8)
        ' Two fixed strings are placed at x = X1, one near the bottom (yy1 - 18) and one near the
        ' top (yy1 + 17.5), both within the frame.
        a = CadApi.CadAddText2(draw3.hDwg, "http://sectiondraw.example", X1, yy1 - 18, 0, 1, 0.4, 0.8, 0, 0)
        CadApi.CadEntityPutColor(CInt(a), 2)

        a = CadApi.CadAddText2(draw3.hDwg, "FendeBex", X1, yy1 + 17.5, 0, 1, 0.6, 1, 0, 0)
        CadApi.CadEntityPutColor(CInt(a), 2)


        ' CadAddText takes no size arguments, so width 0.9 and height 0.6 are made current before
        ' it. The same values are set again before later groups, which leaves every plain text at
        ' one size.
        CadApi.CadSetTextWidth(draw3.hDwg, 0.9)
        CadApi.CadSetTextHeight(draw3.hDwg, 0.6)
        ' The name is taken from the combo's text, while the numbers below are taken from the grid
        ' row at the combo's index.
        a = CadApi.CadAddText(draw3.hDwg, "Section Name: " & section.comboname.Text, X1 - Z, yy1 + E, 0)
        CadApi.CadEntityPutColor(CInt(a), 7)
        ' Chainage is split into kilometres and metres. & binds looser than \, - and *, so the
        ' remainder is worked out as a number before it is joined. For a Cells(1) value of
        ' 12345.6, CLng(Fix(...)) gives 12345, \ 1000 gives 12, and 12345.6 - 12000 gives 345.6, printed as
        ' "12+345.6". Val reads only a period as the decimal point and gives 0 for an empty or
        ' non-numeric cell, which prints "0+0".
        a = CadApi.CadAddText(draw3.hDwg, "Ch.    :     " & CLng(Fix(Val(section.DG2.Rows(section.comboname.SelectedIndex).Cells(1).Value))) \ 1000 & "+" & Val(section.DG2.Rows(section.comboname.SelectedIndex).Cells(1).Value) - (CLng(Fix(Val(section.DG2.Rows(section.comboname.SelectedIndex).Cells(1).Value))) \ 1000) * 1000, X1 - Z, yy1 + E - 1, 0)
        CadApi.CadEntityPutColor(CInt(a), 7)


        CadApi.CadSetTextWidth(draw3.hDwg, 0.9)
        CadApi.CadSetTextHeight(draw3.hDwg, 0.6)
        ' Column 2 is concatenated as stored, without Val, so it prints exactly as the grid shows
        ' it. It goes in the right column at x = 14.
        a = CadApi.CadAddText(draw3.hDwg, "Ground Elevation: " & section.DG2.Rows(section.comboname.SelectedIndex).Cells(2).Value, X1 + Z - 11, yy1 + E, 0)
        CadApi.CadEntityPutColor(CInt(a), 96)
        CadApi.CadSetTextWidth(draw3.hDwg, 0.9)
        CadApi.CadSetTextHeight(draw3.hDwg, 0.6)
        ' Column 3 goes one unit below column 2 in the same right-hand column.
        a = CadApi.CadAddText(draw3.hDwg, "Project Elevation: " & section.DG2.Rows(section.comboname.SelectedIndex).Cells(3).Value, X1 + Z - 11, yy1 + E - 1, 0)
        CadApi.CadEntityPutColor(CInt(a), 1)
        CadApi.CadSetTextWidth(draw3.hDwg, 0.9)
        CadApi.CadSetTextHeight(draw3.hDwg, 0.6)
        ' Fill and cut print whatever the section form's labels currently show, at the bottom left
        ' (yy1 - 13 and yy1 - 14).
        a = CadApi.CadAddText(draw3.hDwg, "Fill: " & section.lblfill.Text, X1 - Z, yy1 - 13, 0)
        CadApi.CadEntityPutColor(CInt(a), 6)
        CadApi.CadSetTextHeight(draw3.hDwg, 0.6)
        a = CadApi.CadAddText(draw3.hDwg, "Cut: " & section.lblcut.Text, X1 - Z, yy1 - 14, 0)
        CadApi.CadEntityPutColor(CInt(a), 6)

        ' CheckBox1 adds a bottom-right coordinate block: headings at yy1 - 12 and values on the
        ' next two rows. Left X goes through Math.Abs, so its sign is dropped. For example
        ' "-3.5678" becomes 3.57, while Right X and both Y values keep their sign.
        If section_print.CheckBox1.Checked = True Then
            a = CadApi.CadAddText2(draw3.hDwg, "Left", X1 + 20.2, yy1 - 12, 0, 0, 0.5, 0.9, 0, 0)
            CadApi.CadEntityPutColor(CInt(a), 171)
            ' Math.Round to 2 places uses .NET's default to-even rounding, so a value of exactly
            ' 0.125 prints as 0.12. Val gives 0 for an empty or non-numeric box.
            a = CadApi.CadAddText2(draw3.hDwg, "X=" & Math.Round(Math.Abs(Val(rasmeghos1.TTLx.Text)), 2), X1 + 19, yy1 - 13, 0, 0, 0.5, 0.9, 0, 0)
            CadApi.CadEntityPutColor(CInt(a), 171)
            a = CadApi.CadAddText2(draw3.hDwg, "Y=" & Math.Round(Val(rasmeghos1.TTLy.Text), 2), X1 + 19, yy1 - 14, 0, 0, 0.5, 0.9, 0, 0)
            CadApi.CadEntityPutColor(CInt(a), 171)
            a = CadApi.CadAddText2(draw3.hDwg, "Right", X1 + 23, yy1 - 12, 0, 0, 0.5, 0.9, 0, 0)
            CadApi.CadEntityPutColor(CInt(a), 171)
            ' The Right values carry no "X="/"Y=" prefix. They sit in a column at X1 + 23 next to
            ' the Left values at X1 + 19.
            a = CadApi.CadAddText2(draw3.hDwg, Math.Round(Val(rasmeghos1.TTRx.Text), 2), X1 + 23, yy1 - 13, 0, 0, 0.5, 0.9, 0, 0)
            CadApi.CadEntityPutColor(CInt(a), 171)
            a = CadApi.CadAddText2(draw3.hDwg, Math.Round(Val(rasmeghos1.TTRy.Text), 2), X1 + 23, yy1 - 14, 0, 0, 0.5, 0.9, 0, 0)
            CadApi.CadEntityPutColor(CInt(a), 171)
        End If


        ' CheckBox4 turns on the title block, and KK1 counts every frame drawn while it is ticked.
        ' For whole-number KK1, Mod 1 is always 0, so this layout adds the title block on every
        ' call.
        If section_print.CheckBox4.Checked = True Then
            KK1 = KK1 + 1
            If (KK1 Mod 1 = 0) Then
                ' The title box is a line at yy1 - 15 from x = -28 to -14, plus a line at x = -14
                ' down to the bottom border. Together with the frame they close a 14 by 4 box in
                ' the lower left corner.
                a = CadApi.CadAddLine(draw3.hDwg, X1 - 28, yy1 - 15, 0, X1 - 14, yy1 - 15, 0)
                CadApi.CadEntityPutColor(CInt(a), 5)
                a = CadApi.CadAddLine(draw3.hDwg, X1 - 14, yy1 - 19, 0, X1 - 14, yy1 - 15, 0)
                CadApi.CadEntityPutColor(CInt(a), 5)

                ' The drawing is refreshed between the box lines and its texts; this call is made
                ' only when a title block is drawn.
                CadApi2.CadUpdate(draw3.hDwg)
                ' The title from txttitle goes at (-27, yy1 - 17) in larger text, and the scale
                ' text goes one row lower at yy1 - 18.
                a = CadApi.CadAddText2(draw3.hDwg, section_print.txttitle.Text, X1 - 28 + 1, yy1 - 14 - 3, 0, 0, 0.8, 0.9, 0, 0)
                CadApi.CadEntityPutColor(CInt(a), 150)

                a = CadApi.CadAddText2(draw3.hDwg, "Scale: " & section_print.txtS.Text, X1 - 28 + 1, yy1 - 14 - 4, 0, 0, 0.5, 0.9, 0, 0)
                CadApi.CadEntityPutColor(CInt(a), 150)

                ' The page number is nested inside the CheckBox4 test, so CheckBox3 alone draws
                ' nothing. KK1 / 1 is simply KK1, so the third frame shows "Page No. 3".
                If section_print.CheckBox3.Checked = True Then
                    a = CadApi.CadAddText2(draw3.hDwg, "Page No. " & KK1 / 1, X1 - 19.2, yy1 - 14 - 4, 0, 0, 0.5, 0.9, 0, 0)
                    CadApi.CadEntityPutColor(CInt(a), 32)
                End If
            End If
        End If
        ' Each branch ends with Exit Sub. Without it, control would run on into the L0 code below
        ' and draw a second, rotated frame over this one.
        Exit Sub


' L0 (rbv, one per page) is the default frame turned on its side: 38 wide (x ±19) and 56 tall (yy1
' ± 28).
L0:
        a = CadApi.CadAddLine(draw3.hDwg, X1, yy1 - 28, 0, X1, yy1 + 28, 0)
        CadApi.CadEntityPutColor(CInt(a), 152)
        ' The axis now spans ±28, giving 29 ticks at even offsets from -28 to 28.
        For i = -28 To 28 Step 2
            a = CadApi.CadAddLine(draw3.hDwg, X1 - 0.5, yy1 - i, 0, X1 + 0.5, yy1 - i, 0)
            CadApi.CadEntityPutColor(CInt(a), 152)
        Next

        ' The top and bottom borders are 38 long, with 20 ticks at odd x from -19 to 19.
        a = CadApi.CadAddLine(draw3.hDwg, X1 - 19, yy1 + 28, 0, X1 + 19, yy1 + 28, 0)
        CadApi.CadEntityPutColor(CInt(a), 5)
        For i = -19 To 19 Step 2
            a = CadApi.CadAddLine(draw3.hDwg, X1 - i, yy1 + 28, 0, X1 - i, yy1 + 28 - 0.5, 0)
            CadApi.CadEntityPutColor(CInt(a), 152)
        Next

        a = CadApi.CadAddLine(draw3.hDwg, X1 - 19, yy1 - 28, 0, X1 + 19, yy1 - 28, 0)
        CadApi.CadEntityPutColor(CInt(a), 5)
        For i = -19 To 19 Step 2
            a = CadApi.CadAddLine(draw3.hDwg, X1 - i, yy1 - 28, 0, X1 - i, yy1 - 28 + 0.5, 0)
            CadApi.CadEntityPutColor(CInt(a), 152)
        Next

        ' The left and right borders at x = ±19 each get 29 ticks at even y offsets, pointing
        ' inward.
        a = CadApi.CadAddLine(draw3.hDwg, X1 - 19, yy1 + 28, 0, X1 - 19, yy1 - 28, 0)
        CadApi.CadEntityPutColor(CInt(a), 5)
        For i = -28 To 28 Step 2
            a = CadApi.CadAddLine(draw3.hDwg, X1 - 19, yy1 - i, 0, X1 - 19 + 0.5, yy1 - i, 0)
            CadApi.CadEntityPutColor(CInt(a), 152)
        Next

        a = CadApi.CadAddLine(draw3.hDwg, X1 + 19, yy1 + 28, 0, X1 + 19, yy1 - 28, 0)
        CadApi.CadEntityPutColor(CInt(a), 5)
        For i = -28 To 28 Step 2
            a = CadApi.CadAddLine(draw3.hDwg, X1 + 19, yy1 - i, 0, X1 + 19 - 0.5, yy1 - i, 0)
            CadApi.CadEntityPutColor(CInt(a), 152)
        Next


        'قطب نما از اینجا شروع می شود.
        rrr = 16
        ' Same marker as the default, but rrr = 16 puts it at x = -16, 3 units inside the narrower
        ' frame.
        CadApi.CadSetCurLinetypeByName(draw3.hDwg, "ByLayer")
        a = CadApi.CadAddLine(draw3.hDwg, X1 - rrr, yy1 + 2, 0, X1 - rrr + 3, yy1 + 2, 0)
        CadApi.CadEntityPutColor(CInt(a), 163)
        a = CadApi.CadAddLine(draw3.hDwg, X1 - rrr, yy1 + 2, 0, X1 - rrr, yy1 + 1, 0)
        CadApi.CadEntityPutColor(CInt(a), 163)
        a = CadApi.CadAddLine(draw3.hDwg, X1 - 0.5 - rrr, yy1 + 1, 0, X1 + 0.5 - rrr, yy1 + 1, 0)
        CadApi.CadEntityPutColor(CInt(a), 163)
        a = CadApi.CadAddLine(draw3.hDwg, X1 - 0.5 - rrr, yy1 + 1, 0, X1 - rrr, yy1, 0)
        CadApi.CadEntityPutColor(CInt(a), 163)
        a = CadApi.CadAddLine(draw3.hDwg, X1 - rrr, yy1, 0, X1 + 0.5 - rrr, yy1 + 1, 0)
        CadApi.CadEntityPutColor(CInt(a), 163)
        a = CadApi.CadAddLine(draw3.hDwg, X1 - 0.4 - rrr, yy1, 0, X1 + 0.4 - rrr, yy1, 0)
        CadApi.CadEntityPutColor(CInt(a), 163)

        a = CadApi.CadAddText2(draw3.hDwg, section.DG2.Rows(section.comboname.SelectedIndex).Cells(2).Value, X1 - rrr, yy1 + 2.3, 0, 0, 0.6, 1, 0, 0)
        CadApi.CadEntityPutColor(CInt(a), 152)
        'قطب نما در اینجا تمام می شود.

        Z = 17
        ' The unnumbered Z = 17 above, with E = 20, puts the left column at x = -17, the right
        ' column at 6, and the header rows at yy1 + 20 and yy1 + 19.
        E = 20
        CadApi.CadSetTextHeight(draw3.hDwg, 0.8)
        ' The fixed strings move 9 units further out than in the default, to yy1 - 27 and yy1 +
        ' 26.5, to match the taller frame.
        a = CadApi.CadAddText2(draw3.hDwg, "http://sectiondraw.example", X1, yy1 - 18 - 9, 0, 1, 0.4, 0.8, 0, 0)
        CadApi.CadEntityPutColor(CInt(a), 2)

        a = CadApi.CadAddText2(draw3.hDwg, "FendeBex", X1, yy1 + 17.5 + 9, 0, 1, 0.6, 1, 0, 0)
        CadApi.CadEntityPutColor(CInt(a), 2)


        CadApi.CadSetTextWidth(draw3.hDwg, 0.9)
        CadApi.CadSetTextHeight(draw3.hDwg, 0.6)
        a = CadApi.CadAddText(draw3.hDwg, "Section Name: " & section.comboname.Text, X1 - Z, yy1 + E, 0)
        CadApi.CadEntityPutColor(CInt(a), 7)
        ' This uses the same kilometre-plus-metre split as the default branch. A negative chainage
        ' such as -1234.5 gives -1 and -234.5, and prints "-1+-234.5".
        a = CadApi.CadAddText(draw3.hDwg, "Ch.    :     " & CLng(Fix(Val(section.DG2.Rows(section.comboname.SelectedIndex).Cells(1).Value))) \ 1000 & "+" & Val(section.DG2.Rows(section.comboname.SelectedIndex).Cells(1).Value) - (CLng(Fix(Val(section.DG2.Rows(section.comboname.SelectedIndex).Cells(1).Value))) \ 1000) * 1000, X1 - Z, yy1 + E - 1, 0)
        CadApi.CadEntityPutColor(CInt(a), 7)


        CadApi.CadSetTextWidth(draw3.hDwg, 0.9)
        CadApi.CadSetTextHeight(draw3.hDwg, 0.6)
        a = CadApi.CadAddText(draw3.hDwg, "Ground Elevation: " & section.DG2.Rows(section.comboname.SelectedIndex).Cells(2).Value, X1 + Z - 11, yy1 + E, 0)
        CadApi.CadEntityPutColor(CInt(a), 96)
        CadApi.CadSetTextWidth(draw3.hDwg, 0.9)
        CadApi.CadSetTextHeight(draw3.hDwg, 0.6)
        a = CadApi.CadAddText(draw3.hDwg, "Project Elevation: " & section.DG2.Rows(section.comboname.SelectedIndex).Cells(3).Value, X1 + Z - 11, yy1 + E - 1, 0)
        CadApi.CadEntityPutColor(CInt(a), 1)
        CadApi.CadSetTextWidth(draw3.hDwg, 0.9)
        CadApi.CadSetTextHeight(draw3.hDwg, 0.6)
        ' Fill and cut sit 5 units lower than in the default, at yy1 - 18 and yy1 - 19.
        a = CadApi.CadAddText(draw3.hDwg, "Fill: " & section.lblfill.Text, X1 - Z, yy1 - 13 - 5, 0)
        CadApi.CadEntityPutColor(CInt(a), 6)
        CadApi.CadSetTextHeight(draw3.hDwg, 0.6)
        a = CadApi.CadAddText(draw3.hDwg, "Cut: " & section.lblcut.Text, X1 - Z, yy1 - 14 - 5, 0)
        CadApi.CadEntityPutColor(CInt(a), 6)

        ' The coordinate block is shifted 10 left and 5 down: Left heading at x = 10.2, values at
        ' x = 9 and 13, rows from yy1 - 17 to yy1 - 19. That keeps it inside the border at x = 19.
        If section_print.CheckBox1.Checked = True Then
            a = CadApi.CadAddText2(draw3.hDwg, "Left", X1 + 20.2 - 10, yy1 - 12 - 5, 0, 0, 0.5, 0.9, 0, 0)
            CadApi.CadEntityPutColor(CInt(a), 171)
            a = CadApi.CadAddText2(draw3.hDwg, "X=" & Math.Round(Math.Abs(Val(rasmeghos1.TTLx.Text)), 2), X1 + 19 - 10, yy1 - 13 - 5, 0, 0, 0.5, 0.9, 0, 0)
            CadApi.CadEntityPutColor(CInt(a), 171)
            a = CadApi.CadAddText2(draw3.hDwg, "Y=" & Math.Round(Val(rasmeghos1.TTLy.Text), 2), X1 + 19 - 10, yy1 - 14 - 5, 0, 0, 0.5, 0.9, 0, 0)
            CadApi.CadEntityPutColor(CInt(a), 171)
            a = CadApi.CadAddText2(draw3.hDwg, "Right", X1 + 23 - 10, yy1 - 12 - 5, 0, 0, 0.5, 0.9, 0, 0)
            CadApi.CadEntityPutColor(CInt(a), 171)
            a = CadApi.CadAddText2(draw3.hDwg, Math.Round(Val(rasmeghos1.TTRx.Text), 2), X1 + 23 - 10, yy1 - 13 - 5, 0, 0, 0.5, 0.9, 0, 0)
            CadApi.CadEntityPutColor(CInt(a), 171)
            a = CadApi.CadAddText2(draw3.hDwg, Math.Round(Val(rasmeghos1.TTRy.Text), 2), X1 + 23 - 10, yy1 - 14 - 5, 0, 0, 0.5, 0.9, 0, 0)
            CadApi.CadEntityPutColor(CInt(a), 171)
        End If


        ' The title block is drawn on every call, as in the default. Its box moves 9 right and 9
        ' down: a line at yy1 - 24 from x = -19 to -5, and a line at x = -5 down to the bottom
        ' border at yy1 - 28.
        If section_print.CheckBox4.Checked = True Then
            KK1 = KK1 + 1
            If (KK1 Mod 1 = 0) Then
                a = CadApi.CadAddLine(draw3.hDwg, X1 - 28 + 9, yy1 - 15 - 9, 0, X1 - 14 + 9, yy1 - 15 - 9, 0)
                CadApi.CadEntityPutColor(CInt(a), 5)
                a = CadApi.CadAddLine(draw3.hDwg, X1 - 14 + 9, yy1 - 19 - 9, 0, X1 - 14 + 9, yy1 - 15 - 9, 0)
                CadApi.CadEntityPutColor(CInt(a), 5)

                CadApi2.CadUpdate(draw3.hDwg)
                ' The title sits at (-18, yy1 - 26), the scale at yy1 - 27, and the page number at
                ' x = -10.2 on the scale row.
                a = CadApi.CadAddText2(draw3.hDwg, section_print.txttitle.Text, X1 - 28 + 1 + 9, yy1 - 14 - 3 - 9, 0, 0, 0.8, 0.9, 0, 0)
                CadApi.CadEntityPutColor(CInt(a), 150)

                a = CadApi.CadAddText2(draw3.hDwg, "Scale: " & section_print.txtS.Text, X1 - 28 + 1 + 9, yy1 - 14 - 4 - 9, 0, 0, 0.5, 0.9, 0, 0)
                CadApi.CadEntityPutColor(CInt(a), 150)

                If section_print.CheckBox3.Checked = True Then
                    a = CadApi.CadAddText2(draw3.hDwg, "Page No. " & KK1 / 1, X1 - 19.2 + 9, yy1 - 14 - 4 - 9, 0, 0, 0.5, 0.9, 0, 0)
                    CadApi.CadEntityPutColor(CInt(a), 32)
                End If
            End If

        End If
        ' Ends L0 so that L1's half-height frame is not drawn as well.
        Exit Sub


' L1 (rbh, two per page) keeps the 56 width but halves the height to 19 (yy1 ± 9.5).
L1:
        a = CadApi.CadAddLine(draw3.hDwg, X1, yy1 - 9.5, 0, X1, yy1 + 9.5, 0)
        CadApi.CadEntityPutColor(CInt(a), 152)
        ' The bound 28 / 3 is about 9.33, so the axis ticks stay within the 9.5 half-height of the
        ' axis line.
        For i = -28 / 3 To 28 / 3 Step 2
            a = CadApi.CadAddLine(draw3.hDwg, X1 - 0.5, yy1 - i, 0, X1 + 0.5, yy1 - i, 0)
            CadApi.CadEntityPutColor(CInt(a), 152)
        Next

        ' The top and bottom borders at yy1 ± 9.5 keep the full 29 ticks at even x from -28 to 28.
        a = CadApi.CadAddLine(draw3.hDwg, X1 - 28, yy1 + 9.5, 0, X1 + 28, yy1 + 9.5, 0)
        CadApi.CadEntityPutColor(CInt(a), 5)
        For i = -28 To 28 Step 2
            a = CadApi.CadAddLine(draw3.hDwg, X1 - i, yy1 + 9.5, 0, X1 - i, yy1 + 9.5 - 0.5, 0)
            CadApi.CadEntityPutColor(CInt(a), 152)
        Next

        a = CadApi.CadAddLine(draw3.hDwg, X1 - 28, yy1 - 9.5, 0, X1 + 28, yy1 - 9.5, 0)
        CadApi.CadEntityPutColor(CInt(a), 5)
        For i = -28 To 28 Step 2
            a = CadApi.CadAddLine(draw3.hDwg, X1 - i, yy1 - 9.5, 0, X1 - i, yy1 - 9.5 + 0.5, 0)
            CadApi.CadEntityPutColor(CInt(a), 152)
        Next

        ' In this layout the side borders are plain lines with no ticks.
        a = CadApi.CadAddLine(draw3.hDwg, X1 - 28, yy1 + 9.5, 0, X1 - 28, yy1 - 9.5, 0)
        CadApi.CadEntityPutColor(CInt(a), 5)
        a = CadApi.CadAddLine(draw3.hDwg, X1 + 28, yy1 + 9.5, 0, X1 + 28, yy1 - 9.5, 0)
        CadApi.CadEntityPutColor(CInt(a), 5)

        'قطب نما
        rrr = 24
        ' Marker at x = -24, as in the default. Its flag at yy1 + 2 and label at yy1 + 2.3 fit
        ' under the top border at yy1 + 9.5.
        CadApi.CadSetCurLinetypeByName(draw3.hDwg, "ByLayer")
        a = CadApi.CadAddLine(draw3.hDwg, X1 - rrr, yy1 + 2, 0, X1 - rrr + 3, yy1 + 2, 0)
        CadApi.CadEntityPutColor(CInt(a), 163)
        a = CadApi.CadAddLine(draw3.hDwg, X1 - rrr, yy1 + 2, 0, X1 - rrr, yy1 + 1, 0)
        CadApi.CadEntityPutColor(CInt(a), 163)
        a = CadApi.CadAddLine(draw3.hDwg, X1 - 0.5 - rrr, yy1 + 1, 0, X1 + 0.5 - rrr, yy1 + 1, 0)
        CadApi.CadEntityPutColor(CInt(a), 163)
        a = CadApi.CadAddLine(draw3.hDwg, X1 - 0.5 - rrr, yy1 + 1, 0, X1 - rrr, yy1, 0)
        CadApi.CadEntityPutColor(CInt(a), 163)
        a = CadApi.CadAddLine(draw3.hDwg, X1 - rrr, yy1, 0, X1 + 0.5 - rrr, yy1 + 1, 0)
        CadApi.CadEntityPutColor(CInt(a), 163)
        a = CadApi.CadAddLine(draw3.hDwg, X1 - 0.4 - rrr, yy1, 0, X1 + 0.4 - rrr, yy1, 0)
        CadApi.CadEntityPutColor(CInt(a), 163)
        a = CadApi.CadAddText2(draw3.hDwg, section.DG2.Rows(section.comboname.SelectedIndex).Cells(2).Value, X1 - rrr, yy1 + 2.3, 0, 0, 0.6, 1, 0, 0)
        CadApi.CadEntityPutColor(CInt(a), 152)

        ' With Z = 25 and E = 7, the columns stay at x = -25 and 14, and the header rows drop to
        ' yy1 + 7 and yy1 + 6.
        Z = 25
        E = 7
        CadApi.CadSetTextHeight(draw3.hDwg, 0.8)
        ' The fixed strings sit at yy1 - 9 and yy1 + 8.75, just inside the ±9.5 border.
        a = CadApi.CadAddText2(draw3.hDwg, "http://sectiondraw.example", X1, yy1 - 9.0, 0, 1, 0.4, 0.8, 0, 0)
        CadApi.CadEntityPutColor(CInt(a), 2)

        a = CadApi.CadAddText2(draw3.hDwg, "FendeBex", X1, yy1 + 8.75, 0, 1, 0.6, 1, 0, 0)
        CadApi.CadEntityPutColor(CInt(a), 2)


        CadApi.CadSetTextWidth(draw3.hDwg, 0.9)
        CadApi.CadSetTextHeight(draw3.hDwg, 0.6)
        a = CadApi.CadAddText(draw3.hDwg, "Section Name: " & section.comboname.Text, X1 - Z, yy1 + E, 0)
        CadApi.CadEntityPutColor(CInt(a), 7)
        a = CadApi.CadAddText(draw3.hDwg, "Ch.    :     " & CLng(Fix(Val(section.DG2.Rows(section.comboname.SelectedIndex).Cells(1).Value))) \ 1000 & "+" & Val(section.DG2.Rows(section.comboname.SelectedIndex).Cells(1).Value) - (CLng(Fix(Val(section.DG2.Rows(section.comboname.SelectedIndex).Cells(1).Value))) \ 1000) * 1000, X1 - Z, yy1 + E - 1, 0)
        CadApi.CadEntityPutColor(CInt(a), 7)


        CadApi.CadSetTextWidth(draw3.hDwg, 0.9)
        CadApi.CadSetTextHeight(draw3.hDwg, 0.6)
        a = CadApi.CadAddText(draw3.hDwg, "Ground Elevation: " & section.DG2.Rows(section.comboname.SelectedIndex).Cells(2).Value, X1 + Z - 11, yy1 + E, 0)
        CadApi.CadEntityPutColor(CInt(a), 96)
        CadApi.CadSetTextWidth(draw3.hDwg, 0.9)
        CadApi.CadSetTextHeight(draw3.hDwg, 0.6)
        a = CadApi.CadAddText(draw3.hDwg, "Project Elevation: " & section.DG2.Rows(section.comboname.SelectedIndex).Cells(3).Value, X1 + Z - 11, yy1 + E - 1, 0)
        CadApi.CadEntityPutColor(CInt(a), 1)
        CadApi.CadSetTextWidth(draw3.hDwg, 0.9)
        CadApi.CadSetTextHeight(draw3.hDwg, 0.6)
        ' Fill and cut move up to yy1 - 5 and yy1 - 6 to fit the shorter frame.
        a = CadApi.CadAddText(draw3.hDwg, "Fill: " & section.lblfill.Text, X1 - Z, yy1 - 5, 0)
        CadApi.CadEntityPutColor(CInt(a), 6)
        CadApi.CadSetTextHeight(draw3.hDwg, 0.6)
        a = CadApi.CadAddText(draw3.hDwg, "Cut: " & section.lblcut.Text, X1 - Z, yy1 - 6, 0)
        CadApi.CadEntityPutColor(CInt(a), 6)

        ' The coordinate block keeps the default x positions, with rows at yy1 - 4, -5 and -6.
        If section_print.CheckBox1.Checked = True Then
            a = CadApi.CadAddText2(draw3.hDwg, "Left", X1 + 20.2, yy1 - 4, 0, 0, 0.5, 0.9, 0, 0)
            CadApi.CadEntityPutColor(CInt(a), 171)
            a = CadApi.CadAddText2(draw3.hDwg, "X=" & Math.Round(Math.Abs(Val(rasmeghos1.TTLx.Text)), 2), X1 + 19, yy1 - 5, 0, 0, 0.5, 0.9, 0, 0)
            CadApi.CadEntityPutColor(CInt(a), 171)
            a = CadApi.CadAddText2(draw3.hDwg, "Y=" & Math.Round(Val(rasmeghos1.TTLy.Text), 2), X1 + 19, yy1 - 6, 0, 0, 0.5, 0.9, 0, 0)
            CadApi.CadEntityPutColor(CInt(a), 171)
            a = CadApi.CadAddText2(draw3.hDwg, "Right", X1 + 23, yy1 - 4, 0, 0, 0.5, 0.9, 0, 0)
            CadApi.CadEntityPutColor(CInt(a), 171)
            a = CadApi.CadAddText2(draw3.hDwg, Math.Round(Val(rasmeghos1.TTRx.Text), 2), X1 + 23, yy1 - 5, 0, 0, 0.5, 0.9, 0, 0)
            CadApi.CadEntityPutColor(CInt(a), 171)
            a = CadApi.CadAddText2(draw3.hDwg, Math.Round(Val(rasmeghos1.TTRy.Text), 2), X1 + 23, yy1 - 6, 0, 0, 0.5, 0.9, 0, 0)
            CadApi.CadEntityPutColor(CInt(a), 171)
        End If


        ' / gives a fractional quotient and \ a whole one, so the two match only when KK1 - 1 is
        ' even, i.e. when KK1 is odd. Odd values take the empty branch. Traced from 0: the first
        ' call makes KK1 1 and draws no title, and the second makes it 2 and draws one, so a title
        ' block appears on every second frame.
        If section_print.CheckBox4.Checked = True Then
            KK1 = KK1 + 1
            If ((KK1 - 1) / 2 = (KK1 - 1) \ 2) Then
            Else

                ' The title box is a line at yy1 - 6.5 from x = -28 to -14, plus a line at x = -14
                ' down to the bottom border at yy1 - 9.5, making a 14 by 3 box.
                a = CadApi.CadAddLine(draw3.hDwg, X1 - 28, yy1 - 6.5, 0, X1 - 14, yy1 - 6.5, 0)
                CadApi.CadEntityPutColor(CInt(a), 5)
                a = CadApi.CadAddLine(draw3.hDwg, X1 - 14, yy1 - 9.5, 0, X1 - 14, yy1 - 6.5, 0)
                CadApi.CadEntityPutColor(CInt(a), 5)

                CadApi2.CadUpdate(draw3.hDwg)
                ' The title sits at (-27, yy1 - 8), and the scale and page number share the row at
                ' yy1 - 9.
                a = CadApi.CadAddText2(draw3.hDwg, section_print.txttitle.Text, X1 - 28 + 1, yy1 - 8, 0, 0, 0.8, 0.9, 0, 0)
                CadApi.CadEntityPutColor(CInt(a), 150)

                a = CadApi.CadAddText2(draw3.hDwg, "Scale: " & section_print.txtS.Text, X1 - 28 + 1, yy1 - 9, 0, 0, 0.5, 0.9, 0, 0)
                CadApi.CadEntityPutColor(CInt(a), 150)

                If section_print.CheckBox3.Checked = True Then
                    ' KK1 / 2 turns the frame count into a page count: KK1 = 2 prints page 1 and
                    ' KK1 = 4 prints page 2.
                    a = CadApi.CadAddText2(draw3.hDwg, "Page No. " & KK1 / 2, X1 - 19.2, yy1 - 9, 0, 0, 0.5, 0.9, 0, 0)
                    CadApi.CadEntityPutColor(CInt(a), 32)
                End If

            End If
        End If
        ' Ends L1 so that L2's frame is not appended.
        Exit Sub


' L2 (rbv, two per page) is 38 wide (x ±19) and 28 tall (yy1 ± 14).
L2:
        a = CadApi.CadAddLine(draw3.hDwg, X1, yy1 - 14, 0, X1, yy1 + 14, 0)
        CadApi.CadEntityPutColor(CInt(a), 152)
        ' i from -14 to 14 step 2 gives 15 ticks at even offsets, ends included.
        For i = -14 To 14 Step 2
            a = CadApi.CadAddLine(draw3.hDwg, X1 - 0.5, yy1 - i, 0, X1 + 0.5, yy1 - i, 0)
            CadApi.CadEntityPutColor(CInt(a), 152)
        Next

        ' The top and bottom borders are 38 long, with 20 ticks at odd x from -19 to 19.
        a = CadApi.CadAddLine(draw3.hDwg, X1 - 19, yy1 + 14, 0, X1 + 19, yy1 + 14, 0)
        CadApi.CadEntityPutColor(CInt(a), 5)
        For i = -19 To 19 Step 2
            a = CadApi.CadAddLine(draw3.hDwg, X1 - i, yy1 + 14, 0, X1 - i, yy1 + 14 - 0.5, 0)
            CadApi.CadEntityPutColor(CInt(a), 152)
        Next

        a = CadApi.CadAddLine(draw3.hDwg, X1 - 19, yy1 - 14, 0, X1 + 19, yy1 - 14, 0)
        CadApi.CadEntityPutColor(CInt(a), 5)
        For i = -19 To 19 Step 2
            a = CadApi.CadAddLine(draw3.hDwg, X1 - i, yy1 - 14, 0, X1 - i, yy1 - 14 + 0.5, 0)
            CadApi.CadEntityPutColor(CInt(a), 152)
        Next

        ' The side borders at x = ±19 carry 15 inward ticks at even y offsets, matching the axis.
        a = CadApi.CadAddLine(draw3.hDwg, X1 - 19, yy1 + 14, 0, X1 - 19, yy1 - 14, 0)
        CadApi.CadEntityPutColor(CInt(a), 5)
        For i = -14 To 14 Step 2
            a = CadApi.CadAddLine(draw3.hDwg, X1 - 19, yy1 - i, 0, X1 - 19 + 0.5, yy1 - i, 0)
            CadApi.CadEntityPutColor(CInt(a), 152)
        Next

        a = CadApi.CadAddLine(draw3.hDwg, X1 + 19, yy1 + 14, 0, X1 + 19, yy1 - 14, 0)
        CadApi.CadEntityPutColor(CInt(a), 5)
        For i = -14 To 14 Step 2
            a = CadApi.CadAddLine(draw3.hDwg, X1 + 19, yy1 - i, 0, X1 + 19 - 0.5, yy1 - i, 0)
            CadApi.CadEntityPutColor(CInt(a), 152)
        Next

        'قطب نما از اینجا شروع می شود.
        rrr = 16
        ' Marker at x = -16, inside the 38-wide frame.
        CadApi.CadSetCurLinetypeByName(draw3.hDwg, "ByLayer")
        a = CadApi.CadAddLine(draw3.hDwg, X1 - rrr, yy1 + 2, 0, X1 - rrr + 3, yy1 + 2, 0)
        CadApi.CadEntityPutColor(CInt(a), 163)
        a = CadApi.CadAddLine(draw3.hDwg, X1 - rrr, yy1 + 2, 0, X1 - rrr, yy1 + 1, 0)
        CadApi.CadEntityPutColor(CInt(a), 163)
        a = CadApi.CadAddLine(draw3.hDwg, X1 - 0.5 - rrr, yy1 + 1, 0, X1 + 0.5 - rrr, yy1 + 1, 0)
        CadApi.CadEntityPutColor(CInt(a), 163)
        a = CadApi.CadAddLine(draw3.hDwg, X1 - 0.5 - rrr, yy1 + 1, 0, X1 - rrr, yy1, 0)
        CadApi.CadEntityPutColor(CInt(a), 163)
        a = CadApi.CadAddLine(draw3.hDwg, X1 - rrr, yy1, 0, X1 + 0.5 - rrr, yy1 + 1, 0)
        CadApi.CadEntityPutColor(CInt(a), 163)
        a = CadApi.CadAddLine(draw3.hDwg, X1 - 0.4 - rrr, yy1, 0, X1 + 0.4 - rrr, yy1, 0)
        CadApi.CadEntityPutColor(CInt(a), 163)
        a = CadApi.CadAddText2(draw3.hDwg, section.DG2.Rows(section.comboname.SelectedIndex).Cells(2).Value, X1 - rrr, yy1 + 2.3, 0, 0, 0.6, 1, 0, 0)
        CadApi.CadEntityPutColor(CInt(a), 152)
        'قطب نما در اینجا تمام می شود.

        Z = 17
        ' With the unnumbered Z = 17 above and E = 10, the left column is at x = -17, the right
        ' column at 6, and the header rows at yy1 + 10 and yy1 + 9.
        E = 10
        CadApi.CadSetTextHeight(draw3.hDwg, 0.8)
        ' The fixed strings sit at yy1 - 13.5 and yy1 + 13.25, inside the ±14 border.
        a = CadApi.CadAddText2(draw3.hDwg, "http://sectiondraw.example", X1, yy1 - 13.5, 0, 1, 0.4, 0.8, 0, 0)
        CadApi.CadEntityPutColor(CInt(a), 2)

        a = CadApi.CadAddText2(draw3.hDwg, "FendeBex", X1, yy1 + 13.25, 0, 1, 0.6, 1, 0, 0)
        CadApi.CadEntityPutColor(CInt(a), 2)


        CadApi.CadSetTextWidth(draw3.hDwg, 0.9)
        CadApi.CadSetTextHeight(draw3.hDwg, 0.6)
        a = CadApi.CadAddText(draw3.hDwg, "Section Name: " & section.comboname.Text, X1 - Z, yy1 + E, 0)
        CadApi.CadEntityPutColor(CInt(a), 7)
        a = CadApi.CadAddText(draw3.hDwg, "Ch.    :     " & CLng(Fix(Val(section.DG2.Rows(section.comboname.SelectedIndex).Cells(1).Value))) \ 1000 & "+" & Val(section.DG2.Rows(section.comboname.SelectedIndex).Cells(1).Value) - (CLng(Fix(Val(section.DG2.Rows(section.comboname.SelectedIndex).Cells(1).Value))) \ 1000) * 1000, X1 - Z, yy1 + E - 1, 0)
        CadApi.CadEntityPutColor(CInt(a), 7)


        CadApi.CadSetTextWidth(draw3.hDwg, 0.9)
        CadApi.CadSetTextHeight(draw3.hDwg, 0.6)
        a = CadApi.CadAddText(draw3.hDwg, "Ground Elevation: " & section.DG2.Rows(section.comboname.SelectedIndex).Cells(2).Value, X1 + Z - 11, yy1 + E, 0)
        CadApi.CadEntityPutColor(CInt(a), 96)
        CadApi.CadSetTextWidth(draw3.hDwg, 0.9)
        CadApi.CadSetTextHeight(draw3.hDwg, 0.6)
        a = CadApi.CadAddText(draw3.hDwg, "Project Elevation: " & section.DG2.Rows(section.comboname.SelectedIndex).Cells(3).Value, X1 + Z - 11, yy1 + E - 1, 0)
        CadApi.CadEntityPutColor(CInt(a), 1)
        CadApi.CadSetTextWidth(draw3.hDwg, 0.9)
        CadApi.CadSetTextHeight(draw3.hDwg, 0.6)
        ' Fill and cut sit at yy1 - 9.5 and yy1 - 10.5.
        a = CadApi.CadAddText(draw3.hDwg, "Fill: " & section.lblfill.Text, X1 - Z, yy1 - 9.5, 0)
        CadApi.CadEntityPutColor(CInt(a), 6)
        CadApi.CadSetTextHeight(draw3.hDwg, 0.6)
        a = CadApi.CadAddText(draw3.hDwg, "Cut: " & section.lblcut.Text, X1 - Z, yy1 - 10.5, 0)
        CadApi.CadEntityPutColor(CInt(a), 6)

        ' The coordinate block uses the L0 x positions (10.2, 9 and 13), with rows from yy1 - 9.5
        ' to yy1 - 11.5.
        If section_print.CheckBox1.Checked = True Then
            a = CadApi.CadAddText2(draw3.hDwg, "Left", X1 + 20.2 - 10, yy1 - 9.5, 0, 0, 0.5, 0.9, 0, 0)
            CadApi.CadEntityPutColor(CInt(a), 171)
            a = CadApi.CadAddText2(draw3.hDwg, "X=" & Math.Round(Math.Abs(Val(rasmeghos1.TTLx.Text)), 2), X1 + 19 - 10, yy1 - 10.5, 0, 0, 0.5, 0.9, 0, 0)
            CadApi.CadEntityPutColor(CInt(a), 171)
            a = CadApi.CadAddText2(draw3.hDwg, "Y=" & Math.Round(Val(rasmeghos1.TTLy.Text), 2), X1 + 19 - 10, yy1 - 11.5, 0, 0, 0.5, 0.9, 0, 0)
            CadApi.CadEntityPutColor(CInt(a), 171)
            a = CadApi.CadAddText2(draw3.hDwg, "Right", X1 + 23 - 10, yy1 - 9.5, 0, 0, 0.5, 0.9, 0, 0)
            CadApi.CadEntityPutColor(CInt(a), 171)
            a = CadApi.CadAddText2(draw3.hDwg, Math.Round(Val(rasmeghos1.TTRx.Text), 2), X1 + 23 - 10, yy1 - 10.5, 0, 0, 0.5, 0.9, 0, 0)
            CadApi.CadEntityPutColor(CInt(a), 171)
            a = CadApi.CadAddText2(draw3.hDwg, Math.Round(Val(rasmeghos1.TTRy.Text), 2), X1 + 23 - 10, yy1 - 11.5, 0, 0, 0.5, 0.9, 0, 0)
            CadApi.CadEntityPutColor(CInt(a), 171)
        End If


        ' Same odd/even test as L1: the title block and page KK1 / 2 are drawn only on even KK1.
        If section_print.CheckBox4.Checked = True Then
            KK1 = KK1 + 1
            If ((KK1 - 1) / 2 = (KK1 - 1) \ 2) Then
            Else

                ' The title box is a line at yy1 - 10.6 from x = -19 to -5, plus a line at x = -5
                ' down to the bottom border at yy1 - 14.
                a = CadApi.CadAddLine(draw3.hDwg, X1 - 28 + 9, yy1 - 10.6, 0, X1 - 14 + 9, yy1 - 10.6, 0)
                CadApi.CadEntityPutColor(CInt(a), 5)
                a = CadApi.CadAddLine(draw3.hDwg, X1 - 14 + 9, yy1 - 14, 0, X1 - 14 + 9, yy1 - 10.6, 0)
                CadApi.CadEntityPutColor(CInt(a), 5)

                CadApi2.CadUpdate(draw3.hDwg)
                ' The title sits at (-18, yy1 - 12), and the scale and page number share the row
                ' at yy1 - 13, the page number at x = -10.2.
                a = CadApi.CadAddText2(draw3.hDwg, section_print.txttitle.Text, X1 - 28 + 1 + 9, yy1 - 12, 0, 0, 0.8, 0.9, 0, 0)
                CadApi.CadEntityPutColor(CInt(a), 150)

                a = CadApi.CadAddText2(draw3.hDwg, "Scale: " & section_print.txtS.Text, X1 - 28 + 1 + 9, yy1 - 13, 0, 0, 0.5, 0.9, 0, 0)
                CadApi.CadEntityPutColor(CInt(a), 150)

                If section_print.CheckBox3.Checked = True Then
                    a = CadApi.CadAddText2(draw3.hDwg, "Page No. " & KK1 / 2, X1 - 19.2 + 9, yy1 - 13, 0, 0, 0.5, 0.9, 0, 0)
                    CadApi.CadEntityPutColor(CInt(a), 32)
                End If


            End If
        End If
        ' Ends L2 so that L3's frame is not appended.
        Exit Sub


' L3 (rbh, four per page) uses the default 56 by 38 frame and text positions, but its side borders
' are drawn without ticks.
L3:
        a = CadApi.CadAddLine(draw3.hDwg, X1, yy1 - 19, 0, X1, yy1 + 19, 0)
        CadApi.CadEntityPutColor(CInt(a), 152)
        For i = -19 To 19 Step 2
            a = CadApi.CadAddLine(draw3.hDwg, X1 - 0.5, yy1 - i, 0, X1 + 0.5, yy1 - i, 0)
            CadApi.CadEntityPutColor(CInt(a), 152)
        Next

        a = CadApi.CadAddLine(draw3.hDwg, X1 - 28, yy1 + 19, 0, X1 + 28, yy1 + 19, 0)
        CadApi.CadEntityPutColor(CInt(a), 5)
        For i = -28 To 28 Step 2
            a = CadApi.CadAddLine(draw3.hDwg, X1 - i, yy1 + 19, 0, X1 - i, yy1 + 19 - 0.5, 0)
            CadApi.CadEntityPutColor(CInt(a), 152)
        Next

        a = CadApi.CadAddLine(draw3.hDwg, X1 - 28, yy1 - 19, 0, X1 + 28, yy1 - 19, 0)
        CadApi.CadEntityPutColor(CInt(a), 5)
        For i = -28 To 28 Step 2
            a = CadApi.CadAddLine(draw3.hDwg, X1 - i, yy1 - 19, 0, X1 - i, yy1 - 19 + 0.5, 0)
            CadApi.CadEntityPutColor(CInt(a), 152)
        Next

        a = CadApi.CadAddLine(draw3.hDwg, X1 - 28, yy1 + 19, 0, X1 - 28, yy1 - 19, 0)
        CadApi.CadEntityPutColor(CInt(a), 5)
        a = CadApi.CadAddLine(draw3.hDwg, X1 + 28, yy1 + 19, 0, X1 + 28, yy1 - 19, 0)
        CadApi.CadEntityPutColor(CInt(a), 5)

        'قطب نما
        rrr = 24
        ' Same marker at x = -24 as the default.
        CadApi.CadSetCurLinetypeByName(draw3.hDwg, "ByLayer")
        a = CadApi.CadAddLine(draw3.hDwg, X1 - rrr, yy1 + 2, 0, X1 - rrr + 3, yy1 + 2, 0)
        CadApi.CadEntityPutColor(CInt(a), 163)
        a = CadApi.CadAddLine(draw3.hDwg, X1 - rrr, yy1 + 2, 0, X1 - rrr, yy1 + 1, 0)
        CadApi.CadEntityPutColor(CInt(a), 163)
        a = CadApi.CadAddLine(draw3.hDwg, X1 - 0.5 - rrr, yy1 + 1, 0, X1 + 0.5 - rrr, yy1 + 1, 0)
        CadApi.CadEntityPutColor(CInt(a), 163)
        a = CadApi.CadAddLine(draw3.hDwg, X1 - 0.5 - rrr, yy1 + 1, 0, X1 - rrr, yy1, 0)
        CadApi.CadEntityPutColor(CInt(a), 163)
        a = CadApi.CadAddLine(draw3.hDwg, X1 - rrr, yy1, 0, X1 + 0.5 - rrr, yy1 + 1, 0)
        CadApi.CadEntityPutColor(CInt(a), 163)
        a = CadApi.CadAddLine(draw3.hDwg, X1 - 0.4 - rrr, yy1, 0, X1 + 0.4 - rrr, yy1, 0)
        CadApi.CadEntityPutColor(CInt(a), 163)
        a = CadApi.CadAddText2(draw3.hDwg, section.DG2.Rows(section.comboname.SelectedIndex).Cells(2).Value, X1 - rrr, yy1 + 2.3, 0, 0, 0.6, 1, 0, 0)
        CadApi.CadEntityPutColor(CInt(a), 152)

        Z = 25
        E = 14
        CadApi.CadSetTextHeight(draw3.hDwg, 0.8)
        ' Fixed strings at the default positions, yy1 - 18 and yy1 + 17.5.
        a = CadApi.CadAddText2(draw3.hDwg, "http://sectiondraw.example", X1, yy1 - 18, 0, 1, 0.4, 0.8, 0, 0)
        CadApi.CadEntityPutColor(CInt(a), 2)

        a = CadApi.CadAddText2(draw3.hDwg, "FendeBex", X1, yy1 + 17.5, 0, 1, 0.6, 1, 0, 0)
        CadApi.CadEntityPutColor(CInt(a), 2)


        CadApi.CadSetTextWidth(draw3.hDwg, 0.9)
        CadApi.CadSetTextHeight(draw3.hDwg, 0.6)
        a = CadApi.CadAddText(draw3.hDwg, "Section Name: " & section.comboname.Text, X1 - Z, yy1 + E, 0)
        CadApi.CadEntityPutColor(CInt(a), 7)
        a = CadApi.CadAddText(draw3.hDwg, "Ch.    :     " & CLng(Fix(Val(section.DG2.Rows(section.comboname.SelectedIndex).Cells(1).Value))) \ 1000 & "+" & Val(section.DG2.Rows(section.comboname.SelectedIndex).Cells(1).Value) - (CLng(Fix(Val(section.DG2.Rows(section.comboname.SelectedIndex).Cells(1).Value))) \ 1000) * 1000, X1 - Z, yy1 + E - 1, 0)
        CadApi.CadEntityPutColor(CInt(a), 7)


        CadApi.CadSetTextWidth(draw3.hDwg, 0.9)
        CadApi.CadSetTextHeight(draw3.hDwg, 0.6)
        a = CadApi.CadAddText(draw3.hDwg, "Ground Elevation: " & section.DG2.Rows(section.comboname.SelectedIndex).Cells(2).Value, X1 + Z - 11, yy1 + E, 0)
        CadApi.CadEntityPutColor(CInt(a), 96)
        CadApi.CadSetTextWidth(draw3.hDwg, 0.9)
        CadApi.CadSetTextHeight(draw3.hDwg, 0.6)
        a = CadApi.CadAddText(draw3.hDwg, "Project Elevation: " & section.DG2.Rows(section.comboname.SelectedIndex).Cells(3).Value, X1 + Z - 11, yy1 + E - 1, 0)
        CadApi.CadEntityPutColor(CInt(a), 1)
        CadApi.CadSetTextWidth(draw3.hDwg, 0.9)
        CadApi.CadSetTextHeight(draw3.hDwg, 0.6)
        ' Fill and cut at the default rows, yy1 - 13 and yy1 - 14.
        a = CadApi.CadAddText(draw3.hDwg, "Fill: " & section.lblfill.Text, X1 - Z, yy1 - 13, 0)
        CadApi.CadEntityPutColor(CInt(a), 6)
        CadApi.CadSetTextHeight(draw3.hDwg, 0.6)
        a = CadApi.CadAddText(draw3.hDwg, "Cut: " & section.lblcut.Text, X1 - Z, yy1 - 14, 0)
        CadApi.CadEntityPutColor(CInt(a), 6)

        ' The coordinate block matches the default layout exactly.
        If section_print.CheckBox1.Checked = True Then
            a = CadApi.CadAddText2(draw3.hDwg, "Left", X1 + 20.2, yy1 - 12, 0, 0, 0.5, 0.9, 0, 0)
            CadApi.CadEntityPutColor(CInt(a), 171)
            a = CadApi.CadAddText2(draw3.hDwg, "X=" & Math.Round(Math.Abs(Val(rasmeghos1.TTLx.Text)), 2), X1 + 19, yy1 - 13, 0, 0, 0.5, 0.9, 0, 0)
            CadApi.CadEntityPutColor(CInt(a), 171)
            a = CadApi.CadAddText2(draw3.hDwg, "Y=" & Math.Round(Val(rasmeghos1.TTLy.Text), 2), X1 + 19, yy1 - 14, 0, 0, 0.5, 0.9, 0, 0)
            CadApi.CadEntityPutColor(CInt(a), 171)
            a = CadApi.CadAddText2(draw3.hDwg, "Right", X1 + 23, yy1 - 12, 0, 0, 0.5, 0.9, 0, 0)
            CadApi.CadEntityPutColor(CInt(a), 171)
            a = CadApi.CadAddText2(draw3.hDwg, Math.Round(Val(rasmeghos1.TTRx.Text), 2), X1 + 23, yy1 - 13, 0, 0, 0.5, 0.9, 0, 0)
            CadApi.CadEntityPutColor(CInt(a), 171)
            a = CadApi.CadAddText2(draw3.hDwg, Math.Round(Val(rasmeghos1.TTRy.Text), 2), X1 + 23, yy1 - 14, 0, 0, 0.5, 0.9, 0, 0)
            CadApi.CadEntityPutColor(CInt(a), 171)
        End If


        ' The test holds only when KK1 + 2 is a multiple of 4, that is for KK1 = 2, 6, 10 and so
        ' on. So one frame in four gets the title block, starting with the second. KK1 = 1, 3, 4
        ' and 5 draw none.
        If section_print.CheckBox4.Checked = True Then
            KK1 = KK1 + 1
            If ((KK1 + 2) / 4 = (KK1 + 2) \ 4) Then
                ' The title box, title and scale sit at the default positions in the lower left
                ' corner.
                a = CadApi.CadAddLine(draw3.hDwg, X1 - 28, yy1 - 15, 0, X1 - 14, yy1 - 15, 0)
                CadApi.CadEntityPutColor(CInt(a), 5)
                a = CadApi.CadAddLine(draw3.hDwg, X1 - 14, yy1 - 19, 0, X1 - 14, yy1 - 15, 0)
                CadApi.CadEntityPutColor(CInt(a), 5)

                CadApi2.CadUpdate(draw3.hDwg)
                a = CadApi.CadAddText2(draw3.hDwg, section_print.txttitle.Text, X1 - 28 + 1, yy1 - 14 - 3, 0, 0, 0.8, 0.9, 0, 0)
                CadApi.CadEntityPutColor(CInt(a), 150)

                a = CadApi.CadAddText2(draw3.hDwg, "Scale: " & section_print.txtS.Text, X1 - 28 + 1, yy1 - 14 - 4, 0, 0, 0.5, 0.9, 0, 0)
                CadApi.CadEntityPutColor(CInt(a), 150)

                If section_print.CheckBox3.Checked = True Then
                    ' (KK1 + 2) / 4 numbers those frames 1, 2, 3: KK1 = 2 prints page 1 and KK1 =
                    ' 6 prints page 2.
                    a = CadApi.CadAddText2(draw3.hDwg, "Page No. " & (KK1 + 2) / 4, X1 - 19.2, yy1 - 14 - 4, 0, 0, 0.5, 0.9, 0, 0)
                    CadApi.CadEntityPutColor(CInt(a), 32)
                End If
            End If
        End If
        ' Ends L3 so that L4's rotated frame is not drawn over it.
        Exit Sub

L4:

        ' L4 (rbv, four per page) repeats the L0 geometry: a 38 by 56 frame, a 29-tick axis, and
        ' ticks on all four borders.
        a = CadApi.CadAddLine(draw3.hDwg, X1, yy1 - 28, 0, X1, yy1 + 28, 0)
        CadApi.CadEntityPutColor(CInt(a), 152)
        For i = -28 To 28 Step 2
            a = CadApi.CadAddLine(draw3.hDwg, X1 - 0.5, yy1 - i, 0, X1 + 0.5, yy1 - i, 0)
            CadApi.CadEntityPutColor(CInt(a), 152)
        Next

        a = CadApi.CadAddLine(draw3.hDwg, X1 - 19, yy1 + 28, 0, X1 + 19, yy1 + 28, 0)
        CadApi.CadEntityPutColor(CInt(a), 5)
        For i = -19 To 19 Step 2
            a = CadApi.CadAddLine(draw3.hDwg, X1 - i, yy1 + 28, 0, X1 - i, yy1 + 28 - 0.5, 0)
            CadApi.CadEntityPutColor(CInt(a), 152)
        Next

        a = CadApi.CadAddLine(draw3.hDwg, X1 - 19, yy1 - 28, 0, X1 + 19, yy1 - 28, 0)
        CadApi.CadEntityPutColor(CInt(a), 5)
        For i = -19 To 19 Step 2
            a = CadApi.CadAddLine(draw3.hDwg, X1 - i, yy1 - 28, 0, X1 - i, yy1 - 28 + 0.5, 0)
            CadApi.CadEntityPutColor(CInt(a), 152)
        Next

        a = CadApi.CadAddLine(draw3.hDwg, X1 - 19, yy1 + 28, 0, X1 - 19, yy1 - 28, 0)
        CadApi.CadEntityPutColor(CInt(a), 5)
        For i = -28 To 28 Step 2
            a = CadApi.CadAddLine(draw3.hDwg, X1 - 19, yy1 - i, 0, X1 - 19 + 0.5, yy1 - i, 0)
            CadApi.CadEntityPutColor(CInt(a), 152)
        Next

        a = CadApi.CadAddLine(draw3.hDwg, X1 + 19, yy1 + 28, 0, X1 + 19, yy1 - 28, 0)
        CadApi.CadEntityPutColor(CInt(a), 5)
        For i = -28 To 28 Step 2
            a = CadApi.CadAddLine(draw3.hDwg, X1 + 19, yy1 - i, 0, X1 + 19 - 0.5, yy1 - i, 0)
            CadApi.CadEntityPutColor(CInt(a), 152)
        Next


        'قطب نما از اینجا شروع می شود.
        rrr = 16
        ' Marker at x = -16, as in L0.
        CadApi.CadSetCurLinetypeByName(draw3.hDwg, "ByLayer")
        a = CadApi.CadAddLine(draw3.hDwg, X1 - rrr, yy1 + 2, 0, X1 - rrr + 3, yy1 + 2, 0)
        CadApi.CadEntityPutColor(CInt(a), 163)
        a = CadApi.CadAddLine(draw3.hDwg, X1 - rrr, yy1 + 2, 0, X1 - rrr, yy1 + 1, 0)
        CadApi.CadEntityPutColor(CInt(a), 163)
        a = CadApi.CadAddLine(draw3.hDwg, X1 - 0.5 - rrr, yy1 + 1, 0, X1 + 0.5 - rrr, yy1 + 1, 0)
        CadApi.CadEntityPutColor(CInt(a), 163)
        a = CadApi.CadAddLine(draw3.hDwg, X1 - 0.5 - rrr, yy1 + 1, 0, X1 - rrr, yy1, 0)
        CadApi.CadEntityPutColor(CInt(a), 163)
        a = CadApi.CadAddLine(draw3.hDwg, X1 - rrr, yy1, 0, X1 + 0.5 - rrr, yy1 + 1, 0)
        CadApi.CadEntityPutColor(CInt(a), 163)
        a = CadApi.CadAddLine(draw3.hDwg, X1 - 0.4 - rrr, yy1, 0, X1 + 0.4 - rrr, yy1, 0)
        CadApi.CadEntityPutColor(CInt(a), 163)
        a = CadApi.CadAddText2(draw3.hDwg, section.DG2.Rows(section.comboname.SelectedIndex).Cells(2).Value, X1 - rrr, yy1 + 2.3, 0, 0, 0.6, 1, 0, 0)
        CadApi.CadEntityPutColor(CInt(a), 152)
        'قطب نما

        Z = 17
        ' The unnumbered Z = 17 above and E = 20 give L0's header positions.
        E = 20
        CadApi.CadSetTextHeight(draw3.hDwg, 0.8)
        ' Fixed strings at yy1 - 27 and yy1 + 26.5, as in L0.
        a = CadApi.CadAddText2(draw3.hDwg, "http://sectiondraw.example", X1, yy1 - 18 - 9, 0, 1, 0.4, 0.8, 0, 0)
        CadApi.CadEntityPutColor(CInt(a), 2)

        a = CadApi.CadAddText2(draw3.hDwg, "FendeBex", X1, yy1 + 17.5 + 9, 0, 1, 0.6, 1, 0, 0)
        CadApi.CadEntityPutColor(CInt(a), 2)


        CadApi.CadSetTextWidth(draw3.hDwg, 0.9)
        CadApi.CadSetTextHeight(draw3.hDwg, 0.6)
        a = CadApi.CadAddText(draw3.hDwg, "Section Name: " & section.comboname.Text, X1 - Z, yy1 + E, 0)
        CadApi.CadEntityPutColor(CInt(a), 7)
        a = CadApi.CadAddText(draw3.hDwg, "Ch.    :     " & CLng(Fix(Val(section.DG2.Rows(section.comboname.SelectedIndex).Cells(1).Value))) \ 1000 & "+" & Val(section.DG2.Rows(section.comboname.SelectedIndex).Cells(1).Value) - (CLng(Fix(Val(section.DG2.Rows(section.comboname.SelectedIndex).Cells(1).Value))) \ 1000) * 1000, X1 - Z, yy1 + E - 1, 0)
        CadApi.CadEntityPutColor(CInt(a), 7)


        CadApi.CadSetTextWidth(draw3.hDwg, 0.9)
        CadApi.CadSetTextHeight(draw3.hDwg, 0.6)
        a = CadApi.CadAddText(draw3.hDwg, "Ground Elevation: " & section.DG2.Rows(section.comboname.SelectedIndex).Cells(2).Value, X1 + Z - 11, yy1 + E, 0)
        CadApi.CadEntityPutColor(CInt(a), 96)
        CadApi.CadSetTextWidth(draw3.hDwg, 0.9)
        CadApi.CadSetTextHeight(draw3.hDwg, 0.6)
        a = CadApi.CadAddText(draw3.hDwg, "Project Elevation: " & section.DG2.Rows(section.comboname.SelectedIndex).Cells(3).Value, X1 + Z - 11, yy1 + E - 1, 0)
        CadApi.CadEntityPutColor(CInt(a), 1)
        CadApi.CadSetTextWidth(draw3.hDwg, 0.9)
        CadApi.CadSetTextHeight(draw3.hDwg, 0.6)
        ' Fill and cut at yy1 - 18 and yy1 - 19, as in L0.
        a = CadApi.CadAddText(draw3.hDwg, "Fill: " & section.lblfill.Text, X1 - Z, yy1 - 13 - 5, 0)
        CadApi.CadEntityPutColor(CInt(a), 6)
        CadApi.CadSetTextHeight(draw3.hDwg, 0.6)
        a = CadApi.CadAddText(draw3.hDwg, "Cut: " & section.lblcut.Text, X1 - Z, yy1 - 14 - 5, 0)
        CadApi.CadEntityPutColor(CInt(a), 6)

        ' Coordinate block at L0's shifted positions, inside the x = 19 border.
        If section_print.CheckBox1.Checked = True Then
            a = CadApi.CadAddText2(draw3.hDwg, "Left", X1 + 20.2 - 10, yy1 - 12 - 5, 0, 0, 0.5, 0.9, 0, 0)
            CadApi.CadEntityPutColor(CInt(a), 171)
            a = CadApi.CadAddText2(draw3.hDwg, "X=" & Math.Round(Math.Abs(Val(rasmeghos1.TTLx.Text)), 2), X1 + 19 - 10, yy1 - 13 - 5, 0, 0, 0.5, 0.9, 0, 0)
            CadApi.CadEntityPutColor(CInt(a), 171)
            a = CadApi.CadAddText2(draw3.hDwg, "Y=" & Math.Round(Val(rasmeghos1.TTLy.Text), 2), X1 + 19 - 10, yy1 - 14 - 5, 0, 0, 0.5, 0.9, 0, 0)
            CadApi.CadEntityPutColor(CInt(a), 171)
            a = CadApi.CadAddText2(draw3.hDwg, "Right", X1 + 23 - 10, yy1 - 12 - 5, 0, 0, 0.5, 0.9, 0, 0)
            CadApi.CadEntityPutColor(CInt(a), 171)
            a = CadApi.CadAddText2(draw3.hDwg, Math.Round(Val(rasmeghos1.TTRx.Text), 2), X1 + 23 - 10, yy1 - 13 - 5, 0, 0, 0.5, 0.9, 0, 0)
            CadApi.CadEntityPutColor(CInt(a), 171)
            a = CadApi.CadAddText2(draw3.hDwg, Math.Round(Val(rasmeghos1.TTRy.Text), 2), X1 + 23 - 10, yy1 - 14 - 5, 0, 0, 0.5, 0.9, 0, 0)
            CadApi.CadEntityPutColor(CInt(a), 171)
        End If


        If section_print.CheckBox4.Checked = True Then
            KK1 = KK1 + 1
            ' Same one-in-four rule as L3: titles are drawn for KK1 = 2, 6, 10, and so on.
            If ((KK1 + 2) / 4 = (KK1 + 2) \ 4) Then
                ' The title box is at L0's position, a line at yy1 - 24 from x = -19 to -5 plus a
                ' line at x = -5 down to yy1 - 28.
                a = CadApi.CadAddLine(draw3.hDwg, X1 - 28 + 9, yy1 - 15 - 9, 0, X1 - 14 + 9, yy1 - 15 - 9, 0)
                CadApi.CadEntityPutColor(CInt(a), 5)
                a = CadApi.CadAddLine(draw3.hDwg, X1 - 14 + 9, yy1 - 19 - 9, 0, X1 - 14 + 9, yy1 - 15 - 9, 0)
                CadApi.CadEntityPutColor(CInt(a), 5)

                CadApi2.CadUpdate(draw3.hDwg)
                a = CadApi.CadAddText2(draw3.hDwg, section_print.txttitle.Text, X1 - 28 + 1 + 9, yy1 - 14 - 3 - 9, 0, 0, 0.8, 0.9, 0, 0)
                CadApi.CadEntityPutColor(CInt(a), 150)

                a = CadApi.CadAddText2(draw3.hDwg, "Scale: " & section_print.txtS.Text, X1 - 28 + 1 + 9, yy1 - 14 - 4 - 9, 0, 0, 0.5, 0.9, 0, 0)
                CadApi.CadEntityPutColor(CInt(a), 150)

                If section_print.CheckBox3.Checked = True Then
                    ' The page number at x = -10.2 uses L3's formula, so KK1 = 10 prints page 3.
                    a = CadApi.CadAddText2(draw3.hDwg, "Page No. " & (KK1 + 2) / 4, X1 - 19.2 + 9, yy1 - 14 - 4 - 9, 0, 0, 0.5, 0.9, 0, 0)
                    CadApi.CadEntityPutColor(CInt(a), 32)
                End If
            End If
        End If


    End Sub

End Module
