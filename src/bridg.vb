''' <summary>
''' Shows bridge, tunnel and pipe entries read from a per-project data file in a grid, lets the user
''' append entries whose chainages are picked from a second file, and rewrites the data file on
''' save. Load fills the grid and both chainage combos. Picking a start chainage in comboF limits
''' ComboE to equal or later chainages, and Button1 adds a row from the three combos and the
''' description box. Grid cells 2 and 3 hold the raw chainages that get saved, while cells 0 and 1
''' show them as km+metres.
''' </summary>
Public Class Bridg
    ''' <summary>
    ''' Highest valid index into comboF.Items, set by Load; e.g. 5 records leave i at 6, so N = 4.
    ''' </summary>
    Dim N As Integer

    Public Sub New()
        InitializeComponent()
        Me.MdiParent = main
        main.Show()
    End Sub

    Private Sub DG1_RowsAdded(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowsAddedEventArgs) Handles DG1.RowsAdded
        ' Renumbers every row header on each addition, so headers stay sequential after Button1
        ' adds a row.
        For i = 1 To DG1.RowCount
            DG1.Rows(i - 1).HeaderCell.Value = CStr(i)
        Next i
        ' Steps through row pairs, shading the odd-index row light yellow and the even one white;
        ' with an odd row count the last row is left as is.
        For i = 1 To DG1.RowCount - 1 Step 2
            DG1.Rows(i).Cells(0).Style.BackColor = Color.LightYellow
            DG1.Rows(i - 1).Cells(0).Style.BackColor = Color.White
            DG1.Rows(i).Cells(1).Style.BackColor = Color.LightYellow
            DG1.Rows(i - 1).Cells(1).Style.BackColor = Color.White
            DG1.Rows(i).Cells(4).Style.BackColor = Color.LightYellow
            DG1.Rows(i - 1).Cells(5).Style.BackColor = Color.White
            DG1.Rows(i).Cells(5).Style.BackColor = Color.LightYellow
            DG1.Rows(i - 1).Cells(5).Style.BackColor = Color.White
        Next i
    End Sub

    Private Sub Bridg_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Any failure below shows the error text and leaves the form partly filled.
        On Error GoTo err1
        ' Enter triggers save, Esc closes without saving.
        Me.AcceptButton = Button3
        Me.CancelButton = Button2
        If main.ttt1.Text = "English" Then
            Me.Text = "Bridge and Tunnel and Pipe"
        Else
            Me.Text = "پل و تونل و لوله"
        End If
        DG1.ScrollBars = ScrollBars.Vertical
        tmasir1.Text = masirs.masir1.Text & "_Bridg.dat"
        tmasir2.Text = masirs.masir1.Text & "_vol1.dat"
        ' Opening in Append mode and closing creates the file if it is missing, so the Input open
        ' below cannot fail for that reason.
        FileOpen(2, tmasir1.Text, OpenMode.Append)
        FileClose(2)
        DG1.ColumnCount = 6
        DG1.AllowUserToAddRows = False
        DG1.Columns(0).SortMode = DataGridViewColumnSortMode.NotSortable
        DG1.Columns(1).SortMode = DataGridViewColumnSortMode.NotSortable
        DG1.Columns(4).SortMode = DataGridViewColumnSortMode.NotSortable
        DG1.Columns(5).SortMode = DataGridViewColumnSortMode.NotSortable
        DG1.Columns(0).ReadOnly = True
        DG1.Columns(1).ReadOnly = True
        DG1.Columns(4).ReadOnly = True
        DG1.Columns(0).HeaderCell.Value = "Start ch."
        DG1.Columns(1).HeaderCell.Value = "End ch."
        DG1.Columns(4).HeaderCell.Value = "Kind"
        DG1.Columns(5).HeaderCell.Value = "Description"
        DG1.Columns(0).Width = 145
        DG1.Columns(1).Width = 145
        DG1.Columns(4).Width = 90
        DG1.Columns(5).Width = 345
        Column3.Visible = False
        Column4.Visible = False
        DG1.RowHeadersWidth = 64
        Dim a As String = ""
        Dim t As String = ""
        Dim v As String = ""
        Dim s1 As String = ""
        Dim s2 As String = ""
        Dim s3 As String = ""
        Dim i As Integer = 1
        Dim g As Integer = 1
        Dim df As Integer = FreeFile()

        FileOpen(df, tmasir1.Text, OpenMode.Input)
        Do Until EOF(df)
            DG1.RowCount = g
            Input(df, a)
            Input(df, t)
            Input(df, v)
            Input(df, s1)
            ' Splits the chainage into kilometres and metres, e.g. "12345" gives 12 and 345, shown
            ' as "12+345".
            DG1.Rows(g - 1).Cells(0).Value = CStr(Int(Val(a)) \ 1000) & "+" & CStr(Val(a) - (Int(Val(a)) \ 1000) * 1000)
            DG1.Rows(g - 1).Cells(1).Value = CStr(Int(Val(t)) \ 1000) & "+" & CStr(Val(t) - (Int(Val(t)) \ 1000) * 1000)
            DG1.Rows(g - 1).Cells(2).Value = a
            DG1.Rows(g - 1).Cells(3).Value = t
            DG1.Rows(g - 1).Cells(4).Value = v
            DG1.Rows(g - 1).Cells(5).Value = s1
            g = g + 1
        Loop
        FileClose()
        df = FreeFile()
        FileOpen(df, tmasir2.Text, OpenMode.Input)

        ' Only the second field of each four-field record is used, and it fills both combos.
        Do Until EOF(df)
            Input(df, a)
            Input(df, t)
            Input(df, v)
            Input(df, s1)
            comboF.Items.Add(t)
            ComboE.Items.Add(t)
            i = i + 1
        Loop
        FileClose()
        N = i - 2
        ' Raises comboF_SelectedIndexChanged, which builds ComboE; with an empty second file this
        ' errors into err1.
        comboF.SelectedIndex = 0
        If main.ttt1.Text <> "English" Then Me.Text = "پل و تونل"
        combok.SelectedIndex = 0
        Exit Sub
err1:
        MsgBox(Err.Description)
        Exit Sub
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        ' Growing RowCount raises RowsAdded, which numbers and shades the new row.
        DG1.RowCount = DG1.RowCount + 1
        DG1.Rows(DG1.RowCount - 1).Cells(2).Value = comboF.Text
        DG1.Rows(DG1.RowCount - 1).Cells(3).Value = ComboE.Text
        DG1.Rows(DG1.RowCount - 1).Cells(4).Value = combok.Text
        DG1.Rows(DG1.RowCount - 1).Cells(5).Value = txtd.Text
        DG1.Rows(DG1.RowCount - 1).Cells(0).Value = CStr(Int(Val(comboF.Text)) \ 1000) & "+" & CStr(Val(comboF.Text) - (Int(Val(comboF.Text)) \ 1000) * 1000)
        DG1.Rows(DG1.RowCount - 1).Cells(1).Value = CStr(Int(Val(ComboE.Text)) \ 1000) & "+" & CStr(Val(ComboE.Text) - (Int(Val(ComboE.Text)) \ 1000) * 1000)
    End Sub


    Private Sub comboF_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles comboF.SelectedIndexChanged
        ToolTip1.SetToolTip(comboF, CStr(Int(Val(comboF.Text)) \ 1000) & "+" & CStr(Val(comboF.Text) - (Int(Val(comboF.Text)) \ 1000) * 1000))
        ComboE.Items.Clear()

        ' The comparison below is numeric against this value, e.g. items 0, 500, 1000 with 500
        ' chosen leave 500 and 1000 in ComboE.
        Dim tt As Single = comboF.Text
        For i = 0 To N
            If comboF.Items(i) >= tt Then
                ComboE.Items.Add(comboF.Items(i))
            End If
        Next i
        ' The chosen item always passes the >= test, so index 0 exists.
        ComboE.SelectedIndex = 0
    End Sub

    Private Sub ComboE_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboE.SelectedIndexChanged
        ToolTip1.SetToolTip(ComboE, CStr(Int(Val(ComboE.Text)) \ 1000) & "+" & CStr(Val(ComboE.Text) - (Int(Val(ComboE.Text)) \ 1000) * 1000))
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Dim a As Integer = FreeFile()
        ' Builds the new file beside the old one, then swaps it in below.
        FileOpen(a, tmasir1.Text & "sytalin3.jpg", OpenMode.Append)
        For i = 0 To DG1.RowCount - 1
            ' Turns an empty or missing description into an empty string before it is written.
            If CStr(DG1.Rows(i).Cells(5).Value) = "" Then
                DG1.Rows(i).Cells(5).Value = ""
            End If
            ' Writes quoted, comma-separated fields in the same order Load reads them back; Val
            ' turns non-numeric chainages into 0.
            WriteLine(a, CStr(Val(DG1.Rows(i).Cells(2).Value)), CStr(Val(DG1.Rows(i).Cells(3).Value)), CStr(DG1.Rows(i).Cells(4).Value), CStr(DG1.Rows(i).Cells(5).Value))
        Next i
        FileClose()
        ' Replaces the hidden attribute set by an earlier save before the old file is deleted.
        SetAttr(tmasir1.Text, vbArchive)
        Kill(tmasir1.Text)
        Rename(tmasir1.Text & "sytalin3.jpg", tmasir1.Text)
        SetAttr(tmasir1.Text, vbHidden)
        Me.Close()
    End Sub

    Private Sub DG1_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DG1.CellContentClick

    End Sub
End Class
