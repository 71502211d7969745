' Manages three comma-delimited record files, whose paths are masirs.masir1 plus a fixed suffix,
' and a calculator for a curve made of two arcs. Loading the form creates any missing file, then
' activation fills Combo1 to Combo3 with the first field of every record. Typing in Text1, txt35
' or txt25 looks up the matching record in file 1, 2 or 3 and fills that tab, while the KeyDown
' handlers switch the buttons back to save mode. The delete handlers rewrite a file without the
' named records. File 1 records have five fields and files 2 and 3 have six, so every reader here
' must take exactly that count per record or the fields drift.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System.Math
Partial Friend Class Form4
	Inherits System.Windows.Forms.Form
	
    Private Sub Command888_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command888.Click
		' The date goes into Text2 before the name check, so it changes even when saving is
		' refused.
		Text2.Text = VB.DateAndTime.Today
		' An empty name is refused because lookups and deletions key on the first field. A
		' duplicate name is not checked: it appends a second record, lookup then shows the last
		' match and deletion removes both.
		If txt25.Text = "" Then
			If (main.ttt1.Text = "English") Then
				MsgBox("Please Select a Name for Saving", MsgBoxStyle.OKOnly, "Notice")
			Else
				MsgBox("براي ذخيره بايد يک نام براي اين سطح انتخاب کنيد", MsgBoxStyle.OKOnly, "توجه")
			End If
		Else
			Dim st As Short
			st = FreeFile
			' Append mode adds the record at the end of file 3, and WriteLine quotes each value on
			' its own line so Input in txt25_TextChanged reads it back field by field.
			FileOpen(st, tmasir3.Text, OpenMode.Append)
			WriteLine(st, txt25.Text)
			WriteLine(st, txt21.Text)
			WriteLine(st, txt22.Text)
			WriteLine(st, txt23.Text)
			WriteLine(st, txt24.Text)
			WriteLine(st, Text2.Text)
			' FileClose with no arguments closes every file opened through FileOpen, so file 3 is
			' complete before activation reads it again.
			FileClose()
			activation()
            Command2222_Click(Command2222, New System.EventArgs())
			
		End If
	End Sub
    ''' <summary>
    ''' Removes every record in file 1 whose first field equals Text1 by copying the rest to a side
    ''' file, deleting the original and renaming the copy into its place. For example, records A, B,
    ''' A with Text1 = "A" leave only B.
    ''' </summary>
    Private Sub Command99_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command99.Click
		m1 = ""
        m2 = ""
        m3 = ""
        m4 = ""
        m5 = ""
		
		Dim st1 As Short
		st1 = FreeFile
		
        FileOpen(st1, tmasir1.Text, OpenMode.Input)
		' The side file's path is the data path with a suffix added, so it sits beside the
		' original until Rename moves it back.
		FileOpen(2, tmasir1.Text & "sytalin1.jpg", OpenMode.Output)
		' Five fields are read per record to match file 1's layout; a different count would shift
		' every later record.
		Do While EOF(st1) <> True
			Input(st1, m1)
			Input(st1, m2)
			Input(st1, m3)
			Input(st1, m4)
            Input(st1, m5)
			
			If Text1.Text <> m1 Then
				' One WriteLine call writes all five values comma-separated on one line, which
				' Input reads the same way as one value per line.
				WriteLine(2, m1, m2, m3, m4, m5)
			End If
		Loop 
		' This closes all open files, so the original is no longer held open when Kill removes it.
		FileClose()
		
		FileClose(2)
        ' An opened project leaves the file hidden, and Kill skips hidden files.
        SetAttr(tmasir1.Text, FileAttribute.Normal)
        Kill(tmasir1.Text)
		' Rename runs only after Kill because it fails while the target name still exists.
		Rename(tmasir1.Text & "sytalin1.jpg", tmasir1.Text)
		FileClose()
		activation()
		
        Command22_Click(Command22, New System.EventArgs())
		
	End Sub
    ''' <summary>
    ''' Same copy, delete and rename sequence as Command99_Click, applied to file 2 with six fields
    ''' per record and keyed on txt35.
    ''' </summary>
    Private Sub Command999_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command999.Click
        m1 = ""
        m2 = ""
        m3 = ""
        m4 = ""
        m5 = ""
		
		Dim st1 As Short

        st1 = FreeFile
        FileOpen(st1, tmasir2.Text, OpenMode.Input)
		FileOpen(2, tmasir2.Text & "sytalin1.jpg", OpenMode.Output)
		Do While EOF(st1) <> True
			Input(st1, m1)
			Input(st1, m2)
			Input(st1, m3)
			Input(st1, m4)
            Input(st1, m5)
            Input(st1, m6)
			
			If txt35.Text <> m1 Then
                WriteLine(2, m1, m2, m3, m4, m5, m6)
            End If
		Loop 
		FileClose()
		
		FileClose(2)
        ' An opened project leaves the file hidden, and Kill skips hidden files.
        SetAttr(tmasir2.Text, FileAttribute.Normal)
        Kill(tmasir2.Text)
		Rename(tmasir2.Text & "sytalin1.jpg", tmasir2.Text)
		FileClose()
		activation()
		
        Command222_Click(Command222, New System.EventArgs())
		
	End Sub
    ''' <summary>
    ''' Same copy, delete and rename sequence, applied to file 3 with six fields per record and
    ''' keyed on txt25.
    ''' </summary>
    Private Sub Command9999_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command9999.Click
        m1 = ""
        m2 = ""
        m3 = ""
        m4 = ""
        m5 = ""
		
		Dim st1 As Short

        st1 = FreeFile
        FileOpen(st1, tmasir3.Text, OpenMode.Input)
		FileOpen(2, tmasir3.Text & "sytalin1.jpg", OpenMode.Output)
		Do While EOF(st1) <> True
			Input(st1, m1)
			Input(st1, m2)
			Input(st1, m3)
			Input(st1, m4)
            Input(st1, m5)
            Input(st1, m6)
			
			If txt25.Text <> m1 Then
                WriteLine(2, m1, m2, m3, m4, m5, m6)
            End If
		Loop 
		FileClose()
        
		FileClose(2)
        ' An opened project leaves the file hidden, and Kill skips hidden files.
        SetAttr(tmasir3.Text, FileAttribute.Normal)
        Kill(tmasir3.Text)
		Rename(tmasir3.Text & "sytalin1.jpg", tmasir3.Text)
		FileClose()
		activation()
		
        Command2222_Click(Command2222, New System.EventArgs())
		
	End Sub
	
	Public Sub d_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
End Sub
	
	Public Sub dfgh_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
		
		frmA.Show()
	End Sub
	
	Public Sub fgh_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
		Close()
	End Sub
	
	Private Sub MSFlexGrid1_Click()
	End Sub
	
	''' <summary>
	''' Each loop reads the full record width (five, six, six) so that only first fields reach the
	''' combo lists. An empty file ends its loop at once and leaves that combo empty.
	''' </summary>
	Private Sub activation()
		Combo1.Items.Clear()
		Combo2.Items.Clear()
		Combo3.Items.Clear()
		m1 = ""
		
		m2 = ""
		m3 = ""
		m4 = ""
		m5 = ""
		Dim st As Short
		st = FreeFile
        FileOpen(st, tmasir1.Text, OpenMode.Input)
		Do While EOF(st) <> True
			Input(st, m1)
			Input(st, m2)
			Input(st, m3)
			Input(st, m4)
			Input(st, m5)
			Combo1.Items.Add(m1)
		Loop 
		FileClose()
		
        st = FreeFile
        FileOpen(st, tmasir2.Text, OpenMode.Input)
		Do While EOF(st) <> True
			Input(st, m1)
			Input(st, m2)
			Input(st, m3)
			Input(st, m4)
			Input(st, m5)
			Input(st, m6)
			Combo2.Items.Add(m1)
		Loop 
		FileClose()
		
        st = FreeFile
        FileOpen(st, tmasir3.Text, OpenMode.Input)
        Do While EOF(st) <> True
            Input(st, m1)
            Input(st, m2)
            Input(st, m3)
            Input(st, m4)
            Input(st, m5)
            Input(st, m6)
            Combo3.Items.Add(m1)
        Loop 
        FileClose()
    End Sub
	
    Private Sub Form4_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        draw2.Close()
    End Sub
    ''' <summary>
    ''' Order matters: paths are set first, the Append opens then create missing files so later
    ''' Input opens do not fail, and only then are the lists loaded.
    ''' </summary>
    Private Sub Form4_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        zaban()
        ' Command10 stays off until Command1_Click_1 finishes a calculation.
        Command10.Enabled = False
        Command11.Enabled = False
        Command12.Enabled = False
        Button1.Enabled = False
        Button2.Enabled = False
        Button3.Enabled = False
        tmasir1.Text = masirs.masir1.Text & "_2CCCurves1.js"
        tmasir2.Text = masirs.masir1.Text & "_2CCCurves2.js"
        tmasir3.Text = masirs.masir1.Text & "_2CCCurves3.js"
        Dim st As Short
        st = FreeFile()
        ' Opening in Append mode creates the file when absent and leaves existing records
        ' untouched.
        FileOpen(st, tmasir1.Text, OpenMode.Append)
        FileClose()
        st = FreeFile()
        FileOpen(st, tmasir2.Text, OpenMode.Append)
        FileClose()
        st = FreeFile()
        FileOpen(st, tmasir3.Text, OpenMode.Append)
        FileClose()
        Command22_Click(Command22, New System.EventArgs())
        Command222_Click(Command222, New System.EventArgs())
        Command2222_Click(Command2222, New System.EventArgs())
        activation()
    End Sub
	
    Public Sub s_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
		fopen.Show()
	End Sub
	
    Private Sub SSTab1_DoubleClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SSTab1.DoubleClick
    End Sub
	
    ''' <summary>
    ''' Scans file 1 for records whose first field equals Text1. The loop does not stop at a match,
    ''' so with duplicate names the last one wins. A match switches to edit mode: save off, update
    ''' and delete on.
    ''' </summary>
    Private Sub Text1_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Text1.TextChanged
		
		m1 = ""
        m2 = ""
        m3 = ""
        m4 = ""
        m5 = ""
		
		Dim st As Short
		Dim dd As Object
		dd = Text1.Text
		st = FreeFile
        FileOpen(st, tmasir1.Text, OpenMode.Input)
		
		Do While EOF(st) <> True
			Input(st, m1)
			Input(st, m2)
			Input(st, m3)
			Input(st, m4)
			Input(st, m5)
			If dd = m1 Then
				Command8.Enabled = False
				Command33.Enabled = True
				Command99.Enabled = True
				Text1.Text = m1
				txt1.Text = m2
				txt2.Text = m3
				txt3.Text = m4
				Text2.Text = m5
			End If
		Loop 
		FileClose()
		
	End Sub
	
    ''' <summary>
    ''' KeyDown fires before the TextChanged that the key causes, so each keystroke first returns to
    ''' save mode and the lookup switches back if the new text names a stored record.
    ''' </summary>
    Private Sub Text1_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Text1.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        Command8.Enabled = True
        Command33.Enabled = False
        Command99.Enabled = False
    End Sub
	
    ''' <summary>
    ''' A record loaded in the first tab also overwrites txt31 and txt21 through this copy.
    ''' </summary>
    Private Sub txt1_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txt1.TextChanged
        txt31.Text = txt1.Text
		txt21.Text = txt1.Text
		
	End Sub
	
    Private Sub txt2_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txt2.TextChanged
        txt32.Text = txt2.Text
        txt22.Text = txt2.Text
		
	End Sub
	
    Private Sub txt23_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txt23.TextChanged
        ' Val reads a leading number and gives 0 for empty text, so txt22 = 40 and txt23 = 15 give
        ' 25. Only a change to txt23 refreshes txt24; changing txt22 alone does not.
        txt24.Text = Val(txt22.Text) - Val(txt23.Text)
		
	End Sub
	
    ''' <summary>
    ''' Same lookup as Text1_TextChanged, over file 3 with six fields per record.
    ''' </summary>
    Private Sub txt25_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txt25.TextChanged
        m1 = ""
        m2 = ""
        m3 = ""
        m4 = ""
        m5 = ""
        

        Dim st As Short
        Dim dd As Object
        dd = txt25.Text
        st = FreeFile
        FileOpen(st, tmasir3.Text, OpenMode.Input)

        Do While EOF(st) <> True
            Input(st, m1)
            Input(st, m2)
            Input(st, m3)
            Input(st, m4)
            Input(st, m5)
            Input(st, m6)
            If dd = m1 Then
                Command888.Enabled = False
                Command3333.Enabled = True
                Command9999.Enabled = True
                txt25.Text = m1
                txt21.Text = m2
                txt22.Text = m3
                txt23.Text = m4
                ' Setting txt23 just recomputed txt24 through its handler; this line replaces that
                ' result with the stored value.
                txt24.Text = m5
                Text2.Text = m6

            End If

        Loop
        FileClose()
    End Sub
	
	Private Sub txt25_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles txt25.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        Command888.Enabled = True
        Command3333.Enabled = False
        Command9999.Enabled = False
    End Sub
	
    ''' <summary>
    ''' Same lookup as Text1_TextChanged, over file 2 with six fields per record.
    ''' </summary>
    Private Sub txt35_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txt35.TextChanged
        m1 = ""
        m2 = ""
        m3 = ""
        m4 = ""
        m5 = ""

        Dim st As Short
        Dim dd As Object
        dd = txt35.Text
        st = FreeFile
        FileOpen(st, tmasir2.Text, OpenMode.Input)

        Do While EOF(st) <> True
            Input(st, m1)
            Input(st, m2)
            Input(st, m3)
            Input(st, m4)
            Input(st, m5)
            Input(st, m6)
           
            If dd = m1 Then
                Command88.Enabled = False
                Command333.Enabled = True
                Command999.Enabled = True
                txt35.Text = m1
                txt31.Text = m2
                txt32.Text = m3
                txt33.Text = m4
                txt34.Text = m5
                Text2.Text = m6
            End If

        Loop
        FileClose()
    End Sub
	
    Private Sub txt35_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles txt35.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        Command88.Enabled = True
        Command333.Enabled = False
        Command999.Enabled = False
    End Sub
	
    Private Sub Command1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Command1.Click
        Command10.Enabled = False
        ' The ratio bound is checked before the error handler is set. Text that Val cannot read
        ' gives 0, passes this check and then fails the positivity checks below.
        If Val(txt3.Text) > 3 Then
            If main.ttt1.Text = "English" Then
                MsgBox("Please Select (R2/R1)<3", MsgBoxStyle.Critical, "Error")
            Else
                MsgBox("را کمتر از 3 انتخاب کنيد  R2/R1 نسبت", MsgBoxStyle.Critical, "خطا")
            End If
            Exit Sub
        End If

        Dim intxt As String
        ' From here a runtime error jumps to the message at step1, as do non-positive inputs.
        On Error GoTo step1
        If Val(txt1.Text) <= 0 Then GoTo step1
        If Val(txt2.Text) <= 0 Then GoTo step1
        If Val(txt3.Text) <= 0 Then GoTo step1

        del = txt2.Text
        R1 = Val(txt1.Text)
        R2 = Val(txt3.Text) * R1
        N = Val(txt3.Text)
        ' Splits the total angle so that del2 divided by del1 equals N. For example, del = 30 and
        ' N = 2 give del2 = 20 and del1 = 10.
        del2 = N * del / (1 + N)
        del1 = del - del2
        ' Converts degrees to radians, with 3.1415926 standing for pi.
        delr = del * 3.1415926 / 180
        del1r = del1 * 3.1415926 / 180
        del2r = del2 * 3.1415926 / 180
        ' With txt1 = 100, txt2 = 30 and txt3 = 2, so R1 = 100 and R2 = 200, t1 = (13.397 + 6.031)
        ' / 0.5 ≈ 38.856 and t2 = (26.795 − 1.519) / 0.5 ≈ 50.551.
        t1 = (R1 * (1 - Cos(delr)) + (R2 - R1) * (1 - Cos(del2r))) / Sin(delr)
        t2 = (R2 * (1 - Cos(delr)) - (R2 - R1) * (1 - Cos(del1r))) / Sin(delr)
        ' Each length is radius times angle in radians: with the same inputs l1 ≈ 17.453 and l2 ≈
        ' 69.813. The half-angle tangents give t11 ≈ 8.749 and t22 ≈ 35.265.
        l1 = R1 * del1r
        l2 = R2 * del2r
        t11 = R1 * Tan(del1r / 2)
        t22 = R2 * Tan(del2r / 2)
        ' Rounding comes after every formula so that no rounded value feeds another. Math.Round
        ' sends midpoints to the even digit.
        t1 = Round(t1, 3)
        t2 = Round(t2, 3)
        l1 = Round(l1, 3)
        l2 = Round(l2, 3)
        t11 = Round(t11, 3)
        t22 = Round(t22, 3)
        List1.Items.Clear()
        ' Unchecked shows the short list, including the ratio. Checked drops the ratio and adds
        ' both arc lengths and both half-angle tangents.
        If chk1.CheckState = 0 Then
            List1.Items.Add("Name=  " & Text1.Text)
            List1.Items.Add("R1=Rmin=  " & R1)
            List1.Items.Add("R2=  " & R2)
            List1.Items.Add("R2/R1=  " & Round(R2 / R1, 2))
            List1.Items.Add("Delta(degree)=  " & del)
            List1.Items.Add("Delta1(degree)=  " & del1)
            List1.Items.Add("Delta2(degree)=  " & del2)
            List1.Items.Add("T1=  " & t1)
            List1.Items.Add("T2=  " & t2)
            Command10.Enabled = True
        Else
            List1.Items.Add("Name=  " & Text1.Text)
            List1.Items.Add("R1=Rmin=  " & R1)
            List1.Items.Add("R2=  " & R2)
            List1.Items.Add("Delta(degree)=  " & del)
            List1.Items.Add("Delta1=  " & del1)
            List1.Items.Add("Delta2=  " & del2)
            List1.Items.Add("T1=  " & t1)
            List1.Items.Add("T2=  " & t2)
            List1.Items.Add("L1=  " & l1)
            List1.Items.Add("L2=  " & l2)
            List1.Items.Add("t1=  " & t11)
            List1.Items.Add("t2=  " & t22)
            Command10.Enabled = True
        End If
        GoTo step2
' Reached on bad input or a runtime error. It exits before drawing and leaves Command10 off.
step1:   If main.ttt1.Text = "English" Then
            intxt = CStr(MsgBox(" Please Enter Correct Data", MsgBoxStyle.Critical, "Error"))
        Else
            intxt = CStr(MsgBox(" لطفا مقادير خواسته شده را درست وارد کنيد", MsgBoxStyle.Critical, "خطا"))
        End If
        Exit Sub

step2:
        ' Drawing happens only after a successful calculation.
        If chdraw.Checked = True Then
            draw_curve1()
        End If
    End Sub

End Class
