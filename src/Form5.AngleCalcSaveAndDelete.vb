' Computes a curve made of three circular arcs from radius, angle and offset inputs and lists the
' results, and it keeps four record files whose paths come from the tmasir1 to tmasir4 text boxes.
' Saving appends one record with a fixed number of fields to a file. Deleting copies the same file
' into a temporary file, leaves out every record whose first field matches a name box, and then
' puts the copy in place of the original. Each save or delete ends by calling activation() and
' then another button's click handler on this form. A file's writer and its reader must use the
' same field count, because Input reads fields in a fixed sequence.
Partial Friend Class Form5
	Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Checks the inputs, derives the outer radii from the offsets p1 and p2, and then computes
    ''' tangent and arc lengths. Command14 is disabled first and re-enabled only once results are
    ''' listed, so any early exit leaves it off.
    ''' </summary>
    Private Sub Command7_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command7.Click
        Command14.Enabled = False

        ' Only the total radius, the total angle and the two offsets are checked for positivity
        ' here, and a zero or negative value in any of them goes to the data-entry message. Val
        ' returns 0 for non-numeric text, so such text also fails this check.
        If Val(txt31.Text) <= 0.0# Then GoTo L1
        If Val(txt32.Text) <= 0.0# Then GoTo L1
        If Val(txt36.Text) <= 0.0# Then GoTo L1
        If Val(txt37.Text) <= 0.0# Then GoTo L1


        ' From here on, any runtime error also lands on the data-entry message at L1.
        On Error GoTo L1
        del = Val(txt32.Text)
        R2 = Val(txt31.Text)
        del1 = Val(txt33.Text)
        del2 = Val(txt34.Text)
        del3 = Val(txt35.Text)
        p1 = Val(txt36.Text)
        p2 = Val(txt37.Text)
        ' The three partial angles must add up to the total angle. The sum is compared after
        ' rounding both sides to 3 decimals, so a mismatch jumps to label 4.
        If Math.Round(del, 3) <> Math.Round(del1 + del2 + del3, 3) Then GoTo 4
        ' Multiplying by 0.017453292 (about pi/180) converts degrees to radians for Math.Cos and
        ' Math.Sin.
        del1r = del1 * 0.017453292
        del2r = del2 * 0.017453292
        del3r = del3 * 0.017453292
        delr = del * 0.017453292

        ' Each outer radius is its offset divided by (1 - cos of its own end angle), plus R2. For
        ' example, p1 = 1 and Delta1 = 60 give 1 / (1 - 0.5) = 2, so with R2 = 10, R1 = 12.
        R1 = (p1 / (1 - Math.Cos(del1r))) + R2
        R3 = (p2 / (1 - Math.Cos(del3r))) + R2
        ' A ratio above 3 stops the calculation with a message, while exactly 3 passes. With the
        ' example above, 12 / 10 = 1.2 passes.
        If Val(R1) / Val(R2) > 3 Then
            If main.ttt1.Text = "English" Then
                MsgBox("Please Select (R1/R2)<3 ", , "Error")
            Else
                MsgBox("را کمتر از 3 انتخاب کنيد  R1/R2 نسبت", , "خطا")
            End If
            Exit Sub
        End If
        If Val(R3) / Val(R2) > 3 Then
            If main.ttt1.Text = "English" Then
                MsgBox("Please Select (R3/R2)<3 ", , "Error")
            Else
                MsgBox("را کمتر از 3 انتخاب کنيد  R3/R2 نسبت", , "خطا")
            End If
            Exit Sub
        End If

        ' Each tangent length, from the start and from the end, combines the three radii and the
        ' angles and is divided by the sine of the total angle.
        t1 = (R3 - R1 * Math.Cos(delr) - (R3 - R2) * Math.Cos(del3r) - (R2 - R1) * Math.Cos(del2r + del3r)) / Math.Sin(delr)
        t2 = (R1 - R3 * Math.Cos(delr) + (R2 - R1) * Math.Cos(del1r) + (R3 - R2) * Math.Cos(del1r + del2r)) / Math.Sin(delr)

        ' Arc length is the radius times the angle in radians: for R2 = 10 and Delta2 = 30, l2 =
        ' 10 * 0.5236 = 5.236. L sums the three arcs before any rounding.
        l1 = R1 * del1r
        l2 = R2 * del2r
        l3 = R3 * del3r
        L = l1 + l2 + l3
        ' Rounding to 3 decimals happens only after every computation, so t1, t2 and the arc
        ' lengths come from the unrounded radii and angles.
        R1 = Math.Round(R1, 3)
        R2 = Math.Round(R2, 3)
        R3 = Math.Round(R3, 3)
        del = Math.Round(del, 3)
        del1 = Math.Round(del1, 3)
        del2 = Math.Round(del2, 3)
        del3 = Math.Round(del3, 3)
        t1 = Math.Round(t1, 3)
        t2 = Math.Round(t2, 3)
        l1 = Math.Round(l1, 3)
        l2 = Math.Round(l2, 3)
        l3 = Math.Round(l3, 3)
        L = Math.Round(L, 3)
        ' When unchecked, the list is replaced with radii, ratios, angles, tangents and offsets.
        ' When checked, lines are appended without clearing and arc lengths are listed instead of
        ' ratios, so several results can build up.
        If chk1.CheckState = System.Windows.Forms.CheckState.Unchecked Then


            With List3
                .Items.Clear()
                .Items.Add("Name=  " & txt38.Text)
                .Items.Add("R1=  " & R1)
                .Items.Add("R2=Rmin=  " & R2)
                .Items.Add("R3=  " & R3)
                .Items.Add("R1/R2=  " & Math.Round(R1 / R2, 2))
                .Items.Add("R3/R2=  " & Math.Round(R3 / R2, 2))
                .Items.Add("Delta(degree)=  " & del)
                .Items.Add("Delta1(degree)=  " & del1)
                .Items.Add("Delta2(degree)=  " & del2)
                .Items.Add("Delta3(degree)=  " & del3)
                .Items.Add("T1=  " & t1)
                .Items.Add("T2=  " & t2)
                .Items.Add("p1=  " & p1)
                .Items.Add("p2=  " & p2)
                ' Selecting the last item scrolls the list to the newest line.
                .SelectedIndex = .Items.Count - 1
            End With
            Command14.Enabled = True
        Else
            With List3
                .Items.Add("Name=  " & txt38.Text)
                .Items.Add("R2=Rmin=  " & R2)
                .Items.Add("R1=  " & R1)
                .Items.Add("R3=  " & R3)
                .Items.Add("Delta(degree)=  " & del)
                .Items.Add("Delta1(degree)=  " & del1)
                .Items.Add("Delta2(degree)=  " & del2)
                .Items.Add("Delta3(degree)=  " & del3)
                .Items.Add("T1=  " & t1)
                .Items.Add("T2=  " & t2)
                .Items.Add("p1=  " & p1)
                .Items.Add("p2=  " & p2)
                .Items.Add("L1=  " & l1)
                .Items.Add("L2=  " & l2)
                .Items.Add("L3=  " & l3)
                .Items.Add("L=  " & L)
                .SelectedIndex = .Items.Count - 1
            End With
            Command14.Enabled = True
        End If
        ' On success, control skips past both error blocks to the optional drawing step.
        GoTo 2
4: If main.ttt1.Text = "English" Then
            Ms1 = MsgBox("Plus of Angle is not Equal to Delta", 16, "Error")
        Else
            Ms1 = MsgBox(" مجموع زوايا با دلتا برابر نيست", 16, "خطا")
        End If
        Exit Sub
L1: If main.ttt1.Text = "English" Then
            Ms1 = MsgBox(" Please Enter Correct Data", 16, "Error")
        Else
            Ms1 = MsgBox(" لطفا مقادير خواسته شده را درست وارد کنيد", 16, "خطا")
        End If
        Exit Sub
2:
3:      If chdraw.Checked Then
            draw_curve3()

        End If

    End Sub
    Private Sub Command8_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command8.Click
        Form2.Show()

    End Sub
    ''' <summary>
    ''' Appends one 8-field record (name, six values, date) to the file named in tmasir2, which
    ''' Command999 reads back 8 fields at a time.
    ''' </summary>
    Private Sub Command88_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command88.Click
        ' The date is put in Text2 before writing, so the saved record carries it as its last
        ' field.
        Text2.Text = Today
        ' An empty name aborts before the file is opened, so no partial record is written.
        If txt27.Text = "" Then
            If main.ttt1.Text = "English" Then
                MsgBox("Please Select a Name For Saving", , "Notice")
            Else
                MsgBox("براي ذخيره بايد يک نام انتخاب کنيد", , "توجه")
            End If

            Exit Sub
        End If
        Dim a As Short
        a = FreeFile()
        ' Append mode creates the file if it does not exist yet.
        FileOpen(a, tmasir2.Text, OpenMode.Append)
        WriteLine(a, txt27.Text)
        WriteLine(a, txt21.Text)
        WriteLine(a, txt22.Text)
        WriteLine(a, txt23.Text)
        WriteLine(a, txt24.Text)
        WriteLine(a, txt25.Text)
        WriteLine(a, txt26.Text)
        WriteLine(a, Text2.Text)
        ' FileClose with no argument closes every open file, not only this one.
        FileClose()
        activation()
        Command222_Click(Command222, New System.EventArgs())
    End Sub

    ''' <summary>
    ''' Appends a 9-field record (name, seven curve inputs, date) to the file named in tmasir3,
    ''' matching the 9 fields Command9999 reads per record.
    ''' </summary>
    Private Sub Command888_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command888.Click
        Text2.Text = Today
        If txt38.Text = "" Then
            If main.ttt1.Text = "English" Then
                MsgBox("Please Select a Name For Saving", , "Notice")
            Else
                MsgBox("براي ذخيره بايد يک نام انتخاب کنيد", , "توجه")
            End If

            Exit Sub
        End If
        Dim a As Short
        a = FreeFile()
        FileOpen(a, tmasir3.Text, OpenMode.Append)
        WriteLine(a, txt38.Text)
        WriteLine(a, txt31.Text)
        WriteLine(a, txt32.Text)
        WriteLine(a, txt33.Text)
        WriteLine(a, txt34.Text)
        WriteLine(a, txt35.Text)
        WriteLine(a, txt36.Text)
        WriteLine(a, txt37.Text)
        WriteLine(a, Text2.Text)
        FileClose()
        activation()
        Command2222_Click(Command2222, New System.EventArgs())
    End Sub

    Private Sub Command9_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command9.Click
        Form2.Show()

    End Sub
    ''' <summary>
    ''' Deletes records from tmasir1's file by copying every record whose first field differs from
    ''' txt7 into a temporary file and then swapping it in. Every matching record is removed, and an
    ''' empty source file ends up as an empty file.
    ''' </summary>
    Private Sub Command99_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command99.Click
        m1 = ""
        m2 = ""
        m3 = ""
        m4 = ""
        m5 = ""
        m6 = ""
        m7 = ""
        m8 = ""
        Dim a As Short
        a = FreeFile()
        FileOpen(a, tmasir1.Text, OpenMode.Input)
        ' The temporary file is the original path with a suffix added, so it sits in the same
        ' folder, and it is opened on fixed file number 2.
        FileOpen(2, tmasir1.Text & "sytalin1.jpg", OpenMode.Output)

        While Not EOF(a)

            ' Each pass reads exactly 8 fields, so a file whose field count is not a multiple of 8
            ' runs out of input partway through a record.
            Input(a, m1)
            Input(a, m2)
            Input(a, m3)
            Input(a, m4)
            Input(a, m5)
            Input(a, m6)
            Input(a, m7)
            Input(a, m8)
            If txt7.Text <> m1 Then WriteLine(2, m1, m2, m3, m4, m5, m6, m7, m8)
        End While
        FileClose()
        FileClose(2)
        ' An opened project leaves the file hidden, and Kill skips hidden files.
        SetAttr(tmasir1.Text, FileAttribute.Normal)
        ' The original is deleted and the copy renamed onto its path, which needs both files
        ' closed first, as the FileClose calls above do.
        Kill(tmasir1.Text)
        Rename(tmasir1.Text & "sytalin1.jpg", tmasir1.Text)
        FileClose()
        activation()
        Command22_Click(Command22, New System.EventArgs())

    End Sub

    ''' <summary>
    ''' Uses the same delete-by-copy steps as Command99, applied to tmasir2's 8-field records and
    ''' matching on txt27.
    ''' </summary>
    Private Sub Command999_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command999.Click
        m1 = ""
        m2 = ""
        m3 = ""
        m4 = ""
        m5 = ""
        m6 = ""
        m7 = ""
        m8 = ""
        Dim a As Short
        a = FreeFile()
        FileOpen(a, tmasir2.Text, OpenMode.Input)
        FileOpen(2, tmasir2.Text + "sytalin1.jpg", OpenMode.Output)

        While Not EOF(a)

            Input(a, m1)
            Input(a, m2)
            Input(a, m3)
            Input(a, m4)
            Input(a, m5)
            Input(a, m6)
            Input(a, m7)
            Input(a, m8)
            If txt27.Text <> m1 Then WriteLine(2, m1, m2, m3, m4, m5, m6, m7, m8)
        End While
        FileClose()
        FileClose(2)
        ' An opened project leaves the file hidden, and Kill skips hidden files.
        SetAttr(tmasir2.Text, FileAttribute.Normal)
        Kill(tmasir2.Text)
        Rename(tmasir2.Text + "sytalin1.jpg", tmasir2.Text)
        FileClose()
        activation()
        Command222_Click(Command222, New System.EventArgs())

    End Sub

    ''' <summary>
    ''' Deletes by copying in tmasir3's file, reading 9 fields per record to match what Command888
    ''' writes, and matching on txt38.
    ''' </summary>
    Private Sub Command9999_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command9999.Click
        m1 = ""
        m2 = ""
        m3 = ""
        m4 = ""
        m5 = ""
        m6 = ""
        m7 = ""
        m8 = ""
        m9 = ""
        Dim a As Short
        a = FreeFile()
        FileOpen(a, tmasir3.Text, OpenMode.Input)
        FileOpen(2, tmasir3.Text + "sytalin1.jpg", OpenMode.Output)

        While Not EOF(a)

            Input(a, m1)
            Input(a, m2)
            Input(a, m3)
            Input(a, m4)
            Input(a, m5)
            Input(a, m6)
            Input(a, m7)
            Input(a, m8)
            Input(a, m9)
            If txt38.Text <> m1 Then WriteLine(2, m1, m2, m3, m4, m5, m6, m7, m8, m9)
        End While
        FileClose()
        FileClose(2)
        ' An opened project leaves the file hidden, and Kill skips hidden files.
        SetAttr(tmasir3.Text, FileAttribute.Normal)
        Kill(tmasir3.Text)
        Rename(tmasir3.Text + "sytalin1.jpg", tmasir3.Text)
        FileClose()
        activation()
        Command2222_Click(Command2222, New System.EventArgs())

    End Sub

    ''' <summary>
    ''' Deletes by copying in tmasir4's file with 7 fields per record, matching on txt46.
    ''' </summary>
    Private Sub Command99t_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command99t.Click
        m1 = ""
        m2 = ""
        m3 = ""
        m4 = ""
        m5 = ""
        m6 = ""
        m7 = ""
        Dim a As Short
        a = FreeFile()
        FileOpen(a, tmasir4.Text, OpenMode.Input)
        FileOpen(2, tmasir4.Text + "sytalin1.jpg", OpenMode.Output)

        While Not EOF(a)

            Input(a, m1)
            Input(a, m2)
            Input(a, m3)
            Input(a, m4)
            Input(a, m5)
            Input(a, m6)
            Input(a, m7)
            If txt46.Text <> m1 Then WriteLine(2, m1, m2, m3, m4, m5, m6, m7)
        End While
        FileClose()
        FileClose(2)
        ' An opened project leaves the file hidden, and Kill skips hidden files.
        SetAttr(tmasir4.Text, FileAttribute.Normal)
        Kill(tmasir4.Text)
        Rename(tmasir4.Text + "sytalin1.jpg", tmasir4.Text)
        FileClose()
        activation()
        Command22t_Click(Command22t, New System.EventArgs())

    End Sub

    ''' <summary>
    ''' Closes this form.
    ''' </summary>
    Public Sub dfgh_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        Me.Close()

    End Sub

    ''' <summary>
    ''' Shows the fopen form.
    ''' </summary>
    Public Sub dsfg_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        fopen.Show()
    End Sub
End Class
