''' <summary>
''' Fills the DG1 grid from the _vol1.dat and _vol2.dat files named after masirs.masir1, with even
''' rows for stations and odd rows for the intervals between them. The load handler first drives
''' sectionkomaki and mvolumekomaki over every section and then reads both files and computes
''' interval lengths. It then runs calCVoL1, calCVoL2, bridg_1 and ToTaLV in that order, and
''' Brukner_calc runs last through Button2. Brukner_calc turns cut and fill volumes into a
''' per-interval surplus and a running value in column 14, which brukner_draw plots against station
''' through CadApi. The percentage in TEnghebaz is shared with the rest of the program through
''' Asare_enghebaZ, which is read on load and written back on every edit.
''' </summary>
Public Class totalvolume
    ''' <summary>
    ''' Context menu for DG1, created only in add_R_menu at the end of loading; cms_Opening rebuilds
    ''' its items each time it opens.
    ''' </summary>
    Dim MenuStrip As ContextMenuStrip

    ''' <summary>
    ''' Makes the form an MDI child of main and shows main so the child has a visible parent.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        MdiParent = main
        main.Show()
    End Sub

    ''' <summary>
    ''' Order matters: sections are processed before the .dat files are read, and the even/odd row
    ''' layout must exist before calCVoL1, calCVoL2 and bridg_1 run. ToTaLV adds the SUM row before
    ''' Brukner_calc runs through Button2.
    ''' </summary>
    Private Sub totalvolume_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        sectionkomaki.Show()
        ' Restores the last percentage entered; TEnghebaz_TextChanged keeps the shared value in
        ' step with later edits.
        TEnghebaz.Text = Asare_enghebaZ
        Dim i As Integer
        ' Selects each section index in turn, from 0 up to the count shown in LblN, before running
        ' the three mvolumekomaki routines; if LblN is empty or 0, Val gives 0 and the body never
        ' runs.
        For i = 0 To Val(sectionkomaki.LblN.Text) - 1
            sectionkomaki.comboname.SelectedIndex = i
            mvolumekomaki.Surf_Left_komaki()
            mvolumekomaki.Surf_Right_komaki()
            mvolumekomaki.kind_komaki()
        Next
        ' Runs the click handler of sectionkomaki's Button2 once, after every section has been
        ' processed and before the volume files are opened.
        sectionkomaki.Button2.PerformClick()
        tmasir1.Text = masirs.masir1.Text + "_vol1.dat"
        tmasir2.Text = masirs.masir1.Text + "_vol2.dat"

        ' Column use: 0-1 name and formatted station, 2 raw station, 3 a vol2 field, 4-5 areas, 6
        ' interval length, 7-8 interval volumes, 9-10 running totals, 11-14 Brukner_calc results.
        DG1.ColumnCount = 15
        Dim mat(200), ch, vut1, kut1, vof1, kof1, ch_dfo, ch_dfo_1, ii, noh As String
        Dim ff, gg, jj As Integer
        ch = ""
        vut1 = ""
        vof1 = ""
        kof1 = ""
        ' The same file number is reused for the second file, because FileClose with no arguments
        ' closes every file opened through FileOpen.
        ff = FreeFile()
        FileOpen(ff, tmasir1.Text, OpenMode.Input)
        jj = 1
        Do While Not (EOF(ff))
            ' Each vol1 record takes an even row (jj - 1) and leaves the odd row after it for the
            ' interval to the next station; growing RowCount to jj + 1 creates both rows.
            DG1.RowCount = jj + 1
            Input(ff, ch)
            Input(ff, vut1)
            Input(ff, vof1)
            Input(ff, kof1)
            DG1.Rows(jj - 1).Cells(0).Value = ch
            ' Shows the station as thousands plus remainder. For vut1 = 1234.5, Int gives 1234,
            ' 1234 \ 1000 = 1 and 1234.5 - 1000 = 234.5, so the cell reads "1 + 234.5"; the
            ' subtraction binds tighter than &.
            DG1.Rows(jj - 1).Cells(1).Value = Int(Val(vut1)) \ 1000 & " + " & Val(vut1) - (Int(Val(vut1)) \ 1000) * 1000
            ' The raw station in this column is what every later calculation reads.
            DG1.Rows(jj - 1).Cells(2).Value = vut1
            jj = jj + 2
        Loop
        FileClose()
        ch_dfo = ""
        ch_dfo_1 = ""
        ' vol2 records are matched to vol1 records by position only, one per even row, so vol2
        ' must not hold more records than vol1.
        FileOpen(ff, tmasir2.Text, OpenMode.Input)
        gg = 1
        Do While Not (EOF(ff))
            Input(ff, ch)
            Input(ff, vut1)
            Input(ff, vof1)
            Input(ff, kof1)
            Input(ff, ch_dfo)
            Input(ff, ch_dfo_1)
            ' Each vol2 record carries 200 further values after its six named fields; reading them
            ' moves to the next record, and they are not placed in the grid.
            For jj = 1 To 200
                Input(ff, mat(jj))
            Next
            ' Column 5 gets the third field and column 4 the fourth, matching the Fill and Cut
            ' headers set below.
            DG1.Rows(gg - 1).Cells(5).Value = vof1
            DG1.Rows(gg - 1).Cells(4).Value = kof1
            DG1.Rows(gg - 1).Cells(3).Value = ch_dfo
            gg = gg + 2
        Loop
        FileClose()

        ' Interval length goes on the odd row between two stations: stations 1000 and 1020 give 20
        ' on row 1. The odd row after the last station has no following station and stays empty.
        For jj = 0 To DG1.RowCount - 3 Step 2
            DG1.Rows(jj + 1).Cells(6).Value = CStr(Math.Round(Val(DG1.Rows(jj + 2).Cells(2).Value) - Val(DG1.Rows(jj).Cells(2).Value), 4))
        Next jj

        DG1.AllowUserToDeleteRows = False
        DG1.AllowUserToAddRows = False
        DG1.Columns(0).ReadOnly = True
        DG1.Columns(1).ReadOnly = True
        DG1.Columns(2).ReadOnly = True
        DG1.Columns(3).ReadOnly = True
        DG1.Columns(4).ReadOnly = True
        DG1.Columns(5).ReadOnly = True
        DG1.Columns(6).ReadOnly = True
        DG1.Columns(7).ReadOnly = True
        DG1.Columns(8).ReadOnly = True
        DG1.Columns(9).ReadOnly = True
        DG1.Columns(10).ReadOnly = True
        DG1.Columns(11).ReadOnly = True
        DG1.Columns(12).ReadOnly = True
        DG1.Columns(13).ReadOnly = True
        DG1.Columns(14).ReadOnly = True
        ' Columns 2 and 3 stay available for calculations but are hidden from view.
        DG1.Columns(2).Visible = False
        DG1.Columns(3).Visible = False
        DG1.Columns(0).SortMode = DataGridViewColumnSortMode.NotSortable
        DG1.Columns(1).SortMode = DataGridViewColumnSortMode.NotSortable
        DG1.Columns(4).SortMode = DataGridViewColumnSortMode.NotSortable
        DG1.Columns(5).SortMode = DataGridViewColumnSortMode.NotSortable
        DG1.Columns(6).SortMode = DataGridViewColumnSortMode.NotSortable
        DG1.Columns(7).SortMode = DataGridViewColumnSortMode.NotSortable
        DG1.Columns(8).SortMode = DataGridViewColumnSortMode.NotSortable
        DG1.Columns(9).SortMode = DataGridViewColumnSortMode.NotSortable
        DG1.Columns(10).SortMode = DataGridViewColumnSortMode.NotSortable
        DG1.Columns(11).SortMode = DataGridViewColumnSortMode.NotSortable
        DG1.Columns(12).SortMode = DataGridViewColumnSortMode.NotSortable
        DG1.Columns(13).SortMode = DataGridViewColumnSortMode.NotSortable
        DG1.Columns(14).SortMode = DataGridViewColumnSortMode.NotSortable
        DG1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        DG1.Columns(0).HeaderCell.Value = ("Name")
        DG1.Columns(1).HeaderCell.Value = ("ch.")
        DG1.Columns(4).HeaderCell.Value = ("Cut(m^2)")
        DG1.Columns(5).HeaderCell.Value = ("Fill(m^2)")
        DG1.Columns(6).HeaderCell.Value = ("فاصله")
        DG1.Columns(7).HeaderCell.Value = ("Cut(m^3)")
        DG1.Columns(8).HeaderCell.Value = ("Fill(m^3)")
        DG1.Columns(9).HeaderCell.Value = ("TOTAL Cut")
        DG1.Columns(10).HeaderCell.Value = ("TOTAL Fill")
        DG1.Columns(11).HeaderCell.Value = ("خاکریزی تصحیح انقباض")
        DG1.Columns(12).HeaderCell.Value = ("اضافه حجم خاکبرداری")
        DG1.Columns(13).HeaderCell.Value = ("اضافه حجم خاکریزی")
        DG1.Columns(14).HeaderCell.Value = ("اضافه حجم تجمعی")
        DG1.Columns(0).Width = 60
        DG1.Columns(1).Width = 90
        DG1.Columns(4).Width = 70
        DG1.Columns(5).Width = 70
        DG1.Columns(6).Width = 80
        DG1.Columns(7).Width = 80
        DG1.Columns(8).Width = 80
        DG1.Columns(9).Width = 80
        DG1.Columns(10).Width = 80
        DG1.Columns(11).Width = 80
        DG1.Columns(12).Width = 80
        DG1.Columns(13).Width = 80
        DG1.Columns(14).Width = 80
        DG1.RowHeadersWidth = 70
        Dim ik As Integer
        ik = 1
        ' Only station rows get a header number, so the n-th station is labelled n.
        For jj = 1 To DG1.RowCount Step 2
            DG1.Rows(jj - 1).HeaderCell.Value = CStr(ik)
            ik = ik + 1
        Next
        ' Interval rows are shaded light yellow and station rows white, so the two kinds of row
        ' alternate visibly.
        For jj = 1 To DG1.RowCount - 1 Step 2
            DG1.Rows(jj).Cells(0).Style.BackColor = Color.LightYellow
            DG1.Rows(jj - 1).Cells(0).Style.BackColor = Color.White
            DG1.Rows(jj).Cells(1).Style.BackColor = Color.LightYellow
            DG1.Rows(jj - 1).Cells(1).Style.BackColor = Color.White
            DG1.Rows(jj).Cells(2).Style.BackColor = Color.LightYellow
            DG1.Rows(jj - 1).Cells(2).Style.BackColor = Color.White
            DG1.Rows(jj).Cells(3).Style.BackColor = Color.LightYellow
            DG1.Rows(jj - 1).Cells(3).Style.BackColor = Color.White
            DG1.Rows(jj).Cells(4).Style.BackColor = Color.LightYellow
            DG1.Rows(jj - 1).Cells(4).Style.BackColor = Color.White
            DG1.Rows(jj).Cells(5).Style.BackColor = Color.LightYellow
            DG1.Rows(jj - 1).Cells(5).Style.BackColor = Color.White
            DG1.Rows(jj).Cells(5).Style.BackColor = Color.LightYellow
            DG1.Rows(jj - 1).Cells(5).Style.BackColor = Color.White
            DG1.Rows(jj).Cells(6).Style.BackColor = Color.LightYellow
            DG1.Rows(jj - 1).Cells(6).Style.BackColor = Color.White
            DG1.Rows(jj).Cells(7).Style.BackColor = Color.LightYellow
            DG1.Rows(jj - 1).Cells(7).Style.BackColor = Color.White
            DG1.Rows(jj).Cells(8).Style.BackColor = Color.LightYellow
            DG1.Rows(jj - 1).Cells(8).Style.BackColor = Color.White
            DG1.Rows(jj).Cells(9).Style.BackColor = Color.LightYellow
            DG1.Rows(jj - 1).Cells(9).Style.BackColor = Color.White
            DG1.Rows(jj).Cells(10).Style.BackColor = Color.LightYellow
            DG1.Rows(jj - 1).Cells(10).Style.BackColor = Color.White
            DG1.Rows(jj).Cells(11).Style.BackColor = Color.LightYellow
            DG1.Rows(jj - 1).Cells(11).Style.BackColor = Color.White
            DG1.Rows(jj).Cells(12).Style.BackColor = Color.LightYellow
            DG1.Rows(jj - 1).Cells(12).Style.BackColor = Color.White
            DG1.Rows(jj).Cells(13).Style.BackColor = Color.LightYellow
            DG1.Rows(jj - 1).Cells(13).Style.BackColor = Color.White
            DG1.Rows(jj).Cells(14).Style.BackColor = Color.LightYellow
            DG1.Rows(jj - 1).Cells(14).Style.BackColor = Color.White
        Next
        ' bridg_1 runs after calCVoL1 and calCVoL2, so its writes to columns 7 and 8 are the last
        ' ones before the totals are formed.
        calCVoL1()
        calCVoL2()
        bridg_1()

        ' ToTaLV appends the SUM row first; then Button2's handler runs Brukner_calc with the
        ' loaded percentage.
        ToTaLV()
        Button2.PerformClick()
        add_R_menu()
        ' sectionkomaki is closed only after all section processing and file reading are done.
        sectionkomaki.Close()
    End Sub
    ''' <summary>
    ''' Reads four-field records from _Bridg.dat. Each station row whose station lies in the
    ''' half-open range [first field, second field) gets the third field in both volume columns of
    ''' the interval row after it. For example, a range of 1000 to 1040 matches stations 1000 and
    ''' 1020 but not 1040.
    ''' </summary>
    Private Sub bridg_1()
        Dim cc1, cc2, cc3, cc4 As String
        Dim qq, ff As Integer
        cc1 = ""
        cc2 = ""
        cc3 = ""
        cc4 = ""
        Dim kk As Single
        ff = FreeFile()
        FileOpen(ff, masirs.masir1.Text + "_Bridg.dat", OpenMode.Input)
        Do While Not (EOF(ff))
            Input(ff, cc1)
            Input(ff, cc2)
            Input(ff, cc3)
            Input(ff, cc4)
            For qq = 1 To DG1.RowCount - 1 Step 2
                kk = Val(DG1.Rows(qq - 1).Cells(2).Value)
                If kk >= cc1 And kk < cc2 Then
                    ' The bridge value replaces both cut and fill volumes of the interval after
                    ' the matching station; the last station has none, so the loop stops before it.
                    DG1.Rows(qq).Cells(7).Value = cc3
                    DG1.Rows(qq).Cells(8).Value = cc3

                End If
            Next
        Loop
        FileClose()
    End Sub

    ''' <summary>
    ''' Keeps the grid 50 pixels narrower and 100 pixels shorter than the form; the group box is
    ''' sized from the grid, so the grid must be resized first.
    ''' </summary>
    Private Sub totalvolume_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Resize
        DG1.Width = Me.Width - 50
        DG1.Height = Me.Height - 100
        GroupBox1.Width = DG1.Width + 15
        GroupBox1.Height = DG1.Height + 20
    End Sub

    Private Sub DG1_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DG1.CellContentClick
    End Sub

    Private Sub DG1_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles DG1.Resize
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    ''' <summary>
    ''' Appends a SUM row and writes running cut and fill totals into columns 9 and 10 of each row
    ''' whose column 7 is not empty. For example, interval cuts of 30 and 50 give 30 and then 80.
    ''' Empty cells count as 0 through Val, so station rows add nothing.
    ''' </summary>
    Private Sub ToTaLV()
        Dim tkc, tkf As Single
        Dim iii As Integer
        DG1.Rows.Add(1)
        tkc = 0
        tkf = 0
        ' Stopping at RowCount - 2 leaves the new SUM row out of the totals.
        For iii = 0 To DG1.RowCount - 2
            tkc = tkc + Val(DG1.Rows(iii).Cells(7).Value)
            If DG1.Rows(iii).Cells(7).Value <> "" Then
                DG1.Rows(iii).Cells(9).Value = tkc
            End If
            If DG1.Rows(iii).Cells(7).Value <> "" Then
                DG1.Rows(iii).Cells(9).Style.BackColor = Color.LightBlue
            End If
        Next iii
        For iii = 0 To DG1.RowCount - 2
            tkf = tkf + Val(DG1.Rows(iii).Cells(8).Value)
            If DG1.Rows(iii).Cells(7).Value <> "" Then
                DG1.Rows(iii).Cells(10).Value = tkf
            End If
            If DG1.Rows(iii).Cells(7).Value <> "" Then
                DG1.Rows(iii).Cells(10).Style.BackColor = Color.LightBlue
            End If
        Next iii
        DG1.Rows(DG1.RowCount - 1).Cells(7).Style.BackColor = Color.LightGreen
        DG1.Rows(DG1.RowCount - 1).Cells(8).Style.BackColor = Color.LightGreen
        DG1.Rows(DG1.RowCount - 1).Cells(6).Style.BackColor = Color.LightBlue
        DG1.Rows(DG1.RowCount - 1).HeaderCell.Value = "SUM"

        ' The SUM row's column 6 copies the hidden station value of the row above it, and columns
        ' 7 and 8 hold the grand totals rounded to three places.
        DG1.Rows(DG1.RowCount - 1).Cells(6).Value = DG1.Rows(DG1.RowCount - 2).Cells(2).Value
        DG1.Rows(DG1.RowCount - 1).Cells(7).Value = Math.Round(tkc, 3)
        DG1.Rows(DG1.RowCount - 1).Cells(8).Value = Math.Round(tkf, 3)

    End Sub
    ''' <summary>
    ''' Plots column 14 against station with x scaled by 10, so station 520 with a value of -300
    ''' becomes vertex (5200, -300). The first vertex sits on the axis at the first station, and
    ''' each later vertex pairs a station with the value of the interval ending there. Grid lines
    ''' are spaced 1000 drawing units apart in both directions.
    ''' </summary>
    Private Sub brukner_draw()
        Dim ppp, ss1, ss, objectName As String
        Dim i, j, k As Integer
        Dim ch(999999), acha As Single
        Dim accum(999999), accum_max As Single
        k = 0
        For i = 1 To DG1.RowCount Step 2
            ch(k) = Val(DG1.Rows(i - 1).Cells(2).Value)
            k = k + 1
        Next
        ' acha is the last station and sets the horizontal extent of the grid and the axes.
        acha = ch(k - 1)
        k = 1
        accum_max = 0
        ' accum starts at index 1 so accum(k) lines up with ch(k), the station at the end of that
        ' interval; accum_max keeps the largest magnitude for the vertical extent.
        For i = 1 To DG1.RowCount - 2 Step 2
            accum(k) = Val(DG1.Rows(i).Cells(14).Value)

            If Math.Abs(accum(k)) > accum_max Then
                accum_max = Math.Abs(accum(k))
            End If

            k = k + 1
        Next
        draw1.Show()
        CadApi.CadFileNew(draw1.hDwg, draw1.hVecWnd)
        CadApi.CadLayerPutLock(CadApi.CadGetLayerByName(draw1.hDwg, "0"), True)
        CadApi2.CadRegen(draw1.hDwg)
        CadApi.CadClearVertices()
        CadApi.CadAddVertex(ch(0) * 10, 0, 0)
        k = 1
        For i = 1 To DG1.RowCount - 2 Step 2
            CadApi.CadAddVertex(ch(k) * 10, accum(k), 0)
            k = k + 1
        Next
        objectName = CadApi.CadAddPolyline(draw1.hDwg, 0, 0)
        CadApi.CadEntityPutColor(objectName, 7)
        For i = 0 To (acha * 10) + 10 Step 1000
            objectName = CadApi.CadAddLine(draw1.hDwg, i, accum_max + 200, 0, i, (-accum_max) - 200, 0)
            CadApi.CadEntityPutColor(objectName, 60)
        Next
        ' Lines below the axis step down by 1000 until 200 past -accum_max; each is labelled with
        ' its own y value at x = -100.
        For j = 0 To (-accum_max) - 200 Step -1000
            objectName = CadApi.CadAddLine(draw1.hDwg, 0, j, 0, (acha * 10) + 10, j, 0)
            CadApi.CadEntityPutColor(objectName, 60)
            CadApi.CadSetTextHeight(draw1.hDwg, 20)
            ss1 = CadApi.CadAddText(draw1.hDwg, j, -100, j, 0)
            CadApi.CadEntityPutColor(ss1, 3)
        Next
        ' Lines above the axis are drawn the same way, up to accum_max + 200.
        For j = 0 To (accum_max + 200) Step 1000
            objectName = CadApi.CadAddLine(draw1.hDwg, 0, j, 0, (acha * 10) + 10, j, 0)
            CadApi.CadEntityPutColor(objectName, 60)
            CadApi.CadSetTextHeight(draw1.hDwg, 20)
            ss1 = CadApi.CadAddText(draw1.hDwg, j, -100, j, 0)
            CadApi.CadEntityPutColor(ss1, 3)

        Next

        CadApi.CadSetTextHeight(draw1.hDwg, 20)
        ss = CadApi.CadAddText(draw1.hDwg, "m^3", 0, (accum_max + 200), 0)
        CadApi.CadEntityPutColor(ss, 3)

        ss = CadApi.CadAddText(draw1.hDwg, "m", (acha * 10) + 200, -30, 0)
        CadApi.CadEntityPutColor(ss, 3)
        ss = CadApi.CadAddText(draw1.hDwg, "http://www.roadvolume.example", 0, -accum_max - 250, 0)
        CadApi.CadEntityPutColor(ss, 1)
        ss = CadApi.CadAddLine(draw1.hDwg, 0, 0, 0, (acha * 10) + 200, 0, 0)
        CadApi.CadEntityPutColor(ss, 6)
        ss = CadApi.CadAddLine(draw1.hDwg, 0, (accum_max + 200), 0, 0, (-accum_max) - 200, 0)
        CadApi.CadEntityPutColor(ss, 6)
        CadApi2.CadUpdate(draw1.hDwg)
        CadApi.CadExecute(draw1.hDwg, draw1.hVecWnd, 102)
    End Sub

    Private Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Recalculates before drawing, so the plot reflects the current TEnghebaz value.
        Brukner_calc()
        brukner_draw()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Brukner_calc()
    End Sub
    ''' <summary>
    ''' For each interval row, column 11 is the fill raised by the TEnghebaz percentage: fill 100 at
    ''' 10 gives 110. Cut minus that adjusted fill goes to column 12 when positive, or to column 13
    ''' when zero or negative, and the other column gets 0; cut 150 gives 40 in column 12. Column 14
    ''' adds this to the value two rows up, so 40 followed by -25 gives 15.
    ''' </summary>
    Sub Brukner_calc()
        Dim j, ik As Integer
        Dim vt_encheh As Single
        j = 0
        ik = 1
        ' ik walks the odd interval rows 1, 3, 5 and so on, while j only bounds how many are
        ' visited.
        For j = 0 To DG1.RowCount - 3 Step 2
            DG1.Rows(ik).Cells(11).Value = Math.Round(Val(DG1.Rows(ik).Cells(8).Value) * (Val(TEnghebaz.Text) / 100) + Val(DG1.Rows(ik).Cells(8).Value), 3)
            vt_encheh = Math.Round(Val(DG1.Rows(ik).Cells(7).Value) - Val(DG1.Rows(ik).Cells(11).Value), 3)
            If vt_encheh <= 0 Then
                DG1.Rows(ik).Cells(13).Value = vt_encheh
                DG1.Rows(ik).Cells(12).Value = 0
            ElseIf vt_encheh > 0 Then
                DG1.Rows(ik).Cells(13).Value = 0
                DG1.Rows(ik).Cells(12).Value = vt_encheh
            End If
            ' The first interval has no earlier running value to add to.
            If ik = 1 Then
                DG1.Rows(ik).Cells(14).Value = Math.Round(Val(DG1.Rows(ik).Cells(12).Value) + Val(DG1.Rows(ik).Cells(13).Value), 3)
            Else
                DG1.Rows(ik).Cells(14).Value = Math.Round(Val(DG1.Rows(ik - 2).Cells(14).Value) + Val(DG1.Rows(ik).Cells(12).Value) + Val(DG1.Rows(ik).Cells(13).Value), 3)
            End If
            ik = ik + 2
        Next j
    End Sub
    ''' <summary>
    ''' Clearing first stops the two entries from piling up on each open; setting e.Cancel to False
    ''' makes sure the menu opens once the items are added.
    ''' </summary>
    Public Sub cms_Opening(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)

        MenuStrip.Items.Clear()

        'These entries will show up no matter what type of cell is selected.
        MenuStrip.Items.Add("Select All", Nothing, AddressOf windowNewMenuall_Click)
        MenuStrip.Items.Add("Copy", Nothing, AddressOf windowNewMenucopy_Click)
        e.Cancel = False

    End Sub

    Public Sub windowNewMenuall_Click(ByVal sender As Object, ByVal e As System.EventArgs)

        DG1.SelectAll()

    End Sub
    ''' <summary>
    ''' Copies the selection with header text included, and does nothing when no cell is selected.
    ''' An ExternalException from the clipboard is caught, and the copy is dropped without notice.
    ''' </summary>
    Public Sub windowNewMenucopy_Click(ByVal sender As Object, ByVal e As System.EventArgs)

        DG1.ClipboardCopyMode = DataGridViewClipboardCopyMode.EnableAlwaysIncludeHeaderText
        If DG1.GetCellCount(DataGridViewElementStates.Selected) > 0 Then
            Try
                Clipboard.Clear()
                Clipboard.SetDataObject(DG1.GetClipboardContent())
            Catch clipEx As System.Runtime.InteropServices.ExternalException
            End Try
        End If

    End Sub

    ''' <summary>
    ''' Called once at the end of loading; the menu items are supplied by cms_Opening each time it
    ''' opens.
    ''' </summary>
    Private Sub add_R_menu()
        MenuStrip = New ContextMenuStrip
        AddHandler MenuStrip.Opening, New System.ComponentModel.CancelEventHandler(AddressOf cms_Opening)
        DG1.ContextMenuStrip = MenuStrip
    End Sub

    ''' <summary>
    ''' Val reads the leading number, so "12%" stores 12, and text with no leading number stores 0.
    ''' </summary>
    Private Sub TEnghebaz_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TEnghebaz.TextChanged
        Asare_enghebaZ = Val(TEnghebaz.Text)
    End Sub

End Class
