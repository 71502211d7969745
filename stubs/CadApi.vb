' Stand-in for the CAD drawing engine DLL (the CadApi / CadApi2 functions of the engine)
' that draw1, draw2 and draw3 draw through. The DLL can't be had here, so this is a plain
' in-memory stand-in: drawings hold layers and entities (line, arc, circle, point, polyline, text,
' hatch), a child window paints them, and files are saved and read as ASCII DXF. Only the
' functions the program calls exist; undo, snapping, dialogs and the like are left out.
' Handle 0 (a draw form never shown) makes every call a no-op that returns 0.
Imports System.Drawing.Drawing2D
Imports System.Globalization
Imports System.IO

Partial Module CadApi
    Public Sub CadRegistration(ByVal code As Integer)
    End Sub

    Public Function CadCreate() As Integer
        Return New CadDrawing().Handle
    End Function

    Public Sub CadDelete(ByVal hDwg As Integer)
        Dim d = CadDrawing.Find(Of CadDrawing)(hDwg)
        If d Is Nothing Then Return
        d.Clear()
        CadDrawing.Forget(d.CurLayer.Handle)
        CadDrawing.Forget(hDwg)
    End Sub

    Public Sub CadExecute(ByVal hDwg As Integer, ByVal hVecWnd As Integer, ByVal cmd As Integer)
        Dim d = CadDrawing.Find(Of CadDrawing)(hDwg)
        If d Is Nothing Then Return
        If cmd = 303 Then
            CadDrawing.Clipboard = d.Entities.Where(Function(e) e.Selected).Select(Function(e) e.Copy()).ToList()
            Return
        End If
        Dim v = CadDrawing.Find(Of CadView)(hVecWnd)
        If v IsNot Nothing Then v.Execute(cmd)
    End Sub

    Public Sub CadFileNew(ByVal hDwg As Integer, ByVal hVecWnd As Integer)
        Dim d = CadDrawing.Find(Of CadDrawing)(hDwg)
        If d IsNot Nothing Then d.Clear()
    End Sub

    ''' <summary>1 when the file was read; 0, with the drawing kept, on Cancel or a file that isn't DXF.</summary>
    Public Function CadFileOpen(ByVal hDwg As Integer, ByVal hVecWnd As Integer, ByVal name As String) As Integer
        Dim d = CadDrawing.Find(Of CadDrawing)(hDwg)
        If d Is Nothing Then Return 0
        If name = "" Then name = CadDrawing.AskFile(New OpenFileDialog())
        If name = "" OrElse Not d.ReadDxf(name, True) Then Return 0
        d.Refresh()
        Return 1
    End Function

    Public Sub CadFileSaveAs(ByVal hDwg As Integer, ByVal hVecWnd As Integer, ByVal name As String)
        Dim d = CadDrawing.Find(Of CadDrawing)(hDwg)
        If d Is Nothing Then Return
        If name = "" Then name = CadDrawing.AskFile(New SaveFileDialog() With {.DefaultExt = "dxf"})
        If name <> "" Then d.WriteDxf(name)
    End Sub

    ''' <summary>
    ''' The crosshair settings do nothing in this stub: during a pick the view shows the system's
    ''' cross cursor, and the default cursor otherwise, whatever is passed here or to
    ''' CadSetCrossSize and CadSetShowSysCursor.
    ''' </summary>
    Public Sub CadSetShowCross(ByVal show As Integer)
    End Sub

    Public Sub CadSetCrossSize(ByVal size As Integer)
    End Sub

    Public Sub CadSetShowSysCursor(ByVal show As Integer)
    End Sub

    ''' <summary>
    ''' In this stub the ltype and lweight arguments are dropped, so entities on the layer are drawn
    ''' with a solid line whose thickness comes from the entity's own width alone, where the engine
    ''' gives the layer that linetype and lineweight.
    ''' </summary>
    Public Function CadAddLayer(ByVal hDwg As Integer, ByVal name As String, ByVal color As Integer, ByVal ltype As Integer, ByVal lweight As Integer) As Integer
        Dim d = CadDrawing.Find(Of CadDrawing)(hDwg)
        If d Is Nothing Then Return 0
        Return d.AddLayer(name, color).Handle
    End Function

    Public Function CadGetLayerByName(ByVal hDwg As Integer, ByVal name As String) As Integer
        Dim d = CadDrawing.Find(Of CadDrawing)(hDwg)
        If d Is Nothing Then Return 0
        Dim l = d.Layer(name)
        Return If(l Is Nothing, 0, l.Handle)
    End Function

    Public Sub CadSetCurLayer(ByVal hDwg As Integer, ByVal hLayer As Integer)
        Dim d = CadDrawing.Find(Of CadDrawing)(hDwg)
        Dim l = CadDrawing.Find(Of CadLayer)(hLayer)
        If d IsNot Nothing AndAlso l IsNot Nothing AndAlso l.Dwg Is d Then d.CurLayer = l
    End Sub

    Public Sub CadLayerPutLock(ByVal hLayer As Integer, ByVal lock As Integer)
        Dim l = CadDrawing.Find(Of CadLayer)(hLayer)
        If l IsNot Nothing Then l.Locked = lock <> 0
    End Sub

    Public Sub CadLayerPutVisible(ByVal hLayer As Integer, ByVal visible As Integer)
        Dim l = CadDrawing.Find(Of CadLayer)(hLayer)
        If l IsNot Nothing Then l.Visible = visible <> 0
    End Sub

    Public Function CadAddLine(ByVal hDwg As Integer, ByVal x1 As Double, ByVal y1 As Double, ByVal z1 As Double, ByVal x2 As Double, ByVal y2 As Double, ByVal z2 As Double) As Integer
        Return CadDrawing.AddTo(hDwg, New CadEntity("LINE", {x1, x2}, {y1, y2}, {z1, z2}))
    End Function

    Public Function CadAddArcCSE(ByVal hDwg As Integer, ByVal xc As Double, ByVal yc As Double, ByVal zc As Double, ByVal xs As Double, ByVal ys As Double, ByVal xe As Double, ByVal ye As Double, ByVal ccw As Integer) As Integer
        Dim a0 = Math.Atan2(ys - yc, xs - xc), a1 = Math.Atan2(ye - yc, xe - xc)
        Dim e As New CadEntity("ARC", {xc}, {yc}, {zc}) With {.Radius = Math.Sqrt((xs - xc) ^ 2 + (ys - yc) ^ 2)}
        ' A clockwise arc from the start to the end is the counter-clockwise arc from the end.
        If ccw <> 0 Then e.SetArc(a0, a1) Else e.SetArc(a1, a0)
        Return CadDrawing.AddTo(hDwg, e)
    End Function

    Public Function CadAddArc(ByVal hDwg As Integer, ByVal x As Double, ByVal y As Double, ByVal z As Double, ByVal r As Double, ByVal startAngle As Double, ByVal sweep As Double) As Integer
        Dim e As New CadEntity("ARC", {x}, {y}, {z}) With {.Radius = r}
        If sweep >= 0 Then e.SetArc(startAngle, startAngle + sweep) Else e.SetArc(startAngle + sweep, startAngle)
        Return CadDrawing.AddTo(hDwg, e)
    End Function

    Public Function CadAddCircle(ByVal hDwg As Integer, ByVal x As Double, ByVal y As Double, ByVal z As Double, ByVal r As Double) As Integer
        Return CadDrawing.AddTo(hDwg, New CadEntity("CIRCLE", {x}, {y}, {z}) With {.Radius = r})
    End Function

    Public Function CadAddPoint(ByVal hDwg As Integer, ByVal x As Double, ByVal y As Double, ByVal z As Double) As Integer
        Return CadDrawing.AddTo(hDwg, New CadEntity("POINT", {x}, {y}, {z}))
    End Function

    Public Sub CadClearVertices()
        CadDrawing.Vertices.Clear()
    End Sub

    Public Sub CadAddVertex(ByVal x As Double, ByVal y As Double, ByVal z As Double)
        CadDrawing.Vertices.Add({x, y, z})
    End Sub

    Public Function CadAddPolyline(ByVal hDwg As Integer, ByVal fit As Integer, ByVal closed As Integer) As Integer
        Return CadAddPolylineW(hDwg, fit, closed, 0)
    End Function

    Public Function CadAddPolylineW(ByVal hDwg As Integer, ByVal fit As Integer, ByVal closed As Integer, ByVal width As Double) As Integer
        Dim v = CadDrawing.Vertices
        ' In this stub the fit and closed arguments are ignored: the buffered vertices are joined
        ' in order by straight segments, and the last vertex is never joined back to the first,
        ' even when closed is set, where the engine closes the outline.
        Dim e As New CadEntity("POLYLINE", v.Select(Function(p) p(0)), v.Select(Function(p) p(1)), v.Select(Function(p) p(2))) With {.Width = width}
        Return CadDrawing.AddTo(hDwg, e)
    End Function

    Public Sub CadEntityPutColor(ByVal hEnt As Integer, ByVal color As Integer)
        Dim e = CadDrawing.Find(Of CadEntity)(hEnt)
        If e IsNot Nothing Then e.Color = color
    End Sub

    Public Sub CadSetTextHeight(ByVal hDwg As Integer, ByVal height As Double)
        Dim d = CadDrawing.Find(Of CadDrawing)(hDwg)
        If d IsNot Nothing Then d.TextHeight = height
    End Sub

    Public Sub CadSetTextWidth(ByVal hDwg As Integer, ByVal width As Double)
        Dim d = CadDrawing.Find(Of CadDrawing)(hDwg)
        If d IsNot Nothing Then d.TextWidth = width
    End Sub

    Public Function CadAddText(ByVal hDwg As Integer, ByVal text As String, ByVal x As Double, ByVal y As Double, ByVal z As Double) As Integer
        Dim d = CadDrawing.Find(Of CadDrawing)(hDwg)
        If d Is Nothing Then Return 0
        Return CadAddText2(hDwg, text, x, y, z, 0, d.TextHeight, d.TextWidth, 0, 0)
    End Function

    Public Function CadAddText2(ByVal hDwg As Integer, ByVal text As String, ByVal x As Double, ByVal y As Double, ByVal z As Double, ByVal align As Integer, ByVal height As Double, ByVal widthFactor As Double, ByVal rotation As Double, ByVal oblique As Double) As Integer
        Dim d = CadDrawing.Find(Of CadDrawing)(hDwg)
        If d Is Nothing Then Return 0
        ' In this stub the oblique angle is ignored, so text is never slanted. Only align 1
        ' (centred on the point) is honoured; every other alignment value draws the text starting
        ' at its point.
        Return d.Add(New CadEntity("TEXT", {x}, {y}, {z}) With {.Text = text, .Align = align, .Height = height, .WidthFactor = widthFactor, .Rotation = rotation, .Style = d.TextStyle})
    End Function

    ''' <summary>
    ''' In this stub the style and its font are not kept, and every text is painted in Tahoma,
    ''' whatever style CadSetCurTStyleByName selects.
    ''' </summary>
    Public Sub CadAddTStyle(ByVal hDwg As Integer, ByVal name As String, ByVal font As String)
    End Sub

    Public Sub CadSetCurTStyleByName(ByVal hDwg As Integer, ByVal name As String)
        Dim d = CadDrawing.Find(Of CadDrawing)(hDwg)
        If d IsNot Nothing Then d.TextStyle = name
    End Sub

    Public Function CadAddLinetype(ByVal hDwg As Integer, ByVal name As String, ByVal format As String, ByVal picture As String) As Integer
        If CadDrawing.Find(Of CadDrawing)(hDwg) Is Nothing Then Return 0
        ' In this stub the format and picture of the linetype are ignored. The handle only marks
        ' the name as known, and CadSetCurLinetypeByName then draws every linetype other than
        ' ByLayer and Continuous with the same dash-dot pen.
        Return CadDrawing.NewHandle(name)
    End Function

    Public Sub CadSetCurLinetypeByName(ByVal hDwg As Integer, ByVal name As String)
        Dim d = CadDrawing.Find(Of CadDrawing)(hDwg)
        If d IsNot Nothing Then d.Dashed = name <> "ByLayer" AndAlso name <> "Continuous"
    End Sub

    ''' <summary>
    ''' In this stub an entity is picked when the cursor falls inside the screen box of its outline,
    ''' plus 3 pixels of slack, so a click anywhere within the box of a long polyline or an arc hits
    ''' it. A CAD pick instead goes by the cursor's nearness to the drawn geometry itself.
    ''' </summary>
    Public Function CadGetEntityByCursor(ByVal hDwg As Integer) As Integer
        Dim d = CadDrawing.Find(Of CadDrawing)(hDwg)
        If d Is Nothing Then Return 0
        For Each v In d.Views
            Dim e = v.EntityAt(v.PointToClient(Cursor.Position))
            If e IsNot Nothing Then Return e.Handle
        Next
        Return 0
    End Function

    Public Function CadEntityGetID(ByVal hEnt As Integer) As Integer
        Return If(CadDrawing.Find(Of CadEntity)(hEnt) Is Nothing, 0, hEnt)
    End Function

    Public Function CadLayerGetFirstEntity(ByVal hLayer As Integer) As Integer
        Dim l = CadDrawing.Find(Of CadLayer)(hLayer)
        If l Is Nothing Then Return 0
        Dim e = l.Dwg.Entities.FirstOrDefault(Function(x) x.Layer Is l)
        Return If(e Is Nothing, 0, e.Handle)
    End Function

    Public Function CadPlineGetNumVers(ByVal hEnt As Integer) As Integer
        Dim e = CadDrawing.Find(Of CadEntity)(hEnt)
        Return If(e Is Nothing OrElse e.Kind <> "POLYLINE", 0, e.X.Count)
    End Function

    Public Function CadPlineGetX(ByVal hEnt As Integer, ByVal i As Integer) As Double
        Return CadDrawing.Vertex(hEnt, i, 0)
    End Function

    Public Function CadPlineGetY(ByVal hEnt As Integer, ByVal i As Integer) As Double
        Return CadDrawing.Vertex(hEnt, i, 1)
    End Function

    Public Function CadPlineGetZ(ByVal hEnt As Integer, ByVal i As Integer) As Double
        Return CadDrawing.Vertex(hEnt, i, 2)
    End Function
