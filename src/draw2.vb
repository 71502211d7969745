''' <summary>
''' A second form that hosts a drawing created through the Cad API. Load fixes the form at 400x430
''' and creates the drawing and its viewer, and Button1 saves the drawing. FormClosed frees both
''' handles, which stay valid from Load until then.
''' </summary>
Public Class draw2
    Public hDwg As Integer
    Public hVecWnd As Integer

    Public Sub New()
        InitializeComponent()
        Me.MdiParent = My.Forms.main
        My.Forms.main.Show()
    End Sub

    Private Sub draw2_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        CadWndDelete(hVecWnd)
        CadDelete(hDwg)
    End Sub

    ''' <summary>
    ''' The viewer is first created at 385x395, then resized to the full 400x430 and updated. The
    ''' Resize handler does nothing, so later size changes don't reach the viewer.
    ''' </summary>
    Private Sub draw2_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim W, H As Single
        Me.Width = 400
        Me.Height = 430
        CadRegistration(1950125322)
        hDwg = CadCreate()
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
        ' Adds a "-" entry with command code 0 after the three zoom entries.
        CadMenuAdd(3, "-", 0)
        '::::::::************************************
        CadExecute(hDwg, hVecWnd, 914)
        W = Me.Width
        H = Me.Height
        CadWndResize(hVecWnd, 0, 0, W, H)
        CadUpdate(hDwg)


    End Sub

    Private Sub draw2_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Runs the library's save-as on this form's drawing and viewer.
        CadFileSaveAs(hDwg, hVecWnd, "")
    End Sub
End Class
