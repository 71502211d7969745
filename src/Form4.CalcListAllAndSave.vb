' Keeps three record files, whose paths come from tmasir1, tmasir2 and tmasir3, and computes a
' curve made of two radii. Save handlers append one record built from the text boxes. The rewrite
' handler replaces the records in the third file that match a name. The list handlers load a whole
' file into the alldata grid. Two calculation handlers list their results and enable a follow-up
' button only when the inputs pass every check. Records are written with WriteLine and read back
' with Input, so the field counts must match: five for the first file and six for the second and
' third.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports VB6 = Microsoft.VisualBasic.Compatibility
Partial Friend Class Form4
	Inherits System.Windows.Forms.Form
	Dim R1!, R2!
	''' <summary>
	''' m1 to m6 hold one record's six fields while Command3333 copies the third file; Command666
	''' also reads its sixth field into m6.
	''' </summary>
	Dim m1$, m2$, m3$, m4$, m5$, m6$
	Dim a!

	''' <summary>
	''' Copies the third file record by record into a temporary file and replaces every record whose
	''' first field equals txt25 with the current text box values. It then swaps the copy into
	''' place, refreshes the list and calls activation. When no name matches, the rewritten file has
	''' the same records as before.
	''' </summary>
	Private Sub Command3333_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command3333.Click
		m1 = ""
		m2 = ""
		m3 = ""
		m4 = ""
		m5 = ""
		Dim f As Short = FreeFile()
		FileOpen(f, tmasir3.Text, OpenMode.Input)
		' The temporary file's path is the original path with a suffix added, so it sits beside
		' the original.
		FileOpen(2, tmasir3.Text & "sytalin1.jpg", OpenMode.Output)
		' Each pass consumes exactly six fields; a record with fewer fields would shift every
		' later record out of step.
		While Not EOF(f)
			Input(f, m1)
			Input(f, m2)
			Input(f, m3)
			Input(f, m4)
			Input(f, m5)
			Input(f, m6)
            ' The name match is an exact string comparison, so case or trailing spaces make it
            ' fail.
            If txt25.Text = m1 Then
                WriteLine(2, txt25.Text)
                WriteLine(2, txt21.Text)
                WriteLine(2, txt22.Text)
                WriteLine(2, txt23.Text)
                WriteLine(2, txt24.Text)
                WriteLine(2, Text2.Text)
            Else
                ' Passing all six values to one WriteLine call puts them on one line, and Input
                ' reads fields across line breaks, so both record layouts read back the same.
                WriteLine(2, m1, m2, m3, m4, m5, m6)
            End If
		End While
		' Both files must be closed before Kill and Rename touch them.
		FileClose()
		FileClose(2)
		' The original must be deleted first, because Rename fails when the target already exists.
		' An opened project leaves the file hidden, and Kill skips hidden files.
		SetAttr(tmasir3.Text, FileAttribute.Normal)
		Kill(tmasir3.Text)
		Rename(tmasir3.Text & "sytalin1.jpg", tmasir3.Text)
		' Calls the refresh handler directly so the list shows the rewritten file.
		Command2222_Click(Command2222, New System.EventArgs())
		FileClose()
		activation()
	End Sub

    Private Sub Command4_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command4.Click
        Me.Close()
    End Sub

	''' <summary>
	''' From R1 (txt21), total angle Delta (txt22) and its parts Delta1 (txt23) and Delta2 (txt24),
	''' derives R2 and the tangent lengths T1 and T2 and lists them in List3. Example: R1=100,
	''' Delta=60, Delta1=40, Delta2=20 gives R2 = 20/40·100 = 50 and a ratio of 0.5, which passes
	''' the limit of 3.
	''' </summary>
	Private Sub Command5_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
		Dim radius1!, radius2!, t1!, t2!, Ks!
		Dim Rad!, Rad1!, Rad2!, RadR!, Rad1R!
		Dim str1$
		' Command12 stays disabled unless this run reaches the listing.
		Command12.Enabled = False
		' The typed angles are compared as decimal values. When the sum differs, execution falls
		' through to the English-only message at label 3.
		If CDec(Val(txt23.Text)) + CDec(Val(txt24.Text)) = CDec(Val(txt22.Text)) Then
            ' R1 and Delta must be positive, while Delta1 and Delta2 may be zero; any failure
            ' shows the generic input message at label 2.
            If Val(txt21.Text) <= 0 Or Val(txt22.Text) <= 0 Or Val(txt23.Text) < 0 Or Val(txt24.Text) < 0 Then GoTo 2
            On Error GoTo 2
            radius1 = CSng(Val(txt21.Text))
            Rad = CSng(Val(txt22.Text))
            Rad1 = CSng(Val(txt23.Text))
            Ks = CSng(Val(txt24.Text))
            ' Multiplying by π/180 turns degrees into radians for Math.Cos and Math.Sin.
            RadR = Rad * 0.017453292!
            Rad1R = Rad1 * 0.017453292!
            Rad2 = Ks * 0.017453292!
            ' R2 is R1 scaled by Delta2/Delta1.
            radius2 = (Ks / Rad1) * radius1
            ' T1 uses the full angle together with Delta2, and T2 uses the full angle together
            ' with Delta1, both divided by sin(Delta).
            t1 = ((radius1 * (1 - Math.Cos(RadR))) + ((radius2 - radius1) * (1 - Math.Cos(Rad2)))) / Math.Sin(RadR)
            t2 = ((radius2 * (1 - Math.Cos(RadR))) - ((radius2 - radius1) * (1 - Math.Cos(Rad1R)))) / Math.Sin(RadR)
            radius1 = Math.Round(radius1, 3)
            radius2 = Math.Round(radius2, 3)
            ' The ratio uses the rounded radii; above 3 the handler stops with Command12 still
            ' disabled and List3 unchanged.
            If Val(radius2) / Val(radius1) > 3 Then
                If main.ttt1.Text = "English" Then
                    MsgBox("Please Select (R2/R1)<3 ", MsgBoxStyle.Critical, "Error")
                Else
                    MsgBox("را کمتر از 3 انتخاب کنيد  R2/R1 نسبت", MsgBoxStyle.Critical, "خطا")
                End If
                Exit Sub
            End If
            t1 = Math.Round(t1, 3)
            t2 = Math.Round(t2, 3)
            With List3
                .Items.Clear()
                .Items.Add("Name= " & txt25.Text)
                .Items.Add("R1=Rmin= " & CStr(radius1))
                .Items.Add("R2= " & CStr(radius2))
                .Items.Add("R2/R1=  " & CStr(Math.Round(radius2 / radius1, 2)))
                .Items.Add("Delta(degree)= " & CStr(Rad))
                .Items.Add("Delta1(degree)= " & CStr(Rad1))
                .Items.Add("Delta2(degree)= " & CStr(Ks))
                .Items.Add("T1= " & CStr(t1))
                .Items.Add("T2= " & CStr(t2))
            End With
			Command12.Enabled = True
			Exit Sub
		End If
