Imports System.Reflection

''' <summary>
''' Horizontal curves: Form2 (minimum radius), Form3 (simple), Form7 (serpentine), Form8 (spiral),
''' their Results/All grids (formlist, alldata). Form3, Form7, Form8 and alldata are MDI children
''' that show main, so their bodies run in a child process.
''' </summary>
Public Class CurveTests

    ''' <summary>"Label=  value" list lines by label.</summary>
    Private Shared Function Values(ByVal items As IEnumerable) As Dictionary(Of String, String)
        ' Each list line is split at its first "=", so "T=  57.735" gives key "T" and value
        ' "57.735". A later line with the same label overwrites an earlier one. A line with no "="
        ' makes IndexOf return -1, and Substring then throws.
        Dim d As New Dictionary(Of String, String)
        For Each s As String In items
            d(s.Substring(0, s.IndexOf("="c)).Trim()) = s.Substring(s.IndexOf("="c) + 1).Trim()
        Next
        Return d
    End Function

    ''' <summary>
    ''' CDbl reads the text with the current culture. The ±0.0015 band means a value listed to three
    ''' decimals must round to the expected one; for 279.525 it accepts 279.5235 to 279.5265.
    ''' </summary>
    Private Shared Sub Near(ByVal expected As Double, ByVal actual As String)
        Assert.InRange(CDbl(actual), expected - 0.0015, expected + 0.0015)
    End Sub

    ''' <summary>
    ''' Gives the whole grid as rows of trimmed cell texts, indexed [row][column]. The grid's Text
    ''' belongs to the current cell, so each cell is read by moving Row and Col onto it first.
    ''' </summary>
    Private Shared Function Cells(ByVal g As AxMSFlexGridLib.AxMSFlexGrid) As String()()
        Dim rows As New List(Of String())
        For r As Integer = 0 To g.Rows - 1
            Dim row As New List(Of String)
            For c As Integer = 0 To g.Cols - 1
                ' Both Row and Col are set again for every cell; setting only Col would read the
                ' wrong row after the outer loop moves on.
                g.Row = r
                g.Col = c
                row.Add(g.Text.Trim())
            Next
            rows.Add(row.ToArray())
        Next
        Return rows.ToArray()
    End Function

    ''' <summary>
    ''' Calls the protected OnMouseClick through reflection, 5 pixels into the cell. Columns are
    ''' taken as 80 pixels wide and rows as 18 high, so row 1, column 1 is clicked at (85, 23).
    ''' </summary>
    Private Shared Sub ClickCell(ByVal g As Control, ByVal row As Integer, ByVal col As Integer)
        Dim m = GetType(Control).GetMethod("OnMouseClick", BindingFlags.NonPublic Or BindingFlags.Instance)
        m.Invoke(g, New Object() {New MouseEventArgs(MouseButtons.Left, 1, col * 80 + 5, row * 18 + 5, 0)})
    End Sub

    ' ---- Form2 ----

    <Fact>
    Public Sub Form2RadiusGoesToForm3()
        ' Child.Run fails this test unless the child process prints its success marker, so any
        ' exception in the body shows up here with its text.
        Child.Run("CurveTests.Form2RadiusGoesToForm3Body")
    End Sub

    Public Shared Sub Form2RadiusGoesToForm3Body()
        Ui.NewProject()
        Dim f2 = Ui.Forms.Form2
        ' Form2 takes V = 80, e = 0.08 and f = 0.1. The divisor is 127.2 × 0.18 = 22.896.
        f2.Show()
        f2.txt1.Text = "80"
        f2.txt2.Text = "0.08"
        f2.txt3.Text = "0.1"
        f2.Command1.PerformClick()
        ' R = V² / (127.2 (e + f)) = 6400 / 22.896
        Near(279.525, f2.lbl1.Text)
        ' Form3 is shown only after the calculation, so it must pick up the radius already listed
        ' in Form2's label.
        Ui.Forms.Form3.Show()
        Assert.Equal(f2.lbl1.Text, Ui.Forms.Form3.txt1.Text)
    End Sub

    ' ---- Form3 ----

    <Fact>
    Public Sub Form3ComputesSavesReopensAndDeletes()
        Child.Run("CurveTests.Form3JobBody")
    End Sub

    Public Shared Sub Form3JobBody()
        ' The curve file is named from the path NewProject returns; the delete step below expects
        ' it to be empty afterwards.
        Dim file As String = Ui.NewProject() & "_SCCurves.js"
        Dim f = Ui.Forms.Form3
        f.Show()
        f.chk1.Checked = True
        f.txt1.Text = "100"
        f.txt2.Text = "60"
        f.txt3.Text = "c1"
        f.cmd2.PerformClick()
        Dim v = Values(f.List1.Items)
        ' Delta = 60° = π/3, which gives T = 57.735, L = 104.720, C = 100, BI = 57.735 × tan 15° =
        ' 15.470 and M = 13.397.
        Dim d As Double = Math.PI / 3
        Near(100 * Math.Tan(d / 2), v("T"))
        Near(100 * d, v("L"))
        Near(200 * Math.Sin(d / 2), v("C"))
        Near(100 * Math.Tan(d / 2) * Math.Tan(d / 4), v("BI"))
        Near(100 * (1 - Math.Cos(d / 2)), v("M"))
        ' Saving clears the typed boxes. Typing the saved name back into txt3 must refill R and
        ' Delta from the file and enable Delete.
        f.Command11.PerformClick()
        Assert.Equal("", f.txt1.Text)
        f.txt3.Text = "c1"
        Assert.Equal({"100", "60"}, {f.txt1.Text, f.txt2.Text})
        Assert.True(f.Command99.Enabled)
        f.Command99.PerformClick()
        ' Deleting the only record leaves the file empty and the name list without items.
        Assert.Equal("", IO.File.ReadAllText(file))
        Assert.Equal(0, f.Combo1.Items.Count)
    End Sub

    <Fact>
    Public Sub Form3ResultsOfADrawnCurveShowDeltaInDegrees()
        Child.Run("CurveTests.Form3ResultsBody")
    End Sub

    Public Shared Sub Form3ResultsBody()
        Ui.NewProject()
        Dim f = Ui.Forms.Form3
        f.Show()
        ' With drawing on, Results fills formlist. Delta must show as 60, in degrees, not as the
        ' radian value the formulas use.
        f.chdraw.Checked = True
        f.txt1.Text = "100"
        f.txt2.Text = "60"
        f.txt3.Text = "c1"
        f.cmd2.PerformClick()
        f.Command12.PerformClick()
        Dim g = Cells(Ui.Forms.formlist.msf1)
        Assert.Equal({"Name", "c1"}, g(0))
        Assert.Equal({"Rmin", "100"}, g(1))
        Assert.Equal({"Delta", "60"}, g(2))
        Assert.Equal("T", g(3)(0))
        Near(57.735, g(3)(1))
        Assert.Equal(4, Ui.Forms.formlist.List1.Items.Count)
    End Sub

    <Fact>
    Public Sub Form3AllListsTheSavedCurves()
        Child.Run("CurveTests.Form3AllBody")
    End Sub

    Public Shared Sub Form3AllBody()
        Ui.NewProject()
        Dim f = Ui.Forms.Form3
        f.Show()
        ' Each record is saved without a prior calculation, so Save stores the typed boxes as they
        ' are.
        For Each c In {({"a", "100", "60"}), ({"b", "250", "30"})}
            f.txt3.Text = c(0)
            f.txt1.Text = c(1)
            f.txt2.Text = c(2)
            f.Command11.PerformClick()
        Next
        f.Command66.PerformClick()
        Dim g = Cells(Ui.Forms.alldata.msf1)
        Assert.Equal(4, g.Length)
        ' Rows 1 and 2 hold the records in save order, each numbered from 1 in the first column.
        ' txtnn holds the record count.
        Assert.Equal({"1", "a", "100", "60"}, g(1))
        Assert.Equal({"2", "b", "250", "30"}, g(2))
        Assert.Equal("2", Ui.Forms.alldata.txtnn.Text)
    End Sub

    ' ---- Form7 ----

    <Fact>
    Public Sub Form7ComputesSavesReopensAndDeletes()
        Child.Run("CurveTests.Form7JobBody")
    End Sub

    ''' <summary>Types R = 50, Delta = 120, R2 = 30, m = 20 into Form7.</summary>
    Private Shared Function Form7With(ByVal name As String) As FendeBex.Form7
        ' Only types the values; the caller chooses whether to calculate, save or draw.
        Dim f = Ui.Forms.Form7
        f.Show()
        f.Text1.Text = name
        f.txt1.Text = "50"
        f.txt2.Text = "120"
        f.txt3.Text = "30"
        f.txt4.Text = "20"
        Return f
    End Function

    Public Shared Sub Form7JobBody()
        Dim file As String = Ui.NewProject() & "_RLCurves.js"
        Dim f = Form7With("s1")
        f.Command1.PerformClick()
        Dim v = Values(f.List1.Items)
        ' Inner tangent of the circles (R2 at the tangent point, R at the PI): T² + R2² = m² + (R + R2)².
        Near(Math.Sqrt(20 ^ 2 + 80 ^ 2 - 30 ^ 2), v("T"))
        Near(54.63, v("Delta aux"))
        ' The main arc turns Delta plus both auxiliary angles: 120 + 109.26 = 229.26°. At R = 50
        ' that is 50 × 4.00135 = 200.067, and each auxiliary arc is 30 × 0.95347 = 28.604.
        Near(120 + 2 * 54.63, v("Delta main"))
        Near(28.604, v("L aux1"))
        Near(200.067, v("L main"))
        Near(28.604, v("L aux2"))
        ' The total adds both straights of length m: 2 × 28.604 + 40 + 200.067 = 297.275.
        Near(2 * 28.604 + 2 * 20 + 200.067, v("L"))
        f.Command11.PerformClick()
        ' The saved record is one line of five quoted fields in this order: name, R, Delta, R2, m.
        Assert.Equal("""s1"",""50"",""120"",""30"",""20""", IO.File.ReadAllText(file).Trim())
        Assert.Equal("", f.txt1.Text)
        f.Text1.Text = "s1"
        Assert.Equal({"50", "120", "30", "20"}, {f.txt1.Text, f.txt2.Text, f.txt3.Text, f.txt4.Text})
        f.Command99.PerformClick()
        Assert.Equal("", IO.File.ReadAllText(file))
        Assert.Equal(0, f.Combo1.Items.Count)
    End Sub

    <Fact>
    Public Sub Form7RefusesAMissingAuxiliaryRadius()
        Child.Run("CurveTests.Form7RefusesBody")
    End Sub

    Public Shared Sub Form7RefusesBody()
        Ui.NewProject()
        Dim f = Form7With("s1")
        ' With R2 empty there must be exactly one message. The list must stay empty and Results
        ' must stay disabled.
        f.txt3.Text = ""
        f.Command1.PerformClick()
        Assert.Equal(1, Ui.Messages.Count)
        Assert.Equal(0, f.List1.Items.Count)
        Assert.False(f.Command12.Enabled)
    End Sub

    <Fact>
    Public Sub Form7ResultsFillFormlist()
        Child.Run("CurveTests.Form7ResultsBody")
    End Sub

    Public Shared Sub Form7ResultsBody()
        Ui.NewProject()
        Dim f = Form7With("s1")
        f.Command1.PerformClick()
        f.Command12.PerformClick()
        Dim g = Cells(Ui.Forms.formlist.msf1)
        ' formlist has twelve rows. T (76.811) is in row 5 and the total L (297.275, worked out
        ' above) is in row 11. Its list must copy Form7's list line for line.
        Assert.Equal(12, g.Length)
        Assert.Equal({"Name", "s1"}, g(0))
        Assert.Equal({"Delta", "120"}, g(2))
        Assert.Equal({"T", "76.811"}, g(5))
        Assert.Equal({"L", "297.275"}, g(11))
        Assert.Equal(f.List1.Items.Cast(Of String)(), Ui.Forms.formlist.List1.Items.Cast(Of String)())
    End Sub

    <Fact>
    Public Sub Form7AllListsTheSavedCurves()
        Child.Run("CurveTests.Form7AllBody")
    End Sub

    Public Shared Sub Form7AllBody()
        Ui.NewProject()
        Dim f = Form7With("s1")
        f.Command11.PerformClick()
        ' The second save uses a different name, so the file holds two records rather than one
        ' record overwritten.
        Form7With("s2").Command11.PerformClick()
        f.Command66.PerformClick()
        Dim g = Cells(Ui.Forms.alldata.msf1)
        Assert.Equal(3, g.Length)
        ' Row 0 is the header; the first column, skipped here, holds the record number.
        Assert.Equal({"Name", "R", "Delta", "R2", "m"}, g(0).Skip(1))
        Assert.Equal({"1", "s1", "50", "120", "30", "20"}, g(1))
        Assert.Equal("s2", g(2)(1))
        Assert.Equal("2", Ui.Forms.alldata.txtnn.Text)
    End Sub

    ' ---- Form8 ----

    ''' <summary>Types R = 250, Delta = 40, n = 5, V = 80, e = 0.08, f = 0.1 into Form8.</summary>
    Private Shared Function Form8With(ByVal name As String) As FendeBex.Form8
        Dim f = Ui.Forms.Form8
        f.Show()
        ' Point count n = 5, speed 80, e = 0.08 and f = 0.1 are typed before R = 250, Delta = 40
        ' and the name.
        f.Text2.Text = "5"
        f.txt3.Text = "80"
        f.txt4.Text = "0.08"
        f.Text3.Text = "0.1"
        f.txt1.Text = "250"
        f.txt2.Text = "40"
        f.Text1.Text = name
        Return f
    End Function

    <Fact>
    Public Sub Form8ComputesSavesReopensAndDeletes()
        Child.Run("CurveTests.Form8JobBody")
    End Sub

    Public Shared Sub Form8JobBody()
        Dim file As String = Ui.NewProject() & "_SpiralCurves.js"
        Dim f = Form8With("s1")
        f.Button2.PerformClick()
        Dim v = Values(f.List1.Items)
        ' 80³ / 7000 = 73.14 and 13.65 × 80 × 0.08 = 87.36, so Ls = 87.36 and ΔR = 7631.77 / 6000
        ' = 1.272.
        Dim ls As Double = Math.Max(80 ^ 3 / (28 * 250), 13.65 * 80 * 0.08)
        Dim dr As Double = ls ^ 2 / (24 * 250)
        ' tan(π/9) is tan 20°, half of Delta. So t = 251.272 × 0.36397 = 91.456, T = t + 43.68 =
        ' 135.136, A = √21840 = 147.784 and tou = 87.36 / 500 = 0.17472.
        Dim t As Double = (250 + dr) * Math.Tan(Math.PI / 9)
        Near(ls, v("Ls"))
        Near(dr, v("Delta R"))
        Near(t, v("t"))
        Near(t + ls / 2, v("T"))
        Near(Math.Sqrt(250 * ls), v("A"))
        Near(ls / 500, v("tou"))
        ' The fifth point's line starts with its x rounded to three places and a space, so the
        ' spiral's last point lies at Ls.
        Assert.StartsWith(Math.Round(ls, 3) & " ", v("x5"))
        f.Command11.PerformClick()
        Assert.Equal("", f.txt1.Text)
        f.Text1.Text = "s1"
        Assert.Equal({"250", "40", "5"}, {f.txt1.Text, f.txt2.Text, f.Text2.Text})
        f.Command99.PerformClick()
        Assert.Equal("", IO.File.ReadAllText(file))
        Assert.Equal(0, f.Combo1.Items.Count)
    End Sub

    <Fact>
    Public Sub Form8SpiralOfAFractionalPointCountEndsAtLs()
        Child.Run("CurveTests.Form8FractionBody")
    End Sub

    Public Shared Sub Form8FractionBody()
        Ui.NewProject()
        Dim f = Form8With("s1")
        Dim ls As Double = Math.Max(80 ^ 3 / (28 * 250), 13.65 * 80 * 0.08)
        ' n is rounded to pick the routine with that many points; their last one lies at Ls.
        For Each n As String In {"5.4", "6.4", "7.4", "8.4", "9.4", "10.4", "11.4", "12.4", "13.4", "14.4", "14.6"}
            f.Text2.Text = n
            f.Button2.PerformClick()
            ' "x" & a whole Double gives keys such as "x5". Val then reads only the leading number
            ' of the listed text.
            Dim x = Values(f.List1.Items)("x" & Math.Round(Val(n)))
            Assert.InRange(Val(x), ls - 0.01, ls + 0.01)
        Next
    End Sub

    <Fact>
    Public Sub Form8AllListsTheSavedCurves()
        Child.Run("CurveTests.Form8AllBody")
    End Sub

    Public Shared Sub Form8AllBody()
        Ui.NewProject()
        Dim f = Form8With("s1")
        f.Command11.PerformClick()
        f.Command66.PerformClick()
        Dim g = Cells(Ui.Forms.alldata.msf1)
        Assert.Equal(3, g.Length)
        ' The record is saved without a calculation. Its fields come back as R, Delta, n, V, e, f,
        ' which is not the order they were typed.
        Assert.Equal({"1", "s1", "250", "40", "5", "80", "0.08", "0.1"}, g(1))
    End Sub

    ' ---- formlist / alldata ----

    <Fact>
    Public Sub ClickingAnEmptyCellCopiesNothing()
        Child.Run("CurveTests.EmptyCellBody")
    End Sub

    Public Shared Sub EmptyCellBody()
        ' No project is opened here; each grid is cut to 2 × 2 and cleared, and only cell (0,0)
        ' holds text. The last click lands on the empty cell (1,1), so the clip box must end empty
        ' whatever the click on "x" put there.
        For Each g In {Ui.Forms.formlist.msf1, Ui.Forms.alldata.msf1}
            g.FindForm().Show()
            g.Cols = 2
            g.Rows = 2
            g.Clear()
            g.Row = 0
            g.Col = 0
            g.Text = "x"
            ClickCell(g, 0, 0)
            ClickCell(g, 1, 1)
        Next
        Assert.Equal("", Ui.Forms.formlist.Txtclip.Text)
        Assert.Equal("", Ui.Forms.alldata.Txtclip.Text)
    End Sub

    ' ---- drawings ----

    Private Shared Function Kinds(ByVal es As IEnumerable(Of FendeBex.CadEntity)) As String
        ' Sorting makes the check ignore drawing order; duplicates stay, so the count of each kind
        ' is checked too.
        Return String.Join(",", es.Select(Function(e) e.Kind).OrderBy(Function(k) k))
    End Function

    ''' <summary>
    ''' Checks the straight-line distance from point i of the entity to (x, y), within 0.01.
    ''' </summary>
    Private Shared Sub At(ByVal x As Double, ByVal y As Double, ByVal e As FendeBex.CadEntity, ByVal i As Integer)
        Assert.InRange(Math.Sqrt((e.X(i) - x) ^ 2 + (e.Y(i) - y) ^ 2), 0, 0.01)
    End Sub

    ''' <summary>The start (k = 0) or end (k = 1) point of an arc.</summary>
    Private Shared Function ArcEnd(ByVal e As FendeBex.CadEntity, ByVal k As Integer) As Double()
        ' Angles are in radians and measured from the centre stored as the first point.
        Dim a As Double = If(k = 0, e.StartAngle, e.EndAngle)
        Return {e.X(0) + e.Radius * Math.Cos(a), e.Y(0) + e.Radius * Math.Sin(a)}
    End Function

    <Fact>
    Public Sub Form3DrawsTangentsRadiiAndArc()
        Child.Run("CurveTests.Form3DrawBody")
    End Sub

    Public Shared Sub Form3DrawBody()
        Ui.NewProject()
        Dim f = Ui.Forms.Form3
        f.Show()
        f.chdraw.Checked = True
        f.txt1.Text = "100"
        f.txt2.Text = "60"
        f.cmd2.PerformClick()
        Dim es = Ui.Entities(Ui.Forms.draw2.hDwg)
        ' One arc and four lines. The tangents are the first two entities and the arc is the last.
        Assert.Equal("ARC,LINE,LINE,LINE,LINE", Kinds(es))
        ' Tangent points at T = 57.735 from the PI, 30° below the x axis; centre R/cos30° below the PI.
        At(0, 0, es(0), 0)
        At(-50, -28.868, es(0), 1)
        At(50, -28.868, es(1), 1)
        Dim arc = es(4)
        ' The arc runs from 60° to 120°, so its ends are at (±50, −115.47 + 86.603) = (±50,
        ' −28.867), the tangent points.
        At(0, -115.47, arc, 0)
        Assert.Equal(100, arc.Radius, 2)
        Assert.Equal(Math.PI / 3, arc.StartAngle, 3)
        Assert.Equal(2 * Math.PI / 3, arc.EndAngle, 3)
    End Sub

    <Fact>
    Public Sub Form7DrawsAConnectedSerpentine()
        Child.Run("CurveTests.Form7DrawBody")
    End Sub

    Public Shared Sub Form7DrawBody()
        Ui.NewProject()
        Dim f = Form7With("s1")
        f.chdraw.Checked = True
        f.Command1.PerformClick()
        Dim es = Ui.Entities(Ui.Forms.draw2.hDwg)
        Assert.Equal("ARC,ARC,ARC,LINE,LINE,LINE,LINE", Kinds(es))
        Dim lines = es.Where(Function(e) e.Kind = "LINE").ToList()
        ' Ordering by centre x gives auxiliary, main, auxiliary, so radii and sweeps can be
        ' compared as symmetric triples.
        Dim arcs = es.Where(Function(e) e.Kind = "ARC").OrderBy(Function(e) e.X(0)).ToList()
        ' Tangents from the PI, as in Form3: T = 76.811 at 60° below the x axis.
        At(-38.406, -66.521, lines(0), 1)
        At(38.406, -66.521, lines(2), 1)
        Assert.Equal({30.0, 50, 30}, arcs.Select(Function(a) Math.Round(a.Radius, 3)))
        At(0, 0, arcs(1), 0)
        Assert.Equal({54.63, 229.26, 54.63}, arcs.Select(Function(a) Math.Round((a.EndAngle - a.StartAngle) * 180 / Math.PI, 2)))
        ' The main arc's mid-angle π/2 puts it symmetric about the upward vertical through the PI.
        Assert.Equal(Math.PI / 2, (arcs(1).EndAngle + arcs(1).StartAngle) / 2, 3)
        ' Every arc end meets the end of a tangent or a straight.
        For Each a In arcs
            For k As Integer = 0 To 1
                Dim p = ArcEnd(a, k)
                Assert.Contains(lines, Function(l) Math.Abs(l.X(1) - p(0)) + Math.Abs(l.Y(1) - p(1)) < 0.01 OrElse _
                                                   Math.Abs(l.X(0) - p(0)) + Math.Abs(l.Y(0) - p(1)) < 0.01)
            Next
        Next
    End Sub

    <Fact>
    Public Sub Form8SpiralsStartOnTheTangents()
        Child.Run("CurveTests.Form8DrawBody")
    End Sub

    Public Shared Sub Form8DrawBody()
        Ui.NewProject()
        Dim f = Form8With("s1")
        f.chdraw.Checked = True
        f.Button2.PerformClick()
        Dim es = Ui.Entities(Ui.Forms.draw2.hDwg)
        Assert.Equal("ARC,LINE,LINE,LINE,LINE,POLYLINE,POLYLINE", Kinds(es))
        Dim tangents = es.Take(2).ToList()
        Dim spirals = es.Where(Function(e) e.Kind = "POLYLINE").ToList()
        ' n = 5 gives six vertices per spiral polyline.
        Assert.Equal(6, spirals(0).X.Count)
        ' Each spiral starts where its tangent ends.
        At(tangents(0).X(1), tangents(0).Y(1), spirals(0), 0)
        At(tangents(1).X(1), tangents(1).Y(1), spirals(1), 0)
    End Sub

    <Fact>
    Public Sub AlignmentDrawingPastesASimpleAndASerpentineCurve()
        Child.Run("CurveTests.AlignmentBody")
    End Sub

    ''' <summary>A vertex record of the alignment table: 17 quoted fields, the rest empty.</summary>
    Private Shared Function Vertex(ByVal ParamArray f() As String) As String
        ' Pads the given fields with empty strings to 17 and quotes each one. For example,
        ' Vertex("P1", "0", "0") gives three values and fourteen empty ones. More than 17 fields
        ' makes Repeat's count negative, which throws.
        Return String.Join(",", f.Concat(Enumerable.Repeat("", 17 - f.Length)).Select(Function(s) """" & s & """"))
    End Function

    Public Shared Sub AlignmentBody()
        Dim p As String = Ui.NewProject()
        ' Start, a simple curve turning 60° (R 100), a serpentine turning 120° (R 50, R2 30, m 20), end.
        IO.File.WriteAllLines(p & "_horizontal1.mpg", {Vertex("P1", "0", "0"), Vertex("P2", "300", "0", "C1", "100", "60"),
            Vertex("P3", "500", "346.41", "C4", "50", "120", "", "", "", "", "", "30", "20"), Vertex("P4", "200", "346.41")})
        FendeBex.language.menu_ena()
        Ui.Forms.main.JToolStripMenuItem8.PerformClick()
        Dim es = Ui.Entities(Ui.Forms.draw1.hDwg)
        ' Five entities for the simple curve and seven for the serpentine, as Form3 and Form7 draw
        ' them, plus one more.
        Assert.Equal(5 + 7 + 1, es.Count)
        ' Each curve's tangents run from its vertex along the alignment, T = 57.735 and 76.811.
        Dim ends = es.Where(Function(e) e.Kind = "LINE" AndAlso e.Color = 5).ToList()
        Assert.Equal(4, ends.Count)
        ' P2 turns from 0° to 60°: 300 − 57.735 = 242.265 and (300 + 28.868, 50). P3 turns from
        ' 60° to 180°: (500 − 38.406, 346.41 − 66.521) and 500 − 76.811 = 423.189.
        For Each pt In {({242.265, 0}), ({328.868, 50}), ({461.594, 279.89}), ({423.189, 346.41})}
            Assert.Contains(ends, Function(l) Math.Abs(l.X(1) - pt(0)) + Math.Abs(l.Y(1) - pt(1)) < 0.05)
        Next
        ' The serpentine's main curve is centred on its vertex.
        Assert.Contains(es, Function(e) e.Kind = "ARC" AndAlso Math.Abs(e.Radius - 50) < 0.01 AndAlso Math.Abs(e.X(0) - 500) + Math.Abs(e.Y(0) - 346.41) < 0.05)
    End Sub

    <Fact>
    Public Sub SavedAlignmentTableOpensAgainWithItsRows()
        Child.Run("CurveTests.TableReopensBody")
    End Sub

    Public Shared Sub TableReopensBody()
        Dim p As String = Ui.NewProject()
        IO.File.WriteAllLines(p & "_horizontal1.mpg", {Vertex("P1", "0", "0"), Vertex("P2", "250", "50", "C1", "150", "44.47"), Vertex("P3", "420", "300")})
        FendeBex.language.menu_ena()
        ' Plan > the alignment table, and Plan > drawing the variants, each open the saved table.
        For Each item In {Ui.Forms.main.ToolStripMenuItem20, Ui.Forms.main.ToolStripMenuItem28}
            item.PerformClick()
            Dim h = Ui.Forms.Horizontal
            ' The grid indexer takes the column first and the row second.
            Assert.Equal({"P1", "P2", "P3"}, Enumerable.Range(0, 3).Select(Function(i) h.DG1(0, i).Value))
            Assert.Equal("150", h.DG1(5, 1).Value)
            Assert.False(h.DG1.Columns(17).Visible)
            Assert.NotNull(h.DG1.ContextMenuStrip)
            h.Close()
        Next
    End Sub

    <Fact>
    Public Sub AlignmentTableSavesPointDecimalsUnderACommaLocale()
        Child.Run("CurveTests.CommaLocaleBody")
    End Sub

    Public Shared Sub CommaLocaleBody()
        Dim p As String = Ui.NewProject()
        IO.File.WriteAllLines(p & "_horizontal1.mpg", {Vertex("P1", "0", "0"), Vertex("P2", "250.5", "50", "C1", "150.5", "44.47"), Vertex("P3", "420", "300")})
        FendeBex.language.menu_ena()
        ' The culture changes after the menus are set up and before the table is opened and saved.
        ' Under de-DE, 250.5 formats as "250,5" wherever current-culture formatting is used.
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("de-DE")
        Ui.Forms.main.ToolStripMenuItem20.PerformClick()
        Ui.Forms.Horizontal.Button1.PerformClick()
        ' Val reads the saved numbers back, so they keep the point whatever the locale.
        Assert.Contains("""P2"",""250.5"",""50"",""C1"",""150.5""", IO.File.ReadAllText(p & "_horizontal1.mpg"))
    End Sub

    <Fact>
    Public Sub DueNorthAndSouthTangentsGiveTheTrueDeltaAndCentre()
        Child.Run("CurveTests.DueNorthBody")
    End Sub

    Public Shared Sub DueNorthBody()
        Ui.NewProject()
        FendeBex.language.menu_ena()
        ' s = −1 mirrors every Y about the x axis, so the middle leg runs due south instead of
        ' north.
        For Each s As Integer In {1, -1}
            ' (0,0), (300,200) R 100, (300,500) R 100, (600,600), and its mirror running due south.
            Ui.Forms.main.ToolStripMenuItem20.PerformClick()
            Dim h = Ui.Forms.Horizontal
            Dim g = h.DG1
            ' Five rows with four filled; columns 3 and 4 of both curve rows get the first entry
            ' of Column5's item list.
            g.RowCount = 5
            Dim xy = {0, 0, 300, 200, 300, 500, 600, 600}
            For i As Integer = 0 To 3
                g(1, i).Value = CStr(xy(2 * i))
                g(2, i).Value = CStr(s * xy(2 * i + 1))
                If i = 1 Or i = 2 Then
                    g(3, i).Value = h.Column5.Items(0)
                    g(4, i).Value = h.Column5.Items(0)
                    g(5, i).Value = "100"
                End If
            Next
            ' Ending an edit of an X cell recomputes the deflection column.
            g.CurrentCell = g(1, 0)
            ' Starting and ending an edit on the current cell, with no value changed, is enough to
            ' trigger the recomputation.
            g.BeginEdit(False)
            g.EndEdit()
            ' From (0,0) to (300,200) the bearing is atan(2/3) = 33.69°. The next leg runs at 90°,
            ' so the deflection is 56.31°, checked to two decimals.
            Assert.Equal(56.31, CDbl(g(6, 1).Value), 2)
            h.Button1.PerformClick()
            Ui.Forms.main.JToolStripMenuItem8.PerformClick()
            ' T = 100 tan(28.155°) = 53.518 north (south) of P2, the centre 100 to its west.
            Assert.Contains(Ui.Entities(Ui.Forms.draw1.hDwg), Function(e) e.Kind = "ARC" AndAlso Math.Abs(e.X(0) - 200) + Math.Abs(e.Y(0) - s * 253.518) < 0.05)
        Next
    End Sub

    <Fact>
    Public Sub Form8RefusedInputsAreNeitherListedNorDrawn()
        Child.Run("CurveTests.Form8RefusedBody")
    End Sub

    Public Shared Sub Form8RefusedBody()
        Ui.NewProject()
        Dim f = Form8With("s1")
        f.chdraw.Checked = True
        f.Button2.PerformClick()
        Assert.NotEmpty(Ui.Entities(Ui.Forms.draw2.hDwg))
        ' An empty Delta is refused by the core calculation, a point count of 0 by the range check;
        ' either way the new drawing stays empty.
        For Each bad In {({"", "5"}), ({"40", "0"})}
            f.txt2.Text = bad(0)
            f.Text2.Text = bad(1)
            f.Button2.PerformClick()
            Assert.Empty(f.List1.Items)
            Assert.Empty(Ui.Entities(Ui.Forms.draw2.hDwg))
        Next
    End Sub

    <Fact>
    Public Sub Form8ListOfAFractionalPointCountEndsAtLs()
        Child.Run("CurveTests.Form8ListFractionBody")
    End Sub

    Public Shared Sub Form8ListFractionBody()
        Ui.NewProject()
        Dim f = Form8With("s1")
        ' 9.6 rounds to 10, so the list must have an "x10" line at Ls = 87.36.
        f.Text2.Text = "9.6"
        ' The list-only routine for any n (hidden button cm16) rounds n as the calculation does.
        GetType(FendeBex.Form8).GetMethod("cm16_Click", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f, {f.cm16, EventArgs.Empty})
        Dim ls As Double = Math.Max(80 ^ 3 / (28 * 250), 13.65 * 80 * 0.08)
        Assert.InRange(Val(Values(f.List1.Items)("x10")), ls - 0.01, ls + 0.01)
    End Sub
End Class
