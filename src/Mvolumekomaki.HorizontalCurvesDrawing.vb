' Reads a file of alignment points with per-point curve data and works out the slope of each
' segment between neighbouring points. For each interior point whose type code is C1 to C5, it
' fills and triggers the matching curve form. It then rotates the content of draw2 by an angle
' built from the arriving and leaving slopes and pastes it into draw1 at that point. The slope
' array k from the first pass is the data every curve block reads: k(i - 1) is the segment
' arriving at point i and k(i) is the one leaving it. After the curves, a polyline through every
' point is added to draw1 in color 2 and draw1 is refreshed. Any runtime error jumps to the
' closing label and abandons whatever drawing remains.
Partial Module Mvolumekomaki
    Sub Draw_HO_Curve()
        ' Any error in the read, the forms or the CAD calls goes to saf, which only closes the
        ' file. Nothing after the failing step runs, including the final polyline.
        On Error GoTo saf
        ' In VB.NET one As clause types every name in the list, so all of these are String arrays.
        ' Each array holds indexes 0 to 9999 and records are stored from index 1, so index 0 is
        ' never filled. A 10000th record raises an index error on its read, and control goes to
        ' saf.
        Dim str(9999), st(9999) As String
        Dim x1(9999), x3(9999), x4(9999), x5(9999), x6(9999), x7(9999), x8(9999), x9(9999), x10(9999) As String
        Dim lx3(9999), lx4(9999), lx5(9999), lx6(9999), lx7(9999), lx8(9999), lx9(9999) As String
        Dim str2, st2, ss1, ss2, ss3 As String
        ' rad3 is the final rotation in radians. rad2 is field x7 turned into radians. rad1 is the
        ' absolute angle of the leaving segment.
        Dim rad, rad1, rad2, rad3 As Single
        Dim i, j As Integer
        ' k(m) is the slope from point m to point m + 1, with Y taken from x3 and X from st. It is
        ' filled for m = 1 to the record count minus 1.
        Dim k(9999) As Single
        ' q11 and q22 are Single copies of the arriving and leaving slopes; their signs and sizes
        ' pick the rotation case.
        Dim q11, q22 As Single
        Dim aeded As String
        i = 1
        ' FreeFile gives an unused file number, so this open does not collide with other files the
        ' program holds.
        j = FreeFile()
        ' The file name is the path text in masirs.masir1 with _horizontal1.mpg appended. A
        ' missing file raises an error that goes to saf.
        FileOpen(j, masirs.masir1.Text & "_horizontal1.mpg", OpenMode.Input)
        ' Each pass reads one record of 17 delimited fields. Input assigns purely by position, so
        ' this order must match how the file was written. A file that ends partway through a
        ' record makes Input raise an error.
        Do Until (EOF(j))
            ' st holds the X coordinate and x3 the Y coordinate, as the pastes and polyline
            ' vertices use (st(i), x3(i)). x4 holds the curve type code.
            Input(j, str(i))
            Input(j, st(i))
            Input(j, x3(i))
            Input(j, x4(i))
            Input(j, x6(i))
            Input(j, x7(i))
            Input(j, x8(i))
            Input(j, x9(i))
            Input(j, x10(i))
            Input(j, x1(i))
            Input(j, lx3(i))
            Input(j, lx4(i))
            Input(j, lx5(i))
            Input(j, lx6(i))
            Input(j, lx7(i))
            Input(j, lx8(i))
            Input(j, lx9(i))
            i = i + 1
        Loop
        ' FileClose with no argument closes every file opened through FileOpen, not only file j.
        FileClose()
        Dim jj As Integer
        ' a1 to a7 are reused. In the slope pass they hold segment ends; inside each curve block
        ' they hold X values and angles.
        Dim a1, a2, a3, a4, a5, a6, a7 As Single
        Dim mm As Integer
        ' jj is the number of records read, since i was left one past the last filled index. With
        ' fewer than two records the slope and curve loops never run, and the polyline gets at
        ' most one vertex.
        jj = i - 1
        mm = 1
        ' Runs for mm = 1 to jj - 1, giving one slope per segment. k(jj) stays 0 and is never
        ' read, because the curve loop stops at jj - 1.
        Do Until (mm > jj - 1)
            ' a4 and a3 are the Y values of the next and current point, and a2 and a1 their X
            ' values. All pass through Val, which gives 0 for an empty or non-numeric field.
            a4 = Val(x3(mm + 1))
            a3 = Val(x3(mm))
            a2 = Val(st(mm + 1))
            a1 = Val(st(mm))
            ' A zero difference between equal coordinates is replaced by 0.00001 before dividing.
            ' A vertical segment with a rise of 10 gets a slope of about 10 / 0.00001 = 1,000,000,
            ' whose Atan is nearly PI / 2. A flat segment gets a tiny slope whose sign follows the
            ' run, and that sign decides the q11 and q22 tests below.
            Dim dy As Double = CDbl(a4) - CDbl(a3)
            Dim dx As Double = CDbl(a2) - CDbl(a1)
            If dy = 0 Then dy = 0.00001
            If dx = 0 Then dx = 0.00001
            ' Example: going from (100, 50) to (120, 60) gives dy = 10, dx = 20 and k = 0.5. The
            ' Double quotient is narrowed to Single when stored.
            k(mm) = dy / dx
            mm = mm + 1
        Loop

        ' The five codes are matched exactly against x4(i), so a code with other case or extra
        ' spaces matches none of them.
        ss1 = "C1"
        ss2 = "C2"
        ss3 = "C3"
        str2 = "C4"
        st2 = "C5"
        ' Curves go only at interior points 2 to jj - 1. Each one needs an arriving slope k(i -
        ' 1), a leaving slope k(i) and a next point st(i + 1).
        i = 2
        ' draw1 is shown and given a new drawing before the loop, so every pasted curve and the
        ' final polyline land in that one fresh drawing.
        draw1.Show()
        CadApi.CadFileNew(draw1.hDwg, draw1.hVecWnd)
        Do Until (i > jj - 1)
            ' Each code jumps to its own block. Every block ends with GoTo hi so that it does not
            ' fall through into the next label.
            If x4(i) = ss1 Then GoTo hor1
            If x4(i) = ss2 Then GoTo hor2
            If x4(i) = ss3 Then GoTo hor3
            If x4(i) = str2 Then GoTo hor4
            If x4(i) = st2 Then GoTo hor5
            ' A point whose code matches none of the five ends the whole curve loop, so no curve
            ' is drawn for it or any later point. The polyline below still covers every point.
            Exit Do
