' Builds a three-arc compound curve between two tangent lines and draws it in the draw2 window.
' Each routine puts the first tangent point t1 to the left of the origin and the second at
' distance t2 along a line at angle del with its y negated. It then chains calls to
' mdavaran.davaran_1 and mdavaran.davaran_rasta, reading each result back from the rasmeghos1.tx
' and rasmeghos1.ty text boxes before the next call, so the calls must stay in this order. The
' resulting points become tangent lines, radius lines and arcs, built by four near-identical
' routines: two private draw routines and two button handlers.
Option Strict Off
Option Explicit On

Imports System.Math
Partial Friend Class Form5
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' Converts del from degrees to radians inline and leaves the shared field del unchanged, so it
	''' can be called again with the same del.
	''' </summary>
	Private Sub draw_curve1()
        Dim x1, y1, x2, y2 As Single
        Dim ID As String
        Dim cx1, cy1, cx2, cy2, dx, dy, cax, cay, cbx, cby, acx, acy As Single
        Dim X0 As Single = 0
        Dim Y0 As Single = 0

        ' The first tangent point lies on the x axis at distance t1 left of the origin, and X0, Y0
        ' is the intersection point.
        x1 = -t1
        y1 = 0
        ' Worked example: del = 30 and t2 = 20 give dx ≈ 17.32 and dy = 10, so x2, y2 is about
        ' (17.32, -10).
        dx = Cos(del * (PI / 180)) * t2
        dy = Sin(del * (PI / 180)) * t2
        x2 = dx
        y2 = -dy
        cx1 = x1
        ' The first centre is straight below the first tangent point by R1. With t1 = 10 and R1 =
        ' 50 it is (-10, -50), so the first arc leaves the horizontal tangent square to its
        ' radius.
        cy1 = y1 - (R1)
        ' Its result is not returned but left in rasmeghos1.tx and rasmeghos1.ty, read back on the
        ' next lines.
        mdavaran.davaran_1(cx1, cy1, x1, y1, del1, False)
        '------------------------
        cx2 = rasmeghos1.tx.Text
        cy2 = rasmeghos1.ty.Text
        ' Uses the radius difference R2 - R1. The point read back next is passed below as the
        ' centre of the second arc.
        mdavaran.davaran_rasta(cx1, cy1, cx2, cy2, R2 - R1)
        cax = rasmeghos1.tx.Text
        cay = rasmeghos1.ty.Text
        ' Repeats the same step for the second arc. It takes the second centre and the shared
        ' point, so the output read next is the end of the second arc.
        mdavaran.davaran_1(cax, cay, cx2, cy2, del2, False)
        '------------------------
        cbx = rasmeghos1.tx.Text
        cby = rasmeghos1.ty.Text
        ' The point read back here is passed below as the centre of the third arc, which ends at
        ' the second tangent point x2, y2.
        mdavaran.davaran_rasta(cax, cay, cbx, cby, R3 - R2)
        acx = rasmeghos1.tx.Text
        acy = rasmeghos1.ty.Text

        draw2.Show()
        draw2.Top = Me.Top
        ' Places draw2 level with this form and directly to its right.
        draw2.Left = Me.Width + Me.Left
        ' Starts a new drawing, so each call here clears whatever an earlier call drew in draw2.
        CadFileNew(draw2.hDwg, draw2.hVecWnd)
        CadLayerPutLock(CadGetLayerByName(draw2.hDwg, "0"), -1)
        CadRegen(draw2.hDwg)

        ' Each arc and its two radius lines share one colour. The two tangent lines from the
        ' origin share another.
        ID = CadAddLine(draw2.hDwg, X0, Y0, 0, x1, y1, 0)
        CadEntityPutColor(ID, 5)
        ID = CadAddLine(draw2.hDwg, X0, Y0, 0, x2, y2, 0)
        CadEntityPutColor(ID, 5)

        ID = CadAddLine(draw2.hDwg, x1, y1, 0, cx1, cy1, 0)
        CadEntityPutColor(ID, 3)
        ID = CadAddLine(draw2.hDwg, cx2, cy2, 0, cx1, cy1, 0)
        CadEntityPutColor(ID, 3)
        ID = CadAddLine(draw2.hDwg, cx2, cy2, 0, cax, cay, 0)
        CadEntityPutColor(ID, 32)
        ID = CadAddLine(draw2.hDwg, cbx, cby, 0, cax, cay, 0)
        CadEntityPutColor(ID, 32)
        ID = CadAddLine(draw2.hDwg, cbx, cby, 0, acx, acy, 0)
        CadEntityPutColor(ID, 60)
        ID = CadAddLine(draw2.hDwg, x2, y2, 0, acx, acy, 0)
        CadEntityPutColor(ID, 60)

        ' Each arc is passed its centre first and then its two ends. The end of one arc is the
        ' start of the next, which joins the three arcs into one curve.
        ID = CadAddArcCSE(draw2.hDwg, cx1, cy1, 0, x1, y1, cx2, cy2, 0)
        CadEntityPutColor(ID, 3)
        ID = CadAddArcCSE(draw2.hDwg, cax, cay, 0, cx2, cy2, cbx, cby, 0)
        CadEntityPutColor(ID, 32)
        ID = CadAddArcCSE(draw2.hDwg, acx, acy, 0, cbx, cby, x2, y2, 0)
        CadEntityPutColor(ID, 60)

        ' Refreshes the view only after every entity has been added.
        CadUpdate(draw2.hDwg)
        CadExecute(draw2.hDwg, draw2.hVecWnd, 102)

    End Sub
    Private Sub Button3_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button3.Click
        ' Clicks Command5 first. If that leaves Command13 disabled, the handler stops before
        ' drawing anything.
        Command5.PerformClick()
        If Not Command13.Enabled Then Exit Sub

        Dim x1, y1, x2, y2 As Single
        Dim ID As String
        Dim cx1, cy1, cx2, cy2, dx, dy, cax, cay, cbx, cby, acx, acy As Single
        Dim X0 As Single = 0
        Dim Y0 As Single = 0

        x1 = -t1
        y1 = 0
        ' Unlike draw_curve1, this writes the radian value back into the shared field del. Any
        ' code that reads del afterwards sees radians, not degrees.
        del = del * (PI / 180)
        dx = Cos(del) * t2
        dy = Sin(del) * t2
        x2 = dx
        y2 = -dy
        cx1 = x1
        cy1 = y1 - (R1)
        mdavaran.davaran_1(cx1, cy1, x1, y1, del1, False)
        '------------------------
        cx2 = rasmeghos1.tx.Text
        cy2 = rasmeghos1.ty.Text
        mdavaran.davaran_rasta(cx1, cy1, cx2, cy2, R2 - R1)
        cax = rasmeghos1.tx.Text
        cay = rasmeghos1.ty.Text
        mdavaran.davaran_1(cax, cay, cx2, cy2, del2, False)
        '------------------------
        cbx = rasmeghos1.tx.Text
        cby = rasmeghos1.ty.Text
        mdavaran.davaran_rasta(cax, cay, cbx, cby, R3 - R2)
        acx = rasmeghos1.tx.Text
        acy = rasmeghos1.ty.Text


        ' Same geometry and drawing sequence as draw_curve1, apart from the earlier write to del.
        draw2.Show()
        draw2.Top = Me.Top
        draw2.Left = Me.Width + Me.Left
        CadFileNew(draw2.hDwg, draw2.hVecWnd)
        CadLayerPutLock(CadGetLayerByName(draw2.hDwg, "0"), -1)
        CadRegen(draw2.hDwg)

        ID = CadAddLine(draw2.hDwg, X0, Y0, 0, x1, y1, 0)
        CadEntityPutColor(ID, 5)
        ID = CadAddLine(draw2.hDwg, X0, Y0, 0, x2, y2, 0)
        CadEntityPutColor(ID, 5)

        ID = CadAddLine(draw2.hDwg, x1, y1, 0, cx1, cy1, 0)
        CadEntityPutColor(ID, 3)
        ID = CadAddLine(draw2.hDwg, cx2, cy2, 0, cx1, cy1, 0)
        CadEntityPutColor(ID, 3)
        ID = CadAddLine(draw2.hDwg, cx2, cy2, 0, cax, cay, 0)
        CadEntityPutColor(ID, 32)
        ID = CadAddLine(draw2.hDwg, cbx, cby, 0, cax, cay, 0)
        CadEntityPutColor(ID, 32)
        ID = CadAddLine(draw2.hDwg, cbx, cby, 0, acx, acy, 0)
        CadEntityPutColor(ID, 60)
        ID = CadAddLine(draw2.hDwg, x2, y2, 0, acx, acy, 0)
        CadEntityPutColor(ID, 60)

        ID = CadAddArcCSE(draw2.hDwg, cx1, cy1, 0, x1, y1, cx2, cy2, 0)
        CadEntityPutColor(ID, 3)
        ID = CadAddArcCSE(draw2.hDwg, cax, cay, 0, cx2, cy2, cbx, cby, 0)
        CadEntityPutColor(ID, 32)
        ID = CadAddArcCSE(draw2.hDwg, acx, acy, 0, cbx, cby, x2, y2, 0)
        CadEntityPutColor(ID, 60)

        CadUpdate(draw2.hDwg)
        CadExecute(draw2.hDwg, draw2.hVecWnd, 102)

    End Sub
    ''' <summary>
    ''' Same body as draw_curve1, with the same inline degree conversion that leaves del untouched.
    ''' </summary>
    Private Sub draw_curve2()

        Dim x1, y1, x2, y2 As Single
        Dim ID As String
        Dim cx1, cy1, cx2, cy2, dx, dy, cax, cay, cbx, cby, acx, acy As Single
        Dim X0 As Single = 0
        Dim Y0 As Single = 0

        x1 = -t1
        y1 = 0
        dx = Cos(del * (PI / 180)) * t2
        dy = Sin(del * (PI / 180)) * t2
        x2 = dx
        y2 = -dy
        cx1 = x1
        cy1 = y1 - (R1)
        mdavaran.davaran_1(cx1, cy1, x1, y1, del1, False)
        '------------------------
        cx2 = rasmeghos1.tx.Text
        cy2 = rasmeghos1.ty.Text
        mdavaran.davaran_rasta(cx1, cy1, cx2, cy2, R2 - R1)
        cax = rasmeghos1.tx.Text
        cay = rasmeghos1.ty.Text
        mdavaran.davaran_1(cax, cay, cx2, cy2, del2, False)
        '------------------------
        cbx = rasmeghos1.tx.Text
        cby = rasmeghos1.ty.Text
        mdavaran.davaran_rasta(cax, cay, cbx, cby, R3 - R2)
        acx = rasmeghos1.tx.Text
        acy = rasmeghos1.ty.Text

        draw2.Show()
        draw2.Top = Me.Top
        draw2.Left = Me.Width + Me.Left
        CadFileNew(draw2.hDwg, draw2.hVecWnd)
        CadLayerPutLock(CadGetLayerByName(draw2.hDwg, "0"), -1)
        CadRegen(draw2.hDwg)

        ID = CadAddLine(draw2.hDwg, X0, Y0, 0, x1, y1, 0)
        CadEntityPutColor(ID, 5)
        ID = CadAddLine(draw2.hDwg, X0, Y0, 0, x2, y2, 0)
        CadEntityPutColor(ID, 5)

        ID = CadAddLine(draw2.hDwg, x1, y1, 0, cx1, cy1, 0)
        CadEntityPutColor(ID, 3)
        ID = CadAddLine(draw2.hDwg, cx2, cy2, 0, cx1, cy1, 0)
        CadEntityPutColor(ID, 3)
        ID = CadAddLine(draw2.hDwg, cx2, cy2, 0, cax, cay, 0)
        CadEntityPutColor(ID, 32)
        ID = CadAddLine(draw2.hDwg, cbx, cby, 0, cax, cay, 0)
        CadEntityPutColor(ID, 32)
        ID = CadAddLine(draw2.hDwg, cbx, cby, 0, acx, acy, 0)
        CadEntityPutColor(ID, 60)
        ID = CadAddLine(draw2.hDwg, x2, y2, 0, acx, acy, 0)
        CadEntityPutColor(ID, 60)

        ID = CadAddArcCSE(draw2.hDwg, cx1, cy1, 0, x1, y1, cx2, cy2, 0)
        CadEntityPutColor(ID, 3)
        ID = CadAddArcCSE(draw2.hDwg, cax, cay, 0, cx2, cy2, cbx, cby, 0)
        CadEntityPutColor(ID, 32)
        ID = CadAddArcCSE(draw2.hDwg, acx, acy, 0, cbx, cby, x2, y2, 0)
        CadEntityPutColor(ID, 60)

        CadUpdate(draw2.hDwg)
        CadExecute(draw2.hDwg, draw2.hVecWnd, 102)

    End Sub
    ''' <summary>
    ''' Works like Button3_Click but clicks Command7 and checks Command14.
    ''' </summary>
    Private Sub Button4_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button4.Click
        Command7.PerformClick()
        If Not Command14.Enabled Then Exit Sub

        Dim x1, y1, x2, y2 As Single
        Dim ID As String
        Dim cx1, cy1, cx2, cy2, dx, dy, cax, cay, cbx, cby, acx, acy As Single
        Dim X0 As Single = 0
        Dim Y0 As Single = 0

        x1 = -t1
        y1 = 0
        ' Also stores the radian value back into del.
        del = del * (PI / 180)
        dx = Cos(del) * t2
        dy = Sin(del) * t2
        x2 = dx
        y2 = -dy
        cx1 = x1
        cy1 = y1 - (R1)
        mdavaran.davaran_1(cx1, cy1, x1, y1, del1, False)
        '------------------------
        cx2 = rasmeghos1.tx.Text
        cy2 = rasmeghos1.ty.Text
        mdavaran.davaran_rasta(cx1, cy1, cx2, cy2, R2 - R1)
        cax = rasmeghos1.tx.Text
        cay = rasmeghos1.ty.Text
        mdavaran.davaran_1(cax, cay, cx2, cy2, del2, False)
        '------------------------
        cbx = rasmeghos1.tx.Text
        cby = rasmeghos1.ty.Text
        mdavaran.davaran_rasta(cax, cay, cbx, cby, R3 - R2)
        acx = rasmeghos1.tx.Text
        acy = rasmeghos1.ty.Text


        ' Unlike the other three routines, this one skips CadFileNew, the layer lock, the regen
        ' and the repositioning. The new entities are added on top of whatever drawing draw2
        ' already holds.
        draw2.Show()
        ID = CadAddLine(draw2.hDwg, X0, Y0, 0, x1, y1, 0)
        CadEntityPutColor(ID, 5)
        ID = CadAddLine(draw2.hDwg, X0, Y0, 0, x2, y2, 0)
        CadEntityPutColor(ID, 5)

        ID = CadAddLine(draw2.hDwg, x1, y1, 0, cx1, cy1, 0)
        CadEntityPutColor(ID, 3)
        ID = CadAddLine(draw2.hDwg, cx2, cy2, 0, cx1, cy1, 0)
        CadEntityPutColor(ID, 3)
        ID = CadAddLine(draw2.hDwg, cx2, cy2, 0, cax, cay, 0)
        CadEntityPutColor(ID, 32)
        ID = CadAddLine(draw2.hDwg, cbx, cby, 0, cax, cay, 0)
        CadEntityPutColor(ID, 32)
        ID = CadAddLine(draw2.hDwg, cbx, cby, 0, acx, acy, 0)
        CadEntityPutColor(ID, 60)
        ID = CadAddLine(draw2.hDwg, x2, y2, 0, acx, acy, 0)
        CadEntityPutColor(ID, 60)

        ID = CadAddArcCSE(draw2.hDwg, cx1, cy1, 0, x1, y1, cx2, cy2, 0)
        CadEntityPutColor(ID, 3)
        ID = CadAddArcCSE(draw2.hDwg, cax, cay, 0, cx2, cy2, cbx, cby, 0)
        CadEntityPutColor(ID, 32)
        ID = CadAddArcCSE(draw2.hDwg, acx, acy, 0, cbx, cby, x2, y2, 0)
        CadEntityPutColor(ID, 60)

        CadUpdate(draw2.hDwg)
        ' Runs command 102 on draw2 after the update, as the other three routines do.
        CadExecute(draw2.hDwg, draw2.hVecWnd, 102)

    End Sub
End Class