End Module

Module CadApi2
    Public Function CadWndCreate(ByVal hDwg As Integer, ByVal parent As Integer, ByVal style As Integer, ByVal x As Integer, ByVal y As Integer, ByVal w As Integer, ByVal h As Integer) As Integer
        Dim d = CadDrawing.Find(Of CadDrawing)(hDwg)
        Dim p = Control.FromHandle(New IntPtr(parent))
        If d Is Nothing OrElse p Is Nothing Then Return 0
        Dim v As New CadView(d) With {.Bounds = New Rectangle(x, y, w, h)}
        p.Controls.Add(v)
        Return v.Id
    End Function

    Public Sub CadWndDelete(ByVal hVecWnd As Integer)
        Dim v = CadDrawing.Find(Of CadView)(hVecWnd)
        If v Is Nothing Then Return
        v.Dispose()
        CadDrawing.Forget(hVecWnd)
    End Sub

    Public Sub CadWndResize(ByVal hVecWnd As Integer, ByVal x As Integer, ByVal y As Integer, ByVal w As Integer, ByVal h As Integer)
        Dim v = CadDrawing.Find(Of CadView)(hVecWnd)
        If v IsNot Nothing Then v.Bounds = New Rectangle(x, y, w, h)
    End Sub

    Public Sub CadWndRedraw(ByVal hVecWnd As Integer)
        Dim v = CadDrawing.Find(Of CadView)(hVecWnd)
        If v IsNot Nothing Then v.Invalidate()
    End Sub

    Public Sub CadAccelSetDefault()
    End Sub

    Public Sub CadMenuClear(ByVal menu As Integer)
        CadDrawing.Menu.Clear()
    End Sub

    Public Sub CadMenuAdd(ByVal menu As Integer, ByVal caption As String, ByVal cmd As Integer)
        CadDrawing.Menu.Add(New KeyValuePair(Of String, Integer)(caption, cmd))
    End Sub

    Public Sub CadUpdate(ByVal hDwg As Integer)
        Dim d = CadDrawing.Find(Of CadDrawing)(hDwg)
        If d IsNot Nothing Then d.Refresh()
    End Sub

    Public Sub CadRegen(ByVal hDwg As Integer)
        CadUpdate(hDwg)
    End Sub

    Public Sub CadSelectByLayer(ByVal hDwg As Integer, ByVal selectIt As Integer)
        Dim d = CadDrawing.Find(Of CadDrawing)(hDwg)
        If d Is Nothing Then Return
        For Each e In d.Entities.Where(Function(x) x.Layer Is d.CurLayer)
            e.Selected = selectIt <> 0
        Next
    End Sub

    Public Sub CadSelRotate(ByVal hDwg As Integer, ByVal x As Double, ByVal y As Double, ByVal z As Double, ByVal angle As Double)
        Dim d = CadDrawing.Find(Of CadDrawing)(hDwg)
        If d Is Nothing Then Return
        For Each e In d.Entities.Where(Function(s) s.Selected)
            e.Move(x, y, angle, 0, 0)
        Next
    End Sub

    Public Sub CadSelErase(ByVal hDwg As Integer)
        Dim d = CadDrawing.Find(Of CadDrawing)(hDwg)
        If d Is Nothing Then Return
        For Each e In d.Entities.Where(Function(s) s.Selected).ToList()
            d.Remove(e)
        Next
    End Sub

    Public Sub CadSelClear(ByVal hDwg As Integer)
        Dim d = CadDrawing.Find(Of CadDrawing)(hDwg)
        If d Is Nothing Then Return
        For Each e In d.Entities
            e.Selected = False
        Next
    End Sub

    Public Sub CadSelectEntity(ByVal hDwg As Integer, ByVal hEnt As Integer, ByVal selectIt As Integer)
        Dim e = CadDrawing.Find(Of CadEntity)(hEnt)
        If e IsNot Nothing AndAlso e.Dwg IsNot Nothing AndAlso e.Dwg.Handle = hDwg Then e.Selected = selectIt <> 0
    End Sub

    Public Sub CadCbPaste(ByVal hDwg As Integer, ByVal hVecWnd As Integer, ByVal dx As Double, ByVal dy As Double, ByVal dz As Double)
        Dim d = CadDrawing.Find(Of CadDrawing)(hDwg)
        If d Is Nothing Then Return
        For Each c In CadDrawing.Clipboard
            Dim e = c.Copy()
            e.Move(0, 0, 0, dx, dy)
            e.Layer = d.AddLayer(c.Layer.Name, c.Layer.Color)
            d.Add(e)
        Next
    End Sub

    Public Sub CadAddHatchPath(ByVal hDwg As Integer, ByVal hEnt As Integer)
        Dim d = CadDrawing.Find(Of CadDrawing)(hDwg)
        Dim e = CadDrawing.Find(Of CadEntity)(hEnt)
        If d IsNot Nothing AndAlso e IsNot Nothing Then d.HatchPaths.Add(e)
    End Sub

    Public Function CadAddHatch(ByVal hDwg As Integer, ByVal patFile As String, ByVal pattern As String, ByVal scale As Double, ByVal angle As Double) As Integer
        Dim d = CadDrawing.Find(Of CadDrawing)(hDwg)
        If d Is Nothing OrElse d.HatchPaths.Count = 0 Then Return 0
        ' In this stub patFile, pattern, scale and angle are ignored, and the area is always
        ' filled solid in the entity's colour, where the engine draws the named pattern at that
        ' scale and angle.
        Return d.AddHatch()
    End Function
