Option Strict Off
Option Explicit On
''' <summary>
''' Clearance on a horizontal curve: the offset M = R (1 - cos(S / 2R)), angle in radians, from the
''' centre line of the inner lane (radius R) that keeps the sight distance S clear.
''' </summary>
Friend Class paksazi
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()
        InitializeComponent()
        ' This opens the form as a child window of main.
        Me.MdiParent = main
        main.Show()
    End Sub

    Private Sub Command1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Command1.Click
        Dim r, s As Double
        r = Val(txt1.Text)
        s = Val(txt2.Text)
        ' Val returns 0 for empty or non-numeric text, so those inputs are rejected along with zero
        ' and negative values.
        If r <= 0 Or s <= 0 Then
            If main.ttt1.Text = "English" Then
                MsgBox(" Please Enter Correct Data", MsgBoxStyle.Critical, "Error")
            Else
                MsgBox(" لطفا مقادير خواسته شده را درست وارد کنيد", MsgBoxStyle.Critical, "خطا")
            End If
            Exit Sub
        End If
        txt3.Text = Math.Round(r * (1 - Math.Cos(s / (2 * r))), 3)
    End Sub

    Private Sub Command2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Command2.Click
        Me.Close()
    End Sub
End Class
