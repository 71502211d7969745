''' <summary>
''' Area of one outline of a cross section. The Mmasahat routines use the default instance without
''' showing it: pakk1, then the vertex count in Text2 and vertex k in txk/tyk, then pakk2 and
''' draw1_masahat, and they read the area from Text1.
''' </summary>
Public Class masahat

    ''' <summary>Starts a new outline: every vertex box and the area are emptied.</summary>
    Public Sub pakk1()
        For k As Integer = 1 To 15
            Controls("tx" & k).Text = ""
            Controls("ty" & k).Text = ""
        Next
        Text1.Text = ""
    End Sub

    ''' <summary>
    ''' Puts into Text1 the area of the polygon through vertices 1..Text2, closed back to vertex 1.
    ''' Boxes past the count are ignored, as callers may leave earlier values in them. The shoelace
    ''' sum is positive for an anticlockwise outline and negative for a clockwise one (the left
    ''' and right halves of a section run opposite ways), so its absolute value is taken. The
    ''' callers read Text1 with Val, so it is written with a "." decimal.
    ''' </summary>
    Public Sub pakk2()
        Dim n As Integer = CInt(Val(Text2.Text))
        Dim s As Double = 0
        For k As Integer = 1 To n
            Dim j As Integer = If(k = n, 1, k + 1)
            s = s + Val(Controls("tx" & k).Text) * Val(Controls("ty" & j).Text) _
                  - Val(Controls("tx" & j).Text) * Val(Controls("ty" & k).Text)
        Next
        Text1.Text = (Math.Abs(s) / 2).ToString(Globalization.CultureInfo.InvariantCulture)
    End Sub

    ''' <summary>
    ''' Adds the outline of vertices 1..Text2 to draw1's drawing as one polyline, closed by
    ''' repeating vertex 1, in the section's own coordinates. The drawing is not cleared, because
    ''' a section adds several outlines and a frame; the calling halate routine updates the view.
    ''' </summary>
    Public Sub draw1_masahat()
        Dim n As Integer = CInt(Val(Text2.Text))
        CadApi.CadClearVertices()
        For k As Integer = 1 To n
            CadApi.CadAddVertex(Val(Controls("tx" & k).Text), Val(Controls("ty" & k).Text), 0)
        Next
        CadApi.CadAddVertex(Val(tx1.Text), Val(ty1.Text), 0)
        CadApi.CadAddPolyline(draw1.hDwg, 0, 0)
    End Sub
End Class
