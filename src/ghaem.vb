''' <summary>
''' One symmetric vertical curve, with the formulas of Mvolume.Vertical_Curve_drawing: A = g2 - g1,
''' the curve starts (BVC) and ends (EVC) L/2 either side of the point of intersection, on the
''' incoming and the outgoing grade, and Ev = A·L/8.
''' </summary>
Public Class ghaem

    Private Sub Command1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Command1.Click
        Dim pi, level, g1, g2, L, A As Double
        pi = Val(txtPI.Text)
        level = Val(txtPIE.Text)
        ' The grades are entered in percent.
        g1 = Val(txtg1.Text) / 100
        g2 = Val(txtg2.Text) / 100
        L = Val(txtL.Text)
        A = g2 - g1
        txtBVC.Text = CStr(Math.Round(pi - L / 2, 3))
        txtBVCE.Text = CStr(Math.Round(level - g1 * L / 2, 3))
        txtEVC.Text = CStr(Math.Round(pi + L / 2, 3))
        txtEVCE.Text = CStr(Math.Round(level + g2 * L / 2, 3))
        ' As in the profile drawing, Ev is shown without its sign (crest or sag).
        txtEv.Text = CStr(Math.Abs(Math.Round(A / 8 * L, 3)))
    End Sub

    Private Sub Command2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Command2.Click
        Me.Close()
    End Sub
End Class