hor1:

            ' Show comes before PerformClick because PerformClick raises Click only when the
            ' button can be selected, which needs the form visible. The text boxes and chdraw are
            ' set before the click, so the click sees this record's values.
            Form3.Show()
            Form3.txt1.Text = x6(i)
            Form3.txt2.Text = x7(i)
            Form3.chdraw.Checked = True
            Form3.cmd2.PerformClick()
            ' rad2 is the absolute value of x7 taken as degrees and turned into radians. a5, half
            ' that angle, is subtracted from whichever case sets rad3. Example: x7 = "40" gives
            ' rad2 ≈ 0.698 and a5 ≈ 0.349.
            rad2 = Math.Abs(Val(x7(i)) * (Math.PI / 180))
            a5 = Math.Abs((Val(x7(i))) / 2 * (Math.PI / 180))
            ' a3, a4 and a7 are the X values of the previous, current and next point. Comparing a3
            ' and a7 with a4 tells from which X side the path arrives and toward which side it
            ' leaves.
            a3 = Val(st(i - 1))
            a4 = Val(st(i))
            a7 = Val(st(i + 1))
            ' A next point of the same X lies on the +X side, as the slope nudge above puts it (by
            ' 1, since 0.00001 is lost in a Single of a few hundred).
            If a7 = a4 Then a7 = a4 + 1
            ' a6 and rad1 are the absolute angles of the arriving and leaving segments. Atan
            ' returns values between -PI/2 and PI/2, so both lie in 0 to PI/2. Each slope's sign
            ' is kept separately in q11 and q22.
            a6 = Math.Abs(Math.Atan(k(i - 1)))
            rad1 = Math.Abs(Math.Atan(k(i)))
            q11 = k(i - 1)
            q22 = k(i)
            ' The tree picks rad3 by arrival side, departure side and the two slope signs, and in
            ' some leaves by which slope is steeper. 180 * Math.PI / 180 is just PI, so PI - rad2
            ' is the supplement of the x7 angle. Every combination of these tests reaches a leaf,
            ' so rad3 is always set before the rotate.
            If a3 <= a4 Then
                If a7 <= a4 Then
                    If q11 <= 0 Then
                        ' These two separate Ifs still exclude each other, because q22 is either
                        ' >= 0 or < 0.
                        If q22 >= 0 Then rad3 = -a6 - a5
                        If q22 < 0 Then
                            If Math.Abs(q22) >= Math.Abs(q11) Then
                                rad3 = -(a6 + (180 * Math.PI / 180 - rad2)) - a5
                            Else
                                rad3 = -(rad1 + (180 * Math.PI / 180 - rad2)) - a5
                            End If
                        End If
                    ElseIf q11 > 0 Then
                        If q22 >= 0 Then
                            ' Both slopes are non-negative here, so comparing absolute values is
                            ' the same as the plain q11 <= q22 test the other blocks use.
                            If Math.Abs(q11) <= Math.Abs(q22) Then
                                rad3 = a6 - a5
                            Else
                                rad3 = rad1 - a5
                            End If
                        ElseIf q22 < 0 Then
                            rad3 = -rad1 - a5
                        End If
                    End If
                ElseIf a7 > a4 Then
                    If q11 <= 0 Then
                        If q22 >= 0 Then
                            rad3 = -(a6 + (180 * Math.PI / 180 - rad2)) - a5
                        ElseIf q22 < 0 Then
                            ' Both slopes are negative here, so q22 <= q11 means the leaving
                            ' segment is at least as steep as the arriving one.
                            If q22 <= q11 Then
                                rad3 = -a6 - a5
                            Else
                                ' Example: a6 = 0.4 and rad2 = 0.7 give rad3 = PI - 0.4 + 0.7 - a5
                                ' ≈ 3.442 - a5.
                                rad3 = 180 * Math.PI / 180 - a6 + (rad2) - a5
                            End If
                        End If
                    ElseIf q11 > 0 Then
                        If q22 >= 0 Then
                            ' Example: previous (0, 0), current (10, 0), next (20, 10). The flat
                            ' arriving run gives q11 = 0.00001 / 10 > 0 and q22 = 1, so q11 < q22
                            ' and the Else applies. With rad1 = PI/4, rad3 = -(PI - PI/4) - a5 ≈
                            ' -2.356 - a5.
                            If q11 >= q22 Then
                                rad3 = a6 - a5
                            Else
                                rad3 = -(180 * Math.PI / 180 - (rad1)) - a5
                            End If
                        ElseIf q22 < 0 Then
                            rad3 = a6 - a5
                        End If
                    End If
                End If
            ElseIf a3 > a4 Then
                ' This branch covers arrival from the larger-X side (a3 > a4). It splits on the
                ' same four sign cases, first by which side the next point lies on.
                If a7 <= a4 Then
                    If q11 <= 0 Then
                        If q22 >= 0 Then
                            rad3 = rad1 - a5
                        ElseIf q22 < 0 Then
                            If Math.Abs(q11) >= Math.Abs(q22) Then
                                rad3 = -rad1 - a5
                            Else
                                rad3 = (180 * Math.PI / 180 - a6) - a5
                            End If
                        End If
                    ElseIf q11 > 0 Then
                        If q22 >= 0 Then
                            If q22 >= q11 Then
                                rad3 = rad1 - a5
                            Else
                                rad3 = -(180 * Math.PI / 180 - a6) - a5
                            End If
                        ElseIf q22 < 0 Then
                            rad3 = -(rad1 + (180 * Math.PI / 180 - rad2)) - a5

                        End If
                    End If
                ElseIf a7 > a4 Then

                    If q11 <= 0 Then
                        If q22 >= 0 Then
                            rad3 = (180 * Math.PI / 180 - a6) - a5
                        ElseIf q22 < 0 Then
                            If Math.Abs(q22) >= Math.Abs(q11) Then
                                rad3 = (180 * Math.PI / 180 - rad1) - a5
                            Else
                                rad3 = (180 * Math.PI / 180 - a6) - a5
                            End If
                        End If
                    ElseIf q11 > 0 Then
                        If q22 >= 0 Then
                            If q11 >= q22 Then
                                ' Here two PI terms stack. With a6 = 0.3 and rad2 = 1.0, rad3 =
                                ' -(PI - 0.3 + PI - 1.0) - a5 ≈ -4.983 - a5, a turn beyond -PI.
                                rad3 = -(180 * Math.PI / 180 - a6 + (180 * Math.PI / 180 - rad2)) - a5
                            Else
                                rad3 = -(180 * Math.PI / 180 - (rad1) + (180 * Math.PI / 180 - rad2)) - a5
                            End If
                        ElseIf q22 < 0 Then
                            rad3 = (a6) + rad2 - a5
                        End If
                    End If
                End If
            End If
            CadApi2.CadSelectByLayer(draw2.hDwg, -1)
            ' The rotation is by rad3 about the point (0, 0, 0) of draw2. It runs before command
            ' 303 and the paste, so what reaches draw1 reflects the rotated draw2.
            CadApi2.CadSelRotate(draw2.hDwg, 0, 0, 0, rad3)
            CadApi2.CadSelectByLayer(draw2.hDwg, 0)
            CadApi2.CadSelectByLayer(draw2.hDwg, -1)
            CadApi.CadExecute(draw2.hDwg, draw2.hVecWnd, 303)
            ' The paste goes into draw1 at the current point's coordinates (st(i), x3(i)), passed
            ' as their strings.
            CadApi2.CadCbPaste(draw1.hDwg, draw1.hVecWnd, st(i), x3(i), 0)
            ' Form3 is the default instance. After Close, the next use of Form3 creates a fresh
            ' one, so no form state carries over to the next C1 point.
            Form3.Close()
            i = i + 1
            ' GoTo hi skips the later blocks and reaches the Loop test. Without it, control would
            ' fall into hor2.
            GoTo hi
