''' <summary>
''' Sections Shape: the section types of _vol3.dat, one record of 17 fields each: the name, then
''' left/right pairs of carriageway width, shoulder width, carriageway cross-fall %, back slope 1:n,
''' ditch inner slope 1:n, ditch bottom width, ditch depth and shoulder cross-fall %. DG1 shows the
''' names and keeps the 16 values in hidden columns; OK writes them all back.
''' </summary>
Public Class satherah

    Public Sub New()
        InitializeComponent()
        MdiParent = main
        main.Show()
    End Sub

    ''' <summary>The text boxes in the order of fields 2 to 17.</summary>
    Private Function Kadrha() As TextBox()
        Return New TextBox() {txt1, txt1r, txt2, txt2r, txt33, txt3, txt5, txt5r, txt4, txt4r, txt6, txt6r, txt7, txt7r, txt8, txt8r}
    End Function

    Private Sub satherah_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        AcceptButton = Button1
        CancelButton = Button2
        DG1.ColumnCount = 17
        Dim k As Integer
        For k = 1 To 16
            DG1.Columns(k).Visible = False
        Next
        Dim f As Integer
        Dim r(16) As String
        f = FreeFile()
        ' Append creates _vol3.dat when the project has none yet.
        FileOpen(f, masirs.masir1.Text & "_vol3.dat", OpenMode.Append)
        FileClose(f)
        FileOpen(f, masirs.masir1.Text & "_vol3.dat", OpenMode.Input)
        Do While Not EOF(f)
            For k = 0 To 16
                Input(f, r(k))
            Next
            DG1.Rows.Add(r)
        Loop
        FileClose(f)
        If DG1.RowCount > 0 Then Neshan(0)
    End Sub

    Private Sub DG1_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DG1.SelectionChanged
        If DG1.CurrentRow IsNot Nothing Then Neshan(DG1.CurrentRow.Index)
    End Sub

    ''' <summary>Shows the type of row n in the text boxes.</summary>
    Private Sub Neshan(ByVal n As Integer)
        Dim k As Integer
        txtname.Text = CStr(DG1.Rows(n).Cells(0).Value)
        For k = 1 To 16
            Kadrha()(k - 1).Text = CStr(DG1.Rows(n).Cells(k).Value)
        Next
    End Sub

    ''' <summary>
    ''' The name and the values of the text boxes as a row, or Nothing when the name is blank or
    ''' belongs to a row other than n.
    ''' </summary>
    Private Function Radif(ByVal n As Integer) As Object()
        Dim k As Integer
        If txtname.Text = "" Then
            MsgBox("لطفا نام تیپ را وارد کنید")
            Return Nothing
        End If
        For k = 0 To DG1.RowCount - 1
            If k <> n And CStr(DG1.Rows(k).Cells(0).Value) = txtname.Text Then
                MsgBox("نام تکراری برای تیپ مجاز نمیباشد")
                Return Nothing
            End If
        Next
        Dim r(16) As Object
        r(0) = txtname.Text
        For k = 1 To 16
            r(k) = Val(Kadrha()(k - 1).Text)
        Next
        Return r
    End Function

    ' Add
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Dim r() As Object = Radif(-1)
        If r IsNot Nothing Then DG1.Rows.Add(r)
    End Sub

    ' Change
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        If DG1.CurrentRow Is Nothing Then Exit Sub
        Dim r() As Object = Radif(DG1.CurrentRow.Index)
        If r IsNot Nothing Then DG1.CurrentRow.SetValues(r)
    End Sub

    ' Delete
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        If DG1.CurrentRow Is Nothing Then Exit Sub
        DG1.Rows.RemoveAt(DG1.CurrentRow.Index)
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim p As String = masirs.masir1.Text & "_vol3.dat"
        Dim f, i, k As Integer
        Dim r(16) As Object
        f = FreeFile()
        FileOpen(f, p & "sytalin3.jpg", OpenMode.Output)
        For i = 0 To DG1.RowCount - 1
            r(0) = CStr(DG1.Rows(i).Cells(0).Value)
            For k = 1 To 16
                r(k) = Val(DG1.Rows(i).Cells(k).Value)
            Next
            WriteLine(f, r)
        Next
        FileClose(f)
        ' Archive clears Hidden, which Kill would skip.
        SetAttr(p, FileAttribute.Archive)
        Kill(p)
        Rename(p & "sytalin3.jpg", p)
        SetAttr(p, FileAttribute.Hidden)
        Me.Close()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub
End Class
