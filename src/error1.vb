''' <summary>
''' Scans the project's two station data files and lists each problem found as a row of station name
''' and message in DG1, closing itself when there is none. Load first steps sectionkomaki through
''' every section index. It then reads the _vol1.dat and _vol2.dat files named from masirs.masir1,
''' and main stays disabled until FormClosing re-enables it. RowsAdded numbers and stripes rows as
''' Load adds them, Resize keeps the grid and its message column fitted to the form, and a context
''' menu copies selected cells.
''' </summary>
Public Class error1

    Private Sub error1_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        main.Enabled = True
    End Sub

    Private Sub error1_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Resize
        DG1.Width = Me.Width - 50
        DG1.Height = Me.Height - 80
        GroupBox1.Width = DG1.Width + 15
        GroupBox1.Height = DG1.Height + 20
        ' The message column takes the width left after column 0 (100) and the row headers (60)
        ' set in Load, minus 2. An 800-wide form gives DG1 a width of 750 and this column 588, and
        ' the column never goes below its MinimumWidth.
        DG1.Columns(1).Width = Math.Max(DG1.Columns(1).MinimumWidth, DG1.Width - 100 - 60 - 2)
    End Sub

    Private Sub error1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim stationnameeng, kilometraje, sath_zamin, sath_protoje, tip, surfchap, surfrast, traz_fiz, traz_logh As String
        DG1.Rows.Clear()
        ' The grid is display-only: rows come only from the checks below, and both columns are
        ' read-only.
        DG1.AllowUserToAddRows = False
        DG1.AllowUserToDeleteRows = False
        DG1.Columns(0).ReadOnly = True
        DG1.Columns(1).ReadOnly = True
        DG1.Columns(0).Width = 100
        DG1.RowHeadersWidth = 60
        DG1.Columns(0).HeaderCell.Value = "Station Name"
        DG1.Columns(1).HeaderCell.Value = "Error"
        DG1.ScrollBars = ScrollBars.Vertical
        DG1.ContextMenuStrip = ContextMenuStrip1

        ' Uses a GDI character set byte of 178 and right-to-left layout for the message text.
        DG1.Font = New Font("Tahoma", 8.25, FontStyle.Regular, GraphicsUnit.Point, CType(178, Byte))
        DG1.RightToLeft = Windows.Forms.RightToLeft.Yes

        'error in Vol1
        sectionkomaki.Show()

        Dim fnumb, i1, i2 As Integer
        'start checked komaki
        For i1 = 0 To Val(sectionkomaki.LblN.Text) - 1
            ' For each section index from 0 to Val(LblN.Text)-1, this selects the index in
            ' comboname and runs the three Mvolumekomaki routines. The loop does not run if the
            ' label is empty or non-numeric. Button2 is then clicked before either file is read.
            sectionkomaki.comboname.SelectedIndex = i1
            Mvolumekomaki.Surf_Left_komaki()
            Mvolumekomaki.Surf_Right_komaki()
            Mvolumekomaki.kind_komaki()
        Next i1
        sectionkomaki.Button2.PerformClick()
        'end checked komaki
        main.Enabled = False

        'check vol1
        fnumb = FreeFile()
        ' Each vol1 record is four delimited fields read with Input: station name, kilometrage,
        ' ground level and project line level. Any field whose Val is 0, including empty or
        ' non-numeric text, is reported.
        FileOpen(fnumb, masirs.masir1.Text & "_vol1.dat", OpenMode.Input)
        i1 = 0
        Try
        Do While Not EOF(fnumb)
            Input(fnumb, stationnameeng)
            Input(fnumb, kilometraje)
            Input(fnumb, sath_zamin)
            Input(fnumb, sath_protoje)
            ' i1 is 0 only for the first record, so zero kilometrage is reported for every station
            ' except the first. For example, two records both at 0 report only the second.
            If Val(kilometraje) = 0 And i1 = 1 Then
                DG1.Rows.Add()
                DG1.Rows.Item(DG1.RowCount - 1).Cells(0).Value = stationnameeng
                DG1.Rows.Item(DG1.RowCount - 1).Cells(1).Value = "عدم معرفی کیلومتراژ"
            End If
            If Val(sath_zamin) = 0 Then
                DG1.Rows.Add()
                DG1.Rows.Item(DG1.RowCount - 1).Cells(0).Value = stationnameeng
                DG1.Rows.Item(DG1.RowCount - 1).Cells(1).Value = "عدم معرفی ارتفاع زمین"
            End If
            If Val(sath_protoje) = 0 Then
                DG1.Rows.Add()
                DG1.Rows.Item(DG1.RowCount - 1).Cells(0).Value = stationnameeng
                DG1.Rows.Item(DG1.RowCount - 1).Cells(1).Value = "عدم معرفی ارتفاع خط پروژه"
            End If
            i1 = 1
        Loop
        ' FileClose with no arguments closes every file opened by FileOpen before vol2 is opened.
        FileClose()
        '-------------------------------------------------
        'check vol2

        Dim reza(200) As String
        fnumb = FreeFile()
        FileOpen(fnumb, masirs.masir1.Text & "_vol2.dat", OpenMode.Input)
        i1 = 0
        Do While Not EOF(fnumb)
            Input(fnumb, stationnameeng)
            Input(fnumb, tip)
            Input(fnumb, surfchap)
            Input(fnumb, surfrast)
            Input(fnumb, traz_fiz)
            Input(fnumb, traz_logh)
            ' Each vol2 record is six fields followed by exactly 200 values read into reza(1) to
            ' reza(200). reza(0) is never filled.
            For i2 = 1 To 200
                Input(fnumb, reza(i2))
            Next i2

            If tip = "" Then
                DG1.Rows.Add()
                DG1.Rows.Item(DG1.RowCount - 1).Cells(0).Value = stationnameeng
                DG1.Rows.Item(DG1.RowCount - 1).Cells(1).Value = "عدم نسبت دادن تیپ به مقطع"
            End If
            ' Only the value U in traz_fiz is reported; N and any other value add no row.
            If traz_fiz = "U" Then
                DG1.Rows.Add()
                DG1.Rows.Item(DG1.RowCount - 1).Cells(0).Value = stationnameeng
                DG1.Rows.Item(DG1.RowCount - 1).Cells(1).Value = "مقطع ناشناس در محاسبه سطح"
            End If
            If traz_fiz = "N" Then
            End If
            ' An empty reza(1) is reported as missing left-side points, and an empty reza(3) as
            ' missing right-side points.
            If reza(1) = "" Then
                DG1.Rows.Add()
                DG1.Rows.Item(DG1.RowCount - 1).Cells(0).Value = stationnameeng
                DG1.Rows.Item(DG1.RowCount - 1).Cells(1).Value = "عدم معرفی نقاط سمت چپ محور راه"
            End If
            If reza(3) = "" Then
                DG1.Rows.Add()
                DG1.Rows.Item(DG1.RowCount - 1).Cells(0).Value = stationnameeng
                DG1.Rows.Item(DG1.RowCount - 1).Cells(1).Value = "عدم معرفی نقاط سمت راست محور راه"
            End If
        Loop
        Finally
        ' Runs even when a read throws, so neither data file stays open.
        FileClose()
        End Try

        sectionkomaki.Close()
        ' With no error rows, the message box is shown and Me.Close raises FormClosing, which
        ' re-enables main.
        If DG1.RowCount = 0 Then
            MessageBox.Show("No Error Found", "FendeBex", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Me.Close()
        End If

    End Sub

    Private Sub DG1_RowsAdded(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewRowsAddedEventArgs) Handles DG1.RowsAdded
        'add numbers to row headercell & colorize
        Dim iSird As Integer

        ' Each added row triggers a renumbering of all header cells from 1, so the numbers stay
        ' consecutive.
        For rr As Integer = 1 To DG1.RowCount
            DG1.Rows(rr - 1).HeaderCell.Value = CStr(rr)
        Next
        ' Stripes rows in pairs: each odd-indexed row is LightYellow and the even row before it
        ' White. With 3 rows, rows 0 and 1 are colored, and row 2 keeps its default until a fourth
        ' row is added.
        For iSird = 1 To DG1.RowCount - 1 Step 2
            DG1.Rows(iSird).Cells(0).Style.BackColor = Color.LightYellow
            DG1.Rows(iSird - 1).Cells(0).Style.BackColor = Color.White
            DG1.Rows(iSird).Cells(1).Style.BackColor = Color.LightYellow
            DG1.Rows(iSird - 1).Cells(1).Style.BackColor = Color.White
        Next
    End Sub

    Private Sub CopyToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CopyToolStripMenuItem.Click
        ' Copy to clipboard.
        DG1.ClipboardCopyMode = DataGridViewClipboardCopyMode.EnableAlwaysIncludeHeaderText
        ' Copies only when some cell is selected, always including header text. An
        ' ExternalException from the clipboard is swallowed, so the menu item then does nothing.
        If DG1.GetCellCount(DataGridViewElementStates.Selected) > 0 Then
            Try
                ' Add the selection to the clipboard.
                System.Windows.Forms.Clipboard.Clear()
                System.Windows.Forms.Clipboard.SetDataObject( _
                    Me.DG1.GetClipboardContent())
            Catch ex As System.Runtime.InteropServices.ExternalException
                ' Copy to clipboard failed.
            End Try
        End If
    End Sub

End Class
