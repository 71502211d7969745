' Saves new records and edits existing ones for four record groups, each kept in a text file whose
' path sits in tmasir1 to tmasir4. A save handler appends one record to its group's file. An edit
' handler copies that file record by record into a temporary file, swaps in the form's values for
' every record whose first field matches the key box, and then puts the copy in the original's
' place. The reset handlers clear the inputs, enable Save and disable the edit buttons. All
' handlers share Text2 as the date field and the m1 to m10 fields as read buffers, and each reader
' must take exactly as many fields per record as its writer stores.
Partial Class Form5
    Inherits System.Windows.Forms.Form
    Private Sub Command2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command2.Click
        ' Text2 gets today's date before the name check, so it shows the date even when the save
        ' is refused.
        Text2.Text = Today
        If txt7.Text = "" Then
            ' The notice follows the language chosen on the main form, and the other branch shows
            ' the same notice in the other language.
            If main.ttt1.Text = "English" Then
                MsgBox("Please Select a Name For Saving", MsgBoxStyle.OkOnly, "Notice")
            Else
                MsgBox("براي ذخيره بايد يک نام انتخاب کنيد", MsgBoxStyle.OkOnly, "توجه")
            End If
        Else
            Dim ff As Short
            ff = FreeFile()
            ' Append mode adds the record at the end and leaves existing records untouched.
            FileOpen(ff, Me.tmasir1.Text, OpenMode.Append, OpenAccess.Default, OpenShare.Default, -1) ' FreeFile() gives an unused file number. 
            ' Each WriteLine call writes one quoted field on its own line, so a group 1 record is
            ' eight fields: the name, txt1 to txt6, then the date, which is the layout Command33
            ' reads back.
            WriteLine(ff, txt7.Text)
            WriteLine(ff, txt1.Text)
            WriteLine(ff, txt2.Text)
            WriteLine(ff, txt3.Text)
            WriteLine(ff, txt4.Text)
            WriteLine(ff, txt5.Text)
            WriteLine(ff, txt6.Text)
            WriteLine(ff, Me.Text2.Text)
            ' With no argument, FileClose closes every open file, including ff.
            FileClose()
            activation()
            ' The form is cleared after a successful save, ready for the next entry.
            Call Command22_Click(Command22, New System.EventArgs())
        End If
    End Sub
    Private Sub Command3_Click()

    End Sub
    Private Sub Command22_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command22.Click
        ' Only Save stays available after a reset, until something else enables the edit buttons
        ' again.
        Command2.Enabled = True
        Command33.Enabled = False
        Command99.Enabled = False
        ' Only these boxes are cleared, so txt3 to txt6 keep their text.
        txt7.Text = ""
        txt1.Text = ""
        txt2.Text = ""
        Text2.Text = ""
    End Sub
    Private Sub Command222_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command222.Click
        ' Group 2 reset: it enables that group's save button and disables its edit buttons.
        Command88.Enabled = True
        Command333.Enabled = False
        Command999.Enabled = False
        txt27.Text = ""
        txt21.Text = ""
        txt22.Text = ""
        txt23.Text = ""
        txt26.Text = ""
        Text2.Text = ""
    End Sub
    Private Sub Command2222_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command2222.Click
        ' Group 3 reset, in the same pattern as the other groups.
        Command888.Enabled = True
        Command3333.Enabled = False
        Command9999.Enabled = False
        txt38.Text = ""
        txt31.Text = ""
        txt32.Text = ""
        txt33.Text = ""
        txt34.Text = ""
        txt35.Text = ""
        Text2.Text = ""
    End Sub
    Private Sub Command22t_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command22t.Click
        ' Group 4 reset, in the same pattern as the other groups.
        Command2t.Enabled = True
        Command33t.Enabled = False
        Command99t.Enabled = False
        txt46.Text = ""
        txt41.Text = ""
        txt42.Text = ""
        txt43.Text = ""
        txt44.Text = ""
        txt45.Text = ""
        Text2.Text = ""
    End Sub
    Private Sub Command2t_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command2t.Click
        ' Group 4 save, like Command2 but with seven fields: txt46 as the key, txt41 to txt45, and
        ' then the date.
        Text2.Text = Today
        If txt46.Text = "" Then
            If main.ttt1.Text = "English" Then
                MsgBox("Please Select a Name For Saving", MsgBoxStyle.OkOnly, "Notice")
            Else
                MsgBox("براي ذخيره بايد يک نام انتخاب کنيد", MsgBoxStyle.OkOnly, "توجه")
            End If
        Else
            Dim ff As Short
            ff = FreeFile()
            FileOpen(ff, Me.tmasir4.Text, OpenMode.Append, OpenAccess.Default, OpenShare.Default, -1) ' FreeFile() gives an unused file number. 
            WriteLine(ff, txt46.Text)
            WriteLine(ff, txt41.Text)
            WriteLine(ff, txt42.Text)
            WriteLine(ff, txt43.Text)
            WriteLine(ff, txt44.Text)
            WriteLine(ff, txt45.Text)
            WriteLine(ff, Me.Text2.Text)
            FileClose()
            activation()
            Call Command22t_Click(Command22t, New System.EventArgs())
        End If
    End Sub
    Private Sub Command33_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command33.Click

        m1 = ""
        m2 = ""
        m3 = ""
        m4 = ""
        m5 = ""
        m6 = ""
        m7 = ""
        m8 = ""
        Dim ff As Short
        ff = FreeFile() ' FreeFile() gives an unused file number.
        FileOpen(ff, Me.tmasir1.Text, OpenMode.Input, OpenAccess.Default, OpenShare.Default, -1)
        ' The temporary file is the data path with "backup1.jpg" appended, opened on the fixed
        ' file number 2, and every record is written to it.
        FileOpen(2, Me.tmasir1.Text & "backup1.jpg", OpenMode.Output, OpenAccess.Default, OpenShare.Default, -1)
        ' Each pass reads one eight-field record. Input splits on both commas and line ends, so a
        ' record saved one field per line and a record copied as one comma-separated line read
        ' back the same way.
        While Not EOF(ff)
            Input(ff, m1)
            Input(ff, m2)
            Input(ff, m3)
            Input(ff, m4)
            Input(ff, m5)
            Input(ff, m6)
            Input(ff, m7)
            Input(ff, m8)
            ' For example, with records keyed "A" and "B" and txt7 = "B", record A is copied as it
            ' is and B is replaced by the form values. Every matching record is replaced, and if
            ' none matches the file is rewritten unchanged.
            If (txt7.Text = m1) Then
                WriteLine(2, txt7.Text)
                WriteLine(2, txt1.Text)
                WriteLine(2, txt2.Text)
                WriteLine(2, txt3.Text)
                WriteLine(2, txt4.Text)
                WriteLine(2, txt5.Text)
                WriteLine(2, txt6.Text)
                ' Text2 is written as it stands, because the edit does not reset it to today's
                ' date.
                WriteLine(2, Me.Text2.Text)
            Else
                ' Records that don't match are rewritten as one line of eight quoted,
                ' comma-separated fields.
                WriteLine(2, m1, m2, m3, m4, m5, m6, m7, m8)
            End If
        End While
        FileClose()
        FileClose(2)
        ' Kill comes after the closes, since Kill raises an error on a file that is still open.
        ' An opened project leaves the file hidden, and Kill skips hidden files.
        SetAttr(Me.tmasir1.Text, FileAttribute.Normal)
        Kill(Me.tmasir1.Text)
        ' The rebuilt copy takes the original file name, so later reads see the edited data.
        Rename(Me.tmasir1.Text & "backup1.jpg", Me.tmasir1.Text)
        ' The form is cleared after the edit, as it is after a save.
        Call Command22_Click(Command22, New System.EventArgs())
        FileClose()
        activation()
    End Sub
    Private Sub Command333_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command333.Click
        m1 = ""
        m2 = ""
        m3 = ""
        m4 = ""
        m5 = ""
        m6 = ""
        m7 = ""
        m8 = ""
        Dim ff As Short
        ff = FreeFile() ' FreeFile() gives an unused file number.
        FileOpen(ff, Me.tmasir2.Text, OpenMode.Input, OpenAccess.Default, OpenShare.Default, -1)
        ' Group 2 edit, the same as group 1 with txt27 as the key and eight fields, including
        ' txt24 and txt25.
        FileOpen(2, Me.tmasir2.Text & "backup1.jpg", OpenMode.Output, OpenAccess.Default, OpenShare.Default, -1)
        While Not EOF(ff)
            Input(ff, m1)
            Input(ff, m2)
            Input(ff, m3)
            Input(ff, m4)
            Input(ff, m5)
            Input(ff, m6)
            Input(ff, m7)
            Input(ff, m8)
            If (txt27.Text = m1) Then
                WriteLine(2, txt27.Text)
                WriteLine(2, txt21.Text)
                WriteLine(2, txt22.Text)
                WriteLine(2, txt23.Text)
                WriteLine(2, txt24.Text)
                WriteLine(2, txt25.Text)
                WriteLine(2, txt26.Text)
                WriteLine(2, Me.Text2.Text)
            Else
                WriteLine(2, m1, m2, m3, m4, m5, m6, m7, m8)
            End If
        End While
        FileClose()
        FileClose(2)
        ' An opened project leaves the file hidden, and Kill skips hidden files.
        SetAttr(Me.tmasir2.Text, FileAttribute.Normal)
        Kill(Me.tmasir2.Text)
        Rename(Me.tmasir2.Text & "backup1.jpg", Me.tmasir2.Text)
        Call Command222_Click(Command222, New System.EventArgs())
        FileClose()
        activation()
    End Sub
    Private Sub Command3333_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command3333.Click
        m1 = ""
        m2 = ""
        m3 = ""
        m4 = ""
        m5 = ""
        m6 = ""
        m7 = ""
        m8 = ""
        m9 = ""
        Dim ff As Short
        ff = FreeFile() ' FreeFile() gives an unused file number.
        FileOpen(ff, Me.tmasir3.Text, OpenMode.Input, OpenAccess.Default, OpenShare.Default, -1)
        FileOpen(2, Me.tmasir3.Text & "backup1.jpg", OpenMode.Output, OpenAccess.Default, OpenShare.Default, -1)
        ' Group 3 records have nine fields: txt38 as the key, txt31 to txt37, and then the date.
        While Not EOF(ff)
            Input(ff, m1)
            Input(ff, m2)
            Input(ff, m3)
            Input(ff, m4)
            Input(ff, m5)
            Input(ff, m6)
            Input(ff, m7)
            Input(ff, m8)
            Input(ff, m9)
            If (txt38.Text = m1) Then
                WriteLine(2, txt38.Text)
                WriteLine(2, txt31.Text)
                WriteLine(2, txt32.Text)
                WriteLine(2, txt33.Text)
                WriteLine(2, txt34.Text)
                WriteLine(2, txt35.Text)
                WriteLine(2, txt36.Text)
                WriteLine(2, txt37.Text)
                WriteLine(2, Me.Text2.Text)
            Else
                WriteLine(2, m1, m2, m3, m4, m5, m6, m7, m8, m9)
            End If
        End While
        FileClose()
        FileClose(2)
        ' An opened project leaves the file hidden, and Kill skips hidden files.
        SetAttr(Me.tmasir3.Text, FileAttribute.Normal)
        Kill(Me.tmasir3.Text)
        Rename(Me.tmasir3.Text & "backup1.jpg", Me.tmasir3.Text)
        Call Command2222_Click(Command2222, New System.EventArgs())
        FileClose()
        activation()
    End Sub
    Private Sub Command33t_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command33t.Click
        m1 = ""
        m2 = ""
        m3 = ""
        m4 = ""
        m5 = ""
        m6 = ""
        m7 = ""
        m8 = ""
        m9 = ""
        m10 = ""
        Dim ff As Short
        ff = FreeFile() ' FreeFile() gives an unused file number.
        FileOpen(ff, Me.tmasir4.Text, OpenMode.Input, OpenAccess.Default, OpenShare.Default, -1)
        FileOpen(2, Me.tmasir4.Text & "backup1.jpg", OpenMode.Output, OpenAccess.Default, OpenShare.Default, -1)
        ' Group 4 records have seven fields, which matches the layout Command2t writes.
        While Not EOF(ff)
            Input(ff, m1)
            Input(ff, m2)
            Input(ff, m3)
            Input(ff, m4)
            Input(ff, m5)
            Input(ff, m6)
            Input(ff, m7)
            If (txt46.Text = m1) Then
                WriteLine(2, txt46.Text)
                WriteLine(2, txt41.Text)
                WriteLine(2, txt42.Text)
                WriteLine(2, txt43.Text)
                WriteLine(2, txt44.Text)
                WriteLine(2, txt45.Text)
                WriteLine(2, Me.Text2.Text)
            Else
                WriteLine(2, m1, m2, m3, m4, m5, m6, m7)
            End If
        End While
        FileClose()
        FileClose(2)
        ' An opened project leaves the file hidden, and Kill skips hidden files.
        SetAttr(Me.tmasir4.Text, FileAttribute.Normal)
        Kill(Me.tmasir4.Text)
        Rename(Me.tmasir4.Text & "backup1.jpg", Me.tmasir4.Text)
        Call Command22t_Click(Command22t, New System.EventArgs())
        FileClose()
        activation()
    End Sub
    Private Sub Command4_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command4.Click
        ' Closing the form discards any unsaved input.
        Me.Close()
    End Sub
End Class
