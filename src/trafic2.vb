Option Strict Off
Option Explicit On
''' <summary>
''' Number of lanes: the directional design-hour volume DDHV = AADT x K x D, and the lanes needed
''' in each direction, DDHV over the service volume of one lane, rounded up.
''' </summary>
Friend Class trafic2
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()
        InitializeComponent()
        ' This opens the form as a child window of main.
        Me.MdiParent = main
        main.Show()
    End Sub

    Private Sub Command1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Command1.Click
        Dim aadt, k, d, sv, ddhv As Double
        aadt = Val(txt1.Text)
        k = Val(txt2.Text)
        d = Val(txt3.Text)
        sv = Val(txt4.Text)
        ' Val returns 0 for empty or non-numeric text, so those inputs are rejected along with zero
        ' and negative values.
        If aadt <= 0 Or k <= 0 Or d <= 0 Or sv <= 0 Then
            If main.ttt1.Text = "English" Then
                MsgBox(" Please Enter Correct Data", MsgBoxStyle.Critical, "Error")
            Else
                MsgBox(" لطفا مقادير خواسته شده را درست وارد کنيد", MsgBoxStyle.Critical, "خطا")
            End If
            Exit Sub
        End If
        ' K and D are percentages.
        ddhv = aadt * k * d / 10000
        txt5.Text = Math.Round(ddhv, 1)
        txt6.Text = Math.Ceiling(ddhv / sv)
    End Sub

    Private Sub Command2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Command2.Click
        Me.Close()
    End Sub
End Class
