''' <summary>
''' Cross sections and their drawings, on a project of five stations made as a new user
''' makes it. Each body runs in a child process, because the forms show main.
''' </summary>
Public Class SectionDrawingTests

    ''' <summary>
    ''' Stations S1-S5 20 m apart: S1, S2 in fill, S3 in cut, S4 and S5 cut at the centre and fill
    ''' beyond the ditch, S4 on the left and S5 (its mirror) on the right. Three ground points a
    ''' side, over the centre ground (mode 2); type T1 as in EarthworkFormTests; berm and stepped
    ''' slope off. Opens it, with its menus enabled.
    ''' </summary>
    Private Shared Sub NewProject()
        Dim p As String = Ui.NewProject()
        File.WriteAllLines(p & "_vol1.dat", {"""S1"",0,98,101", """S2"",20,99,101.5", """S3"",40,104.5,101.75", """S4"",60,102.1,101.5", """S5"",80,101.6,101"})
        Dim flat = "2,0,2,0,6,0,6,0,15,0,15,0"
        Dim g() As String = {flat, flat, flat, "2,-1.1,2,0.2,6,-2.1,6,0.4,15,-2.6,15,1.4", "2,0.2,2,-1.1,6,0.4,6,-2.1,15,1.4,15,-2.6"}
        File.WriteAllLines(p & "_vol2.dat", Enumerable.Range(0, 5).Select(Function(i) String.Format("""S{0}"",""T1"","""","""","""",2,{1}", i + 1, g(i)) & String.Concat(Enumerable.Repeat(",""""", 188))))
        File.WriteAllText(p & "_vol3.dat", """T1"",3,3.5,1,1.5,2,2.5,1.5,2,2,3,1,0.5,0.5,0.6,4,5" & vbCrLf)
        File.WriteAllText(p & "_vol4.dat", """0"",""berm"",1,2,1.5,1.5,2,"""","""","""",""0"",""shib1"",2,1.5,2,1,3,0.5,"""",0.3" & vbCrLf)
        For Each s As String In {"_Berm.dat", "_Shib.dat", "_Bridg.dat", "_Proje.dat", "_Lock.dat", "_HorSide.mpg"}
            File.WriteAllText(p & s, "")
        Next
        FendeBex.language.menu_ena()
    End Sub

    ''' <summary>The station names of the frames drawn into draw1.</summary>
    Private Shared Function Frames() As IEnumerable(Of String)
        Return Ui.Entities(Ui.Forms.draw1.hDwg).Where(Function(x) x.Kind = "TEXT" AndAlso x.Text.StartsWith("Section Name: ")).Select(Function(x) x.Text.Substring(14))
    End Function

    ' 1. Results > Drawing > Cross Sections draws the sheet from its modal dialog.
    <Fact>
    Public Sub ResultsMenuDrawsTheSheet()
        Child.Run("SectionDrawingTests.ResultsMenuSheet")
    End Sub

    Public Shared Sub ResultsMenuSheet()
        NewProject()
        AddHandler Ui.Forms.section_print.Shown, Sub(o, e) Ui.Forms.section_print.Button1.PerformClick()
        Ui.Forms.main.JToolStripMenuItem12.PerformClick()
        Assert.Equal({"S1", "S2", "S3", "S4", "S5"}, Frames())
    End Sub

    ' 2. Draw All after the drawing window was closed.
    <Fact>
    Public Sub DrawAllAfterTheDrawingWindowIsClosed()
        Child.Run("SectionDrawingTests.DrawAllAfterClose")
    End Sub

    Public Shared Sub DrawAllAfterClose()
        NewProject()
        Ui.Forms.main.HToolStripMenuItem5.PerformClick()
        Ui.Forms.draw3.Close()
        Ui.Forms.main.DToolStripMenuItem3.PerformClick()
        Assert.Equal({"S1", "S2", "S3", "S4", "S5"}, Frames())
    End Sub

    ' 3. draw3 zooms to each station's section.
    <Fact>
    Public Sub SectionIsShownWhole()
        Child.Run("SectionDrawingTests.SectionInView")
    End Sub

    Public Shared Sub SectionInView()
        NewProject()
        Ui.Forms.main.HToolStripMenuItem5.PerformClick()
        Ui.Forms.section.comboname.SelectedIndex = 2
        Dim d3 = Ui.Forms.draw3
        Dim b = FendeBex.CadDrawing.Find(Of FendeBex.CadDrawing)(d3.hDwg).Extents()
        Dim v = FendeBex.CadDrawing.Find(Of FendeBex.CadView)(d3.hVecWnd)
        Assert.Equal({(b(0) + b(2)) / 2, (b(1) + b(3)) / 2}, {v.Cx, v.Cy})
    End Sub

    ' 4. The fill hatch beyond a cut/fill change is the polygon whose area is reported, right (S5)
    ' and left (S4).
    <Fact>
    Public Sub FillHatchIsTheReportedPolygon()
        Child.Run("SectionDrawingTests.FillHatch")
    End Sub

    Public Shared Sub FillHatch()
        NewProject()
        Dim sec = Ui.Forms.section
        Ui.Forms.main.HToolStripMenuItem5.PerformClick()
        For Each i In {4, 3}
            sec.comboname.SelectedIndex = i
            Dim h = Ui.Entities(Ui.Forms.draw3.hDwg).Single(Function(x) x.Kind = "HATCH" And x.Color = 61)
            Dim n = h.X.Count
            Assert.Equal(Val(sec.lblfill.Text), Math.Abs(Enumerable.Range(0, n).Sum(Function(k) h.X(k) * h.Y((k + 1) Mod n) - h.X((k + 1) Mod n) * h.Y(k))) / 2, 2)
        Next
    End Sub

    ' 5. The berm form first shows the default count 5; the count chosen there (3) stays after
    ' the sections are run (Cross Sections) and the form is opened again.
    <Fact>
    Public Sub BermStepCountIsKept()
        Child.Run("SectionDrawingTests.BermCount")
    End Sub

    Public Shared Sub BermCount()
        NewProject()
        Dim m = Ui.Forms.main
        m.KToolStripMenuItem5.PerformClick()
        Assert.Equal("5", Ui.Forms.berm.Txtn.Text)
        Ui.Forms.berm.CheckBox1.Checked = True
        Ui.Forms.berm.Txtn.SelectedIndex = 2
        Ui.Forms.berm.Button1.PerformClick()
        m.HToolStripMenuItem5.PerformClick()
        m.KToolStripMenuItem5.PerformClick()
        Assert.Equal("3", Ui.Forms.berm.Txtn.Text)
    End Sub
End Class
