''' <summary>Shown by Help > Contents when the help file Help.chm cannot be opened.</summary>
Public Class wait

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub
End Class
