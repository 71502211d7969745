''' <summary>
''' Project Level Table: the points of the project (grade) line in _Proje.dat, one record of
''' chainage, elevation and vertical-curve length L each. LblN holds the number of points loaded.
''' </summary>
Public Class projectelev

    Public Sub New()
        InitializeComponent()
        MdiParent = main
        main.Show()
    End Sub

    Private Sub projectelev_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        AcceptButton = Button1
        CancelButton = Button2
        Dim f As Integer
        Dim a, b, c As String
        a = "" : b = "" : c = ""
        f = FreeFile()
        ' Append creates _Proje.dat when the project has none yet.
        FileOpen(f, masirs.masir1.Text & "_Proje.dat", OpenMode.Append)
        FileClose(f)
        FileOpen(f, masirs.masir1.Text & "_Proje.dat", OpenMode.Input)
        Do While Not EOF(f)
            Input(f, a)
            Input(f, b)
            Input(f, c)
            DG1.Rows.Add(a, b, c)
        Loop
        FileClose(f)
        ' The last grid row is the new-row placeholder.
        LblN.Text = DG1.RowCount - 1
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        shifting.ShowDialog()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim p As String = masirs.masir1.Text & "_Proje.dat"
        Dim f, i As Integer
        f = FreeFile()
        FileOpen(f, p & "sytalin1.jpg", OpenMode.Output)
        For i = 0 To DG1.RowCount - 2
            ' Rows left without a chainage are not points.
            If CStr(DG1.Rows(i).Cells(0).Value) <> "" Then
                WriteLine(f, Val(DG1.Rows(i).Cells(0).Value), Val(DG1.Rows(i).Cells(1).Value), Val(DG1.Rows(i).Cells(2).Value))
            End If
        Next
        FileClose(f)
        ' Archive clears Hidden, which Kill would skip.
        SetAttr(p, FileAttribute.Archive)
        Kill(p)
        Rename(p & "sytalin1.jpg", p)
        SetAttr(p, FileAttribute.Hidden)
        ErtEfaeProjE()
        Me.Close()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Writes the project level at each station's chainage into field 4 of _vol1.dat, from the
    ''' points of _Proje.dat: on the grade line between two points (continued past the first and
    ''' the last) and, within L/2 of an interior point, on the parabola of Vertical_Curve_drawing
    ''' (Mvolume.VerticalCurveDrawing.vb). It reads the files itself, so it works without the form loaded
    ''' (station.button_cc22). With fewer than two points _vol1.dat stays as it is.
    ''' </summary>
    Public Sub ErtEfaeProjE()
        Dim p As String = masirs.masir1.Text & "_vol1.dat"
        Dim g(0), y(0), L(0) As Double
        Dim a, b, c, d As String
        Dim n, f, f2, i, j As Integer
        Dim x, z, gin, gout As Double
        a = "" : b = "" : c = "" : d = ""
        f = FreeFile()
        FileOpen(f, masirs.masir1.Text & "_Proje.dat", OpenMode.Append)
        FileClose(f)
        FileOpen(f, masirs.masir1.Text & "_Proje.dat", OpenMode.Input)
        Do While Not EOF(f)
            Input(f, a)
            Input(f, b)
            Input(f, c)
            n = n + 1
            ReDim Preserve g(n), y(n), L(n)
            g(n) = Val(a) : y(n) = Val(b) : L(n) = Val(c)
        Loop
        FileClose(f)
        If n < 2 Then Exit Sub

        FileOpen(f, p, OpenMode.Append)
        FileClose(f)
        FileOpen(f, p, OpenMode.Input)
        f2 = FreeFile()
        FileOpen(f2, p & "sytalin1.jpg", OpenMode.Output)
        Do While Not EOF(f)
            Input(f, a)
            Input(f, b)
            Input(f, c)
            Input(f, d)
            x = Val(b)
            ' The grade line i runs from point i to point i + 1.
            i = 1
            Do While i < n - 1 And x > g(i + 1)
                i = i + 1
            Loop
            z = y(i) + (y(i + 1) - y(i)) / (g(i + 1) - g(i)) * (x - g(i))
            For j = 2 To n - 1
                If x > g(j) - L(j) / 2 And x < g(j) + L(j) / 2 Then
                    gin = (y(j) - y(j - 1)) / (g(j) - g(j - 1))
                    gout = (y(j + 1) - y(j)) / (g(j + 1) - g(j))
                    z = y(j) + gin * (x - g(j)) + (gout - gin) / (2 * L(j)) * (x - g(j) + L(j) / 2) ^ 2
                End If
            Next
            WriteLine(f2, a, x, Val(c), Math.Round(z, 3))
        Loop
        FileClose(f)
        FileClose(f2)
        SetAttr(p, FileAttribute.Archive)
        Kill(p)
        Rename(p & "sytalin1.jpg", p)
        SetAttr(p, FileAttribute.Hidden)
    End Sub
End Class