End Module

''' <summary>A layer of a drawing; its handle is unique among all handles.</summary>
Friend NotInheritable Class CadLayer
    Public Handle As Integer
    Public Name As String
    Public Color As Integer
    Public Locked As Boolean
    Public Visible As Boolean = True
    Public Dwg As CadDrawing
End Class

''' <summary>
''' An entity. X/Y/Z hold its points: the two ends of a LINE, the centre of an ARC or CIRCLE, the
''' insertion point of a TEXT, the vertices of a POLYLINE or the boundary of a (solid) HATCH.
''' </summary>
Friend NotInheritable Class CadEntity
    Public Kind As String
    Public Handle As Integer
    Public Dwg As CadDrawing
    Public Layer As CadLayer
    ''' <summary>Colour index; 256 = the layer's colour.</summary>
    Public Color As Integer = 256
    Public X, Y, Z As List(Of Double)
    ''' <summary>Arcs run counter-clockwise from StartAngle to EndAngle (radians).</summary>
    Public Radius, StartAngle, EndAngle As Double
    Public Text As String, Style As String
    Public Height, WidthFactor, Rotation As Double
    ''' <summary>0 = text starts at its point, 1 = text is centred on it.</summary>
    Public Align As Integer
    Public Width As Double
    Public Dashed As Boolean
    Public Selected As Boolean

    Public Sub New(ByVal kind As String, ByVal xs As IEnumerable(Of Double), ByVal ys As IEnumerable(Of Double), ByVal zs As IEnumerable(Of Double))
        Me.Kind = kind
        X = xs.ToList()
        Y = ys.ToList()
        Z = zs.ToList()
    End Sub

    Public Sub SetArc(ByVal a0 As Double, ByVal a1 As Double)
        StartAngle = a0
        EndAngle = a1
        While EndAngle <= StartAngle
            EndAngle += 2 * Math.PI
        End While
    End Sub

    ''' <summary>A copy that belongs to no drawing yet.</summary>
    Public Function Copy() As CadEntity
        Dim c = DirectCast(MemberwiseClone(), CadEntity)
        c.X = New List(Of Double)(X)
        c.Y = New List(Of Double)(Y)
        c.Z = New List(Of Double)(Z)
        c.Handle = 0
        c.Dwg = Nothing
        c.Selected = False
        Return c
    End Function

    ''' <summary>Rotates by angle (radians) about (cx, cy), then shifts by (dx, dy).</summary>
    Public Sub Move(ByVal cx As Double, ByVal cy As Double, ByVal angle As Double, ByVal dx As Double, ByVal dy As Double)
        Dim c = Math.Cos(angle), s = Math.Sin(angle)
        For i = 0 To X.Count - 1
            Dim u = X(i) - cx, v = Y(i) - cy
            X(i) = cx + u * c - v * s + dx
            Y(i) = cy + u * s + v * c + dy
        Next
        StartAngle += angle
        EndAngle += angle
        Rotation += angle
    End Sub

    ''' <summary>The points that trace the entity (arcs and circles in short steps).</summary>
    Public Function Outline() As List(Of Double())
        Dim pts As New List(Of Double())
        If Kind = "ARC" OrElse Kind = "CIRCLE" Then
            Dim a0 = If(Kind = "ARC", StartAngle, 0), a1 = If(Kind = "ARC", EndAngle, 2 * Math.PI)
            Dim n = Math.Max(4, CInt(Math.Ceiling((a1 - a0) / (Math.PI / 36))))
            For k = 0 To n
                Dim a = a0 + (a1 - a0) * k / n
                pts.Add({X(0) + Radius * Math.Cos(a), Y(0) + Radius * Math.Sin(a)})
            Next
        Else
            For i = 0 To X.Count - 1
                pts.Add({X(i), Y(i)})
            Next
            If Kind = "TEXT" Then
                Dim w = Len(Text) * Height * 0.8 * If(WidthFactor > 0, WidthFactor, 1)
                pts.Add({X(0) + w * Math.Cos(Rotation), Y(0) + w * Math.Sin(Rotation)})
            End If
        End If
        Return pts
    End Function
End Class

''' <summary>A drawing, and the engine's global state: handles, vertex buffer, clipboard, menu.</summary>
Friend NotInheritable Class CadDrawing
    Private Shared ReadOnly Objects As New Dictionary(Of Integer, Object)
    Private Shared lastHandle As Integer
    Friend Shared ReadOnly Vertices As New List(Of Double())
    Friend Shared Clipboard As New List(Of CadEntity)
    Friend Shared ReadOnly Menu As New List(Of KeyValuePair(Of String, Integer))

    Public ReadOnly Handle As Integer
    Public ReadOnly Layers As New List(Of CadLayer)
    Public ReadOnly Entities As New List(Of CadEntity)
    Public ReadOnly HatchPaths As New List(Of CadEntity)
    Public ReadOnly Views As New List(Of CadView)
    Public CurLayer As CadLayer
    Public TextHeight As Double = 2.5
    Public TextWidth As Double = 1
    Public TextStyle As String = "Standard"
    Public Dashed As Boolean

    Public Sub New()
        Handle = NewHandle(Me)
        Clear()
    End Sub

    Friend Shared Function NewHandle(ByVal o As Object) As Integer
        lastHandle += 1
        Objects(lastHandle) = o
        Return lastHandle
    End Function

    Friend Shared Sub Forget(ByVal h As Integer)
        Objects.Remove(h)
    End Sub

    ''' <summary>The object of a handle, or Nothing for 0, an unknown handle or another kind.</summary>
    Friend Shared Function Find(Of T As Class)(ByVal h As Integer) As T
        Dim o As Object = Nothing
        If h <> 0 AndAlso Objects.TryGetValue(h, o) Then Return TryCast(o, T)
        Return Nothing
    End Function

    Friend Shared Function AddTo(ByVal hDwg As Integer, ByVal e As CadEntity) As Integer
        Dim d = Find(Of CadDrawing)(hDwg)
        Return If(d Is Nothing, 0, d.Add(e))
    End Function

    Friend Shared Function Vertex(ByVal hEnt As Integer, ByVal i As Integer, ByVal k As Integer) As Double
        Dim e = Find(Of CadEntity)(hEnt)
        If e Is Nothing OrElse e.Kind <> "POLYLINE" OrElse i < 0 OrElse i >= e.X.Count Then Return 0
        Return {e.X, e.Y, e.Z}(k)(i)
    End Function

    ''' <summary>Empties the drawing back to layer "0" alone.</summary>
    Public Sub Clear()
        For Each o In Entities.Select(Function(e) e.Handle).Concat(Layers.Select(Function(l) l.Handle))
            Objects.Remove(o)
        Next
        Entities.Clear()
        Layers.Clear()
        HatchPaths.Clear()
        CurLayer = AddLayer("0", 7)
        Refresh()
    End Sub

    Public Function Layer(ByVal name As String) As CadLayer
        Return Layers.FirstOrDefault(Function(l) String.Equals(l.Name, name, StringComparison.OrdinalIgnoreCase))
    End Function

    Public Function AddLayer(ByVal name As String, ByVal color As Integer) As CadLayer
        Dim l = Layer(name)
        If l Is Nothing Then
            l = New CadLayer With {.Name = name, .Color = color, .Dwg = Me}
            l.Handle = NewHandle(l)
            Layers.Add(l)
        End If
        Return l
    End Function

    ''' <summary>Adds the entity (on the current layer unless it has one) and gives its handle.</summary>
    Public Function Add(ByVal e As CadEntity) As Integer
        If e.Layer Is Nothing Then e.Layer = CurLayer
        e.Dashed = e.Dashed OrElse Dashed
        e.Dwg = Me
        e.Handle = NewHandle(e)
        Entities.Add(e)
        Return e.Handle
    End Function

    Public Sub Remove(ByVal e As CadEntity)
        Entities.Remove(e)
        Objects.Remove(e.Handle)
    End Sub

    Public Sub Refresh()
        For Each v In Views
            v.Invalidate()
        Next
    End Sub

    ''' <summary>A solid hatch whose boundary is the pending paths joined in turn, each turned to meet the last.</summary>
    Public Function AddHatch() As Integer
        Dim pts As New List(Of Double())
        For Each p In HatchPaths
            Dim q = p.Outline()
            If pts.Count > 0 AndAlso Gap(pts.Last(), q.Last()) < Gap(pts.Last(), q.First()) Then q.Reverse()
            pts.AddRange(q)
        Next
        HatchPaths.Clear()
        Return Add(New CadEntity("HATCH", pts.Select(Function(p) p(0)), pts.Select(Function(p) p(1)), pts.Select(Function(p) 0.0)))
    End Function

    Private Shared Function Gap(ByVal a As Double(), ByVal b As Double()) As Double
        Return Math.Abs(a(0) - b(0)) + Math.Abs(a(1) - b(1))
    End Function

    ''' <summary>{minX, minY, maxX, maxY} of the visible entities, or Nothing when there are none.</summary>
    Public Function Extents() As Double()
        Dim pts = Entities.Where(Function(e) e.Layer.Visible).SelectMany(Function(e) e.Outline()).ToList()
        If pts.Count = 0 Then Return Nothing
        Return {pts.Min(Function(p) p(0)), pts.Min(Function(p) p(1)), pts.Max(Function(p) p(0)), pts.Max(Function(p) p(1))}
    End Function

    ''' <summary>Paints the visible entities; map turns drawing coordinates into device points.</summary>
    Public Sub Paint(ByVal g As Graphics, ByVal map As Func(Of Double, Double, PointF), ByVal scale As Double)
        g.SmoothingMode = SmoothingMode.AntiAlias
        For Each e In Entities.Where(Function(x) x.Layer.Visible)
            Dim c = AciColor(If(e.Color = 256 OrElse e.Color = 0, e.Layer.Color, e.Color))
            Dim pts = e.Outline().Select(Function(p) map(p(0), p(1))).ToArray()
            Using pen As New Pen(c, CSng(Math.Max(1, e.Width * scale))), brush As New SolidBrush(c)
                If e.Dashed Then pen.DashStyle = DashStyle.DashDot
                Select Case e.Kind
                    Case "TEXT"
                        PaintText(g, e, pts(0), scale, brush)
                    Case "HATCH"
                        If pts.Length > 2 Then g.FillPolygon(brush, pts)
                    Case "POINT"
                        g.FillRectangle(brush, pts(0).X - 1.5F, pts(0).Y - 1.5F, 3, 3)
                    Case Else
                        If pts.Length > 1 Then g.DrawLines(pen, pts)
                End Select
            End Using
        Next
    End Sub

    Private Shared Sub PaintText(ByVal g As Graphics, ByVal e As CadEntity, ByVal p As PointF, ByVal scale As Double, ByVal brush As Brush)
        ' The text height is the height of capitals, about 0.73 of the font's em.
        Dim em = CSng(e.Height * scale / 0.73)
        If em < 2 OrElse em > 5000 OrElse e.Text = "" Then Return
        Using f As New Font("Tahoma", em, GraphicsUnit.Pixel)
            Dim state = g.Save()
            g.TranslateTransform(p.X, p.Y)
            g.RotateTransform(CSng(-e.Rotation * 180 / Math.PI))
            If e.WidthFactor > 0 Then g.ScaleTransform(CSng(e.WidthFactor), 1)
            Dim ascent = em * f.FontFamily.GetCellAscent(FontStyle.Regular) / f.FontFamily.GetEmHeight(FontStyle.Regular)
            Dim shift = If(e.Align = 1, g.MeasureString(e.Text, f).Width / 2, 0)
            g.DrawString(e.Text, f, brush, -shift, -ascent)
            g.Restore(state)
        End Using
    End Sub

    ''' <summary>A simple colour for an AutoCAD-style colour index (7 is black on the white page).</summary>
    Public Shared Function AciColor(ByVal i As Integer) As Color
        Select Case i
            Case 1 To 6
                Return {Color.Red, Color.Yellow, Color.Lime, Color.Cyan, Color.Blue, Color.Magenta}(i - 1)
            Case 8
                Return Color.Gray
            Case 9
                Return Color.Silver
            Case 10 To 249
                ' Hue in steps of 15 degrees; pairs of shades darken; odd indexes are paler.
                Dim h = (i \ 10 - 1) * 15 / 60.0, v = {1, 0.65, 0.5, 0.3, 0.15}((i Mod 10) \ 2), s = If(i Mod 2 = 1, 0.5, 1)
                Dim f = h - Math.Floor(h), lo = v * (1 - s), dn = v * (1 - s * f), up = v * (1 - s * (1 - f))
                Dim rgb = {({v, up, lo}), ({dn, v, lo}), ({lo, v, up}), ({lo, dn, v}), ({up, lo, v}), ({v, lo, dn})}(CInt(Math.Floor(h)) Mod 6)
                Return Color.FromArgb(CInt(rgb(0) * 255), CInt(rgb(1) * 255), CInt(rgb(2) * 255))
            Case 250 To 255
                Dim k = 51 + (i - 250) * 40
                Return Color.FromArgb(k, k, k)
            Case Else
                Return Color.Black
        End Select
    End Function

    Friend Shared Function AskFile(ByVal dlg As FileDialog) As String
        Using dlg
            dlg.Filter = "DXF drawing (*.dxf)|*.dxf|All files (*.*)|*.*"
            Return If(dlg.ShowDialog() = DialogResult.OK, dlg.FileName, "")
        End Using
    End Function

    ''' <summary>Writes the drawing as an ASCII DXF: layer table and entities (a hatch as its outline).</summary>
    Public Sub WriteDxf(ByVal path As String)
        Dim w As New StringWriter(CultureInfo.InvariantCulture)
        Dim put = Sub(code As Integer, value As Object) w.Write(code & vbCrLf & Convert.ToString(value, CultureInfo.InvariantCulture) & vbCrLf)
        put(0, "SECTION") : put(2, "HEADER") : put(9, "$ACADVER") : put(1, "AC1009") : put(0, "ENDSEC")
        put(0, "SECTION") : put(2, "TABLES") : put(0, "TABLE") : put(2, "LAYER") : put(70, Layers.Count)
        For Each l In Layers
            put(0, "LAYER") : put(2, l.Name) : put(70, If(l.Locked, 4, 0)) : put(62, If(l.Visible, l.Color, -l.Color)) : put(6, "CONTINUOUS")
        Next
        put(0, "ENDTAB") : put(0, "ENDSEC") : put(0, "SECTION") : put(2, "ENTITIES")
        For Each e In Entities
            put(0, If(e.Kind = "HATCH", "POLYLINE", e.Kind)) : put(8, e.Layer.Name) : put(62, e.Color)
            Select Case e.Kind
                Case "LINE"
                    put(10, e.X(0)) : put(20, e.Y(0)) : put(30, e.Z(0)) : put(11, e.X(1)) : put(21, e.Y(1)) : put(31, e.Z(1))
                Case "POLYLINE", "HATCH"
                    put(66, 1) : put(10, 0) : put(20, 0) : put(30, 0) : put(70, If(e.Kind = "HATCH", 1, 0)) : put(40, e.Width) : put(41, e.Width)
                    For i = 0 To e.X.Count - 1
                        put(0, "VERTEX") : put(8, e.Layer.Name) : put(10, e.X(i)) : put(20, e.Y(i)) : put(30, e.Z(i))
                    Next
                    put(0, "SEQEND") : put(8, e.Layer.Name)
                Case Else
                    put(10, e.X(0)) : put(20, e.Y(0)) : put(30, e.Z(0))
                    If e.Kind = "ARC" OrElse e.Kind = "CIRCLE" Then put(40, e.Radius)
                    If e.Kind = "ARC" Then put(50, e.StartAngle * 180 / Math.PI) : put(51, e.EndAngle * 180 / Math.PI)
                    If e.Kind = "TEXT" Then
                        put(40, e.Height) : put(1, e.Text) : put(50, e.Rotation * 180 / Math.PI) : put(41, e.WidthFactor)
                        If e.Align = 1 Then put(72, 1) : put(11, e.X(0)) : put(21, e.Y(0)) : put(31, e.Z(0))
                    End If
            End Select
        Next
        put(0, "ENDSEC") : put(0, "EOF")
        File.WriteAllText(path, w.ToString(), New System.Text.UTF8Encoding(False))
    End Sub

    ''' <summary>
    ''' Adds the layers and entities of a DXF file (LINE, ARC, CIRCLE, POINT, TEXT, POLYLINE, LWPOLYLINE),
    ''' after emptying the drawing when replace is set. False, with the drawing kept, for a file that isn't DXF.
    ''' </summary>
    Public Function ReadDxf(ByVal path As String, ByVal replace As Boolean) As Boolean
        Dim lines = File.ReadAllLines(path)
        Dim pairs As New List(Of KeyValuePair(Of Integer, String))
        For i = 0 To lines.Length - 2 Step 2
            Dim code As Integer
            If Not Integer.TryParse(lines(i).Trim(), code) Then Return False
            pairs.Add(New KeyValuePair(Of Integer, String)(code, If(code = 1, lines(i + 1), lines(i + 1).Trim())))
        Next
        If replace Then Clear()
        Dim section = "", poly As CadEntity = Nothing, k = 0
        While k < pairs.Count
            ' An object runs from its code-0 pair to the next one.
            Dim kind = pairs(k).Value, g As New List(Of KeyValuePair(Of Integer, String))
            k += 1
            While k < pairs.Count AndAlso pairs(k).Key <> 0
                g.Add(pairs(k))
                k += 1
            End While
            Dim all = Function(code As Integer) g.Where(Function(p) p.Key = code).Select(Function(p) Double.Parse(p.Value, CultureInfo.InvariantCulture)).ToList()
            Dim num = Function(code As Integer, def As Double) If(all(code).Count > 0, all(code)(0), def)
            Dim str = Function(code As Integer) g.Where(Function(p) p.Key = code).Select(Function(p) p.Value).FirstOrDefault()
            Dim e As CadEntity = Nothing
            If kind = "SECTION" Then section = str(2)
            If kind = "LAYER" Then
                Dim l = AddLayer(str(2), CInt(Math.Abs(num(62, 7))))
                l.Visible = num(62, 7) >= 0
                l.Locked = (CInt(num(70, 0)) And 4) <> 0
            End If
            If section <> "ENTITIES" Then Continue While
            Select Case kind
                Case "LINE"
                    e = New CadEntity(kind, {num(10, 0), num(11, 0)}, {num(20, 0), num(21, 0)}, {num(30, 0), num(31, 0)})
                Case "ARC", "CIRCLE", "POINT", "TEXT"
                    e = New CadEntity(kind, {num(10, 0)}, {num(20, 0)}, {num(30, 0)}) With {.Radius = num(40, 0), .Text = str(1), .Height = num(40, 0), .WidthFactor = num(41, 1), .Rotation = num(50, 0) * Math.PI / 180}
                    If kind = "ARC" Then e.SetArc(num(50, 0) * Math.PI / 180, num(51, 0) * Math.PI / 180) : e.Rotation = 0
                    If kind = "TEXT" AndAlso num(72, 0) = 1 Then e.Align = 1 : e.X(0) = num(11, e.X(0)) : e.Y(0) = num(21, e.Y(0))
                Case "LWPOLYLINE"
                    e = New CadEntity("POLYLINE", all(10), all(20), all(10).Select(Function(x) num(38, 0))) With {.Width = num(43, 0)}
                Case "POLYLINE"
                    poly = New CadEntity(kind, {}, {}, {}) With {.Width = num(40, 0), .Color = CInt(num(62, 256)), .Layer = AddLayer(If(str(8), "0"), 7)}
                Case "VERTEX"
                    If poly IsNot Nothing Then poly.X.Add(num(10, 0)) : poly.Y.Add(num(20, 0)) : poly.Z.Add(num(30, 0))
                Case "SEQEND"
                    If poly IsNot Nothing Then Add(poly)
                    poly = Nothing
            End Select
            If e IsNot Nothing Then
                e.Color = CInt(num(62, 256))
                e.Layer = AddLayer(If(str(8), "0"), 7)
                Add(e)
            End If
        End While
        Return True
    End Function
