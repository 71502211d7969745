Option Strict Off
Option Explicit On
''' <summary>
''' Evaluation of an existing road: the volume/capacity ratio v/c = peak-hour volume / (lanes x
''' capacity of a lane). The road suffices while v/c is at most 1.
''' </summary>
Friend Class trafic3
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()
        InitializeComponent()
        ' This opens the form as a child window of main.
        Me.MdiParent = main
        main.Show()
    End Sub

    Private Sub Command1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Command1.Click
        Dim v, n, c, vc As Double
        v = Val(txt1.Text)
        n = Val(txt2.Text)
        c = Val(txt3.Text)
        ' Val returns 0 for empty or non-numeric text, so those inputs are rejected along with zero
        ' and negative values.
        If v <= 0 Or n <= 0 Or c <= 0 Then
            If main.ttt1.Text = "English" Then
                MsgBox(" Please Enter Correct Data", MsgBoxStyle.Critical, "Error")
            Else
                MsgBox(" لطفا مقادير خواسته شده را درست وارد کنيد", MsgBoxStyle.Critical, "خطا")
            End If
            Exit Sub
        End If
        vc = v / (n * c)
        txt4.Text = Math.Round(vc, 3)
        If main.ttt1.Text = "English" Then
            txt5.Text = IIf(vc <= 1, "Sufficient", "Needs more lanes")
        Else
            txt5.Text = IIf(vc <= 1, "کافی است", "خط بیشتری لازم است")
        End If
    End Sub

    Private Sub Command2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Command2.Click
        Me.Close()
    End Sub
End Class
