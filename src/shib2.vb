''' <summary>
''' Edits a list of start/end chainage pairs kept in a hidden "_Shib.dat" file, whose path is built
''' from masirs.masir1. Load reads the saved pairs into DG1 and fills both combo boxes from the
''' "_vol1.dat" records. Choosing a value in comboF limits ComboE to values at or above it, Button1
''' adds the chosen pair as a row, and Button3 rewrites the file from the grid. Each value is kept
''' unformatted in columns 2 and 3 and shown in columns 0 and 1 as thousands "+" remainder.
''' </summary>
Public Class shib2
    ''' <summary>
    ''' Index of the last combo item, set in Load and used as the upper bound when ComboE is
    ''' refilled.
    ''' </summary>
    Dim N As Integer

    Public Sub New()
        InitializeComponent()
        Me.MdiParent = My.Forms.main
        My.Forms.main.Show()
    End Sub

    Private Sub DG1_RowsAdded(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowsAddedEventArgs) Handles DG1.RowsAdded
        'شماره سطرها در لت نگار
        Dim i As Integer
        ' Row headers are renumbered from 1 each time a row is added, because loading adds rows
        ' one at a time.
        For i = 1 To DG1.RowCount
            DG1.Rows(i - 1).HeaderCell.Value = CStr(i)
        Next
        ' رنگ کردن سطرها
        Dim k As Integer
        ' Rows are shaded in pairs, with row k-1 white and row k light yellow. With five rows, k
        ' takes 1 and 3, so row 4 is not shaded here.
        For k = 1 To DG1.RowCount - 1 Step 2
            DG1.Rows(k).Cells(0).Style.BackColor = System.Drawing.Color.LightYellow
            DG1.Rows(k - 1).Cells(0).Style.BackColor = System.Drawing.Color.White
            DG1.Rows(k).Cells(1).Style.BackColor = System.Drawing.Color.LightYellow
            DG1.Rows(k - 1).Cells(1).Style.BackColor = System.Drawing.Color.White
            DG1.Rows(k).Cells(2).Style.BackColor = System.Drawing.Color.LightYellow
            DG1.Rows(k - 1).Cells(2).Style.BackColor = System.Drawing.Color.White
            DG1.Rows(k).Cells(3).Style.BackColor = System.Drawing.Color.LightYellow
            DG1.Rows(k - 1).Cells(3).Style.BackColor = System.Drawing.Color.White
        Next
    End Sub

    Private Sub Bridg_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        On Error GoTo err1
        Me.AcceptButton = Button3
        Me.CancelButton = Button2
        ' پیمایش عمودی
        DG1.ScrollBars = ScrollBars.Vertical
        'تعیین تیتر لت نگار 
        Dim a As String, b As String, c As String, d As String
        tmasir1.Text = masirs.masir1.text & "_Shib" & ".dat"
        tmasir2.Text = masirs.masir1.text & "_vol1" & ".dat"
        ' Opening in Append mode and closing at once creates an empty file if none exists, so the
        ' Input open below can succeed.
        FileOpen(2, tmasir1.Text, OpenMode.Append)
        FileClose(2)
        Dim masir As Integer, j As Integer, i As Integer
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
        Column3.Visible = False
        Column4.Visible = False
        DG1.RowHeadersWidth = 64
        i = 1
        j = 1
        masir = FreeFile()
        FileOpen(masir, tmasir1.Text, OpenMode.Input)
        While Not EOF(masir)
            DG1.RowCount = j
            Input(masir, a)
            Input(masir, b)
            ' For a = "12345.6", Int gives 12345 and \ 1000 gives 12, and 12345.6 - 12000 leaves
            ' 345.6, so the cell shows "12+345.6".
            DG1.Rows(j - 1).Cells(0).Value = Int(Val(a)) \ 1000 & "+" & Val(a) - (Int(Val(a)) \ 1000) * 1000
            DG1.Rows(j - 1).Cells(1).Value = Int(Val(b)) \ 1000 & "+" & Val(b) - (Int(Val(b)) \ 1000) * 1000
            DG1.Rows(j - 1).Cells(2).Value = a
            DG1.Rows(j - 1).Cells(3).Value = b
            j = j + 1
        End While
        FileClose()
        ''
        masir = FreeFile()
        FileOpen(masir, tmasir2.Text, OpenMode.Input)
        While Not EOF(masir)
            Input(masir, a)
            Input(masir, b)
            Input(masir, c)
            Input(masir, d)
            ' Each record has four fields, and only the second is used, in file order.
            comboF.Items.Add(b)
            ComboE.Items.Add(b)
            ''
            i = i + 1
        End While
        FileClose()
        ' i starts at 1 and grows once per record, so N is the record count minus 1.
        N = i - 2
        ' This raises comboF_SelectedIndexChanged, which fills ComboE. Any error, such as an empty
        ' list, jumps to err1.
        comboF.SelectedIndex = 0
        Me.Text = "شیب خاکریز"
        Exit Sub

err1:
        FileClose()
        MsgBox(Err.Description)
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Adding the row raises RowsAdded, which numbers and shades it.
        DG1.RowCount = DG1.RowCount + 1
        DG1.Rows(DG1.RowCount - 1).Cells(2).Value = comboF.Text
        DG1.Rows(DG1.RowCount - 1).Cells(3).Value = ComboE.Text
        DG1.Rows(DG1.RowCount - 1).Cells(0).Value = Int(Val(comboF.Text)) \ 1000 & "+" & Val(comboF.Text) - (Int(Val(comboF.Text)) \ 1000) * 1000
        DG1.Rows(DG1.RowCount - 1).Cells(1).Value = Int(Val(ComboE.Text)) \ 1000 & "+" & Val(ComboE.Text) - (Int(Val(ComboE.Text)) \ 1000) * 1000
    End Sub

    Private Sub comboF_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles comboF.SelectedIndexChanged
        ToolTip1.SetToolTip(comboF, Int(Val(comboF.Text)) \ 1000 & "+" & Val(comboF.Text) - (Int(Val(comboF.Text)) \ 1000) * 1000)
        ' ComboE keeps only items whose value is at least the chosen start. For a start of 500 and
        ' items 200, 500 and 800, it keeps 500 and 800.
        ComboE.Items.Clear()
        Dim x As Single = comboF.Text
        Dim i As Integer
        For i = 0 To N
            If comboF.Items(i) >= x Then ComboE.Items.Add(comboF.Items(i))
        Next
        ComboE.SelectedIndex = 0
    End Sub

    Private Sub ComboE_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboE.SelectedIndexChanged
        ToolTip1.SetToolTip(ComboE, Int(Val(ComboE.Text)) \ 1000 & "+" & Val(ComboE.Text) - (Int(Val(ComboE.Text)) \ 1000) * 1000)
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Dim i As Integer
        Dim masir As Integer
        masir = FreeFile()
        ' The rows are written to a temporary file beside the data file, and that file then
        ' replaces the original below.
        FileOpen(masir, tmasir1.Text & "sytalin3.jpg", OpenMode.Append)
        For i = 0 To DG1.RowCount - 1
            ' WriteLine puts both values on one line as quoted, comma-separated strings, which is
            ' the layout Load reads back with two Input calls.
            WriteLine(masir, CStr(Val(DG1.Rows(i).Cells(2).Value)), CStr(Val(Val(DG1.Rows(i).Cells(3).Value))))
        Next
        FileClose()
        ' This clears the Hidden attribute left by the last save before the old file is deleted
        ' and replaced. The new file is hidden again afterwards.
        SetAttr(tmasir1.Text, FileAttribute.Archive)
        Kill(tmasir1.Text)
        Rename(tmasir1.Text & "sytalin3.jpg", tmasir1.Text)
        SetAttr(tmasir1.Text, FileAttribute.Hidden)
        Me.Close()
    End Sub

End Class
