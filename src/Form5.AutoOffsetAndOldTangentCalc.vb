' Handles two compound-curve calculations that combine a minimum radius R2 with two flanking arcs
' R1 and R3 inside a total deflection Delta. Command10 works forward from Delta and its three part
' angles to the radii, the tangents T1 and T2, the offsets p1 and p2, and the arc lengths.
' Command11 works backward from R2, Delta, T1, T2, p1 and p2 by stepping the end angles until the
' computed tangents match. Both handlers write the same shared variables, round them to 3 decimals
' only after all arithmetic, and list them in a ListBox, with messages in English or Persian
' chosen by main.ttt1.
Imports System.Math

Partial Friend Class Form5
    Inherits System.Windows.Forms.Form

    Private Sub Command10_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command10.Click
        ' Command15 stays disabled unless the listing below completes, because every failure path
        ' exits before re-enabling it.
        Command15.Enabled = False
        On Error GoTo 1
        ' If any of the five inputs is zero, negative or non-numeric (Val gives 0), control goes
        ' to label 1, which falls through into the message at label 2.
        If Val(txt41.Text) <= 0 Then
            GoTo 1
        ElseIf Val(txt42.Text) <= 0 Then
            GoTo 1
        ElseIf Val(txt43.Text) <= 0 Then
            GoTo 1
        ElseIf Val(txt44.Text) <= 0 Then
            GoTo 1
        ElseIf Val(txt45.Text) <= 0 Then
            GoTo 1
        End If


        ' From here on, a runtime error shows the same bad-data message at label 2.
        On Error GoTo 2
        del = Val(txt42.Text)
        R2 = Val(txt41.Text)
        del1 = Val(txt43.Text)
        del2 = Val(txt44.Text)
        del3 = Val(txt45.Text)


        ' The three part angles must add up to Delta, both sides rounded to 3 decimals. If not,
        ' label 4 reports it and nothing is listed.
        If Math.Round(del, 3) <> Math.Round(del1 + del2 + del3, 3) Then GoTo 4
        ' 0.017453292 is pi/180, which converts degrees to radians.
        del1r = del1 * 0.017453292F
        del2r = del2 * 0.017453292F
        del3r = del3 * 0.017453292F
        delr = del * 0.017453292F

        ' R1 = R2 * (1 + d^2 / (6(1 - cos d))). For example, d1 = 10 degrees = 0.17453 rad gives
        ' 0.005077 / 0.015192 = 0.334, so R1 is about 1.334 * R2. R3 follows the same rule from
        ' Delta3.
        R1 = R2 * ((del1r ^ 2) / 6 + (1 - Cos(del1r))) / (1 - Cos(del1r))
        R3 = R2 * ((del3r ^ 2) / 6 + (1 - Cos(del3r))) / (1 - Cos(del3r))
        ' A ratio above 3 aborts without listing anything, so Command15 stays disabled.
        If Val(R1) / Val(R2) > 3 Then
            If main.ttt1.Text = "English" Then
                MsgBox("Please Select (R1/R2)<3", MsgBoxStyle.OkOnly, "Error")
            Else
                MsgBox("را کمتر از 3 انتخاب کنيد  R1/R2 نسبت", MsgBoxStyle.OkOnly, "خطا")
            End If
            Exit Sub
        ElseIf Val(R3) / Val(R2) > 3 Then
            If main.ttt1.Text = "English" Then
                MsgBox("Please Select (R3/R2)<3", MsgBoxStyle.OkOnly, "Error")
            Else
                MsgBox("را کمتر از 3 انتخاب کنيد  R3/R2 نسبت", MsgBoxStyle.OkOnly, "خطا")
            End If
            Exit Sub
        End If
        ' Both tangent lengths use the unrounded radii and angles and divide by Sin(Delta).
        t1 = (R3 - (R1 * Cos(delr)) - ((R3 - R2) * Cos(del3r)) - ((R2 - R1) * Cos(del2r + del3r))) / Sin(delr)
        t2 = (R1 - (R3 * Cos(delr)) + ((R2 - R1) * Cos(del1r)) + ((R3 - R2) * Cos(del1r + del2r))) / Sin(delr)
        ' The offsets are (Rend - R2) * (1 - cos dEnd), so they are positive whenever the end
        ' radius exceeds R2.
        p1 = ((R1 - R2) * (1 - Cos(del1r)))
        p2 = ((R3 - R2) * (1 - Cos(del3r)))

        ' Arc lengths are radius times angle in radians, so they are in the same units as R2.
        l1 = R1 * del1r
        l2 = R2 * del2r
        l3 = R3 * del3r
        L = l1 + l2 + l3
        ' Rounding happens only now so that every derived value above uses full precision; the
        ' ratios listed below are taken from the rounded radii.
        p1 = Round(p1, 3)
        p2 = Round(p2, 3)
        R1 = Round(R1, 3)
        R2 = Round(R2, 3)
        R3 = Round(R3, 3)
        del = Round(del, 3)
        del1 = Round(del1, 3)
        del2 = Round(del2, 3)
        del3 = Round(del3, 3)
        t1 = Round(t1, 3)
        t2 = Round(t2, 3)
        l1 = Round(l1, 3)
        l2 = Round(l2, 3)
        l3 = Round(l3, 3)
        L = Round(L, 3)
        ' chk2 chooses the layout: unchecked lists the R1/R2 and R3/R2 ratios, while checked lists
        ' the arc lengths L1 to L3 and L instead.
        If chk2.CheckState = System.Windows.Forms.CheckState.Unchecked Then
            With List4
                .Items.Clear()
                .Items.Add("Name=  " & txt46.Text)
                .Items.Add("R1=  " & R1)
                .Items.Add("R2=Rmin=  " & R2)
                .Items.Add("R3=  " & R3)
                .Items.Add("R1/R2=  " & Round(R1 / R2, 2))
                .Items.Add("R3/R2=  " & Round(R3 / R2, 2))
                .Items.Add("Delta(degree)=  " & del)
                .Items.Add("Delta1(degree)=  " & del1)
                .Items.Add("Delta2(degree)=  " & del2)
                .Items.Add("Delta3(degree)=  " & del3)
                .Items.Add("T1=  " & t1)
                .Items.Add("T2=  " & t2)
                .Items.Add("p1=  " & p1)
                .Items.Add("p2=  " & p2)
            End With
            Command15.Enabled = True
        Else
            With List4
                .Items.Clear()
                .Items.Add("Name=  " & txt46.Text)
                .Items.Add("R2=Rmin=  " & R2)
                .Items.Add("R1=  " & R1)
                .Items.Add("R3=  " & R3)

                .Items.Add("Delta(degree)=  " & del)
                .Items.Add("Delta1(degree)=  " & del1)
                .Items.Add("Delta2(degree)=  " & del2)
                .Items.Add("Delta3(degree)=  " & del3)
                .Items.Add("T1=  " & t1)
                .Items.Add("T2=  " & t2)
                .Items.Add("L1=  " & l1)
                .Items.Add("L2=  " & l2)
                .Items.Add("L3=  " & l3)
                .Items.Add("L=  " & L)
                .Items.Add("p1=  " & p1)
                .Items.Add("p2=  " & p2)
            End With
            Command15.Enabled = True
        End If


        ' Success skips both error blocks, so the optional drawing at label 3 runs only on this
        ' path.
        GoTo 3
