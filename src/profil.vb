''' <summary>
''' Ground Level Elevation: the stations of _vol1.dat with their ground level at the centreline
''' (field 3), which OK writes back keeping every other field and the order.
''' </summary>
Public Class profil

    Public Sub New()
        InitializeComponent()
        MdiParent = main
        main.Show()
    End Sub

    Private Sub profil_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        AcceptButton = Button1
        CancelButton = Button2
        Dim f As Integer
        Dim t1, t2, t3, t4 As String
        t1 = "" : t2 = "" : t3 = "" : t4 = ""
        f = FreeFile()
        ' Append creates _vol1.dat when the project has none yet.
        FileOpen(f, masirs.masir1.Text & "_vol1.dat", OpenMode.Append)
        FileClose(f)
        FileOpen(f, masirs.masir1.Text & "_vol1.dat", OpenMode.Input)
        Do While Not EOF(f)
            Input(f, t1)
            Input(f, t2)
            Input(f, t3)
            Input(f, t4)
            ' The hidden columns 3 and 4 keep the chainage and the project level for the save.
            DG1.Rows.Add(t1, Int(Val(t2) / 1000) & "+" & (Val(t2) - Int(Val(t2) / 1000) * 1000), t3, t2, t4)
        Loop
        FileClose(f)
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim p As String = masirs.masir1.Text & "_vol1.dat"
        Dim f, i As Integer
        f = FreeFile()
        FileOpen(f, p & "sytalin3.jpg", OpenMode.Output)
        For i = 0 To DG1.RowCount - 1
            WriteLine(f, CStr(DG1.Rows(i).Cells(0).Value), Val(DG1.Rows(i).Cells(3).Value), Val(DG1.Rows(i).Cells(2).Value), Val(DG1.Rows(i).Cells(4).Value))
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
