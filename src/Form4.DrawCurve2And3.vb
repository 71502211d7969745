' Builds a two-dimensional sketch from the form's shared angle, length and radius fields and draws
' it into the CAD window hosted by draw2. Each drawing routine first computes two end points from
' del1/t1 and del2/t2. It then calls davaran_amud, davaran_1 and davaran_rasta in that order,
' reading a result point back from the rasmeghos1.tx and rasmeghos1.ty text boxes after each call,
' so the order of calls and reads matters. The points become six lines and two arcs in three
' colours. Move and checkbox handlers keep draw2 docked beside this form or close it, and rotat1
' rotates a selection of the drawing about the origin.
Imports System.Math
Imports CadApi
Imports CadApi2


Partial Class Form4
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Starts a new drawing with CadFileNew on each call, so a sketch drawn earlier in draw2 is
    ''' replaced, not added to.
    ''' </summary>
    Private Sub draw_curve2()

        Dim x1, y1, x2, y2 As Single
        Dim x3, y3, x4, y4 As Single
        Dim x5, y5 As Single
        Dim x6, y6 As Single
        Dim xd, yd As Single

        x1 = 0 : y1 = 0

        ' Multiplying by pi/180 turns degrees into radians; negating places point 3 at distance t1
        ' opposite del1, e.g. del1=90, t1=10 gives (0,-10).
        x2 = Cos(del1 * 0.017453292519943295) * t1
        y2 = Sin(del1 * 0.017453292519943295) * t1
        x3 = -x2 : y3 = -y2

        ' x2 and y2 are reused as scratch, and the y value is negated, e.g. del2=30, t2=4 gives
        ' point 4 = (3.464,-2).
        x2 = Cos(del2 * 0.017453292519943295) * t2
        y2 = Sin(del2 * 0.017453292519943295) * t2
        x4 = x2
        y4 = -y2

        Call davaran_amud(x3, y3, x1, y1, R1)

        ' The text is converted implicitly from String to Single, which throws
        ' InvalidCastException if the box does not hold a number.
        xd = rasmeghos1.tx.Text
        yd = rasmeghos1.ty.Text

        ' davaran_1 gets del1 in degrees and point 3, and its result is read back as point 5.
        davaran_1(xd, yd, x3, y3, del1, False)

        x5 = rasmeghos1.tx.Text
        y5 = rasmeghos1.ty.Text
        ' Offset is R2 - R1, and the result is read back as point 6.
        Call davaran_rasta(xd, yd, x5, y5, (R2 - R1))

        x6 = rasmeghos1.tx.Text
        y6 = rasmeghos1.ty.Text


        draw2.Show()

        draw2.Top = Me.Top
        draw2.Left = (Me.Width()) + Me.Left

        ' CadFileNew runs before any CadAddLine call, so the entities land in the fresh drawing.
        Call CadFileNew(draw2.hDwg, draw2.hVecWnd)
        Call CadLayerPutLock(CadGetLayerByName(draw2.hDwg, "0"), -1)
        Call CadRegen(draw2.hDwg)

        Dim idline As String
        idline = CadAddLine(draw2.hDwg, x1, y1, 0, x3, y3, 0)
        Call CadEntityPutColor(idline, 5)


        idline = CadAddLine(draw2.hDwg, x1, y1, 0, x4, y4, 0)
        Call CadEntityPutColor(idline, 5)


        idline = CadAddLine(draw2.hDwg, x3, y3, 0, xd, yd, 0)
        Call CadEntityPutColor(idline, 32)

        idline = CadAddLine(draw2.hDwg, x5, y5, 0, xd, yd, 0)
        Call CadEntityPutColor(idline, 32)

        idline = CadAddLine(draw2.hDwg, x5, y5, 0, x6, y6, 0)
        Call CadEntityPutColor(idline, 60)

        idline = CadAddLine(draw2.hDwg, x4, y4, 0, x6, y6, 0)
        Call CadEntityPutColor(idline, 60)
        ' enhi
        idline = CadAddArcCSE(draw2.hDwg, xd, yd, 0, x3, y3, x5, y5, 0)
        Call CadEntityPutColor(idline, 32)

        idline = CadAddArcCSE(draw2.hDwg, x6, y6, 0, x5, y5, x4, y4, 0)
        Call CadEntityPutColor(idline, 60)


        Call CadUpdate(draw2.hDwg)
        Call CadExecute(draw2.hDwg, draw2.hVecWnd, 102)

        Exit Sub

    End Sub

    ''' <summary>
    ''' PerformClick runs Command5's Click handler synchronously before the computation below. This
    ''' handler neither calls CadFileNew nor repositions draw2, so its entities are added to
    ''' whatever drawing draw2 already holds.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Command5.PerformClick()


        Dim x1, y1, x2, y2 As Single
        Dim x3, y3, x4, y4 As Single
        Dim x5, y5 As Single
        Dim x6, y6 As Single
        Dim xd, yd As Single

        x1 = 0 : y1 = 0

        ' Converts the shared field del1 to radians in place, and it is converted back to degrees
        ' before davaran_1 so that davaran_1 receives degrees, as in draw_curve2.
        del1 = del1 * 0.017453292519943295
        x2 = Cos(del1) * t1
        y2 = Sin(del1) * t1
        x3 = -x2 : y3 = -y2

        del2 = del2 * 0.017453292519943295
        x2 = Cos(del2) * t2
        y2 = Sin(del2) * t2
        x4 = x2
        y4 = -y2

        Call davaran_amud(x3, y3, x1, y1, R1)

        xd = rasmeghos1.tx.Text
        yd = rasmeghos1.ty.Text

        del1 = del1 * 57.29577951308232
        davaran_1(xd, yd, x3, y3, del1, False)

        x5 = rasmeghos1.tx.Text
        y5 = rasmeghos1.ty.Text
        Call davaran_rasta(xd, yd, x5, y5, (R2 - R1))

        x6 = rasmeghos1.tx.Text
        y6 = rasmeghos1.ty.Text


        draw2.Show()


        Dim idline As String
        idline = CadAddLine(draw2.hDwg, x1, y1, 0, x3, y3, 0)
        Call CadEntityPutColor(idline, 5)


        idline = CadAddLine(draw2.hDwg, x1, y1, 0, x4, y4, 0)
        Call CadEntityPutColor(idline, 5)


        idline = CadAddLine(draw2.hDwg, x3, y3, 0, xd, yd, 0)
        Call CadEntityPutColor(idline, 32)

        idline = CadAddLine(draw2.hDwg, x5, y5, 0, xd, yd, 0)
        Call CadEntityPutColor(idline, 32)

        idline = CadAddLine(draw2.hDwg, x5, y5, 0, x6, y6, 0)
        Call CadEntityPutColor(idline, 60)

        idline = CadAddLine(draw2.hDwg, x4, y4, 0, x6, y6, 0)
        Call CadEntityPutColor(idline, 60)
        ' enhi
        idline = CadAddArcCSE(draw2.hDwg, xd, yd, 0, x3, y3, x5, y5, 0)
        Call CadEntityPutColor(idline, 32)

        idline = CadAddArcCSE(draw2.hDwg, x6, y6, 0, x5, y5, x4, y4, 0)
        Call CadEntityPutColor(idline, 60)


        Call CadUpdate(draw2.hDwg)
        Call CadExecute(draw2.hDwg, draw2.hVecWnd, 102)

        Exit Sub

    End Sub


    ''' <summary>
    ''' Repeats draw_curve2 step for step, including starting a new drawing.
    ''' </summary>
    Private Sub draw_curve3()

        Dim x1, y1, x2, y2 As Single
        Dim x3, y3, x4, y4 As Single
        Dim x5, y5 As Single
        Dim x6, y6 As Single
        Dim xd, yd As Single

        x1 = 0 : y1 = 0

        x2 = Cos(del1 * 0.017453292519943295) * t1
        y2 = Sin(del1 * 0.017453292519943295) * t1
        x3 = -x2 : y3 = -y2

        x2 = Cos(del2 * 0.017453292519943295) * t2
        y2 = Sin(del2 * 0.017453292519943295) * t2
        x4 = x2
        y4 = -y2

        Call davaran_amud(x3, y3, x1, y1, R1)

        xd = rasmeghos1.tx.Text
        yd = rasmeghos1.ty.Text

        davaran_1(xd, yd, x3, y3, del1, False)

        x5 = rasmeghos1.tx.Text
        y5 = rasmeghos1.ty.Text
        Call davaran_rasta(xd, yd, x5, y5, (R2 - R1))

        x6 = rasmeghos1.tx.Text
        y6 = rasmeghos1.ty.Text

        draw2.Show()

        draw2.Top = Me.Top
        draw2.Left = (Me.Width()) + Me.Left

        Call CadFileNew(draw2.hDwg, draw2.hVecWnd)
        Call CadLayerPutLock(CadGetLayerByName(draw2.hDwg, "0"), -1)
        Call CadRegen(draw2.hDwg)


        Dim idline As String
        idline = CadAddLine(draw2.hDwg, x1, y1, 0, x3, y3, 0)
        Call CadEntityPutColor(idline, 5)


        idline = CadAddLine(draw2.hDwg, x1, y1, 0, x4, y4, 0)
        Call CadEntityPutColor(idline, 5)


        idline = CadAddLine(draw2.hDwg, x3, y3, 0, xd, yd, 0)
        Call CadEntityPutColor(idline, 32)

        idline = CadAddLine(draw2.hDwg, x5, y5, 0, xd, yd, 0)
        Call CadEntityPutColor(idline, 32)

        idline = CadAddLine(draw2.hDwg, x5, y5, 0, x6, y6, 0)
        Call CadEntityPutColor(idline, 60)

        idline = CadAddLine(draw2.hDwg, x4, y4, 0, x6, y6, 0)
        Call CadEntityPutColor(idline, 60)
        ' enhi
        idline = CadAddArcCSE(draw2.hDwg, xd, yd, 0, x3, y3, x5, y5, 0)
        Call CadEntityPutColor(idline, 32)

        idline = CadAddArcCSE(draw2.hDwg, x6, y6, 0, x5, y5, x4, y4, 0)
        Call CadEntityPutColor(idline, 60)


        Call CadUpdate(draw2.hDwg)
        Call CadExecute(draw2.hDwg, draw2.hVecWnd, 102)

        Exit Sub

    End Sub

    Private Sub _SSTab1_TabPage1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles _SSTab1_TabPage1.Click

    End Sub

    ''' <summary>
    ''' Unchecking closes draw2, and Form4_Move then stops repositioning it.
    ''' </summary>
    Private Sub chdraw_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chdraw.CheckedChanged
        If chdraw.Checked = False Then
            draw2.Close()
        End If
    End Sub

    ''' <summary>
    ''' Docks draw2 to this form's right edge, e.g. Left=100 and Width=400 put draw2.Left at 500.
    ''' </summary>
    Private Sub Form4_Move(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Move
        If chdraw.Checked = True Then
            draw2.Top = Me.Top
            draw2.Left = (Me.Width()) + Me.Left
        End If
    End Sub

    ''' <summary>
    ''' Rotates by -del1r about (0,0,0), where point 1 sits, so the two colour-5 lines keep their
    ''' shared end in place.
    ''' </summary>
    Public Sub rotat1()
        Call CadSelectByLayer(draw2.hDwg, -1)
        Call CadSelRotate(draw2.hDwg, 0, 0, 0, -del1r)
        Call CadUpdate(draw2.hDwg)
    End Sub

End Class
