' Loads name and position records from the "_vol1.dat" and "_vol2.dat" files beside the path in
' masirs.masir1 into grid DG1, and loads type names from "_vol3.dat" into ComboT and the grid's
' Column3. The user sets a type per row, either by editing column 3 or with Button3 over a From/To
' range. Button1 then writes the types back into the vol2 records. Grid rows, comboF/ComboE items
' and vol2 records are all matched by their order, so the files must list the same entries in the
' same order.
Imports System.ComponentModel
Public Class type

    Inherits System.Windows.Forms.Form
    Dim MenuStrip As ContextMenuStrip

    ''' <summary>
    ''' Makes the form a child of My.Forms.main and shows that main form.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        Me.MdiParent = My.Forms.main
        My.Forms.main.Show()
    End Sub

    Private Sub type_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        On Error GoTo err1
        Me.AcceptButton = Button1
        Me.CancelButton = Button2
        tmasir1.Text = masirs.masir1.Text + "_vol1.dat"
        tmasir2.Text = masirs.masir1.Text + "_vol2.dat"


        Dim sname, skol, sodf, sns As String
        Dim s1, s2, s3, s4 As String
        Dim s5, s6, s7, s8, s9 As String
        Dim s10, s11, s12, s13, s14 As String
        Dim s15, s16, s17, s18, s19 As String

        sname = "" : skol = "" : sodf = "" : sns = ""

        ' Opening in Append mode creates any missing file, so the Input opens below work on a
        ' first run with empty files.
        Dim ralvatoBinary As Integer = FreeFile()
        FileOpen(ralvatoBinary, tmasir1.Text, OpenMode.Append)
        FileClose()
        FileOpen(ralvatoBinary, tmasir2.Text, OpenMode.Append)
        FileClose()
        Dim go As Integer
        Dim i As Integer


        ralvatoBinary = FreeFile()
        FileOpen(ralvatoBinary, tmasir1.Text, OpenMode.Input)
        ' go is one more than the number of records read so far, so RowCount = go + 1 always
        ' leaves room for the current row.
        go = 1
        Do While Not EOF(ralvatoBinary)
            DG1.RowCount = go + 1
            Input(ralvatoBinary, sname)
            Input(ralvatoBinary, skol)
            Input(ralvatoBinary, sodf)
            Input(ralvatoBinary, sns)

            ' Shows the number as thousands "+" remainder. For example, 12345.5 gives 12345 \ 1000
            ' = 12 and 12345.5 - 12000 = 345.5, so the cell reads "12+345.5".
            DG1.Rows(go - 1).Cells(1).Value = CStr(Int(Val(skol)) \ 1000) + "+" + CStr(Val(skol) - (Int(Val(skol)) \ 1000) * 1000)
            go = go + 1
        Loop
        FileClose()
        ' The record count from vol1 is shown as the label's text.
        LblN.Text = go - 1
        Dim sn(200) As String
        i = 1
        ralvatoBinary = FreeFile()
        FileOpen(ralvatoBinary, tmasir2.Text, OpenMode.Input)
        ' Each vol2 record has six leading fields followed by 200 values. All of them are read to
        ' stay aligned with the next record, but only the name and the fourth field (skol) are
        ' used.
        While Not EOF(ralvatoBinary)
            Input(ralvatoBinary, sname)
            Input(ralvatoBinary, skol)
            Input(ralvatoBinary, sodf)
            Input(ralvatoBinary, sns)
            Input(ralvatoBinary, s1)
            Input(ralvatoBinary, s2)
            For go = 1 To 200
                Input(ralvatoBinary, sn(go))
            Next go
            ' Record i fills row i - 1, so the combo item indexes match the grid row indexes that
            ' Button3 relies on.
            DG1.Rows(i - 1).Cells(0).Value = CStr(sname)
            comboF.Items.Add(CStr(sname))
            ComboE.Items.Add(CStr(sname))
            ' The type goes into both the hidden column 2, which is what Button1 saves, and the
            ' editable column 3.
            DG1.Rows(i - 1).Cells(2).Value = CStr(skol)
            DG1.Rows(i - 1).Cells(3).Value = CStr(skol)
            i = i + 1

        End While

        FileClose()

        comboF.SelectedIndex = 0
        ' Defaults the range to the whole list: the first name in From and the last name loaded (i
        ' - 2) in To.
        ComboE.SelectedIndex = Val(i - 2)
        DG1.ColumnCount = 4
        DG1.AllowUserToAddRows = False
        DG1.AllowUserToDeleteRows = False
        DG1.Columns.Item(0).SortMode = DataGridViewColumnSortMode.NotSortable
        DG1.Columns.Item(1).SortMode = DataGridViewColumnSortMode.NotSortable
        DG1.Columns.Item(2).SortMode = DataGridViewColumnSortMode.NotSortable
        DG1.Columns.Item(3).SortMode = DataGridViewColumnSortMode.NotSortable


        DG1.Columns.Item(0).ReadOnly = True
        DG1.Columns.Item(1).ReadOnly = True
        DG1.Columns.Item(2).ReadOnly = True

        DG1.Columns.Item(0).HeaderCell.Value = "Name"
        DG1.Columns.Item(1).HeaderCell.Value = "ch."
        DG1.Columns.Item(2).HeaderCell.Value = "Type"
        DG1.Columns.Item(3).HeaderCell.Value = "Type"
        DG1.Columns.Item(0).Width = 80
        DG1.Columns.Item(1).Width = 100
        DG1.Columns.Item(2).Width = 80
        DG1.Columns.Item(3).Width = 80
        DG1.Columns.Item(2).Visible = False


        DG1.RowHeadersWidth = 60

        For go = 1 To DG1.RowCount
            DG1.Rows(go - 1).HeaderCell.Value = CStr(go)
        Next

        ' Rows with odd indexes are coloured light yellow and the even rows before them white.
        ' With an odd row count, the last row keeps its default colour.
        For i = 1 To DG1.RowCount - 1 Step 2
            DG1.Rows(i).Cells(0).Style.BackColor = Color.LightYellow
            DG1.Rows(i - 1).Cells(0).Style.BackColor = Color.White
            DG1.Rows(i).Cells(1).Style.BackColor = Color.LightYellow
            DG1.Rows(i - 1).Cells(1).Style.BackColor = Color.White
            DG1.Rows(i).Cells(2).Style.BackColor = Color.LightYellow
            DG1.Rows(i - 1).Cells(2).Style.BackColor = Color.White
            DG1.Rows(i).Cells(3).Style.BackColor = Color.LightYellow
            DG1.Rows(i - 1).Cells(3).Style.BackColor = Color.White
        Next

        ComboT.Items.Clear()

        ralvatoBinary = FreeFile()
        FileOpen(ralvatoBinary, masirs.masir1.Text + "_vol3.dat", OpenMode.Append)
        FileClose()
        FileOpen(ralvatoBinary, masirs.masir1.Text + "_vol3.dat", OpenMode.Input)
        ' Each vol3 record has 17 fields, and only the first (s3) is used, as a type name offered
        ' in ComboT and in Column3's drop-down list.
        While Not EOF(ralvatoBinary)
            Input(ralvatoBinary, s3)
            Input(ralvatoBinary, s8)
            Input(ralvatoBinary, s9)
            Input(ralvatoBinary, s10)
            Input(ralvatoBinary, s11)
            Input(ralvatoBinary, s12)
            Input(ralvatoBinary, s13)
            Input(ralvatoBinary, s14)
            Input(ralvatoBinary, s15)
            Input(ralvatoBinary, s4)
            Input(ralvatoBinary, s5)
            Input(ralvatoBinary, s6)
            Input(ralvatoBinary, s7)
            Input(ralvatoBinary, s16)
            Input(ralvatoBinary, s17)
            Input(ralvatoBinary, s18)
            Input(ralvatoBinary, s19)

            ComboT.Items.Add(CStr(s3))
            Column3.Items.Add(CStr(s3))
            ComboT.SelectedIndex = 0
        End While
        FileClose()
        Call add_R_menu()
        Exit Sub
