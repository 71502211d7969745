''' <summary>
''' Form for editing berm chainage ranges: on load it reads start/end pairs from the "_Berm.dat"
''' file built from the masirs path into the grid, and fills both combo boxes with the second field
''' of each "_vol1.dat" record. Picking a start limits the end choices, and Button1 appends the pair
''' as a row. Button3 writes every row back through a temporary file that then replaces the
''' original. Chainages are shown as km+m; for example, 12345.6 gives Int 12345, 12345\1000 = 12 and
''' remainder 345.6, so "12+345.6".
''' </summary>
Public Class berm2
    ''' <summary>
    ''' Index of the last item in comboF, set on load and used as the upper bound when filtering
    ''' ComboE.
    ''' </summary>
    Dim N As Integer

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
        ' Makes the form a child of the main MDI window and ensures that window is visible.
        Me.MdiParent = main
        main.Show()
    End Sub

    Private Sub DG1_RowsAdded(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowsAddedEventArgs) Handles DG1.RowsAdded
        ' Row headers show 1-based row numbers and are renumbered for every row after each
        ' addition.
        For i = 1 To DG1.RowCount
            DG1.Rows.Item(i - 1).HeaderCell.Value = CStr(i)
        Next

        ' Colours rows in pairs, white then light yellow; with an odd row count the last row is
        ' not touched by this loop.
        For i = 1 To DG1.RowCount - 1 Step 2
            DG1.Rows.Item(i).Cells(0).Style.BackColor = Color.LightYellow
            DG1.Rows.Item(i - 1).Cells(0).Style.BackColor = Color.White
            DG1.Rows.Item(i).Cells(1).Style.BackColor = Color.LightYellow
            DG1.Rows.Item(i - 1).Cells(1).Style.BackColor = Color.White
            DG1.Rows.Item(i).Cells(2).Style.BackColor = Color.LightYellow
            DG1.Rows.Item(i - 1).Cells(2).Style.BackColor = Color.White
            DG1.Rows.Item(i).Cells(3).Style.BackColor = Color.LightYellow
            DG1.Rows.Item(i - 1).Cells(3).Style.BackColor = Color.White
        Next
    End Sub

    Private Sub Bridg_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Any failure during loading, including an empty "_vol1.dat", ends the load with the error
        ' text in a message box.
        On Error GoTo ll
        Me.AcceptButton = button3
        Me.CancelButton = button2
        If main.ttt1.Text = "English" Then
            Me.Text = "Berm Type"
        Else
            Me.Text = "تیپ بندی برم"
        End If

        DG1.ScrollBars = ScrollBars.Vertical

        tmasir1.Text = masirs.masir1.Text & "_Berm.dat"
        tmasir2.Text = masirs.masir1.Text & "_vol1.dat"
        ' Opening in Append mode and closing creates the berm file if it is absent, so the Input
        ' open below cannot fail on a missing file.
        FileOpen(2, tmasir1.Text, OpenMode.Append)
        FileClose(2)


        DG1.ColumnCount = 4
        DG1.AllowUserToAddRows = False

        DG1.Columns(0).SortMode = DataGridViewColumnSortMode.NotSortable
        DG1.Columns(1).SortMode = DataGridViewColumnSortMode.NotSortable

        DG1.Columns(0).ReadOnly = True
        DG1.Columns(1).ReadOnly = True
        DG1.Columns(0).HeaderCell.Value = "Start ch."
        DG1.Columns(1).HeaderCell.Value = "End ch."
        DG1.Columns(0).Width = 145
        DG1.Columns(1).Width = 145

        ' The hidden columns 2 and 3 keep the raw start and end values that are saved. Columns 0
        ' and 1 hold only the km+m display.
        Column3.Visible = False
        Column4.Visible = False
        DG1.RowHeadersWidth = 64I
        Dim f As Integer
        Dim i As Integer
        Dim h As Integer
        Dim s, a, b, c As String
        h = 1I
        i = 1I
        f = FreeFile()
        FileOpen(f, tmasir1.Text, OpenMode.Input)
        While Not EOF(f)

            ' Each record is two fields, start then end, and the grid grows by one row per record.
            DG1.RowCount = i
            Input(f, s)

            Input(f, a)
            DG1.Rows.Item(i - 1).Cells(0).Value = (Int(Val(s)) \ 1000I) & "+" & (Val(s) - ((Int(Val(s)) \ 1000I) * 1000I))
            DG1.Rows.Item(i - 1).Cells(1).Value = (Int(Val(a)) \ 1000I) & "+" & (Val(a) - ((Int(Val(a)) \ 1000I) * 1000I))
            DG1.Rows.Item(i - 1).Cells(2).Value = s
            DG1.Rows.Item(i - 1).Cells(3).Value = a
            i = i + 1
        End While
        FileClose()

        f = FreeFile()
        FileOpen(f, tmasir2.Text, OpenMode.Input)

        While Not EOF(f)
            Input(f, s)
            Input(f, a)
            Input(f, b)

            Input(f, c)

            comboF.Items.Add(a)
            ComboE.Items.Add(a)
            h = h + 1
        End While
        FileClose()
        ' h counts records plus one, so h - 2 is the last item index.
        N = h - 2
        ' Selecting index 0 raises comboF_SelectedIndexChanged, which fills ComboE.
        comboF.SelectedIndex = 0
        If main.ttt1.Text <> "English" Then Me.Text = "برم"
        Exit Sub
