''' <summary>
''' Drawing jobs of the program, checked through what the CAD stand-in holds or saves. They show
''' draw1, whose constructor shows main, so each runs in a child process.
''' </summary>
Public Class CadTests

    <Fact>
    Public Sub GroundProfileIsDrawnAndSavedAsDxf()
        Child.Run("CadTests.GroundProfile")
    End Sub

    Public Shared Sub GroundProfile()
        Dim p = Ui.NewProject()
        File.WriteAllText(p & "_vol1.dat", """A"",0,100,0" & vbCrLf & """B"",20,102.5,0" & vbCrLf & """C"",40,101,0" & vbCrLf)
        ' Results > Drawing > Ground line, then Save Drawing.
        FendeBex.language.menu_ena()
        Ui.Forms.main.JToolStripMenuItem9.PerformClick()
        Ui.Answer(p & ".dxf")
        Ui.Forms.main.SaveToolStripButton.PerformClick()
        ' The DXF as groups of code -> value, one group per code-0 object.
        Dim groups As New List(Of Dictionary(Of Integer, String))
        Dim l = File.ReadAllLines(p & ".dxf")
        For i = 0 To l.Length - 2 Step 2
            If l(i) = "0" Then groups.Add(New Dictionary(Of Integer, String))
            groups.Last()(CInt(l(i))) = l(i + 1)
        Next
        ' The ground line: station and elevation x 10, colour 96, followed by its vertices.
        Dim k = groups.FindIndex(Function(g) g(0) = "POLYLINE" AndAlso g(62) = "96")
        Dim verts = groups.Skip(k + 1).TakeWhile(Function(g) g(0) = "VERTEX").Select(Function(g) g(10) & "," & g(20))
        Assert.Equal({"0,1000", "20,1025", "40,1010"}, verts)
        ' One green line per station, up from one metre below the lowest ground.
        Dim lines = groups.Where(Function(g) g(0) = "LINE" AndAlso g(62) = "3").Select(Function(g) g(10) & "," & g(20) & "," & g(11) & "," & g(21))
        Assert.Equal({"0,990,0,1000", "20,990,20,1025", "40,990,40,1010"}, lines)
        ' Open Drawing reads the file back whole: saved again, it gives the same file.
        Ui.Answer(p & ".dxf", p & "2.dxf")
        Ui.Forms.main.OpenToolStripButton.PerformClick()
        Ui.Forms.main.SaveToolStripButton.PerformClick()
        Assert.Equal(File.ReadAllText(p & ".dxf"), File.ReadAllText(p & "2.dxf"))
    End Sub

    <Fact>
    Public Sub ProjectLineDrawnByClicksIsReadIntoTheTableOnClose()
        Child.Run("CadTests.ProjectLineByClicks")
    End Sub

    Public Shared Sub ProjectLineByClicks()
        Ui.NewProject()
        FendeBex.language.menu_ena()
        Dim main = Ui.Forms.main
        ' With the curve table empty, the menu starts the polyline command on layer PL_Kh.
        main.ToolStripMenuItem28.PerformClick()
        Dim click = Clicker()
        ' A new view shows one unit per pixel around (0,0).
        click(MouseButtons.Left, 10, 20)
        click(MouseButtons.Left, 60, 20)
        click(MouseButtons.Left, 110, 70)
        click(MouseButtons.Right, 0, 0)
        Ui.Forms.draw1.Close()
        Dim dg = Ui.Forms.Horizontal.DG1
        Assert.Equal({"10,20", "60,20", "110,70"}, Enumerable.Range(0, 3).Select(Function(i) dg.Item(1, i).Value & "," & dg.Item(2, i).Value))
    End Sub

    ''' <summary>Clicks draw1's view at (x, y) pixels right of and above its middle.</summary>
    Private Shared Function Clicker() As Action(Of MouseButtons, Integer, Integer)
        Dim view = Ui.Forms.draw1.Controls.OfType(Of FendeBex.CadView)().Single()
        Return Sub(b, x, y) GetType(Control).GetMethod("OnMouseDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(view, {New MouseEventArgs(b, 1, view.Width \ 2 + x, view.Height \ 2 - y, 0)})
    End Function

    <Fact>
    Public Sub ZoomWindowAndPanMoveTheViewAsClicked()
        Child.Run("CadTests.ZoomWindowAndPan")
    End Sub

    Public Shared Sub ZoomWindowAndPan()
        Ui.NewProject()
        Dim main = Ui.Forms.main
        main.NewToolStripButton.PerformClick()
        Dim view = Ui.Forms.draw1.Controls.OfType(Of FendeBex.CadView)().Single()
        ' 400 x 300 pixels, at first one unit a pixel around (0,0).
        view.Size = New Drawing.Size(400, 300)
        Dim click = Clicker()
        ' Zoom Window on (10,20)-(60,45): its middle comes to the middle, its 50 units wide fill 400 pixels.
        main.ToolStripButton20.PerformClick()
        click(MouseButtons.Left, 10, 20)
        click(MouseButtons.Left, 60, 45)
        Assert.Equal({35, 32.5, 8}, {view.Cx, view.Cy, view.Zoom})
        ' Pan 40 pixels right and 16 down, 5 and 2 units at that zoom.
        main.ToolStripButton18.PerformClick()
        click(MouseButtons.Left, 0, 0)
        click(MouseButtons.Left, 40, -16)
        Assert.Equal({30, 34.5, 8}, {view.Cx, view.Cy, view.Zoom})
    End Sub

    <Fact>
    Public Sub OpeningAFileThatIsNotDxfKeepsTheDrawing()
        Child.Run("CadTests.OpenNotDxf")
    End Sub

    Public Shared Sub OpenNotDxf()
        Dim p = Ui.NewProject()
        Dim main = Ui.Forms.main
        FendeBex.language.menu_ena()
        ' A point drawn with the Point tool, then Open Drawing and Plan > Insert Background with a PNG.
        main.NewToolStripButton.PerformClick()
        main.ToolStripButton4.PerformClick()
        Clicker()(MouseButtons.Left, 5, 5)
        Using b As New Drawing.Bitmap(8, 8)
            b.Save(p & ".png", Drawing.Imaging.ImageFormat.Png)
        End Using
        Ui.Answer(p & ".png", p & ".png")
        main.OpenToolStripButton.PerformClick()
        main.ToolStripMenuItem29.PerformClick()
        Assert.Equal("POINT", Ui.Entities(Ui.Forms.draw1.hDwg).Single().Kind)
    End Sub

    <Fact>
    Public Sub DrawingPrintPreviewRendersPages()
        Child.Run("CadTests.PreviewDrawing")
    End Sub

    Public Shared Sub PreviewDrawing()
        Dim p = Ui.NewProject()
        File.WriteAllText(p & "_vol1.dat", """A"",0,100,0" & vbCrLf & """B"",20,102.5,0" & vbCrLf)
        FendeBex.language.menu_ena()
        Ui.Forms.main.JToolStripMenuItem9.PerformClick()
        Assert.True(Ui.PreviewPages(AddressOf Ui.Forms.main.PrintPreviewToolStripButton.PerformClick) > 0)
    End Sub
End Class