hor2:

            ' C2 follows the C1 sequence with Form4 and three fields: x6, x7 and x8. rotat1 is
            ' called after the click and before rad3 is worked out.
            Form4.Show()
            Form4.txt1.Text = x6(i)
            Form4.txt2.Text = x7(i)
            Form4.txt3.Text = x8(i)
            Form4.chdraw.Checked = True
            Form4.Command1.PerformClick()
            Form4.rotat1()
            rad = Math.Abs(Math.Atan(k(i - 1)))
            rad2 = Math.Abs(Val(x7(i)) * (Math.PI / 180))
            ' a5 is 0 for C2, so rad3 is exactly the leaf value. Example: previous (0, 0), current
            ' (10, 10), next (0, 20) give q11 = 1, q22 = -1, a3 = 0 <= 10 and a7 = 0 <= 10, so
            ' rad3 = -rad1 = -PI/4 ≈ -0.785.
            a5 = 0
            a3 = Val(st(i - 1))
            a4 = Val(st(i))
            a7 = Val(st(i + 1))
            If a7 = a4 Then a7 = a4 + 1
            a6 = Math.Abs(Math.Atan(k(i - 1)))
            rad1 = Math.Abs(Math.Atan(k(i)))
            q11 = k(i - 1)
            q22 = k(i)
            ' This tree matches the one in hor1 leaf for leaf, and only a5 differs. Any change to
            ' the angle logic has to be made in all five blocks.
            If a3 <= a4 Then
                If a7 <= a4 Then
                    If q11 <= 0 Then
                        If q22 >= 0 Then rad3 = -a6 - a5
                        If q22 < 0 Then
                            If Math.Abs(q22) >= Math.Abs(q11) Then
                                rad3 = -(a6 + (180 * Math.PI / 180 - rad2)) - a5
                            Else
                                rad3 = -(rad1 + (180 * Math.PI / 180 - rad2)) - a5
                            End If
                        End If
                    ElseIf q11 > 0 Then
                        If q22 >= 0 Then
                            If q11 <= q22 Then
                                rad3 = a6 - a5
                            Else
                                rad3 = rad1 - a5
                            End If
                        ElseIf q22 < 0 Then
                            rad3 = -rad1 - a5
                        End If
                    End If
                ElseIf a7 > a4 Then
                    If q11 <= 0 Then
                        If q22 >= 0 Then
                            rad3 = -(a6 + (180 * Math.PI / 180 - rad2)) - a5
                        ElseIf q22 < 0 Then
                            If q22 <= q11 Then
                                rad3 = -a6 - a5
                            Else
                                rad3 = 180 * Math.PI / 180 - a6 + (rad2) - a5
                            End If
                        End If
                    ElseIf q11 > 0 Then
                        If q22 >= 0 Then
                            If q11 >= q22 Then
                                rad3 = a6 - a5
                            Else
                                rad3 = -(180 * Math.PI / 180 - (rad1)) - a5
                            End If
                        ElseIf q22 < 0 Then
                            rad3 = a6 - a5
                        End If
                    End If
                End If
            ElseIf a3 > a4 Then
                If a7 <= a4 Then
                    If q11 <= 0 Then
                        If q22 >= 0 Then
                            rad3 = rad1 - a5
                        ElseIf q22 < 0 Then
                            If Math.Abs(q11) >= Math.Abs(q22) Then
                                rad3 = -rad1 - a5
                            Else
                                rad3 = (180 * Math.PI / 180 - a6) - a5
                            End If
                        End If
                    ElseIf q11 > 0 Then
                        If q22 >= 0 Then
                            If q22 >= q11 Then
                                rad3 = rad1 - a5
                            Else
                                rad3 = -(180 * Math.PI / 180 - a6) - a5
                            End If
                        ElseIf q22 < 0 Then
                            rad3 = -(rad1 + (180 * Math.PI / 180 - rad2)) - a5

                        End If
                    End If
                ElseIf a7 > a4 Then
                    If q11 <= 0 Then
                        If q22 >= 0 Then
                            rad3 = (180 * Math.PI / 180 - a6) - a5
                        ElseIf q22 < 0 Then
                            If Math.Abs(q22) >= Math.Abs(q11) Then
                                rad3 = (180 * Math.PI / 180 - rad1) - a5
                            Else
                                rad3 = (180 * Math.PI / 180 - a6) - a5
                            End If
                        End If
                    ElseIf q11 > 0 Then
                        If q22 >= 0 Then
                            If q11 >= q22 Then
                                rad3 = -(180 * Math.PI / 180 - a6 + (180 * Math.PI / 180 - rad2)) - a5
                            Else
                                rad3 = -(180 * Math.PI / 180 - (rad1) + (180 * Math.PI / 180 - rad2)) - a5
                            End If
                        ElseIf q22 < 0 Then
                            rad3 = (a6) + rad2 - a5
                        End If
                    End If
                End If
            End If
            ' Same rotate, command 303 and paste sequence as for C1, on the same draw2 and draw1
            ' handles.
            CadApi2.CadSelectByLayer(draw2.hDwg, -1)
            CadApi2.CadSelRotate(draw2.hDwg, 0, 0, 0, rad3)
            CadApi2.CadSelectByLayer(draw2.hDwg, 0)
            CadApi2.CadSelectByLayer(draw2.hDwg, -1)
            CadApi.CadExecute(draw2.hDwg, draw2.hVecWnd, 303)
            CadApi2.CadCbPaste(draw1.hDwg, draw1.hVecWnd, st(i), x3(i), 0)
            Form4.Close()
            i = i + 1
            GoTo hi