4:      If main.ttt1.Text = "English" Then
            Ms1 = MsgBox("Plus of Angle is not Equal With Delta ", MsgBoxStyle.Critical, "Error")
        Else
            Ms1 = MsgBox(" مجموع زوايا با دلتا برابر نيست", MsgBoxStyle.Critical, "خطا")
        End If
        Exit Sub
1:      '*************************************************
2:      If main.ttt1.Text = "English" Then
            Ms1 = MsgBox("Please Enter Correct Data", MsgBoxStyle.Critical, "Error")
        Else
            Ms1 = MsgBox(" لطفا مقادير خواسته شده را درست وارد کنيد", MsgBoxStyle.Critical, "خطا")
        End If
        Exit Sub
3:      If chdraw.Checked Then draw_curve4()
    End Sub
    ''' <summary>
    ''' Delta1 and Delta3 are not given here, so each is found by a linear search in 0.01-radian
    ''' steps until the tangent computed from the trial angle lies within 10 units of the entered T1
    ''' or T2.
    ''' </summary>
    Private Sub Command11_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command11.Click
        ' All six inputs must be positive; this handler has no On Error handler.
        If Val(txt21.Text) <= 0 Then
            GoTo 1
        ElseIf Val(txt22.Text) <= 0 Then
            GoTo 1
        ElseIf Val(txt23.Text) <= 0 Then
            GoTo 1
        ElseIf Val(txt24.Text) <= 0 Then
            GoTo 1
        ElseIf Val(txt25.Text) <= 0 Then
            GoTo 1
        ElseIf Val(txt26.Text) <= 0 Then
            GoTo 1
        End If


        R2 = Val(txt21.Text)
        del = Val(txt22.Text)
        t1 = Val(txt23.Text)
        t2 = Val(txt26.Text)
        p1 = Val(txt24.Text)
        p2 = Val(txt25.Text)

        delr = del * 0.017453292F
        ' Both angles start at 0 and are incremented before the formula runs, so the first trial
        ' is 0.01 rad and 1 - Cos never becomes zero.
        del1r = 0
        del3r = 0
        N = 0
        m = 0
        ' The bound is tested before the increment, so the last trial can pass Delta by up to 0.01
        ' rad. 500 steps cover 5 rad (about 286 degrees), so for a smaller Delta the angle bound
        ' ends the loop first and control falls into the label 5 message.
        Do While del1r <= delr
            del1r = del1r + 0.01
            N = N + 1
            ' t1x depends only on the trial Delta1 and not on Delta3, which is why the two angles
            ' can be searched one after the other.
            t1x = ((p2 + R2 - ((p1 * Cos(delr)) / (1 - Cos(del1r))) - (R2 * Cos(delr)) + ((p1 * Cos(delr - del1r)) / (1 - Cos(del1r)))) / Sin(delr))

            ' A match within ±10 of T1, or reaching 500 trials, keeps the current del1r; the N <
            ' 500 branch is empty and simply continues the loop.
            If Val(t1x) >= Val(t1) - 10 And Val(t1x) <= Val(t1) + 10 Then
                GoTo 2
            ElseIf N < 500 Then
            ElseIf N >= 500 Then
                GoTo 2
            End If
        Loop
5:      If main.ttt1.Text = "English" Then
            Ms1 = MsgBox("Please Select a smaller radius or longer length", MsgBoxStyle.Critical, "Error")
        Else
            Ms1 = MsgBox("لطفا مقدار شعاع را کمتر کنيد يا طول بيشتري انتخاب نماييد", MsgBoxStyle.Critical, "خطا")
        End If
        Exit Sub
2:      Do While del3r <= delr
            del3r = del3r + 0.01
            m = m + 1
            t2x = ((p1 + R2 - ((p2 * Cos(delr)) / (1 - Cos(del3r))) - (R2 * Cos(delr)) + ((p2 * Cos(delr - del3r)) / (1 - Cos(del3r)))) / Sin(delr))

            If Val(t2x) >= Val(t2) - 10 And Val(t2x) <= Val(t2) + 10 Then
                GoTo 6
            ElseIf m < 500 Then
                GoTo 3
            ElseIf m >= 500 Then
                GoTo 6
            End If
3:      Loop
        GoTo 5
6:
        ' The radii invert p = (R - R2)(1 - cos d) using the found angles. For example, p1 = 0.5
        ' and d1 = 0.1 rad give 1 - cos 0.1 = 0.004996, so R1 = R2 + 100.08.
        R1 = (p1 / (1 - Cos(del1r))) + R2
        R3 = (p2 / (1 - Cos(del3r))) + R2
        l1 = R1 * del1r
        ' The central arc takes whatever angle of Delta remains after both end angles.
        l2 = R2 * (delr - (del1r + del3r))
        l3 = R3 * del3r
        L = l1 + l2 + l3
        ' 57.295776 is 180/pi, which converts back to degrees; Delta2 is then the remainder in
        ' degrees.
        del1 = del1r * 57.295776F
        del3 = del3r * 57.295776F
        del2 = del - (del1 + del3)

        R1 = Round(R1, 3)
        R2 = Round(R2, 3)
        R3 = Round(R3, 3)
        del = Round(del, 3)
        del1 = Round(del1, 3)
        del2 = Round(del2, 3)
        del3 = Round(del3, 3)
        t1 = Round(t1, 3)
        t2 = Round(t2, 3)
        t1x = Round(t1x, 3)
        t2x = Round(t2x, 3)
        l1 = Round(l1, 3)
        l2 = Round(l2, 3)
        l3 = Round(l3, 3)
        L = Round(L, 3)

        With List2
            .Items.Clear()
            .Items.Add("Name=  " & txt27.Text)
            .Items.Add("R1=  " & R1)
            .Items.Add("R2=Rmin=  " & R2)
            .Items.Add("R3=  " & R3)
            .Items.Add("Delta(degree)=  " & del)
            .Items.Add("Delta1(degree)=  " & del1)
            .Items.Add("Delta2(degree)=  " & del2)
            .Items.Add("Delta3(degree)=  " & del3)
            ' The listed tangents are the values computed at the accepted angles, not the entered
            ' T1 and T2.
            .Items.Add("T1=  " & t1x)
            .Items.Add("T2=  " & t2x)
            .Items.Add("p1=  " & p1)
            .Items.Add("p2=  " & p2)
        End With
        ' This skips the bad-data message; this handler does not draw the curve.
        GoTo 4
1:
        ' This is reached only from the input checks at the top of the handler.
        If main.ttt1.Text = "English" Then
            Ms1 = MsgBox(" Please Enter Correct Data", MsgBoxStyle.Critical, "Error")
        Else
            Ms1 = MsgBox(" لطفا مقادير خواسته شده را درست وارد کنيد", MsgBoxStyle.Critical, "خطا")
        End If
4:
    End Sub
End Class
