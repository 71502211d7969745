Public Class shifting


    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim i As Integer
        ' Stops at RowCount - 2, so the grid's last row is never shifted.
        For i = 0 To projectelev.DG1.RowCount - 2
            ' Val turns blank or non-numeric text into 0, so an empty offset box leaves the column
            ' unchanged; for example, 10 plus thor "2.5" gives 12.5.
            projectelev.DG1.Rows(i).Cells(0).Value = Val(projectelev.DG1.Rows(i).Cells(0).Value) + Val(thor.Text)
            projectelev.DG1.Rows(i).Cells(1).Value = Val(projectelev.DG1.Rows(i).Cells(1).Value) + Val(tver.Text)
        Next
        Me.Close()
    End Sub

    Private Sub shifting_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Enter applies the shift and Esc closes without changing anything.
        Me.AcceptButton = Button1
        Me.CancelButton = Button2

    End Sub
End Class
