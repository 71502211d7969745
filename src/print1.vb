''' <summary>
''' Results tables. DomainUpDown1 picks the table, set by the callers after Show: item 0 the input
''' data (the stations of _vol1.dat with their type from _vol2.dat), item 1 the output data (the
''' earthwork volume table that totalvolume computes). Button1 shows a print preview of the table.
''' </summary>
Public Class print1
    ''' <summary>The next grid row to print, carried from one printed page to the next.</summary>
    Dim printRow As Integer

    Public Sub New()
        InitializeComponent()
        Me.MdiParent = main
        main.Show()
    End Sub

    Private Sub DomainUpDown1_SelectedItemChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DomainUpDown1.SelectedItemChanged
        DG1.Rows.Clear()
        DG1.Columns.Clear()
        If DomainUpDown1.SelectedIndex = 0 Then
            input_table()
        ElseIf DomainUpDown1.SelectedIndex = 1 Then
            output_table()
        End If
    End Sub

    ''' <summary>
    ''' One row per station of _vol1.dat (name, chainage, ground level, project level). The type is
    ''' the second field of the record at the same position in _vol2.dat, whose records carry 206
    ''' fields.
    ''' </summary>
    Private Sub input_table()
        Dim nam, ch, zamin, proje, tip, rest As String
        Dim ff, r, j As Integer
        DG1.ColumnCount = 5
        DG1.Columns(0).HeaderText = "نام ایستگاه"
        DG1.Columns(1).HeaderText = "کیلومتراژ"
        DG1.Columns(2).HeaderText = "ارتفاع زمین طبیعی"
        DG1.Columns(3).HeaderText = "ارتفاع خط پروژه"
        DG1.Columns(4).HeaderText = "تیپ"
        nam = ""
        ch = ""
        zamin = ""
        proje = ""
        tip = ""
        rest = ""
        ff = FreeFile()
        FileOpen(ff, masirs.masir1.Text + "_vol1.dat", OpenMode.Input)
        Do While Not EOF(ff)
            Input(ff, nam)
            Input(ff, ch)
            Input(ff, zamin)
            Input(ff, proje)
            ' Kilometres and metres, as totalvolume shows them: 1250 gives "1 + 250".
            DG1.Rows.Add(nam, Int(Val(ch)) \ 1000 & " + " & Val(ch) - (Int(Val(ch)) \ 1000) * 1000, zamin, proje)
        Loop
        FileClose(ff)
        FileOpen(ff, masirs.masir1.Text + "_vol2.dat", OpenMode.Input)
        r = 0
        Do While Not EOF(ff) And r < DG1.RowCount
            Input(ff, nam)
            Input(ff, tip)
            For j = 1 To 204
                Input(ff, rest)
            Next
            DG1.Rows(r).Cells(4).Value = tip
            r = r + 1
        Loop
        FileClose(ff)
    End Sub

    ''' <summary>
    ''' Copies the table of totalvolume, which computes it when it loads. totalvolume is closed
    ''' again unless it was already open.
    ''' </summary>
    Private Sub output_table()
        Dim c, r, n As Integer
        Dim wasOpen As Boolean = totalvolume.Visible
        totalvolume.Show()
        DG1.ColumnCount = totalvolume.DG1.ColumnCount
        For c = 0 To DG1.ColumnCount - 1
            DG1.Columns(c).HeaderText = totalvolume.DG1.Columns(c).HeaderText
            DG1.Columns(c).Visible = totalvolume.DG1.Columns(c).Visible
            DG1.Columns(c).SortMode = DataGridViewColumnSortMode.NotSortable
        Next
        For r = 0 To totalvolume.DG1.RowCount - 1
            If Not totalvolume.DG1.Rows(r).IsNewRow Then
                n = DG1.Rows.Add()
                DG1.Rows(n).HeaderCell.Value = totalvolume.DG1.Rows(r).HeaderCell.Value
                For c = 0 To DG1.ColumnCount - 1
                    DG1.Rows(n).Cells(c).Value = totalvolume.DG1.Rows(r).Cells(c).Value
                Next
            End If
        Next
        If Not wasOpen Then totalvolume.Close()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        PrintDocument1.DefaultPageSettings.Landscape = DG1.ColumnCount > 5
        PrintPreviewDialog1.ShowDialog()
    End Sub

    Private Sub PrintDocument1_BeginPrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles PrintDocument1.BeginPrint
        printRow = 0
    End Sub

    ''' <summary>
    ''' Draws the visible columns, scaled down to the page width when wider, under a header row on
    ''' every page, and asks for another page while rows remain.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        Dim total, k, x, y, h, w As Single
        Dim col As DataGridViewColumn
        For Each col In DG1.Columns
            If col.Visible Then total = total + col.Width
        Next
        k = 1
        If total > e.MarginBounds.Width Then k = e.MarginBounds.Width / total
        h = DG1.Font.GetHeight(e.Graphics) + 6
        y = e.MarginBounds.Top
        x = e.MarginBounds.Left
        For Each col In DG1.Columns
            If col.Visible Then
                w = col.Width * k
                e.Graphics.DrawRectangle(Pens.Black, x, y, w, h)
                e.Graphics.DrawString(col.HeaderText, DG1.Font, Brushes.Black, New RectangleF(x + 2, y + 3, w - 4, h - 6))
                x = x + w
            End If
        Next
        y = y + h
        Do While printRow < DG1.RowCount And y + h <= e.MarginBounds.Bottom
            x = e.MarginBounds.Left
            For Each col In DG1.Columns
                If col.Visible Then
                    w = col.Width * k
                    e.Graphics.DrawRectangle(Pens.Black, x, y, w, h)
                    e.Graphics.DrawString(CStr(DG1.Rows(printRow).Cells(col.Index).Value), DG1.Font, Brushes.Black, New RectangleF(x + 2, y + 3, w - 4, h - 6))
                    x = x + w
                End If
            Next
            y = y + h
            printRow = printRow + 1
        Loop
        e.HasMorePages = printRow < DG1.RowCount
    End Sub
End Class
