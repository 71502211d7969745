' Computes a road cross-section's template points and ground-line segments from input values on
' the satherah and hajm forms, and writes every result into this form's text boxes. ccmmd1 places
' the template points. ccmmd2 and ccmmd3 each rerun ccmmd1, then pick the last left or right
' ground segment. ccmmd4 turns those segments and the entered side angles into radians. ccmmd5
' reads those text boxes back to intersect a left ground segment with the template. Values pass
' between steps only through the text boxes and the class fields, so ccmmd5 relies on ccmmd2 and
' ccmmd4 having run first.
Option Strict Off
Option Explicit On
Imports System.Math
Partial Friend Class mokhtasat1
	Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds four points on each side, starting from (0, hproje): chap points go toward negative x
    ''' and rast points toward positive x. The constant 0.01745329238474369 converts degrees to
    ''' radians.
    ''' </summary>
    Private Sub ccmmd1()
        hproje = Val(hajm.txt4.Text)
        hzamin = Val(hajm.txt5.Text)
        ' The first point lies at distance txt1 along angle txt33; with txt33 = 0 and txt1 = 3.5
        ' this gives x = -3.5 and y = hproje.
        xchapp1 = (-Cos(Val(satherah.txt33.Text) * 0.01745329238474369) * (Val(satherah.txt1.Text) / 1#)) + 0

        xrastp1 = (Cos(Val(satherah.txt3.Text) * 0.01745329238474369) * (Val(satherah.txt1r.Text) / 1#)) + 0

        ychapp1 = hproje - (Sin(Val(satherah.txt33.Text) * 0.01745329238474369) * (Val(satherah.txt1.Text) / 1#))
        yrastp1 = hproje - (Sin(Val(satherah.txt3.Text) * 0.01745329238474369) * (Val(satherah.txt1r.Text) / 1#))


        ' The second point continues along the same angle for a further txt2, so txt2 = 1 extends
        ' x from -3.5 to -4.5.
        xchapp2 = (-Cos(Val(satherah.txt33.Text) * 0.01745329238474369) * ((Val(satherah.txt1.Text) / 1#) + Val(satherah.txt2.Text))) + 0
        xrastp2 = (Cos(Val(satherah.txt3.Text) * 0.01745329238474369) * ((Val(satherah.txt1r.Text) / 1#) + Val(satherah.txt2r.Text))) + 0

        ychapp2 = ychapp1 - (Sin(Val(satherah.txt33.Text) * 0.01745329238474369) * Val(satherah.txt2.Text))
        yrastp2 = yrastp1 - (Sin(Val(satherah.txt3.Text) * 0.01745329238474369) * Val(satherah.txt2r.Text))


        ' The third point drops by txt7 and moves out by txt7 / tan(txt4); at 45 degrees with txt7
        ' = 0.5, x moves from -4.5 to -5.0.
        xchapp3 = xchapp2 - (Cos(Val(satherah.txt4.Text) * 0.01745329238474369) * (Val(satherah.txt7.Text) / Sin(Val(satherah.txt4.Text) * 0.01745329238474369)))
        xrastp3 = xrastp2 + (Cos(Val(satherah.txt4r.Text) * 0.01745329238474369) * (Val(satherah.txt7r.Text) / Sin(Val(satherah.txt4r.Text) * 0.01745329238474369)))

        ychapp3 = ychapp2 - Val(satherah.txt7.Text)
        yrastp3 = yrastp2 - Val(satherah.txt7r.Text)


        ' The fourth point moves a further horizontal distance txt6 at the same height as the
        ' third.
        xchapp4 = xchapp3 - Val(satherah.txt6.Text)
        xrastp4 = xrastp3 + Val(satherah.txt6r.Text)

        ychapp4 = ychapp3
        yrastp4 = yrastp3



        ' The box pairs (txt1, txt2) and (txt19, txt20) hold the centerline points at heights
        ' hproje and hzamin, with x = 0.
        txt1.Text = 0
        txt2.Text = hajm.txt4.Text
        txt3.Text = xchapp1
        txt11.Text = xrastp1
        txt4.Text = ychapp1
        txt12.Text = yrastp1
        txt5.Text = xchapp2
        txt13.Text = xrastp2
        txt6.Text = ychapp2
        txt14.Text = yrastp2
        txt7.Text = xchapp3
        txt15.Text = xrastp3
        txt8.Text = ychapp3
        txt16.Text = yrastp3
        txt9.Text = xchapp4
        txt17.Text = xrastp4
        txt10.Text = ychapp4
        txt18.Text = yrastp4
        txt19.Text = 0
        txt20.Text = hajm.txt5.Text
    End Sub

    ''' <summary>
    ''' Uses the left point count in hajm.txt6 to choose the outermost left ground segment, and
    ''' negates x so these points lie on the left. A count of 1 starts the segment at the centerline
    ''' ground point (0, hzamin). A count of 3 gives the segment from (-t3, t4) to (-t5, t6). Counts
    ''' other than 0 to 8 match no branch, so txt21 to txt24 keep their old values.
    ''' </summary>
    Private Sub ccmmd2()
        ccmmd1()
        If Val(hajm.txt6.Text) = 0 Then
            If main.ttt1.Text = "English" Then
                MsgBox("You Should Enten Number of Left Points.")
            Else
                MsgBox("شما بايد حداقل يک نقطه در سمت چپ معرفي کنيد")
            End If
        ElseIf Val(hajm.txt6.Text) = 1 Then
            txt21.Text = 0
            txt22.Text = Val(hajm.txt5.Text)
            txt23.Text = -Val(hajm.t1.Text)
            txt24.Text = Val(hajm.t2.Text)
        ElseIf Val(hajm.txt6.Text) = 2 Then
            txt21.Text = -Val(hajm.t1.Text)
            txt22.Text = Val(hajm.t2.Text)
            txt23.Text = -Val(hajm.t3.Text)
            txt24.Text = Val(hajm.t4.Text)
        ElseIf Val(hajm.txt6.Text) = 3 Then
            txt21.Text = -Val(hajm.t3.Text)
            txt22.Text = Val(hajm.t4.Text)
            txt23.Text = -Val(hajm.t5.Text)
            txt24.Text = Val(hajm.t6.Text)
        ElseIf Val(hajm.txt6.Text) = 4 Then
            txt21.Text = -Val(hajm.t5.Text)
            txt22.Text = Val(hajm.t6.Text)
            txt23.Text = -Val(hajm.t7.Text)
            txt24.Text = Val(hajm.t8.Text)
        ElseIf Val(hajm.txt6.Text) = 5 Then
            txt21.Text = -Val(hajm.t7.Text)
            txt22.Text = Val(hajm.t8.Text)
            txt23.Text = -Val(hajm.t9.Text)
            txt24.Text = Val(hajm.t10.Text)
        ElseIf Val(hajm.txt6.Text) = 6 Then
            txt21.Text = -Val(hajm.t9.Text)
            txt22.Text = Val(hajm.t10.Text)
            txt23.Text = -Val(hajm.t11.Text)
            txt24.Text = Val(hajm.t12.Text)
        ElseIf Val(hajm.txt6.Text) = 7 Then
            txt21.Text = -Val(hajm.t11.Text)
            txt22.Text = Val(hajm.t12.Text)
            txt23.Text = -Val(hajm.t13.Text)
            txt24.Text = Val(hajm.t14.Text)
        ElseIf Val(hajm.txt6.Text) = 8 Then
            txt21.Text = -Val(hajm.t13.Text)
            txt22.Text = Val(hajm.t14.Text)
            txt23.Text = -Val(hajm.t15.Text)
            txt24.Text = Val(hajm.t16.Text)
        End If
    End Sub

    ''' <summary>
    ''' Mirrors ccmmd2 for the right side using hajm.txt7 and the tt boxes, with x left positive.
    ''' </summary>
    Private Sub ccmmd3()
        ccmmd1()
        If Val(hajm.txt7.Text) = 0 Then
            If main.ttt1.Text = "English" Then
                MsgBox("You Should Enten Number of Right Points.")
            Else
                MsgBox("شما بايد حداقل يک نقطه در سمت راست معرفي کنيد")
            End If
        ElseIf Val(hajm.txt7.Text) = 1 Then
            txt25.Text = 0
            txt26.Text = Val(hajm.txt5.Text)
            txt27.Text = Val(hajm.tt1.Text)
            txt28.Text = Val(hajm.tt2.Text)
        ElseIf Val(hajm.txt7.Text) = 2 Then
            txt25.Text = Val(hajm.tt1.Text)
            txt26.Text = Val(hajm.tt2.Text)
            txt27.Text = Val(hajm.tt3.Text)
            txt28.Text = Val(hajm.tt4.Text)
        ElseIf Val(hajm.txt7.Text) = 3 Then
            txt25.Text = Val(hajm.tt3.Text)
            txt26.Text = Val(hajm.tt4.Text)
            txt27.Text = Val(hajm.tt5.Text)
            txt28.Text = Val(hajm.tt6.Text)
        ElseIf Val(hajm.txt7.Text) = 4 Then
            txt25.Text = Val(hajm.tt5.Text)
            txt26.Text = Val(hajm.tt6.Text)
            txt27.Text = Val(hajm.tt7.Text)
            txt28.Text = Val(hajm.tt8.Text)
        ElseIf Val(hajm.txt7.Text) = 5 Then
            txt25.Text = Val(hajm.tt7.Text)
            txt26.Text = Val(hajm.tt8.Text)
            txt27.Text = Val(hajm.tt9.Text)
            txt28.Text = Val(hajm.tt10.Text)
        ElseIf Val(hajm.txt7.Text) = 6 Then
            txt25.Text = Val(hajm.tt9.Text)
            txt26.Text = Val(hajm.tt10.Text)
            txt27.Text = Val(hajm.tt11.Text)
            txt28.Text = Val(hajm.tt12.Text)
        ElseIf Val(hajm.txt7.Text) = 7 Then
            txt25.Text = Val(hajm.tt11.Text)
            txt26.Text = Val(hajm.tt12.Text)
            txt27.Text = Val(hajm.tt13.Text)
            txt28.Text = Val(hajm.tt14.Text)
        ElseIf Val(hajm.txt7.Text) = 8 Then
            txt25.Text = Val(hajm.tt13.Text)
            txt26.Text = Val(hajm.tt14.Text)
            txt27.Text = Val(hajm.tt15.Text)
            txt28.Text = Val(hajm.tt16.Text)
        End If
    End Sub

    ''' <summary>
    ''' Any runtime error jumps to L0, which leaves every box after the failing line unchanged.
    ''' </summary>
    Private Sub ccmmd4()
        On Error GoTo L0
        ' Stores each ground segment's inclination in radians as Atan(dy/dx), so the value always
        ' falls between -pi/2 and pi/2.
        txt29.Text = Atan(((Val(txt24.Text()) - Val(txt22.Text)) / 1#) / ((Val(txt23.Text()) - Val(txt21.Text)) / 1#))
        txt31.Text = Atan(((Val(txt28.Text()) - Val(txt26.Text)) / 1#) / ((Val(txt27.Text()) - Val(txt25.Text)) / 1#))
        ' Converts the side angles to radians with mirrored signs. txt4, txt33 and txt5r keep
        ' their sign, while txt4r, txt3 and txt5 are negated.
        txt35.Text = Val(satherah.txt4.Text) * 0.01745329238474369
        txt36.Text = -Val(satherah.txt4r.Text) * 0.01745329238474369
        txt37.Text = -Val(satherah.txt5.Text) * 0.01745329238474369
        txt38.Text = Val(satherah.txt5r.Text) * 0.01745329238474369
        txt39.Text = Val(satherah.txt33.Text) * 0.01745329238474369
        txt40.Text = -Val(satherah.txt3.Text) * 0.01745329238474369
        Exit Sub
L0:
    End Sub

    ''' <summary>
    ''' Intersects the line through (txt21, txt22) with slope tan(txt29) and the line through the
    ''' second left template point (txt5, txt6) with slope tan(txt35).
    ''' </summary>
    Private Sub ccmmd5()
        y01 = Val(txt22.Text)
        m1 = Tan(Val(txt29.Text))
        x01 = Val(txt21.Text)
        y02 = Val(txt6.Text)
        m2 = Tan(Val(txt35.Text))
        x02 = Val(txt5.Text)
        ' Equal slopes mean the lines are parallel, so the literal letters "x" and "y" are written
        ' in place of coordinates.
        If m1 = m2 Then
            txt41a.Text = "x"
            txt42a.Text = "y"
        Else
            ' Solves y01 + m1(x - x01) = y02 + m2(x - x02) for x. With y01 = 10, m1 = 0, y02 = 9,
            ' m2 = 1 and x02 = -4.5, this gives x = -3.5 and y = 10.
            x = (y01 - y02 - (m1 * x01) + (m2 * x02)) / (m2 - m1)
            y = y01 - (m1 * x01) + (m1 * x)
            txt41a.Text = x
            txt42a.Text = y
        End If
    End Sub
End Class
