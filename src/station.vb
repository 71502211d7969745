Public Class station
    Dim MenuStrip As ContextMenuStrip

    Public Sub New()
        InitializeComponent()
        ' The form opens as an MDI child of main, and main is shown so that the parent window is
        ' visible when this form is created.
        MdiParent = main
        main.Show()
    End Sub

    Private Sub station_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Pressing Enter triggers Button2, which runs the save routine button_cc22.
        AcceptButton = Button2
        DG1.ScrollBars = ScrollBars.Vertical
        ' Both data file paths come from the text of masirs.masir1, with a different suffix for
        ' each file.
        tmasir1.Text = masirs.masir1.Text + "_vol1.dat"
        tmasir2.Text = masirs.masir1.Text + "_vol2.dat"
        Dim i As Integer
        Dim t1 As String = ""
        Dim t2 As String = ""
        Dim t3 As String = ""
        Dim t4 As String = ""
        i = FreeFile()
        ' Opening in Append mode creates the file if it is missing, so the Input open below does
        ' not fail on first use; the argumentless FileClose closes every open file.
        FileOpen(i, tmasir1.Text, OpenMode.Append)
        FileClose()
        FileOpen(i, tmasir2.Text, OpenMode.Append)
        FileClose()
        i = FreeFile()
        FileOpen(i, Me.tmasir1.Text, OpenMode.Input)
        Dim ii As Integer
        ii = 1
        ' Each record is four fields. RowCount is set to ii + 1 so one blank row stays after the
        ' loaded rows; for example, two records leave RowCount at 3 and LblN at 2.
        Do While EOF(i) = False
            DG1.RowCount = ii + 1
            Input(i, t1)
            Input(i, t2)
            Input(i, t3)
            Input(i, t4)

            DG1.Rows(ii - 1).Cells(0).Value = t1
            DG1.Rows(ii - 1).Cells(1).Value = t2
            DG1.Rows(ii - 1).Cells(2).Value = t3
            DG1.Rows(ii - 1).Cells(3).Value = t4

            ii = ii + 1
        Loop
        FileClose()

        LblN.Text = ii - 1
        ' Only four columns exist. Columns 2 and 3 hold the third and fourth fields of each record
        ' hidden from the user, so button_cc22 can write them back unchanged.
        DG1.ColumnCount = 4
        DG1.Columns(2).Visible = False
        DG1.Columns(3).Visible = False
        DG1.Columns(0).SortMode = DataGridViewColumnSortMode.NotSortable
        DG1.Columns(1).SortMode = DataGridViewColumnSortMode.NotSortable

        DG1.Columns(0).HeaderCell.Value = "Station Name"
        DG1.Columns(1).HeaderCell.Value = "kilometre (ch.)"
        DG1.Columns(0).Width = 80
        DG1.Columns(1).Width = 120
        DG1.RowHeadersWidth = 60
        Call add_R_menu()
    End Sub

    Private Sub DG1_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DG1.CellDoubleClick
        ' Double-clicking a name cell inserts one empty row above the current row.
        If DG1.CurrentCell.ColumnIndex = 0 Then
            DG1.Rows.Insert(DG1.CurrentCell.RowIndex, 1)
        End If

    End Sub

    ''' <summary>
    ''' The edited cell is checked only against rows above it. A duplicate is blanked, a message is
    ''' shown, and the handler returns.
    ''' </summary>
    Private Sub DG1_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DG1.CellEndEdit
        Dim tmp1, tmp2 As String
        Dim tmp3, tmp4, tmp5, tmp6 As Single
        tmp4 = Val(DG1.CurrentCell.ColumnIndex)
        tmp6 = Val(DG1.CurrentCell.RowIndex)
        tmp1 = DG1.Rows(tmp6).Cells(0).Value
        tmp3 = Val(DG1.Rows(tmp6).Cells(1).Value)
        If tmp4 = 0 Then
            ' For row 0 the loop does not run, so the first row is never rejected.
            For tmp5 = 0 To tmp6 - 1
                tmp2 = DG1.Rows(tmp5).Cells(0).Value
                If tmp1 = tmp2 Then
                    DG1.Rows(tmp6).Cells(0).Value = ""
                    MsgBox("نام تکرای برای مقاطع مجاز نمیباشد")
                    Exit Sub
                End If
            Next
        End If

        If tmp4 = 1 Then
            ' The kilometre cell is rewritten as its Val number, so "12abc" becomes 12 and
            ' non-numeric text becomes 0.
            DG1.Rows(tmp6).Cells(1).Value = Val(DG1.Rows(tmp6).Cells(1).Value)
            For tmp5 = 0 To tmp6 - 1
                tmp2 = Val(DG1.Rows(tmp5).Cells(1).Value)
                ' The tmp3 <> 0 test lets any number of rows keep a zero or empty kilometre
                ' without being reported as duplicates.
                If tmp3 = tmp2 And tmp3 <> 0 Then
                    DG1.Rows(tmp6).Cells(1).Value = ""
                    MsgBox("کیلومتراژ تکراری مجاز نمیباشد")
                    Exit Sub
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Row headers are renumbered from 1, leaving out the last row. Name and kilometre cells are
    ''' then striped in pairs.
    ''' </summary>
    Private Sub DG1_RowsAdded(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowsAddedEventArgs) Handles DG1.RowsAdded
        Dim rowIndex, i As Integer
        For rowIndex = 1 To DG1.RowCount - 1
            DG1.Rows(rowIndex - 1).HeaderCell.Value = CStr(rowIndex)
        Next
        ' Stepping by 2 from 1 colours rows i and i - 1 together. With RowCount 5, rows 1 and 3
        ' become yellow, rows 0 and 2 white, and row 4 is left as it was.
        For i = 1 To DG1.RowCount - 1 Step 2
            DG1.Rows(i).Cells(0).Style.BackColor = Color.LightYellow
            DG1.Rows(i - 1).Cells(0).Style.BackColor = Color.White
            DG1.Rows(i).Cells(1).Style.BackColor = Color.LightYellow
            DG1.Rows(i - 1).Cells(1).Style.BackColor = Color.White
        Next
    End Sub

    ''' <summary>
    ''' Removal uses the same numbering and striping as RowsAdded, so numbers close the gap after a
    ''' delete.
    ''' </summary>
    Private Sub DG1_RowsRemoved(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowsRemovedEventArgs) Handles DG1.RowsRemoved
        Dim rowIndex, i As Integer
        For rowIndex = 1 To DG1.RowCount - 1
            DG1.Rows(rowIndex - 1).HeaderCell.Value = CStr(rowIndex)
        Next
        For i = 1 To DG1.RowCount - 1 Step 2
            DG1.Rows(i).Cells(0).Style.BackColor = Color.LightYellow
            DG1.Rows(i - 1).Cells(0).Style.BackColor = Color.White
            DG1.Rows(i).Cells(1).Style.BackColor = Color.LightYellow
            DG1.Rows(i - 1).Cells(1).Style.BackColor = Color.White
        Next
    End Sub

    Private Sub GroupBox1_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles GroupBox1.Enter

    End Sub

    Private Sub Button1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.Click
        stationu.ShowDialog()
    End Sub

    Private Sub Button2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button2.Click

        button_cc22()


    End Sub

    ''' <summary>
    ''' Saves the grid and rebuilds the second file so it keeps one record per station in the same
    ''' order as the first file, then closes the form.
    ''' </summary>
    Public Sub button_cc22()
        ' Sorting by kilometre goes through DG1_SortCompare, so numeric values sort by value
        ' rather than as text.
        DG1.Sort(DG1.Columns(1), System.ComponentModel.ListSortDirection.Ascending)

        Dim i, j As Integer
        Dim tempstring(0 To 200), tstation2, temp1, temp2, temp3, temp4 As String
        Dim tempstringtabla(0 To 200), temp_strTabl, temp_status, temp_tabl1, temp_tabl2, temp_tabl3, temp_tabl4 As String
        temp_strTabl = ""
        temp_status = ""
        temp_tabl1 = ""
        temp_tabl2 = ""
        temp_tabl3 = ""
        temp_tabl4 = ""
        temp1 = ""
        temp2 = ""
        temp3 = ""
        temp4 = ""
        ' RowCount - 2 skips the trailing blank row. Any unnamed station stops the save before
        ' either file is touched.
        For j = 0 To DG1.RowCount - 2
            If CStr(DG1.Rows(j).Cells(0).Value) = "" Then
                MsgBox("لطفا تمامی ایستگاه های معرفی شده را نام گذاری کنید")
                Exit Sub
            End If
        Next

        ' Setting Archive replaces the Hidden attribute this method applies at the end, before the
        ' file is deleted and written again.
        SetAttr(Me.tmasir1.Text, FileAttribute.Archive)
        Kill(Me.tmasir1.Text)
        i = FreeFile()
        FileOpen(i, Me.tmasir1.Text, OpenMode.Append)
        For j = 0 To DG1.RowCount - 2
            ' The kilometre and both hidden columns are written as numbers. The name is written as
            ' stored in the cell.
            WriteLine(i, DG1.Rows(j).Cells(0).Value, Val(Val(DG1.Rows(j).Cells(1).Value)), Val(DG1.Rows(j).Cells(2).Value), Val(DG1.Rows(j).Cells(3).Value))
        Next
        FileClose(i)

        ' For each station in the first file, the second file is scanned from the top for a record
        ' whose first field equals the station name. For example, with stations A and B and a
        ' second file holding only B, the new file gets an empty A record and then B's record.
        FileOpen(1, Me.tmasir1.Text, OpenMode.Input)
        ' The rebuilt data is written to a temporary file named from the second file's path, which
        ' later replaces it.
        FileOpen(3, Me.tmasir2.Text + "sytalin2.jpg", OpenMode.Append)
        While Not EOF(1)
            Input(1, temp1)
            Input(1, temp2)
            Input(1, temp3)
            Input(1, temp4)

            tstation2 = temp1
            FileOpen(2, Me.tmasir2.Text, OpenMode.Input)
            Do While Not EOF(2)
                Input(2, temp_strTabl)
                Input(2, temp_status)
                Input(2, temp_tabl1)
                Input(2, temp_tabl2)
                Input(2, temp_tabl3)
                Input(2, temp_tabl4)

                ' A record in the second file is six fields followed by 200 strings. Index 0 of
                ' tempstring is never used.
                For i = 1 To 200

                    Input(2, tempstring(i))

                Next

                If temp_strTabl = tstation2 Then

                    WriteLine(3, temp_strTabl, temp_status, temp_tabl1, temp_tabl2, temp_tabl3, temp_tabl4)
                    For i = 1 To 200
                        WriteLine(3, tempstring(i))

                    Next
                    ' On a match the record is copied, and Continue While moves to the next
                    ' station, skipping the blank record below.
                    FileClose(2)
                    Continue While
                End If
            Loop

            ' A station with no match gets an empty record of the same shape.
            WriteLine(3, temp1, "", "", "", "", "")
            For i = 1 To 200
                WriteLine(3, "")
            Next
            FileClose(2)
        End While
        FileClose(1)
        FileClose(2)
        FileClose(3)
        SetAttr(Me.tmasir2.Text, FileAttribute.Archive)
        SetAttr(Me.tmasir2.Text + "sytalin2.jpg", FileAttribute.Archive)
        ' The old second file is deleted, and the temporary file takes its name.
        Kill(Me.tmasir2.Text)
        Rename(Me.tmasir2.Text + "sytalin2.jpg", Me.tmasir2.Text)
        ' projectelev.ErtEfaeProjE runs only after both files are written and closed.
        projectelev.ErtEfaeProjE()
        Me.Close()
        ' The files are marked hidden after the form is closed.
        SetAttr(Me.tmasir2.Text, FileAttribute.Hidden)
        SetAttr(Me.tmasir1.Text, FileAttribute.Hidden)
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub Button3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button3.Click
        Me.Close()
    End Sub

    Private Sub Button4_Click_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button4.Click
        Dim msgboxx As String
        ' The prompt language follows the text of main.ttt1.
        If main.ttt1.Text = "English" Then
            msgboxx = MsgBox("Are you sure you want to delete All data?", MsgBoxStyle.YesNo, "Notice")
        Else
            msgboxx = MsgBox("آیا مطمئنید که قصد حذف همه داده را دارید؟", MsgBoxStyle.YesNo, "توجه")
        End If
        ' The MsgBox result is stored in a String, and both sides of the test go through string
        ' conversion, so Yes matches CStr(vbYes).
        If msgboxx = CStr(vbYes) Then
        Else
            Exit Sub
        End If

        ' Only the grid is cleared. The files change only when the user saves.
        DG1.Rows.Clear()


    End Sub

    ''' <summary>
    ''' The menu is rebuilt on every opening, so items do not accumulate across right-clicks.
    ''' </summary>
    Sub cms_Opening(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)
        MenuStrip.Items.Clear()
        MenuStrip.Items.Add("Insert", Nothing, AddressOf windowNewMenuinsert_Click)
        MenuStrip.Items.Add("Delete", Nothing, AddressOf windowNewMenudelete_Click)
        MenuStrip.Items.Add("-")
        MenuStrip.Items.Add("Select All", Nothing, AddressOf windowNewMenuall_Click)
        MenuStrip.Items.Add("Copy", Nothing, AddressOf windowNewMenucopy_Click)
        e.Cancel = False
    End Sub

    Sub windowNewMenuinsert_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim tmp1 As Integer
        tmp1 = DG1.CurrentCell.RowIndex
        DG1.Rows.Insert(tmp1, 1)


    End Sub

    Sub windowNewMenudelete_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Only the first selected row is removed, and never the trailing blank row.
        If DG1.SelectedRows.Count > 0 AndAlso DG1.SelectedRows(0).Index <> DG1.Rows.Count - 1 Then
            DG1.Rows.RemoveAt(DG1.SelectedRows(0).Index)
        End If
    End Sub

    Sub windowNewMenuall_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        DG1.SelectAll()
    End Sub

    Sub windowNewMenucopy_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Copied text includes header text.
        DG1.ClipboardCopyMode = DataGridViewClipboardCopyMode.EnableAlwaysIncludeHeaderText

        If DG1.GetCellCount(DataGridViewElementStates.Selected) > 0 Then
            ' An ExternalException from the clipboard is swallowed, and the copy is silently
            ' skipped.
            Try
                ' Add the selection to the clipboard. 
                Clipboard.Clear()
                Clipboard.SetDataObject( _
                    DG1.GetClipboardContent())
            Catch ex As System.Runtime.InteropServices.ExternalException

            End Try
        End If
    End Sub
    ''' <summary>
    ''' Called once from Load; cms_Opening fills the menu each time it opens.
    ''' </summary>
    Private Sub add_R_menu()
        MenuStrip = New ContextMenuStrip

        AddHandler MenuStrip.Opening, AddressOf cms_Opening

        DG1.ContextMenuStrip = MenuStrip
    End Sub

    Private Sub DG1_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DG1.CellContentClick

    End Sub

    ''' <summary>
    ''' When both values are numeric they are compared as Doubles. Otherwise Handled stays False and
    ''' the grid's default comparison applies. Parse errors are skipped by On Error Resume Next.
    ''' </summary>
    Private Sub DG1_SortCompare(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewSortCompareEventArgs) Handles DG1.SortCompare
        On Error Resume Next
        If IsNumeric(e.CellValue1) And IsNumeric(e.CellValue2) Then
            If Double.Parse(e.CellValue1) > Double.Parse(e.CellValue2) Then
                e.SortResult = 1
            ElseIf Double.Parse(e.CellValue1) < Double.Parse(e.CellValue2) Then
                e.SortResult = -1
            Else
                e.SortResult = 0
            End If
            e.Handled = True

        End If


    End Sub

End Class
