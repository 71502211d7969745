' Imports elevation cross-section data from a delimited text file into a grid whose rows come from
' the project's _vol1.dat file, then writes the grid to the matching _vol2.dat file. On load the
' form reads names and chainages from _vol1.dat into the first two columns and labels 200 more
' columns as 50 groups of left and right offset and elevation pairs. The user picks a text file,
' which is previewed and whose path is kept in direction1, then chooses the separator, record
' marker, key column and side; the import button parses the file against those choices. The save
' button rewrites _vol2.dat from every grid row, and both save and cancel close the form.
Imports System.ComponentModel
Imports System.ComponentModel.Container
Imports System.Runtime.InteropServices
Imports Microsoft.VisualBasic
Imports System.IO
Imports System

Public Class elevimport
    ''' <summary>
    ''' Path of the data file last chosen in the open dialog; set by the Button5 handler and
    ''' reopened by the Button3 import, so a file must be picked before importing.
    ''' </summary>
    Dim direction1 As String

    Public Sub New()
        InitializeComponent()
        ' Attaches the form as an MDI child of the main form and shows that parent so the child
        ' has a visible container.
        Me.MdiParent = My.Forms.main
        My.Forms.main.Show()
    End Sub

    ''' <summary>
    ''' Runs for Button5, which Load also makes the accept button, so Enter opens the dialog. Reads
    ''' the whole chosen file into RichT1 as a preview and enables the import button; a read failure
    ''' is shown in a message box, and direction1 keeps the path that failed.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click

        OpenFileDialog1.Title = "Select data"
        OpenFileDialog1.FileName = "\"
        Try
            If OpenFileDialog1.ShowDialog = DialogResult.OK Then
                direction1 = OpenFileDialog1.FileName
                RichT1.Text = ""
                Dim objRead As StreamReader
                objRead = New StreamReader(direction1)
                Dim x As String = objRead.ReadToEnd
                RichT1.Text = x
                objRead.Close()
                Button3.Enabled = True

            End If
        Catch exp As Exception
            MsgBox(exp.Message)
        End Try

    End Sub

    Private Sub elevimport_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The import compares these items by their exact text, so renaming an item here changes
        ' import behaviour.
        comboName.Items.Add("NAME")
        comboName.Items.Add("KM")
        comboName.Text = "NAME"

        ' [space] stands for a single blank and is mapped to " " in the import.
        Combospace.Items.Add(",")
        Combospace.Items.Add(";")
        Combospace.Items.Add("[space]")
        Combospace.Text = ","

        ' [enter] means each line starts a new record; the other items are markers that prefix a
        ' record's key in the text.
        Combosnew.Items.Add("[enter]")
        Combosnew.Items.Add("@")
        Combosnew.Items.Add("#")
        Combosnew.Items.Add("$")
        Combosnew.Items.Add("%")
        Combosnew.Text = "[enter]"

        Comboside.Items.Add("Left and Right")
        Comboside.Items.Add("Left")
        Comboside.Items.Add("Right")
        Comboside.Text = "Left and Right"
        Me.AcceptButton = Button5


        ' Both data files are named from the path in masirs.masir1: _vol1.dat supplies the
        ' sections to list and _vol2.dat receives the saved grid.
        tmasir1.Text = masirs.masir1.Text & "_vol1.dat"
        tmasir2.Text = masirs.masir1.Text & "_vol2.dat"
        Dim ttmasir1 As String = ""
        Dim ttmasir2 As String = ""
        Dim ttmasir3 As String = ""
        Dim ttmasir4 As String = ""

        Dim g, i, k As Integer
        ' Column 0 is the name, column 1 the chainage, and columns 2 to 201 are 200 value cells,
        ' room for 50 groups of four.
        DG1.ColumnCount = 202
        ' Opening in Append mode and closing at once creates _vol1.dat when it is missing, so the
        ' Input open below does not fail on a new project.
        k = FreeFile()
        FileOpen(k, tmasir1.Text, OpenMode.Append)
        FileClose()

        k = FreeFile()
        FileOpen(k, tmasir1.Text, OpenMode.Input)
        i = 1
        ' Each record in _vol1.dat has four fields, and only the first two go into the grid. After
        ' n records i is n + 1, so LblN shows n, or 0 for an empty file.
        While EOF(k) <> True
            DG1.RowCount = i + 1
            Input(k, ttmasir1)
            Input(k, ttmasir2)
            Input(k, ttmasir3)
            Input(k, ttmasir4)
            DG1.Rows(i - 1).Cells(0).Value = ttmasir1
            DG1.Rows(i - 1).Cells(1).Value = ttmasir2
            i = i + 1


        End While
        FileClose()
        LblN.Text = CStr(i - 1)
        DG1.AllowUserToDeleteRows = False
        DG1.AllowUserToAddRows = False
        DG1.Columns(0).ReadOnly = True
        DG1.Columns(1).ReadOnly = True

        DG1.Columns(0).SortMode = DataGridViewColumnSortMode.NotSortable
        DG1.Columns(1).SortMode = DataGridViewColumnSortMode.NotSortable

        DG1.Columns(0).HeaderCell.Value = "Name"
        DG1.Columns(1).HeaderCell.Value = "ch."

        DG1.ScrollBars = System.Windows.Forms.ScrollBars.Both

        DG1.Columns(0).Width = 50
        DG1.Columns(1).Width = 50
        For i = 2 To 201
            DG1.Columns(i).Width = 60
        Next
        ' Each step of 4 labels one group, with i on its last column. For i = 5 the group is (5 -
        ' 1) / 4 = 1, naming columns 2 to 5 X_Left1, Elev. L1, X_Right1, Elev. R1; i = 201 gives
        ' group 50 on columns 198 to 201. The import finds left and right columns by the capital L
        ' and R in these headers.
        For i = 5 To 201 Step 4
            DG1.Columns(i).HeaderCell.Value = "Elev. R" & (i - 1) / 4
            DG1.Columns(i - 1).HeaderCell.Value = "X_Right" & (i - 1) / 4
            DG1.Columns(i - 2).HeaderCell.Value = "Elev. L" & (i - 1) / 4
            DG1.Columns(i - 3).HeaderCell.Value = "X_Left" & (i - 1) / 4
        Next
        For i = 1 To DG1.RowCount
            DG1.Rows(i - 1).HeaderCell.Value = CStr(i)
        Next
        ' Shades the key columns of alternate rows, white for even row indexes and light yellow
        ' for odd ones.
        For i = 1 To DG1.RowCount - 1 Step 2
            DG1.Rows(i).Cells(0).Style.BackColor = Color.LightYellow
            DG1.Rows(i - 1).Cells(0).Style.BackColor = Color.White
            DG1.Rows(i).Cells(1).Style.BackColor = Color.LightYellow
            DG1.Rows(i - 1).Cells(1).Style.BackColor = Color.White
        Next
    End Sub

    ''' <summary>
    ''' This and the next three handlers share one body that rebuilds the Lblf preview line from the
    ''' current marker, key, separator and side. For marker #, key NAME, separator ; and side Left
    ''' it reads Sample: #NAME;X_Left1;Elev. L1;X_Left2;Elev. L2;. A side text outside the three
    ''' items leaves the label unchanged.
    ''' </summary>
    Private Sub comboName_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles comboName.SelectedIndexChanged
        Select Case Comboside.Text
            Case "Left and Right"
                Lblf.Text = "Sample: " & Combosnew.Text & comboName.Text & Combospace.Text & "X_Left1" & Combospace.Text & "Elev. L1" & Combospace.Text & "X_Right1" & Combospace.Text & "Elev. R1" & Combospace.Text
            Case "Left"
                Lblf.Text = "Sample: " & Combosnew.Text & comboName.Text & Combospace.Text & "X_Left1" & Combospace.Text & "Elev. L1" & Combospace.Text & "X_Left2" & Combospace.Text & "Elev. L2" & Combospace.Text

            Case "Right"
                Lblf.Text = "Sample: " & Combosnew.Text & comboName.Text & Combospace.Text & "X_Right1" & Combospace.Text & "Elev. R1" & Combospace.Text & "X_Right2" & Combospace.Text & "Elev. R2" & Combospace.Text

        End Select
    End Sub

    Private Sub Combospace_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Combospace.SelectedIndexChanged
        Select Case Comboside.Text
            Case "Left and Right"
                Lblf.Text = "Sample: " & Combosnew.Text & comboName.Text & Combospace.Text & "X_Left1" & Combospace.Text & "Elev. L1" & Combospace.Text & "X_Right1" & Combospace.Text & "Elev. R1" & Combospace.Text
            Case "Left"
                Lblf.Text = "Sample: " & Combosnew.Text & comboName.Text & Combospace.Text & "X_Left1" & Combospace.Text & "Elev. L1" & Combospace.Text & "X_Left2" & Combospace.Text & "Elev. L2" & Combospace.Text

            Case "Right"
                Lblf.Text = "Sample: " & Combosnew.Text & comboName.Text & Combospace.Text & "X_Right1" & Combospace.Text & "Elev. R1" & Combospace.Text & "X_Right2" & Combospace.Text & "Elev. R2" & Combospace.Text

        End Select
    End Sub

    Private Sub Combosnew_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Combosnew.SelectedIndexChanged
        Select Case Comboside.Text
            Case "Left and Right"
                Lblf.Text = "Sample: " & Combosnew.Text & comboName.Text & Combospace.Text & "X_Left1" & Combospace.Text & "Elev. L1" & Combospace.Text & "X_Right1" & Combospace.Text & "Elev. R1" & Combospace.Text
            Case "Left"
                Lblf.Text = "Sample: " & Combosnew.Text & comboName.Text & Combospace.Text & "X_Left1" & Combospace.Text & "Elev. L1" & Combospace.Text & "X_Left2" & Combospace.Text & "Elev. L2" & Combospace.Text

            Case "Right"
                Lblf.Text = "Sample: " & Combosnew.Text & comboName.Text & Combospace.Text & "X_Right1" & Combospace.Text & "Elev. R1" & Combospace.Text & "X_Right2" & Combospace.Text & "Elev. R2" & Combospace.Text

        End Select
    End Sub

    Private Sub Comboside_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Comboside.SelectedIndexChanged
        Select Case Comboside.Text
            Case "Left and Right"
                Lblf.Text = "Sample: " & Combosnew.Text & comboName.Text & Combospace.Text & "X_Left1" & Combospace.Text & "Elev. L1" & Combospace.Text & "X_Right1" & Combospace.Text & "Elev. R1" & Combospace.Text
            Case "Left"
                Lblf.Text = "Sample: " & Combosnew.Text & comboName.Text & Combospace.Text & "X_Left1" & Combospace.Text & "Elev. L1" & Combospace.Text & "X_Left2" & Combospace.Text & "Elev. L2" & Combospace.Text

            Case "Right"
                Lblf.Text = "Sample: " & Combosnew.Text & comboName.Text & Combospace.Text & "X_Right1" & Combospace.Text & "Elev. R1" & Combospace.Text & "X_Right2" & Combospace.Text & "Elev. R2" & Combospace.Text

        End Select
    End Sub

    ''' <summary>
    ''' Parses the chosen file line by line into grid rows with matching keys. A token that matches
    ''' a key selects the row and sets the column cursor coli to 1; each later token goes to the
    ''' next suitable column of that row until another key matches. Row, cursor and Iscode carry
    ''' over line ends, so with a marker one record may span several lines.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ' Any error, such as a missing file or a cursor past column 201, jumps to ImportError;
        ' values already written stay in the grid.
        On Error GoTo ImportError
        Dim i, m, k As Integer
        Dim counti As Integer
        Dim rown As Integer
        Dim coli As Integer
        Dim n1 As String

        Dim objRead As StreamReader
        objRead = New StreamReader(direction1)
        Dim x As String = objRead.ReadLine()
        Dim Records() As String
        Dim OK, Iscode As Boolean
        Dim s As String


        coding.i = 0
        While Not x Is Nothing


            ' Splitting on one space does not merge runs of blanks, so two blanks yield an empty
            ' token that still takes a column.
            If Combospace.Text = "[space]" Then
                Records = Split(x, " ")
            Else
                Records = Split(x, Combospace.Text)
            End If
            For Each tn In Records
                OK = True
                ' coding.i counts tokens within the current line; it is reset before the first line
                ' and after each line.
                coding.i += 1

                ' In [enter] mode only a line's first token is looked up; if it matches no key,
                ' Iscode becomes False and the rest of that line is dropped.
                If Combosnew.Text = "[enter]" Then
                    If coding.i = 1 Then
                        ' Searches column 0 for NAME or column 1 for KM; the first matching row
                        ' wins, and clearing OK keeps the key itself from being stored as a value.
                        For m = 0 To DG1.RowCount - 1
                            If comboName.Text = "NAME" Then
                                n1 = DG1.Rows(m).Cells(0).Value
                            Else
                                n1 = DG1.Rows(m).Cells(1).Value
                            End If


                            If tn = n1 Then
                                rown = m
                                coli = 1
                                Iscode = True
                                OK = False
                                Exit For
                            Else
                                Iscode = False
                            End If

                        Next
                    End If
                End If

                ' A token holding the marker has marker characters trimmed from both ends and is
                ' then looked up as a key, so with @ the token @K1 becomes K1. CChar keeps only
                ' the first character of the marker text.
                If tn.ToString.Contains(Combosnew.Text) Then
                    tn = tn.ToString.Trim(CChar(Combosnew.Text))
                    For m = 0 To DG1.RowCount - 1

                        If comboName.Text = "NAME" Then
                            n1 = DG1.Rows(m).Cells(0).Value
                        Else
                            n1 = DG1.Rows(m).Cells(1).Value
                        End If
                        If tn = n1 Then
                            rown = m
                            coli = 1
                            Iscode = True
                            OK = False
                            Exit For
                        Else
                            Iscode = False
                        End If



                    Next
                End If
                ' Values are placed only after a key has matched; before any key, Iscode is False
                ' and tokens are skipped.
                If Iscode = True And OK = True Then
                    ' Takes every column in turn: for the line K1,10,100.5,20,99.8 the four values
                    ' land in columns 2, 3, 4 and 5.
                    If Comboside.Text = "Left and Right" Then
                        coli = coli + 1
                        DG1.Rows(rown).Cells(coli).Value = tn
                    Else
                        If Comboside.Text = "Left" Then
                            ' Advances to the next header containing a capital L, the X_Left and
                            ' Elev. L columns, so successive values fill columns 2, 3, 6, 7 and so
                            ' on.
                            Do While True
                                coli = coli + 1

                                If DG1.Columns(coli).HeaderCell.Value.ToString.Contains("L") Then
                                    DG1.Rows(rown).Cells(coli).Value = tn
                                    Exit Do
                                End If
                            Loop

                        Else
                            If Comboside.Text = "Right" Then
                                ' Same walk for a capital R, matching X_Right and Elev. R headers,
                                ' so values fill columns 4, 5, 8, 9 and so on.
                                Do While True
                                    coli = coli + 1

                                    If DG1.Columns(coli).HeaderCell.Value.ToString.Contains("R") Then
                                        DG1.Rows(rown).Cells(coli).Value = tn
                                        Exit Do
                                    End If
                                Loop

                            End If

                        End If
                    End If
                End If
            Next
            coding.i = 0
            x = objRead.ReadLine()
        End While
        objRead.Close()
        Exit Sub
ImportError:
        MsgBox(Err.Description)
        ' The reader is closed here as well, so the chosen file is not left open after a failed
        ' import.
        If objRead IsNot Nothing Then objRead.Close()
    End Sub

    Private Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Asks for confirmation before replacing all earlier records in _vol2.dat; answering No
        ' saves nothing and keeps the form open.
        If MsgBox("تمام داده های قبلی حذف گردد؟ ", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then

            If File.Exists(tmasir2.Text) Then
                ' Resetting attributes to archive clears a read-only flag that would make Kill
                ' fail.
                SetAttr(tmasir2.Text, vbArchive)
                Kill(tmasir2.Text)
            End If
            Dim j As Integer
            j = FreeFile()
            FileOpen(j, tmasir2.Text, OpenMode.Output)
            ' Each grid row becomes 201 lines: one with the name followed by five empty fields,
            ' then one per column 2 to 201, holding an empty quoted field for a blank cell. The
            ' chainage in column 1 is not written.
            For i As Integer = 0 To DG1.RowCount - 1
                WriteLine(j, DG1.Rows(i).Cells(0).Value, "", "", "", "", "")
                Dim jj As Integer
                jj = 2
                Do While jj <= 201
                    If CStr(DG1.Rows(i).Cells(jj).Value) <> "" Then
                        WriteLine(j, DG1.Rows(i).Cells(jj).Value)
                    Else
                        WriteLine(j, "")
                    End If
                    jj += 1
                Loop
            Next
            FileClose(j)
            ' The form closes only after a confirmed save.
            Me.Close()
        End If
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Closes without writing _vol2.dat, so imported values in the grid are discarded.
        Me.Close()
    End Sub


End Class
