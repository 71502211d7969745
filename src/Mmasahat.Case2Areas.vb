' Adds the left and right fill and cut parts, shows the totals as case B in the hajm form's list
' and text boxes, and writes them as coloured text on the drawing near the centre point.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System.Math
Partial Module Mmasahat

    Public Sub halate2()
        Dim A_idtext As Object
        Dim n As Integer
        ' The left and right fill parts are zeroed before the two helper calls that produce them.
        SFillchap = _
        0
        SFillrast = _
        0
        Call HalatekomakicutL()
        Call HalatekomakicutR()

        ' Val turns each part into a number, so the parts are added rather than joined as text.
        SFill = _
        Val(SFillchap) + Val(SFillrast)


        SCut = _
        Val(SCutchap) + Val(SCutrast)

        ' Rounded to three decimals before display, for example 4.56789 becomes 4.568.
        SFill = Round(SFill, 3)
        SCut = Round(SCut, 3)


        With hajm

            .List1.Items.Clear()

            .List1.Items.Add("2")


            .List1.Items.Add("halat=  " + "B")
            .List1.Items.Add("Fill=  " & SFill)
            .List1.Items.Add("Cut=  " & SCut)


            .txttype.Text = "B"
            .txtfill.Text = SFill
            .txtcut.Text = SCut


        End With



        CadSetTextHeight(draw1.hDwg, 0.8)
        ' Both labels sit 27 units left of the centre point, at 18 and 19 units below it, so they
        ' stack one unit apart.
        A_idtext = _
            CadAddText(draw1.hDwg, "Fill: " & (SFill), (xmarkaz - 27), ymarkaz - 18, 0)
        Call CadEntityPutColor(A_idtext, 2)

        A_idtext = _
            CadAddText(draw1.hDwg, "Cut: " & (SCut), (xmarkaz - 27), ymarkaz - 19, 0)

        Call CadEntityPutColor(A_idtext, 2)
        ' Redraws the drawing so the new labels appear.
        CadUpdate(draw1.hDwg)
    End Sub

End Module
