' Stand-in for the MSFlexGrid ActiveX grid (AxMSFlexGridLib.AxMSFlexGrid), which is a Windows
' COM control and can't be had here. A plain grid control with the members the program calls:
' cells addressed through Row/Col/Text, fixed header rows and columns, AddItem, Clear, and the
' ClickEvent/MouseDownEvent events raised by a click on a cell.
Namespace Global.AxMSFlexGridLib

    Public Class DMSFlexGridEvents_MouseDownEvent
        Public button As Short
        Public shift As Short
        Public x As Single
        Public y As Single
        Public Sub New(ByVal button As Short, ByVal shift As Short, ByVal x As Single, ByVal y As Single)
            Me.button = button
            Me.shift = shift
            Me.x = x
            Me.y = y
        End Sub
    End Class

    Public Class AxMSFlexGrid
        Inherits System.Windows.Forms.Control
        Implements System.ComponentModel.ISupportInitialize

        Private Const CellWidth As Integer = 80
        Private Const CellHeight As Integer = 18
        Private cells As New List(Of List(Of String))
        Private colCount As Integer = 2
        Private currentRow As Integer
        Private currentCol As Integer

        Public Property FixedRows As Integer = 1
        Public Property FixedCols As Integer = 1
        Public Property OcxState As System.Windows.Forms.AxHost.State

        Public Event ClickEvent As EventHandler
        Public Event MouseDownEvent(ByVal sender As Object, ByVal e As DMSFlexGridEvents_MouseDownEvent)

        Public Sub New()
            SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.UserPaint, True)
            BackColor = System.Drawing.Color.White
            Rows = 2
        End Sub

        Public Property Rows As Integer
            Get
                Return cells.Count
            End Get
            Set(ByVal value As Integer)
                While cells.Count > value
                    cells.RemoveAt(cells.Count - 1)
                End While
                While cells.Count < value
                    cells.Add(NewRow())
                End While
                Invalidate()
            End Set
        End Property

        Public Property Cols As Integer
            Get
                Return colCount
            End Get
            Set(ByVal value As Integer)
                colCount = value
                For Each r As List(Of String) In cells
                    While r.Count > value
                        r.RemoveAt(r.Count - 1)
                    End While
                    While r.Count < value
                        r.Add("")
                    End While
                Next
                Invalidate()
            End Set
        End Property

        Public Property Row As Integer
            Get
                Return currentRow
            End Get
            Set(ByVal value As Integer)
                ' Row and Col take any value in this stub, even one outside 0 to Rows - 1 or Cols
                ' - 1, and Text then reads "" and drops writes; the ActiveX grid instead raises an
                ' invalid row or column error when such a value is set.
                currentRow = value
            End Set
        End Property

        Public Property Col As Integer
            Get
                Return currentCol
            End Get
            Set(ByVal value As Integer)
                currentCol = value
            End Set
        End Property

        ''' <summary>The text of the cell at Row/Col.</summary>
        Public Overrides Property Text As String
            Get
                If currentRow < 0 OrElse currentRow >= cells.Count OrElse currentCol < 0 OrElse currentCol >= colCount Then Return ""
                Return cells(currentRow)(currentCol)
            End Get
            Set(ByVal value As String)
                If currentRow < 0 OrElse currentRow >= cells.Count OrElse currentCol < 0 OrElse currentCol >= colCount Then Exit Property
                cells(currentRow)(currentCol) = If(value, "")
                Invalidate()
            End Set
        End Property

        ''' <summary>The text of the selected cell.</summary>
        Public ReadOnly Property Clip As String
            Get
                ' In this stub Clip is read-only and gives only the current cell's text; the
                ' ActiveX grid's Clip can be read and written and holds the whole selected range,
                ' with cells split by tabs and rows by carriage returns.
                Return Text
            End Get
        End Property

        ''' <summary>Appends a row; tabs in the item separate its cells.</summary>
        Public Sub AddItem(ByVal item As String)
            Dim r As List(Of String) = NewRow()
            Dim parts() As String = item.Split(ControlChars.Tab)
            For c As Integer = 0 To Math.Min(parts.Length, colCount) - 1
                r(c) = parts(c)
            Next
            cells.Add(r)
            Invalidate()
        End Sub

        ''' <summary>Empties every cell; the grid keeps its size.</summary>
        Public Sub Clear()
            For Each r As List(Of String) In cells
                For c As Integer = 0 To r.Count - 1
                    r(c) = ""
                Next
            Next
            Invalidate()
        End Sub

        Private Function NewRow() As List(Of String)
            Dim r As New List(Of String)
            For c As Integer = 1 To colCount
                r.Add("")
            Next
            Return r
        End Function

        ''' <summary>
        ''' Cells are drawn at a fixed size from the top left, with no scroll bars, so rows and
        ''' columns past the control's edge can't be seen or clicked in this stub; the ActiveX grid
        ''' scrolls to them.
        ''' </summary>
        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            Dim g As System.Drawing.Graphics = e.Graphics
            For r As Integer = 0 To cells.Count - 1
                For c As Integer = 0 To colCount - 1
                    Dim box As New System.Drawing.Rectangle(c * CellWidth, r * CellHeight, CellWidth, CellHeight)
                    If r < FixedRows OrElse c < FixedCols Then
                        g.FillRectangle(System.Drawing.SystemBrushes.Control, box)
                    ElseIf r = currentRow AndAlso c = currentCol Then
                        g.FillRectangle(System.Drawing.SystemBrushes.Highlight, box)
                    End If
                    g.DrawRectangle(System.Drawing.Pens.Gray, box)
                    g.DrawString(cells(r)(c), Font, System.Drawing.Brushes.Black, box)
                Next
            Next
        End Sub

        Protected Overrides Sub OnMouseDown(ByVal e As MouseEventArgs)
            MyBase.OnMouseDown(e)
            Dim button As Short = If(e.Button = MouseButtons.Right, 2S, If(e.Button = MouseButtons.Middle, 4S, 1S))
            RaiseEvent MouseDownEvent(Me, New DMSFlexGridEvents_MouseDownEvent(button, CShort(ModifierKeys >> 16), e.X, e.Y))
        End Sub

        Protected Overrides Sub OnMouseClick(ByVal e As MouseEventArgs)
            MyBase.OnMouseClick(e)
            Dim r As Integer = e.Y \ CellHeight
            Dim c As Integer = e.X \ CellWidth
            If r < cells.Count AndAlso c < colCount Then
                currentRow = r
                currentCol = c
                Invalidate()
            End If
            RaiseEvent ClickEvent(Me, EventArgs.Empty)
        End Sub

        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
        End Sub
    End Class
End Namespace
