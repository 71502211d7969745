Imports System.Math

''' <summary>
''' Form4 (two-centred) and Form5 (three-centred) compound curves, one child process per tab (the
''' forms show main): compute from typed values with "Draw Curve" checked and check the elements
''' against the formulas of the survey note and the drawing in draw2, then Results, Save, All,
''' reopen by name (and, on Form4, Draw) and Delete.
''' </summary>
Public Class CompoundCurveTests
    Private Const Rad As Double = PI / 180

    <Theory>
    <InlineData("Form4Tab1")>
    <InlineData("Form4Tab2")>
    <InlineData("Form4Tab3")>
    <InlineData("Form5Tab1")>
    <InlineData("Form5Tab2")>
    <InlineData("Form5Tab3")>
    <InlineData("Form5Tab4")>
    Public Sub CurveTab(ByVal body As String)
        Child.Run("CompoundCurveTests." & body)
    End Sub

    ''' <summary>A fresh project, the form (made before the path is set) shown on the tab with Draw Curve checked.</summary>
    Private Shared Function Open(Of T As Form)(ByVal f As T, ByVal tab As Integer) As T
        Ui.NewProject()
        f.Show()
        Dim o As Object = f
        o.SSTab1.SelectedIndex = tab
        o.chdraw.Checked = True
        Return f
    End Function

    ''' <summary>The number after the last "=" of the list line that starts with key.</summary>
    Private Shared Function Item(ByVal list As ListBox, ByVal key As String) As Double
        Dim line As String = list.Items.Cast(Of Object).Select(Function(o) CStr(o)).First(Function(s) s.StartsWith(key, StringComparison.Ordinal))
        Return Val(line.Substring(line.LastIndexOf("="c) + 1))
    End Function

    Private Shared Sub Near(ByVal expected As Double, ByVal actual As Double, Optional ByVal tolerance As Double = 0.002)
        Assert.True(Abs(expected - actual) <= tolerance, $"expected {expected}, got {actual}")
    End Sub

    ''' <summary>The value column of the formlist row labelled label.</summary>
    Private Shared Function Result(ByVal label As String) As Double
        Dim g = Ui.Forms.formlist.msf1
        For r As Integer = 0 To g.Rows - 1
            If Cell(g, r, 0) = label Then Return Val(Cell(g, r, 1))
        Next
        Throw New Xunit.Sdk.XunitException("no result row " & label)
    End Function

    Private Shared Function Cell(ByVal grid As AxMSFlexGridLib.AxMSFlexGrid, ByVal row As Integer, ByVal col As Integer) As String
        grid.Row = row
        grid.Col = col
        Return grid.Text
    End Function

    Private Shared Function Drawn() As List(Of FendeBex.CadEntity)
        Return Ui.Entities(Ui.Forms.draw2.hDwg)
    End Function

    Private Shared Sub At(ByVal p() As Double, ByVal q() As Double)
        Assert.True(Abs(p(0) - q(0)) + Abs(p(1) - q(1)) < 0.02, $"expected ({p(0)}, {p(1)}), got ({q(0)}, {q(1)})")
    End Sub

    ''' <summary>The start (k = 0) or end (k = 1) point of an arc, or of a line.</summary>
    Private Shared Function EndOf(ByVal e As FendeBex.CadEntity, ByVal k As Integer) As Double()
        If e.Kind = "LINE" Then Return {e.X(k), e.Y(k)}
        Dim a As Double = If(k = 0, e.StartAngle, e.EndAngle)
        Return {e.X(0) + e.Radius * Cos(a), e.Y(0) + e.Radius * Sin(a)}
    End Function

    ''' <summary>
    ''' The new drawing: tangents from the PI (0, 0) to tp1 and tp2, two radii per arc, and the arcs
    ''' with these radii, the first ending at tp1 and the last starting at tp2.
    ''' </summary>
    Private Shared Sub CheckDrawing(ByVal tp1() As Double, ByVal tp2() As Double, ByVal ParamArray radii() As Double)
        Dim es = Drawn()
        Dim arcs = es.Where(Function(e) e.Kind = "ARC").ToList()
        Assert.Equal({3 * radii.Length + 2, radii.Length}, {es.Count, arcs.Count})
        At(tp1, EndOf(es(0), 1))
        At(tp2, EndOf(es(1), 1))
        For k As Integer = 0 To radii.Length - 1
            Near(radii(k), arcs(k).Radius, 0.01)
        Next
        At(tp1, EndOf(arcs(0), 1))
        At(tp2, EndOf(arcs.Last, 0))
    End Sub

    ''' <summary>Picking the saved curve enables Draw, which recomputes and adds the curve again.</summary>
    Private Shared Function Redraw(ByVal pick As ComboBox, ByVal draw As Button, ByVal tp2() As Double) As Action
        Return Sub()
                   pick.SelectedIndex = 0
                   draw.PerformClick()
                   Assert.Equal(16, Drawn().Count)
                   At(tp2, EndOf(Drawn()(9), 1))
               End Sub
    End Function

    ''' <summary>
    ''' Saves the computed curve, lists all records, reopens the curve by name (the typed boxes and
    ''' the saved date come back), runs reopened, and deletes it from the project's file.
    ''' </summary>
    Private Shared Sub SaveListReopenDelete(ByVal file As String, ByVal save As Button, ByVal all As Button, ByVal delete As Button, ByVal name As TextBox, ByVal saved As TextBox, ByVal reopened As Action, ByVal ParamArray boxes() As TextBox)
        Dim nm As String = name.Text
        Dim typed As String = String.Join("|", boxes.Select(Function(b) b.Text))
        save.PerformClick()
        Assert.Equal("", name.Text)
        Assert.Contains("""" & nm & """", IO.File.ReadAllText(file))
        all.PerformClick()
        Assert.Equal("1", Ui.Forms.alldata.txtnn.Text)
        Assert.Equal(nm, Cell(Ui.Forms.alldata.msf1, 1, 1))
        name.Text = nm
        Assert.Equal(typed, String.Join("|", boxes.Select(Function(b) b.Text)))
        Assert.Equal(CStr(Today), saved.Text)
        If reopened IsNot Nothing Then reopened()
        delete.PerformClick()
        Assert.DoesNotContain(nm, IO.File.ReadAllText(file))
        Assert.Empty(Ui.Messages)
    End Sub

    ''' <summary>T1 and T2 of a two-centred curve.</summary>
    Private Shared Function Tangents2(ByVal r1 As Double, ByVal r2 As Double, ByVal d1 As Double, ByVal d2 As Double) As Double()
        Dim d As Double = d1 + d2
        Return {(r1 * (1 - Cos(d)) + (r2 - r1) * (1 - Cos(d2))) / Sin(d), (r2 * (1 - Cos(d)) - (r2 - r1) * (1 - Cos(d1))) / Sin(d)}
    End Function

    Public Shared Sub Form4Tab1()
        Dim f = Open(Ui.Forms.Form4, 0)
        f.txt1.Text = "100" : f.txt2.Text = "60" : f.txt3.Text = "2" : f.Text1.Text = "c1"
        f.Command1.PerformClick()
        Dim t = Tangents2(100, 200, 20 * Rad, 40 * Rad)
        Near(200, Item(f.List1, "R2="))
        Near(20, Item(f.List1, "Delta1(degree)="))
        Near(40, Item(f.List1, "Delta2(degree)="))
        Near(t(0), Item(f.List1, "T1="))
        Near(t(1), Item(f.List1, "T2="))
        Dim tp2 = {t(1) * Cos(40 * Rad), -t(1) * Sin(40 * Rad)}
        CheckDrawing({-t(0) * Cos(20 * Rad), -t(0) * Sin(20 * Rad)}, tp2, 100, 200)
        f.Command10.PerformClick()
        Near(40, Result("Delta2"))
        Near(t(0), Result("T1"))
        Near(t(1), Result("T2"))
        SaveListReopenDelete(Ui.Forms.masirs.masir1.Text & "_2CCCurves1.js", f.Command8, f.Command66, f.Command99, f.Text1, f.Text2, Redraw(f.Combo1, f.Button1, tp2), f.txt1, f.txt2, f.txt3)
    End Sub

    Public Shared Sub Form4Tab2()
        Dim f = Open(Ui.Forms.Form4, 1)
        f.txt31.Text = "100" : f.txt32.Text = "60" : f.txt33.Text = "85" : f.txt34.Text = "108.5" : f.txt35.Text = "c2"
        f.Command6.PerformClick()
        ' 0.33 rad is the first 0.01-rad step of Delta1 whose trial T1 lies within 1 of 85.
        Dim d As Double = 60 * Rad, d1 As Double = 0.33
        Dim r2 As Double = (108.5 * Sin(d) - 100 * (1 - Cos(d1))) / (Cos(d1) - Cos(d))
        Near(r2, Item(f.List2, "R2="), 0.01)
        Near(d1 / Rad, Item(f.List2, "Delta1(degree)="))
        Near(60 - d1 / Rad, Item(f.List2, "Delta2(degree)="))
        Dim t1 As Double = Tangents2(100, r2, d1, d - d1)(0)
        Near(t1, Item(f.List2, "T1="), 0.01)
        ' The drawing takes the listed T1 and the typed T2, so the arcs meet both tangent points.
        Dim tp2 = {108.5 * Cos(d - d1), -108.5 * Sin(d - d1)}
        CheckDrawing({-t1 * Cos(d1), -t1 * Sin(d1)}, tp2, 100, r2)
        f.Command11.PerformClick()
        Near(60 - d1 / Rad, Result("Delta2"))
        Near(108.5, Result("T2"))
        SaveListReopenDelete(Ui.Forms.masirs.masir1.Text & "_2CCCurves2.js", f.Command88, f.Command666, f.Command999, f.txt35, f.Text2, Redraw(f.Combo2, f.Button2, tp2), f.txt31, f.txt32, f.txt33, f.txt34)
    End Sub

    Public Shared Sub Form4Tab3()
        Dim f = Open(Ui.Forms.Form4, 2)
        f.txt21.Text = "100" : f.txt22.Text = "60" : f.txt23.Text = "20" : f.txt25.Text = "c3"
        Assert.Equal("40", f.txt24.Text)
        f.Command5.PerformClick()
        Dim t = Tangents2(100, 200, 20 * Rad, 40 * Rad)
        Near(200, Item(f.List3, "R2="))
        Near(t(0), Item(f.List3, "T1="))
        Near(t(1), Item(f.List3, "T2="))
        Dim tp2 = {t(1) * Cos(40 * Rad), -t(1) * Sin(40 * Rad)}
        CheckDrawing({-t(0) * Cos(20 * Rad), -t(0) * Sin(20 * Rad)}, tp2, 100, 200)
        f.Command12.PerformClick()
        Near(40, Result("Delta2"))
        Near(t(0), Result("T1"))
        SaveListReopenDelete(Ui.Forms.masirs.masir1.Text & "_2CCCurves3.js", f.Command888, f.Command6666, f.Command9999, f.txt25, f.Text2, Redraw(f.Combo3, f.Button3, tp2), f.txt21, f.txt22, f.txt23, f.txt24)
        ' Decimal angles whose sum is exact only in decimals: 10.1 + 20.2 = 30.3.
        f.txt21.Text = "100" : f.txt22.Text = "30.3" : f.txt23.Text = "10.1"
        f.Command5.PerformClick()
        f.Command12.PerformClick()
        Near(20.2, Result("Delta2"))
        Assert.Empty(Ui.Messages)
    End Sub

    ''' <summary>
    ''' Checks the radii, angles and tangents listed for a three-centred curve with R2 = 100 and
    ''' Delta = 60, and its drawing: the first tangent on the x axis, the second turned by Delta, of
    ''' the listed lengths.
    ''' </summary>
    Private Shared Sub Check3(ByVal list As ListBox, ByVal r1 As Double, ByVal r3 As Double, ByVal d1 As Double, ByVal d3 As Double, Optional ByVal angleTolerance As Double = 0.002)
        Dim d As Double = 60 * Rad, d2 As Double = d - d1 - d3
        Near(r1, Item(list, "R1="), 0.01)
        Near(r3, Item(list, "R3="), 0.01)
        Near(d1 / Rad, Item(list, "Delta1(degree)="), angleTolerance)
        Near(d2 / Rad, Item(list, "Delta2(degree)="), angleTolerance)
        Near(d3 / Rad, Item(list, "Delta3(degree)="), angleTolerance)
        Near((r3 - r1 * Cos(d) - (r3 - 100) * Cos(d3) - (100 - r1) * Cos(d2 + d3)) / Sin(d), Item(list, "T1="), 0.01)
        Near((r1 - r3 * Cos(d) + (100 - r1) * Cos(d1) + (r3 - 100) * Cos(d1 + d2)) / Sin(d), Item(list, "T2="), 0.01)
        Dim t = {Item(list, "T1="), Item(list, "T2=")}
        CheckDrawing({-t(0), 0}, {t(1) * Cos(d), -t(1) * Sin(d)}, r1, 100, r3)
    End Sub

    Public Shared Sub Form5Tab1()
        Dim f = Open(Ui.Forms.Form5, 0)
        f.txt1.Text = "100" : f.txt2.Text = "60" : f.txt3.Text = "1" : f.txt4.Text = "1.5" : f.txt5.Text = "2" : f.txt6.Text = "1.5" : f.txt7.Text = "c1"
        f.Command1.PerformClick()
        Check3(f.List1, 200, 150, Acos(1 - 1 / 100), Acos(1 - 1.5 / 50), 0.006)
        f.Command12.PerformClick()
        Near(60, Result("Delta"))
        Near(200, Result("R1"))
        SaveListReopenDelete(Ui.Forms.masirs.masir1.Text & "_3CCCurves1.js", f.Command2, f.Command66, f.Command99, f.txt7, f.Text2, Nothing, f.txt1, f.txt2, f.txt3, f.txt4, f.txt5, f.txt6)
        ' Outer radii equal to the middle one leave no outer arcs: refused, nothing listed.
        f.txt1.Text = "100" : f.txt2.Text = "60" : f.txt5.Text = "1"
        f.Command1.PerformClick()
        Assert.False(f.Command12.Enabled)
        Assert.Single(Ui.Messages)
        ' Draw recomputes, is refused the same way and adds nothing.
        Dim n As Integer = Drawn().Count
        f.Button1.PerformClick()
        Assert.Equal(n, Drawn().Count)
    End Sub

    Public Shared Sub Form5Tab2()
        Dim f = Open(Ui.Forms.Form5, 1)
        f.txt21.Text = "100" : f.txt22.Text = "60" : f.txt23.Text = "73" : f.txt26.Text = "70.2" : f.txt24.Text = "1" : f.txt25.Text = "1.5" : f.txt27.Text = "c2"
        f.Command5.PerformClick()
        ' 0.11 and 0.23 rad are the first 0.01-rad steps whose T1x and T2x lie within 5 of 73 and
        ' within 1 of 70.2; then R1 = p1 / (1 - cos Delta1) + R2 and R3 likewise. The drawing takes
        ' the listed tangents.
        Dim d1 As Double = 0.11, d3 As Double = 0.23
        Dim r3 As Double = 1.5 / (1 - Cos(d3)) + 100
        Check3(f.List2, 1 / (1 - Cos(d1)) + 100, r3, d1, d3, 0.05)
        f.Command13.PerformClick()
        Near(60, Result("Delta"))
        Near(r3, Result("R3"), 0.01)
        SaveListReopenDelete(Ui.Forms.masirs.masir1.Text & "_3CCCurves2.js", f.Command88, f.Command666, f.Command999, f.txt27, f.Text2, Nothing, f.txt21, f.txt22, f.txt23, f.txt24, f.txt25, f.txt26)
    End Sub

    Public Shared Sub Form5Tab3()
        Dim f = Open(Ui.Forms.Form5, 2)
        f.txt31.Text = "100" : f.txt32.Text = "60" : f.txt33.Text = "10" : f.txt34.Text = "35" : f.txt36.Text = "1" : f.txt37.Text = "1.5" : f.txt38.Text = "c3"
        Assert.Equal("15", f.txt35.Text)
        f.Command7.PerformClick()
        Dim d1 As Double = 10 * Rad, d3 As Double = 15 * Rad
        Check3(f.List3, 1 / (1 - Cos(d1)) + 100, 1.5 / (1 - Cos(d3)) + 100, d1, d3)
        f.Command14.PerformClick()
        Near(60, Result("Delta"))
        Near(35, Result("Delta2"))
        SaveListReopenDelete(Ui.Forms.masirs.masir1.Text & "_3CCCurves3.js", f.Command888, f.Command6666, f.Command9999, f.txt38, f.Text2, Nothing, f.txt31, f.txt32, f.txt33, f.txt34, f.txt35, f.txt36, f.txt37)
        ' Decimal angles whose sum is exact only in decimals: 10.1 + 10.1 + 10.1 = 30.3.
        f.txt31.Text = "100" : f.txt32.Text = "30.3" : f.txt33.Text = "10.1" : f.txt34.Text = "10.1" : f.txt36.Text = "1"
        f.Command7.PerformClick()
        Near(10.1, Item(f.List3, "Delta3(degree)="))
        Assert.Empty(Ui.Messages)
        ' Draw with a zero radius is refused and adds nothing.
        Dim n As Integer = Drawn().Count
        f.txt31.Text = "0"
        f.Button4.PerformClick()
        Assert.Equal(n, Drawn().Count)
        Assert.Single(Ui.Messages)
    End Sub

    Public Shared Sub Form5Tab4()
        Dim f = Open(Ui.Forms.Form5, 3)
        f.txt41.Text = "100" : f.txt42.Text = "60" : f.txt43.Text = "10" : f.txt44.Text = "35" : f.txt46.Text = "c4"
        Assert.Equal("15", f.txt45.Text)
        f.Command10.PerformClick()
        ' R = R2 (Delta^2 / 6 + 1 - cos Delta) / (1 - cos Delta), so that the offset p = R2 Delta^2 / 6.
        Dim d1 As Double = 10 * Rad, d3 As Double = 15 * Rad
        Dim r1 As Double = 100 * (d1 ^ 2 / 6 + 1 - Cos(d1)) / (1 - Cos(d1))
        Check3(f.List4, r1, 100 * (d3 ^ 2 / 6 + 1 - Cos(d3)) / (1 - Cos(d3)), d1, d3)
        Near(100 * d1 ^ 2 / 6, Item(f.List4, "p1="))
        Near(100 * d3 ^ 2 / 6, Item(f.List4, "p2="))
        f.Command15.PerformClick()
        Near(60, Result("Delta"))
        Near(r1, Result("R1"), 0.01)
        SaveListReopenDelete(Ui.Forms.masirs.masir1.Text & "_3CCCurves4.js", f.Command2t, f.Command66t, f.Command99t, f.txt46, f.Text2, Nothing, f.txt41, f.txt42, f.txt43, f.txt44, f.txt45)
        ' A zero radius is refused with its message, and neither Calculate nor Draw draws anything.
        f.txt41.Text = "0"
        Drawn().Clear()
        f.Command10.PerformClick()
        f.Button5.PerformClick()
        Assert.Equal(2, Ui.Messages.Count)
        Assert.Empty(Drawn())
    End Sub

    <Fact>
    Public Sub Form5CurveWhoseFirstArcTurnsAQuarter()
        Child.Run("CompoundCurveTests.Form5QuarterFirstArc")
    End Sub

    ''' <summary>
    ''' Delta 120 with Delta1 90 and Delta2 10: the first arc ends on a level radius, and the middle
    ''' arc's centre lies R2 - R1 along it, so the arcs still join the two tangent points.
    ''' </summary>
    Public Shared Sub Form5QuarterFirstArc()
        Dim f = Open(Ui.Forms.Form5, 2)
        f.txt31.Text = "100" : f.txt32.Text = "120" : f.txt33.Text = "90" : f.txt34.Text = "10" : f.txt36.Text = "1" : f.txt37.Text = "1.5" : f.txt38.Text = "c3"
        f.Command7.PerformClick()
        Dim d As Double = 120 * Rad
        Dim t2 As Double = Item(f.List3, "T2=")
        CheckDrawing({-Item(f.List3, "T1="), 0}, {t2 * Cos(d), -t2 * Sin(d)}, Item(f.List3, "R1="), 100, Item(f.List3, "R3="))
    End Sub
End Class
