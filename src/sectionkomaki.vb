''' <summary>
''' The form loads section records from two data files whose paths are built from masirs.masir1 plus
''' a suffix, and lets the user view and save one section at a time. On load, four fields per record
''' of the first file fill DG2 and the combo list in the same order. Choosing a name searches the
''' second file for a record whose first field matches that name. Its fields fill tType, TxtR and
''' columns 4 to 6 of DG2, and its 200 values fill DG1. Button2 then rewrites the second file with
''' DG2's values. The load handler must run first, because it sets the paths the other handlers use.
''' </summary>
Public Class sectionkomaki

    Private Sub sectionkomaki_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        tmasir1.Text = masirs.masir1.Text & "_vol1.dat"
        tmasir2.Text = masirs.masir1.Text & "_vol2.dat"

        Dim a, b, c, d As String
        Dim i As Integer = 1
        Dim t As Integer = FreeFile()
        ' Opening each file in Append mode and closing it at once creates an empty file if none
        ' exists, so the Input reads here and in the other handlers do not fail on a first run.
        FileOpen(t, tmasir1.Text, OpenMode.Append) : FileClose()
        FileOpen(t, tmasir2.Text, OpenMode.Append) : FileClose()
        a = ""
        b = ""
        c = ""
        d = ""

        DG2.ColumnCount = 17

        DG2.Columns.Item(7).HeaderCell.Value = "L_CL"
        DG2.Columns.Item(8).HeaderCell.Value = "L_FL"
        DG2.Columns.Item(9).HeaderCell.Value = "L_CR"
        DG2.Columns.Item(10).HeaderCell.Value = "L_FR"
        DG2.Columns.Item(11).HeaderCell.Value = "R_CL"
        DG2.Columns.Item(12).HeaderCell.Value = "R_FL"
        DG2.Columns.Item(13).HeaderCell.Value = "R_CR"
        DG2.Columns.Item(14).HeaderCell.Value = "R_FR"
        DG2.Columns.Item(15).HeaderCell.Value = "Type_L"
        DG2.Columns.Item(16).HeaderCell.Value = "Typr_R"

        t = FreeFile()
        FileOpen(t, tmasir1.Text, OpenMode.Input)
        While Not EOF(t)
            ' The grid grows one row per record, and record i goes to row i-1, so a name's index
            ' in the combo equals its DG2 row.
            DG2.RowCount = i + 1
            Input(t, a)
            Input(t, b)
            Input(t, c)
            Input(t, d)
            comboname.Items.Add(a)
            DG2.Rows(i - 1).Cells(0).Value = a
            DG2.Rows(i - 1).Cells(1).Value = b
            DG2.Rows(i - 1).Cells(2).Value = c
            DG2.Rows(i - 1).Cells(3).Value = d
            i = i + 1
        End While
        FileClose()
        ' After the loop, i is one past the last record, so reading three records leaves i at 4
        ' and shows 3.
        LblN.Text = i - 1
        ' There is one column for each position in a group of four stored values.
        DG1.ColumnCount = 4
        DG1.RowCount = 51
        DG1.AllowUserToAddRows = False
        DG2.AllowUserToAddRows = False
    End Sub

    Private Sub comboname_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles comboname.SelectedIndexChanged
        Dim B(200) As String
        Dim x1, x2, x3, x4, x5, x6, x7, x8 As String
        Dim i As Integer
        Dim tNumber, tNumber1 As String

        x1 = "" : x2 = "" : x3 = "" : x4 = "" : x5 = "" : x6 = ""
        ' A station without a record is shown as a blank one, not with the previous station's.
        tType.Text = "" : TxtR.Text = 0 : DG1.Rows.Clear() : DG1.RowCount = 51
        i = FreeFile()
        FileOpen(i, tmasir2.Text, OpenMode.Input)
        ' A record is six fields followed by 200 values. A skipped record is still read in full,
        ' so the next Input starts on the next record's first field.
        While Not EOF(i)
            Input(i, x1)
            Input(i, x2)
            Input(i, x3)
            Input(i, x4)
            Input(i, x5)
            Input(i, x6)
            For tt = 1 To 200
                Input(i, B(tt))
            Next
            tNumber = comboname.Text
            If tNumber = x1 Then
                tType.Text = x2
                ' The combo index is a valid DG2 row because both were filled from the same file
                ' in the same order.
                DG2.Rows(comboname.SelectedIndex).Cells(4).Value = x3
                DG2.Rows(comboname.SelectedIndex).Cells(5).Value = x4
                DG2.Rows(comboname.SelectedIndex).Cells(6).Value = x5
                TxtR.Text = Val(x6)

                ' From here on, i counts DG1 rows. The file is closed later by FileClose with no
                ' argument, which closes every open file.
                i = 1
                ' Each column takes every fourth value, 50 in all (1, 5, …, 197).
                For j = 1 To 200 Step 4
                    DG1.Rows(i - 1).Cells(0).Value = B(j)
                    i = i + 1
                Next

                i = 1
                For j = 2 To 200 Step 4
                    DG1.Rows(i - 1).Cells(1).Value = B(j)
                    i = i + 1
                Next

                i = 1
                For j = 3 To 200 Step 4
                    DG1.Rows(i - 1).Cells(2).Value = B(j)
                    i = i + 1
                Next

                i = 1
                For j = 4 To 200 Step 4
                    DG1.Rows(i - 1).Cells(3).Value = B(j)
                    i = i + 1
                Next

                ' The search stops at the first record that matches, so any later record with the
                ' same name is never shown.
                Exit While
            End If
        End While
        FileClose()
    End Sub


    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim B(200) As String
        Dim x1, x2, x3, x4, x5, x6, x7, x8 As String
        Dim i, T1 As Integer
        Dim tNumber, tNumber1 As String

        x1 = "" : x2 = "" : x3 = "" : x4 = "" : x5 = "" : x6 = ""
        i = FreeFile()

        FileOpen(i, tmasir2.Text, OpenMode.Input)
        ' Every record is copied into a new file named after the second file plus a suffix, and
        ' this new file then replaces the original.
        FileOpen(3, tmasir2.Text & "sample1.jpg", OpenMode.Append)


        T1 = 0
        Do While Not EOF(i)
            Input(i, x1)
            Input(i, x2)
            Input(i, x3)
            Input(i, x4)
            Input(i, x5)
            Input(i, x6)
            For tt = 1 To 200
                Input(i, B(tt))
            Next
            ' Row T1 is taken as the same record as the T1-th record of the second file, so both
            ' files must list sections in the same order. Only the three grid values are replaced,
            ' and only where the row holds them: a section never selected keeps its stored ones.
            ' The other fields and the 200 figures are copied unchanged.
            WriteLine(3, x1, x2, CStr(If(DG2.Rows(T1).Cells(4).Value, x3)), CStr(If(DG2.Rows(T1).Cells(5).Value, x4)), CStr(If(DG2.Rows(T1).Cells(6).Value, x5)), x6)
            T1 = T1 + 1
            For j = 1 To 200
                ' Each value is written on its own line, in the same order the Input calls read it
                ' back.
                WriteLine(3, B(j))
            Next
        Loop
        FileClose(i)
        FileClose(3)
        ' Setting only the Archive attribute clears the Hidden flag left by a previous save before
        ' Kill deletes the original. The copy then takes the original path and is hidden again.
        SetAttr(tmasir2.Text, FileAttribute.Archive)
        Kill(tmasir2.Text)
        Rename(tmasir2.Text & "sample1.jpg", tmasir2.Text)
        SetAttr(tmasir2.Text, FileAttribute.Hidden)

    End Sub

    Private Sub DG2_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DG2.CellContentClick

    End Sub
End Class