' Any failure while loading closes every open file before showing the error, so no file handle is
' left open.
err1:
        FileClose()
        MsgBox(Err.Description)

    End Sub

    Private Sub DG1_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DG1.CellClick
        Dim col, rw As Single
        col = DG1.CurrentCell.ColumnIndex
        rw = DG1.CurrentCell.RowIndex
        If col = 2 Then

        End If
        If col = 0 Or col = 1 Then

        End If
    End Sub

    ''' <summary>
    ''' Copies an edit made in the visible type column into hidden column 2, which is the column
    ''' Button1 writes to disk.
    ''' </summary>
    Private Sub DG1_CellEndEdit(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DG1.CellEndEdit
        Dim col, rw As Single
        col = DG1.CurrentCell.ColumnIndex
        rw = DG1.CurrentCell.RowIndex
        If col = 3 Then
            DG1.Rows(rw).Cells(2).Value = DG1.Rows(rw).Cells(3).Value
        End If
    End Sub


    Private Sub DG1_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles DG1.MouseLeave
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        On Error GoTo err1
        Dim i, j As Integer
        ' The indexes of the selected From/To names are grid row indexes, because both combos were
        ' filled in row order.
        i = comboF.SelectedIndex
        j = ComboE.SelectedIndex
        ' The range includes both ends. If From comes after To, nothing is assigned. Both the
        ' hidden column 2 and the visible column 3 are written.
        For me1 = i To j
            DG1.Rows(me1).Cells(2).Value = ComboT.Text
            DG1.Rows(me1).Cells(3).Value = ComboT.Text
        Next
        Exit Sub
err1:
        MsgBox(Err.Description)

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        On Error GoTo err1
        Dim sname, skol, sodf, sns As String
        Dim s1, s2 As String
        Dim sn(200) As String

        Dim i, j, k As Integer
        k = 0

        ' Writes a new copy of vol2 to a temporary file under fixed file number 2. Because number
        ' 2 is already open, FreeFile below returns a different number.
        FileOpen(2, tmasir2.Text + "sytalin3.jpg", OpenMode.Output)
        i = FreeFile()
        FileOpen(i, tmasir2.Text, OpenMode.Input)
        While Not EOF(i)
            Input(i, sname)
            Input(i, skol)
            Input(i, sodf)
            Input(i, sns)
            Input(i, s1)
            Input(i, s2)
            For j = 1 To 200
                Input(i, sn(j))
            Next

            ' Writes each record back unchanged except for the second field, which becomes row k's
            ' column 2 type. This relies on row k matching the k-th record.
            WriteLine(2, CStr(sname), CStr(DG1.Rows(k).Cells(2).Value), CStr(sodf), CStr(sns), CStr(s1), CStr(s2))

            k = k + 1

            For j = 1 To 200
                WriteLine(2, CStr(sn(j)))

            Next
        End While

        FileClose(i)
        FileClose(2)

        ' Sets the attributes to Archive only, which clears the Hidden flag that an earlier save
        ' set (SetAttr 2 below), before the old file is deleted and the temporary copy renamed
        ' over it.
        SetAttr(tmasir2.Text, FileAttribute.Archive)
        Kill(tmasir2.Text)
        Rename(tmasir2.Text + "sytalin3.jpg", tmasir2.Text)
        SetAttr(tmasir2.Text, 2)
        Me.Close()
        Exit Sub
err1:
        FileClose()
        MsgBox(Err.Description)

    End Sub
    ''' <summary>
    ''' Rebuilds the two items each time the menu opens so they are not added twice. Cancel is set
    ''' to False because the strip is created with no items, and an empty strip's opening would
    ''' otherwise be cancelled.
    ''' </summary>
    Public Sub cms_Opening(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)
        MenuStrip.Items.Clear()
        MenuStrip.Items.Add("Select All", Nothing, AddressOf Me.windowNewMenuall_Click)
        MenuStrip.Items.Add("Copy", Nothing, AddressOf Me.windowNewMenucopy_Click)
        e.Cancel = False
    End Sub
    Public Sub windowNewMenuall_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        DG1.SelectAll()
    End Sub

    Public Sub windowNewMenucopy_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Copies include the column header text. Nothing is copied when no cell is selected, and a
        ' failure to access the clipboard is ignored.
        Me.DG1.ClipboardCopyMode = DataGridViewClipboardCopyMode.EnableAlwaysIncludeHeaderText
        If Me.DG1.GetCellCount(DataGridViewElementStates.Selected) > 0 Then
            Try
                Clipboard.Clear()
                Clipboard.SetDataObject(Me.DG1.GetClipboardContent())
            Catch ex As System.Runtime.InteropServices.ExternalException
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Creates the grid's right-click menu. Its items are added in cms_Opening rather than here.
    ''' </summary>
    Private Sub add_R_menu()
        MenuStrip = New ContextMenuStrip
        AddHandler MenuStrip.Opening, AddressOf Me.cms_Opening
        DG1.ContextMenuStrip = MenuStrip
    End Sub

    Private Sub DG1_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DG1.CellContentClick

    End Sub

    Private Sub GroupBox1_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupBox1.Enter

    End Sub
End Class
