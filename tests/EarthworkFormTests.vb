''' <summary>
''' The earthwork data forms (profil, projectelev, satherah, section_print) and the cross section
''' of section/draw3 (Surf_Left/Surf_Right), on a small project in a temp folder.
''' </summary>
Public Class EarthworkFormTests

    ''' <summary>
    ''' Makes a project of three stations 20 m apart: S1 in fill, S2 in cut, S3 across the ground,
    ''' with two ground points a side and section type typ ("" = none; type T1 is then not in
    ''' _vol3.dat either). Opens it and gives its path.
    ''' </summary>
    Private Shared Function NewProject(Optional ByVal typ As String = "T1") As String
        Dim p As String = Ui.NewProject()
        File.WriteAllLines(p & "_vol1.dat", {"""S1"",0,100,102", """S2"",20,100,98", """S3"",40,100.2,100"})
        ' Height mode then the points: S3 gives its elevations over the centre ground (mode 2).
        Dim g() As String = {"0,5,99.8,5,99.8,30,99.3,30,99.3", "0,5,100.1,5,100.1,30,100.6,30,100.6", "2,5,0.3,5,-0.5,30,2.8,30,-3"}
        File.WriteAllLines(p & "_vol2.dat", Enumerable.Range(0, 3).Select(Function(i) String.Format("""S{0}"",""{1}"","""","""","""",{2}", i + 1, typ, g(i)) & String.Concat(Enumerable.Repeat(",""""", 192))))
        File.WriteAllText(p & "_vol3.dat", If(typ = "", "", """T1"",3,3.5,1,1.5,2,2.5,1.5,2,2,3,1,0.5,0.5,0.6,4,5" & vbCrLf))
        File.WriteAllText(p & "_vol4.dat", """0"",""berm"",1,2,1.5,1.5,2,"""","""","""",""0"",""shib1"",2,1.5,2,1,3,0.5,"""",0.3" & vbCrLf)
        For Each s As String In {"_Berm.dat", "_Shib.dat", "_Bridg.dat", "_Proje.dat", "_Lock.dat", "_HorSide.mpg"}
            File.WriteAllText(p & s, "")
        Next
        Return p
    End Function

    <Fact>
    Public Sub ProfilWritesGroundLevels()
        Child.Run("EarthworkFormTests.ProfilBody")
    End Sub

    Public Shared Sub ProfilBody()
        Dim p As String = NewProject()
        Dim f = Ui.Forms.profil
        f.Show()
        f.DG1.Rows(0).Cells(2).Value = "100.25"
        f.DG1.Rows(2).Cells(2).Value = "97.5"
        f.Button1.PerformClick()
        Assert.Equal({"""S1"",0,100.25,102", """S2"",20,100,98", """S3"",40,97.5,100"}, File.ReadAllLines(p & "_vol1.dat"))
    End Sub

    <Fact>
    Public Sub ProjectLineGivesStationLevels()
        Child.Run("EarthworkFormTests.ProjectLineBody")
    End Sub

    Public Shared Sub ProjectLineBody()
        Dim p As String = NewProject()
        Dim f = Ui.Forms.projectelev
        ' No project line yet: the levels in _vol1.dat stay.
        f.ErtEfaeProjE()
        Assert.Equal("""S2"",20,100,98", File.ReadAllLines(p & "_vol1.dat")(1))
        f.Show()
        Assert.Equal("0", f.LblN.Text)
        ' Grades +2 % and -2 % with a 40 m curve at 100 (80 to 120), and stations before the
        ' first point, on the curve and on the second grade.
        File.WriteAllLines(p & "_vol1.dat", {"""S1"",0,100,0", """S2"",90,100,0", """S3"",150,100.2,0"})
        f.DG1.Rows.Add("20", "100.4", "0")
        f.DG1.Rows.Add("100", "102", "40")
        f.DG1.Rows.Add("200", "100", "0")
        f.Button1.PerformClick()
        Assert.Equal({"20,100.4,0", "100,102,40", "200,100,0"}, File.ReadAllLines(p & "_Proje.dat"))
        Assert.Equal({"""S1"",0,100,100", """S2"",90,100,101.75", """S3"",150,100.2,101"}, File.ReadAllLines(p & "_vol1.dat"))
        ' Results > Drawing > Project Level: the points at (chainage, 10 x elevation), and the
        ' design line through the station levels.
        FendeBex.language.menu_ena()
        Ui.Forms.main.JToolStripMenuItem10.PerformClick()
        Dim e = Ui.Entities(Ui.Forms.draw1.hDwg)
        Dim pl = e.Single(Function(x) x.Kind = "POLYLINE" And x.Color = 5)
        Assert.Equal({20.0, 100, 200}, pl.X)
        Assert.Equal({1004.0, 1020, 1000}, pl.Y)
        Dim dl = e.Single(Function(x) x.Kind = "POLYLINE" And x.Width > 0)
        Assert.Equal(1017.5, dl.Y(dl.X.IndexOf(90)), 2)
    End Sub

    <Fact>
    Public Sub SatherahTypeIsAssignedAndUsedBySection()
        Child.Run("EarthworkFormTests.SatherahBody")
    End Sub

    Public Shared Sub SatherahBody()
        Dim p As String = NewProject("")
        Dim s = Ui.Forms.satherah
        s.Show()
        s.txtname.Text = "T1"
        Dim boxes() As TextBox = {s.txt1, s.txt1r, s.txt2, s.txt2r, s.txt33, s.txt3, s.txt8, s.txt8r, s.txt7, s.txt7r, s.txt4, s.txt4r, s.txt6, s.txt6r, s.txt5, s.txt5r}
        Dim v() As String = {"3", "3.5", "1", "1.5", "2", "2.5", "4", "5", "0.5", "0.6", "2", "3", "1", "0.5", "1.5", "2"}
        For i As Integer = 0 To 15
            boxes(i).Text = v(i)
        Next
        s.Button3.PerformClick()
        s.Button3.PerformClick()
        Assert.Equal(1, s.DG1.RowCount)
        s.Button1.PerformClick()
        Assert.Equal("""T1"",3,3.5,1,1.5,2,2.5,1.5,2,2,3,1,0.5,0.5,0.6,4,5", File.ReadAllText(p & "_vol3.dat").Trim())

        Dim t = Ui.Forms.type
        t.Show()
        Assert.Equal({"T1"}, t.ComboT.Items.Cast(Of Object)().Select(Function(o) CStr(o)).ToArray())
        t.Button3.PerformClick()
        ' Assign shows the type in the visible column too.
        Assert.Equal({"T1", "T1", "T1"}, t.DG1.Rows.Cast(Of DataGridViewRow)().Select(Function(r) CStr(r.Cells(3).Value)))
        t.Button1.PerformClick()

        Dim sec = Ui.Forms.section
        sec.Show()
        Assert.Equal("T1", sec.tType.Text)
        ' Fill on both sides down the ditch slopes to the ground: 12.644 left, 16.782 right.
        Assert.InRange(Val(sec.lblfill.Text), 29.416, 29.436)
        Assert.Equal("0", sec.lblcut.Text)
        Assert.Equal("A", sec.txttype.Text)
    End Sub

    <Fact>
    Public Sub SatherahChangesAndDeletesTypes()
        Child.Run("EarthworkFormTests.SatherahEditBody")
    End Sub

    Public Shared Sub SatherahEditBody()
        Dim p As String = NewProject()
        Dim s = Ui.Forms.satherah
        s.Show()
        ' T1 is loaded into the boxes; T2 is added from them with another carriageway width.
        s.txtname.Text = "T2"
        s.txt1.Text = "4"
        s.Button3.PerformClick()
        s.DG1.CurrentCell = s.DG1.Rows(0).Cells(0)
        s.Button5.PerformClick()
        s.txt6r.Text = "0.8"
        s.Button4.PerformClick()
        s.Button1.PerformClick()
        Assert.Equal("""T2"",4,3.5,1,1.5,2,2.5,1.5,2,2,3,1,0.8,0.5,0.6,4,5", File.ReadAllText(p & "_vol3.dat").Trim())
    End Sub

    <Fact>
    Public Sub SectionAreasAgreeWithTotalVolume()
        Child.Run("EarthworkFormTests.SectionAreasBody")
    End Sub

    Public Shared Sub SectionAreasBody()
        NewProject()
        Dim sec = Ui.Forms.section
        sec.Show()
        Dim shown As New List(Of String)
        For i As Integer = 0 To 2
            sec.comboname.SelectedIndex = i
            shown.Add(sec.txttype.Text & " " & sec.lblcut.Text & " " & sec.lblfill.Text)
        Next
        Dim tv = Ui.Forms.totalvolume
        tv.Show()
        For i As Integer = 0 To 2
            Dim r As DataGridViewRow = tv.DG1.Rows(2 * i)
            Assert.Equal(shown(i), r.Cells(3).Value & " " & r.Cells(4).Value & " " & r.Cells(5).Value)
        Next
        Assert.StartsWith("A 0 ", shown(0))
        Assert.StartsWith("B ", shown(1))
        Assert.StartsWith("C ", shown(2))
    End Sub

    <Fact>
    Public Sub Draw3DrawsGroundTemplateAndHatches()
        Child.Run("EarthworkFormTests.Draw3Body")
    End Sub

    Public Shared Sub Draw3Body()
        NewProject()
        Dim sec = Ui.Forms.section
        Dim d3 = Ui.Forms.draw3
        Dim r = Ui.Forms.rasmeghos1
        sec.Show()
        ' S1 in fill: the ground each side, the template from the centre out to both catch points
        ' (four edges a side) and a fill hatch a side with the areas of the section.
        Dim e = Ui.Entities(d3.hDwg)
        Assert.Equal(2, e.Where(Function(x) x.Kind = "POLYLINE" And x.Color = 3).Count())
        Dim lines = e.Where(Function(x) x.Kind = "LINE" And x.Color = 2).ToList()
        Assert.Equal(8, lines.Count)
        Dim ends = lines.SelectMany(Function(x) {Math.Round(x.X(0), 3) & " " & Math.Round(x.Y(0), 3), Math.Round(x.X(1), 3) & " " & Math.Round(x.Y(1), 3)}).ToList()
        Assert.Contains("0 102", ends)
        Assert.Equal("-8.332 99.733 11.501 99.67", r.TTLx.Text & " " & r.TTLy.Text & " " & r.TTRx.Text & " " & r.TTRy.Text)
        Assert.Contains("-8.332 99.733", ends)
        Assert.Contains("11.501 99.67", ends)
        Dim hatches = e.Where(Function(x) x.Kind = "HATCH").ToList()
        Assert.All(hatches, Sub(h) Assert.Equal("khatch", h.Layer.Name))
        Assert.Equal({61, 61}, hatches.Select(Function(h) h.Color))
        Dim area = hatches.Sum(Function(h) Math.Abs(Enumerable.Range(0, h.X.Count - 1).Sum(Function(i) h.X(i) * h.Y(i + 1) - h.X(i + 1) * h.Y(i))) / 2)
        Assert.Equal(Val(sec.lblfill.Text), area, 2)
        ' S3: cut on the left; on the right cut up to where the ground crosses the platform,
        ' fill beyond.
        sec.comboname.SelectedIndex = 2
        Assert.Equal({31, 31, 61}, Ui.Entities(d3.hDwg).Where(Function(x) x.Kind = "HATCH").Select(Function(h) h.Color))
        ' Without Colorful Drawing there are no hatches, the rest stays.
        d3.ToolColor.Checked = False
        sec.comboname.SelectedIndex = 1
        e = Ui.Entities(d3.hDwg)
        Assert.Empty(e.Where(Function(x) x.Kind = "HATCH"))
        Assert.Equal(2, e.Where(Function(x) x.Kind = "POLYLINE" And x.Color = 3).Count())
        Assert.NotEmpty(e.Where(Function(x) x.Kind = "LINE" And x.Color = 2))
    End Sub

    <Fact>
    Public Sub SectionSheetHasAFramePerStation()
        Child.Run("EarthworkFormTests.SectionSheetBody")
    End Sub

    Public Shared Sub SectionSheetBody()
        NewProject()
        Dim sp = Ui.Forms.section_print
        sp.Show()
        sp.Button1.PerformClick()
        ' One page of one section across for each station (rbh, combon "1"): 58 apart, level.
        Dim names = Ui.Entities(Ui.Forms.draw1.hDwg).Where(Function(x) x.Kind = "TEXT" AndAlso x.Text.StartsWith("Section Name: ")).ToList()
        Assert.Equal({"Section Name: S1", "Section Name: S2", "Section Name: S3"}, names.Select(Function(x) x.Text))
        Assert.Equal({0.0, 58, 116}, names.Select(Function(x) Math.Round(x.X(0) - names(0).X(0), 3)))
        Assert.Single(names.Select(Function(x) Math.Round(x.Y(0), 3)).Distinct())
    End Sub

    <Fact>
    Public Sub StationAddReportsABadChainageAndAddsToOneStation()
        Child.Run("EarthworkFormTests.StationAddBody")
    End Sub

    Public Shared Sub StationAddBody()
        Dim p As String = NewProject()
        Dim before() As String = File.ReadAllLines(p & "_vol1.dat")
        Ui.Forms.section.Show()
        Dim a = Ui.Forms.station_add
        a.Show()
        a.txtname.Text = "S4" : a.txtch.Text = "0+030" : a.txtge.Text = "101" : a.txtpe.Text = "98"
        ' A chainage that is no number is reported, and nothing is written.
        a.Button1.PerformClick()
        Assert.Single(Ui.Messages)
        Ui.Messages.Clear()
        Assert.True(a.Visible)
        Assert.Equal(before, File.ReadAllLines(p & "_vol1.dat"))
        a.txtch.Text = "30"
        a.Button1.PerformClick()
        Assert.Equal("""S4"",30,101,98", File.ReadAllLines(p & "_vol1.dat")(2))
        Assert.False(a.Visible)
        ' A section with one station takes a second one.
        Ui.Forms.section.Close()
        p = NewProject()
        File.WriteAllLines(p & "_vol1.dat", {before(0)})
        File.WriteAllLines(p & "_vol2.dat", {File.ReadAllLines(p & "_vol2.dat")(0)})
        Ui.Forms.section.Show()
        a = Ui.Forms.station_add
        a.Show()
        a.txtname.Text = "S4" : a.txtch.Text = "30" : a.txtge.Text = "101" : a.txtpe.Text = "98"
        a.Button1.PerformClick()
        Assert.Empty(Ui.Messages)
        Assert.Equal({before(0), """S4"",30,101,98"}, File.ReadAllLines(p & "_vol1.dat"))
        Assert.Equal("2", Ui.Forms.section.LblN.Text)
    End Sub
End Class
