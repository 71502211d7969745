''' <summary>
''' Draws on a picture box by painting into an off-screen bitmap that is set as the box's image.
''' Setmokhtasat makes a fresh bitmap and lays a grid on it from the range in txmin and txmax. Every
''' other drawing routine, and the timer, opens a new Graphics on that same bitmap, so strokes pile
''' up until the grid is rebuilt. Button2 clears to the grid, draws the line typed into t1 to t4,
''' then adds one right-hand and one left-hand polyline chosen by t8 and t7. The load handler must
''' run first so that DrawBitmap exists.
''' </summary>
Public Class rasmsath

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        Me.MdiParent = main
        main.Show()
    End Sub

    ''' <summary>
    ''' Loop counter for the For Me.n loops in Drawmokhtasat, so it keeps the last grid value after
    ''' drawing.
    ''' </summary>
    Dim n As Integer
    Dim Xmin As Single 'For dividing control along the X or y axis
    Dim Xmax As Single
    Dim Ymin As Single 'For dividing control along the X or y axis
    Dim Ymax As Single
    ''' <summary>
    ''' Replaced in Setmokhtasat by the box actually drawn on.
    ''' </summary>
    Dim DrawPicture As New PictureBox ' set the picture to draw
    Dim DrawBitmap As Bitmap   ' set the bitmap that surrounds the picture 
    Dim DrawGraphics As Graphics ' set the Graphics object that specifies the image in the bitmap


    '*** Procedure for drawing the frame of the coordinates
    Private Sub Drawmokhtasat()

        DrawGraphics.SmoothingMode = Drawing2D.SmoothingMode.HighQuality



        'Setting the minimum and maximum value of the X and y axis
        Xmin = Val(txmin.Text)
        Xmax = Val(txmax.Text)
        ' The Y range is copied from the X range, so the grid is always a square area starting at
        ' (Xmin, Xmin).
        Ymin = Xmin
        Ymax = Xmax

        ' Drawing the vertical and horizontal grid lines every 20 units
        Dim li As New Pen(Color.Thistle, 1)



        '*** kolli toozi'
        For Me.n = Int(Xmin) To Int(Xmax) Step 20
            DrawGraphics.DrawLine(li, n, Ymin, n, Ymax)
        Next

        For Me.n = Int(Ymin) To Int(Ymax) Step 20
            DrawGraphics.DrawLine(li, Xmin, n, Xmax, n)
        Next


        '** rang 
        Dim l As New Pen(Color.Brown, 2)

        '****
        Dim powerpointf As New Font("Arial", 12, FontStyle.Regular)
        Dim powerpointbrush As New SolidBrush(Color.LightBlue)
        DrawGraphics.DrawString("", powerpointf, powerpointbrush, 2, 242)
        powerpointf.Dispose()
        powerpointbrush.Dispose()

    End Sub
    Private Sub Setmokhtasat(ByVal pic As PictureBox)
        ' The old bitmap is kept until the new one is assigned as the image and is disposed only
        ' afterwards, so the picture box never holds a disposed image.
        Dim oldBitmap As Bitmap = DrawBitmap
        If DrawGraphics IsNot Nothing Then DrawGraphics.Dispose()
        DrawPicture = pic
        ' The bitmap takes the box's current size on each call, so a resized box gets a matching
        ' canvas.
        DrawBitmap = New Bitmap(DrawPicture.Width, DrawPicture.Height)
        DrawGraphics = Graphics.FromImage(DrawBitmap)
        DrawPicture.Image = DrawBitmap
        If oldBitmap IsNot Nothing Then oldBitmap.Dispose()
        Drawmokhtasat()
    End Sub

    '*********************************************

    Private Sub copyright()

        DrawGraphics.SmoothingMode = Drawing2D.SmoothingMode.HighQuality

        Dim powerpointf As New Font("Arial", 16, FontStyle.Regular)
        Dim powerpointbrush As New SolidBrush(Color.CornflowerBlue)
        ' The text is drawn over whatever the bitmap already holds; nothing is cleared first.
        DrawGraphics.DrawString("Design by Jane Doe [jane.doe@example.com]", powerpointf, powerpointbrush, 2, 235)
        powerpointf.Dispose()
        powerpointbrush.Dispose()

    End Sub
    ''' <summary>
    ''' Reuses the current bitmap, so this needs Setmokhtasat to have run and it adds to the
    ''' existing drawing.
    ''' </summary>
    Private Sub Setcopyright()
        If DrawGraphics IsNot Nothing Then DrawGraphics.Dispose()
        DrawGraphics = Graphics.FromImage(DrawBitmap)
        DrawPicture.Image = DrawBitmap
        copyright()
    End Sub

    '*********************************************


    Private Sub p1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles p1.Click
        ' The cast works because the direct calls below always pass p1 as the sender.
        Setmokhtasat(CType(sender, PictureBox))
    End Sub
    '********
    Private Sub Drawline()
        Dim L As New Pen(Color.SteelBlue, 2)

        '*** mokhtasat 
        Dim x1, y1, x2, y2 As Single
        ' Values are bitmap pixels with y growing downward; text that does not start with a number
        ' gives 0.
        x1 = Val(Me.t1.Text)
        y1 = Val(Me.t2.Text)
        x2 = Val(Me.t3.Text)
        y2 = Val(Me.t4.Text)
        DrawGraphics.DrawLine(L, x1, y1, x2, y2)

    End Sub
    ''' <summary>
    ''' Only the Graphics is renewed, so the line is added on top of the grid and earlier strokes.
    ''' </summary>
    Private Sub Setline()
        If DrawGraphics IsNot Nothing Then DrawGraphics.Dispose()
        DrawGraphics = Graphics.FromImage(DrawBitmap)
        DrawPicture.Image = DrawBitmap
        Drawline()
    End Sub


    '************


    '*** Drawing Sath R | chap | paieen bala b
    Private Sub sath_r_p()
        ' One polyline from (300,120) to (580,120): it drops to y 135 and 140, then reaches the
        ' flat bottom at y 200 between x 500 and 540. Larger y is lower on screen.
        Dim L As New Pen(Color.SteelBlue, 2)
        '*** mokhtasat 
        Dim x1, y1, x2, y2 As Single
        x1 = 300 : y1 = 120
        x2 = 440 : y2 = 135
        DrawGraphics.DrawLine(L, x1, y1, x2, y2)
        '

        x1 = 480 : y1 = 140
        x2 = 440 : y2 = 135
        DrawGraphics.DrawLine(L, x1, y1, x2, y2)

        x1 = 480 : y1 = 140
        x2 = 500 : y2 = 200
        DrawGraphics.DrawLine(L, x1, y1, x2, y2)


        x1 = 540 : y1 = 200
        x2 = 500 : y2 = 200
        DrawGraphics.DrawLine(L, x1, y1, x2, y2)


        x1 = 540 : y1 = 200
        x2 = 580 : y2 = 120
        DrawGraphics.DrawLine(L, x1, y1, x2, y2)
    End Sub
    ''' <summary>
    ''' Draws onto the current bitmap without clearing it.
    ''' </summary>
    Private Sub Set_R_P()
        DrawGraphics = Graphics.FromImage(DrawBitmap)
        DrawPicture.Image = DrawBitmap
        sath_r_p()
    End Sub

    '********'
    '*** Drawing R-B
    Private Sub sath_r_b()
        ' Same ends and bottom as sath_r_p, but the first bend rises to y 105 and 102 instead of
        ' dropping.
        Dim L As New Pen(Color.SteelBlue, 2)
        '*** mokhtasat 
        Dim x1, y1, x2, y2 As Single
        x1 = 300 : y1 = 120
        x2 = 440 : y2 = 105
        DrawGraphics.DrawLine(L, x1, y1, x2, y2)


        x1 = 440 : y1 = 105
        x2 = 467 : y2 = 102
        DrawGraphics.DrawLine(L, x1, y1, x2, y2)


        x1 = 467 : y1 = 102
        x2 = 500 : y2 = 200
        DrawGraphics.DrawLine(L, x1, y1, x2, y2)


        x1 = 500 : y1 = 200
        x2 = 540 : y2 = 200
        DrawGraphics.DrawLine(L, x1, y1, x2, y2)


        x1 = 540 : y1 = 200
        x2 = 580 : y2 = 120
        DrawGraphics.DrawLine(L, x1, y1, x2, y2)

    End Sub
    Private Sub Set_R_b()
        DrawGraphics = Graphics.FromImage(DrawBitmap)
        DrawPicture.Image = DrawBitmap
        Call sath_r_b()
    End Sub
    '***********
    '*** Drawing Chp_p

    Private Sub sath_chp_p()
        ' Mirror image of sath_r_p about x = 300: each x is 600 minus the right-hand x, so 440
        ' becomes 160, 480 becomes 120 and 580 becomes 20, with y unchanged.
        Dim L As New Pen(Color.SteelBlue, 2)
        '*** mokhtasat 
        Dim x1, y1, x2, y2 As Single

        x1 = 300 : y1 = 120
        x2 = 160 : y2 = 135
        DrawGraphics.DrawLine(L, x1, y1, x2, y2)


        x1 = 160 : y1 = 135
        x2 = 120 : y2 = 140
        DrawGraphics.DrawLine(L, x1, y1, x2, y2)


        x1 = 120 : y1 = 140
        x2 = 100 : y2 = 200
        DrawGraphics.DrawLine(L, x1, y1, x2, y2)


        x1 = 100 : y1 = 200
        x2 = 60 : y2 = 200
        DrawGraphics.DrawLine(L, x1, y1, x2, y2)


        x1 = 60 : y1 = 200
        x2 = 20 : y2 = 120
        DrawGraphics.DrawLine(L, x1, y1, x2, y2)
    End Sub
    Private Sub Set_chp_P()
        DrawGraphics = Graphics.FromImage(DrawBitmap)
        DrawPicture.Image = DrawBitmap
        Call sath_chp_p()
    End Sub
    '*** Chp_p



    '******************************************************************************
    '***********
    '*** Drawing Chp_b
    Private Sub sath_chp_b()
        ' Mirror image of sath_r_b; the bend at x 467 maps to 600 - 467 = 133.
        Dim L As New Pen(Color.SteelBlue, 2)
        '*** mokhtasat 
        Dim x1, y1, x2, y2 As Single
        x1 = 300 : y1 = 120
        x2 = 160 : y2 = 105
        DrawGraphics.DrawLine(L, x1, y1, x2, y2)


        x1 = 160 : y1 = 105
        x2 = 133 : y2 = 102
        DrawGraphics.DrawLine(L, x1, y1, x2, y2)



        x1 = 133 : y1 = 102
        x2 = 100 : y2 = 200
        DrawGraphics.DrawLine(L, x1, y1, x2, y2)


        x1 = 100 : y1 = 200
        x2 = 60 : y2 = 200
        DrawGraphics.DrawLine(L, x1, y1, x2, y2)


        x1 = 60 : y1 = 200
        x2 = 20 : y2 = 120
        DrawGraphics.DrawLine(L, x1, y1, x2, y2)
    End Sub
    Private Sub Set_chp_b()
        DrawGraphics = Graphics.FromImage(DrawBitmap)
        DrawPicture.Image = DrawBitmap
        Call sath_chp_b()
    End Sub
    '***********
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click

        ' Rebuilds a blank grid first, which discards everything drawn earlier.
        p1_Click(p1, New EventArgs)
        ' Setline also creates the Graphics that the sath routines below draw with.
        Setline()


        ' The match is exact and case-sensitive; any text other than "u" picks the p variant.
        If Me.t8.Text = "u" Then
            Call sath_r_b()
        Else
            Call sath_r_p()
        End If

        If Me.t7.Text = "u" Then
            Call sath_chp_b()
        Else
            Call sath_chp_p()
        End If


    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Adds the line to the current bitmap without clearing it.
        Call Setline()

    End Sub

    Private Sub t3_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles t3.MouseMove

    End Sub

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Creates the first bitmap and grid; the timer and the Set routines depend on DrawBitmap
        ' being set here.
        p1_Click(p1, New EventArgs)
    End Sub

    Private Sub t3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t3.TextChanged

    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick

        If DrawGraphics IsNot Nothing Then DrawGraphics.Dispose()
        DrawGraphics = Graphics.FromImage(DrawBitmap)
        DrawPicture.Image = DrawBitmap


        ' tn1 flips on each tick. "0" becomes "1" and takes the red branch; anything else becomes
        ' "0" and takes the yellow-green branch, so the line blinks.
        If (Me.tn1.Text = "0") Then
            Me.tn1.Text = "1"
        Else : Me.tn1.Text = "0"
        End If

        Dim x1, y1, x2, y2 As Single
        If (Me.tn1.Text = "0") Then


            Dim l2 As New Pen(Color.YellowGreen, 4)
            ' The same segment is redrawn on every tick over the previous color, 4 pixels wide, so
            ' it covers the thinner lines beneath it.
            x1 = Val(Me.tx1.Text)
            y1 = Val(Me.ty1.Text)
            x2 = Val(Me.tx2.Text)
            y2 = Val(Me.ty2.Text)
            DrawGraphics.DrawLine(l2, x1, y1, x2, y2)



        Else

            Dim l2 As New Pen(Color.Red, 4)

            x1 = Val(Me.tx1.Text)
            y1 = Val(Me.ty1.Text)
            x2 = Val(Me.tx2.Text)
            y2 = Val(Me.ty2.Text)
            DrawGraphics.DrawLine(l2, x1, y1, x2, y2)

        End If
    End Sub

    Private Sub t8_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t8.TextChanged
        ' Changing a selector only resets the grid; Button2 must be pressed to draw the shapes
        ' again.
        p1_Click(p1, New EventArgs)

    End Sub

    Private Sub t7_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t7.TextChanged
        p1_Click(p1, New EventArgs)
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ' Adds the text to the current drawing; it disappears at the next grid rebuild.
        Setcopyright()
    End Sub
End Class
