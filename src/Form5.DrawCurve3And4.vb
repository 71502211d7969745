' Computes a chain of three arcs from the form's fields t1, t2, del, del1, del2, R1, R2 and R3,
' and draws them with their radius lines into the drawing held by draw2. Every routine builds its
' points in a fixed order. G1 and G2 come straight from the fields. Each later point comes from a
' call into mdavaran, whose result is read back as text from rasmeghos1.tx and rasmeghos1.ty, so
' each read must follow its own call and come before the next call. draw_curve3 and draw_curve4
' open a fresh drawing first, while Button5_Click adds to whatever draw2 already holds.
Imports System.Math

Partial Class Form5
	Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Works with del in degrees, converting it inline, so the field itself is left unchanged.
    ''' </summary>
    Private Sub draw_curve3()
        Dim n1 As String
        Dim P1x, P1y, P2x, P2y, P3x, P3y, G1x, G1y, G2x, G2y, G3x, G3y, G4x, G4y, G5x, G5y As Single
        'شروع ترسیم
        Dim potax, potay As Single
        ' The origin is the shared start of the two outer radius lines drawn later.
        potax = 0 : potay = 0

        'محاسبه گوشۀ B
        G1x = -t1 : G1y = 0
        'محاسبۀ نقطۀC
        P3x = Cos(del * (PI / 180)) * t2 : P3y = Sin(del * (PI / 180)) * t2
        ' G2 is P3 mirrored across the horizontal axis, for example del = 30 and t2 = 10 give P3 =
        ' (8.66, 5) and G2 = (8.66, -5).
        G2x = P3x : G2y = -P3y ' این نقطه برای درج کمان نیاز است 
        'محاسبۀ نقطۀ O
        P2x = G1x : P2y = G1y - R1
        ' P2 sits directly below G1 at distance R1 and is passed as the first point, with G1 as
        ' the second and del1 as the angle.
        mdavaran.davaran_1(P2x, P2y, G1x, G1y, del1, False)
        'محاسبۀ نقطۀ هم راستا یا فرود آمده بر محور افقی
        P1x = rasmeghos1.tx.Text : P1y = rasmeghos1.ty.Text
        ' Uses the radius difference R2 - R1 together with P2 and P1, and the resulting point
        ' becomes the next arc's center G3.
        mdavaran.davaran_rasta(P2x, P2y, P1x, P1y, R2 - R1)
        'محاسبۀ E
        G3x = rasmeghos1.tx.Text : G3y = rasmeghos1.ty.Text
        ' Repeats the angle step around G3 from P1 using del2, and the result becomes G4.
        mdavaran.davaran_1(G3x, G3y, P1x, P1y, del2, False)
        'محاسبۀ E
        G4x = rasmeghos1.tx.Text : G4y = rasmeghos1.ty.Text
        ' Uses R3 - R2 together with G3 and G4, and the result becomes the last center G5.
        mdavaran.davaran_rasta(G3x, G3y, G4x, G4y, R3 - R2)
        G5x = rasmeghos1.tx.Text : G5y = rasmeghos1.ty.Text
        '---------------------------------------------------------------------------
        draw2.Show()
        ' Docks draw2 against the right edge of this form, the same placement Form5_Move keeps up.
        draw2.Top = Me.Top : draw2.Left = Me.Width + Me.Left
        ' Starts a new drawing in draw2's handles, so entities from an earlier run are not kept
        ' here.
        CadApi.CadFileNew(draw2.hDwg, draw2.hVecWnd)
        ' -1 is VB True, so layer "0" is locked before any entity is added.
        CadApi.CadLayerPutLock(CadApi.CadGetLayerByName(draw2.hDwg, "0"), -1)
        CadApi2.CadRegen(draw2.hDwg)
        '---------------------------------------------------------------------------
        n1 = CadApi.CadAddLine(draw2.hDwg, potax, potay, 0, G1x, G1y, 0)
        CadApi.CadEntityPutColor(n1, 5)
        n1 = CadApi.CadAddLine(draw2.hDwg, potax, potay, 0, G2x, G2y, 0)
        CadApi.CadEntityPutColor(n1, 5)
        n1 = CadApi.CadAddLine(draw2.hDwg, G1x, G1y, 0, P2x, P2y, 0)
        CadApi.CadEntityPutColor(n1, 3)
        n1 = CadApi.CadAddLine(draw2.hDwg, P1x, P1y, 0, P2x, P2y, 0)
        CadApi.CadEntityPutColor(n1, 3)
        n1 = CadApi.CadAddLine(draw2.hDwg, P1x, P1y, 0, G3x, G3y, 0)
        CadApi.CadEntityPutColor(n1, 32)
        n1 = CadApi.CadAddLine(draw2.hDwg, G4x, G4y, 0, G3x, G3y, 0)
        CadApi.CadEntityPutColor(n1, 32)
        n1 = CadApi.CadAddLine(draw2.hDwg, G4x, G4y, 0, G5x, G5y, 0)
        CadApi.CadEntityPutColor(n1, 60)
        n1 = CadApi.CadAddLine(draw2.hDwg, G2x, G2y, 0, G5x, G5y, 0)
        CadApi.CadEntityPutColor(n1, 60)

        ' Each arc is given by its center and its two endpoints, and these match the ends of the
        ' radius lines of the same colour.
        n1 = CadApi.CadAddArcCSE(draw2.hDwg, P2x, P2y, 0, G1x, G1y, P1x, P1y, 0)
        CadApi.CadEntityPutColor(n1, 3)
        n1 = CadApi.CadAddArcCSE(draw2.hDwg, G3x, G3y, 0, P1x, P1y, G4x, G4y, 0)
        CadApi.CadEntityPutColor(n1, 32)
        n1 = CadApi.CadAddArcCSE(draw2.hDwg, G5x, G5y, 0, G4x, G4y, G2x, G2y, 0)
        CadApi.CadEntityPutColor(n1, 60)

        ' Refreshes the drawing only after all entities have been added.
        CadApi2.CadUpdate(draw2.hDwg)
        CadApi.CadExecute(draw2.hDwg, draw2.hVecWnd, 102)
    End Sub
    ''' <summary>
    ''' Builds the same geometry as draw_curve3, but into draw2's current drawing.
    ''' </summary>
    Private Sub Button5_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button5.Click
        Command10.PerformClick()
        ' Command10 is clicked first, and drawing stops whenever Command15 is left disabled
        ' afterwards.
        If Not Command15.Enabled Then Exit Sub
        Dim n1 As String
        Dim P1x, P1y, P2x, P2y, P3x, P3y, G1x, G1y, G2x, G2y, G3x, G3y, G4x, G4y, G5x, G5y As Single
        'شروع ترسیم
        Dim potax, potay As Single
        potax = 0 : potay = 0

        'محاسبه گوشۀ B
        G1x = -t1 : G1y = 0
        'محاسبۀ نقطۀC
        del = del * (PI / 180)
        ' del was converted to radians in place just above, so it is used directly here, and the
        ' field keeps the radian value after this handler returns.
        P3x = Cos(del) * t2 : P3y = Sin(del) * t2
        G2x = P3x : G2y = -P3y ' این نقطه برای درج کمان نیاز است 
        'محاسبۀ نقطۀ O
        P2x = G1x : P2y = G1y - R1
        mdavaran.davaran_1(P2x, P2y, G1x, G1y, del1, False)
        'محاسبۀ نقطۀ هم راستا یا فرود آمده بر محور افقی
        P1x = rasmeghos1.tx.Text : P1y = rasmeghos1.ty.Text
        mdavaran.davaran_rasta(P2x, P2y, P1x, P1y, R2 - R1)
        'محاسبۀ E
        G3x = rasmeghos1.tx.Text : G3y = rasmeghos1.ty.Text
        mdavaran.davaran_1(G3x, G3y, P1x, P1y, del2, False)
        'محاسبۀ E
        G4x = rasmeghos1.tx.Text : G4y = rasmeghos1.ty.Text
        mdavaran.davaran_rasta(G3x, G3y, G4x, G4y, R3 - R2)
        G5x = rasmeghos1.tx.Text : G5y = rasmeghos1.ty.Text
        '---------------------------------------------------------------------------
        draw2.Show()

        ' No new file is created and no layer is locked here, so these entities are added to
        ' whatever draw2 already contains.
        n1 = CadApi.CadAddLine(draw2.hDwg, potax, potay, 0, G1x, G1y, 0)
        CadApi.CadEntityPutColor(n1, 5)
        n1 = CadApi.CadAddLine(draw2.hDwg, potax, potay, 0, G2x, G2y, 0)
        CadApi.CadEntityPutColor(n1, 5)
        n1 = CadApi.CadAddLine(draw2.hDwg, G1x, G1y, 0, P2x, P2y, 0)
        CadApi.CadEntityPutColor(n1, 3)
        n1 = CadApi.CadAddLine(draw2.hDwg, P1x, P1y, 0, P2x, P2y, 0)
        CadApi.CadEntityPutColor(n1, 3)
        n1 = CadApi.CadAddLine(draw2.hDwg, P1x, P1y, 0, G3x, G3y, 0)
        CadApi.CadEntityPutColor(n1, 32)
        n1 = CadApi.CadAddLine(draw2.hDwg, G4x, G4y, 0, G3x, G3y, 0)
        CadApi.CadEntityPutColor(n1, 32)
        n1 = CadApi.CadAddLine(draw2.hDwg, G4x, G4y, 0, G5x, G5y, 0)
        CadApi.CadEntityPutColor(n1, 60)
        n1 = CadApi.CadAddLine(draw2.hDwg, G2x, G2y, 0, G5x, G5y, 0)
        CadApi.CadEntityPutColor(n1, 60)

        n1 = CadApi.CadAddArcCSE(draw2.hDwg, P2x, P2y, 0, G1x, G1y, P1x, P1y, 0)
        CadApi.CadEntityPutColor(n1, 3)
        n1 = CadApi.CadAddArcCSE(draw2.hDwg, G3x, G3y, 0, P1x, P1y, G4x, G4y, 0)
        CadApi.CadEntityPutColor(n1, 32)
        n1 = CadApi.CadAddArcCSE(draw2.hDwg, G5x, G5y, 0, G4x, G4y, G2x, G2y, 0)
        CadApi.CadEntityPutColor(n1, 60)
        CadApi2.CadUpdate(draw2.hDwg)
        CadApi.CadExecute(draw2.hDwg, draw2.hVecWnd, 102)
    End Sub
    ''' <summary>
    ''' Performs the same point calculation and drawing as draw_curve3, step for step, including
    ''' opening a fresh drawing.
    ''' </summary>
    Private Sub draw_curve4()
        Dim n1 As String
        Dim P1x, P1y, P2x, P2y, P3x, P3y, G1x, G1y, G2x, G2y, G3x, G3y, G4x, G4y, G5x, G5y As Single
        'شروع ترسیم
        Dim potax, potay As Single
        potax = 0 : potay = 0

        'محاسبه گوشۀ B
        G1x = -t1 : G1y = 0
        'محاسبۀ نقطۀC
        P3x = Cos(del * (PI / 180)) * t2 : P3y = Sin(del * (PI / 180)) * t2
        G2x = P3x : G2y = -P3y ' این نقطه برای درج کمان نیاز است 
        'محاسبۀ نقطۀ O
        P2x = G1x : P2y = G1y - R1
        ' The chain of calls and text-box reads follows the same order as in draw_curve3, so
        ' reordering it would mix up the points.
        mdavaran.davaran_1(P2x, P2y, G1x, G1y, del1, False)
        'محاسبۀ نقطۀ هم راستا یا فرود آمده بر محور افقی
        P1x = rasmeghos1.tx.Text : P1y = rasmeghos1.ty.Text
        mdavaran.davaran_rasta(P2x, P2y, P1x, P1y, R2 - R1)
        'محاسبۀ E
        G3x = rasmeghos1.tx.Text : G3y = rasmeghos1.ty.Text
        mdavaran.davaran_1(G3x, G3y, P1x, P1y, del2, False)
        'محاسبۀ E
        G4x = rasmeghos1.tx.Text : G4y = rasmeghos1.ty.Text
        mdavaran.davaran_rasta(G3x, G3y, G4x, G4y, R3 - R2)
        G5x = rasmeghos1.tx.Text : G5y = rasmeghos1.ty.Text
        '---------------------------------------------------------------------------
        draw2.Show()
        draw2.Top = Me.Top : draw2.Left = Me.Width + Me.Left
        ' Clears draw2 into a new drawing before any entity is added.
        CadApi.CadFileNew(draw2.hDwg, draw2.hVecWnd)
        CadApi.CadLayerPutLock(CadApi.CadGetLayerByName(draw2.hDwg, "0"), -1)
        CadApi2.CadRegen(draw2.hDwg)
        '---------------------------------------------------------------------------
        n1 = CadApi.CadAddLine(draw2.hDwg, potax, potay, 0, G1x, G1y, 0)
        CadApi.CadEntityPutColor(n1, 5)
        n1 = CadApi.CadAddLine(draw2.hDwg, potax, potay, 0, G2x, G2y, 0)
        CadApi.CadEntityPutColor(n1, 5)
        n1 = CadApi.CadAddLine(draw2.hDwg, G1x, G1y, 0, P2x, P2y, 0)
        CadApi.CadEntityPutColor(n1, 3)
        n1 = CadApi.CadAddLine(draw2.hDwg, P1x, P1y, 0, P2x, P2y, 0)
        CadApi.CadEntityPutColor(n1, 3)
        n1 = CadApi.CadAddLine(draw2.hDwg, P1x, P1y, 0, G3x, G3y, 0)
        CadApi.CadEntityPutColor(n1, 32)
        n1 = CadApi.CadAddLine(draw2.hDwg, G4x, G4y, 0, G3x, G3y, 0)
        CadApi.CadEntityPutColor(n1, 32)
        n1 = CadApi.CadAddLine(draw2.hDwg, G4x, G4y, 0, G5x, G5y, 0)
        CadApi.CadEntityPutColor(n1, 60)
        n1 = CadApi.CadAddLine(draw2.hDwg, G2x, G2y, 0, G5x, G5y, 0)
        CadApi.CadEntityPutColor(n1, 60)

        ' The arc centers are P2, G3 and G5 in that order, each paired with the endpoints its
        ' radius lines meet.
        n1 = CadApi.CadAddArcCSE(draw2.hDwg, P2x, P2y, 0, G1x, G1y, P1x, P1y, 0)
        CadApi.CadEntityPutColor(n1, 3)
        n1 = CadApi.CadAddArcCSE(draw2.hDwg, G3x, G3y, 0, P1x, P1y, G4x, G4y, 0)
        CadApi.CadEntityPutColor(n1, 32)
        n1 = CadApi.CadAddArcCSE(draw2.hDwg, G5x, G5y, 0, G4x, G4y, G2x, G2y, 0)
        CadApi.CadEntityPutColor(n1, 60)

        ' The refresh comes only after the last arc has been coloured.
        CadApi2.CadUpdate(draw2.hDwg)
        CadApi.CadExecute(draw2.hDwg, draw2.hVecWnd, 102)
    End Sub
    Private Sub txt37_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txt37.TextChanged

    End Sub
    Private Sub Button2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub
    Private Sub Button6_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button6.Click
        Me.Close()
    End Sub
    Private Sub Button7_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button7.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Unchecking chdraw closes draw2, while checking it again does not reopen it here.
    ''' </summary>
    Private Sub chdraw_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chdraw.CheckedChanged
        If chdraw.Checked = False Then
            draw2.Close()
        End If
    End Sub
    ''' <summary>
    ''' Keeps draw2 docked to the right of this form while chdraw is checked.
    ''' </summary>
    Private Sub Form5_Move(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Move
        If chdraw.Checked = True Then
            draw2.Top = Me.Top : draw2.Left = Me.Width + Me.Left
        End If
    End Sub
End Class
