''' <summary>
''' Shows one station's cross-section as a CAD drawing in a child window of the main MDI form,
''' placed just under the section form and driven by its station list. Load creates a drawing handle
''' and a vector window inside this form, fills a three-entry zoom menu and sizes the window, and
''' the close handlers free both handles. Choosing a station in stname keeps stch and
''' section.listname on the same index, fills the text boxes from section.DG2, rebuilds the drawing
''' with Surf_Left, Surf_Right and kind, then runs command 102. The toolbar steps through stations
''' and shows or hides the "khatch" layer.
''' </summary>
Public Class draw3

    ''' <summary>
    ''' Both handles are set in Load and released in FormClosed; every CAD call in this form takes
    ''' one or both of them.
    ''' </summary>
    Public hDwg As Integer
    Public hVecWnd As Integer

    Public Sub New()
        InitializeComponent()
        Me.MdiParent = My.Forms.main
        My.Forms.main.Show()
    End Sub

    Private Sub draw3_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        section.CheckBox1.Checked = False
    End Sub

    Private Sub draw3_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' The window was created on hDwg, so it is deleted before the drawing, reversing the order
        ' of creation.
        CadApi2.CadWndDelete(hVecWnd)
        CadApi.CadDelete(hDwg)
    End Sub

    Private Sub draw3_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.GotFocus
        On Error Resume Next
        CadApi.CadExecute(hDwg, hVecWnd, 914)
    End Sub

    Private Sub draw3_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The form takes the section form's width and is 300 pixels high, placed directly below
        ' it.
        Me.Width = section.Width
        Me.Height = 300
        Me.Top = section.Top + section.Height
        Me.Left = section.Left

        'dll Cad functions
        CadApi.CadRegistration(1950125322)
        hDwg = CadApi.CadCreate
        hVecWnd = CadApi2.CadWndCreate(hDwg, Me.Handle.ToInt32, 3, 0, 0, Me.Width - 15, Me.Height - 35)
        CadApi2.CadAccelSetDefault()
        CadApi.CadSetShowCross(1)
        CadApi.CadSetCrossSize(5)
        CadApi.CadSetShowSysCursor(0)
        ' Menu 3 is cleared before the adds, so it ends with just these three entries, and each
        ' entry's number is the command it runs.
        CadApi2.CadMenuClear(3)
        CadApi2.CadMenuAdd(3, "Zoom Extents", 102)
        CadApi2.CadMenuAdd(3, "Zoom Window", 106)
        CadApi2.CadMenuAdd(3, "Zoom Previous", 105)
        CadApi.CadExecute(hDwg, hVecWnd, 914)


        Dim Width_, Height_ As Single
        Width_ = Me.Width
        Height_ = Me.Height
        ' For an 800 by 300 form the window sits at (0, 25) and is 785 by 240 (300 - 35 - 25),
        ' leaving a 25-pixel strip at the top.
        CadApi2.CadWndResize(hVecWnd, 0, 25, CInt(Width_ - 15), CInt(Height_ - 35 - 25))


    End Sub

    Private Sub draw3_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseMove

    End Sub

    Private Sub draw3_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        Dim Width_, Height_ As Single
        Width_ = Me.Width
        Height_ = Me.Height
        CadApi2.CadWndResize(hVecWnd, 0, 25, CInt(Width_ - 15), CInt(Height_ - 35 - 25))

    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        On Error Resume Next
        ' On Error Resume Next swallows the error raised when stepping past the last station, so
        ' the button does nothing there.
        stname.SelectedIndex = stname.SelectedIndex + 1
    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        ' Index 0 is left alone, so Previous stops at the first station.
        If stname.SelectedIndex = 0 Then
        Else
            stname.SelectedIndex = stname.SelectedIndex - 1
        End If
    End Sub

    Private Sub stname_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles stname.SelectedIndexChanged

        ' stch's own handler sets stname back to this same index, which leaves stname unchanged
        ' and so raises no further event.
        stch.SelectedIndex = stname.SelectedIndex
        ' Through listname, whose handler saves the shown station before it moves comboname.
        section.listname.SelectedIndex = stname.SelectedIndex
        ' Val turns a blank or non-numeric cell into 0, and "12abc" gives 12.
        stground.Text = Val(section.DG2.Rows(stname.SelectedIndex).Cells(2).Value)
        stproject.Text = Val(section.DG2.Rows(stname.SelectedIndex).Cells(3).Value)
        sttype.Text = section.tType.Text

        ' Each selection starts an empty drawing, with layer "0" locked, before anything is drawn.
        CadApi.CadFileNew(hDwg, hVecWnd)
        CadApi.CadLayerPutLock(CadApi.CadGetLayerByName(hDwg, "0"), True)
        CadApi2.CadRegen(hDwg)

        ' CStr turns an empty cell into "", so both cells of DG1's first row must be filled;
        ' otherwise only the empty drawing is zoomed.
        If CStr(section.DG1.Rows(0).Cells(0).Value) <> "" And CStr(section.DG1.Rows(0).Cells(1).Value) <> "" Then
            Surf_Left()
            Surf_Right()
            kind()
        End If
        ' 102 is the number given to the "Zoom Extents" menu entry in Load.
        CadApi.CadExecute(hDwg, hVecWnd, 102)

    End Sub

    Private Sub stch_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles stch.SelectedIndexChanged
        stname.SelectedIndex = stch.SelectedIndex
    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        CadApi.CadExecute(hDwg, hVecWnd, 952)

    End Sub

    Private Sub ToolColor_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolColor.Click
        On Error Resume Next
        ' The check state is toggled in code, and the layer visibility follows it (1 shown, 0
        ' hidden), with a regen after each change.
        If ToolColor.Checked = False Then
            ToolColor.Checked = True
            CadApi.CadLayerPutVisible(CadApi.CadGetLayerByName(hDwg, "khatch"), 1)
            CadApi2.CadRegen(hDwg)
        Else
            ToolColor.Checked = False
            CadApi.CadLayerPutVisible(CadApi.CadGetLayerByName(hDwg, "khatch"), 0)
            CadApi2.CadRegen(hDwg)
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub Button1_Click_1(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub stname_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles stname.Click

    End Sub
End Class