End Class

''' <summary>
''' The view window that CadWndCreate puts into a draw form: it paints the drawing, zooms, shows
''' the right-click menu, takes the points of the interactive commands and prints.
''' </summary>
Friend NotInheritable Class CadView
    Inherits Control

    Public ReadOnly Id As Integer
    Public ReadOnly Dwg As CadDrawing
    ''' <summary>The drawing point shown at the middle of the window, and pixels per drawing unit.</summary>
    Public Cx, Cy As Double
    Public Zoom As Double = 1
    Private ReadOnly previous As New Stack(Of Double())
    ''' <summary>The interactive command under way (106, 111, 201, 205, 209 or 952) and its clicked points.</summary>
    Private command As Integer
    Private ReadOnly picks As New List(Of Double())
    Private ReadOnly menu As New ContextMenuStrip()

    Public Sub New(ByVal d As CadDrawing)
        Dwg = d
        Id = CadDrawing.NewHandle(Me)
        d.Views.Add(Me)
        BackColor = Color.White
        DoubleBuffered = True
        ResizeRedraw = True
    End Sub

    Public Function ToScreen(ByVal x As Double, ByVal y As Double) As PointF
        Return New PointF(CSng(Clip(Width / 2 + (x - Cx) * Zoom)), CSng(Clip(Height / 2 - (y - Cy) * Zoom)))
    End Function

    Private Shared Function Clip(ByVal v As Double) As Double
        Return Math.Max(-100000.0, Math.Min(100000.0, v))
    End Function

    Public Function ToDrawing(ByVal p As Point) As Double()
        Return {Cx + (p.X - Width / 2) / Zoom, Cy - (p.Y - Height / 2) / Zoom, 0}
    End Function

    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        Dwg.Paint(e.Graphics, AddressOf ToScreen, Zoom)
        If picks.Count > 1 AndAlso command = 209 Then e.Graphics.DrawLines(Pens.Gray, picks.Select(Function(p) ToScreen(p(0), p(1))).ToArray())
    End Sub

    Public Sub Execute(ByVal cmd As Integer)
        Select Case cmd
            Case 102
                Fit()
            Case 103
                SetView(Cx, Cy, Zoom * 2)
            Case 104
                SetView(Cx, Cy, Zoom / 2)
            Case 105
                If previous.Count > 0 Then
                    Dim v = previous.Pop()
                    Cx = v(0) : Cy = v(1) : Zoom = v(2)
                    Invalidate()
                End If
            Case 106, 111, 201, 205, 209, 952
                command = cmd
                picks.Clear()
                Cursor = Cursors.Cross
                Focus()
            Case 252
                Dim name = CadDrawing.AskFile(New OpenFileDialog())
                If name <> "" AndAlso Dwg.ReadDxf(name, False) Then Dwg.Refresh()
            Case 901
                Using doc = NewDocument(), dlg As New PrintDialog With {.Document = doc}
                    If dlg.ShowDialog() = DialogResult.OK Then doc.Print()
                End Using
            Case 903
                Using doc = NewDocument(), dlg As New PrintPreviewDialog With {.Document = doc}
                    dlg.ShowDialog()
                End Using
            Case 914
                Focus()
        End Select
    End Sub

    Private Sub SetView(ByVal x As Double, ByVal y As Double, ByVal z As Double)
        previous.Push({Cx, Cy, Zoom})
        Cx = x : Cy = y : Zoom = z
        Invalidate()
    End Sub

    ''' <summary>Zooms to the drawing's extents.</summary>
    Public Sub Fit()
        Dim b = Dwg.Extents()
        If b Is Nothing OrElse Width < 1 OrElse Height < 1 Then Return
        Dim z = 0.95 * Math.Min(Width / Math.Max(b(2) - b(0), 0.000001), Height / Math.Max(b(3) - b(1), 0.000001))
        SetView((b(0) + b(2)) / 2, (b(1) + b(3)) / 2, If(b(2) > b(0) OrElse b(3) > b(1), z, Zoom))
    End Sub

    Protected Overrides Sub OnMouseDown(ByVal e As MouseEventArgs)
        MyBase.OnMouseDown(e)
        Dim p = ToDrawing(e.Location)
        If e.Button = MouseButtons.Left AndAlso command <> 0 Then
            picks.Add(p)
            Dim n = picks.Count
            If command = 201 Then Dwg.Add(New CadEntity("POINT", {p(0)}, {p(1)}, {0.0}))
            If command = 205 AndAlso n > 1 Then Dwg.Add(New CadEntity("LINE", {picks(n - 2)(0), p(0)}, {picks(n - 2)(1), p(1)}, {0.0, 0.0}))
            ' Zoom Window fits the view to the two clicks' rectangle; Pan moves the first click's point to the second.
            If command = 106 AndAlso n = 2 Then EndCommand() : SetView((picks(0)(0) + p(0)) / 2, (picks(0)(1) + p(1)) / 2, Math.Min(Width / Math.Max(Math.Abs(p(0) - picks(0)(0)), 0.000001), Height / Math.Max(Math.Abs(p(1) - picks(0)(1)), 0.000001)))
            If command = 111 AndAlso n = 2 Then EndCommand() : SetView(Cx + picks(0)(0) - p(0), Cy + picks(0)(1) - p(1), Zoom)
            If command = 952 AndAlso n = 2 Then
                EndCommand()
                MsgBox("Distance = " & Math.Sqrt((picks(1)(0) - picks(0)(0)) ^ 2 + (picks(1)(1) - picks(0)(1)) ^ 2).ToString("0.###"))
            End If
            Dwg.Refresh()
        ElseIf e.Button = MouseButtons.Right AndAlso command <> 0 Then
            If command = 209 AndAlso picks.Count > 1 Then Dwg.Add(New CadEntity("POLYLINE", picks.Select(Function(q) q(0)), picks.Select(Function(q) q(1)), picks.Select(Function(q) 0.0)))
            EndCommand()
            Dwg.Refresh()
        ElseIf e.Button = MouseButtons.Right Then
            menu.Items.Clear()
            For Each item In CadDrawing.Menu
                Dim cmd = item.Value
                If item.Key = "-" Then menu.Items.Add(New ToolStripSeparator()) Else menu.Items.Add(item.Key, Nothing, Sub() Execute(cmd))
            Next
            If menu.Items.Count > 0 Then menu.Show(Me, e.Location)
        End If
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Dwg.Views.Remove(Me)
        MyBase.Dispose(disposing)
    End Sub

    Private Sub EndCommand()
        command = 0
        Cursor = Cursors.Default
    End Sub

    ''' <summary>A document that prints what the window shows, scaled to the page margins.</summary>
    Private Function NewDocument() As Printing.PrintDocument
        Dim doc As New Printing.PrintDocument()
        AddHandler doc.PrintPage,
            Sub(o, e)
                Dim m = e.MarginBounds
                Dim f = Math.Min(m.Width / Math.Max(Width, 1), m.Height / Math.Max(Height, 1))
                Dim left = m.Left + (m.Width - Width * f) / 2, top = m.Top + (m.Height - Height * f) / 2
                e.Graphics.SetClip(New RectangleF(CSng(left), CSng(top), CSng(Width * f), CSng(Height * f)))
                Dwg.Paint(e.Graphics, Function(x, y) New PointF(CSng(left + ToScreen(x, y).X * f), CSng(top + ToScreen(x, y).Y * f)), Zoom * f)
            End Sub
        Return doc
    End Function

    ''' <summary>The last-drawn entity whose outline box holds the point (3 pixels of slack).</summary>
    Public Function EntityAt(ByVal p As Point) As CadEntity
        For i = Dwg.Entities.Count - 1 To 0 Step -1
            Dim e = Dwg.Entities(i)
            Dim pts = e.Outline().Select(Function(q) ToScreen(q(0), q(1))).ToList()
            If pts.Count > 0 AndAlso e.Layer.Visible AndAlso p.X >= pts.Min(Function(q) q.X) - 3 AndAlso p.X <= pts.Max(Function(q) q.X) + 3 AndAlso
               p.Y >= pts.Min(Function(q) q.Y) - 3 AndAlso p.Y <= pts.Max(Function(q) q.Y) + 3 Then Return e
        Next
        Return Nothing
    End Function
End Class
