' Edits the list of horizontal alignment vertices kept in the file at masirs.masir1.Text plus
' "_horizontal1.mpg", shown in the 18-column grid DG1. Loading reads 17 fields per vertex with
' Input and turns each stored kind code "C1" to "C5" into the language-dependent label held in the
' fields C1 to C5. Saving with Button1 turns the labels back into codes and rewrites the file with
' WriteLine in the same field order. Editing an X or Y cell recomputes the deflection angle of
' every interior vertex into column 6, and clicking or typing in a row shows only the parameter
' columns its curve kind uses. Row insertions and removals renumber, rename and restripe the rows
' through the RowsAdded and RowsRemoved handlers.
Imports System.Math

Public Class Horizontal
    ''' <summary>
    ''' Display labels for the five curve kinds, set in Horizontal_Load to Persian or English text.
    ''' Cells 3 and 4 hold these labels, the visibility handlers compare cell 3 against them, and
    ''' Button1_Click maps them back to the stored codes "C1" to "C5", so each label has to differ
    ''' from the other four.
    ''' </summary>
    Dim C1, C2, C3, C4, C5 As String
    ''' <summary>
    ''' Context menu for DG1, created once by add_R_menu; cms_Opening refills its items every time
    ''' it opens.
    ''' </summary>
    Dim MenuStrip As ContextMenuStrip

    ''' <summary>
    ''' Attaches the form to main as its MDI parent and shows main, so the form opens inside that
    ''' window.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        MdiParent = main
        main.Show()
    End Sub

    ''' <summary>
    ''' Builds the grid in a fixed order: column count and labels first, then the records from the
    ''' file, then widths, headers and hidden columns, and last the context menu. The column count
    ''' must be set before any row is filled, and the labels C1 to C5 before the records, since each
    ''' stored code is turned into a label as it is read.
    ''' </summary>
    Private Sub Horizontal_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim Element, Cc1, Cc12, Cc13, Cc14, Cc15, Akharin_X, Akharin_Y, Cc16, Cc17, Cc18, X, Y, Z, V, A, B, D, E1, F1 As String
        Dim Nf As Integer
        Dim I As Integer
        ' Makes Button1, which saves and closes, the form's accept button.
        AcceptButton = Button1
        ' Column layout used by every method here: 0 vertex name, 1 X, 2 Y, 3 hidden kind label, 4
        ' kind picker, 5 R, 6 computed deflection angle, 7 to 17 the kind parameters. All cells
        ' are addressed by these fixed indices.
        DG1.ColumnCount = 18
        ' This is the same path that Button1_Click deletes and rewrites.
        tmasir1.Text = masirs.masir1.Text + "_horizontal1.mpg"
        C1 = "قوس ساده"
        C2 = "قوس دومرکزی"
        C3 = "قوس سه مرکزی"
        C4 = "قوس سرپانتین"
        C5 = "قوس کلوتوئید"
        Me.Text = "قوس های افقی"
        ' English labels are used only when main.ttt1.Text is exactly "English"; otherwise the
        ' Persian labels set above stay.
        If main.ttt1.Text = "English" Then
            Label13.Text = "Number of Records"
            GroupBox1.Text = "Horizontal Alignment"
            Me.Text = "Horizontal Alignment"
            C1 = "Simple Circular Curve"
            C2 = "Tow-centerd Compound Curve"
            C3 = "Three-centerd Compound Curve"
            C4 = "Reverse Loop Curve,Serpentine"
            C5 = "Spiral curve,Transition"
        End If
        ' These five labels are the choices Column5 offers; a value picked in column 4 is copied
        ' to cell 3 by DG1_CellEndEdit.
        Column5.Items.AddRange(New Object() {C1, C2, C3, C4, C5})

        Cc1 = ""
        Cc12 = ""
        Cc13 = ""
        Cc14 = ""
        Cc15 = ""
        ' FreeFile gives an unused file number, which is used for both opens below.
        Nf = FreeFile()

        ' Opening in Append mode and closing at once creates an empty file when none exists, so
        ' the Input-mode open below does not fail and an empty file simply yields no rows.
        FileOpen(Nf, tmasir1.Text, OpenMode.Append)
        ' FileClose with no argument closes every file opened with FileOpen, not only Nf.
        FileClose()
        I = 1
        FileOpen(Nf, tmasir1.Text, OpenMode.Input)
        ' Each pass reads one vertex record of 17 fields into row I - 1, in the same order
        ' Button1_Click writes them.
        While EOF(Nf) = False

            ' Setting RowCount to I + 1 keeps one row past the record being filled as the blank
            ' last row. It also raises DG1_RowsAdded, whose number and "<NEW>" mark in cell 0 of
            ' the filled row are overwritten below by the stored vertex name.
            DG1.RowCount = I + 1
            Input(Nf, Element)
            Input(Nf, Cc1)
            Input(Nf, Cc12)
            Input(Nf, Cc13)
            ' No field goes to Cc14: the fifth field of a record is R and lands in cell 5.
            Input(Nf, Cc15)
            Input(Nf, Cc16)
            Input(Nf, Cc17)

            Input(Nf, Cc18)
            Input(Nf, X)
            Input(Nf, Y)
            Input(Nf, Z)
            Input(Nf, V)
            Input(Nf, A)
            Input(Nf, B)
            Input(Nf, D)
            Input(Nf, E1)
            Input(Nf, F1)

            ' Cells 0 to 2 take the vertex name and the X and Y text as read; no number check is
            ' made here.
            DG1.Rows(I - 1).Cells(0).Value = Element
            DG1.Rows(I - 1).Cells(1).Value = Cc1
            DG1.Rows(I - 1).Cells(2).Value = Cc12

            ' The stored code picks the label. A code other than "C1" to "C5", such as an empty
            ' one, leaves cells 3 and 4 empty, which the visibility handlers treat as no kind.
            If Cc13 = "C1" Then DG1.Rows(I - 1).Cells(3).Value = C1
            If Cc13 = "C2" Then DG1.Rows(I - 1).Cells(3).Value = C2
            If Cc13 = "C3" Then DG1.Rows(I - 1).Cells(3).Value = C3
            If Cc13 = "C4" Then DG1.Rows(I - 1).Cells(3).Value = C4
            If Cc13 = "C5" Then DG1.Rows(I - 1).Cells(3).Value = C5

            ' Column 3 keeps the kind label hidden; the visible column 4 carries the same label
            ' for picking.
            DG1.Columns(3).Visible = False
            If Cc13 = "C1" Then DG1.Rows(I - 1).Cells(4).Value = C1
            If Cc13 = "C2" Then DG1.Rows(I - 1).Cells(4).Value = C2
            If Cc13 = "C3" Then DG1.Rows(I - 1).Cells(4).Value = C3
            If Cc13 = "C4" Then DG1.Rows(I - 1).Cells(4).Value = C4
            If Cc13 = "C5" Then DG1.Rows(I - 1).Cells(4).Value = C5

            ' Cells 5 to 17 take the remaining 13 fields in file order: R, the stored deflection
            ' angle, then the eleven kind parameters.
            DG1.Rows(I - 1).Cells(5).Value = Cc15
            DG1.Rows(I - 1).Cells(6).Value = Cc16
            DG1.Rows(I - 1).Cells(7).Value = Cc17
            DG1.Rows(I - 1).Cells(8).Value = Cc18
            DG1.Rows(I - 1).Cells(9).Value = X
            DG1.Rows(I - 1).Cells(10).Value = Y
            DG1.Rows(I - 1).Cells(11).Value = Z
            DG1.Rows(I - 1).Cells(12).Value = V
            DG1.Rows(I - 1).Cells(13).Value = A
            DG1.Rows(I - 1).Cells(14).Value = B
            DG1.Rows(I - 1).Cells(15).Value = D
            DG1.Rows(I - 1).Cells(16).Value = E1
            DG1.Rows(I - 1).Cells(17).Value = F1
            I = I + 1
        End While
        FileClose()
        LblN.Text = CStr(I - 1)

        DG1.Columns(0).Width = 50
        ' The last argument is the GDI character set of the font, passed as a Byte.
        DG1.Font = New Font("Tahoma", 8.25!, FontStyle.Regular, GraphicsUnit.Point, CType(178, Byte))
        ' Sorting is turned off on every column because row order is the vertex order, which the
        ' angle calculation and the saved file both follow.
        DG1.Columns(0).SortMode = DataGridViewColumnSortMode.NotSortable
        DG1.Columns(1).SortMode = DataGridViewColumnSortMode.NotSortable
        DG1.Columns(2).SortMode = DataGridViewColumnSortMode.NotSortable
        DG1.Columns(3).SortMode = DataGridViewColumnSortMode.NotSortable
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
        DG1.Columns(15).SortMode = DataGridViewColumnSortMode.NotSortable
        DG1.Columns(16).SortMode = DataGridViewColumnSortMode.NotSortable
        DG1.Columns(17).SortMode = DataGridViewColumnSortMode.NotSortable
        ' Columns 3 and 6 are filled only by code: 3 from the picker in column 4, 6 from the angle
        ' calculation.
        DG1.Columns(3).ReadOnly = True
        DG1.Columns(6).ReadOnly = True

        ' Headers of columns 0, 3 and 4 are Persian by default and replaced below when
        ' main.ttt1.Text is "English"; the other headers are the same in both languages.
        DG1.Columns(0).HeaderText = "سومه"
        DG1.Columns(1).HeaderCell.Value = "X"
        DG1.Columns(2).HeaderCell.Value = "Y"
        DG1.Columns(3).HeaderCell.Value = "نوع قوس"
        DG1.Columns(4).HeaderCell.Value = "انتخاب نوع قوس"
        DG1.Columns(5).HeaderCell.Value = "R(m)"
        DG1.Columns(6).HeaderCell.Value = "∆̊"


        If main.ttt1.Text = "English" Then
            DG1.Columns(0).HeaderText = "Vertex"
            DG1.Columns(3).HeaderCell.Value = "Kind"
            DG1.Columns(4).HeaderCell.Value = "Select Kind"
        End If
        DG1.Columns(7).HeaderCell.Value = "R2/R1"
        DG1.Columns(8).HeaderCell.Value = "R1/R2"
        DG1.Columns(9).HeaderCell.Value = "R3/R2"
        DG1.Columns(10).HeaderCell.Value = "P1"
        DG1.Columns(11).HeaderCell.Value = "P2"
        DG1.Columns(12).HeaderCell.Value = "R"
        DG1.Columns(13).HeaderCell.Value = "m"
        DG1.Columns(14).HeaderCell.Value = "n"
        DG1.Columns(15).HeaderCell.Value = "V"
        DG1.Columns(16).HeaderCell.Value = "e"
        DG1.Columns(17).HeaderCell.Value = "f"

        DG1.Columns(1).Width = 70
        DG1.Columns(2).Width = 70
        DG1.Columns(3).Width = 90
        DG1.Columns(4).Width = 105
        DG1.Columns(5).Width = 70
        DG1.Columns(6).Width = 50

        DG1.Columns(7).Width = 60
        DG1.Columns(8).Width = 60
        DG1.Columns(9).Width = 60
        DG1.Columns(10).Width = 60
        DG1.Columns(11).Width = 60
        DG1.Columns(12).Width = 60
        DG1.Columns(13).Width = 60
        DG1.Columns(14).Width = 60
        DG1.Columns(15).Width = 60
        DG1.Columns(16).Width = 60
        DG1.Columns(17).Width = 60
        Dim Sh As Integer
        ' Row headers get 1-based numbers for every row but the last, blank one; DG1_RowsAdded and
        ' DG1_RowsRemoved redo this after each change.
        For I = 1 To DG1.RowCount - 1

            DG1.Rows(I - 1).HeaderCell.Value = CStr(I)
            Sh = 1
            Sh += 2
        Next
        '````````````````````````````````````````````````````````
        '####غير فعال کردن ستونها####
        '````````````````````````````````````````````````````````
        DG1.Columns(7).Visible = False
        ' With column 7 above, all eleven parameter columns start hidden; the current row's kind
        ' shows the ones it needs on the next click or key release.
        DG1.Columns(8).Visible = False
        DG1.Columns(9).Visible = False
        DG1.Columns(10).Visible = False
        DG1.Columns(11).Visible = False
        DG1.Columns(12).Visible = False
        DG1.Columns(13).Visible = False
        DG1.Columns(14).Visible = False
        DG1.Columns(15).Visible = False
        DG1.Columns(16).Visible = False
        DG1.Columns(17).Visible = False
        ' The menu is built last; cms_Opening relies on the MenuStrip field set there.
        add_R_menu()

    End Sub

    Private Sub GroupBox1_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupBox1.Enter

    End Sub

    ''' <summary>
    ''' Shows only the parameter columns the clicked row's kind uses and blanks that row's cells in
    ''' the other parameter columns, so a row that changed kind keeps no leftover values. Visibility
    ''' is grid-wide, so it follows the row last clicked. Kinds map to columns as: none for an empty
    ''' kind or C1, 7 for C2, 8 to 11 for C3, 12 and 13 for C4, 14 to 17 for C5. DG1_KeyUp repeats
    ''' this logic and must change with it.
    ''' </summary>
    Private Sub DG1_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DG1.CellClick
        Dim X, Y, Z As Single
        X = DG1.CurrentCell.ColumnIndex
        Y = DG1.CurrentCell.RowIndex
        ' Cell 3, not the picker in cell 4, decides the kind; it follows cell 4 only once an edit
        ' of cell 4 ends.
        If (DG1.Rows(Y).Cells(3).Value = "") Then
            DG1.Columns(7).Visible = False
            DG1.Columns(8).Visible = False
            DG1.Columns(9).Visible = False
            DG1.Columns(10).Visible = False
            DG1.Columns(11).Visible = False
            DG1.Columns(12).Visible = False
            DG1.Columns(13).Visible = False
            DG1.Columns(14).Visible = False
            DG1.Columns(15).Visible = False
            DG1.Columns(16).Visible = False
            DG1.Columns(17).Visible = False
            DG1.Rows(Y).Cells(7).Value = ""
            DG1.Rows(Y).Cells(8).Value = ""
            DG1.Rows(Y).Cells(9).Value = ""
            DG1.Rows(Y).Cells(10).Value = ""
            DG1.Rows(Y).Cells(11).Value = ""
            DG1.Rows(Y).Cells(12).Value = ""
            DG1.Rows(Y).Cells(13).Value = ""
            DG1.Rows(Y).Cells(14).Value = ""
            DG1.Rows(Y).Cells(15).Value = ""
            DG1.Rows(Y).Cells(16).Value = ""
            DG1.Rows(Y).Cells(17).Value = ""

        ElseIf (DG1.Rows(Y).Cells(3).Value = C1) Then
            ' A simple curve uses no parameter column, so every one is hidden and cleared, the
            ' same as for no kind.
            DG1.Columns(7).Visible = False
            DG1.Columns(8).Visible = False
            DG1.Columns(9).Visible = False
            DG1.Columns(10).Visible = False
            DG1.Columns(11).Visible = False
            DG1.Columns(12).Visible = False
            DG1.Columns(13).Visible = False
            DG1.Columns(14).Visible = False
            DG1.Columns(15).Visible = False
            DG1.Columns(16).Visible = False
            DG1.Columns(17).Visible = False
            DG1.Rows(Y).Cells(7).Value = ""
            DG1.Rows(Y).Cells(8).Value = ""
            DG1.Rows(Y).Cells(9).Value = ""
            DG1.Rows(Y).Cells(10).Value = ""
            DG1.Rows(Y).Cells(11).Value = ""
            DG1.Rows(Y).Cells(12).Value = ""
            DG1.Rows(Y).Cells(13).Value = ""
            DG1.Rows(Y).Cells(14).Value = ""
            DG1.Rows(Y).Cells(15).Value = ""
            DG1.Rows(Y).Cells(16).Value = ""
            DG1.Rows(Y).Cells(17).Value = ""

        ElseIf (DG1.Rows(Y).Cells(3).Value = C2) Then
            ' For C2 only column 7 stays; a row switched from C3 to C2 loses its values in columns
            ' 8 to 11 here, while a value already in column 7 is kept.
            DG1.Columns(7).Visible = True
            DG1.Columns(8).Visible = False
            DG1.Columns(9).Visible = False
            DG1.Columns(10).Visible = False
            DG1.Columns(11).Visible = False
            DG1.Columns(12).Visible = False
            DG1.Columns(13).Visible = False
            DG1.Columns(14).Visible = False
            DG1.Columns(15).Visible = False
            DG1.Columns(16).Visible = False
            DG1.Columns(17).Visible = False
            DG1.Rows(Y).Cells(8).Value = ""
            DG1.Rows(Y).Cells(9).Value = ""
            DG1.Rows(Y).Cells(10).Value = ""
            DG1.Rows(Y).Cells(11).Value = ""
            DG1.Rows(Y).Cells(12).Value = ""
            DG1.Rows(Y).Cells(13).Value = ""
            DG1.Rows(Y).Cells(14).Value = ""
            DG1.Rows(Y).Cells(15).Value = ""
            DG1.Rows(Y).Cells(16).Value = ""
            DG1.Rows(Y).Cells(17).Value = ""
        ElseIf (DG1.Rows(Y).Cells(3).Value = C3) Then
            ' C3 keeps columns 8 to 11 and clears 7 and 12 to 17.
            DG1.Columns(7).Visible = False
            DG1.Columns(8).Visible = True
            DG1.Columns(9).Visible = True
            DG1.Columns(10).Visible = True
            DG1.Columns(11).Visible = True
            DG1.Columns(12).Visible = False
            DG1.Columns(13).Visible = False
            DG1.Columns(14).Visible = False
            DG1.Columns(15).Visible = False
            DG1.Columns(16).Visible = False
            DG1.Columns(17).Visible = False
            DG1.Rows(Y).Cells(7).Value = ""
            DG1.Rows(Y).Cells(12).Value = ""
            DG1.Rows(Y).Cells(13).Value = ""
            DG1.Rows(Y).Cells(14).Value = ""
            DG1.Rows(Y).Cells(15).Value = ""
            DG1.Rows(Y).Cells(16).Value = ""
            DG1.Rows(Y).Cells(17).Value = ""

        ElseIf (DG1.Rows(Y).Cells(3).Value = C4) Then
            ' C4 keeps columns 12 and 13 and clears the rest of 7 to 17.
            DG1.Columns(7).Visible = False
            DG1.Columns(8).Visible = False
            DG1.Columns(9).Visible = False
            DG1.Columns(10).Visible = False
            DG1.Columns(11).Visible = False
            DG1.Columns(12).Visible = True
            DG1.Columns(13).Visible = True
            DG1.Columns(14).Visible = False
            DG1.Columns(15).Visible = False
            DG1.Columns(16).Visible = False
            DG1.Columns(17).Visible = False
            DG1.Rows(Y).Cells(7).Value = ""
            DG1.Rows(Y).Cells(8).Value = ""
            DG1.Rows(Y).Cells(9).Value = ""
            DG1.Rows(Y).Cells(10).Value = ""
            DG1.Rows(Y).Cells(11).Value = ""
            DG1.Rows(Y).Cells(14).Value = ""
            DG1.Rows(Y).Cells(15).Value = ""
            DG1.Rows(Y).Cells(16).Value = ""
            DG1.Rows(Y).Cells(17).Value = ""

        ElseIf (DG1.Rows(Y).Cells(3).Value = C5) Then
            ' C5 keeps columns 14 to 17 and clears 7 to 13.
            DG1.Columns(7).Visible = False
            DG1.Columns(8).Visible = False
            DG1.Columns(9).Visible = False
            DG1.Columns(10).Visible = False
            DG1.Columns(11).Visible = False
            DG1.Columns(12).Visible = False
            DG1.Columns(13).Visible = False
            DG1.Columns(14).Visible = True
            DG1.Columns(15).Visible = True
            DG1.Columns(16).Visible = True
            DG1.Columns(17).Visible = True
            DG1.Rows(Y).Cells(7).Value = ""
            DG1.Rows(Y).Cells(8).Value = ""
            DG1.Rows(Y).Cells(9).Value = ""
            DG1.Rows(Y).Cells(10).Value = ""
            DG1.Rows(Y).Cells(11).Value = ""
            DG1.Rows(Y).Cells(12).Value = ""
            DG1.Rows(Y).Cells(13).Value = ""
        End If

    End Sub

    Private Sub DG1_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DG1.CellContentClick
    End Sub

    Private Sub Combo1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)


    End Sub

    ''' <summary>
    ''' Double-clicking a cell of the vertex column inserts one blank row above the current row;
    ''' DG1_RowsAdded then renumbers and restripes, and angles are not recomputed until an X or Y
    ''' cell is edited.
    ''' </summary>
    Private Sub DG1_CellDoubleClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles DG1.CellDoubleClick

        If DG1.CurrentCell.ColumnIndex = 0 Then
            DG1.Rows.Insert(DG1.CurrentCell.RowIndex, 1)
        End If

    End Sub

    ''' <summary>
    ''' An edit of the kind picker copies the picked label into the hidden kind cell. An edit of X
    ''' or Y recomputes the deflection angle of every interior vertex from its neighbours and writes
    ''' it, rounded to two decimals, to column 6. Rows are taken in grid order as the vertex
    ''' sequence, and the first row and the last data row get no angle. Delta_calc holds a copy of
    ''' the same calculation.
    ''' </summary>
    Private Sub DG1_CellEndEdit(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles DG1.CellEndEdit
        Dim V1, V2 As Single
        Dim T1, T2, T3 As Single
        ' Slopes and angles use fixed arrays with indices 0 to 9999, and the loops reach index
        ' RowCount - 1, so the grid may hold at most 10000 rows here.
        Dim T(9999) As Single
        Dim Alpha_P(9999) As Single
        Dim i, j, c As Integer
        Dim A1, B1, C1, D1, Alpha_i, Alpha_l As Single
        Dim ii As Integer
        Dim X As Single

        X = DG1.CurrentCell.ColumnIndex
        Dim Y As Single
        Y = DG1.CurrentCell.RowIndex

        ' Copying cell 4 to cell 3 lets DG1_CellClick and DG1_KeyUp see the new kind; the columns
        ' themselves change on the next click or key release.
        If X = 4 Then
            DG1.Rows(Y).Cells(3).Value = DG1.Rows(Y).Cells(4).Value
        End If


        ' T(ii) is the slope, Y change over X change, of the leg from row ii - 1 to row ii; T(0)
        ' stays 0. For example rows (0,0) and (100,50) give T(1) = 50 / 100 = 0.5.
        If X = 1 Or X = 2 Then
            For ii = 1 To DG1.RowCount - 2
                V1 = Val(DG1.Rows(ii).Cells(2).Value)
                V2 = Val(DG1.Rows(ii - 1).Cells(2).Value)
                T1 = Val(DG1.Rows(ii).Cells(1).Value)
                T2 = Val(DG1.Rows(ii - 1).Cells(1).Value)
                ' Equal Y values are nudged so a level leg gets a tiny nonzero slope whose sign
                ' follows the X direction, and equal X values are nudged so the divisor is not
                ' zero.
                If V1 = V2 Then V1 += 0.00001
                If T1 = T2 Then T1 += 0.00001
                T(ii) = (V1 - V2) / (T1 - T2)
            Next
            ' T2, T1 and T3 are the X values of rows i - 1, i and i + 1; on the final pass row i +
            ' 1 is the blank last row, and that result is cleared after the loop.
            For i = 1 To DG1.RowCount - 2

                T2 = Val(DG1.Rows(i - 1).Cells(1).Value)

                T1 = Val(DG1.Rows(i).Cells(1).Value)

                T3 = Val(DG1.Rows(i + 1).Cells(1).Value)
                ' A next vertex of the same X lies on the +X side, as the slope nudge above puts it
                ' (by 1, since 0.00001 is lost in a Single of a few hundred).
                If T3 = T1 Then T3 = T1 + 1

                ' Atan gives -90 to 90 degrees and Abs keeps only the size, so slopes of 1 and -1
                ' both give 45.
                Alpha_i = Abs(Math.Atan(T(i))) * (180 / Math.PI)
                Alpha_l = Abs(Math.Atan(T(i + 1))) * (180 / Math.PI)

                ' A1 and B1 keep the signed slopes of the incoming and outgoing legs for the sign
                ' tests below.
                A1 = T(i)
                B1 = T(i + 1)

                ' The branches use whether X rises or falls into and out of the vertex, and the
                ' slope signs, to turn the two acute angles into the deflection. For example, with
                ' (0,0), (100,0), (100,100): T(1) ≈ 0 and T(2) is very large, so Alpha_i ≈ 0 and
                ' Alpha_l ≈ 90. Since 0 <= 100 and the next X is nudged past 100, with both slopes
                ' positive the result is 90 - 0 = 90 degrees.
                If T2 <= T1 Then
                    If T3 <= T1 Then

                        ' Here X rises into the vertex and falls out of it, so each formula below
                        ' measures the angles from 180.
                        If A1 <= 0 Then
                            If B1 >= 0 Then
                                Alpha_P(i) = Abs(180 - (Alpha_i + Alpha_l))
                            ElseIf B1 < 0 Then
                                If Math.Abs(B1) >= Math.Abs(A1) Then
                                    Alpha_P(i) = Math.Abs(Alpha_i + (180 - Alpha_l))
                                Else
                                    Alpha_P(i) = Math.Abs(Alpha_l + (180 - Alpha_i))
                                End If
                            End If

                        ElseIf A1 > 0 Then
                            If B1 >= 0 Then
                                If Math.Abs(A1) <= Math.Abs(B1) Then
                                    Alpha_P(i) = Math.Abs(180 - Alpha_l + Alpha_i)
                                Else
                                    Alpha_P(i) = Math.Abs(180 - Alpha_i + Alpha_l)
                                End If
                            ElseIf B1 < 0 Then
                                Alpha_P(i) = Math.Abs(180 - (Alpha_i + Alpha_l))
                            End If
                        End If

                    ElseIf T3 > T1 Then
                        ' For example (0,0), (100,0), (200,0): both legs are level and get the
                        ' same tiny positive slope, X rises into and out of the vertex, and
                        ' Abs(Alpha_l - Alpha_i) gives 0, no deflection.
                        If B1 >= 0 Then
                            If A1 <= 0 Then
                                Alpha_P(i) = Abs(Alpha_i + Alpha_l)
                            ElseIf A1 > 0 Then
                                Alpha_P(i) = Abs(Alpha_l - Alpha_i)
                            End If
                        ElseIf B1 < 0 Then
                            If A1 <= 0 Then
                                Alpha_P(i) = Abs(Alpha_l - Alpha_i)
                            ElseIf A1 > 0 Then
                                Alpha_P(i) = Abs(Alpha_l + Alpha_i)
                            End If
                        End If
                    End If

                ElseIf T2 > T1 Then
                    If T3 <= T1 Then
                        ' Here X falls into and out of the vertex, so the formulas below combine
                        ' the two angles without a 180 term.
                        If A1 <= 0 Then
                            If B1 >= 0 Then
                                Alpha_P(i) = Abs(Alpha_i + Alpha_l)
                            ElseIf B1 < 0 Then
                                If Math.Abs(A1) >= Math.Abs(B1) Then
                                    Alpha_P(i) = Math.Abs(Alpha_i - Alpha_l)
                                Else
                                    ' The 180 terms cancel, so this equals Abs(Alpha_l - Alpha_i).
                                    Alpha_P(i) = Math.Abs(180 - (180 - Alpha_l + Alpha_i))
                                End If

                            End If
                        ElseIf A1 > 0 Then
                            If B1 >= 0 Then
                                If A1 <= B1 Then
                                    Alpha_P(i) = Math.Abs(Alpha_l - Alpha_i)
                                Else
                                    Alpha_P(i) = Math.Abs(180 - (180 - Alpha_i + Alpha_l))
                                End If
                            ElseIf B1 < 0 Then
                                Alpha_P(i) = Math.Abs(Alpha_i + Alpha_l)
                            End If
                        End If
                    ElseIf T3 > T1 Then
                        ' For example (100,0), (0,0), (0,100): X falls into the vertex, the next X
                        ' equals it and is moved to 1, the level first leg gets a tiny negative
                        ' slope and the vertical second leg a very large positive one, so 180 - (0
                        ' + 90) gives 90 degrees.
                        If A1 <= 0 Then
                            If B1 >= 0 Then
                                Alpha_P(i) = Abs(180 - (Alpha_i + Alpha_l))
                            ElseIf B1 < 0 Then
                                If Math.Abs(B1) >= Math.Abs(A1) Then
                                    Alpha_P(i) = Math.Abs(Alpha_i + (180 - Alpha_l))
                                Else
                                    Alpha_P(i) = Math.Abs(Alpha_l + (180 - Alpha_i))
                                End If


                            End If
                        ElseIf A1 > 0 Then
                            If B1 >= 0 Then
                                If A1 >= B1 Then
                                    Alpha_P(i) = Math.Abs(180 - Alpha_i + Alpha_l)
                                Else
                                    Alpha_P(i) = Math.Abs(180 - Alpha_l + Alpha_i)
                                End If
                            ElseIf B1 < 0 Then
                                Alpha_P(i) = Math.Abs(180 - (Alpha_i + Alpha_l))
                            End If

                        End If
                    End If
                End If
                ' The angle is stored as a number rounded to two decimals, so 89.99999 becomes 90;
                ' Button1_Click later writes it with the invariant culture.
                DG1.Rows(i).Cells(6).Value = Math.Round(Alpha_P(i), 2)
            Next
            ' Row 0 and row RowCount - 2 start and end the alignment and get no deflection, so
            ' their cells are emptied; this also drops the final pass, which used the blank row.
            DG1.Rows(0).Cells(6).Value = ""
            DG1.Rows(DG1.RowCount - 2).Cells(6).Value = ""
        End If
    End Sub

    ''' <summary>
    ''' Fills column 6 for all rows by the same steps as the X and Y branch of DG1_CellEndEdit; X is
    ''' fixed at 1 so that branch always runs. A change to the angle rules has to be made in both
    ''' places.
    ''' </summary>
    Sub Delta_calc()
        Dim V1, V2 As Single
        Dim T1, T2, T3 As Single
        Dim T(9999) As Single
        Dim Alpha_P(9999) As Single
        Dim i, j, c As Integer
        Dim A1, B1, C1, D1, Alpha_i, Alpha_l As Single
        Dim X As Single

        X = 1
        Dim Y As Single
        Y = 1

        If X = 1 Or X = 2 Then
            ' Slope of the leg from row i - 1 to row i, with the same nudges for equal Y or equal
            ' X.
            For i = 1 To DG1.RowCount - 2
                V1 = Val(DG1.Rows(i).Cells(2).Value)
                V2 = Val(DG1.Rows(i - 1).Cells(2).Value)
                T1 = Val(DG1.Rows(i).Cells(1).Value)
                T2 = Val(DG1.Rows(i - 1).Cells(1).Value)
                If V1 = V2 Then V1 += 0.00001
                If T1 = T2 Then T1 += 0.00001
                T(i) = (V1 - V2) / (T1 - T2)
            Next
            ' Each interior vertex is classified by the X direction into and out of it and by the
            ' slope signs, as in DG1_CellEndEdit.
            For i = 1 To DG1.RowCount - 2

                T2 = Val(DG1.Rows(i - 1).Cells(1).Value)

                T1 = Val(DG1.Rows(i).Cells(1).Value)

                T3 = Val(DG1.Rows(i + 1).Cells(1).Value)
                ' An equal next X is moved one unit to the +X side, as in DG1_CellEndEdit.
                If T3 = T1 Then T3 = T1 + 1
                Alpha_i = Abs(Math.Atan(T(i))) * (180 / Math.PI)
                Alpha_l = Abs(Math.Atan(T(i + 1))) * (180 / Math.PI)
                A1 = T(i)
                B1 = T(i + 1)
                If T2 <= T1 Then
                    If T3 <= T1 Then

                        If A1 <= 0 Then
                            If B1 >= 0 Then
                                Alpha_P(i) = Abs(180 - (Alpha_i + Alpha_l))
                            ElseIf B1 < 0 Then
                                If Math.Abs(B1) >= Math.Abs(A1) Then
                                    Alpha_P(i) = Math.Abs(Alpha_i + (180 - Alpha_l))
                                Else
                                    Alpha_P(i) = Math.Abs(Alpha_l + (180 - Alpha_i))
                                End If
                            End If

                        ElseIf A1 > 0 Then
                            If B1 >= 0 Then
                                If Math.Abs(A1) <= Math.Abs(B1) Then
                                    Alpha_P(i) = Math.Abs(180 - Alpha_l + Alpha_i)
                                Else
                                    Alpha_P(i) = Math.Abs(180 - Alpha_i + Alpha_l)
                                End If
                            ElseIf B1 < 0 Then
                                Alpha_P(i) = Math.Abs(180 - (Alpha_i + Alpha_l))
                            End If
                        End If

                    ElseIf T3 > T1 Then
                        If B1 >= 0 Then
                            If A1 <= 0 Then
                                Alpha_P(i) = Abs(Alpha_i + Alpha_l)
                            ElseIf A1 > 0 Then
                                Alpha_P(i) = Abs(Alpha_l - Alpha_i)
                            End If
                        ElseIf B1 < 0 Then
                            If A1 <= 0 Then
                                Alpha_P(i) = Abs(Alpha_l - Alpha_i)
                            ElseIf A1 > 0 Then
                                Alpha_P(i) = Abs(Alpha_l + Alpha_i)
                            End If
                        End If
                    End If

                ElseIf T2 > T1 Then
                    If T3 <= T1 Then
                        If A1 <= 0 Then
                            If B1 >= 0 Then
                                Alpha_P(i) = Abs(Alpha_i + Alpha_l)
                            ElseIf B1 < 0 Then
                                If Math.Abs(A1) >= Math.Abs(B1) Then
                                    Alpha_P(i) = Math.Abs(Alpha_i - Alpha_l)
                                Else
                                    Alpha_P(i) = Math.Abs(180 - (180 - Alpha_l + Alpha_i))
                                End If

                            End If
                        ElseIf A1 > 0 Then
                            If B1 >= 0 Then
                                If A1 <= B1 Then
                                    Alpha_P(i) = Math.Abs(Alpha_l - Alpha_i)
                                Else
                                    Alpha_P(i) = Math.Abs(180 - (180 - Alpha_i + Alpha_l))
                                End If
                            ElseIf B1 < 0 Then
                                Alpha_P(i) = Math.Abs(Alpha_i + Alpha_l)
                            End If
                        End If
                    ElseIf T3 > T1 Then
                        If A1 <= 0 Then
                            If B1 >= 0 Then
                                Alpha_P(i) = Abs(180 - (Alpha_i + Alpha_l))
                            ElseIf B1 < 0 Then
                                If Math.Abs(B1) >= Math.Abs(A1) Then
                                    Alpha_P(i) = Math.Abs(Alpha_i + (180 - Alpha_l))
                                Else
                                    Alpha_P(i) = Math.Abs(Alpha_l + (180 - Alpha_i))
                                End If


                            End If
                        ElseIf A1 > 0 Then
                            If B1 >= 0 Then
                                If A1 >= B1 Then
                                    Alpha_P(i) = Math.Abs(180 - Alpha_i + Alpha_l)
                                Else
                                    Alpha_P(i) = Math.Abs(180 - Alpha_l + Alpha_i)
                                End If
                            ElseIf B1 < 0 Then
                                Alpha_P(i) = Math.Abs(180 - (Alpha_i + Alpha_l))
                            End If

                        End If
                    End If
                End If
                ' Rounded to two decimals; the two endpoint rows are emptied after the loop.
                DG1.Rows(i).Cells(6).Value = Math.Round(Alpha_P(i), 2)
            Next
            DG1.Rows(0).Cells(6).Value = ""
            DG1.Rows(DG1.RowCount - 2).Cells(6).Value = ""
        End If
    End Sub

    ''' <summary>
    ''' Uses cell selection on the blank last row and full-row selection elsewhere, and selects the
    ''' entered cell or row. Full-row selection is what lets windowNewMenudelete_Click find the row
    ''' through SelectedRows.
    ''' </summary>
    Private Sub DG1_CellEnter(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles DG1.CellEnter
        If DG1.Rows(e.RowIndex).IsNewRow Then
            DG1.SelectionMode = DataGridViewSelectionMode.CellSelect
            DG1.Rows(e.RowIndex).Selected = False
            If Not DG1.Rows(e.RowIndex).Cells(e.ColumnIndex).Selected Then
                DG1.Rows(e.RowIndex).Cells(e.ColumnIndex).Selected = True
            End If
        Else
            DG1.SelectionMode = DataGridViewSelectionMode.FullRowSelect
            If Not DG1.Rows(e.RowIndex).Selected Then
                DG1.Rows(e.RowIndex).Selected = True
            End If

        End If
    End Sub

    ''' <summary>
    ''' Repeats the kind-based column visibility and clearing of DG1_CellClick after each key
    ''' release, so moving between rows by keyboard also updates the columns. On Error Resume Next
    ''' makes any failing statement be skipped and the next one run.
    ''' </summary>
    Private Sub DG1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DG1.KeyUp
        On Error Resume Next

        Dim X, Y, Z As Single
        X = DG1.CurrentCell.ColumnIndex
        Y = DG1.CurrentCell.RowIndex
        If (DG1.Rows(Y).Cells(3).Value = "") Then
            DG1.Columns(7).Visible = False
            DG1.Columns(8).Visible = False
            DG1.Columns(9).Visible = False
            DG1.Columns(10).Visible = False
            DG1.Columns(11).Visible = False
            DG1.Columns(12).Visible = False
            DG1.Columns(13).Visible = False
            DG1.Columns(14).Visible = False
            DG1.Columns(15).Visible = False
            DG1.Columns(16).Visible = False
            DG1.Columns(17).Visible = False
            DG1.Rows(Y).Cells(7).Value = ""
            DG1.Rows(Y).Cells(8).Value = ""
            DG1.Rows(Y).Cells(9).Value = ""
            DG1.Rows(Y).Cells(10).Value = ""
            DG1.Rows(Y).Cells(11).Value = ""
            DG1.Rows(Y).Cells(12).Value = ""
            DG1.Rows(Y).Cells(13).Value = ""
            DG1.Rows(Y).Cells(14).Value = ""
            DG1.Rows(Y).Cells(15).Value = ""
            DG1.Rows(Y).Cells(16).Value = ""
            DG1.Rows(Y).Cells(17).Value = ""

        ElseIf (DG1.Rows(Y).Cells(3).Value = C1) Then
            DG1.Columns(7).Visible = False
            DG1.Columns(8).Visible = False
            DG1.Columns(9).Visible = False
            DG1.Columns(10).Visible = False
            DG1.Columns(11).Visible = False
            DG1.Columns(12).Visible = False
            DG1.Columns(13).Visible = False
            DG1.Columns(14).Visible = False
            DG1.Columns(15).Visible = False
            DG1.Columns(16).Visible = False
            DG1.Columns(17).Visible = False
            DG1.Rows(Y).Cells(7).Value = ""
            DG1.Rows(Y).Cells(8).Value = ""
            DG1.Rows(Y).Cells(9).Value = ""
            DG1.Rows(Y).Cells(10).Value = ""
            DG1.Rows(Y).Cells(11).Value = ""
            DG1.Rows(Y).Cells(12).Value = ""
            DG1.Rows(Y).Cells(13).Value = ""
            DG1.Rows(Y).Cells(14).Value = ""
            DG1.Rows(Y).Cells(15).Value = ""
            DG1.Rows(Y).Cells(16).Value = ""
            DG1.Rows(Y).Cells(17).Value = ""

        ElseIf (DG1.Rows(Y).Cells(3).Value = C2) Then
            DG1.Columns(7).Visible = True
            DG1.Columns(8).Visible = False
            DG1.Columns(9).Visible = False
            DG1.Columns(10).Visible = False
            DG1.Columns(11).Visible = False
            DG1.Columns(12).Visible = False
            DG1.Columns(13).Visible = False
            DG1.Columns(14).Visible = False
            DG1.Columns(15).Visible = False
            DG1.Columns(16).Visible = False
            DG1.Columns(17).Visible = False
            DG1.Rows(Y).Cells(8).Value = ""
            DG1.Rows(Y).Cells(9).Value = ""
            DG1.Rows(Y).Cells(10).Value = ""
            DG1.Rows(Y).Cells(11).Value = ""
            DG1.Rows(Y).Cells(12).Value = ""
            DG1.Rows(Y).Cells(13).Value = ""
            DG1.Rows(Y).Cells(14).Value = ""
            DG1.Rows(Y).Cells(15).Value = ""
            DG1.Rows(Y).Cells(16).Value = ""
            DG1.Rows(Y).Cells(17).Value = ""
        ElseIf (DG1.Rows(Y).Cells(3).Value = C3) Then
            DG1.Columns(7).Visible = False
            DG1.Columns(8).Visible = True
            DG1.Columns(9).Visible = True
            DG1.Columns(10).Visible = True
            DG1.Columns(11).Visible = True
            DG1.Columns(12).Visible = False
            DG1.Columns(13).Visible = False
            DG1.Columns(14).Visible = False
            DG1.Columns(15).Visible = False
            DG1.Columns(16).Visible = False
            DG1.Columns(17).Visible = False
            DG1.Rows(Y).Cells(7).Value = ""
            DG1.Rows(Y).Cells(12).Value = ""
            DG1.Rows(Y).Cells(13).Value = ""
            DG1.Rows(Y).Cells(14).Value = ""
            DG1.Rows(Y).Cells(15).Value = ""
            DG1.Rows(Y).Cells(16).Value = ""
            DG1.Rows(Y).Cells(17).Value = ""

        ElseIf (DG1.Rows(Y).Cells(3).Value = C4) Then
            DG1.Columns(7).Visible = False
            DG1.Columns(8).Visible = False
            DG1.Columns(9).Visible = False
            DG1.Columns(10).Visible = False
            DG1.Columns(11).Visible = False
            DG1.Columns(12).Visible = True
            DG1.Columns(13).Visible = True
            DG1.Columns(14).Visible = False
            DG1.Columns(15).Visible = False
            DG1.Columns(16).Visible = False
            DG1.Columns(17).Visible = False
            DG1.Rows(Y).Cells(7).Value = ""
            DG1.Rows(Y).Cells(8).Value = ""
            DG1.Rows(Y).Cells(9).Value = ""
            DG1.Rows(Y).Cells(10).Value = ""
            DG1.Rows(Y).Cells(11).Value = ""
            DG1.Rows(Y).Cells(14).Value = ""
            DG1.Rows(Y).Cells(15).Value = ""
            DG1.Rows(Y).Cells(16).Value = ""
            DG1.Rows(Y).Cells(17).Value = ""

        ElseIf (DG1.Rows(Y).Cells(3).Value = C5) Then
            DG1.Columns(7).Visible = False
            DG1.Columns(8).Visible = False
            DG1.Columns(9).Visible = False
            DG1.Columns(10).Visible = False
            DG1.Columns(11).Visible = False
            DG1.Columns(12).Visible = False
            DG1.Columns(13).Visible = False
            DG1.Columns(14).Visible = True
            DG1.Columns(15).Visible = True
            DG1.Columns(16).Visible = True
            DG1.Columns(17).Visible = True
            DG1.Rows(Y).Cells(7).Value = ""
            DG1.Rows(Y).Cells(8).Value = ""
            DG1.Rows(Y).Cells(9).Value = ""
            DG1.Rows(Y).Cells(10).Value = ""
            DG1.Rows(Y).Cells(11).Value = ""
            DG1.Rows(Y).Cells(12).Value = ""
            DG1.Rows(Y).Cells(13).Value = ""
        End If
    End Sub

    ''' <summary>
    ''' Runs after every row insertion, including those made while loading. It marks the last row
    ''' with "&lt;NEW&gt;", renumbers the row headers, gives blank or "&lt;NEW&gt;" vertex names a
    ''' number and restripes all rows.
    ''' </summary>
    Private Sub DG1_RowsAdded(ByVal sender As Object, ByVal e As DataGridViewRowsAddedEventArgs) Handles DG1.RowsAdded
        Dim I As Integer

        ' The last row is always the blank entry row. For example with rows 0 and 1 filled and row
        ' 2 marked, adding row 3 moves the mark there, and the loop below renames row 2 to 3.
        DG1.Rows(DG1.RowCount - 1).Cells(0).Value = "<NEW>"

        For I = 1 To DG1.RowCount - 1
            DG1.Rows(I - 1).HeaderCell.Value = CStr(I)
            ' A vertex cell holding <NEW> is replaced by its 1-based row number, for example 3 for
            ' the third row. A blank vertex cell is replaced only when the cell below it is also
            ' blank or is the new row.
            If (CStr(DG1.Rows(I - 1).Cells(0).Value) = "" Or CStr(DG1.Rows(I - 1).Cells(0).Value) = "<NEW>") And (CStr(DG1.Rows(I).Cells(0).Value) = "" Or CStr(DG1.Rows(I).Cells(0).Value) = "<NEW>") Then
                DG1.Rows(I - 1).Cells(0).Value = I
            End If
        Next

        Dim J As Integer

        ' Odd-indexed rows turn light yellow and even-indexed ones white, one pair per step. With
        ' 5 rows J takes 1 and 3, so rows 1 and 3 are yellow, rows 0 and 2 white, and the last row
        ' 4 is not touched.
        For J = 1 To DG1.RowCount - 1 Step 2

            DG1.Rows(J).Cells(0).Style.BackColor = Color.LightYellow
            DG1.Rows(J - 1).Cells(0).Style.BackColor = Color.White

            DG1.Rows(J).Cells(1).Style.BackColor = Color.LightYellow
            DG1.Rows(J - 1).Cells(1).Style.BackColor = Color.White

            DG1.Rows(J).Cells(2).Style.BackColor = Color.LightYellow
            DG1.Rows(J - 1).Cells(2).Style.BackColor = Color.White

            DG1.Rows(J).Cells(3).Style.BackColor = Color.LightYellow
            DG1.Rows(J - 1).Cells(3).Style.BackColor = Color.White

            DG1.Rows(J).Cells(4).Style.BackColor = Color.LightYellow
            DG1.Rows(J - 1).Cells(4).Style.BackColor = Color.White

            DG1.Rows(J).Cells(5).Style.BackColor = Color.LightYellow
            DG1.Rows(J - 1).Cells(5).Style.BackColor = Color.White

            DG1.Rows(J).Cells(6).Style.BackColor = Color.LightYellow
            DG1.Rows(J - 1).Cells(6).Style.BackColor = Color.White

            DG1.Rows(J).Cells(7).Style.BackColor = Color.LightYellow
            DG1.Rows(J - 1).Cells(7).Style.BackColor = Color.White

            DG1.Rows(J).Cells(8).Style.BackColor = Color.LightYellow
            DG1.Rows(J - 1).Cells(8).Style.BackColor = Color.White

            DG1.Rows(J).Cells(9).Style.BackColor = Color.LightYellow
            DG1.Rows(J - 1).Cells(9).Style.BackColor = Color.White

            DG1.Rows(J).Cells(10).Style.BackColor = Color.LightYellow
            DG1.Rows(J - 1).Cells(10).Style.BackColor = Color.White

            DG1.Rows(J).Cells(11).Style.BackColor = Color.LightYellow
            DG1.Rows(J - 1).Cells(11).Style.BackColor = Color.White

            DG1.Rows(J).Cells(12).Style.BackColor = Color.LightYellow
            DG1.Rows(J - 1).Cells(12).Style.BackColor = Color.White

            DG1.Rows(J).Cells(13).Style.BackColor = Color.LightYellow
            DG1.Rows(J - 1).Cells(13).Style.BackColor = Color.White

            DG1.Rows(J).Cells(14).Style.BackColor = Color.LightYellow
            DG1.Rows(J - 1).Cells(14).Style.BackColor = Color.White

            DG1.Rows(J).Cells(15).Style.BackColor = Color.LightYellow
            DG1.Rows(J - 1).Cells(15).Style.BackColor = Color.White

            DG1.Rows(J).Cells(16).Style.BackColor = Color.LightYellow
            DG1.Rows(J - 1).Cells(16).Style.BackColor = Color.White

            DG1.Rows(J).Cells(17).Style.BackColor = Color.LightYellow
            DG1.Rows(J - 1).Cells(17).Style.BackColor = Color.White

        Next


    End Sub

    ''' <summary>
    ''' Renumbers the row headers and restripes the rows the same way as DG1_RowsAdded; vertex names
    ''' in column 0 are left as they are and column 6 is not recomputed.
    ''' </summary>
    Private Sub DG1_RowsRemoved(ByVal sender As Object, ByVal e As DataGridViewRowsRemovedEventArgs) Handles DG1.RowsRemoved
        Dim I As Integer

        For I = 1 To DG1.RowCount - 1
            DG1.Rows(I - 1).HeaderCell.Value = CStr(I)
        Next
        Dim J As Integer

        For J = 1 To DG1.RowCount - 1 Step 2

            DG1.Rows(J).Cells(0).Style.BackColor = Color.LightYellow
            DG1.Rows(J - 1).Cells(0).Style.BackColor = Color.White

            DG1.Rows(J).Cells(1).Style.BackColor = Color.LightYellow
            DG1.Rows(J - 1).Cells(1).Style.BackColor = Color.White

            DG1.Rows(J).Cells(2).Style.BackColor = Color.LightYellow
            DG1.Rows(J - 1).Cells(2).Style.BackColor = Color.White

            DG1.Rows(J).Cells(3).Style.BackColor = Color.LightYellow
            DG1.Rows(J - 1).Cells(3).Style.BackColor = Color.White

            DG1.Rows(J).Cells(4).Style.BackColor = Color.LightYellow
            DG1.Rows(J - 1).Cells(4).Style.BackColor = Color.White

            DG1.Rows(J).Cells(5).Style.BackColor = Color.LightYellow
            DG1.Rows(J - 1).Cells(5).Style.BackColor = Color.White

            DG1.Rows(J).Cells(6).Style.BackColor = Color.LightYellow
            DG1.Rows(J - 1).Cells(6).Style.BackColor = Color.White

            DG1.Rows(J).Cells(7).Style.BackColor = Color.LightYellow
            DG1.Rows(J - 1).Cells(7).Style.BackColor = Color.White

            DG1.Rows(J).Cells(8).Style.BackColor = Color.LightYellow
            DG1.Rows(J - 1).Cells(8).Style.BackColor = Color.White

            DG1.Rows(J).Cells(9).Style.BackColor = Color.LightYellow
            DG1.Rows(J - 1).Cells(9).Style.BackColor = Color.White

            DG1.Rows(J).Cells(10).Style.BackColor = Color.LightYellow
            DG1.Rows(J - 1).Cells(10).Style.BackColor = Color.White

            DG1.Rows(J).Cells(11).Style.BackColor = Color.LightYellow
            DG1.Rows(J - 1).Cells(11).Style.BackColor = Color.White

            DG1.Rows(J).Cells(12).Style.BackColor = Color.LightYellow
            DG1.Rows(J - 1).Cells(12).Style.BackColor = Color.White

            DG1.Rows(J).Cells(13).Style.BackColor = Color.LightYellow
            DG1.Rows(J - 1).Cells(13).Style.BackColor = Color.White

            DG1.Rows(J).Cells(14).Style.BackColor = Color.LightYellow
            DG1.Rows(J - 1).Cells(14).Style.BackColor = Color.White

            DG1.Rows(J).Cells(15).Style.BackColor = Color.LightYellow
            DG1.Rows(J - 1).Cells(15).Style.BackColor = Color.White

            DG1.Rows(J).Cells(16).Style.BackColor = Color.LightYellow
            DG1.Rows(J - 1).Cells(16).Style.BackColor = Color.White

            DG1.Rows(J).Cells(17).Style.BackColor = Color.LightYellow
            DG1.Rows(J - 1).Cells(17).Style.BackColor = Color.White

        Next
    End Sub

    Private Sub Horizontal_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize

    End Sub

    ''' <summary>
    ''' Closes the form without writing the file.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()

    End Sub
    ''' <summary>
    ''' Refills the menu each time it opens; clearing first keeps Insert and Delete from piling up,
    ''' and each item runs the handler passed with it.
    ''' </summary>
    Public Sub cms_Opening(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)

        MenuStrip.Items.Clear()

        MenuStrip.Items.Add("Insert", Nothing, AddressOf windowNewMenuinsert_Click)
        MenuStrip.Items.Add("Delete", Nothing, AddressOf windowNewMenudelete_Click)

        e.Cancel = False
    End Sub
    ''' <summary>
    ''' Inserts one blank row at the current row's index, pushing the current row down;
    ''' DG1_RowsAdded renumbers and restripes afterwards.
    ''' </summary>
    Public Sub windowNewMenuinsert_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim selCellInfo As Integer = 0
        selCellInfo = DG1.CurrentCell.RowIndex
        DG1.Rows.Insert(selCellInfo, 1)
    End Sub

    ''' <summary>
    ''' Removes the first selected row, but never the last, blank row; with full-row selection from
    ''' DG1_CellEnter that is the row of the current cell. Nothing happens when no whole row is
    ''' selected.
    ''' </summary>
    Public Sub windowNewMenudelete_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If DG1.SelectedRows.Count > 0 _
           AndAlso DG1.SelectedRows(0).Index <> DG1.Rows.Count - 1 Then
            DG1.Rows.RemoveAt(DG1.SelectedRows(0).Index)
        End If

    End Sub
    Public Sub windowNewMenuall_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        DG1.SelectAll()
    End Sub

    ''' <summary>
    ''' Copies the selected cells with their header text to the clipboard; with no cell selected
    ''' nothing is copied and the clipboard keeps its content.
    ''' </summary>
    Public Sub windowNewMenucopy_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        DG1.ClipboardCopyMode = DataGridViewClipboardCopyMode.EnableAlwaysIncludeHeaderText
        If DG1.GetCellCount(DataGridViewElementStates.Selected) > 0 Then
            Try
                ' Add the selection to the clipboard.
                Clipboard.Clear()
                Clipboard.SetDataObject(DG1.GetClipboardContent())
            Catch ex As System.Runtime.InteropServices.ExternalException
                ' Copy to clipboard failed.

            End Try
        End If
    End Sub

    ''' <summary>
    ''' Creates the context menu empty and hooks cms_Opening, which adds its items on opening;
    ''' attaching it to DG1 makes a right-click in the grid open it.
    ''' </summary>
    Private Sub add_R_menu()


        MenuStrip = New ContextMenuStrip()
        AddHandler MenuStrip.Opening, AddressOf cms_Opening


        DG1.ContextMenuStrip = MenuStrip

    End Sub

    ''' <summary>
    ''' Saves the grid and closes the form. SetAttr replaces all attributes, so setting only Archive
    ''' clears Hidden before the file is deleted and written again from scratch, one WriteLine
    ''' record per row; the file is then set Hidden again. Mvolumekomaki.Draw_HO_Curve runs
    ''' afterwards only while draw1 is visible.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim i As Integer

        Dim Nf As Integer
        Nf = FreeFile()
        SetAttr(masirs.masir1.Text + "_horizontal1.mpg", vbArchive)
        ' Kill removes the old file so the Append-mode open below starts an empty file instead of
        ' adding to the old records.
        Kill(tmasir1.Text)

        FileOpen(Nf, tmasir1.Text, OpenMode.Append)
        ' Rows 0 to RowCount - 2 are written; the last row is the blank entry row.
        For i = 0 To DG1.RowCount - 2
            ' Labels in cell 3 become the codes "C1" to "C5" that Horizontal_Load expects; a label
            ' not among the current five is written as it stands. This changes the grid itself,
            ' which is closed right after.
            If (CStr(DG1.Rows(i).Cells(3).Value) = C1) Then
                DG1.Rows(i).Cells(3).Value = "C1"
            End If
            If (CStr(DG1.Rows(i).Cells(3).Value) = C2) Then
                DG1.Rows(i).Cells(3).Value = "C2"
            End If
            If (CStr(DG1.Rows(i).Cells(3).Value) = C3) Then
                DG1.Rows(i).Cells(3).Value = "C3"
            End If
            If (CStr(DG1.Rows(i).Cells(3).Value) = C4) Then
                DG1.Rows(i).Cells(3).Value = "C4"
            End If

            If (CStr(DG1.Rows(i).Cells(3).Value) = C5) Then
                DG1.Rows(i).Cells(3).Value = "C5"
            End If

            ' Each check replaces a null cell value with an empty string, since CStr of a null
            ' value gives an empty string.
            If (CStr(DG1.Rows(i).Cells(3).Value) = "") Then
                DG1.Rows(i).Cells(3).Value = ""
            End If
            If (CStr(DG1.Rows(i).Cells(4).Value) = "") Then
                DG1.Rows(i).Cells(4).Value = ""
            End If
            If (CStr(DG1.Rows(i).Cells(6).Value) = "") Then
                DG1.Rows(i).Cells(6).Value = ""
            End If
            If (CStr(DG1.Rows(i).Cells(7).Value) = "") Then
                DG1.Rows(i).Cells(7).Value = ""
            End If
            If (CStr(DG1.Rows(i).Cells(8).Value) = "") Then
                DG1.Rows(i).Cells(8).Value = ""
            End If
            If (CStr(DG1.Rows(i).Cells(9).Value) = "") Then
                DG1.Rows(i).Cells(9).Value = ""
            End If
            If (CStr(DG1.Rows(i).Cells(10).Value) = "") Then
                DG1.Rows(i).Cells(10).Value = ""
            End If
            If (CStr(DG1.Rows(i).Cells(11).Value) = "") Then
                DG1.Rows(i).Cells(11).Value = ""
            End If
            If (CStr(DG1.Rows(i).Cells(12).Value) = "") Then
                DG1.Rows(i).Cells(12).Value = ""
            End If
            If (CStr(DG1.Rows(i).Cells(13).Value) = "") Then
                DG1.Rows(i).Cells(13).Value = ""
            End If
            If (CStr(DG1.Rows(i).Cells(14).Value) = "") Then
                DG1.Rows(i).Cells(14).Value = ""
            End If
            If (CStr(DG1.Rows(i).Cells(15).Value) = "") Then
                DG1.Rows(i).Cells(15).Value = ""
            End If
            If (CStr(DG1.Rows(i).Cells(16).Value) = "") Then
                DG1.Rows(i).Cells(16).Value = ""
            End If
            If (CStr(DG1.Rows(i).Cells(17).Value) = "") Then
                DG1.Rows(i).Cells(17).Value = ""
            End If

            ' Fields go out in the order Horizontal_Load reads them, 17 per row, with cell 4 left
            ' out because the loader rebuilds it from the code in cell 3. X, Y and R pass through
            ' Val, which reads only a leading number with a period as decimal point, and are
            ' written with the invariant culture, so "12.5" is written as 12.5 and a blank cell as
            ' 0.
            WriteLine(Nf, CStr(DG1.Rows(i).Cells(0).Value), Val(DG1.Rows(i).Cells(1).Value).ToString(System.Globalization.CultureInfo.InvariantCulture), Val(DG1.Rows(i).Cells(2).Value).ToString(System.Globalization.CultureInfo.InvariantCulture), _
            CStr(DG1.Rows(i).Cells(3).Value), Val(DG1.Rows(i).Cells(5).Value).ToString(System.Globalization.CultureInfo.InvariantCulture), Convert.ToString(DG1.Rows(i).Cells(6).Value, System.Globalization.CultureInfo.InvariantCulture), CStr(DG1.Rows(i).Cells(7).Value), CStr(DG1.Rows(i).Cells(8).Value), CStr(DG1.Rows(i).Cells(9).Value), _
            CStr(DG1.Rows(i).Cells(10).Value), CStr(DG1.Rows(i).Cells(11).Value), CStr(DG1.Rows(i).Cells(12).Value), CStr(DG1.Rows(i).Cells(13).Value), CStr(DG1.Rows(i).Cells(14).Value), _
            CStr(DG1.Rows(i).Cells(15).Value), CStr(DG1.Rows(i).Cells(16).Value), CStr(DG1.Rows(i).Cells(17).Value))

        Next
        FileClose()
        ' The file stays hidden until the next save clears the attribute again.
        SetAttr(masirs.masir1.Text + "_horizontal1.mpg", vbHidden)
        If draw1.Visible = True Then

            Mvolumekomaki.Draw_HO_Curve()
        End If

        Me.Close()

    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub


End Class