hor3:

            ' C3 fills six Form5 fields (x6, x7, x9, x10, x1 and lx3) and clicks Command1 with no
            ' rotat call. It then uses the same angle tree with a5 = 0.
            Form5.Show()
            Form5.txt1.Text = x6(i)
            Form5.txt2.Text = x7(i)
            Form5.txt5.Text = x9(i)
            Form5.txt6.Text = x10(i)
            Form5.txt3.Text = x1(i)
            Form5.txt4.Text = lx3(i)
            Form5.chdraw.Checked = True
            Form5.Command1.PerformClick()
            rad = Math.Abs(Math.Atan(k(i - 1)))
            rad2 = Math.Abs(Val(x7(i)) * (Math.PI / 180))
            a5 = (0)
            a3 = Val(st(i - 1))
            a4 = Val(st(i))
            a7 = Val(st(i + 1))
            If a7 = a4 Then a7 = a4 + 1
            a6 = Math.Abs(Math.Atan(k(i - 1)))
            rad1 = Math.Abs(Math.Atan(k(i)))
            q11 = k(i - 1)
            q22 = k(i)
            If a3 <= a4 Then
                If a7 <= a4 Then
                    If q11 <= 0 Then
                        If q22 >= 0 Then rad3 = -a6 - a5
                        If q22 < 0 Then
                            If Math.Abs(q22) >= Math.Abs(q11) Then
                                rad3 = -(a6 + (180 * Math.PI / 180 - rad2)) - a5
                            Else
                                rad3 = -(rad1 + (180 * Math.PI / 180 - rad2)) - a5
                            End If
                        End If
                    ElseIf q11 > 0 Then
                        If q22 >= 0 Then
                            If q11 <= q22 Then
                                rad3 = a6 - a5
                            Else
                                rad3 = rad1 - a5
                            End If
                        ElseIf q22 < 0 Then
                            rad3 = -rad1 - a5
                        End If
                    End If
                ElseIf a7 > a4 Then
                    If q11 <= 0 Then
                        If q22 >= 0 Then
                            rad3 = -(a6 + (180 * Math.PI / 180 - rad2)) - a5
                        ElseIf q22 < 0 Then
                            If q22 <= q11 Then
                                rad3 = -a6 - a5
                            Else
                                rad3 = 180 * Math.PI / 180 - a6 + (rad2) - a5
                            End If
                        End If
                    ElseIf q11 > 0 Then
                        If q22 >= 0 Then
                            If q11 >= q22 Then
                                rad3 = a6 - a5
                            Else
                                rad3 = -(180 * Math.PI / 180 - (rad1)) - a5
                            End If
                        ElseIf q22 < 0 Then
                            rad3 = a6 - a5
                        End If
                    End If
                End If
            ElseIf a3 > a4 Then
                If a7 <= a4 Then
                    If q11 <= 0 Then
                        If q22 >= 0 Then
                            rad3 = rad1 - a5
                        ElseIf q22 < 0 Then
                            If Math.Abs(q11) >= Math.Abs(q22) Then
                                rad3 = -rad1 - a5
                            Else
                                rad3 = (180 * Math.PI / 180 - a6) - a5
                            End If
                        End If
                    ElseIf q11 > 0 Then
                        If q22 >= 0 Then
                            If q22 >= q11 Then
                                rad3 = rad1 - a5
                            Else
                                rad3 = -(180 * Math.PI / 180 - a6) - a5
                            End If
                        ElseIf q22 < 0 Then
                            rad3 = -(rad1 + (180 * Math.PI / 180 - rad2)) - a5

                        End If
                    End If
                ElseIf a7 > a4 Then

                    If q11 <= 0 Then
                        If q22 >= 0 Then
                            rad3 = (180 * Math.PI / 180 - a6) - a5
                        ElseIf q22 < 0 Then
                            If Math.Abs(q22) >= Math.Abs(q11) Then
                                rad3 = (180 * Math.PI / 180 - rad1) - a5
                            Else
                                rad3 = (180 * Math.PI / 180 - a6) - a5
                            End If
                        End If
                    ElseIf q11 > 0 Then
                        If q22 >= 0 Then
                            If q11 >= q22 Then
                                rad3 = -(180 * Math.PI / 180 - a6 + (180 * Math.PI / 180 - rad2)) - a5
                            Else
                                rad3 = -(180 * Math.PI / 180 - (rad1) + (180 * Math.PI / 180 - rad2)) - a5
                            End If
                        ElseIf q22 < 0 Then
                            rad3 = (a6) + rad2 - a5
                        End If
                    End If
                End If
            End If
            CadApi2.CadSelectByLayer(draw2.hDwg, -1)
            CadApi2.CadSelRotate(draw2.hDwg, 0, 0, 0, rad3)
            CadApi2.CadSelectByLayer(draw2.hDwg, 0)
            CadApi2.CadSelectByLayer(draw2.hDwg, -1)
            CadApi.CadExecute(draw2.hDwg, draw2.hVecWnd, 303)
            CadApi2.CadCbPaste(draw1.hDwg, draw1.hVecWnd, st(i), x3(i), 0)
            Form5.Close()
            i = i + 1
            GoTo hi

