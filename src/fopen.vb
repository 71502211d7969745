''' <summary>File viewer: the calling forms load a file into rtb1 and show it.</summary>
Public Class fopen

    Public Sub New()
        InitializeComponent()
        ' Opens as an MDI child of main, like the curve forms that call it.
        Me.MdiParent = main
        main.Show()
    End Sub
End Class
