''' <summary>
''' One cross section of the earthwork job: centreline levels, the ground points either side,
''' and the computed type and areas. The main menu's earthwork items call the c1..c7 handlers
''' on the default instance, which need not be shown; each joins code that exists elsewhere.
''' </summary>
Public Class hajm

    ''' <summary>Define road surface: the section template that mokhtasat1 reads.</summary>
    Public Sub c1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles c1.Click
        satherah.Show()
    End Sub

    ''' <summary>
    ''' Compute the section: fills List1, txttype, txtfill and txtcut, and draws into draw1.
    ''' mokhtasat1 is never shown, so closing it disposes it and the next use builds a fresh one;
    ''' otherwise the previous section's crossings, segment indices and case code would stay.
    ''' The last matching case check of mokhtasat1 decides txth; "3" to "6" are the weaker forms
    ''' of "31" to "61".
    ''' The section code turns numbers into text and reads them back with Val, which knows only a
    ''' "." decimal, so it runs under the invariant culture.
    ''' </summary>
    Public Sub c2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles c2.Click
        Dim culture As Globalization.CultureInfo = Threading.Thread.CurrentThread.CurrentCulture
        Threading.Thread.CurrentThread.CurrentCulture = Globalization.CultureInfo.InvariantCulture
        mokhtasat1.pakk4()
        Mmasahat.pakkardan()
        mokhtasat1.pakk3()
        Select Case mokhtasat1.txth.Text
            Case "1" : Mmasahat.halate1()
            Case "2" : Mmasahat.halate2()
            Case "31", "3" : Mmasahat.halate3()
            Case "41", "4" : Mmasahat.halate4()
            Case "51", "5" : Mmasahat.halate5()
            Case "61", "6" : Mmasahat.halate6()
            Case "7" : Mmasahat.halate7()
            Case "8" : Mmasahat.halate8()
            Case "9" : Mmasahat.halate9()
            Case Else : Mmasahat.halate0()
        End Select
        Threading.Thread.CurrentThread.CurrentCulture = culture
    End Sub

    ''' <summary>Draw the section: c2 on a new drawing in draw1, then zoom to it.</summary>
    Public Sub c3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles c3.Click
        draw1.Show()
        CadApi.CadFileNew(draw1.hDwg, draw1.hVecWnd)
        c2_Click(c2, New System.EventArgs())
        CadApi.CadExecute(draw1.hDwg, draw1.hVecWnd, 102)
    End Sub

    ''' <summary>Draw the longitudinal profile.</summary>
    Public Sub c4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles c4.Click
        Mvolume.drawground1()
    End Sub

    ''' <summary>Define the project line.</summary>
    Public Sub c5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles c5.Click
        khatepro.Show()
    End Sub

    ''' <summary>Draw the project line.</summary>
    Public Sub c6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles c6.Click
        Mvolume.drawproject1()
    End Sub

    ''' <summary>Total earthwork of the project.</summary>
    Public Sub c7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles c7.Click
        hajm3.Show()
    End Sub

    ''' <summary>
    ''' khatepro's "Auto send": txt4 becomes the level of khatepro's project line at chainage
    ''' txt2nn, linear between the two points around it. The line's file holds (number, X, Y)
    ''' records with X rising. A chainage outside the line leaves txt4 as it is. The level is
    ''' written with a "." decimal, as the section code reads txt4 with Val.
    ''' </summary>
    Public Sub command1666()
        Dim n, x, y As String
        Dim s, x0, y0, x1, y1 As Double
        Dim f As Integer
        n = "" : x = "" : y = ""
        s = Val(txt2nn.Text)
        f = FreeFile()
        FileOpen(f, masirs.masir1.Text & "_Proje.dat", OpenMode.Input)
        Dim k As Integer = 0
        Do Until EOF(f)
            Input(f, n)
            Input(f, x)
            Input(f, y)
            x1 = Val(x)
            y1 = Val(y)
            k = k + 1
            If k > 1 AndAlso s >= x0 AndAlso s <= x1 AndAlso x1 > x0 Then
                txt4.Text = (y0 + (y1 - y0) * (s - x0) / (x1 - x0)).ToString(Globalization.CultureInfo.InvariantCulture)
                Exit Do
            End If
            x0 = x1
            y0 = y1
        Loop
        FileClose(f)
    End Sub
End Class