hor4:

            ' C4 fills Form7 with x6, x7, lx4 and lx5 and calls rotat3 after the click. Like C1,
            ' it subtracts half the x7 angle as a5.
            Form7.Show()
            Form7.txt1.Text = x6(i)
            Form7.txt2.Text = x7(i)
            Form7.txt3.Text = lx4(i)
            Form7.txt4.Text = lx5(i)
            Form7.chdraw.Checked = True
            Form7.Command1.PerformClick()
            Form7.rotat3()
            rad = Math.Abs(Math.Atan(k(i - 1)))
            rad2 = Math.Abs(Val(x7(i)) * (Math.PI / 180))
            ' Example: x7 = "-60" gives rad2 = PI/3 and a5 = PI/6 ≈ 0.524. Both use the absolute
            ' value, so a negative angle field gives the same rotation as a positive one.
            a5 = Math.Abs((Val(x7(i))) / 2 * (Math.PI / 180))
            a3 = Val(st(i - 1))
            a4 = Val(st(i))
            a7 = Val(st(i + 1))
            If a7 = a4 Then a7 = a4 + 1
            a6 = Math.Abs(Math.Atan(k(i - 1)))
            rad1 = Math.Abs(Math.Atan(k(i)))
            q11 = k(i - 1)
            q22 = k(i)
            If a3 <= a4 Then
                If a7 <= a4 Then
                    If q11 <= 0 Then
                        If q22 >= 0 Then rad3 = -a6 - a5
                        If q22 < 0 Then
                            If Math.Abs(q22) >= Math.Abs(q11) Then
                                rad3 = -(a6 + (180 * Math.PI / 180 - rad2)) - a5
                            Else
                                rad3 = -(rad1 + (180 * Math.PI / 180 - rad2)) - a5
                            End If
                        End If
                    ElseIf q11 > 0 Then
                        If q22 >= 0 Then
                            If q11 <= q22 Then
                                rad3 = a6 - a5
                            Else
                                rad3 = rad1 - a5
                            End If
                        ElseIf q22 < 0 Then
                            rad3 = -rad1 - a5
                        End If
                    End If
                ElseIf a7 > a4 Then
                    If q11 <= 0 Then
                        If q22 >= 0 Then
                            rad3 = -(a6 + (180 * Math.PI / 180 - rad2)) - a5
                        ElseIf q22 < 0 Then
                            If q22 <= q11 Then
                                rad3 = -a6 - a5
                            Else
                                rad3 = 180 * Math.PI / 180 - a6 + (rad2) - a5
                            End If
                        End If
                    ElseIf q11 > 0 Then
                        If q22 >= 0 Then
                            If q11 >= q22 Then
                                rad3 = a6 - a5
                            Else
                                rad3 = -(180 * Math.PI / 180 - (rad1)) - a5
                            End If
                        ElseIf q22 < 0 Then
                            rad3 = a6 - a5
                        End If
                    End If
                End If
            ElseIf a3 > a4 Then
                If a7 <= a4 Then
                    If q11 <= 0 Then
                        If q22 >= 0 Then
                            rad3 = rad1 - a5
                        ElseIf q22 < 0 Then
                            If Math.Abs(q11) >= Math.Abs(q22) Then
                                rad3 = -rad1 - a5
                            Else
                                rad3 = (180 * Math.PI / 180 - a6) - a5
                            End If
                        End If
                    ElseIf q11 > 0 Then
                        If q22 >= 0 Then
                            If q22 >= q11 Then
                                rad3 = rad1 - a5
                            Else
                                rad3 = -(180 * Math.PI / 180 - a6) - a5
                            End If
                        ElseIf q22 < 0 Then
                            rad3 = -(rad1 + (180 * Math.PI / 180 - rad2)) - a5

                        End If
                    End If
                ElseIf a7 > a4 Then
                    If q11 <= 0 Then
                        If q22 >= 0 Then
                            rad3 = (180 * Math.PI / 180 - a6) - a5
                        ElseIf q22 < 0 Then
                            If Math.Abs(q22) >= Math.Abs(q11) Then
                                rad3 = (180 * Math.PI / 180 - rad1) - a5
                            Else
                                rad3 = (180 * Math.PI / 180 - a6) - a5
                            End If
                        End If
                    ElseIf q11 > 0 Then
                        If q22 >= 0 Then
                            If q11 >= q22 Then
                                rad3 = -(180 * Math.PI / 180 - a6 + (180 * Math.PI / 180 - rad2)) - a5
                            Else
                                rad3 = -(180 * Math.PI / 180 - (rad1) + (180 * Math.PI / 180 - rad2)) - a5
                            End If
                        ElseIf q22 < 0 Then
                            rad3 = (a6) + rad2 - a5
                        End If
                    End If
                End If
            End If
            CadApi2.CadSelectByLayer(draw2.hDwg, -1)
            CadApi2.CadSelRotate(draw2.hDwg, 0, 0, 0, rad3)
            CadApi2.CadSelectByLayer(draw2.hDwg, 0)
            CadApi2.CadSelectByLayer(draw2.hDwg, -1)
            CadApi.CadExecute(draw2.hDwg, draw2.hVecWnd, 303)
            CadApi2.CadCbPaste(draw1.hDwg, draw1.hVecWnd, st(i), x3(i), 0)
            Form7.Close()
            i = i + 1
            GoTo hi

