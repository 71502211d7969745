Option Strict Off
Option Explicit On
''' <summary>
''' One-layer theory: the influence factors A, B, C, F and H of a uniform circular load on an
''' elastic half-space, at the depth ratio z/a typed in txt1 and the offset ratio r/a typed in
''' txt2. fun2 (Module2) finds the bands, Module1 the table corners and Module3 interpolates; they
''' write the t fields of this default instance, and t9, t9b, t9c, t9f, t9h show the factors.
''' </summary>
Friend Class Form1
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()
        InitializeComponent()
        ' This opens the form as a child window of main.
        Me.MdiParent = main
        main.Show()
    End Sub

    Private Sub Command1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Command1.Click
        ' Empty or non-numeric text throws in fun2's first band test; it gets the message below.
        On Error GoTo 1
        fun2()
        Exit Sub
1:
        If main.ttt1.Text = "English" Then
            MsgBox(" Please Enter Correct Data", MsgBoxStyle.Critical, "Error")
        Else
            MsgBox(" لطفا مقادير خواسته شده را درست وارد کنيد", MsgBoxStyle.Critical, "خطا")
        End If
    End Sub

    Private Sub Command2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Command2.Click
        Me.Close()
    End Sub
End Class
