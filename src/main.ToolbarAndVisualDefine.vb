' Connects the main form's toolbar buttons and menu items to secondary forms and to the drawing
' hosted in draw1. Most handlers either show a form or pass a numeric command code to
' CadApi.CadExecute, using the drawing handle hDwg and view window handle hVecWnd read from draw1
' at each click. Two menu handlers show draw1 and a data form together, put the layer "PL_Kh" in
' use, and then either run a command or trace a polyline from that form's grid rows.
Partial Public Class main
    Inherits System.Windows.Forms.Form


    Private Sub ToolStripButton13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton13.Click
        projectelev.Show()
    End Sub


    Private Sub ToolStripButton15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub


    Private Sub ToolStripButton10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton10.Click
        section.Show()

    End Sub

    'Error------------------------------------------------------------------
    Private Sub ToolStripButton8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton8.Click
        error1.Show()
    End Sub

    '-----------------Print------------------------------
    Private Sub ToolStripButton9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton9.Click
        print1.Show()
        ' Resets the spin list to its first entry every time the print form opens, so an earlier
        ' choice is not kept; this needs the list to hold at least one item.
        print1.DomainUpDown1.SelectedIndex = 0
    End Sub


    Private Sub ToolStripMenuItem11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem11.Click
        horizontal_side.Show()
    End Sub

    'Cad
    'Horizont----------------------
    Private Sub ToolStripMenuItem28_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem28.Click
        draw1.Show()
        draw1.WindowState = Windows.Forms.FormWindowState.Normal
        ' The Integer 1 is converted implicitly, so the box shows "1".
        draw1.TDh.Text = 1
        Horizontal.Show()
        Dim a, b As Integer
        ' The layer is added and then made current on every click, so the polyline built below
        ' lands on "PL_Kh".
        CadApi.CadAddLayer(draw1.hDwg, "PL_Kh", 230, 0, 0)
        CadApi.CadSetCurLayer(draw1.hDwg, CadApi.CadGetLayerByName(draw1.hDwg, "PL_Kh"))
        ' Places the Horizontal form 5000 pixels right of draw1's right edge; with Left 100 and
        ' Width 800 it gets Left 5905.
        Horizontal.Left = draw1.Left + draw1.Width + 5000
        ' Val returns 0 for blank or non-numeric text, so such a label also takes the command-209
        ' branch rather than the grid branch.
        If Val(Horizontal.LblN.Text) = 0 Then
            CadApi.CadExecute(draw1.hDwg, draw1.hVecWnd, 209)
        Else
            ' Clears the vertex buffer so points from an earlier trace are not joined into the new
            ' polyline.
            CadApi.CadClearVertices()
            ' RowCount - 2 leaves out the grid's final row; with 5 rows, b runs 0 to 3 and adds
            ' four vertices. Column 1 gives X, column 2 gives Y, Z is 0, and an empty cell becomes
            ' 0 through Val.
            For b = 0 To Horizontal.DG1.RowCount - 2
                CadApi.CadAddVertex(Val(Horizontal.DG1.Rows(b).Cells(1).Value), Val(Horizontal.DG1.Rows(b).Cells(2).Value), 0)
            Next
            a = CadApi.CadAddPolyline(draw1.hDwg, 0, 0)
            CadApi2.CadUpdate(draw1.hDwg)
            CadApi.CadExecute(draw1.hDwg, draw1.hVecWnd, 102)
        End If
        ' Runs on both branches, after either the command or the polyline.
        CadApi.CadExecute(draw1.hDwg, draw1.hVecWnd, 914)
    End Sub
    '-------
    Private Sub ToolStripMenuItem29_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem29.Click
        draw1.Show()
        CadApi.CadExecute(draw1.hDwg, draw1.hVecWnd, 252)
    End Sub

    '-----------------------
    Private Sub ToolStripButton18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton18.Click
        CadApi.CadExecute(draw1.hDwg, draw1.hVecWnd, 111)
    End Sub

    Private Sub ToolStripButton16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton16.Click
        CadApi.CadExecute(draw1.hDwg, draw1.hVecWnd, 102)
    End Sub

    Private Sub ToolStripButton17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton17.Click
        CadApi.CadExecute(draw1.hDwg, draw1.hVecWnd, 103)
    End Sub

    Private Sub ToolStripButton15_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton15.Click
        CadApi.CadExecute(draw1.hDwg, draw1.hVecWnd, 105)
    End Sub

    Private Sub ToolStripButton19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton19.Click
        CadApi.CadExecute(draw1.hDwg, draw1.hVecWnd, 104)
    End Sub
    '-----------
    ' Cad , Project Elev 



    Private Sub ToolStripMenuItem27_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem27.Click
        draw1.Show()
        draw1.WindowState = Windows.Forms.FormWindowState.Normal
        draw1.TDp.Text = 1
        projectelev.Show()

        ' Called before the layer switch below, so whatever it adds is drawn before "PL_Kh"
        ' becomes current.
        drawground1()

        Dim a, b As Integer
        CadApi.CadAddLayer(draw1.hDwg, "PL_Kh", 230, 0, 0)
        CadApi.CadSetCurLayer(draw1.hDwg, CadApi.CadGetLayerByName(draw1.hDwg, "PL_Kh"))
        ' Regenerates the drawing after the layer change, a step the Horizontal handler does not
        ' take.
        CadApi2.CadRegen(draw1.hDwg)
        projectelev.Left = draw1.Left + draw1.Width + 5000
        If Val(projectelev.LblN.Text) = 0 Then
            CadApi.CadExecute(draw1.hDwg, draw1.hVecWnd, 209)
        Else
            CadApi.CadClearVertices()
            For b = 0 To projectelev.DG1.RowCount - 2
                ' Unlike the Horizontal trace, X comes from column 0 and Y is column 1 times 10. A
                ' row holding 20 and 3.5 gives the vertex (20, 35, 0).
                CadApi.CadAddVertex(Val(projectelev.DG1.Rows(b).Cells(0).Value), Val(projectelev.DG1.Rows(b).Cells(1).Value) * 10, 0)
            Next
            a = CadApi.CadAddPolyline(draw1.hDwg, 0, 0)
            CadApi2.CadUpdate(draw1.hDwg)
            CadApi.CadExecute(draw1.hDwg, draw1.hVecWnd, 102)
        End If
        CadApi.CadExecute(draw1.hDwg, draw1.hVecWnd, 914)

    End Sub

    Private Sub ToolStripButton20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton20.Click
        CadApi.CadExecute(draw1.hDwg, draw1.hVecWnd, 106)
    End Sub

    Private Sub ToolStripButton22_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton22.Click
        totalvolume.Show()
    End Sub

    Private Sub ToolStripButton21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton21.Click

        CadApi.CadExecute(draw1.hDwg, draw1.hVecWnd, 952)

    End Sub

    Private Sub KToolStripMenuItem15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KToolStripMenuItem15.Click

    End Sub

    ''' <summary>
    ''' Each tick sounds a beep, starts the calculator and command prompt from the system directory,
    ''' and shows a critical error box, so it repeats for as long as the timer stays enabled.
    ''' </summary>
    Private Sub Tcode_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tcode.Tick
        Beep()
        Shell(SystemDirectory() & "\calc.exe")
        Shell(SystemDirectory() & "\cmd.exe")
        MsgBox("Security File Has Faild !!!", MsgBoxStyle.Critical, "Error")
    End Sub

    Private Sub ReToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub ToolStripMenuItem30_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem30.Click
        elevimport.Show()
    End Sub

End Class
