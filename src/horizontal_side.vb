''' <summary>
''' Loads, edits and saves horizontal curve records for the path in masirs.masir1.Text, shown in an
''' eight-column grid. On load, each stored record has seven fields, and its side code "K1" or "K2"
''' is turned into the display label held in K1 or K2. The Column3 list is shown while column 2 is
''' clicked, and its chosen label is copied into column 2 when editing ends. Saving deletes the
''' file, rewrites every entered row with labels turned back into codes, and hides the file again.
''' Row numbers and alternating colours are refreshed whenever rows are added or removed.
''' </summary>
Public Class horizontal_side
    ''' <summary>
    ''' K1 and K2 hold the labels for the codes "K1" and "K2". Button1_Click maps labels back by
    ''' exact match, so the two labels must differ.
    ''' </summary>
    Dim K1 As String
    Dim K2 As String

    ''' <summary>
    ''' Makes the form a child of main and shows main, so main must be usable before this form is
    ''' constructed.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        Me.MdiParent = main
        main.Show()
    End Sub

    Private Sub horizontal_side_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.AcceptButton = Button1
        Me.CancelButton = Button2
        On Error Resume Next
        Me.Text = "جهت قوس های افقی"
        K1 = "قوس راستگرد"
        K2 = "قوس   چپگرد"
        ' Only the exact text "English" switches to English labels. Any other value keeps the
        ' Persian ones.
        If main.ttt1.Text = "English" Then
            K1 = "Right Side Curve"
            K2 = "Left Side Curve"
            Me.Text = "Horizontal Curves Direction"
        End If

        Dim startCh As String = ""
        Dim endCh As String = ""
        Dim side As String = ""
        Dim curveLength As String = ""
        Dim radius As String = ""
        Dim delta As String = ""
        Dim description As String = ""
        DG1.ColumnCount = 8
        ' From here any error jumps to ReadFailed, which closes the file, reports the message and
        ' resumes at ReadDone, so the grid is still formatted.
        On Error GoTo ReadFailed
        tmasir1.Text = masirs.masir1.Text & "_HorSide.mpg"
        Dim l As Integer = FreeFile()
        ' Opening for Append and closing at once creates an empty file on a first visit, so the
        ' Input open below does not fail. An empty file skips the loop.
        FileOpen(l, tmasir1.Text, OpenMode.Append)
        FileClose(l)
        l = FreeFile()
        FileOpen(l, tmasir1.Text, OpenMode.Input)
        Dim count As Integer = 1
        Do Until EOF(l)
            ' RowCount stays one ahead of the records read, leaving the grid's new-row placeholder
            ' last. After three records RowCount is 4.
            DG1.RowCount = count + 1
            Input(l, startCh)
            Input(l, endCh)
            ' Fields are read in the order Button1_Click writes them. A record cut short reaches
            ' EOF inside Input and goes to ReadFailed.
            Input(l, side)
            Input(l, curveLength)
            Input(l, radius)
            Input(l, delta)
            Input(l, description)

            DG1.Rows(count - 1).Cells(0).Value = startCh
            DG1.Rows(count - 1).Cells(1).Value = endCh
            ' A code other than "K1" or "K2" leaves column 2 empty.
            If side = "K1" Then DG1.Rows(count - 1).Cells(2).Value = K1
            If side = "K2" Then DG1.Rows(count - 1).Cells(2).Value = K2
            DG1.Rows(count - 1).Cells(4).Value = curveLength
            DG1.Rows(count - 1).Cells(5).Value = radius
            DG1.Rows(count - 1).Cells(6).Value = delta
            DG1.Rows(count - 1).Cells(7).Value = description
            count += 1

        Loop
        FileClose(l)
ReadDone:
        ' Formatting errors are ignored, since ReadFailed also resumes here.
        On Error Resume Next
        ' Sorting is disabled so rows keep the stored order, which is the order they are saved in.
        DG1.Columns(0).SortMode = DataGridViewColumnSortMode.NotSortable
        DG1.Columns(1).SortMode = DataGridViewColumnSortMode.NotSortable
        DG1.Columns(2).SortMode = DataGridViewColumnSortMode.NotSortable
        DG1.Columns(3).SortMode = DataGridViewColumnSortMode.NotSortable
        DG1.Columns(4).SortMode = DataGridViewColumnSortMode.NotSortable
        DG1.Columns(5).SortMode = DataGridViewColumnSortMode.NotSortable
        DG1.Columns(6).SortMode = DataGridViewColumnSortMode.NotSortable
        DG1.Columns(7).SortMode = DataGridViewColumnSortMode.NotSortable


        DG1.Columns(0).HeaderCell.Value = "Start ch."
        DG1.Columns(1).HeaderCell.Value = "End ch."

        DG1.Columns(2).HeaderCell.Value = "جهت قوس"
        DG1.Columns(3).HeaderCell.Value = "جهت قوس"

        DG1.Columns(4).HeaderCell.Value = "طول قوس"
        DG1.Columns(5).HeaderCell.Value = "شعاع"
        DG1.Columns(6).HeaderCell.Value = "∆"
        DG1.Columns(7).HeaderCell.Value = "توضیح"
        If main.ttt1.Text = "English" Then
            DG1.Columns(2).HeaderCell.Value = "Curve Direction"
            DG1.Columns(3).HeaderCell.Value = "Curve Direction"

            DG1.Columns(4).HeaderCell.Value = "Curve Length"
            DG1.Columns(5).HeaderCell.Value = "Radius"
            DG1.Columns(7).HeaderCell.Value = "Description"
        End If
        DG1.Columns(0).Width = 70
        DG1.Columns(1).Width = 70
        DG1.Columns(2).Width = 100
        DG1.Columns(3).Width = 100
        DG1.Columns(4).Width = 60
        DG1.Columns(5).Width = 60
        DG1.Columns(6).Width = 60
        DG1.Columns(7).Width = 250
        DG1.RowHeadersWidth = 60

        ' The list column starts hidden and offers exactly the two labels, so a picked value
        ' matches K1 or K2 on save.
        Column3.Visible = False
        Column6.ReadOnly = True
        Column3.Items.Add(K1)
        Column3.Items.Add(K2)
        Exit Sub

ReadFailed:
        FileClose(l)
        MsgBox(Err.Description, MsgBoxStyle.Exclamation)
        Resume ReadDone


    End Sub
    ''' <summary>
    ''' Clicking column 2 shows the list column and hides Column6. Clicking any other data column
    ''' except 3 restores the plain view.
    ''' </summary>
    Private Sub DG1_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DG1.CellClick

        Dim cl As Single
        Dim rw As Single
        cl = DG1.CurrentCell.ColumnIndex
        rw = DG1.CurrentCell.RowIndex

        If cl = 2 Then
            Column6.Visible = False
            Column3.Visible = True
        End If

        If cl = 0 Or cl = 1 Or cl = 4 Or cl = 5 Or cl = 6 Or cl = 7 Then
            Column6.Visible = True
            Column3.Visible = False
        End If

    End Sub

    Private Sub DG1_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DG1.CellContentClick

    End Sub

    ''' <summary>
    ''' Copies the value chosen in column 3 into column 2 of the same row, the column that
    ''' Button1_Click saves.
    ''' </summary>
    Private Sub DG1_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DG1.CellEndEdit
        Dim cl As Single
        Dim rw As Single
        cl = DG1.CurrentCell.ColumnIndex
        rw = DG1.CurrentCell.RowIndex
        If cl = 3 Then
            DG1.Rows(rw).Cells(2).Value = DG1.Rows(rw).Cells(3).Value
        End If
    End Sub

    Private Sub DG1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DG1.KeyDown

    End Sub

    Private Sub DG1_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles DG1.MouseLeave
        Column6.Visible = True
        Column3.Visible = False
    End Sub

    ''' <summary>
    ''' Numbers headers 1 to RowCount-1, skipping the placeholder, then colours rows in pairs. With
    ''' RowCount 4, i takes 1 and 3, so rows 0 and 2 are white and rows 1 and 3 light yellow.
    ''' </summary>
    Private Sub DG1_RowsAdded(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowsAddedEventArgs) Handles DG1.RowsAdded
        For i As Integer = 1 To Me.DG1.RowCount - 1
            Me.DG1.Rows(i - 1).HeaderCell.Value = CStr(i)
        Next
        For i As Integer = 1 To Me.DG1.RowCount - 1 Step 2
            Me.DG1.Rows(i).Cells(0).Style.BackColor = Color.LightYellow
            Me.DG1.Rows(i - 1).Cells(0).Style.BackColor = Color.White
            Me.DG1.Rows(i).Cells(1).Style.BackColor = Color.LightYellow
            Me.DG1.Rows(i - 1).Cells(1).Style.BackColor = Color.White
            Me.DG1.Rows(i).Cells(2).Style.BackColor = Color.LightYellow
            Me.DG1.Rows(i - 1).Cells(2).Style.BackColor = Color.White
            Me.DG1.Rows(i).Cells(3).Style.BackColor = Color.LightYellow
            Me.DG1.Rows(i - 1).Cells(3).Style.BackColor = Color.White
            Me.DG1.Rows(i).Cells(4).Style.BackColor = Color.LightYellow
            Me.DG1.Rows(i - 1).Cells(4).Style.BackColor = Color.White
            Me.DG1.Rows(i).Cells(5).Style.BackColor = Color.LightYellow
            Me.DG1.Rows(i - 1).Cells(5).Style.BackColor = Color.White
            Me.DG1.Rows(i).Cells(6).Style.BackColor = Color.LightYellow
            Me.DG1.Rows(i - 1).Cells(6).Style.BackColor = Color.White
            Me.DG1.Rows(i).Cells(7).Style.BackColor = Color.LightYellow
            Me.DG1.Rows(i - 1).Cells(7).Style.BackColor = Color.White
        Next i
    End Sub

    ''' <summary>
    ''' Repeats the numbering and striping of DG1_RowsAdded so they stay consistent after deletions.
    ''' </summary>
    Private Sub DG1_RowsRemoved(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowsRemovedEventArgs) Handles DG1.RowsRemoved
        For i As Integer = 1 To Me.DG1.RowCount - 1
            Me.DG1.Rows(i - 1).HeaderCell.Value = CStr(i)
        Next
        For i As Integer = 1 To Me.DG1.RowCount - 1 Step 2
            Me.DG1.Rows(i).Cells(0).Style.BackColor = Color.LightYellow
            Me.DG1.Rows(i - 1).Cells(0).Style.BackColor = Color.White
            Me.DG1.Rows(i).Cells(1).Style.BackColor = Color.LightYellow
            Me.DG1.Rows(i - 1).Cells(1).Style.BackColor = Color.White
            Me.DG1.Rows(i).Cells(2).Style.BackColor = Color.LightYellow
            Me.DG1.Rows(i - 1).Cells(2).Style.BackColor = Color.White
            Me.DG1.Rows(i).Cells(3).Style.BackColor = Color.LightYellow
            Me.DG1.Rows(i - 1).Cells(3).Style.BackColor = Color.White
            Me.DG1.Rows(i).Cells(4).Style.BackColor = Color.LightYellow
            Me.DG1.Rows(i - 1).Cells(4).Style.BackColor = Color.White
            Me.DG1.Rows(i).Cells(5).Style.BackColor = Color.LightYellow
            Me.DG1.Rows(i - 1).Cells(5).Style.BackColor = Color.White
            Me.DG1.Rows(i).Cells(6).Style.BackColor = Color.LightYellow
            Me.DG1.Rows(i - 1).Cells(6).Style.BackColor = Color.White
            Me.DG1.Rows(i).Cells(7).Style.BackColor = Color.LightYellow
            Me.DG1.Rows(i - 1).Cells(7).Style.BackColor = Color.White
        Next i
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        ' Resetting the attribute clears the hidden flag set by the previous save before Kill
        ' deletes the file. Load has already created the file.
        SetAttr(tmasir1.Text, vbArchive)
        Kill(tmasir1.Text)
        Dim k As Integer = FreeFile()
        FileOpen(k, tmasir1.Text, OpenMode.Append)
        ' Stopping at RowCount-2 skips the new-row placeholder.
        For i As Integer = 0 To DG1.RowCount - 2

            ' Empty cells are set to an empty string before the CStr and Val calls below read
            ' them.
            If CStr(DG1.Rows(i).Cells(0).Value) = "" Then DG1.Rows(i).Cells(0).Value = ""
            If CStr(DG1.Rows(i).Cells(1).Value) = "" Then DG1.Rows(i).Cells(1).Value = ""
            If CStr(DG1.Rows(i).Cells(2).Value) = "" Then DG1.Rows(i).Cells(2).Value = ""
            If CStr(DG1.Rows(i).Cells(4).Value) = "" Then DG1.Rows(i).Cells(4).Value = ""
            If CStr(DG1.Rows(i).Cells(5).Value) = "" Then DG1.Rows(i).Cells(5).Value = ""
            If CStr(DG1.Rows(i).Cells(6).Value) = "" Then DG1.Rows(i).Cells(6).Value = ""
            If CStr(DG1.Rows(i).Cells(7).Value) = "" Then DG1.Rows(i).Cells(7).Value = ""

            ' Labels become the codes the loader expects. The cell itself is changed, so the grid
            ' shows the code until the form closes.
            If CStr(DG1.Rows(i).Cells(2).Value) = K1 Then DG1.Rows(i).Cells(2).Value = "K1"
            If CStr(DG1.Rows(i).Cells(2).Value) = K2 Then DG1.Rows(i).Cells(2).Value = "K2"

            ' WriteLine separates fields with commas and quotes strings, the format Input reads
            ' back. Val gives 0 for text that does not start with a number and reads "12abc" as
            ' 12.
            WriteLine(k, _
            Val(DG1.Rows(i).Cells(0).Value), _
            Val(CDbl(Val(DG1.Rows(i).Cells(1).Value))), _
            CStr(DG1.Rows(i).Cells(2).Value), _
            Val(DG1.Rows(i).Cells(4).Value), _
            Val(DG1.Rows(i).Cells(5).Value), _
            Val(DG1.Rows(i).Cells(6).Value), _
            CStr(DG1.Rows(i).Cells(7).Value) _
            )
        Next i
        FileClose(k)
        SetAttr(tmasir1.Text, vbHidden)


        Me.Close()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

End Class
