' Edits the ground cross-section of each station in a project and draws the sections through
' CadApi. On load, station rows from the _vol1 file fill DG2 and the station lists, and every
' _vol2 record is copied into a working file; picking a station fills the 50-row DG1 grid from
' that working file. Any edit sets the tediT flag to 1, and save55 writes the grid back into the
' working file before another station is shown, then clears the flag. OK (Button1) replaces _vol2
' with the working file and rewrites _vol1 and _Lock from DG2 and comboLockn. When CheckBox1 is
' checked, draw3 previews the current profile, and Button3 pastes every station's section into
' draw1 as a sheet.
Imports System.Runtime.InteropServices

Public Class section
    ''' <summary>
    ''' Context menu for DG1, created by add_R_menu; its items are rebuilt in cms_Opening each time
    ''' it opens.
    ''' </summary>
    Dim MenuStrip As ContextMenuStrip

    ''' <summary>
    ''' Makes the form a child of the main MDI window and shows that window, so the form is
    ''' displayed inside it.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        MdiParent = main
        main.Show()
    End Sub

    Private Sub section_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

        draw3.Close()
        ' The working files are deleted with errors ignored. After OK, sytalin.jpg has already
        ' been renamed, so its delete simply fails.
        On Error Resume Next
        ' Setting the attribute to Archive alone clears any Hidden or ReadOnly flag before the
        ' delete.
        SetAttr(tmasir2.Text & "sytalin.jpg", vbArchive)
        SetAttr(tmasir2.Text & "ka55.jpg", vbArchive)
        Kill(tmasir2.Text & "sytalin.jpg")
        Kill(tmasir2.Text & "ka55.jpg")
    End Sub


    ''' <summary>
    ''' Runs only while the edited flag is 1. It starts a new draw3 drawing with a 30 by 10 grid
    ''' centred on the origin: thin lines every unit, stronger lines every 5 units and on y = 0 and
    ''' y = ±5, and a 2-unit cross at the origin. It then makes "ground" the current layer and locks
    ''' layers "0" and "ground". DG1_CellEndEdit sets the flag just before calling this, so the grid
    ''' is redrawn on each elevation edit.
    ''' </summary>
    Private Sub ground_grid()
        Dim nombr As String
        If Val(tediT.Text) = 1 Then

            CadApi.CadFileNew(draw3.hDwg, draw3.hVecWnd)
            Dim a As Integer
            For a = -15 To 15
                nombr = CadApi.CadAddLine(draw3.hDwg, a, -5, 0, a, 5, 0)
                CadApi.CadEntityPutColor(nombr, 251)
            Next a
            ' Multiples of 5 get a second line on top of the thin one, in the stronger colour.
            For a = -15 To 15 Step 5
                nombr = CadApi.CadAddLine(draw3.hDwg, a, -5, 0, a, 5, 0)
                CadApi.CadEntityPutColor(nombr, 31)
            Next a
            For a = -4 To 4
                nombr = CadApi.CadAddLine(draw3.hDwg, -15, a, 0, 15, a, 0)
                CadApi.CadEntityPutColor(nombr, 251)
            Next a

            nombr = CadApi.CadAddLine(draw3.hDwg, -15, 0, 0, 15, 0, 0)
            CadApi.CadEntityPutColor(nombr, 31)
            CadApi.CadAddLayer(draw3.hDwg, "ground", 50, 1, 1)

            nombr = CadApi.CadAddLine(draw3.hDwg, -15, -5, 0, 15, -5, 0)
            CadApi.CadEntityPutColor(nombr, 31)
            CadApi.CadAddLayer(draw3.hDwg, "ground", 50, 1, 1)


            nombr = CadApi.CadAddLine(draw3.hDwg, -15, 5, 0, 15, 5, 0)
            CadApi.CadEntityPutColor(nombr, 31)
            CadApi.CadAddLayer(draw3.hDwg, "ground", 50, 1, 1)

            nombr = CadApi.CadAddLine(draw3.hDwg, 0, -1, 0, 0, 1, 0)

            CadApi.CadEntityPutColor(nombr, 140)

            CadApi.CadAddLayer(draw3.hDwg, "ground", 50, 1, 1)
            nombr = CadApi.CadAddLine(draw3.hDwg, -1, 0, 0, 1, 0, 0)

            CadApi.CadEntityPutColor(nombr, 140)

            CadApi.CadAddLayer(draw3.hDwg, "ground", 50, 1, 1)

            ' -1 is the Visual Basic value of True, so both layers are locked.
            CadApi.CadSetCurLayer(draw3.hDwg, CadApi.CadGetLayerByName(draw3.hDwg, "ground"))
            CadApi.CadLayerPutLock(CadApi.CadGetLayerByName(draw3.hDwg, "0"), -1)
            CadApi.CadLayerPutLock(CadApi.CadGetLayerByName(draw3.hDwg, "ground"), -1)
            CadApi2.CadRegen(draw3.hDwg)
            CadApi.CadExecute(draw3.hDwg, draw3.hVecWnd, 102)


        End If
    End Sub


    ''' <summary>
    ''' Redraws the current station's profile in draw3 as two polylines that both start at the
    ''' centre (0,0): the left side runs toward negative x from columns 0–1, the right side toward
    ''' positive x from columns 2–3. Rows 0 to 49 are read, and rows whose offset is blank are
    ''' skipped, so gaps in the grid are allowed. comboR picks how each elevation becomes a y value:
    ''' index 0 subtracts the station's ground elevation, index 2 uses it as is, index 1 adds it to
    ''' the previous point's y.
    ''' </summary>
    Private Sub drawground()
        Dim li As String
        Dim F As Integer
        Dim x, y As Single

        ' The entities selected here are erased so that repeated calls replace the earlier profile
        ' instead of adding to it.
        CadApi2.CadSelectByLayer(draw3.hDwg, -1)
        CadApi2.CadSelErase(draw3.hDwg)
        If comboR.SelectedIndex = 0 Then
            CadApi.CadClearVertices()
            x = 0 : y = 0
            CadApi.CadAddVertex(x, y, 0)
            For F = 0 To 49
                If CStr(DG1.Rows(F).Cells(0).Value) <> "" Then
                    ' Left offsets are typed as positive distances and negated here, so the left
                    ' side is drawn to the left of the centre.
                    x = -Val(DG1.Rows(F).Cells(0).Value)
                    ' Mode 0 draws relative to the station's ground elevation in DG2 column 2:
                    ' with ground 100 and a row of 3 and 101.2, the point is (-3, 1.2).
                    y = Val(DG1.Rows(F).Cells(1).Value) - Val(DG2.Rows(comboname.SelectedIndex).Cells(2).Value)
                    CadApi.CadAddPoint(draw3.hDwg, x, y, 0)
                    CadApi.CadAddVertex(x, y, 0)
                End If
            Next
            li = CadApi.CadAddPolyline(draw3.hDwg, 0, 0)
            CadApi.CadEntityPutColor(li, 3)

            ' The right side starts again from (0,0), so its y values do not continue from the
            ' left side's last point.
            CadApi.CadClearVertices()
            x = 0 : y = 0
            CadApi.CadAddVertex(x, y, 0)
            For F = 0 To 49
                If CStr(DG1.Rows(F).Cells(2).Value) <> "" Then
                    x = Val(DG1.Rows(F).Cells(2).Value)
                    y = Val(DG1.Rows(F).Cells(3).Value) - Val(DG2.Rows(comboname.SelectedIndex).Cells(2).Value)
                    CadApi.CadAddPoint(draw3.hDwg, x, y, 0)
                    CadApi.CadAddVertex(x, y, 0)
                End If
            Next
            li = CadApi.CadAddPolyline(draw3.hDwg, 0, 0)
            CadApi.CadEntityPutColor(li, 3)
            CadApi2.CadUpdate(draw3.hDwg)

            CadApi.CadExecute(draw3.hDwg, draw3.hVecWnd, 102)
        End If
        If comboR.SelectedIndex = 2 Then
            CadApi.CadClearVertices()
            x = 0 : y = 0
            CadApi.CadAddVertex(x, y, 0)
            For F = 0 To 49
                If CStr(DG1.Rows(F).Cells(0).Value) <> "" Then
                    x = -Val(DG1.Rows(F).Cells(0).Value)
                    y = Val(DG1.Rows(F).Cells(1).Value)
                    CadApi.CadAddPoint(draw3.hDwg, x, y, 0)
                    CadApi.CadAddVertex(x, y, 0)
                End If
            Next
            li = CadApi.CadAddPolyline(draw3.hDwg, 0, 0)
            CadApi.CadEntityPutColor(li, 3)
            CadApi.CadClearVertices()
            x = 0 : y = 0
            CadApi.CadAddVertex(x, y, 0)
            For F = 0 To 49
                If CStr(DG1.Rows(F).Cells(2).Value) <> "" Then
                    x = Val(DG1.Rows(F).Cells(2).Value)
                    y = Val(DG1.Rows(F).Cells(3).Value)
                    CadApi.CadAddPoint(draw3.hDwg, x, y, 0)
                    CadApi.CadAddVertex(x, y, 0)
                End If
            Next
            li = CadApi.CadAddPolyline(draw3.hDwg, 0, 0)
            CadApi.CadEntityPutColor(li, 3)
            CadApi2.CadUpdate(draw3.hDwg)

            CadApi.CadExecute(draw3.hDwg, draw3.hVecWnd, 102)
        End If
        If comboR.SelectedIndex = 1 Then
            CadApi.CadClearVertices()
            x = 0 : y = 0
            CadApi.CadAddVertex(x, y, 0)
            For F = 0 To 49
                If CStr(DG1.Rows(F).Cells(0).Value) <> "" Then
                    x = -Val(DG1.Rows(F).Cells(0).Value)
                    ' Mode 1 accumulates: left rows (2, 0.5) and (5, -0.3) give points (-2, 0.5)
                    ' and (-5, 0.2).
                    y = Val(DG1.Rows(F).Cells(1).Value) + y
                    CadApi.CadAddPoint(draw3.hDwg, x, y, 0)
                    CadApi.CadAddVertex(x, y, 0)
                End If
            Next
            li = CadApi.CadAddPolyline(draw3.hDwg, 0, 0)
            CadApi.CadEntityPutColor(li, 3)
            CadApi.CadClearVertices()

            ' y is reset here, so the right side accumulates from the centre independently of the
            ' left side.
            x = 0 : y = 0
            CadApi.CadAddVertex(x, y, 0)
            For F = 0 To 49
                If CStr(DG1.Rows(F).Cells(2).Value) <> "" Then
                    x = Val(DG1.Rows(F).Cells(2).Value)
                    y = Val(DG1.Rows(F).Cells(3).Value) + y
                    CadApi.CadAddPoint(draw3.hDwg, x, y, 0)
                    CadApi.CadAddVertex(x, y, 0)
                End If
            Next
            li = CadApi.CadAddPolyline(draw3.hDwg, 0, 0)
            CadApi.CadEntityPutColor(li, 3)
            CadApi2.CadUpdate(draw3.hDwg)

            CadApi.CadExecute(draw3.hDwg, draw3.hVecWnd, 102)
        End If
    End Sub

    ''' <summary>
    ''' Same profile drawing as drawground, with two differences: nothing is drawn unless row 0 has
    ''' both a left and a right offset, and in mode 0 the left polyline is also passed to
    ''' CadAddHatchPath.
    ''' </summary>
    Private Sub drawground2()
        Dim li As String
        Dim F As Integer
        Dim x, y As Single

        CadApi2.CadSelectByLayer(draw3.hDwg, -1)
        CadApi2.CadSelErase(draw3.hDwg)
        CadApi2.CadUpdate(draw3.hDwg)
        If CStr(DG1.Rows(0).Cells(0).Value) <> "" And CStr(DG1.Rows(0).Cells(2).Value) <> "" Then

            If comboR.SelectedIndex = 0 Then
                CadApi.CadClearVertices()
                x = 0 : y = 0
                CadApi.CadAddVertex(x, y, 0)
                For F = 0 To 49
                    If CStr(DG1.Rows(F).Cells(0).Value) <> "" Then
                        x = -Val(DG1.Rows(F).Cells(0).Value)
                        y = Val(DG1.Rows(F).Cells(1).Value) - Val(DG2.Rows(comboname.SelectedIndex).Cells(2).Value)
                        CadApi.CadAddPoint(draw3.hDwg, x, y, 0)
                        CadApi.CadAddVertex(x, y, 0)
                    End If
                Next
                li = CadApi.CadAddPolyline(draw3.hDwg, 0, 0)
                CadApi.CadEntityPutColor(li, 3)

                CadApi2.CadAddHatchPath(draw3.hDwg, li)

                CadApi.CadClearVertices()
                x = 0 : y = 0
                CadApi.CadAddVertex(x, y, 0)
                For F = 0 To 49
                    If CStr(DG1.Rows(F).Cells(2).Value) <> "" Then
                        x = Val(DG1.Rows(F).Cells(2).Value)
                        y = Val(DG1.Rows(F).Cells(3).Value) - Val(DG2.Rows(comboname.SelectedIndex).Cells(2).Value)
                        CadApi.CadAddPoint(draw3.hDwg, x, y, 0)
                        CadApi.CadAddVertex(x, y, 0)
                    End If
                Next
                li = CadApi.CadAddPolyline(draw3.hDwg, 0, 0)
                CadApi.CadEntityPutColor(li, 3)
                CadApi2.CadUpdate(draw3.hDwg)
                CadApi.CadExecute(draw3.hDwg, draw3.hVecWnd, 102)
            End If
            If comboR.SelectedIndex = 2 Then
                CadApi.CadClearVertices()
                x = 0 : y = 0
                CadApi.CadAddVertex(x, y, 0)
                For F = 0 To 49
                    If CStr(DG1.Rows(F).Cells(0).Value) <> "" Then
                        x = -Val(DG1.Rows(F).Cells(0).Value)
                        y = Val(DG1.Rows(F).Cells(1).Value)
                        CadApi.CadAddPoint(draw3.hDwg, x, y, 0)
                        CadApi.CadAddVertex(x, y, 0)
                    End If
                Next
                li = CadApi.CadAddPolyline(draw3.hDwg, 0, 0)
                CadApi.CadEntityPutColor(li, 3)
                CadApi.CadClearVertices()
                x = 0 : y = 0
                CadApi.CadAddVertex(x, y, 0)
                For F = 0 To 49
                    If CStr(DG1.Rows(F).Cells(2).Value) <> "" Then
                        x = Val(DG1.Rows(F).Cells(2).Value)
                        y = Val(DG1.Rows(F).Cells(3).Value)
                        CadApi.CadAddPoint(draw3.hDwg, x, y, 0)
                        CadApi.CadAddVertex(x, y, 0)
                    End If
                Next
                li = CadApi.CadAddPolyline(draw3.hDwg, 0, 0)
                CadApi.CadEntityPutColor(li, 3)
                CadApi2.CadUpdate(draw3.hDwg)
                CadApi.CadExecute(draw3.hDwg, draw3.hVecWnd, 102)
            End If
            If comboR.SelectedIndex = 1 Then ' Nesbati Ghabli
                CadApi.CadClearVertices()
                x = 0 : y = 0
                CadApi.CadAddVertex(x, y, 0)
                For F = 0 To 49
                    If CStr(DG1.Rows(F).Cells(0).Value) <> "" Then
                        x = -Val(DG1.Rows(F).Cells(0).Value)
                        y = Val(DG1.Rows(F).Cells(1).Value) + y
                        CadApi.CadAddPoint(draw3.hDwg, x, y, 0)
                        CadApi.CadAddVertex(x, y, 0)
                    End If
                Next
                li = CadApi.CadAddPolyline(draw3.hDwg, 0, 0)
                CadApi.CadEntityPutColor(li, 3)

                CadApi.CadClearVertices()
                x = 0 : y = 0
                CadApi.CadAddVertex(x, y, 0)
                For F = 0 To 49
                    If CStr(DG1.Rows(F).Cells(2).Value) <> "" Then
                        x = Val(DG1.Rows(F).Cells(2).Value)
                        y = Val(DG1.Rows(F).Cells(3).Value) + y
                        CadApi.CadAddPoint(draw3.hDwg, x, y, 0)
                        CadApi.CadAddVertex(x, y, 0)
                    End If
                Next
                li = CadApi.CadAddPolyline(draw3.hDwg, 0, 0)
                CadApi.CadEntityPutColor(li, 3)
                CadApi2.CadUpdate(draw3.hDwg)
                CadApi.CadExecute(draw3.hDwg, draw3.hVecWnd, 102)
            End If
        End If

    End Sub
    ''' <summary>
    ''' Loads the form. The order matters: the working file must be written before comboname's first
    ''' selection reads it, and that selection sets tType before ComboT copies it.
    ''' </summary>
    Private Sub section_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim F As Integer
        Dim t1 As String
        Dim t2 As String
        Dim t3 As String
        Dim t4 As String

        ' Pressing Enter on the form clicks OK.
        AcceptButton = Button1

        ToolTip1.SetToolTip(BLock, "Lock Project Elevation")
        ToolTip1.SetToolTip(BUnLock, "UnLock Project Elevation")

        ' Each change runs CheckBox3_CheckedChanged; if the box starts unchecked, the +94 and -94
        ' moves cancel out and GroupBox2 is left hidden.
        CheckBox3.Checked = True
        CheckBox3.Checked = False
        ' Both paths start with the project path from masirs; tmasir2 is also the prefix of the
        ' working file, whose name is the _vol2 path followed by "sytalin.jpg".
        tmasir1.Text = masirs.masir1.Text & "_vol1.dat"
        tmasir2.Text = masirs.masir1.Text & "_vol2.dat"


        Dim nf As Integer
        nf = FreeFile()

        ' Opening in Append mode and closing at once creates a missing file, so the Input opens
        ' that follow do not fail on a new project.
        FileOpen(nf, tmasir1.Text, OpenMode.Append)
        FileClose()

        FileOpen(nf, tmasir2.Text, OpenMode.Append)
        FileClose()
        Dim tin0 As String = ""
        Dim tin1 As String = ""
        Dim tei As String = ""
        Dim tin2 As String = ""
        DG2.ColumnCount = 5
        nf = FreeFile()
        FileOpen(nf, tmasir1.Text, OpenMode.Input)

        ' Each _vol1 record has four values: name, chainage, ground elevation and a fourth value
        ' kept in DG2 column 3. F counts from 1, and RowCount = F + 1 always leaves one spare row
        ' after the data, which is why later loops stop at RowCount - 2.
        F = 1
        Do Until EOF(nf)
            DG2.RowCount = F + 1

            Input(nf, tin0)
            Input(nf, tin1)
            Input(nf, tei)
            Input(nf, tin2)

            listname.Items.Add(tin0) : comboname.Items.Add(tin0) : Comboname2.Items.Add(tin0)
            ' Chainage is shown as kilometres + metres: 12345.6 gives 12 and 345.6, shown as
            ' "12+345.6".
            comboch.Items.Add(Int(Val(tin1)) \ 1000 & "+" & Val(tin1) - (Int(Val(tin1)) \ 1000) * 1000)

            DG2.Rows(F - 1).Cells(0).Value = tin0
            DG2.Rows(F - 1).Cells(1).Value = tin1
            DG2.Rows(F - 1).Cells(2).Value = tei
            DG2.Rows(F - 1).Cells(3).Value = tin2
            ' Column 4 keeps the ground elevation as loaded; Button1 never writes it back.
            ' Groundelev recomputes the elevation only when this value is 0, and Button3 uses it
            ' as a vertical offset.
            DG2.Rows(F - 1).Cells(4).Value = tei

            F = F + 1
        Loop
        FileClose()

        ' Station count, used by the drawing loops and to decide whether a first station can be
        ' selected.
        LblN.Text = F - 1

        DG1.ColumnCount = 4
        ' 51 rows are shown, but the drawing, saving and loading code uses only rows 0 to 49,
        ' which hold the 200 values of one record.
        DG1.RowCount = 51
        DG1.AllowUserToAddRows = False
        DG1.AllowUserToDeleteRows = False
        ' Sorting is off because the row order carries the outward order of the offsets, which the
        ' edit checks and the polylines depend on.
        DG1.Columns(0).SortMode = DataGridViewColumnSortMode.NotSortable
        DG1.Columns(1).SortMode = DataGridViewColumnSortMode.NotSortable
        DG1.Columns(2).SortMode = DataGridViewColumnSortMode.NotSortable
        DG1.Columns(3).SortMode = DataGridViewColumnSortMode.NotSortable

        DG1.Columns(0).HeaderText = "X (Left)"
        DG1.Columns(1).HeaderCell.Value = "Elevation"
        DG1.Columns(2).HeaderCell.Value = "X (Right)"
        DG1.Columns(3).HeaderCell.Value = "Elevation"

        DG1.Columns(0).Width = 65
        DG1.Columns(1).Width = 65
        DG1.Columns(2).Width = 65
        DG1.Columns(3).Width = 65


        DG1.RowHeadersWidth = 48
        DG1.RowHeadersWidthSizeMode = DataGridViewRowHeadersWidthSizeMode.DisableResizing

        Dim a As Integer
        For a = 1 To DG1.RowCount
            DG1.Rows(a - 1).HeaderCell.Value = CStr(a)
        Next

        ' a takes the odd values 1 to 49, so rows 0 to 49 alternate white and yellow and the 51st
        ' row keeps the default colour.
        For a = 1 To DG1.RowCount - 1 Step 2
            DG1.Rows(a).Cells(0).Style.BackColor = Color.LightYellow
            DG1.Rows(a - 1).Cells(0).Style.BackColor = Color.White

            DG1.Rows(a).Cells(1).Style.BackColor = Color.LightYellow
            DG1.Rows(a - 1).Cells(1).Style.BackColor = Color.White

            DG1.Rows(a).Cells(2).Style.BackColor = Color.LightYellow
            DG1.Rows(a - 1).Cells(2).Style.BackColor = Color.White

            DG1.Rows(a).Cells(3).Style.BackColor = Color.LightYellow
            DG1.Rows(a - 1).Cells(3).Style.BackColor = Color.White
        Next

        t1 = "ارتفاع مطلق" : t2 = "نسبت به قبلی" : t3 = "نسبت به مرکز"
        ' The order of the three items fixes the SelectedIndex values 0, 1 and 2 that drawground,
        ' Groundelev and save55 test; item 0 is selected.
        comboR.Items.Add(t1) : comboR.Items.Add(t2) : comboR.Items.Add(t3)
        comboR.Text = t1

        ' Index 0 is never used; the 200 values of a record go in slots 1 to 200.
        Dim tin(200) As String
        Dim d As String
        nf = FreeFile()
        FileOpen(nf, tmasir2.Text, OpenMode.Input)
        FileOpen(2, tmasir2.Text & "sytalin.jpg", OpenMode.Append)
        Do Until EOF(nf)
            ' Every _vol2 record is copied unchanged into the working file sytalin.jpg, and all
            ' later reads and saves use that copy.
            Input(1, t1) : Input(1, t2) : Input(1, t3) : Input(1, t4)
            Input(1, d) : Input(1, tei)
            For F = 1 To 200
                Input(1, tin(F))
            Next
            WriteLine(2, t1, t2, t3, t4, d, tei)
            For F = 1 To 200
                WriteLine(2, tin(F))
            Next
        Loop
        FileClose(nf)
        FileClose(2)

        ' Selecting the first station runs comboname_SelectedIndexChanged, which fills DG1 from
        ' the working file written just above.
        If Val(LblN.Text) <> 0 Then comboname.SelectedIndex = 0
        ' Runs CheckBox1_CheckedChanged, which opens the draw3 preview and fills its station
        ' lists.
        CheckBox1.Checked = True

        Call add_R_menu()

        ' Each _vol3 record has 17 values; only the first, the type name, is kept, and the rest
        ' are read only to move on to the next record.
        Dim td, tt, tisa, tm, T0, t01, TI, TN As String

        ComboT.Items.Clear()
        nf = FreeFile()
        FileOpen(nf, masirs.masir1.Text & "_vol3.dat", OpenMode.Append)
        FileClose()
        FileOpen(nf, masirs.masir1.Text & "_vol3.dat", OpenMode.Input)
        Do Until EOF(nf)
            Input(nf, td)
            Input(nf, tt)
            Input(nf, tisa)
            Input(nf, tm)
            Input(nf, T0)
            Input(nf, t01)
            Input(nf, TI)
            Input(nf, TN)
            Input(nf, T0)
            Input(nf, t1)
            Input(nf, t2)
            Input(nf, t3)
            Input(nf, t4)
            Input(nf, T0)
            Input(nf, t1)
            Input(nf, T0)
            Input(nf, t1)
            ComboT.Items.Add(td)
        Loop
        FileClose()
        ComboT.Text = tType.Text

        Dim tcode, tDe, Tn2 As String
        nf = FreeFile()
        FileOpen(nf, masirs.masir1.Text & "_Lock.dat", OpenMode.Append)
        ' A record of three blank values is appended, which also creates a missing file. Remove
        ' drops the first matching item, so the blank entry this adds to comboLockn is taken out
        ' again before anyone sees it.
        WriteLine(nf, "", "", "")
        FileClose(nf)
        FileOpen(nf, masirs.masir1.Text & "_Lock.dat", OpenMode.Input)
        Do Until EOF(nf)
            Input(nf, tcode)
            Input(nf, tDe)
            Input(nf, Tn2)
            comboLockn.Items.Add(tcode)
        Loop
        FileClose(nf)
        SetAttr(masirs.masir1.Text & "_Lock.dat", vbHidden)
        comboLockn.Text = ""
        comboLockn.Items.Remove("")
    End Sub

    ''' <summary>
    ''' In mode 0, and only for a station whose loaded ground elevation (DG2 column 4) is 0, sets
    ''' its ground elevation to the height of the straight line between the first left point and the
    ''' first right point at x = 0, rounded to 2 decimals. Example: left (2, 101) and right (4, 104)
    ''' give X0 = -2, so the height is 3/6 × 2 + 101 = 102. If both first offsets are blank, XN - X0
    ''' is 0 and the Single division gives NaN instead of raising an error.
    ''' </summary>
    Private Sub Groundelev()
        Dim F As Integer
        If comboR.SelectedIndex = 0 And Val(DG2.Rows(comboname.SelectedIndex).Cells(4).Value) = 0 Then
            Dim X0, XN, xx, Y0, Yn, yy As Single
            X0 = -Val(DG1.Rows(0).Cells(0).Value)
            Y0 = Val(DG1.Rows(0).Cells(1).Value)
            XN = Val(DG1.Rows(0).Cells(2).Value)
            Yn = Val(DG1.Rows(0).Cells(3).Value)
            xx = 0

            yy = (Yn - Y0) / (XN - X0) * (xx - X0) + Y0
            yy = Math.Round(yy, 2)
            Dim stname As String
            For F = 0 To DG2.RowCount - 2
                stname = DG2.Rows(F).Cells(0).Value
                ' The result goes into DG2 and TxtGe; save55 later copies TxtGe back into DG2, and
                ' Button1 writes it to _vol1.
                If comboname.Text = stname Then DG2.Rows(F).Cells(2).Value = CStr(yy) : TxtGe.Text = DG2.Rows(F).Cells(2).Value
            Next
        End If
    End Sub
    Private Sub DG1_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DG1.CellContentClick
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click

        Close()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Every step below goes on even if an earlier one fails.
        On Error Resume Next
        draw3.Close()
        ' save55 runs while the edited flag is set. That puts the current station's grid into the
        ' working file before the working file is copied back below.
        If Val(tediT.Text) = 1 Then Call save55()
        ' The original _vol2 is deleted and the working file takes its name. This is why the later
        ' delete of sytalin.jpg in FormClosed finds nothing.
        SetAttr(tmasir2.Text, vbArchive)
        Kill(tmasir2.Text)
        Rename(tmasir2.Text & "sytalin.jpg", tmasir2.Text)


        Dim nf As Integer
        nf = FreeFile()

        SetAttr(tmasir1.Text, vbArchive)
        Kill(tmasir1.Text)
        ' _vol1 is rebuilt from DG2 with four values per station; column 4 is not saved.
        FileOpen(nf, tmasir1.Text, OpenMode.Append)
        Dim F As Integer
        For F = 0 To DG2.RowCount - 2

            WriteLine(nf, DG2.Rows(F).Cells(0).Value, Val(Val(DG2.Rows(F).Cells(1).Value)), Val(DG2.Rows(F).Cells(2).Value), Val(DG2.Rows(F).Cells(3).Value))

        Next
        FileClose(nf)
        SetAttr(tmasir1.Text, vbHidden)
        SetAttr(tmasir2.Text, vbHidden)

        SetAttr(masirs.masir1.Text & "_Lock.dat", vbArchive)
        Kill(masirs.masir1.Text & "_Lock.dat")
        nf = FreeFile()

        ' One record for each locked station: its name, chainage and column 3 value. Setting
        ' Comboname2's text finds the station's DG2 row, because Comboname2 lists the stations in
        ' DG2 order.
        FileOpen(nf, masirs.masir1.Text & "_Lock.dat", OpenMode.Append)
        For F = 1 To comboLockn.Items.Count
            comboLockn.SelectedIndex = F - 1
            Comboname2.Text = comboLockn.Text
            WriteLine(nf, comboLockn.Text, Val(DG2.Rows(Comboname2.SelectedIndex).Cells(1).Value), Val(DG2.Rows(Comboname2.SelectedIndex).Cells(3).Value))
        Next
        FileClose(nf)
        SetAttr(masirs.masir1.Text & "_Lock.dat", vbHidden)
        Close()
    End Sub

    ''' <summary>
    ''' Writes the current station's DG1 grid and header fields into the working file and then
    ''' clears the edited flag. If row 0 has no left offset it returns at once: nothing is saved and
    ''' the flag stays 1.
    ''' </summary>
    Sub save55()

        If CStr(DG1.Rows(0).Cells(0).Value) = "" Then Exit Sub

        Dim tina(200) As String
        Dim txmas1, txmas2, tnomas, txt, grfill, lbltag As String
        Dim F As Integer
        Dim nf As Integer
        nf = FreeFile()
        ' Records are copied to sytalin1.jpg, with the current station's record rebuilt from the
        ' grid, and then the new file takes the old name. Each record is 6 header values followed
        ' by 200 grid values.
        FileOpen(nf, tmasir2.Text & "sytalin.jpg", OpenMode.Input)
        FileOpen(2, tmasir2.Text & "sytalin1.jpg", OpenMode.Append)
        Do Until EOF(nf)
            Input(nf, txmas1) : Input(nf, txmas2) : Input(nf, tnomas) : Input(nf, txt)
            Input(nf, grfill) : Input(nf, lbltag)
            For F = 1 To 200
                Input(nf, tina(F))
            Next
            If comboname.Text = txmas1 Then
                ' The sixth header value is the comboR mode index, which
                ' comboname_SelectedIndexChanged reads back as lbltag.
                WriteLine(2, comboname.Text, tType.Text, lblfill.Text, lblcut.Text, txttype.Text, comboR.SelectedIndex)
                For F = 0 To 49
                    ' Blank cells are given an empty string value before they are written.
                    If CStr(DG1.Rows(F).Cells(0).Value) = "" Then DG1.Rows(F).Cells(0).Value = ""
                    If CStr(DG1.Rows(F).Cells(1).Value) = "" Then DG1.Rows(F).Cells(1).Value = ""
                    If CStr(DG1.Rows(F).Cells(2).Value) = "" Then DG1.Rows(F).Cells(2).Value = ""
                    If CStr(DG1.Rows(F).Cells(3).Value) = "" Then DG1.Rows(F).Cells(3).Value = ""
                    With DG1
                        ' Values are written row by row as left offset, left elevation, right
                        ' offset, right elevation, 200 in all; the loader relies on this order
                        ' when it reads them back with Step 4.
                        WriteLine(2, CStr(.Rows(F).Cells(0).Value))
                        WriteLine(2, CStr(.Rows(F).Cells(1).Value))
                        WriteLine(2, CStr(.Rows(F).Cells(2).Value))
                        WriteLine(2, CStr(.Rows(F).Cells(3).Value))
                    End With
                Next
            Else
                WriteLine(2, txmas1, txmas2, tnomas, txt, grfill, lbltag)
                For F = 1 To 200
                    WriteLine(2, tina(F))
                Next
            End If
        Loop
        FileClose()
        FileClose(2)
        Kill(tmasir2.Text & "sytalin.jpg")
        Rename(tmasir2.Text & "sytalin1.jpg", tmasir2.Text & "sytalin.jpg")
        ' Copies the edited ground and project elevations into DG2, which Button1 writes to _vol1.
        DG2.Rows(comboname.SelectedIndex).Cells(2).Value = TxtGe.Text
        DG2.Rows(comboname.SelectedIndex).Cells(3).Value = TxtPe.Text

        tediT.Text = 0
    End Sub
    ''' <summary>
    ''' Marks the grid as edited and checks the value just entered. Offsets in columns 0 and 2 from
    ''' the second row on must be above 0 and larger than the offset in the row above, or they are
    ''' cleared: with 3 in row 0, entering 2 in row 1 leaves row 1 blank. Editing an elevation
    ''' redraws the preview and recomputes the ground elevation.
    ''' </summary>
    Private Sub DG1_CellEndEdit(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DG1.CellEndEdit
        tediT.Text = 1
        Dim cocol, rowin As Integer

        cocol = Val(DG1.CurrentCell.ColumnIndex)
        rowin = Val(DG1.CurrentCell.RowIndex)
        If cocol = 0 And rowin >= 1 Then If Val(DG1.Rows(rowin).Cells(0).Value) <= 0 Or Val(DG1.Rows(rowin).Cells(0).Value) <= Val(DG1.Rows(rowin - 1).Cells(0).Value) Then DG1.Rows(rowin).Cells(cocol).Value = ""
        If cocol = 2 And rowin >= 1 Then If Val(DG1.Rows(rowin).Cells(2).Value) <= 0 Or Val(DG1.Rows(rowin).Cells(cocol).Value) <= Val(DG1.Rows(rowin - 1).Cells(cocol).Value) Then DG1.Rows(rowin).Cells(cocol).Value = ""

        ' The value becomes a number, so a cleared or text entry becomes 0.
        DG1.Rows(rowin).Cells(cocol).Value = Val(DG1.Rows(rowin).Cells(cocol).Value)

        If cocol = 0 Or cocol = 2 Then
            ' A 0 offset is shown as blank except in row 0, where 0 is kept.
            If rowin > 0 And Val(DG1.Rows(rowin).Cells(cocol).Value) = 0 Then DG1.Rows(rowin).Cells(cocol).Value = ""
        End If
        If cocol = 1 Or cocol = 3 Then
            If CheckBox1.Checked = True Then Call ground_grid()
            If comboR.SelectedIndex = 0 Then Call Groundelev()
            If CheckBox1.Checked = True Then Call drawground()
        End If

    End Sub

    ''' <summary>
    ''' The station is saved on entering the selector, before a new selection overwrites DG1 from
    ''' the working file.
    ''' </summary>
    Private Sub comboname_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles comboname.Enter
        If Val(tediT.Text) = 1 Then Call save55()
    End Sub
    ''' <summary>
    ''' Loads the selected station: it syncs the other two selectors, reads the working file up to
    ''' the matching record, and fills the header fields and DG1 from it. If no record matches, DG1
    ''' keeps its previous contents.
    ''' </summary>
    Private Sub comboname_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles comboname.SelectedIndexChanged
        ' These assignments run the other selectors' handlers, which set comboname back to the
        ' same index, so the calls stop there.
        comboch.SelectedIndex = comboname.SelectedIndex
        listname.SelectedIndex = comboname.SelectedIndex
        Dim tina(200) As String
        Dim txmas1, txmas2, tnomas, txt, grfill, lbltag As String

        Dim nf As Integer
        nf = FreeFile()
        FileOpen(nf, tmasir2.Text & "sytalin.jpg", OpenMode.Input)
        Do Until EOF(nf)
            Input(nf, txmas1) : Input(nf, txmas2) : Input(nf, tnomas) : Input(nf, txt)
            Input(nf, grfill) : Input(nf, lbltag)
            Dim F As Integer
            For F = 1 To 200
                Input(nf, tina(F))
            Next
            If comboname.Text = txmas1 Then
                tType.Text = txmas2
                ComboT.Text = txmas2
                lblfill.Text = tnomas
                lblcut.Text = txt
                txttype.Text = grfill
                ' The stored mode is restored only when the record has a first grid value.
                If tina(1) <> "" Then comboR.SelectedIndex = Val(lbltag)
                Dim F1 As Integer
                F1 = 1

                ' The four loops place value k (1 to 200) in row (k - 1) \ 4, column (k - 1) Mod
                ' 4; for example, tina(6) goes to row 1, column 1.
                For F = 1 To 200 Step 4
                    With DG1
                        .Rows(F1 - 1).Cells(0).Value = tina(F)
                    End With
                    F1 = F1 + 1
                Next
                F1 = 1
                For F = 2 To 200 Step 4
                    With DG1
                        .Rows(F1 - 1).Cells(1).Value = tina(F)
                    End With
                    F1 = F1 + 1
                Next
                F1 = 1
                For F = 3 To 200 Step 4
                    With DG1
                        .Rows(F1 - 1).Cells(2).Value = tina(F)
                    End With
                    F1 = F1 + 1
                Next
                F1 = 1
                For F = 4 To 200 Step 4
                    With DG1
                        .Rows(F1 - 1).Cells(3).Value = tina(F)
                    End With
                    F1 = F1 + 1
                Next
                Exit Do
            End If
        Loop
        FileClose()

        ' Lock
        comboLockn.Text = comboname.Text
        ' The lock buttons and TxtPe's colour show whether the station is treated as locked:
        ' Unlock with a green background, or Lock with white.
        If comboLockn.Text = comboname.Text Then BUnLock.Visible = True : BLock.Visible = False : TxtPe.BackColor = Drawing.Color.GreenYellow _
        Else BUnLock.Visible = False : BLock.Visible = True : TxtPe.BackColor = Drawing.Color.White

        If CheckBox1.Checked = True Then draw3.stname.SelectedIndex = comboname.SelectedIndex

        ' These show DG2 columns 2 and 3; save55 copies them back after an edit.
        TxtGe.Text = Val(DG2.Rows(comboname.SelectedIndex).Cells(2).Value)
        TxtPe.Text = Val(DG2.Rows(comboname.SelectedIndex).Cells(3).Value)

    End Sub

    Private Sub comboch_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles comboch.Enter
        If Val(tediT.Text) = 1 Then Call save55()
    End Sub

    Private Sub comboch_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles comboch.SelectedIndexChanged
        comboname.SelectedIndex = comboch.SelectedIndex
    End Sub

    Private Sub listname_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles listname.Enter

    End Sub
    Private Sub listname_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles listname.SelectedIndexChanged
        ' Saves before the index change reloads the grid.
        If Val(tediT.Text) = 1 Then Call save55()
        comboname.SelectedIndex = listname.SelectedIndex

    End Sub
    ''' <summary>
    ''' Disabling the box while it works stops it from being toggled again before draw3 is set up.
    ''' Checking it opens draw3 and fills draw3's station lists from _vol1 on disk, so values
    ''' changed only in DG2 are not shown there until OK.
    ''' </summary>
    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        CheckBox1.Enabled = False
        If CheckBox1.Checked = True Then
            draw3.Show()
            Dim nf As Integer
            nf = FreeFile()
            Dim Tt As String
            Dim T1 As String
            Dim Te As String
            Dim T2 As String
            FileOpen(nf, tmasir1.Text, OpenMode.Input)
            Do Until EOF(nf)
                Input(nf, Tt)
                Input(nf, T1)
                Input(nf, Te)
                Input(nf, T2)

                draw3.stname.Items.Add(Tt) : draw3.stch.Items.Add(Int(Val(T1)) \ 1000 & "+" & Val(T1) - (Int(Val(T1)) \ 1000) * 1000)
            Loop
            FileClose()
            If Val(LblN.Text) <> 0 Then draw3.stname.SelectedIndex = 0
        ElseIf CheckBox1.Checked = False Then
            draw3.Close()
        End If
        CheckBox1.Enabled = True
    End Sub

    Private Sub lblfill_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblfill.TextChanged
        If CheckBox1.Checked = True Then draw3.stfill.Text = lblfill.Text
    End Sub

    Private Sub lblcut_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblcut.TextChanged
        If CheckBox1.Checked = True Then draw3.stcut.Text = lblcut.Text
    End Sub

    ''' <summary>
    ''' Builds a sheet in a new draw1 drawing: for each station, selects it in draw3, copies the
    ''' entities from draw3 and pastes them at (nn, rr). nn and rr start at 0, and section_print's
    ''' orientation (rbh or rbv) and per-sheet count (combon) decide how they move.
    ''' </summary>
    Friend Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click

        draw1.Show()

        CheckBox1.Checked = True
        If Val(LblN.Text) > 1 Then draw3.stname.SelectedIndex = 1
        draw3.ToolColor.Checked = False

        CadApi.CadFileNew(draw1.hDwg, draw1.hVecWnd)
        Call kk1_0()

        Dim agi As Integer
        Dim nn As Single
        Dim rr As Single
        For agi = 0 To Val(LblN.Text) - 1
            draw3.stname.SelectedIndex = agi
            Call kadr_section()

            CadApi2.CadSelectByLayer(draw3.hDwg, -1)
            CadApi.CadExecute(draw3.hDwg, draw3.hVecWnd, 303)
            ' The vertical paste position is lowered by the DG2 column 4 value of the row selected
            ' in comboname.
            CadApi2.CadCbPaste(draw1.hDwg, draw1.hVecWnd, nn, rr - Val(DG2.Rows(comboname.SelectedIndex).Cells(4).Value), 0)

            If section_print.rbh.Checked = True And section_print.combon.Text = "1" Then nn = nn + 58
            If section_print.rbv.Checked = True And section_print.combon.Text = "1" Then nn = nn + 40

            If section_print.rbh.Checked = True And section_print.combon.Text = "2" Then
                ' agi / 2 = agi \ 2 holds only for even agi. With rbh and "2": station 0 goes at
                ' (0,0), station 1 at (0,-19), station 2 at (58,0), so stations are placed in
                ' pairs, one above the other.
                If agi / 2 = agi \ 2 Then
                    rr = rr - 19
                Else
                    nn = nn + 58
                    rr = rr + 19
                End If
            End If
            If section_print.rbv.Checked = True And section_print.combon.Text = "2" Then
                If agi / 2 = agi \ 2 Then
                    rr = rr - 28
                Else
                    nn = nn + 40
                    rr = rr + 28
                End If
            End If

            ' For "3", neither offset changes.
            If section_print.rbh.Checked = True And section_print.combon.Text = "3" Then
            End If
            If section_print.rbv.Checked = True And section_print.combon.Text = "3" Then
            End If

            If section_print.rbh.Checked = True And section_print.combon.Text = "4" Then
                ' For "4", an extra 4 is added to nn after every fourth station, on top of the
                ' per-pair move.
                If (agi + 1) / 4 = (agi + 1) \ 4 Then nn = nn + 4
                If agi / 2 = agi \ 2 Then
                    rr = rr - 38
                Else
                    nn = nn + 56 : rr = rr + 38
                End If
            End If
            If section_print.rbv.Checked = True And section_print.combon.Text = "4" Then
                If (agi + 1) / 4 = (agi + 1) \ 4 Then nn = nn + 4
                If agi / 2 = agi \ 2 Then
                    rr = rr - 56
                Else
                    nn = nn + 38 : rr = rr + 56
                End If
            End If

        Next

        CadApi2.CadSelectByLayer(draw1.hDwg, 0)
        CadApi2.CadUpdate(draw1.hDwg)

        CadApi2.CadRegen(draw1.hDwg)
        CadApi.CadExecute(draw1.hDwg, draw1.hVecWnd, 102)

        draw1.BringToFront()
        draw1.Opacity = 1

    End Sub

    ''' <summary>
    ''' The items are cleared and added again on each opening so they do not pile up. e.Cancel is
    ''' set to False because a ContextMenuStrip cancels its opening when it has no items, as this
    ''' one has when it is first created.
    ''' </summary>
    Sub cms_Opening(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)
        MenuStrip.Items.Clear()
        MenuStrip.Items.Add("Select All", Nothing, New System.EventHandler(AddressOf windowNewMenuall_Click))
        MenuStrip.Items.Add("Copy", Nothing, New System.EventHandler(AddressOf windowNewMenucopy_Click))
        e.Cancel = False
    End Sub

    Sub windowNewMenuall_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        DG1.SelectAll()
    End Sub

    Sub windowNewMenucopy_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Copied text includes the column headers.
        DG1.ClipboardCopyMode = DataGridViewClipboardCopyMode.EnableAlwaysIncludeHeaderText
        If (DG1.GetCellCount(DataGridViewElementStates.Selected) > 0) Then
            Try
                Clipboard.Clear()
                ' If the clipboard cannot be opened, the resulting ExternalException is ignored
                ' and nothing is copied.
                Clipboard.SetDataObject(DG1.GetClipboardContent()) 'save it to the clipboard
            Catch ex As ExternalException
            End Try
        End If
    End Sub

    Private Sub add_R_menu()
        MenuStrip = New ContextMenuStrip
        AddHandler MenuStrip.Opening, AddressOf cms_Opening
        DG1.ContextMenuStrip = MenuStrip
    End Sub

    Private Sub TxtGe_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtGe.KeyDown
        ' Typing in the ground elevation marks the station as edited, so save55 will copy TxtGe
        ' into DG2.
        tediT.Text = 1
    End Sub

    Private Sub TxtGe_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtGe.TextChanged
    End Sub

    Private Sub TxtPe_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtPe.KeyDown
        ' Typing in the project elevation marks the station as edited, so save55 will copy TxtPe
        ' into DG2.
        tediT.Text = 1
    End Sub

    Private Sub TxtPe_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtPe.TextChanged
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        station_add.ShowDialog()
    End Sub

    Private Sub ComboT_DropDownClosed(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboT.DropDownClosed
        ' tType is the type that save55 writes as the record's second header value.
        tType.Text = ComboT.Text
        tediT.Text = 1
    End Sub

    Private Sub ComboT_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboT.Enter

    End Sub

    Private Sub ComboT_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboT.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' GroupBox2 is shown or hidden, and the controls below it move 94 pixels down or up to make or
    ''' free room for it.
    ''' </summary>
    Private Sub CheckBox3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox3.CheckedChanged
        If CheckBox3.Checked = False Then
            GroupBox2.Visible = False
            CheckBox3.Top = CheckBox3.Top - 94
            CheckBox1.Top = CheckBox1.Top - 94
            Button4.Top = Button4.Top - 94

        ElseIf CheckBox3.Checked = True Then
            GroupBox2.Visible = True
            CheckBox3.Top = CheckBox3.Top + 94
            CheckBox1.Top = CheckBox1.Top + 94
            Button4.Top = Button4.Top + 94
        End If
    End Sub

    Private Sub BLock_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BLock.Click

        ' comboLockn holds the names of locked stations; Button1 writes them to _Lock.dat. Hiding
        ' BLock stops the same name from being added twice in a row.
        comboLockn.Items.Add(comboname.Text)
        BUnLock.Visible = True : BLock.Visible = False : TxtPe.BackColor = Drawing.Color.GreenYellow
    End Sub

    Private Sub BUnLock_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BUnLock.Click
        ' Removing the name means the station is not written to _Lock.dat on OK.
        comboLockn.Items.Remove(comboname.Text)
        BUnLock.Visible = False : BLock.Visible = True : TxtPe.BackColor = Drawing.Color.White
    End Sub

    Private Sub Button5_Click(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub

End Class
