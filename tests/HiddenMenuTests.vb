Imports System.Globalization

''' <summary>
''' The classes behind the hidden earthwork and vertical-curve menus: masahat's outline area,
''' hajm2's volume between two sections, ghaem's vertical curve and hajm's section computation.
''' </summary>
Public Class HiddenMenuTests

    Private Shared Function Area(ByVal ParamArray xy() As Double) As String
        Dim m = Ui.Forms.masahat
        m.pakk1()
        m.Text2.Text = CStr(xy.Length \ 2)
        For k As Integer = 1 To xy.Length \ 2
            m.Controls("tx" & k).Text = xy(2 * k - 2).ToString(CultureInfo.InvariantCulture)
            m.Controls("ty" & k).Text = xy(2 * k - 1).ToString(CultureInfo.InvariantCulture)
        Next
        m.pakk2()
        Return m.Text1.Text
    End Function

    <Fact>
    Public Sub MasahatAreaOfSquareAndOfBothWindings()
        Ui.Run(Sub()
                   Dim m = Ui.Forms.masahat
                   Assert.Equal("4", Area(0, 0, 2, 0, 2, 2, 0, 2))
                   ' A vertex past the count Text2 gives is not part of the outline.
                   m.tx5.Text = "9" : m.ty5.Text = "9"
                   m.Text2.Text = "4"
                   m.pakk2()
                   Assert.Equal("4", m.Text1.Text)
                   ' Anticlockwise and clockwise give the same area, with a "." decimal.
                   Assert.Equal("3.75", Area(0, 0, 3, 0, 0, 2.5))
                   Assert.Equal("3.75", Area(0, 0, 0, 2.5, 3, 0))
               End Sub)
    End Sub

    Private Shared Sub Pair(ByVal ch1 As String, ByVal type1 As String, ByVal cut1 As String, ByVal fill1 As String,
                            ByVal ch2 As String, ByVal type2 As String, ByVal cut2 As String, ByVal fill2 As String)
        Dim h = Ui.Forms.hajm2
        h.txt3.Text = ch1 : h.txt4.Text = type1 : h.txt5.Text = cut1 : h.txt6.Text = fill1
        h.txt33.Text = ch2 : h.txt44.Text = type2 : h.txt55.Text = cut2 : h.txt66.Text = fill2
        h.volume()
    End Sub

    <Fact>
    Public Sub Hajm2VolumeOfFillPairAndOfMixedPairOnUnshownForm()
        Ui.Run(Sub()
                   Dim h = Ui.Forms.hajm2
                   ' A-A: average end area, Vf = (Sf1 + Sf2) / 2 * L.
                   Pair("100", "A", "0", "10", "130", "A", "0", "20")
                   Assert.False(h.Visible)
                   Assert.Equal(30.0, Val(h.txt7.Text))
                   Assert.Equal(0.0, Val(h.txtc.Text))
                   Assert.Equal(450.0, Val(h.txtf.Text), 3)
                   ' hajm3 closes the form after each pair; the next use gets a new instance.
                   h.Close()
                   ' C-D: l1 = L·Sf1/(Sf1+Sc2), l2 = L·Sc2/(Sf1+Sc2), L1' = L·Sc1/(Sf2+Sc1),
                   ' L2' = L·Sf2/(Sf2+Sc1); Vc = l2·Sc2/2 + L1'·Sc1/2, Vf = l1·Sf1/2 + L2'·Sf2/2.
                   Pair("200", "c", "20", "10", "220", "D", "30", "30")
                   h = Ui.Forms.hajm2
                   Dim L = 20.0, sc1 = 20.0, sf1 = 10.0, sc2 = 30.0, sf2 = 30.0
                   Dim vc = L * sc2 / (sf1 + sc2) * sc2 / 2 + L * sc1 / (sf2 + sc1) * sc1 / 2
                   Dim vf = L * sf1 / (sf1 + sc2) * sf1 / 2 + L * sf2 / (sf2 + sc1) * sf2 / 2
                   Assert.Equal(vc, Val(h.txtc.Text), 3)
                   Assert.Equal(vf, Val(h.txtf.Text), 3)
                   Assert.Equal("halat=  C-D", h.List1.Items(0))
                   h.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub GhaemGivesCurveEndsAndEv()
        Ui.Run(Sub()
                   Dim g = Ui.Forms.ghaem
                   g.Show()
                   g.txtPI.Text = "500" : g.txtPIE.Text = "100"
                   g.txtg1.Text = "2" : g.txtg2.Text = "-1" : g.txtL.Text = "200"
                   g.Command1.PerformClick()
                   Assert.Equal(400.0, Val(g.txtBVC.Text))
                   Assert.Equal(98.0, Val(g.txtBVCE.Text))
                   Assert.Equal(600.0, Val(g.txtEVC.Text))
                   Assert.Equal(99.0, Val(g.txtEVCE.Text))
                   Assert.Equal(0.75, Val(g.txtEv.Text))
                   g.Command2.PerformClick()
               End Sub)
    End Sub

    <Fact>
    Public Sub HajmC2ComputesOneFillSection()
        Child.Run("HiddenMenuTests.ComputeFillSection")
    End Sub

    ''' <summary>
    ''' Project 100 over flat ground at 97, each side a 3.5 m lane and a 1.5 m shoulder at 2 % and
    ''' a 1:2 fill slope: each half is 23.157 m² of fill (type A, case 1).
    ''' </summary>
    Public Shared Sub ComputeFillSection()
        Template()
        Dim h = Ui.Forms.hajm
        h.txt1.Text = "1" : h.txt4.Text = "100" : h.txt5.Text = "97"
        h.txt6.Text = "2" : h.txt7.Text = "2"
        h.t1.Text = "5" : h.t2.Text = "97" : h.t3.Text = "30" : h.t4.Text = "97"
        h.tt1.Text = "5" : h.tt2.Text = "97" : h.tt3.Text = "30" : h.tt4.Text = "97"
        Ui.Forms.main.FghToolStripMenuItem.PerformClick()
        Assert.Equal("A", h.txttype.Text)
        Assert.Equal(46.314, Val(h.txtfill.Text), 2)
        Assert.Equal(0.0, Val(h.txtcut.Text))
        Assert.Equal(New String() {"1", "halat=  A", "Fill=  " & h.txtfill.Text, "Cut=  0"}, h.List1.Items.Cast(Of String)().ToArray())
    End Sub

    ''' <summary>
    ''' Shows main and gives both sides a 3.5 m lane and a 1.5 m shoulder at 2 %, a 1:2 slope, a
    ''' ditch 0.5 m deep and 1 m wide, and a 45° back-slope.
    ''' </summary>
    Private Shared Sub Template()
        Ui.Forms.main.Show()
        Ui.Pump()
        Dim s = Ui.Forms.satherah
        s.txt1.Text = "3.5" : s.txt1r.Text = "3.5"
        s.txt2.Text = "1.5" : s.txt2r.Text = "1.5"
        s.txt33.Text = "1.1458" : s.txt3.Text = "1.1458"
        s.txt4.Text = "26.565" : s.txt4r.Text = "26.565"
        s.txt5.Text = "45" : s.txt5r.Text = "45"
        s.txt6.Text = "1" : s.txt6r.Text = "1"
        s.txt7.Text = "0.5" : s.txt7r.Text = "0.5"
    End Sub

    ''' <summary>Puts the offset/level pairs into hajm's boxes t1..t16 or tt1..tt16.</summary>
    Private Shared Sub Ground(ByVal box As String, ByVal ParamArray xy() As String)
        For k As Integer = 1 To 16
            Ui.Forms.hajm.Controls.Find(box & k, True)(0).Text = If(k <= xy.Length, xy(k - 1), "")
        Next
    End Sub

    <Fact>
    Public Sub HajmC2TakesAllEightGroundPointsOfMixedSections()
        Child.Run("HiddenMenuTests.ComputeMixedSections")
    End Sub

    ''' <summary>
    ''' Project 100 over ground 99 at the centreline. On the left, eight ground points rise to
    ''' 99.36 at 3 m, dip to 99.1 at 3.5 m and reach 99.3 at 4 m; the fill slope meets the
    ''' extension of the last segment between shoulder and ditch (case 7, type C). Its fill runs
    ''' through all eight points, 3.517 m², to which the flat right side at 99 adds 5.559 m²; the
    ''' ditch beyond is 2.179 m² of cut.
    ''' </summary>
    Public Shared Sub ComputeMixedSections()
        Template()
        Dim h = Ui.Forms.hajm
        Dim rising() As String = {"0.5", "99.06", "1", "99.12", "1.5", "99.18", "2", "99.24", "2.5", "99.3", "3", "99.36", "3.5", "99.1", "4", "99.3"}
        h.txt1.Text = "1" : h.txt4.Text = "100" : h.txt5.Text = "99"
        Ground("t", rising) : h.txt6.Text = "8"
        Ground("tt", "5", "99", "30", "99") : h.txt7.Text = "2"
        Ui.Forms.main.FghToolStripMenuItem.PerformClick()
        Assert.Equal("C", h.txttype.Text)
        Assert.Equal(9.076, Val(h.txtfill.Text), 3)
        Assert.Equal(2.179, Val(h.txtcut.Text), 3)
        ' The mirror image is case 8 (type D), with the same areas.
        Ground("t", "5", "99", "30", "99") : h.txt6.Text = "2"
        Ground("tt", rising) : h.txt7.Text = "8"
        Ui.Forms.main.FghToolStripMenuItem.PerformClick()
        Assert.Equal("D", h.txttype.Text)
        Assert.Equal(9.076, Val(h.txtfill.Text), 3)
        Assert.Equal(2.179, Val(h.txtcut.Text), 3)
    End Sub

    <Fact>
    Public Sub HajmC3DrawsAllGroundPointsOfAnUnknownSection()
        Child.Run("HiddenMenuTests.DrawUnknownSection")
    End Sub

    ''' <summary>
    ''' A project level equal to the ground at the centreline fits no case: the section is Unknown
    ''' and only drawn. Each side's ground outline runs from the centreline through all eight
    ''' points and back.
    ''' </summary>
    Public Shared Sub DrawUnknownSection()
        Template()
        Dim h = Ui.Forms.hajm
        Dim rising() As String = {"5", "100.5", "10", "101", "15", "101.5", "20", "102", "25", "102.5", "30", "103", "35", "103.5", "40", "104"}
        h.txt1.Text = "1" : h.txt4.Text = "100" : h.txt5.Text = "100"
        Ground("t", rising) : h.txt6.Text = "8"
        Ground("tt", rising) : h.txt7.Text = "8"
        Ui.Forms.main.SfToolStripMenuItem.PerformClick()
        Assert.Equal("Unknown", h.txttype.Text)
        Dim outlines = Ui.Entities(Ui.Forms.draw1.hDwg).Where(Function(e) e.Kind = "POLYLINE").ToList()
        Assert.Equal(4, outlines.Count)
        Assert.Equal(New Double() {0, -5, -10, -15, -20, -25, -30, -35, -40, 0}, outlines(1).X)
        Assert.Equal(New Double() {0, 5, 10, 15, 20, 25, 30, 35, 40, 0}, outlines(3).X)
    End Sub

    <Fact>
    Public Sub Hajm3TakesAClickOnAnEmptyCell()
        Child.Run("HiddenMenuTests.ClickEmptyCell")
    End Sub

    ''' <summary>
    ''' The volume table of two stations leaves the interval cells of the last row empty; a click
    ''' on one copies nothing to the clipboard, and the Copy box takes the empty text.
    ''' </summary>
    Public Shared Sub ClickEmptyCell()
        Ui.Forms.main.Show()
        Dim h = Ui.Forms.hajm
        h.tmasir1.Text = Path.GetTempFileName()
        File.WriteAllText(h.tmasir1.Text, "1,0" & vbCrLf & "2,0" & vbCrLf)
        h.txt2nn.Text = "0" : h.txttype.Text = "A" : h.txtcut.Text = "0" : h.txtfill.Text = "10"
        Ui.Forms.main.GfgToolStripMenuItem.PerformClick()
        Dim g = Ui.Forms.hajm3.msf1
        g.Row = 2 : g.Col = 4
        Assert.Equal("", g.Text)
        Ui.Forms.hajm3.Txtclip.Text = "1"
        GetType(Control).GetMethod("OnMouseClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(g, New Object() {New MouseEventArgs(MouseButtons.Left, 1, 4 * 80 + 5, 2 * 18 + 5, 0)})
        Assert.Equal("", Ui.Forms.hajm3.Txtclip.Text)
    End Sub

    <Fact>
    Public Sub HajmC2FindsCatchPointsOnLevelGround()
        Child.Run("HiddenMenuTests.ComputeSectionsOnLevelGround")
    End Sub

    ''' <summary>
    ''' The template on ground that is level out to 20 m and then slopes, so each catch point lies
    ''' on a level ground piece that is not the last. Project 95 under ground at 100 cuts 51.875 m²
    ''' a side (type B); project 100 over ground at 97 on a road with no cross-fall fills 24 m² a
    ''' side (type A).
    ''' </summary>
    Public Shared Sub ComputeSectionsOnLevelGround()
        Template()
        Dim s = Ui.Forms.satherah
        Dim h = Ui.Forms.hajm
        h.txt1.Text = "1" : h.txt4.Text = "95" : h.txt5.Text = "100"
        Ground("t", "5", "100", "20", "100", "30", "105") : h.txt6.Text = "3"
        Ground("tt", "5", "100", "20", "100", "30", "105") : h.txt7.Text = "3"
        Ui.Forms.main.FghToolStripMenuItem.PerformClick()
        Assert.Equal("B", h.txttype.Text)
        Assert.Equal(103.75, Val(h.txtcut.Text), 2)
        Assert.Equal(0.0, Val(h.txtfill.Text))
        s.txt33.Text = "0" : s.txt3.Text = "0"
        h.txt4.Text = "100" : h.txt5.Text = "97"
        h.t2.Text = "97" : h.t4.Text = "97" : h.t6.Text = "95"
        h.tt2.Text = "97" : h.tt4.Text = "97" : h.tt6.Text = "95"
        Ui.Forms.main.FghToolStripMenuItem.PerformClick()
        Assert.Equal("A", h.txttype.Text)
        Assert.Equal(48.0, Val(h.txtfill.Text), 2)
        Assert.Equal(0.0, Val(h.txtcut.Text))
    End Sub

    <Fact>
    Public Sub HajmC2ComputesOneFillSectionUnderCommaCulture()
        Child.Run("HiddenMenuTests.ComputeFillSectionUnderCommaCulture")
    End Sub

    ''' <summary>ComputeFillSection where numbers are written with a "," decimal.</summary>
    Public Shared Sub ComputeFillSectionUnderCommaCulture()
        Ui.Forms.main.Show()
        Threading.Thread.CurrentThread.CurrentCulture = New CultureInfo("de-DE")
        ComputeFillSection()
    End Sub

    <Fact>
    Public Sub HajmC2TakesACatchPointBeforeTheFirstGroundPoint()
        Child.Run("HiddenMenuTests.ComputeSectionsWithFarFirstPoint")
    End Sub

    ''' <summary>
    ''' Level ground whose first point lies beyond the catch point on each side, so no ground point
    ''' is inside the outline; the areas are those of ground points at 5 m. A fill (case 1, type A),
    ''' a cut (case 2, type B), and a fill lower than the ditch (case 9, type A) of 1.29 m² a side.
    ''' </summary>
    Public Shared Sub ComputeSectionsWithFarFirstPoint()
        Template()
        Dim h = Ui.Forms.hajm
        h.txt1.Text = "1" : h.txt6.Text = "2" : h.txt7.Text = "2"
        For Each s In {({"100", "97", "15", "46.314", "0"}), ({"95", "100", "15", "0", "103.75"}), ({"100", "99.7", "10", "2.58", "0"})}
            h.txt4.Text = s(0) : h.txt5.Text = s(1)
            Ground("t", s(2), s(1), "30", s(1))
            Ground("tt", s(2), s(1), "30", s(1))
            Ui.Forms.main.FghToolStripMenuItem.PerformClick()
            Assert.Equal(Val(s(3)), Val(h.txtfill.Text), 2)
            Assert.Equal(Val(s(4)), Val(h.txtcut.Text), 2)
        Next
    End Sub

    <Fact>
    Public Sub OldLeftCrossingsGoOnPastALevelGroundPiece()
        Child.Run("HiddenMenuTests.OldLeftCrossingsOnLevelGround")
    End Sub

    ''' <summary>
    ''' halat.moon11, the older left crossing search, on the cut section of level ground at 100
    ''' with ground points at 5 and 30 m. Each level piece is parallel to the ditch bottom alone,
    ''' so the back-slope is still found on the second piece, where the newer search finds it.
    ''' </summary>
    Public Shared Sub OldLeftCrossingsOnLevelGround()
        Template()
        Dim h = Ui.Forms.hajm
        h.txt1.Text = "1" : h.txt4.Text = "95" : h.txt5.Text = "100"
        Ground("t", "5", "100", "30", "100") : h.txt6.Text = "2"
        Ground("tt", "5", "100", "30", "100") : h.txt7.Text = "2"
        Ui.Forms.main.FghToolStripMenuItem.PerformClick()
        Dim m = Ui.Forms.mokhtasat1
        Dim x As String = m.txt43.Text
        m.txt43.Text = "" : m.txt43h.Text = ""
        FendeBex.halat.moon11()
        Assert.Equal(x, m.txt43.Text)
        Assert.Equal("1", m.txt43h.Text)
    End Sub
End Class
