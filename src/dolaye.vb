Option Strict Off
Option Explicit On
''' <summary>
''' Two-layer theory by Odemark's equivalent thickness: the first layer (thickness h1, modulus E1)
''' is turned into a thickness he of the second layer's material (modulus E2), and the one-layer
''' (Boussinesq) axis solution under a circular load (contact pressure p, radius a) then gives the
''' vertical stress on the second layer and the surface deflection. Any consistent units.
''' </summary>
Friend Class dolaye
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()
        InitializeComponent()
        ' This opens the form as a child window of main.
        Me.MdiParent = main
        main.Show()
    End Sub

    Private Sub Command1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Command1.Click
        Dim h1, E1, E2, p, a, he As Double
        h1 = Val(txt1.Text)
        E1 = Val(txt2.Text)
        E2 = Val(txt3.Text)
        p = Val(txt4.Text)
        a = Val(txt5.Text)
        ' Val returns 0 for empty or non-numeric text, so those inputs are rejected along with zero
        ' and negative values.
        If h1 <= 0 Or E1 <= 0 Or E2 <= 0 Or p <= 0 Or a <= 0 Then
            If main.ttt1.Text = "English" Then
                MsgBox(" Please Enter Correct Data", MsgBoxStyle.Critical, "Error")
            Else
                MsgBox(" لطفا مقادير خواسته شده را درست وارد کنيد", MsgBoxStyle.Critical, "خطا")
            End If
            Exit Sub
        End If
        he = 0.9 * h1 * (E1 / E2) ^ (1 / 3)
        txt6.Text = Math.Round(he, 3)
        ' Vertical stress on the axis at depth he of a half-space of modulus E2.
        txt7.Text = Math.Round(p * (1 - he ^ 3 / (a * a + he * he) ^ 1.5), 3)
        ' Surface deflection (Poisson's ratio 0.5): the first layer's compression over h1 in a
        ' half-space of E1, plus the deflection of the second layer at the depth he.
        txt8.Text = Math.Round(1.5 * p * a / E1 * (1 - 1 / Math.Sqrt(1 + (h1 / a) ^ 2)) + 1.5 * p * a / E2 / Math.Sqrt(1 + (he / a) ^ 2), 4)
    End Sub

    Private Sub Command2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Command2.Click
        Me.Close()
    End Sub
End Class
