''' <summary>
''' First-run settings, shown by language.zaban: the interface language, stored in the registry
''' value Language the same way as the Language menu of main.
''' </summary>
Public Class seting

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If rbEnglish.Checked Then
            SetKeyValue(&H80000001, "SOFTWARE\SYTALIN\FendeBex", "Language", "English", REG_SZ)
        Else
            SetKeyValue(&H80000001, "SOFTWARE\SYTALIN\FendeBex", "Language", "Persian", REG_SZ)
        End If
        ' First is already "1" by now, so zaban only applies the language to main's captions.
        Call language.zaban()
        Me.Close()
    End Sub
End Class
