''' <summary>
''' The pavement and traffic calculators (Form1 with Module1-3, dolaye, trafic2, trafic3, tariz,
''' paksazi), each opened from its menu item and driven through its text boxes and Calculate
''' button. The forms are MDI children that show main, so each body runs in a child process.
''' </summary>
Public Class PavementTests

    ''' <summary>Types the texts into txt1, txt2, ... of the form and clicks its Calculate button.</summary>
    Private Shared Sub Calculate(ByVal f As Form, ByVal ParamArray texts() As String)
        For k As Integer = 0 To texts.Length - 1
            f.Controls.Find("txt" & (k + 1), True)(0).Text = texts(k)
        Next
        Ui.Messages.Clear()
        CType(f.Controls.Find("Command1", True)(0), Button).PerformClick()
    End Sub

    ''' <summary>Checks that the last click showed one message and left the result box empty.</summary>
    Private Shared Sub Rejected(ByVal result As TextBox)
        Assert.Equal(1, Ui.Messages.Count)
        Assert.Equal("", result.Text)
    End Sub

    <Fact>
    Public Sub OneLayerInterpolatesBetweenTableRowsAndColumns()
        Child.Run("PavementTests.OneLayerOffAxis")
    End Sub

    Public Shared Sub OneLayerOffAxis()
        Ui.Forms.main.JkjToolStripMenuItem.PerformClick()
        Dim f = Ui.Forms.Form1
        ' z/a = 0.35 and r/a = 1.1 lie inside a table cell, so fun3 interpolates both ways.
        Calculate(f, "0.35", "1.1")
        Assert.Equal(0.25524, Val(f.t9.Text), 0.00001)
        Assert.Equal(0.0452, Val(f.t9b.Text), 0.00001)
        Assert.Equal(0.06922, Val(f.t9c.Text), 0.00001)
        Assert.Equal(0.015135, Val(f.t9f.Text), 0.00001)
        Assert.Equal(0.92177, Val(f.t9h.Text), 0.00001)
        Assert.Empty(Ui.Messages)
        ' Table cells that held slips, against the one-layer solution: grid points are copied,
        ' and z/a 9.5 interpolates down to row 22 (z/a 10).
        Calculate(f, "0.2", "8") : Assert.Equal(0.0002, Val(f.t9.Text), 0.00001)
        Calculate(f, "0.5", "8") : Assert.Equal(0.00049, Val(f.t9.Text), 0.00001)
        Calculate(f, "0.5", "10") : Assert.Equal(-0.00025, Val(f.t9b.Text), 0.00001)
        Calculate(f, "0.4", "1.2") : Assert.Equal(-0.0182, Val(f.t9f.Text), 0.00001)
        Calculate(f, "2", "0.8") : Assert.Equal(0.0413, Val(f.t9f.Text), 0.00001)
        Calculate(f, "9.5", "6") : Assert.Equal(-0.00047, Val(f.t9c.Text), 0.00001)
        f.t9.Text = ""
        Calculate(f, "", "1.1")
        Rejected(f.t9)
    End Sub

    <Fact>
    Public Sub OneLayerOnTheAxisGivesTheClosedForm()
        Child.Run("PavementTests.OneLayerAxis")
    End Sub

    ''' <summary>
    ''' Every table depth on the axis (r = 0) against the closed forms with s = sqrt(1 + z^2):
    ''' A = 1 - z/s, A + B = 1 - z^3/s^3, F = (1 - z/s)/2, C + F = 1/2 - z/s + z^3/(2 s^3), H = 2(s - z).
    ''' </summary>
    Public Shared Sub OneLayerAxis()
        Ui.Forms.main.JkjToolStripMenuItem.PerformClick()
        Dim f = Ui.Forms.Form1
        For Each z As Double In {0, 0.1, 0.2, 0.3, 0.4, 0.5, 0.6, 0.7, 0.8, 0.9, 1, 1.2, 1.5, 2, 2.5, 3, 4, 5, 6, 7, 8, 9}
            Calculate(f, z.ToString(Globalization.CultureInfo.InvariantCulture), "0")
            Dim s As Double = Math.Sqrt(1 + z * z), a As Double = 1 - z / s
            Assert.Equal(a, Val(f.t9.Text), 0.00006)
            Assert.Equal(z / s - z ^ 3 / s ^ 3, Val(f.t9b.Text), 0.00006)
            Assert.Equal((z ^ 3 / s ^ 3 - z / s) / 2, Val(f.t9c.Text), 0.00006)
            Assert.Equal(a / 2, Val(f.t9f.Text), 0.00006)
            Assert.Equal(2 * (s - z), Val(f.t9h.Text), 0.00006)
        Next
    End Sub

    <Fact>
    Public Sub OneLayerBandRules()
        Child.Run("PavementTests.OneLayerBands")
    End Sub

    Public Shared Sub OneLayerBands()
        Ui.Forms.main.JkjToolStripMenuItem.PerformClick()
        Dim f = Ui.Forms.Form1
        ' The band tests compare numbers, so ".5" is read as 0.5.
        Calculate(f, "0.35", "0.5")
        Dim expected As String = f.t9.Text
        Calculate(f, "0.35", ".5")
        Assert.Equal(expected, f.t9.Text)
        ' At z/a 5.5, r/a 0.5 all four corners of every table are blank (0): fun3 takes its
        ' shortcut, and the result is still written instead of keeping the previous one.
        Calculate(f, "5.5", "0.5")
        Assert.Equal("0", f.t9.Text)
        Assert.Equal("0", f.t9h.Text)
    End Sub

    <Fact>
    Public Sub TwoLayerOdemark()
        Child.Run("PavementTests.TwoLayer")
    End Sub

    Public Shared Sub TwoLayer()
        Ui.Forms.main.ToolStripMenuItem15.PerformClick()
        Dim f = Ui.Forms.dolaye
        ' h1 = 20, E1 = 3000, E2 = 300, p = 7, a = 15: he = 0.9 * 20 * 10^(1/3).
        Calculate(f, "20", "3000", "300", "7", "15")
        Assert.Equal(38.78, Val(f.txt6.Text), 2)
        Assert.Equal(1.321, Val(f.txt7.Text), 3)
        Assert.Equal(0.2104, Val(f.txt8.Text), 4)
        f.txt8.Text = ""
        Calculate(f, "20", "3000", "", "7", "15")
        Rejected(f.txt8)
    End Sub

    <Fact>
    Public Sub TrafficResearchFollowsTheRoadType()
        Child.Run("PavementTests.TrafficResearch")
    End Sub

    Public Shared Sub TrafficResearch()
        Ui.Forms.main.KToolStripMenuItem.PerformClick()
        Dim f = Ui.Forms.terafic
        ' A freeway on flat terrain, then a minor road of degree 2 on the same terrain.
        f.com1.SelectedIndex = 0
        f.com2.SelectedIndex = 2
        Assert.Equal({"3.65 m", "V5", "130", "3", "1100"}, {f.txt1.Text, f.txt2.Text, f.txt3.Text, f.txt5.Text, f.txt6.Text})
        f.com1.SelectedIndex = 5
        Assert.Equal({"2.75 m", "V3", "90", "4", "700"}, {f.txt1.Text, f.txt2.Text, f.txt3.Text, f.txt5.Text, f.txt6.Text})
    End Sub

    <Fact>
    Public Sub NumberOfLanes()
        Child.Run("PavementTests.Lanes")
    End Sub

    Public Shared Sub Lanes()
        Ui.Forms.main.LToolStripMenuItem.PerformClick()
        Dim f = Ui.Forms.trafic2
        ' DDHV = 20000 * 10% * 60% = 1200; 1200 / 500 = 2.4, rounded up to 3 lanes.
        Calculate(f, "20000", "10", "60", "500")
        Assert.Equal("1200", f.txt5.Text)
        Assert.Equal("3", f.txt6.Text)
        f.txt6.Text = ""
        Calculate(f, "20000", "10", "60", "")
        Rejected(f.txt6)
    End Sub

    <Fact>
    Public Sub ExistingRoadVolumeOverCapacity()
        Child.Run("PavementTests.RoadAnalyse")
    End Sub

    Public Shared Sub RoadAnalyse()
        Ui.Forms.main.JkgToolStripMenuItem.PerformClick()
        Dim f = Ui.Forms.trafic3
        Dim english As Boolean = Ui.Forms.main.ttt1.Text = "English"
        Calculate(f, "1500", "2", "1000")
        Assert.Equal("0.75", f.txt4.Text)
        Assert.Equal(If(english, "Sufficient", "کافی است"), f.txt5.Text)
        Calculate(f, "2500", "2", "1000")
        Assert.Equal("1.25", f.txt4.Text)
        Assert.Equal(If(english, "Needs more lanes", "خط بیشتری لازم است"), f.txt5.Text)
        f.txt4.Text = ""
        Calculate(f, "", "2", "1000")
        Rejected(f.txt4)
    End Sub

    <Fact>
    Public Sub WideningOnCurve()
        Child.Run("PavementTests.WidenCurve")
    End Sub

    Public Shared Sub WidenCurve()
        Ui.Forms.main.JhyToolStripMenuItem.PerformClick()
        Dim f = Ui.Forms.tariz
        ' 2 * (200 - sqrt(200^2 - 6^2)) + 80 / (10 * sqrt(200)) = 0.18002 + 0.56569
        Calculate(f, "200", "2", "6", "80")
        Assert.Equal("0.746", f.txt5.Text)
        f.txt5.Text = ""
        Calculate(f, "200", "", "6", "80")
        Rejected(f.txt5)
    End Sub

    <Fact>
    Public Sub ClearanceOnHorizontalCurve()
        Child.Run("PavementTests.Clearance")
    End Sub

    Public Shared Sub Clearance()
        Ui.Forms.main.KjuToolStripMenuItem.PerformClick()
        Dim f = Ui.Forms.paksazi
        ' 300 * (1 - cos(150 / 600))
        Calculate(f, "300", "150")
        Assert.Equal("9.326", f.txt3.Text)
        f.txt3.Text = ""
        Calculate(f, "", "150")
        Rejected(f.txt3)
    End Sub
End Class
