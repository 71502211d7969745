Option Strict Off
Option Explicit On
''' <summary>
''' Widening on a curve: w = n (R - sqrt(R^2 - L^2)) + V / (10 sqrt(R)), the off-tracking of n
''' lanes of vehicles with wheelbase L on radius R plus the extra width for speed V (km/h).
''' </summary>
Friend Class tariz
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()
        InitializeComponent()
        ' This opens the form as a child window of main.
        Me.MdiParent = main
        main.Show()
    End Sub

    Private Sub Command1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Command1.Click
        Dim r, n, l, v As Double
        r = Val(txt1.Text)
        n = Val(txt2.Text)
        l = Val(txt3.Text)
        v = Val(txt4.Text)
        ' Val returns 0 for empty or non-numeric text, so those inputs are rejected along with zero
        ' and negative values. A radius not above the wheelbase has no real root.
        If r <= 0 Or n <= 0 Or l <= 0 Or v <= 0 Or r <= l Then
            If main.ttt1.Text = "English" Then
                MsgBox(" Please Enter Correct Data", MsgBoxStyle.Critical, "Error")
            Else
                MsgBox(" لطفا مقادير خواسته شده را درست وارد کنيد", MsgBoxStyle.Critical, "خطا")
            End If
            Exit Sub
        End If
        txt5.Text = Math.Round(n * (r - Math.Sqrt(r * r - l * l)) + v / (10 * Math.Sqrt(r)), 3)
    End Sub

    Private Sub Command2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Command2.Click
        Me.Close()
    End Sub
End Class
