' Computes and lists a curve made of two circular arcs of radii R1 and R2 that share the point
' where they meet, and draws it through the CadApi drawing shown in draw2. One handler finds R2
' and the split of the deflection from R1, Delta, T1 and T2 by stepping a trial angle; another
' finds R2, T1 and T2 from R1 and the split Delta1/Delta2. Results go into form-level fields (R1,
' R2, del, del1, del2, t1, t2), which the drawing routines read, so a calculation must run before
' drawing. Command11/Command12 are enabled only when a calculation succeeds.
Partial Friend Class Form4
    Inherits System.Windows.Forms.Form

#Region "public tanx"

#End Region

#Region "1tanx"
    ''' <summary>
    ''' Solves for Delta1 and R2 from R1 (txt31), Delta (txt32), T1 (txt33) and T2 (txt34), lists
    ''' the results in List2, and draws them when chdraw is checked.
    ''' </summary>
    Private Sub Command6_Click_1(ByVal sender As Object, ByVal e As EventArgs) Handles Command6.Click
        Command11.Enabled = False
        Dim temp As String
        Dim t1Trial As Single
        Dim myListBox As ListBox

        ' If T2 is shorter than T1, only a notice is shown, and Command11 stays disabled because
        ' it was cleared above.
        If Val(txt34.Text) < Val(txt33.Text) Then
            If main.ttt1.Text = "English" Then
                temp = MsgBox("Second tangent length should be bigger than first tangent", MsgBoxStyle.OkOnly, "Notice")
            Else : temp = MsgBox(" طول تانژات دوم بايد بزرگتر از طول تانژانت اول انتخاب گردد ", MsgBoxStyle.OkOnly, "توجه")
            End If
        ElseIf Val(txt31.Text) <= 0 Or Val(txt32.Text) <= 0 Or Val(txt33.Text) <= 0 Or Val(txt34.Text) <= 0 Then
            ' Any zero or negative input jumps to the generic error message at label 4.
            GoTo 4
        Else
            del = Val(txt32.Text) '  انحراف متوسط بين دو قوس
            delr = del * 0.017453292F 'del in radian

            t1 = Val(txt33.Text)
            t2 = Val(txt34.Text)
            R1 = Val(txt31.Text)
            ' Resets the search: del1r is the trial Delta1 in radians and N counts steps.
            N = 0
            del1r = 0
            Do
                ' Overshooting Delta without a match means no split fits the inputs. For example,
                ' Delta = 30 gives delr ≈ 0.5236, so at most about 53 steps run before label 3 is
                ' reached.
                If del1r > delr Then GoTo 3
                del1r = del1r + 0.01
                N = N + 1
                ' The inner fraction is the same R2 expression used after the loop, so each trial
                ' value of T1 comes from the R2 implied by the current del1r and T2.
                t1Trial = (R1 * (1 - Math.Cos(delr)) + ((t2 * Math.Sin(delr) - R1 * (1 - Math.Cos(del1r))) / (1 - Math.Cos(delr) + (Math.Cos(del1r) - 1)) - R1) * (1 - Math.Cos(delr - del1r))) / Math.Sin(delr)

                ' A match is accepted within ±1 length unit of the typed T1, so the result is only
                ' as precise as the 0.01 rad step and this tolerance allow.
                If Val(t1Trial) >= Val(t1) - 1 And Val(t1Trial) <= Val(t1) + 1 Then Exit Do
                ' After 500 steps the loop stops and uses the last del1r even if no match was
                ' found.
                If N >= 500 Then Exit Do
            Loop


            R2 = (t2 * Math.Sin(delr) - R1 * (1 - Math.Cos(del1r))) / (1 - Math.Cos(delr) + (Math.Cos(del1r) - 1))
            del1 = del1r * 57.295776F 'del1 in degree
            ' Delta2 is the remainder, so Delta1 + Delta2 always equals Delta.
            del2 = del - del1
            R1 = Math.Round(R1, 3)
            R2 = Math.Round(R2, 3)
            ' The ratio check uses the rounded radii. On failure, List2 is left unchanged and
            ' Command11 stays disabled.
            If Val(R2) / Val(R1) > 3 Then
                If main.ttt1.Text = "English" Then MsgBox(" Please select (R2/R1) < 3 ", MsgBoxStyle.Critical, "Error") Else MsgBox("را کمتر از 3 انتخاب کنيد  R2/R1 نسبت", MsgBoxStyle.Critical, "خطا")

                Exit Sub
            End If

            ' The t1 field takes the solved trial value, not the typed T1, so later drawing uses
            ' the computed tangent.
            t1 = Math.Round(t1Trial, 3)
            t2 = Math.Round(t2, 3)
            del1 = Math.Round(del1, 3)
            del2 = Math.Round(del2, 3)
            t1Trial = Math.Round(t1Trial, 3)

            myListBox = List2

            myListBox.Items.Clear()

            myListBox.Items.Add("Name= " & txt35.Text)
            myListBox.Items.Add("R1=Rmin= " & R1)
            myListBox.Items.Add("R2= " & R2)
            myListBox.Items.Add("R2/R1=  " & Math.Round(R2 / R1, 2))
            myListBox.Items.Add("Delta(degree)= " & del)
            myListBox.Items.Add("Delta1(degree)= " & del1)
            myListBox.Items.Add("Delta2(degree)= " & del2)
            myListBox.Items.Add("T1= " & t1Trial)
            myListBox.Items.Add("T2= " & t2)

            myListBox = Nothing
            ' Command11 being enabled marks a successful solution; Button2_Click checks it before
            ' drawing.
            Command11.Enabled = True
            GoTo 5
