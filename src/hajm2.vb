''' <summary>
''' Volume between two sections. hajm3 fills both sections into the default instance, calls
''' volume and closes the form, without ever showing it; from the menu it is a calculator.
''' </summary>
Public Class hajm2

    ''' <summary>
    ''' Puts the distance between the two chainages into txt7 (with a "." decimal, since the
    ''' mhajm routines and hajm3 read it with Val), zeroes both volumes, and runs the mhajm routine
    ''' for the pair of types, in either order and either letter case, as Mvolumebetween.calCVol
    ''' dispatches. A pair with no rule (an unknown or empty type) leaves the volumes at zero.
    ''' </summary>
    Public Sub volume()
        txt7.Text = Math.Abs(Val(txt33.Text) - Val(txt3.Text)).ToString(Globalization.CultureInfo.InvariantCulture)
        txtc.Text = "0"
        txtf.Text = "0"
        Select Case UCase(txt4.Text) & "-" & UCase(txt44.Text)
            Case "A-A" : mhajm.aa()
            Case "B-B" : mhajm.BB()
            Case "A-B", "B-A" : mhajm.ab()
            Case "C-C" : mhajm.CC()
            Case "D-D" : mhajm.dd()
            Case "C-D", "D-C" : mhajm.CD()
            Case "B-C", "C-B" : mhajm.BC()
            Case "B-D", "D-B" : mhajm.BD()
            Case "A-C", "C-A" : mhajm.AC()
            Case "A-D", "D-A" : mhajm.AD()
        End Select
    End Sub

    Private Sub Command1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Command1.Click
        volume()
    End Sub
End Class
