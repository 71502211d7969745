''' <summary>
''' Pavement: CheckBox1 is read by Surf_Right_komaki. totalvolume creates the form without
''' showing it, so it keeps the designer's constructor.
''' </summary>
Public Class pavshap

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub
End Class
