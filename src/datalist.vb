' Shows a list form that calls zaban on load and keeps List1 as wide as the form.
Partial Friend Class datalist
    Inherits System.Windows.Forms.Form

    Private Sub datalist_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        zaban()
    End Sub
    Private Sub datalist_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        List1.Width = Me.Width
    End Sub
End Class