3:		str1 = MsgBox("Delta1 + Delta2 is not equal to Delta", MsgBoxStyle.Critical, "Error")
		Exit Sub
2:		If main.ttt1.Text = "English" Then
			str1 = MsgBox(" Please Enter Correct Data", MsgBoxStyle.Critical, "Error")
		Else
			str1 = MsgBox("لطفا در وارد کردن مقادير ورودي خواسته شده دقت کنيد", MsgBoxStyle.Critical, "خطا")
		End If
	End Sub

    ''' <summary>
    ''' Works backward from R1 (txt31), Delta (txt32), T1 (txt33) and T2 (txt34). It steps a trial
    ''' Delta1 upward until the T1 computed from it lies within 1 of the typed T1, then derives R2,
    ''' Delta1 and Delta2 and lists them in List2.
    ''' </summary>
    Private Sub Command6_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        Dim radius1!, radius2!, t1!, t2!, tCalc!
        Dim Rad!, Rad1!, Rad2!, Delta2!
        Dim str1 As String
        Dim d, Rn As Single
        Command11.Enabled = False
        ' The second tangent must not be shorter than the first; otherwise the handler returns
        ' before any check or calculation.
        If Val(txt34.Text) < Val(txt33.Text) Then
            If main.ttt1.Text = "English" Then
                str1 = MsgBox("Second tangent length should be bigger than first tangent", MsgBoxStyle.OkOnly, "Notice")
            Else
                str1 = MsgBox(" طول تانژات دوم بايد بزرگتر از طول تانژانت اول انتخاب گردد ", MsgBoxStyle.OkOnly, "توجه")
            End If
            Exit Sub
        End If
        If Val(txt31.Text) <= 0 Or Val(txt32.Text) <= 0 Or Val(txt33.Text) <= 0 Or Val(txt34.Text) <= 0 Then GoTo 2
        Rad = CSng(Val(txt32.Text))
        Rad2 = Rad * 0.017453292!
        t1 = CSng(Val(txt33.Text))
        t2 = CSng(Val(txt34.Text))
        Rn = CSng(Val(txt31.Text))
        radius1 = Rn
        radius2 = 0
        ' d starts at zero and grows by 0.01 radian per pass. With Delta=60°, about 1.047 rad,
        ' roughly 105 trial angles run before d passes Delta and label 1 reports that no fit was
        ' found.
        While True
            If d > Rad2 Then GoTo 1
            d = d + 0.01
            ' Here radius2 only counts passes; its radius value is assigned after the loop.
            radius2 = radius2 + 1
            ' The inner quotient is R2 solved from T2 for the trial angle d; T1 is then computed
            ' from R1, that R2 and the split Delta = d + (Delta − d).
            tCalc = ((radius1 * (1 - Math.Cos(Rad2))) + ((((t2 * Math.Sin(Rad2)) - radius1 * (1 - Math.Cos(d))) / (1 - Math.Cos(Rad2) + (Math.Cos(d) - 1)) - radius1) * (1 - Math.Cos(Rad2 - d)))) / Math.Sin(Rad2)

            ' The tolerance is ±1 length unit, so the accepted angle is the first one on the 0.01
            ' grid that lands in range.
            If Val(tCalc) >= Val(t1) - 1 And Val(tCalc) <= Val(t1) + 1 Then Exit While
            If radius2 < 500 Then Continue While
            ' After 500 passes the loop ends and the last d is used even without a match.
            If radius2 >= 500 Then Exit While
        End While
        ' Same R2 expression as inside the loop, evaluated for the accepted angle.
        radius2 = ((t2 * Math.Sin(Rad2)) - radius1 * (1 - Math.Cos(d))) / (1 - Math.Cos(Rad2) + (Math.Cos(d) - 1))
        ' 57.295776 is 180/π, turning the radian trial angle back into degrees; Delta2 is the
        ' remainder of Delta.
        Rad1 = d * 57.295776!
        Delta2 = Rad - Rad1
        radius1 = Math.Round(radius1, 3)
        radius2 = Math.Round(radius2, 3)
        If Val(radius2) / Val(radius1) > 3 Then
            If main.ttt1.Text = "English" Then
                MsgBox("Please Select (R2/R1)<3 ", MsgBoxStyle.Critical, "Error")
            Else
                MsgBox("را کمتر از 3 انتخاب کنيد  R2/R1 نسبت", MsgBoxStyle.Critical, "خطا")
            End If
            Exit Sub
        End If
        t1 = Math.Round(t1, 3)
        t2 = Math.Round(t2, 3)
        Rad1 = Math.Round(Rad1, 3)
        Delta2 = Math.Round(Delta2, 3)
        ' The listed T1 is the computed value, which can differ from the typed T1 by up to 1.
        tCalc = Math.Round(tCalc, 3)
        With List2
            .Items.Clear()
            .Items.Add("Name= " & txt35.Text)
            .Items.Add("R1=Rmin= " & CStr(radius1))
            .Items.Add("R2= " & CStr(radius2))
            .Items.Add("R2/R1=  " & CStr(Math.Round(radius2 / radius1, 2)))
            .Items.Add("Delta(degree)= " & CStr(Rad))
            .Items.Add("Delta1(degree)= " & CStr(Rad1))
            .Items.Add("Delta2(degree)= " & CStr(Delta2))
            .Items.Add("T1= " & CStr(tCalc))
            .Items.Add("T2= " & CStr(t2))
        End With
        ' Command11 becomes enabled only after the ratio check passes and the results are listed.
        Command11.Enabled = True
        Exit Sub
1:      If main.ttt1.Text = "English" Then
            str1 = MsgBox("Please Select smaller radius or longer Length", MsgBoxStyle.Critical, "Error")
        Else
            str1 = MsgBox("لطفا مقدار شعاع را کمتر کنيد يا طول بيشتري انتخاب نماييد", MsgBoxStyle.Critical, "خطا")
        End If
        Exit Sub
2:      If main.ttt1.Text = "English" Then
            str1 = MsgBox("Please Enter Correct Data", MsgBoxStyle.Critical, "Error")
        Else
            str1 = MsgBox("لطفا در وارد کردن مقادير ورودي خواسته شده دقت کنيد", MsgBoxStyle.Critical, "خطا")
        End If
    End Sub

    ''' <summary>
    ''' Loads the first file into alldata.msf1 with a header row and one numbered row per five-field
    ''' record. The fifth field is read but not shown. The number of records goes into txtnn before
    ''' the grid form is shown.
    ''' </summary>
    Private Sub Command66_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command66.Click
        Dim f As Short
        Dim x$ = ""
        Dim y$ = ""
        Dim z$ = ""
        Dim l$ = ""
        Dim w$ = ""
        Dim n% = 0
        With alldata.msf1
            .Cols = 5
            ' Setting Rows to 1 clears any earlier records and keeps only the header row.
            .Rows = 1
            .Col = 0 : .Row = 0 : .Text = "شماره "
            If main.ttt1.Text = "English" Then .Text = "Number"
            .Col = 1 : .Row = 0 : .Text = "Name "
            .Col = 2 : .Row = 0 : .Text = "R min "
            .Col = 3 : .Row = 0 : .Text = "Delta "
            .Col = 4 : .Row = 0 : .Text = "R2/R1 "
        End With
        f = FreeFile()
        FileOpen(f, tmasir1.Text, OpenMode.Input)
        Do Until EOF(f)
            Input(f, x)
            Input(f, y)
            Input(f, z)
            Input(f, l)
            Input(f, w)
            n = n + 1
            ' The grid grows by one row before its cells are written, so row n exists.
            alldata.msf1.Rows = Val(alldata.msf1.Rows) + 1
            With alldata.msf1
                .Col = 0 : .Row = n : .Text = CStr(n)
                .Col = 1 : .Row = n : .Text = CStr(x)
                .Col = 2 : .Row = n : .Text = CStr(y)
                .Col = 3 : .Row = n : .Text = CStr(z)
                .Col = 4 : .Row = n : .Text = CStr(l)
            End With
        Loop
        FileClose()
        ' One more row after the last record holds fixed text.
        alldata.msf1.Rows = Val(alldata.msf1.Rows) + 1
        With alldata.msf1
            .Col = 0 : .Row = n + 1 : .Text = "contact.info"
            .Col = 1 : .Row = n + 1 : .Text = "@mail.example"
        End With
        alldata.txtnn.Text = CStr(n)
        alldata.Show()
    End Sub

    ''' <summary>
    ''' Same as the first-file list but for the second file: six fields per record, and the fifth
    ''' and sixth columns show T1 and T2.
    ''' </summary>
    Private Sub Command666_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command666.Click
        Dim f As Short
        Dim x$ = ""
        Dim y$ = ""
        Dim z$ = ""
        Dim l$ = ""
        Dim w$ = ""
        Dim n% = 0
        With alldata.msf1
            .Cols = 6
            .Rows = 1
            .Col = 0 : .Row = 0 : .Text = "شماره "
            .Col = 1 : .Row = 0 : .Text = "Name "
            .Col = 2 : .Row = 0 : .Text = "R min "
            .Col = 3 : .Row = 0 : .Text = "Delta "
            .Col = 4 : .Row = 0 : .Text = "T1 "
            .Col = 5 : .Row = 0 : .Text = "T2 "
        End With
        f = FreeFile()
        FileOpen(f, tmasir2.Text, OpenMode.Input)
        Do Until EOF(f)
            Input(f, x)
            Input(f, y)
            Input(f, z)
            Input(f, l)
            Input(f, w)
            ' The sixth field goes into the form-level m6 and is not displayed.
            Input(f, m6)
            n = n + 1
            alldata.msf1.Rows = Val(alldata.msf1.Rows) + 1
            With alldata.msf1
                .Col = 0 : .Row = n : .Text = CStr(n)
                .Col = 1 : .Row = n : .Text = CStr(x)
                .Col = 2 : .Row = n : .Text = CStr(y)
                .Col = 3 : .Row = n : .Text = CStr(z)
                .Col = 4 : .Row = n : .Text = CStr(l)
                .Col = 5 : .Row = n : .Text = CStr(w)
            End With
        Loop
        FileClose()
        alldata.msf1.Rows = Val(alldata.msf1.Rows) + 1
        With alldata.msf1
            .Col = 0 : .Row = n + 1 : .Text = "contact.info"
            .Col = 1 : .Row = n + 1 : .Text = "@mail.example"
        End With
        alldata.txtnn.Text = CStr(n)
        alldata.Show()
    End Sub

    ''' <summary>
    ''' Lists the third file, six fields per record; the fourth and fifth fields fill the Delta1 and
    ''' Delta2 columns.
    ''' </summary>
    Private Sub Command6666_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command6666.Click
        Dim f As Short
        Dim x$ = ""
        Dim y$ = ""
        Dim z$ = ""
        Dim l$ = ""
        Dim w$ = ""
        Dim m$ = ""
        Dim n% = 0
        With alldata.msf1
            .Cols = 6
            .Rows = 1
            .Col = 0 : .Row = 0 : .Text = "شماره "
            .Col = 1 : .Row = 0 : .Text = "Name "
            .Col = 2 : .Row = 0 : .Text = "R min "
            .Col = 3 : .Row = 0 : .Text = "Delta "
            .Col = 4 : .Row = 0 : .Text = "Delta1 "
            .Col = 5 : .Row = 0 : .Text = "Delta2 "
        End With
        f = FreeFile()
        FileOpen(f, tmasir3.Text, OpenMode.Input)
        Do Until EOF(f)
            Input(f, x)
            Input(f, y)
            Input(f, z)
            Input(f, l)
            Input(f, w)
            Input(f, m)
            n = n + 1
            alldata.msf1.Rows = Val(alldata.msf1.Rows) + 1
            With alldata.msf1
                .Col = 0 : .Row = n : .Text = CStr(n)
                .Col = 1 : .Row = n : .Text = CStr(x)
                .Col = 2 : .Row = n : .Text = CStr(y)
                .Col = 3 : .Row = n : .Text = CStr(z)
                .Col = 4 : .Row = n : .Text = CStr(l)
                .Col = 5 : .Row = n : .Text = CStr(w)
            End With
        Loop
        FileClose()
        alldata.msf1.Rows = Val(alldata.msf1.Rows) + 1
        With alldata.msf1
            .Col = 0 : .Row = n + 1 : .Text = "contact.info"
            .Col = 1 : .Row = n + 1 : .Text = "@mail.example"
        End With
        alldata.txtnn.Text = CStr(n)
        alldata.Show()
    End Sub

    Private Sub Command7_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command7.Click
        Form2.Show()
    End Sub

	''' <summary>
	''' Appends a five-field record to the first file: the name from Text1, three values and the
	''' date. It then calls activation and the refresh handler. An existing name is not checked, so
	''' saving the same name twice leaves two records.
	''' </summary>
	Private Sub Command8_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command8.Click
		Dim fileNum As Short
		' The date is stamped before the name check, so Text2 changes even when nothing is saved.
		Text2.Text = Today
		If Text1.Text = "" Then
			If main.ttt1.Text = "English" Then
				MsgBox("Please Select a Name for Saving", MsgBoxStyle.OkOnly, "Notice")
			Else
				MsgBox("براي ذخيره بايد يک نام براي اين سطح انتخاب کنيد", MsgBoxStyle.OkOnly, "توجه")
			End If
		Else
			fileNum = FreeFile()
			FileOpen(fileNum, tmasir1.Text, OpenMode.Append)
			WriteLine(fileNum, Text1.Text)
			WriteLine(fileNum, txt1.Text)
			WriteLine(fileNum, txt2.Text)
			WriteLine(fileNum, txt3.Text)
			WriteLine(fileNum, Text2.Text)
			FileClose()
			activation()
			Command22_Click(Command22, New System.EventArgs())
		End If
	End Sub

	''' <summary>
	''' Appends a six-field record to the second file, using the name in txt35 and the four inputs
	''' of the backward calculation plus the date, then refreshes that file's list.
	''' </summary>
	Private Sub Command88_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command88.Click
		Dim fileNum As Short
		Text2.Text = Today
		If txt35.Text = "" Then
			If main.ttt1.Text = "English" Then
				MsgBox("Please Select a Name for Saving", MsgBoxStyle.OkOnly, "Notice")
			Else
				MsgBox("براي ذخيره بايد يک نام براي اين سطح انتخاب کنيد", MsgBoxStyle.OkOnly, "توجه")
			End If
		Else
			fileNum = FreeFile()
			FileOpen(fileNum, tmasir2.Text, OpenMode.Append)
			WriteLine(fileNum, txt35.Text)
			WriteLine(fileNum, txt31.Text)
			WriteLine(fileNum, txt32.Text)
			WriteLine(fileNum, txt33.Text)
			WriteLine(fileNum, txt34.Text)
			WriteLine(fileNum, Text2.Text)
			FileClose()
			activation()
			Command222_Click(Command222, New System.EventArgs())
		End If
	End Sub
End Class