ll:
        MsgBox(Err.Description)
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        DG1.RowCount = DG1.RowCount + 1
        DG1.Rows.Item(DG1.RowCount - 1).Cells(2).Value = comboF.Text
        DG1.Rows.Item(DG1.RowCount - 1).Cells(3).Value = ComboE.Text

        DG1.Rows.Item(DG1.RowCount - 1).Cells(0).Value = (Int(Val(comboF.Text)) \ 1000I) & "+" & (Val(comboF.Text) - ((Int(Val(comboF.Text)) \ 1000I) * 1000I))
        DG1.Rows.Item(DG1.RowCount - 1).Cells(1).Value = (Int(Val(ComboE.Text)) \ 1000I) & "+" & (Val(ComboE.Text) - ((Int(Val(ComboE.Text)) \ 1000I) * 1000I))
    End Sub


    Private Sub comboF_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles comboF.SelectedIndexChanged
        ToolTip1.SetToolTip(comboF, (Int(Val(comboF.Text)) \ 1000I) & "+" & (Val(comboF.Text) - ((Int(Val(comboF.Text)) \ 1000I) * 1000I)))
        ComboE.Items.Clear()
        Dim l As Single
        l = comboF.Text
        For i = 0 To N
            ' Only chainages at or beyond the chosen start are offered as ends.
            If comboF.Items(i) >= l Then ComboE.Items.Add(comboF.Items(i))
        Next
        ComboE.SelectedIndex = 0
    End Sub
    Private Sub ComboE_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboE.SelectedIndexChanged
        ToolTip1.SetToolTip(ComboE, (Int(Val(ComboE.Text)) \ 1000I) & "+" & (Val(ComboE.Text) - ((Int(Val(ComboE.Text)) \ 1000I) * 1000I)))
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Dim m As Integer
        Dim i As Integer
        m = FreeFile()
        FileOpen(m, tmasir1.Text + "sytalin3.jpg", OpenMode.Append)
        For i = 0 To DG1.RowCount - 1
            ' Val normalises each stored value before it is written as a quoted pair.
            WriteLine(m, CStr(Val(DG1.Rows.Item(i).Cells(2).Value)), CStr(Val(Val(DG1.Rows.Item(i).Cells(3).Value))))
        Next
        FileClose()
        ' Resets attributes to Archive alone, which drops the Hidden flag set after the save,
        ' before the old file is deleted and replaced.
        SetAttr(tmasir1.Text, FileAttribute.Archive)
        Kill(tmasir1.Text)
        Rename(tmasir1.Text + "sytalin3.jpg", tmasir1.Text)
        SetAttr(tmasir1.Text, FileAttribute.Hidden)

        Me.Close()
    End Sub
End Class
