''' <summary>
''' Adds a station entered on this form to the section data held by other forms. Button1 checks the
''' name and chainage against section's grid DG2, rewrites the section file from that grid, appends
''' a row to station's grid, then reloads section's grid and combo boxes from the file. If
''' section.CheckBox1 is checked, it also refills draw3's lists. It needs section.tmasir1 and
''' section.tmasir2 to hold file paths, and a file named tmasir2 plus "sytalin.jpg" to exist.
''' </summary>
Public Class station_add

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' A failing step jumps to err1, which shows its message and leaves the form open.
        On Error GoTo err1
        Dim ns As Single
        Dim i As Single
        Dim ssn, ssc, sss, ssg, sst As String
        ' DG2's last row is the empty new-row entry, so data rows run from 0 to RowCount - 2; with
        ' RowCount 4, ns is 2 and the loops check rows 0, 1 and 2.
        ns = Val(section.DG2.RowCount - 2)
        ssn = txtname.Text
        Dim tch As Single
        ' Text that cannot convert goes to err1, and a chainage of 0 is never checked for
        ' duplicates.
        tch = txtch.Text

        'بررسی وجود نام و کیلومتراژ تکرای
        For i = 0 To ns
            sst = section.DG2.Rows(i).Cells(0).Value
            ' Names are compared exactly, so a name that differs only in case or spacing passes.
            If ssn = sst Then
                MsgBox("نام تکرای برای مقاطع مجاز نمیباشد")
                Exit Sub
            End If
        Next
        For i = 0 To ns
            sst = Val(section.DG2.Rows(i).Cells(1).Value)
            If Val(tch) = sst And Val(tch) <> 0 Then
                MsgBox("کیلومتراژ تکراری مجاز نمیباشد")
                Exit Sub
            End If
        Next
        ' Changing the selection makes section save its open grid. Errors here are skipped,
        ' because with fewer than two stations the index set is out of range.
        On Error Resume Next
        If section.listname.SelectedIndex = 0 Then
            section.listname.SelectedIndex = 1
        Else
            section.listname.SelectedIndex = 0
        End If
        On Error GoTo err1

        'DG2
        SetAttr(section.tmasir2.Text, vbArchive)
        ' The section's record file is replaced by its "sytalin.jpg" copy, and that copy is
        ' written again further down, so both files exist afterwards.
        Kill(section.tmasir2.Text)
        Rename(section.tmasir2.Text & "sytalin.jpg", section.tmasir2.Text)

        'insert section to file
        Dim x As Integer = FreeFile()
        ' Attributes are set to archive before each deletion, and both files are hidden again once
        ' writing ends.
        SetAttr(section.tmasir1.Text, vbArchive)
        Kill(section.tmasir1.Text) 'delete file
        ' Append on the just-deleted path starts a new file; each grid row becomes one line of
        ' four quoted, comma-separated fields, and the numeric ones pass through Val, so
        ' non-numbers become 0.
        FileOpen(x, section.tmasir1.Text, OpenMode.Append)
        For i = 0 To section.DG2.RowCount - 2
            WriteLine(x, section.DG2.Rows(i).Cells(0).Value, CStr(Val(Val(section.DG2.Rows(i).Cells(1).Value))), CStr(Val(section.DG2.Rows(i).Cells(2).Value)), CStr(Val(section.DG2.Rows(i).Cells(3).Value)))
        Next i
        FileClose(x)
        SetAttr(section.tmasir1.Text, vbHidden)
        SetAttr(section.tmasir2.Text, vbHidden)

        'insert section to station panel
        station.Show()
        station.Width = 0
        station.DG1.Rows.Add(1)
        ' After Rows.Add, the new row sits just above the new-row entry, hence RowCount - 2.
        station.DG1.Rows(station.DG1.RowCount - 2).Cells(0).Value = txtname.Text
        station.DG1.Rows(station.DG1.RowCount - 2).Cells(1).Value = txtch.Text
        station.DG1.Rows(station.DG1.RowCount - 2).Cells(2).Value = txtge.Text
        station.DG1.Rows(station.DG1.RowCount - 2).Cells(3).Value = txtpe.Text
        station.button_cc22()

        'read file to Grid and ComboBoxes
        x = FreeFile() : ssn = "" : ssc = "" : sss = "" : ssg = ""
        section.DG2.Rows.Clear() : section.listname.Items.Clear() : section.comboname.Items.Clear() : section.comboch.Items.Clear()
        x = FreeFile()
        FileOpen(x, section.tmasir1.Text, OpenMode.Input)
        i = 1
        While Not EOF(x)
            ' Setting RowCount to i + 1 before filling row i - 1 keeps the spare new-row entry
            ' below the record.
            section.DG2.RowCount = i + 1
            Input(x, ssn)
            Input(x, ssc)
            Input(x, sss)
            Input(x, ssg)

            section.listname.Items.Add(ssn)
            section.comboname.Items.Add(ssn)
            ' Chainage shows as kilometres plus metres: for 12345.6, Int gives 12345, 12345 \ 1000
            ' = 12, and 12345.6 - 12000 = 345.6, so the item is "12+345.6".
            section.comboch.Items.Add(Int(Val(ssc)) \ 1000 & "+" & Val(ssc) - (Int(Val(ssc)) \ 1000) * 1000)
            section.DG2.Rows(i - 1).Cells(0).Value = ssn
            section.DG2.Rows(i - 1).Cells(1).Value = ssc
            section.DG2.Rows(i - 1).Cells(2).Value = sss
            section.DG2.Rows(i - 1).Cells(3).Value = ssg
            ' Column 4 starts as a copy of the third field.
            section.DG2.Rows(i - 1).Cells(4).Value = sss
            i = i + 1
        End While
        FileClose()
        ' i ends one past the last record read, so LblN holds the record count.
        section.LblN.Text = i - 1

        'Rename section file
        Dim fr(200) As String
        x = FreeFile()
        FileOpen(x, section.tmasir2.Text, OpenMode.Input)
        FileOpen(2, section.tmasir2.Text & "sytalin.jpg", OpenMode.Append)
        ' Each record is six fields followed by 200 single values, copied unchanged into the
        ' "sytalin.jpg" file.
        Do While Not EOF(x)
            Dim ff, ff1, ff2, ff3, ff4, ff5 As String
            Input(1, ff) : Input(1, ff1) : Input(1, ff2) : Input(1, ff3) : Input(1, ff4) : Input(1, ff5)
            For i = 1 To 200
                Input(1, fr(i))
            Next
            WriteLine(2, ff, ff1, ff2, ff3, ff4, ff5)
            For i = 1 To 200
                WriteLine(2, fr(i))
            Next
        Loop
        FileClose(x)
        FileClose(2)
        ' Index 0 is selected only when records exist.
        If Val(section.LblN.Text) <> 0 Then
            section.comboname.SelectedIndex = 0
        End If


        'stname.Items stch.Items
        If section.CheckBox1.Checked = True Then
            ' draw3's lists are refilled from the same file in the same kilometre-plus-metre
            ' format.
            x = FreeFile()
            draw3.stname.Items.Clear()
            draw3.stch.Items.Clear()
            FileOpen(x, section.tmasir1.Text, OpenMode.Input)
            Do While Not EOF(x)
                Input(x, ssn)
                Input(x, ssc)
                Input(x, sss)
                Input(x, ssg)
                draw3.stname.Items.Add(ssn)
                draw3.stch.Items.Add(Int(Val(ssc)) \ 1000 & "+" & Val(ssc) - (Int(Val(ssc)) \ 1000) * 1000)
            Loop
            FileClose()
            If Val(section.LblN.Text) <> 0 Then
                draw3.stname.SelectedIndex = 0
            End If
        End If

        Me.Close()
        Exit Sub
err1:
        ' FileClose with no number closes every open file, so an error midway leaves none held.
        FileClose()
        MsgBox(Err.Description)
    End Sub

    Private Sub station_add_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Enter runs the add and Escape closes the form.
        Me.AcceptButton = Button1
        Me.CancelButton = Button2
    End Sub
End Class