hor5:

            ' C5 fills Form8 with x6, x7, lx6, lx7, lx8 and lx9, clicks Button1 and calls rotat2.
            ' As in C2 and C3, a5 is 0.
            Form8.Show()
            Form8.txt1.Text = x6(i)
            Form8.txt2.Text = x7(i)
            Form8.Text2.Text = lx6(i)
            Form8.txt3.Text = lx7(i)
            Form8.txt4.Text = lx8(i)
            Form8.Text3.Text = lx9(i)
            Form8.chdraw.Checked = True
            Form8.Button1.PerformClick()
            Form8.rotat2()
            rad = Math.Abs(Math.Atan(k(i - 1)))
            rad2 = Math.Abs(Val(x7(i)) * (Math.PI / 180))
            a5 = 0
            a3 = Val(st(i - 1))
            a4 = Val(st(i))
            a7 = Val(st(i + 1))
            If a7 = a4 Then a7 = a4 + 1
            a6 = Math.Abs(Math.Atan(k(i - 1)))
            rad1 = Math.Abs(Math.Atan(k(i)))
            q11 = k(i - 1)
            q22 = k(i)
            If a3 <= a4 Then
                If a7 <= a4 Then
                    If q11 <= 0 Then
                        If q22 >= 0 Then rad3 = -a6 - a5
                        If q22 < 0 Then
                            If Math.Abs(q22) >= Math.Abs(q11) Then
                                rad3 = -(a6 + (180 * Math.PI / 180 - rad2)) - a5
                            Else
                                rad3 = -(rad1 + (180 * Math.PI / 180 - rad2)) - a5
                            End If
                        End If
                    ElseIf q11 > 0 Then
                        If q22 >= 0 Then
                            If q11 <= q22 Then
                                rad3 = a6 - a5
                            Else
                                rad3 = rad1 - a5
                            End If
                        ElseIf q22 < 0 Then
                            rad3 = -rad1 - a5
                        End If
                    End If
                ElseIf a7 > a4 Then
                    If q11 <= 0 Then
                        If q22 >= 0 Then
                            rad3 = -(a6 + (180 * Math.PI / 180 - rad2)) - a5
                        ElseIf q22 < 0 Then
                            If q22 <= q11 Then
                                rad3 = -a6 - a5
                            Else
                                rad3 = 180 * Math.PI / 180 - a6 + (rad2) - a5
                            End If
                        End If
                    ElseIf q11 > 0 Then
                        If q22 >= 0 Then
                            If q11 >= q22 Then
                                rad3 = a6 - a5
                            Else
                                rad3 = -(180 * Math.PI / 180 - (rad1)) - a5
                            End If
                        ElseIf q22 < 0 Then
                            rad3 = a6 - a5
                        End If
                    End If
                End If
            ElseIf a3 > a4 Then
                If a7 <= a4 Then
                    If q11 <= 0 Then
                        If q22 >= 0 Then
                            rad3 = rad1 - a5
                        ElseIf q22 < 0 Then
                            If Math.Abs(q11) >= Math.Abs(q22) Then
                                rad3 = -rad1 - a5
                            Else
                                rad3 = (180 * Math.PI / 180 - a6) - a5
                            End If
                        End If
                    ElseIf q11 > 0 Then
                        If q22 >= 0 Then
                            If q22 >= q11 Then
                                rad3 = rad1 - a5
                            Else
                                rad3 = -(180 * Math.PI / 180 - a6) - a5
                            End If
                        ElseIf q22 < 0 Then
                            rad3 = -(rad1 + (180 * Math.PI / 180 - rad2)) - a5

                        End If
                    End If
                ElseIf a7 > a4 Then
                    If q11 <= 0 Then
                        If q22 >= 0 Then
                            rad3 = (180 * Math.PI / 180 - a6) - a5
                        ElseIf q22 < 0 Then
                            If Math.Abs(q22) >= Math.Abs(q11) Then
                                rad3 = (180 * Math.PI / 180 - rad1) - a5
                            Else
                                rad3 = (180 * Math.PI / 180 - a6) - a5
                            End If
                        End If
                    ElseIf q11 > 0 Then
                        If q22 >= 0 Then
                            If q11 >= q22 Then
                                rad3 = -(180 * Math.PI / 180 - a6 + (180 * Math.PI / 180 - rad2)) - a5
                            Else
                                rad3 = -(180 * Math.PI / 180 - (rad1) + (180 * Math.PI / 180 - rad2)) - a5
                            End If
                        ElseIf q22 < 0 Then
                            rad3 = (a6) + rad2 - a5
                        End If
                    End If
                End If
            End If
            CadApi2.CadSelectByLayer(draw2.hDwg, -1)
            CadApi2.CadSelRotate(draw2.hDwg, 0, 0, 0, rad3)
            CadApi2.CadSelectByLayer(draw2.hDwg, 0)
            CadApi2.CadSelectByLayer(draw2.hDwg, -1)
            CadApi.CadExecute(draw2.hDwg, draw2.hVecWnd, 303)
            CadApi2.CadCbPaste(draw1.hDwg, draw1.hVecWnd, st(i), x3(i), 0)
            Form8.Close()
            i = i + 1
            ' The label hi follows directly, so this jump changes nothing but keeps the five
            ' blocks alike.
            GoTo hi
