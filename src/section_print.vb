''' <summary>
''' Results > Drawing > Cross Sections: the page layout that section.Button3 and kadr_section
''' read. The toolbar's Drawing > Cross Sections draws with the same options without showing it.
''' </summary>
Public Class section_print

    ''' <summary>Draws all sections into draw1 as main's Drawing > Cross Sections does, then closes.</summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If section.Visible = False Then
            section.Show()
            section.Button3_Click(Nothing, Nothing)
            section.Close()
        Else
            section.Button3_Click(Nothing, Nothing)
        End If
        Me.Close()
    End Sub
End Class
