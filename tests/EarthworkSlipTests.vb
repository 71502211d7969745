''' <summary>
''' Slips on the station, section and volume jobs. Each body runs in a child process,
''' because the forms show main, on a small project in one temp folder, emptied each time.
''' </summary>
Public Class EarthworkSlipTests

    ''' <summary>
    ''' Shows main, then makes a project of the given (suffix, text) part files over empty ones and
    ''' section type T (no berm, no slope range).
    ''' </summary>
    Private Shared Function NewProject(ByVal ParamArray parts() As String) As String
        Dim p As String = Ui.NewProject()
        Dim all = {"_vol3.dat", """T"",3.5,3.5,1.5,1.5,2,2,2,2,2,2,1,1,0.5,0.5,4,4" & vbCrLf,
                   "_vol4.dat", """0"",""berm"",0,0,0,0,0,"""","""","""",""0"",""shib1"",0,0,0,0,0,0,"""",0" & vbCrLf,
                   "_Berm.dat", "", "_Shib.dat", "", "_Bridg.dat", "", "_Lock.dat", "", "_HorSide.mpg", ""}.Concat(parts).ToArray()
        For k As Integer = 0 To all.Length - 1 Step 2
            File.WriteAllText(p & all(k), all(k + 1))
        Next
        Return p
    End Function

    ''' <summary>A _vol2.dat record: name, type, 3 blanks, mode, then the grid values padded to 200.</summary>
    Private Shared Function Vol2(ByVal name As String, ByVal type As String, ByVal ParamArray v() As String) As String
        Dim f As New List(Of String)(v)
        Do While f.Count < 200 : f.Add("") : Loop
        Return """" & name & """,""" & type & ""","""","""","""",0," & String.Join(",", f.Select(Function(s) """" & s & """")) & vbCrLf
    End Function

    ' 1. Auto stations stop at the last one not beyond the end.
    <Fact>
    Public Sub AutoStationsStopAtTheEnd()
        Child.Run("EarthworkSlipTests.AutoStations")
    End Sub

    Public Shared Sub AutoStations()
        NewProject()
        Dim st = Ui.Forms.station
        st.Show()
        AddHandler Ui.Forms.stationu.Shown, Sub(o, e)
                                                Dim u = Ui.Forms.stationu
                                                u.tfrom.Text = "0" : u.tto.Text = "1000" : u.tdis.Text = "350"
                                                u.Button1.PerformClick()
                                            End Sub
        st.Button1.PerformClick()
        Dim ch = Enumerable.Range(0, st.DG1.RowCount - 1).Select(Function(r) CStr(st.DG1.Rows(r).Cells(1).Value))
        Assert.Equal({"0", "350", "700", "1000"}, ch)
    End Sub

    ' 2. The first line of an imported file is matched although start-up left coding.i at 201.
    <Fact>
    Public Sub ElevationImportKeepsTheFirstLine()
        Child.Run("EarthworkSlipTests.ElevationImport")
    End Sub

    Public Shared Sub ElevationImport()
        Dim p = NewProject("_vol1.dat", """S1"",0,0,0" & vbCrLf & """S2"",20,0,0" & vbCrLf, ".txt", "S1,4,101,5,102" & vbCrLf & "S2,3,99,6,98" & vbCrLf)
        Dim f = Ui.Forms.elevimport
        f.Show()
        Ui.Answer(p & ".txt")
        f.Button5.PerformClick()
        f.Button3.PerformClick()
        Ui.Answer("Yes")
        f.Button1.PerformClick()
        Dim v = Ui.Fields(p & "_vol2.dat")
        Assert.Equal({"S1", "", "", "", "", "", "4", "101", "5", "102", ""}, v.Take(11))
        Assert.Equal({"S2", "", "", "", "", "", "3", "99", "6", "98", ""}, v.Skip(206).Take(11))
    End Sub

    ' 3. Chainage shown as km + metres within the km (bridg on load and on Add).
    <Fact>
    Public Sub StructureListShowsMetresWithinTheKilometre()
        Child.Run("EarthworkSlipTests.StructureList")
    End Sub

    Public Shared Sub StructureList()
        NewProject("_vol1.dat", """S1"",12345,0,0" & vbCrLf & """S2"",12400,0,0" & vbCrLf, "_Bridg.dat", "12345,12400,""Bridge"",""b""" & vbCrLf)
        Dim b = Ui.Forms.Bridg
        b.Show()
        b.Button1.PerformClick()
        Assert.Equal({"12+345", "12+400"}, {b.DG1.Rows(0).Cells(0).Value, b.DG1.Rows(0).Cells(1).Value})
        Assert.Equal({"12+345", "12+345"}, {b.DG1.Rows(1).Cells(0).Value, b.DG1.Rows(1).Cells(1).Value})
    End Sub

    Private Shared Function Drawn() As List(Of FendeBex.CadEntity)
        Return Ui.Entities(Ui.Forms.draw1.hDwg)
    End Function

    ' 3. The same in the Station Location row of the profile band (Mvolume.kadr_Project).
    <Fact>
    Public Sub ProfileBandShowsMetresWithinTheKilometre()
        Child.Run("EarthworkSlipTests.ProfileBand")
    End Sub

    Public Shared Sub ProfileBand()
        NewProject("_vol1.dat", """S1"",12345,100,100" & vbCrLf & """S2"",12400,101,101" & vbCrLf)
        FendeBex.Mvolume.drawground1()
        Dim t = Drawn().Where(Function(e) e.Kind = "TEXT" AndAlso e.Color = 5 AndAlso e.X(0) = 12345).Select(Function(e) e.Text)
        Assert.Equal({"345", "12 +"}, t)
    End Sub

    ' 3. A station short of a kilometre by less than half a metre keeps its kilometre, in the
    ' band and in the vertical curve's label.
    <Fact>
    Public Sub ProfileKeepsTheKilometreJustBeforeIt()
        Child.Run("EarthworkSlipTests.ProfileJustBeforeKilometre")
    End Sub

    Public Shared Sub ProfileJustBeforeKilometre()
        NewProject("_vol1.dat", """S1"",12500,100,100" & vbCrLf & """S2"",12999.6,101,101" & vbCrLf,
                   "_Proje.dat", "12500,100,0" & vbCrLf & "12999.6,101,0" & vbCrLf & "13500,100,0" & vbCrLf)
        FendeBex.Mvolume.drawproject1()
        Dim t = Drawn().Where(Function(e) e.Kind = "TEXT" AndAlso e.Color = 5).ToList()
        Assert.Equal({"999.6", "12 +"}, t.Where(Function(e) Math.Abs(e.X(0) - 12999.6) < 0.01).Select(Function(e) e.Text))
        Assert.Contains(t, Function(e) e.Text = "KM= 12 + 999.6")
    End Sub

    ' 4. A grade break without a vertical curve (L = 0) turns the design line onto the next grade.
    <Fact>
    Public Sub DesignLineTurnsAtAGradeBreakWithoutCurve()
        Child.Run("EarthworkSlipTests.GradeBreak")
    End Sub

    Public Shared Sub GradeBreak()
        NewProject("_vol1.dat", """S1"",0,100,0" & vbCrLf & """S2"",100,100,0" & vbCrLf & """S3"",200,100,0" & vbCrLf,
                   "_Proje.dat", "0,100,0" & vbCrLf & "100,102,0" & vbCrLf & "200,101,0" & vbCrLf)
        FendeBex.Mvolume.drawproject1()
        Dim line = Drawn().Single(Function(e) e.Kind = "POLYLINE" AndAlso e.Width = 0.4)
        Assert.Equal({1000.0, 1020.0, 1015.0, 1010.0}, {0, 50, 75, 100}.Select(Function(k) Math.Round(line.Y(k), 3)))
    End Sub

    ' ---- section (5, 6, 7) ----

    Private Const TwoStations As String = """S1"",0,100,101" & vbCrLf & """S2"",20,90,91" & vbCrLf

    ''' <summary>Types a value into a cell of section's grid as the user does.</summary>
    Private Shared Sub Edit(ByVal row As Integer, ByVal col As Integer, ByVal value As String)
        Dim g = Ui.Forms.section.DG1
        g.CurrentCell = g.Rows(row).Cells(col)
        g.BeginEdit(True)
        g.EditingControl.Text = value
        g.EndEdit()
    End Sub

    ' 5. Next in draw3 saves the shown station under its own name before moving on.
    <Fact>
    Public Sub SectionViewNextSavesUnderTheRightStation()
        Child.Run("EarthworkSlipTests.SectionViewNext")
    End Sub

    Public Shared Sub SectionViewNext()
        Dim p = NewProject("_vol1.dat", TwoStations, "_vol2.dat", Vol2("S1", "T", "4", "101") & Vol2("S2", "T", "3", "91"))
        Dim s = Ui.Forms.section
        s.Show()
        Edit(0, 1, "111")
        Ui.Forms.draw3.ToolStripButton2.PerformClick()
        Assert.Equal("S2", s.comboname.Text)
        s.Button1.PerformClick()
        Dim v = Ui.Fields(p & "_vol2.dat")
        Assert.Equal({"S1", "4", "111", "S2", "3", "91"}, {v(0), v(6), v(7), v(206), v(212), v(213)})
    End Sub

    ' 6. All 50 stored rows come back (in section and in the volume run's sectionkomaki), so none
    ' is left over from the previous station.
    <Fact>
    Public Sub SectionGridShowsAllFiftyRows()
        Child.Run("EarthworkSlipTests.SectionFiftyRows")
    End Sub

    Public Shared Sub SectionFiftyRows()
        Dim last = Enumerable.Repeat("", 196).Concat({"50", "100", "50", "100"}).ToArray()
        NewProject("_vol1.dat", TwoStations, "_vol2.dat", Vol2("S1", "T", last) & Vol2("S2", "T", "3", "91"))
        Dim s = Ui.Forms.section
        s.Show()
        Assert.Equal("50", s.DG1.Rows(49).Cells(0).Value)
        s.comboname.SelectedIndex = 1
        Assert.Equal("", s.DG1.Rows(49).Cells(0).Value)
        ' The volume run reads the stations back the same way.
        Dim k = Ui.Forms.sectionkomaki
        k.Show()
        k.comboname.SelectedIndex = 0
        Assert.Equal("50", k.DG1.Rows(49).Cells(0).Value)
    End Sub

    ' 7. A one-station project: OK saves the edits, and Draw All Sections draws it.
    <Fact>
    Public Sub OneStationOkSavesTheEdits()
        Child.Run("EarthworkSlipTests.OneStationOk")
    End Sub

    Public Shared Sub OneStationOk()
        Dim p = NewProject("_vol1.dat", """S1"",0,100,101" & vbCrLf, "_vol2.dat", Vol2("S1", "T", "4", "101"))
        Ui.Forms.section.Show()
        Edit(0, 1, "111")
        Ui.Forms.section.Button1.PerformClick()
        Assert.Equal("111", Ui.Fields(p & "_vol2.dat")(7))
    End Sub

    <Fact>
    Public Sub OneStationDrawsAllSections()
        Child.Run("EarthworkSlipTests.OneStationDrawAll")
    End Sub

    Public Shared Sub OneStationDrawAll()
        NewProject("_vol1.dat", """S1"",0,100,101" & vbCrLf, "_vol2.dat", Vol2("S1", "T", "4", "101"))
        Ui.Forms.section.Show()
        Ui.Forms.section.Button3.PerformClick()
        Assert.NotEmpty(Drawn())
    End Sub

    ' ---- volume run (8, 9, 10) ----

    ''' <summary>Three stations 20 m apart, ground 100 and project 101 at the centre.</summary>
    Private Shared Sub VolumeProject(ByVal vol2 As String, ByVal bridg As String)
        NewProject("_vol1.dat", """S1"",0,100,101" & vbCrLf & """S2"",20,100,101" & vbCrLf & """S3"",40,100,101" & vbCrLf,
                   "_vol2.dat", vol2, "_Bridg.dat", bridg)
    End Sub

    Private Shared ReadOnly Flat As String() = {"20", "100", "20", "100"}

    ' 8. A bridge over the last station: totalvolume loads and marks every interval in the range.
    <Fact>
    Public Sub StructureAtTheLastStationLoadsTotalVolume()
        Child.Run("EarthworkSlipTests.StructureAtLastStation")
    End Sub

    Public Shared Sub StructureAtLastStation()
        VolumeProject(Vol2("S1", "T", Flat) & Vol2("S2", "T", Flat) & Vol2("S3", "T", Flat), "0,50,""Bridge"",""b""" & vbCrLf)
        Dim g = Ui.Forms.totalvolume.DG1
        Ui.Forms.totalvolume.Show()
        Assert.Equal({"Bridge", "Bridge", "Bridge", "Bridge"}, {g.Rows(1).Cells(7).Value, g.Rows(1).Cells(8).Value, g.Rows(3).Cells(7).Value, g.Rows(3).Cells(8).Value})
    End Sub

    ' 9. A station without a _vol2 record gets no ground, not the previous station's.
    <Fact>
    Public Sub StationWithoutSectionDataHasNoArea()
        Child.Run("EarthworkSlipTests.StationWithoutSection")
    End Sub

    Public Shared Sub StationWithoutSection()
        VolumeProject(Vol2("S1", "T", Flat) & Vol2("S3", "T", Flat), "")
        Dim g = Ui.Forms.totalvolume.DG1
        Ui.Forms.totalvolume.Show()
        Assert.Equal({"0", "10.965", "0", "0"}, {g.Rows(0).Cells(4).Value, g.Rows(0).Cells(5).Value, g.Rows(2).Cells(4).Value, g.Rows(2).Cells(5).Value})
    End Sub

    ' 10. A mixed (N) section at the last station (S3: fill at the centre, cut beyond it on both
    ' sides) gets the volume of the interval before it.
    <Fact>
    Public Sub MixedSectionAtTheLastStationHasItsVolume()
        Child.Run("EarthworkSlipTests.MixedAtLastStation")
    End Sub

    Public Shared Sub MixedAtLastStation()
        VolumeProject(Vol2("S1", "T", Flat) & Vol2("S2", "T", Flat) & Vol2("S3", "T", "20", "104", "20", "104"), "")
        Dim g = Ui.Forms.totalvolume.DG1
        Ui.Forms.totalvolume.Show()
        Assert.Equal({"23.73", "154.9"}, {g.Rows(3).Cells(7).Value, g.Rows(3).Cells(8).Value})
    End Sub

    ' Saving in sectionkomaki after selecting one station keeps the fill, cut and kind stored
    ' for a station that was never selected.
    <Fact>
    Public Sub VolumeSaveKeepsUnselectedStations()
        Child.Run("EarthworkSlipTests.VolumeSaveUnselected")
    End Sub

    Public Shared Sub VolumeSaveUnselected()
        Dim s2 = Vol2("S2", "T", Flat).Replace(""""","""","""",0,", """7"",""8"",""B"",0,")
        Dim p = NewProject("_vol1.dat", TwoStations, "_vol2.dat", Vol2("S1", "T", Flat) & s2)
        Dim k = Ui.Forms.sectionkomaki
        k.Show()
        k.comboname.SelectedIndex = 0
        k.Button2.PerformClick()
        Dim v = Ui.Fields(p & "_vol2.dat")
        Assert.Equal({"S2", "7", "8", "B"}, {v(206), v(208), v(209), v(210)})
    End Sub
End Class