' hi sits just before Loop, so each block's GoTo hi leads to the next check of i > jj - 1.
hi:
        Loop
        ' Vertices are cleared first, so the polyline holds only these points and none left from
        ' earlier CadAddVertex calls.
        CadApi.CadClearVertices()
        i = 1
        ' Unlike the curve loop, this one covers every point from 1 to jj: both ends and any
        ' points after an unknown code.
        Do Until (i > jj)
            CadApi.CadAddVertex(st(i), x3(i), 0)
            i = i + 1
        Loop
        ' The polyline is built in draw1 from the vertex list gathered above. Its handle is kept
        ' in aeded so the color call can target it.
        aeded = CadApi.CadAddPolyline(draw1.hDwg, 0, 0)
        ' Color index 2 is set on the polyline entity alone.
        CadApi.CadEntityPutColor(aeded, 2)
        CadApi2.CadSelectByLayer(draw1.hDwg, 0)
        ' draw1 is updated and command 102 is run only after every curve and the polyline are
        ' placed.
        CadApi2.CadUpdate(draw1.hDwg)
        CadApi.CadExecute(draw1.hDwg, draw1.hVecWnd, 102)
' Both the normal end and any error land here. FileClose(j) is what releases the file when an
' error struck inside the read loop.
saf:
        FileClose(j)

    End Sub
End Module