3:
            If main.ttt1.Text = "English" Then
                temp = MsgBox("Please Select smaller radius or longer Length", MsgBoxStyle.Critical, "Error")
            Else : temp = MsgBox("لطفا مقدار شعاع را کمتر کنيد يا طول بيشتري انتخاب نماييد", MsgBoxStyle.Critical, "خطا")
            End If
            Exit Sub
4:
            If main.ttt1.Text = "English" Then
                temp = MsgBox("Please Enter Correct Data", MsgBoxStyle.Critical, "Error")
            Else : temp = MsgBox("لطفا در وارد کردن مقادير ورودي خواسته شده دقت کنيد", MsgBoxStyle.Critical, "خطا")
            End If
            Exit Sub

5:
            If chdraw.Checked = True Then draw_curve2()
        End If

    End Sub
#End Region

#Region "2tanx"
    ''' <summary>
    ''' Computes R2, T1 and T2 from R1 (txt21), Delta (txt22), Delta1 (txt23) and Delta2 (txt24),
    ''' and lists the results in List3.
    ''' </summary>
    Private Sub Command5_Click_1(ByVal sender As Object, ByVal e As EventArgs) Handles Command5.Click
        Command12.Enabled = False
        Dim temp As String
        ' Delta1 + Delta2 must equal Delta, compared as decimal values. This check runs before the
        ' positivity check.
        If CDec(Val(txt23.Text)) + CDec(Val(txt24.Text)) <> CDec(Val(txt22.Text)) Then
            GoTo 3
        ElseIf Val(txt21.Text) <= 0 Or Val(txt22.Text) <= 0 Or Val(txt23.Text) < 0 Or Val(txt24.Text) < 0 Then
            GoTo 2

        End If

        ' Runtime errors from here on are shown as the generic input-error message.
        On Error GoTo 2

        R1 = CSng(Val(txt21.Text))
        del = CSng(Val(txt22.Text)) '  انحراف كل
        del1 = CSng(Val(txt23.Text))
        del2 = CSng(Val(txt24.Text))
        delr = del * 0.017453292F  'del in radian
        del1r = del1 * 0.017453292F  'del1 in radian
        del2r = del2 * 0.017453292F  'del2 in radian
        ' R2 is scaled by the ratio of the two angles. For example, R1=100, Delta1=10, Delta2=20
        ' gives R2=200. With Delta1=0 the Single division yields infinity, so the R2/R1 > 3 check
        ' below rejects it.
        R2 = (del2 / del1) * R1
        ' Continuing the example with Delta=30: T1 = (100·0.13397 + 100·0.06031)/0.5 ≈ 38.856 and
        ' T2 = (200·0.13397 − 100·0.01519)/0.5 ≈ 50.552.
        t1 = (R1 * (1 - Math.Cos(delr)) + (R2 - R1) * (1 - Math.Cos(del2r))) / Math.Sin(delr)
        t2 = (R2 * (1 - Math.Cos(delr)) - (R2 - R1) * (1 - Math.Cos(del1r))) / Math.Sin(delr)

        R1 = Math.Round(R1, 3)
        R2 = Math.Round(R2, 3)
        If Val(R2) / Val(R1) > 3 Then
            If main.ttt1.Text = "English" Then MsgBox("Please Select (R2/R1) < 3", MsgBoxStyle.Critical, "Error") Else MsgBox("را کمتر از 3 انتخاب کنيد  R2/R1 نسبت", MsgBoxStyle.Critical, "خطا")

            Exit Sub
        End If

        t1 = Math.Round(t1, 3)
        t2 = Math.Round(t2, 3)
        With List3

            .Items.Clear()

            .Items.Add("Name= " & txt25.Text)
            .Items.Add("R1=Rmin= " & R1)
            .Items.Add("R2= " & R2)
            .Items.Add("R2/R1=  " & Math.Round(R2 / R1, 2))
            .Items.Add("Delta(degree)= " & del)
            .Items.Add("Delta1(degree)= " & del1)
            .Items.Add("Delta2(degree)= " & del2)
            .Items.Add("T1= " & t1)
            .Items.Add("T2= " & t2)
        End With
        Command12.Enabled = True
        GoTo 4
