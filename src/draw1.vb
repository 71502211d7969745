''' <summary>
''' A form that hosts a drawing created through the Cad API: Load creates the drawing and a viewer
''' window inside the form, and Resize keeps that window sized to the form. Load and FormClosed turn
''' a shared set of toolbar and menu items on the main form on and off together. When the form is
''' closing, the vertices of the first entity on layer "PL_Kh" are copied into the grid of the
''' Horizontal or projectelev form, chosen by the TDh and TDp labels. Both handles stay valid from
''' Load until FormClosed releases them.
''' </summary>
Public Class draw1
    ''' <summary>
    ''' Drawing handle from CadCreate in Load, used by every Cad call here and released in
    ''' FormClosed.
    ''' </summary>
    Public hDwg As Integer
    ''' <summary>
    ''' Viewer window handle tied to hDwg, used for drawing, resizing and commands until FormClosed
    ''' deletes it.
    ''' </summary>
    Public hVecWnd As Integer

    Public Sub New()
        InitializeComponent()
        ' Attaching to the main form as an MDI child means showing main here too.
        Me.MdiParent = My.Forms.main
        My.Forms.main.Show()
    End Sub

    Private Sub draw1_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Undoes the toolbar and menu enabling done in Load, so actions that need an open drawing
        ' are disabled once it is gone.
        Me.WindowState = FormWindowState.Normal
        main.SaveToolStripButton.Enabled = False
        main.ToolStripButton4.Enabled = False
        main.ToolStripButton5.Enabled = False
        main.ToolStripButton6.Enabled = False
        main.PrintPreviewToolStripButton.Enabled = False
        main.PrintToolStripButton.Enabled = False
        main.HelpToolStripButton.Enabled = False
        main.PrintToolStripMenuItem.Enabled = False
        main.PrintPreviewToolStripMenuItem.Enabled = False
        main.UndoToolStripMenuItem.Enabled = False
        main.RedoToolStripMenuItem.Enabled = False
        main.ToolStripButton21.Enabled = False
        main.ToolStripButton18.Enabled = False
        main.ToolStripButton16.Enabled = False
        main.ToolStripButton20.Enabled = False
        main.ToolStripButton17.Enabled = False
        main.ToolStripButton19.Enabled = False
        main.ToolStripButton15.Enabled = False
        ' Releases the drawing window and drawing created in Load.
        CadWndDelete(hVecWnd)
        CadDelete(hDwg)
    End Sub

    Private Sub draw1_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Resets the main form's coordinate readouts, since the cursor that fed them is going
        ' away.
        main.tx.Text = "x=     "
        main.ty.Text = "y=     "

        ' A value of "1" in TDh means the polyline is sent to the Horizontal form.
        If TDh.Text = "1" Then
            Horizontal.Top = 0
            Horizontal.Left = 0
            Dim KML_Layer As Integer
            Dim KML_Entity As Integer
            Dim KML_Vert As Integer
            Dim KML_XKh As Integer
            Dim KML_YKh As Integer
            Dim KML_ZKh As Integer
            KML_Entity = 0

            ' From here any runtime error is skipped, so a missing layer, entity or grid row
            ' leaves the grid partly filled instead of stopping the close.
            On Error Resume Next

            '-----------------------------------------------------------------------------
            KML_Layer = (CadGetLayerByName(hDwg, "PL_Kh"))
            ' Only the first entity on the layer is read, and it is treated as a polyline.
            KML_Entity = CadLayerGetFirstEntity(KML_Layer)
            KML_Vert = CadPlineGetNumVers(KML_Entity)
            For i As Integer = 0 To (KML_Vert - 1) Step 1
                KML_XKh = CadPlineGetX(KML_Entity, i)
                KML_YKh = CadPlineGetY(KML_Entity, i)
                KML_ZKh = CadPlineGetZ(KML_Entity, i)
                ' When LblN is 0, one grid row is added per vertex, and vertex i goes to row i;
                ' otherwise the rows already there are overwritten from index 0.
                If Val(Horizontal.LblN.Text) = 0 Then
                    Horizontal.DG1.Rows.Add()
                End If
                Horizontal.DG1.Item(1, i).Value = KML_XKh
                Horizontal.DG1.Item(2, i).Value = KML_YKh
            Next
            ' Adds a row and then lowers RowCount by one, so the row count ends where it was
            ' before.
            If Val(Horizontal.LblN.Text) = 0 Then
                Horizontal.DG1.Rows.Add()
                Horizontal.DG1.RowCount = Horizontal.DG1.RowCount - 1
            End If
            '-----------------------------------------------------------------------------
            Horizontal.Delta_calc()
            ' Sets layer "0" as current again after working with "PL_Kh".
            CadSetCurLayer(hDwg, CadGetLayerByName(hDwg, "0"))

        End If

        ' A value of "1" in TDp means the same polyline is sent to projectelev, with X in column 0
        ' and Y in column 1.
        If TDp.Text = "1" Then
            projectelev.Top = 0
            projectelev.Left = 0
            Dim KML_Layer As Integer
            Dim KML_Entity As Integer
            Dim KML_Vert As Integer
            Dim KML_XKh As Integer
            Dim KML_YKh As Integer
            Dim KML_ZKh As Integer
            KML_Entity = 0
            On Error Resume Next
            '-----------------------------------------------------------------------------
            KML_Layer = (CadGetLayerByName(hDwg, "PL_Kh"))
            KML_Entity = CadLayerGetFirstEntity(KML_Layer)
            KML_Vert = CadPlineGetNumVers(KML_Entity)

            For i As Integer = 0 To (KML_Vert - 1) Step 1
                KML_XKh = CadPlineGetX(KML_Entity, i)
                KML_YKh = CadPlineGetY(KML_Entity, i)
                KML_ZKh = CadPlineGetZ(KML_Entity, i)
                If Val(projectelev.LblN.Text) = 0 Then
                    projectelev.DG1.Rows.Add()
                End If
                projectelev.DG1.Item(0, i).Value = KML_XKh
                ' Y is divided by 10 before it is stored, so a vertex Y of 253 shows as 25.3.
                projectelev.DG1.Item(1, i).Value = KML_YKh / 10
            Next
            If Val(projectelev.LblN.Text) = 0 Then
                projectelev.DG1.Rows.Add()
                projectelev.DG1.RowCount = projectelev.DG1.RowCount - 1
            End If

            CadSetCurLayer(hDwg, CadGetLayerByName(hDwg, "0"))


            '-----------------------------------------------------------------------------
        End If


    End Sub

    Private Sub draw1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.GotFocus
        ' Errors are skipped, so a focus event with no valid handles does nothing.
        On Error Resume Next
        CadExecute(hDwg, hVecWnd, 914)
    End Sub

    Sub draw1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        CadRegistration(1950125322)
        hDwg = CadCreate()
        ' The viewer is a child of this form and is sized 15 pixels narrower and 35 shorter, so a
        ' 400x430 form gets a 385x395 view; Resize uses the same offsets.
        hVecWnd = CadWndCreate(hDwg, Me.Handle.ToInt32, 3, 0, 0, Me.Width - 15, Me.Height - 35)
        CadAccelSetDefault()
        CadSetShowCross(1)
        CadSetCrossSize(5)
        CadSetShowSysCursor(0)
        '::::::::Making Zoom menu on screen 
        CadMenuClear(3)
        CadMenuAdd(3, "Zoom Extents", 102)
        CadMenuAdd(3, "Zoom Window", 106)
        CadMenuAdd(3, "Zoom Previous", 105)
        '::::::::************************************
        CadExecute(hDwg, hVecWnd, 914)

        ' These are the same items FormClosed disables, so an open drawing form has them enabled.
        main.SaveToolStripButton.Enabled = True
        main.ToolStripButton4.Enabled = True
        main.ToolStripButton5.Enabled = True
        main.ToolStripButton6.Enabled = True
        main.PrintPreviewToolStripButton.Enabled = True
        main.PrintToolStripButton.Enabled = True
        main.HelpToolStripButton.Enabled = True
        main.PrintToolStripMenuItem.Enabled = True
        main.PrintPreviewToolStripMenuItem.Enabled = True
        main.UndoToolStripMenuItem.Enabled = True
        main.RedoToolStripMenuItem.Enabled = True
        main.ToolStripButton21.Enabled = True
        main.ToolStripButton18.Enabled = True
        main.ToolStripButton16.Enabled = True
        main.ToolStripButton20.Enabled = True
        main.ToolStripButton17.Enabled = True
        main.ToolStripButton19.Enabled = True
        main.ToolStripButton15.Enabled = True


        CadExecute(hDwg, hVecWnd, 914)

    End Sub

    Private Sub draw1_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize

        ' Uses the same 15 and 35 offsets as Load so the viewer follows the form size.
        Dim W, H As Single
        W = Me.Width
        H = Me.Height
        CadWndResize(hVecWnd, 0, 0, W - 15, H - 35)
    End Sub


End Class