3:      temp = MsgBox("Delta1 + Delta2 is not equal to Delta", MsgBoxStyle.Critical, "Error")
        Exit Sub
2:      If main.ttt1.Text = "English" Then
            temp = MsgBox("Please Enter Correct Data", MsgBoxStyle.Critical, "Error")
        Else : temp = MsgBox("لطفا در وارد کردن مقادير ورودي خواسته شده دقت کنيد", MsgBoxStyle.Critical, "خطا")
        End If
        Exit Sub
4:
        If chdraw.Checked Then draw_curve3()

    End Sub
#End Region

#Region "draw tanx's"
    ''' <summary>
    ''' Triggers Command1's handler, then adds the curve to the drawing already open in draw2
    ''' without starting a new one.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles Button1.Click
        Command1.PerformClick()
        Dim temp As String
        Dim xm, ym, x1, y1, x2, y2, x3, y3 As Single
        Dim xt, yt, xn, yn, xm1, ym1 As Single
        xm = 0
        ym = 0
        del1 = del1 * (Math.PI / 180)
        x1 = Math.Cos(del1) * t1
        y1 = Math.Sin(del1) * t1
        ' The intersection point of the tangents is the origin. The curve's start lies t1 back
        ' along the direction at angle del1 below the negative x axis, and its end lies t2 out at
        ' angle del2 below the positive x axis.
        xt = -x1
        yt = -y1
        del2 = del2 * (Math.PI / 180)
        x1 = Math.Cos(del2) * t2
        y1 = Math.Sin(del2) * t2
        xn = x1
        yn = -y1
        ' Each mdavaran helper returns its point through rasmeghos1.tx/ty, so each result must be
        ' read before the next call overwrites it.
        mdavaran.davaran_amud(xt, yt, xm, ym, R1)
        xm1 = rasmeghos1.tx.Text
        ym1 = rasmeghos1.ty.Text
        del1 = del1 * (180 / Math.PI)
        mdavaran.davaran_1(xm1, ym1, xt, yt, del1, 0)
        x2 = rasmeghos1.tx.Text
        y2 = rasmeghos1.ty.Text
        ' The second centre (x3, y3) is found from the first centre and the point x2, y2 using the
        ' distance R2 − R1.
        mdavaran.davaran_rasta(xm1, ym1, x2, y2, R2 - R1)
        x3 = rasmeghos1.tx.Text
        y3 = rasmeghos1.ty.Text


        draw2.Show()
        ' Tangent lines use colour 5, the first arc and its radii colour 32, and the second arc
        ' and its radii colour 3.
        temp = CadApi.CadAddLine(draw2.hDwg, xm, ym, 0, xt, yt, 0)
        CadApi.CadEntityPutColor(temp, 5)
        temp = CadApi.CadAddLine(draw2.hDwg, xm, ym, 0, xn, yn, 0)
        CadApi.CadEntityPutColor(temp, 5)

        temp = CadApi.CadAddLine(draw2.hDwg, xt, yt, 0, xm1, ym1, 0)
        CadApi.CadEntityPutColor(temp, 32)
        temp = CadApi.CadAddLine(draw2.hDwg, x2, y2, 0, xm1, ym1, 0)
        CadApi.CadEntityPutColor(temp, 32)

        temp = CadApi.CadAddLine(draw2.hDwg, x2, y2, 0, x3, y3, 0)
        CadApi.CadEntityPutColor(temp, 3)
        temp = CadApi.CadAddLine(draw2.hDwg, xn, yn, 0, x3, y3, 0)
        CadApi.CadEntityPutColor(temp, 3)

        ' The first arc ends at x2, y2, where the second arc starts, so both arcs meet at that
        ' point.
        temp = CadApi.CadAddArcCSE(draw2.hDwg, xm1, ym1, 0, xt, yt, x2, y2, 0)
        CadApi.CadEntityPutColor(temp, 32)

        temp = CadApi.CadAddArcCSE(draw2.hDwg, x3, y3, 0, x2, y2, xn, yn, 0)
        CadApi.CadEntityPutColor(temp, 3)

        CadApi2.CadUpdate(draw2.hDwg)
        CadApi.CadExecute(draw2.hDwg, draw2.hVecWnd, 102) 'تازه سازی

    End Sub

    ''' <summary>
    ''' Same geometry as Button1_Click, but the angles are converted inline, leaving del1 and del2
    ''' in degrees. A fresh drawing is started beside this form first.
    ''' </summary>
    Private Sub draw_curve1()

        Dim temp As String
        Dim xm, ym, x1, y1, x2, y2, x3, y3 As Single
        Dim xt, yt, xn, yn, xm1, ym1 As Single
        xm = 0
        ym = 0
        x1 = Math.Cos(del1 * (Math.PI / 180)) * t1
        y1 = Math.Sin(del1 * (Math.PI / 180)) * t1
        xt = -x1
        yt = -y1
        x1 = Math.Cos(del2 * (Math.PI / 180)) * t2
        y1 = Math.Sin(del2 * (Math.PI / 180)) * t2
        xn = x1
        yn = -y1
        mdavaran.davaran_amud(xt, yt, xm, ym, R1)
        xm1 = rasmeghos1.tx.Text
        ym1 = rasmeghos1.ty.Text
        mdavaran.davaran_1(xm1, ym1, xt, yt, del1, 0)
        x2 = rasmeghos1.tx.Text
        y2 = rasmeghos1.ty.Text
        mdavaran.davaran_rasta(xm1, ym1, x2, y2, R2 - R1)
        x3 = rasmeghos1.tx.Text
        y3 = rasmeghos1.ty.Text


        draw2.Show()
        draw2.Top = Me.Top
        draw2.Left = Me.Width + Me.Left
        ' Starting a new drawing means only this curve is shown; afterwards layer "0" is locked
        ' and the view regenerated.
        CadApi.CadFileNew(draw2.hDwg, draw2.hVecWnd)
        CadApi.CadLayerPutLock(CadApi.CadGetLayerByName(draw2.hDwg, "0"), True)
        CadApi2.CadRegen(draw2.hDwg)

        temp = CadApi.CadAddLine(draw2.hDwg, xm, ym, 0, xt, yt, 0)
        CadApi.CadEntityPutColor(temp, 5)
        temp = CadApi.CadAddLine(draw2.hDwg, xm, ym, 0, xn, yn, 0)
        CadApi.CadEntityPutColor(temp, 5)

        temp = CadApi.CadAddLine(draw2.hDwg, xt, yt, 0, xm1, ym1, 0)
        CadApi.CadEntityPutColor(temp, 32)
        temp = CadApi.CadAddLine(draw2.hDwg, x2, y2, 0, xm1, ym1, 0)
        CadApi.CadEntityPutColor(temp, 32)

        temp = CadApi.CadAddLine(draw2.hDwg, x2, y2, 0, x3, y3, 0)
        CadApi.CadEntityPutColor(temp, 3)
        temp = CadApi.CadAddLine(draw2.hDwg, xn, yn, 0, x3, y3, 0)
        CadApi.CadEntityPutColor(temp, 3)

        temp = CadApi.CadAddArcCSE(draw2.hDwg, xm1, ym1, 0, xt, yt, x2, y2, 0)
        CadApi.CadEntityPutColor(temp, 32)

        temp = CadApi.CadAddArcCSE(draw2.hDwg, x3, y3, 0, x2, y2, xn, yn, 0)
        CadApi.CadEntityPutColor(temp, 3)

        CadApi2.CadUpdate(draw2.hDwg)
        CadApi.CadExecute(draw2.hDwg, draw2.hVecWnd, 102) 'تازه سازی

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles Button2.Click
        ' Runs the 1tanx calculation first; when chdraw is checked, that handler also calls
        ' draw_curve2 before the entities below are added.
        Command6.PerformClick()
        ' Command11 is enabled only when Command6 succeeded, so a failed calculation draws
        ' nothing.
        If Not Command11.Enabled Then Exit Sub
        Dim temp As String
        Dim xm, ym, x1, y1, x2, y2, x3, y3 As Single
        Dim xt, yt, xn, yn, xm1, ym1 As Single
        xm = 0
        ym = 0
        del1 = del1 * (Math.PI / 180)
        x1 = Math.Cos(del1) * t1
        y1 = Math.Sin(del1) * t1
        xt = -x1
        yt = -y1
        del2 = del2 * (Math.PI / 180)
        x1 = Math.Cos(del2) * t2
        y1 = Math.Sin(del2) * t2
        xn = x1
        yn = -y1
        mdavaran.davaran_amud(xt, yt, xm, ym, R1)
        xm1 = rasmeghos1.tx.Text
        ym1 = rasmeghos1.ty.Text
        del1 = del1 * (180 / Math.PI)
        mdavaran.davaran_1(xm1, ym1, xt, yt, del1, 0)
        x2 = rasmeghos1.tx.Text
        y2 = rasmeghos1.ty.Text
        mdavaran.davaran_rasta(xm1, ym1, x2, y2, R2 - R1)
        x3 = rasmeghos1.tx.Text
        y3 = rasmeghos1.ty.Text


        draw2.Show()
        temp = CadApi.CadAddLine(draw2.hDwg, xm, ym, 0, xt, yt, 0)
        CadApi.CadEntityPutColor(temp, 5)
        temp = CadApi.CadAddLine(draw2.hDwg, xm, ym, 0, xn, yn, 0)
        CadApi.CadEntityPutColor(temp, 5)

        temp = CadApi.CadAddLine(draw2.hDwg, xt, yt, 0, xm1, ym1, 0)
        CadApi.CadEntityPutColor(temp, 32)
        temp = CadApi.CadAddLine(draw2.hDwg, x2, y2, 0, xm1, ym1, 0)
        CadApi.CadEntityPutColor(temp, 32)

        temp = CadApi.CadAddLine(draw2.hDwg, x2, y2, 0, x3, y3, 0)
        ' The second arc and its radii use colour 60 here instead of 3.
        CadApi.CadEntityPutColor(temp, 60)
        temp = CadApi.CadAddLine(draw2.hDwg, xn, yn, 0, x3, y3, 0)
        CadApi.CadEntityPutColor(temp, 60)

        temp = CadApi.CadAddArcCSE(draw2.hDwg, xm1, ym1, 0, xt, yt, x2, y2, 0)
        CadApi.CadEntityPutColor(temp, 32)

        temp = CadApi.CadAddArcCSE(draw2.hDwg, x3, y3, 0, x2, y2, xn, yn, 0)
        CadApi.CadEntityPutColor(temp, 60)

        CadApi2.CadUpdate(draw2.hDwg)
        CadApi.CadExecute(draw2.hDwg, draw2.hVecWnd, 102) 'تازه سازی

    End Sub
#End Region

End Class
